' Spawns, moves and hit-tests enemy bullets kept in per-enemy slot grids, where the first index is
' the enemy row and the second is the bullet slot: 40 slots per row for V4 and 50 for V5.
' SetTeki1_1_V4_Val0_0_0 advances a per-row counter and fires fans of four V4 bullets at fixed
' counts through Put_Ptn_SetTeki1_1_V4_Val0_0_0 and PutTeki1_1_V4_Val0_0_0.
' MoveTeki1_1_V4_Val0_0_0 then advances every active V4 bullet, parks those that leave the screen
' and raises ch_Jiki1_1_BonBon on contact with the player. InitTeki1_1_V5_Val0_0_0 must run before
' PutTeki1_1_V5_Val0_0_0, which fires five-bullet fans. All of these read m_Back_No to pick spawn
' offsets, the enemy positions ch_Teki1_1_Px/Py and the player position ch_Jiki1_1_Px/Py.
Option Strict On
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Arms V4 slot (Kazu0, Kazu1) from enemy row Kazu0's position, aimed at the player point
    ''' (ch_Jiki1_1_Px + 30, ch_Jiki1_1_Py + 30). Only m_Back_No 1 and 2 set the position and speed.
    ''' For any other m_Back_No the slot keeps its earlier x, y, dx and dy but still becomes active.
    ''' </summary>
    Sub PutTeki1_1_V4_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' A slot that is already in flight is left untouched, so a volley that lands on a busy
        ' slot is simply skipped for that slot.
        If ch_Teki1_1_V4_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If (m_Back_No = 1) Then
                ' On background 1 every row spawns 10 pixels right of the enemy and 30 below it.
                ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
                ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 10 + 20

                ' The 0..39 range covers every V4 column, so each armed bullet gets a per-axis
                ' speed of 10.
                If (Kazu1 >= 0 And Kazu1 <= 39) Then
                    ch_Teki1_1_V4_Val0_0_0_dx(Kazu0, Kazu1) = 10
                    ch_Teki1_1_V4_Val0_0_0_dy(Kazu0, Kazu1) = 10
                End If
            End If

            If (m_Back_No = 2) Then
                ' On background 2 only rows 3 and 6 (85 pixels below the enemy) and rows 4 and 5
                ' (45 below) get a spawn point. Other rows keep the x and y they had before.
                If (Kazu0 = 3 Or Kazu0 = 6) Then
                    ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
                    ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 70
                End If
                If (Kazu0 = 4 Or Kazu0 = 5) Then
                    ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
                    ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 30
                End If

                ' Speed is set for every column regardless of row, as on background 1.
                If (Kazu1 >= 0 And Kazu1 <= 39) Then
                    ch_Teki1_1_V4_Val0_0_0_dx(Kazu0, Kazu1) = 10
                    ch_Teki1_1_V4_Val0_0_0_dy(Kazu0, Kazu1) = 10
                End If
            End If

            ' Columns come in groups of four, and (Kazu1 - group start) gives spread offsets of
            ' -30, -10, +10 and +30 degrees. Atan2 of the bullet centre (x + 5, y + 5) minus the
            ' player point gives the angle from player to bullet, and adding π reverses it toward
            ' the player. Example: bullet at (100, 50) and player at (75, 275) gives Atan2(-250,
            ' 0) = -π/2, plus π is 90 degrees (straight down), so column 0 flies at 60 degrees and
            ' column 3 at 120 degrees.
            If (Kazu1 >= 0 And Kazu1 <= 3) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 0) * Math.PI / 180 - (30 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            End If
            If (Kazu1 >= 4 And Kazu1 <= 7) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 4) * Math.PI / 180 - (30 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            End If
            If (Kazu1 >= 8 And Kazu1 <= 11) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 8) * Math.PI / 180 - (30 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            End If
            If (Kazu1 >= 12 And Kazu1 <= 15) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 12) * Math.PI / 180 - (30 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            End If
            If (Kazu1 >= 16 And Kazu1 <= 19) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 16) * Math.PI / 180 - (30 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            End If
            If (Kazu1 >= 20 And Kazu1 <= 23) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 20) * Math.PI / 180 - (30 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            End If
            If (Kazu1 >= 24 And Kazu1 <= 27) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 24) * Math.PI / 180 - (30 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            End If
            If (Kazu1 >= 28 And Kazu1 <= 31) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 28) * Math.PI / 180 - (30 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            End If
            If (Kazu1 >= 32 And Kazu1 <= 35) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 32) * Math.PI / 180 - (30 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            End If
            If (Kazu1 >= 36 And Kazu1 <= 39) Then
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 36) * Math.PI / 180 - (30 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
            End If

            ' Per-shot state is cleared before active is set to 1, so MoveTeki1_1_V4_Val0_0_0
            ' never sees a live slot with stale counters.
            ch_Teki1_1_V4_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V4_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V4_Val0_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_V4_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V4_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V4_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Fires volley ie1, slots 4*ie1 to 4*ie1 + 3, on the one call where row Kazu0's counter equals
    ''' 10 + 10*ie1. Example: ie1 = 3 fires slots 12 to 15 when the counter is 40.
    ''' </summary>
    Sub Put_Ptn_SetTeki1_1_V4_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        ' Counts that match are exactly 10, 20, ... 100 for ie1 = 0..9, so the ten volleys are
        ' spaced 10 calls apart and fill all 40 columns.
        If (ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = 10 + 10 * ie1) Then

            PutTeki1_1_V4_Val0_0_0(Kazu0, 4 * ie1)
            PutTeki1_1_V4_Val0_0_0(Kazu0, 1 + 4 * ie1)
            PutTeki1_1_V4_Val0_0_0(Kazu0, 2 + 4 * ie1)
            PutTeki1_1_V4_Val0_0_0(Kazu0, 3 + 4 * ie1)

        End If

    End Sub

    ''' <summary>
    ''' Advances row Kazu0's V4 firing clock by one and fires any volley due at the new count.
    ''' Nothing happens, not even the count, unless m_Back_No is 1 or 2.
    ''' </summary>
    Sub SetTeki1_1_V4_Val0_0_0(ByVal Kazu0 As Integer)

        If (m_Back_No = 1 Or m_Back_No = 2) Then

            ' The increment comes before the volley check, so from a counter of 0 the first volley
            ' fires on the 10th call.
            ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) += 1

            ' All ten volley checks run on each call, but at most one of them can match a given
            ' count.
            For ie1 As Integer = 0 To 9
                Put_Ptn_SetTeki1_1_V4_Val0_0_0(Kazu0, ie1)
            Next ie1

            ' Rows 54 and 55 wrap to 0 at 2080, so their ten volleys repeat every 2080 calls.
            If (Kazu0 = 54 Or Kazu0 = 55) Then
                If (ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) >= 2080) Then
                    ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                ' Every other row is pinned at 2090. The next call makes it 2091, which is at
                ' least 2080, so it drops back to 2090. It never passes through 10..100 again, so
                ' those rows fire their volleys only once.
                If (ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) >= 2080) Then
                    ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = 2090
                End If
            End If

        End If

    End Sub


    ''' <summary>
    ''' Steps each active V4 bullet of every enemy row once, parks it when it leaves the extended
    ''' screen, and tests it against the player's hit box.
    ''' </summary>
    Sub MoveTeki1_1_V4_Val0_0_0()

        ' Rows run from 0 to ch_Teki1_1_MAX inclusive, so the V4 arrays need ch_Teki1_1_MAX + 1
        ' rows and 40 columns.
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To 39

                If ch_Teki1_1_V4_Val0_0_0_active(ie0, ie1) = 1 Then
                    ' CInt rounds each step to a whole pixel. At dr = 60 degrees with speed 10, x
                    ' moves by CInt(5.0) = 5 and y by CInt(8.66) = 9, so aimed paths drift
                    ' slightly from the exact angle.
                    ch_Teki1_1_V4_Val0_0_0_x(ie0, ie1) += CInt(ch_Teki1_1_V4_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_V4_Val0_0_0_dr(ie0, ie1)))
                    ch_Teki1_1_V4_Val0_0_0_y(ie0, ie1) += CInt(ch_Teki1_1_V4_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_V4_Val0_0_0_dr(ie0, ie1)))

                    ' Bullets get a 60 pixel margin beyond 0..m_Screen_Width and 0..m_Screen_Height before they are
                    ' dropped. A dropped slot is parked at the same spot InitTeki1_1_V5_Val0_0_0
                    ' uses, with zero speed, and is free again for PutTeki1_1_V4_Val0_0_0.
                    If (ch_Teki1_1_V4_Val0_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_V4_Val0_0_0_x(ie0, ie1) >= (m_Screen_Width + 60) Or ch_Teki1_1_V4_Val0_0_0_y(ie0, ie1) <= -60 Or ch_Teki1_1_V4_Val0_0_0_y(ie0, ie1) >= (m_Screen_Height + 60)) Then
                        ch_Teki1_1_V4_Val0_0_0_x(ie0, ie1) = m_Screen_Width + 2550
                        ch_Teki1_1_V4_Val0_0_0_y(ie0, ie1) = CInt((m_Screen_Height - 10) / 2)
                        ch_Teki1_1_V4_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_V4_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_V4_Val0_0_0_active(ie0, ie1) = 0
                    End If


                    ' Only bullets with x above 0 are hit-tested, so ones at or left of the screen
                    ' edge cannot hit.
                    If ch_Teki1_1_V4_Val0_0_0_x(ie0, ie1) > 0 Then

                        ' The test runs while the player is active, or whenever ch_Jiki1_1_BonBon
                        ' is still 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' Hit box: the bullet centre must lie from Px + 20 to Px + 50 across
                            ' (30 pixels) and from Py + 30 to Py + 70 down (40 pixels), both ends
                            ' inclusive.
                            If ch_Teki1_1_V4_Val0_0_0_x(ie0, ie1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V4_Val0_0_0_x(ie0, ie1) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V4_Val0_0_0_y(ie0, ie1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V4_Val0_0_0_y(ie0, ie1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the player's flag is set. The bullet stays active and
                                    ' keeps moving, so it can set the flag again on later calls.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If

                    End If


                End If

            Next ie1
        Next ie0

    End Sub

    Sub InitTeki1_1_V5_Val0_0_0()

        ' Needs V5 arrays of at least ch_Teki1_1_MAX + 1 rows by 50 columns, already allocated.
        ' Every slot is parked at x = m_Screen_Width + 2550 with zero speed, inactive, and all counters
        ' start at 0. With m_Screen_Height = 480 the parked y is CInt(470 / 2) = 235.
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To 49
                ch_Teki1_1_V5_Val0_0_0_x(ie0, ie1) = m_Screen_Width + 2550
                ch_Teki1_1_V5_Val0_0_0_y(ie0, ie1) = CInt((m_Screen_Height - 10) / 2)
                ch_Teki1_1_V5_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_V5_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_V5_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_V5_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_V5_Val0_0_0_stf(ie0, ie1) = 0

                ch_Teki1_1_V5_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_V5_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_V5_Val0_0_0_active(ie0, ie1) = 0
            Next ie1

            ' The per-row V5 firing counter starts at 0, matching the cleared slots in that row.
            ch_Teki1_1_V5_Val0_0_0_cnt(ie0) = 0
        Next ie0

    End Sub

    ''' <summary>
    ''' Arms V5 slot (Kazu0, Kazu1) with a spawn point and speed for m_Back_No 1, 3 or 4, then a
    ''' five-way aimed angle. Unlike V4, a background with no matching branch still activates the
    ''' slot with its old position, speed and angle.
    ''' </summary>
    Sub PutTeki1_1_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            ' Background 1 positions only row 28, spawning at Px + 3 and Py + 108 after the
            ' offsets are summed. Every column still gets speed 10.
            If (m_Back_No = 1) Then

                If (Kazu0 = 28) Then
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 7 + 10
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 8 + 110
                End If
                If (Kazu1 >= 0 And Kazu1 <= 49) Then
                    ch_Teki1_1_V5_Val0_0_0_dx(Kazu0, Kazu1) = 10
                    ch_Teki1_1_V5_Val0_0_0_dy(Kazu0, Kazu1) = 10
                End If

            End If

            ' Background 3 spawns rows 0, 1, 2, 3 and 6 at 95 pixels below the enemy and rows 4
            ' and 5 at 45 below, each 10 pixels right, with speed 10.
            If (m_Back_No = 3) Then

                If (Kazu0 = 0 Or Kazu0 = 1 Or Kazu0 = 2 Or Kazu0 = 3 Or Kazu0 = 6) Then
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 80
                End If
                If (Kazu0 = 4 Or Kazu0 = 5) Then
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 10
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 30
                End If
                If (Kazu1 >= 0 And Kazu1 <= 49) Then
                    ch_Teki1_1_V5_Val0_0_0_dx(Kazu0, Kazu1) = 10
                    ch_Teki1_1_V5_Val0_0_0_dy(Kazu0, Kazu1) = 10
                End If

            End If

            ' Background 4 uses rows 22 to 25, spawning at Px + 10 and Py + 51 with a faster speed
            ' of 12.
            If (m_Back_No = 4) Then

                If (Kazu0 >= 22 And Kazu0 <= 25) Then
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 65
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 + 106
                End If
                If (Kazu1 >= 0 And Kazu1 <= 49) Then
                    ch_Teki1_1_V5_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V5_Val0_0_0_dy(Kazu0, Kazu1) = 12
                End If

            End If

            ' On background 1, row 28 splits its 50 columns into groups of five with 10-degree
            ' steps from -20, giving -20, -10, 0, +10 and +20 degrees around the aim line. Other
            ' rows keep whatever dr they held.
            If (m_Back_No = 1) Then
                If (Kazu0 = 28) Then
                    If (Kazu1 >= 0 And Kazu1 <= 4) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 0) * Math.PI / 180 - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 5 And Kazu1 <= 9) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 5) * Math.PI / 180 - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 10 And Kazu1 <= 14) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 10) * Math.PI / 180 - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 15 And Kazu1 <= 19) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 15) * Math.PI / 180 - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 24) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 20) * Math.PI / 180 - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 25 And Kazu1 <= 29) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 25) * Math.PI / 180 - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 30 And Kazu1 <= 34) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 30) * Math.PI / 180 - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 35 And Kazu1 <= 39) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 35) * Math.PI / 180 - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 40 And Kazu1 <= 44) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 40) * Math.PI / 180 - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 45 And Kazu1 <= 49) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 45) * Math.PI / 180 - (20 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                End If

            End If

            ' On backgrounds 3 and 4 the listed rows use 20-degree steps from -40, giving -40,
            ' -20, 0, +20 and +40 degrees around the line to the player. The aim uses the position
            ' just set above, so the spawn point must be assigned first.
            If (m_Back_No = 3 Or m_Back_No = 4) Then
                If (Kazu0 = 0 Or Kazu0 = 1 Or Kazu0 = 2 Or Kazu0 = 3 Or Kazu0 = 6 Or Kazu0 = 4 Or Kazu0 = 5 Or (Kazu0 >= 22 And Kazu0 <= 25)) Then
                    If (Kazu1 >= 0 And Kazu1 <= 4) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 0) * Math.PI / 180 - (40 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 5 And Kazu1 <= 9) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 5) * Math.PI / 180 - (40 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 10 And Kazu1 <= 14) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 10) * Math.PI / 180 - (40 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 15 And Kazu1 <= 19) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 15) * Math.PI / 180 - (40 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 20 And Kazu1 <= 24) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 20) * Math.PI / 180 - (40 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 25 And Kazu1 <= 29) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 25) * Math.PI / 180 - (40 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 30 And Kazu1 <= 34) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 30) * Math.PI / 180 - (40 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 35 And Kazu1 <= 39) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 35) * Math.PI / 180 - (40 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 40 And Kazu1 <= 44) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 40) * Math.PI / 180 - (40 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                    If (Kazu1 >= 45 And Kazu1 <= 49) Then
                        ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 45) * Math.PI / 180 - (40 * Math.PI / 180) + Math.PI + Math.Atan2(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                    End If
                End If

            End If

            ' As in the V4 version, per-shot counters are cleared and active is set last, marking
            ' the slot as taken until something resets it to 0.
            ch_Teki1_1_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub


End Class
