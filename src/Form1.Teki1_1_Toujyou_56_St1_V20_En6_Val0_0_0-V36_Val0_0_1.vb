' Runs several groups of enemy shots, each kept as parallel arrays indexed by slot, through an
' Init, Set, Put and Move cycle. An Init routine parks every slot off screen with zero speed and
' marks it inactive, and clears its group's counter. Each call to a Set routine advances that
' counter, but only on background 1 or 4, and calls Put at fixed counts to launch slots from a
' spawn point read from ch_Teki1_1_Toujyou_Px/Py. Move then steps each active slot along its
' angle, parks it again once it leaves the screen plus a 60 pixel margin, and sets
' ch_Jiki1_1_BonBon when a shot lands inside the player's box.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Call counter for the V20_En6_Val0_0_1 group; SetTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1
    ''' raises it, and it returns to 0 at 300 or when InitTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1
    ''' runs.
    ''' </summary>
    Public ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_cnt As Integer
    ''' <summary>
    ''' Call counter for the V36_Val0_0_0 group; Put_Ptn_Teki1_1_Toujyou_56_St1_V36_Val0_0_0
    ''' compares it against each slot's launch count, and it wraps to 0 at 180.
    ''' </summary>
    Public ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_cnt As Integer
    ''' <summary>
    ''' Counter for the V36_Val0_0_1 group, zeroed by InitTeki1_1_Toujyou_56_St1_V36_Val0_0_1.
    ''' </summary>
    Public ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_cnt As Integer

    ''' <summary>
    ''' Launches one slot of the 120-slot V20_En6_Val0_0_0 group. A slot that is still active is
    ''' left untouched, so a wave never restarts a shot that is already in flight.
    ''' </summary>
    Sub PutTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0(Kazu1%)
        If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_active(Kazu1) = 0 Then
            ' The spawn point comes from entry 0 of ch_Teki1_1_Toujyou_Px/Py on background 1 and
            ' from entry 3 on background 4; e.g. Px(0)=400 gives x=400+10-120=290. On any other
            ' background x, y, dx and dy keep whatever values the slot already held.
            If m_Back_No = 1 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_x(Kazu1) = ch_Teki1_1_Toujyou_Px(0) + 10 - 120
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_y(Kazu1) = ch_Teki1_1_Toujyou_Py(0) + 15 - 30
                If Kazu1 >= 0 And Kazu1 <= 119 Then
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dx(Kazu1) = 10
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dy(Kazu1) = 10
                End If
            End If
            If m_Back_No = 4 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_x(Kazu1) = ch_Teki1_1_Toujyou_Px(3) + 10 - 180
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_y(Kazu1) = ch_Teki1_1_Toujyou_Py(3) + 15 - 30
                If Kazu1 >= 0 And Kazu1 <= 119 Then
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dx(Kazu1) = 10
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dy(Kazu1) = 10
                End If
            End If
            ' Each block of 20 slots gets the same fan of headings, 18 degrees apart and expressed
            ' in radians. Slot k in a block gets 18k degrees minus 2.9845 plus 2.3562. For
            ' Kazu1=25 that is 1.5708-2.9845+2.3562, about 0.9425 rad. A Kazu1 outside 0..119
            ' leaves dr unchanged.
            If Kazu1 >= 0 And Kazu1 <= 19 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dr(Kazu1) = (18 * (Kazu1 - 0)) * PI / 180 - 2.9845130209103035# + 2.356194490192345#
            End If
            If Kazu1 >= 20 And Kazu1 <= 39 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dr(Kazu1) = (18 * (Kazu1 - 20)) * PI / 180 - 2.9845130209103035# + 2.356194490192345#
            End If
            If Kazu1 >= 40 And Kazu1 <= 59 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dr(Kazu1) = (18 * (Kazu1 - 40)) * PI / 180 - 2.9845130209103035# + 2.356194490192345#
            End If
            If Kazu1 >= 60 And Kazu1 <= 79 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dr(Kazu1) = (18 * (Kazu1 - 60)) * PI / 180 - 2.9845130209103035# + 2.356194490192345#
            End If
            If Kazu1 >= 80 And Kazu1 <= 99 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dr(Kazu1) = (18 * (Kazu1 - 80)) * PI / 180 - 2.9845130209103035# + 2.356194490192345#
            End If
            If Kazu1 >= 100 And Kazu1 <= 119 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dr(Kazu1) = (18 * (Kazu1 - 100)) * PI / 180 - 2.9845130209103035# + 2.356194490192345#
            End If
            ' Per-shot state is cleared before active is set to 1. Move only looks at active
            ' slots, so it never reads stale values from the slot's previous flight.
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_stf(Kazu1) = 1
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_active(Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Timeline for the V20_En6_Val0_0_0 group. The counter only advances on background 1 or 4. At
    ''' counts 10, 15, 50, 55, 90 and 95 it launches the next block of 20 slots, which gives three
    ''' pairs of fans 5 calls apart with 35 calls between pairs. The cycle repeats every 300 calls.
    ''' </summary>
    Sub SetTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0()
        If m_Back_No = 1 Or m_Back_No = 4 Then
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_cnt += 1

            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_cnt = 10 Then
                For I5 As Integer = 0 To 19
                    Call PutTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0(I5)
                Next
            End If

            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_cnt = 15 Then
                For I5 As Integer = 20 To 39
                    Call PutTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0(I5)
                Next
            End If

            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_cnt = 50 Then
                For I5 As Integer = 40 To 59
                    Call PutTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0(I5)
                Next
            End If

            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_cnt = 55 Then
                For I5 As Integer = 60 To 79
                    Call PutTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0(I5)
                Next
            End If

            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_cnt = 90 Then
                For I5 As Integer = 80 To 99
                    Call PutTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0(I5)
                Next
            End If

            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_cnt = 95 Then
                For I5 As Integer = 100 To 119
                    Call PutTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0(I5)
                Next
            End If

            ' The counter is reset only after the checks above, so the next call resumes at 1. The
            ' counts 10 and upward then come round again.
            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_cnt >= 300 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_cnt = 0
            End If

        End If
    End Sub

    ''' <summary>
    ''' Advances every active slot by one step and then tests it against the player. The position is
    ''' rounded with CInt, so for dr=0.9425 and speed 10 the step is CInt(5.88)=6 in x and
    ''' CInt(8.09)=8 in y.
    ''' </summary>
    Sub MoveTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0()
        For I5 As Integer = 0 To 119
            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_active(I5) = 1 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_x(I5) += CInt(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dx(I5) * Cos(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dr(I5)))
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_y(I5) += CInt(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dy(I5) * Sin(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dr(I5)))
                ' A shot more than 60 pixels past any screen edge is parked far to the right at
                ' mid height, with zero speed and marked inactive, which frees the slot for a
                ' later Put.
                If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_x(I5) <= -60 Or ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_x(I5) >= m_Screen_Width + 60 Or ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_y(I5) <= -60 Or ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_y(I5) >= m_Screen_Height + 60 Then
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_x(I5) = m_Screen_Width + 2550
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_y(I5) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dx(I5) = 0
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_dy(I5) = 0
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_active(I5) = 0
                End If

                ' The hit test runs in the same pass even for a slot parked just above, using the
                ' parked coordinates. The shot's reference point (x+5, y+5) must fall within
                ' Px+20..Px+50 horizontally and Py+30..Py+70 vertically. The test runs only while
                ' the player is active or ch_Jiki1_1_BonBon is still 0.
                If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_x(I5) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_x(I5) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_x(I5) + 5 <= ch_Jiki1_1_Px + 50 Then
                            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_y(I5) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_0_y(I5) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns all 120 slots of the V20_En6_Val0_0_1 group to the parked, inactive state and
    ''' restarts its launch counter. After this, every slot passes the active=0 check in Put.
    ''' </summary>
    Sub InitTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1()

        For I5 As Integer = 0 To 119
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_x(I5) = m_Screen_Width + 2550
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_y(I5) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dx(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dy(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dr(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_drt(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_acnt(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_stf(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_bonbon(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_bonbon_cnt(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_active(I5) = 0
        Next I5
        ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_cnt = 0

    End Sub

    ''' <summary>
    ''' Launches one slot of the V20_En6_Val0_0_1 group. It follows the same rules as the Val0_0_0
    ''' version, but the spawn point is offset to the other side (+120 on background 1, +180 on
    ''' background 4) instead of -120 and -180.
    ''' </summary>
    Sub PutTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1(Kazu1%)
        If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_active(Kazu1) = 0 Then
            If m_Back_No = 1 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_x(Kazu1) = ch_Teki1_1_Toujyou_Px(0) + 10 + 120
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_y(Kazu1) = ch_Teki1_1_Toujyou_Py(0) + 15 - 30
                If Kazu1 >= 0 And Kazu1 <= 119 Then
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dx(Kazu1) = 10
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dy(Kazu1) = 10
                End If
            End If
            If m_Back_No = 4 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_x(Kazu1) = ch_Teki1_1_Toujyou_Px(3) + 10 + 180
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_y(Kazu1) = ch_Teki1_1_Toujyou_Py(3) + 15 - 30
                If Kazu1 >= 0 And Kazu1 <= 119 Then
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dx(Kazu1) = 10
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dy(Kazu1) = 10
                End If
            End If
            ' The heading uses the same 18 degree fan, but it adds 0.7854 instead of 2.3562, so
            ' each heading is about 1.571 rad smaller than the same slot's heading in the Val0_0_0
            ' group. For Kazu1=0: 0-2.9845+0.7854, about -2.1991 rad.
            If Kazu1 >= 0 And Kazu1 <= 19 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dr(Kazu1) = (18 * (Kazu1 - 0)) * PI / 180 - 2.9845130209103035# + 0.7853981633974483
            End If
            If Kazu1 >= 20 And Kazu1 <= 39 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dr(Kazu1) = (18 * (Kazu1 - 20)) * PI / 180 - 2.9845130209103035# + 0.7853981633974483
            End If
            If Kazu1 >= 40 And Kazu1 <= 59 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dr(Kazu1) = (18 * (Kazu1 - 40)) * PI / 180 - 2.9845130209103035# + 0.7853981633974483
            End If
            If Kazu1 >= 60 And Kazu1 <= 79 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dr(Kazu1) = (18 * (Kazu1 - 60)) * PI / 180 - 2.9845130209103035# + 0.7853981633974483
            End If
            If Kazu1 >= 80 And Kazu1 <= 99 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dr(Kazu1) = (18 * (Kazu1 - 80)) * PI / 180 - 2.9845130209103035# + 0.7853981633974483
            End If
            If Kazu1 >= 100 And Kazu1 <= 119 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dr(Kazu1) = (18 * (Kazu1 - 100)) * PI / 180 - 2.9845130209103035# + 0.7853981633974483
            End If
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_drt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_acnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_stf(Kazu1) = 1
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_bonbon(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_active(Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Has the same 10/15/50/55/90/95 launch schedule and 300-call cycle as the Val0_0_0 group, but
    ''' it uses its own counter, so the two stay in step only if they start from 0 together and are
    ''' called equally often.
    ''' </summary>
    Sub SetTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1()
        If m_Back_No = 1 Or m_Back_No = 4 Then
            ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_cnt += 1

            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_cnt = 10 Then
                For I5 As Integer = 0 To 19
                    Call PutTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1(I5)
                Next
            End If

            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_cnt = 15 Then
                For I5 As Integer = 20 To 39
                    Call PutTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1(I5)
                Next
            End If

            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_cnt = 50 Then
                For I5 As Integer = 40 To 59
                    Call PutTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1(I5)
                Next
            End If

            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_cnt = 55 Then
                For I5 As Integer = 60 To 79
                    Call PutTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1(I5)
                Next
            End If

            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_cnt = 90 Then
                For I5 As Integer = 80 To 99
                    Call PutTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1(I5)
                Next
            End If

            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_cnt = 95 Then
                For I5 As Integer = 100 To 119
                    Call PutTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1(I5)
                Next
            End If

            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_cnt >= 300 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_cnt = 0
            End If

        End If
    End Sub

    ''' <summary>
    ''' Uses the same movement, off-screen parking and player hit box as
    ''' MoveTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_0, applied to the Val0_0_1 arrays.
    ''' </summary>
    Sub MoveTeki1_1_Toujyou_56_St1_V20_En6_Val0_0_1()
        For I5 As Integer = 0 To 119
            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_active(I5) = 1 Then
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_x(I5) += CInt(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dx(I5) * Cos(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dr(I5)))
                ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_y(I5) += CInt(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dy(I5) * Sin(ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dr(I5)))
                If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_x(I5) <= -60 Or ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_x(I5) >= m_Screen_Width + 60 Or ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_y(I5) <= -60 Or ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_y(I5) >= m_Screen_Height + 60 Then
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_x(I5) = m_Screen_Width + 2550
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_y(I5) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dx(I5) = 0
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_dy(I5) = 0
                    ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_active(I5) = 0
                End If

                If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_x(I5) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_x(I5) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_x(I5) + 5 <= ch_Jiki1_1_Px + 50 Then
                            If ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_y(I5) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St1_V20_En6_Val0_0_1_y(I5) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Parks all 36 slots of the V36_Val0_0_0 group and zeroes its counter. Unlike the V20 groups,
    ''' this group has no stf array to reset.
    ''' </summary>
    Sub InitTeki1_1_Toujyou_56_St1_V36_Val0_0_0()

        For I5 As Integer = 0 To 35
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_x(I5) = m_Screen_Width + 2550
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_y(I5) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dx(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dy(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dr(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_drt(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_acnt(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_bonbon(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_bonbon_cnt(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_active(I5) = 0
        Next I5
        ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_cnt = 0

    End Sub

    ''' <summary>
    ''' Launches one of the 36 V36_Val0_0_0 slots if it is inactive. The speed is 14 on background 1
    ''' and 16 on background 4.
    ''' </summary>
    Sub PutTeki1_1_Toujyou_56_St1_V36_Val0_0_0(Kazu1%)
        If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_active(Kazu1) = 0 Then
            If m_Back_No = 1 Then
                ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_x(Kazu1) = ch_Teki1_1_Toujyou_Px(0) + 10 - 68
                ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_y(Kazu1) = ch_Teki1_1_Toujyou_Py(0) + 10
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dx(Kazu1) = 14
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dy(Kazu1) = 14
                End If
            End If
            If m_Back_No = 4 Then
                ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_x(Kazu1) = ch_Teki1_1_Toujyou_Px(3) + 10 - 180
                ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_y(Kazu1) = ch_Teki1_1_Toujyou_Py(3) + 10
                If Kazu1 >= 0 And Kazu1 <= 35 Then
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dx(Kazu1) = 16
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dy(Kazu1) = 16
                End If
            End If
            ' The heading is 270 degrees minus 10 degrees per slot, in radians. Slot 0 gets 4.712
            ' rad, where Cos is nearly 0 and Sin is -1, so the x step rounds to 0 and y falls by
            ' the full speed each call. Slot 9 gets pi, and slot 27 gets 0.
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dr(Kazu1) = (PI * 270) / 180 - CDbl(10 * Kazu1) * PI / 180
            End If
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_active(Kazu1) = 1
        End If
    End Sub


    ''' <summary>
    ''' Fires slot ie1 when the counter reaches 5+5*ie1. Slot 0 fires at 5 and slot 35 at 180. It
    ''' launches the same index in both V36 groups together.
    ''' </summary>
    Sub Put_Ptn_Teki1_1_Toujyou_56_St1_V36_Val0_0_0(ie1%)
        If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_cnt = 5 + ie1 * 5 Then
            PutTeki1_1_Toujyou_56_St1_V36_Val0_0_0(ie1)
            PutTeki1_1_Toujyou_56_St1_V36_Val0_0_1(ie1)
        End If
    End Sub

    ''' <summary>
    ''' The counter is raised before the 36 checks, and the wrap at 180 comes after them. Count 180
    ''' therefore still fires slot 35, and every slot fires exactly once per 180 calls, sweeping the
    ''' heading 10 degrees every 5 calls.
    ''' </summary>
    Sub SetTeki1_1_Toujyou_56_St1_V36_Val0_0_0()
        If m_Back_No = 1 Or m_Back_No = 4 Then
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_cnt += 1

            For I5 As Integer = 0 To 35
                Put_Ptn_Teki1_1_Toujyou_56_St1_V36_Val0_0_0(I5)
            Next I5

            If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_cnt >= 6 * 30 Then
                ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_cnt = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same stepping and parking as the V20 Move routines. The horizontal hit window is
    ''' narrower, Px+20..Px+30 instead of Px+20..Px+50, while the vertical window is still
    ''' Py+30..Py+70.
    ''' </summary>
    Sub MoveTeki1_1_Toujyou_56_St1_V36_Val0_0_0()
        For I5 As Integer = 0 To 35
            If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_active(I5) = 1 Then
                ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_x(I5) += CInt(ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dx(I5) * Cos(ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dr(I5)))
                ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_y(I5) += CInt(ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dy(I5) * Sin(ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dr(I5)))
                If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_x(I5) <= -60 Or ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_x(I5) >= m_Screen_Width + 60 Or ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_y(I5) <= -60 Or ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_y(I5) >= m_Screen_Height + 60 Then
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_x(I5) = m_Screen_Width + 2550
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_y(I5) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dx(I5) = 0
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_dy(I5) = 0
                    ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_active(I5) = 0
                End If

                If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_x(I5) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_x(I5) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_x(I5) + 5 <= ch_Jiki1_1_Px + 30 Then
                            If ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_y(I5) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_0_y(I5) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If
        Next I5
    End Sub

    ''' <summary>
    ''' Parks all 36 slots of the V36_Val0_0_1 group, the partner launched by
    ''' Put_Ptn_Teki1_1_Toujyou_56_St1_V36_Val0_0_0, and zeroes that group's counter.
    ''' </summary>
    Sub InitTeki1_1_Toujyou_56_St1_V36_Val0_0_1()

        For I5 As Integer = 0 To 35
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_x(I5) = m_Screen_Width + 2550
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_y(I5) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dx(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dy(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_dr(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_drt(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_acnt(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_bonbon(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_bonbon_cnt(I5) = 0
            ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_active(I5) = 0
        Next I5
        ch_Teki1_1_Toujyou_56_St1_V36_Val0_0_1_cnt = 0

    End Sub


End Class
