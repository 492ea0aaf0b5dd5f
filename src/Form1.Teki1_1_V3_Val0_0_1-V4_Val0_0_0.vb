' Spawns, moves and tests for hits enemy bullets that fly in three-way spreads aimed at the
' player, and parks the slots of two bullet families. Each family keeps parallel arrays indexed by
' enemy number Kazu0 and slot Kazu1, with active marking a slot in use. SetTeki advances a counter
' for each enemy and, on stages 4 and 5, Put_Ptn fires three slots at every tenth count up to 100,
' wrapping at 300. PutTeki places each bullet at an offset from its enemy and aims it, and
' MoveTeki steps active bullets along dr, parks those past the screen margin and sets
' ch_Jiki1_1_BonBon when one overlaps the player box. The Val0_0_2 spawn points mirror those of
' Val0_0_1 about Px + 10.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Claims slot (Kazu0, Kazu1) for one bullet only when it is free. A slot still in flight is
    ''' left alone, so its volley then fires fewer bullets. Position and speed come from the enemy's
    ''' Px and Py and from the stage. dr then aims at where the player is at that moment, so the
    ''' bullet flies straight and does not home.
    ''' </summary>
    Public Sub PutTeki1_1_V3_Val0_0_1(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_V3_Val0_0_1_active(Kazu0, Kazu1) = 0 Then

            ' Stage 4 has two enemy groups with their own muzzle offsets. With the constants
            ' folded, enemies 41 to 45 fire from (Px - 11 - 0.6*Rt1_2 - 2.7*Rt1_3, Py + 44).
            If m_Back_No = 4 Then
                If Kazu0 >= 41 And Kazu0 <= 45 Then
                    ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 50 - 65 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - 2.7 * ch_Teki1_1_Rt1_3(Kazu0) + 60 + 44
                    ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 32 - 123 + 125 + 84
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ' dx and dy are equal, and Move scales the cosine and sine of dr by them,
                        ' so the speed is 13 pixels per Move in any direction.
                        ch_Teki1_1_V3_Val0_0_1_dx(Kazu0, Kazu1) = 13
                        ch_Teki1_1_V3_Val0_0_1_dy(Kazu0, Kazu1) = 13
                    End If
                End If
                ' Enemies 46 to 48 fold to (Px - 19 - 1.6*Rt1_2 - 4.5*Rt1_3, Py + 65).
                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 1.6 * ch_Teki1_1_Rt1_2(Kazu0) - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) + 35 + 11
                    ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 38 - 37 + 75 + 90
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ch_Teki1_1_V3_Val0_0_1_dx(Kazu0, Kazu1) = 13
                        ch_Teki1_1_V3_Val0_0_1_dy(Kazu0, Kazu1) = 13
                    End If
                End If
            End If

            ' On stage 5, enemies 23 to 25 fold to (Px - 104, Py - 54), with no Rt1 terms.
            If m_Back_No = 5 Then
                If Kazu0 >= 23 And Kazu0 <= 25 Then
                    ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 110 + 120 - 114
                    ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 225 + 120 + 61
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ch_Teki1_1_V3_Val0_0_1_dx(Kazu0, Kazu1) = 13
                        ch_Teki1_1_V3_Val0_0_1_dy(Kazu0, Kazu1) = 13
                    End If
                End If
            End If

            ' This guard repeats the position ranges, so dr is worked out only from an x and y
            ' written just above. The aim reads those new values, which is why the positioning has
            ' to come first.
            If (m_Back_No = 4 And ((Kazu0 >= 41 And Kazu0 <= 45) Or (Kazu0 >= 46 And Kazu0 <= 48))) _
                Or (m_Back_No = 5 And (Kazu0 >= 23 And Kazu0 <= 25)) Then

                ' Each block of three slots forms one spread. The slot's place in its block (0, 1
                ' or 2) times 10 degrees, minus 10, gives -10, 0 or +10 degrees. Atan2 of the
                ' bullet point (x+5, y+5) minus the aim point (Px+30, Py+30) points from the
                ' player to the bullet, and adding pi turns it toward the player. Example: with
                ' the aim point 100 pixels left of the bullet at the same height, Atan2(0, 100) =
                ' 0. Slots 0, 1 and 2 then get 170, 180 and 190 degrees and move about (-12.8,
                ' +2.3), (-13, 0) and (-12.8, -2.3) per Move.
                If Kazu1 >= 0 And Kazu1 <= 2 Then
                    ch_Teki1_1_V3_Val0_0_1_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 0) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                If Kazu1 >= 3 And Kazu1 <= 5 Then
                    ch_Teki1_1_V3_Val0_0_1_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 3) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                If Kazu1 >= 6 And Kazu1 <= 8 Then
                    ch_Teki1_1_V3_Val0_0_1_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 6) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                If Kazu1 >= 9 And Kazu1 <= 11 Then
                    ch_Teki1_1_V3_Val0_0_1_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 9) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                If Kazu1 >= 12 And Kazu1 <= 14 Then
                    ch_Teki1_1_V3_Val0_0_1_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 12) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                If Kazu1 >= 15 And Kazu1 <= 17 Then
                    ch_Teki1_1_V3_Val0_0_1_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 15) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                If Kazu1 >= 18 And Kazu1 <= 20 Then
                    ch_Teki1_1_V3_Val0_0_1_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 18) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                If Kazu1 >= 21 And Kazu1 <= 23 Then
                    ch_Teki1_1_V3_Val0_0_1_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 21) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                If Kazu1 >= 24 And Kazu1 <= 26 Then
                    ch_Teki1_1_V3_Val0_0_1_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 24) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                ' Slots 27 to 29 are the last block. Put_Ptn_SetTeki1_1_V3_Val0_0_1 passes only
                ' 3*ie1 to 3*ie1 + 2 with ie1 from 0 to 9, so Kazu1 stays within 0 to 29.
                If Kazu1 >= 27 And Kazu1 <= 29 Then
                    ch_Teki1_1_V3_Val0_0_1_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 27) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If

            End If

            ' Per-bullet fields are reset so a reused slot starts from zero. stf = 1 marks a slot
            ' placed here, while the Init routines leave it at 0.
            ch_Teki1_1_V3_Val0_0_1_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val0_0_1_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val0_0_1_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V3_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0

            ' For an enemy index outside the stage ranges, position, speed and direction are not
            ' written, yet the slot is still marked active. If the slot holds the parked values,
            ' the next Move finds x past m_Screen_Width + 60 and frees it.
            ch_Teki1_1_V3_Val0_0_1_active(Kazu0, Kazu1) = 1

        End If

    End Sub
    ''' <summary>
    ''' Fires volley ie1 when the enemy's counter equals 10 + 10*ie1, using slots 3*ie1 to 3*ie1 +
    ''' 2. Example: ie1 = 4 fires at count 50 into slots 12, 13 and 14. Because each volley has its
    ''' own slots, the ten volleys of a cycle never overwrite one another.
    ''' </summary>
    Public Sub Put_Ptn_SetTeki1_1_V3_Val0_0_1(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_V3_Val0_0_1_cnt(Kazu0) = 10 + 10 * ie1 Then
            PutTeki1_1_V3_Val0_0_1(Kazu0, 3 * ie1)
            PutTeki1_1_V3_Val0_0_1(Kazu0, 1 + 3 * ie1)

            PutTeki1_1_V3_Val0_0_1(Kazu0, 2 + 3 * ie1)
        End If

    End Sub
    ''' <summary>
    ''' Each call advances this enemy's counter by one. Outside stages 4 and 5 nothing happens and
    ''' the counter stays where it is.
    ''' </summary>
    Public Sub SetTeki1_1_V3_Val0_0_1(ByVal Kazu0 As Integer)

        If m_Back_No = 4 Or m_Back_No = 5 Then

            ' The increment comes before the volley checks, so the first volley fires on the tenth
            ' call after a reset, when cnt reaches 10.
            ch_Teki1_1_V3_Val0_0_1_cnt(Kazu0) += 1

            ' Volleys 0 to 9 fall at counts 10, 20 and so on up to 100. A cycle therefore fires
            ' ten three-way spreads, 30 bullets in all, and then stays quiet until the counter
            ' wraps.
            Put_Ptn_SetTeki1_1_V3_Val0_0_1(Kazu0, 0)
            Put_Ptn_SetTeki1_1_V3_Val0_0_1(Kazu0, 1)
            Put_Ptn_SetTeki1_1_V3_Val0_0_1(Kazu0, 2)
            Put_Ptn_SetTeki1_1_V3_Val0_0_1(Kazu0, 3)
            Put_Ptn_SetTeki1_1_V3_Val0_0_1(Kazu0, 4)
            Put_Ptn_SetTeki1_1_V3_Val0_0_1(Kazu0, 5)
            Put_Ptn_SetTeki1_1_V3_Val0_0_1(Kazu0, 6)
            Put_Ptn_SetTeki1_1_V3_Val0_0_1(Kazu0, 7)
            Put_Ptn_SetTeki1_1_V3_Val0_0_1(Kazu0, 8)
            Put_Ptn_SetTeki1_1_V3_Val0_0_1(Kazu0, 9)

            ' Both branches wrap at 300. When cnt reaches 300 it is set to 0 in the same call, so
            ' the next call makes it 1 and the pattern repeats every 300 calls.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V3_Val0_0_1_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V3_Val0_0_1_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V3_Val0_0_1_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V3_Val0_0_1_cnt(Kazu0) = 0
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Steps every active bullet of every enemy once, then frees those past the margin and tests
    ''' the rest against the player. The enemy loop runs to ch_Teki1_1_MAX inclusive and the slot
    ''' loop to 29, which matches the 30 slots that PutTeki fills.
    ''' </summary>
    Public Sub MoveTeki1_1_V3_Val0_0_1()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 29
                If ch_Teki1_1_V3_Val0_0_1_active(Kazu0, Kazu1) = 1 Then

                    ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) += ch_Teki1_1_V3_Val0_0_1_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V3_Val0_0_1_dr(Kazu0, Kazu1))
                    ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) += ch_Teki1_1_V3_Val0_0_1_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V3_Val0_0_1_dr(Kazu0, Kazu1))
                    ' A 60-pixel margin past each edge of the 0..m_Screen_Width by 0..m_Screen_Height area lets a
                    ' bullet leave view completely before it is freed.
                    If ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) >= m_Screen_Width + 60 _
                        Or ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) >= m_Screen_Height + 60 Then

                        ' A bullet is parked at x = m_Screen_Width + 2550, far beyond the freeing
                        ' threshold, with y at (m_Screen_Height - 10) / 2 and zero speed. This is
                        ' the same state the Init routines give a slot, and it lets PutTeki reuse
                        ' the slot.
                        ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                        ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                        ch_Teki1_1_V3_Val0_0_1_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V3_Val0_0_1_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V3_Val0_0_1_active(Kazu0, Kazu1) = 0
                    End If

                    ' The hit test runs in the same pass even for a bullet that was just parked.
                    ' Its parked x is positive, so only the box comparison below decides.
                    If ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) > 0 Then
                        ' The test is made when the player is active or when BonBon is still 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The bullet point (x+5, y+5) must fall inside the player box, Px+20
                            ' to Px+50 across and Py+30 to Py+70 down, a 30 by 40 pixel area with
                            ' edges included. A hit only sets ch_Jiki1_1_BonBon = 1, and the
                            ' bullet stays active and keeps moving.
                            If ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 _
                            And ch_Teki1_1_V3_Val0_0_1_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 _
                                And ch_Teki1_1_V3_Val0_0_1_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If

            Next

        Next

    End Sub
    ''' <summary>
    ''' Parks all 30 slots of each enemy from 0 to ch_Teki1_1_MAX off the right edge, zeroes motion
    ''' and the other fields, and marks the slots free. It also resets each enemy's volley counter,
    ''' so the next Set call starts the cycle at 1.
    ''' </summary>
    Public Sub InitTeki1_1_V3_Val0_0_2()

        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 29

                ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V3_Val0_0_2_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V3_Val0_0_2_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V3_Val0_0_2_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V3_Val0_0_2_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V3_Val0_0_2_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V3_Val0_0_2_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V3_Val0_0_2_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V3_Val0_0_2_bonbon_cnt(Kazu0, Kazu1) = 0

                ch_Teki1_1_V3_Val0_0_2_active(Kazu0, Kazu1) = 0

            Next
            ch_Teki1_1_V3_Val0_0_2_cnt(Kazu0) = 0
        Next


    End Sub
    ''' <summary>
    ''' Spawns and aims the same way as PutTeki1_1_V3_Val0_0_1, but writes the Val0_0_2 arrays and
    ''' uses mirrored horizontal offsets.
    ''' </summary>
    Public Sub PutTeki1_1_V3_Val0_0_2(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_V3_Val0_0_2_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No = 4 Then
                If Kazu0 >= 41 And Kazu0 <= 45 Then
                    ' Folded, this is (Px + 31 + 0.6*Rt1_2 + 2.7*Rt1_3, Py + 44). It is the
                    ' reflection about Px + 10 of the Val0_0_1 point (Px - 11 - 0.6*Rt1_2 -
                    ' 2.7*Rt1_3, Py + 44).
                    ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 50 + 65 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 2.7 * ch_Teki1_1_Rt1_3(Kazu0) + 60 - 44
                    ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 32 - 123 + 125 + 84
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ch_Teki1_1_V3_Val0_0_2_dx(Kazu0, Kazu1) = 13
                        ch_Teki1_1_V3_Val0_0_2_dy(Kazu0, Kazu1) = 13
                    End If
                End If
                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    ' Folded, this is (Px + 39 + 1.6*Rt1_2 + 4.5*Rt1_3, Py + 65), which mirrors
                    ' Val0_0_1's Px - 19 about Px + 10.
                    ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 1.6 * ch_Teki1_1_Rt1_2(Kazu0) + 4.5 * ch_Teki1_1_Rt1_3(Kazu0) + 35 - 11
                    ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 38 - 37 + 75 + 90
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ch_Teki1_1_V3_Val0_0_2_dx(Kazu0, Kazu1) = 13
                        ch_Teki1_1_V3_Val0_0_2_dy(Kazu0, Kazu1) = 13
                    End If
                End If
            End If


            If m_Back_No = 5 Then
                If Kazu0 >= 23 And Kazu0 <= 25 Then
                    ' Folded, this is (Px + 124, Py - 54), which mirrors Val0_0_1's Px - 104 about
                    ' Px + 10.
                    ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 110 + 120 + 114
                    ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 225 + 120 + 61
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ch_Teki1_1_V3_Val0_0_2_dx(Kazu0, Kazu1) = 13
                        ch_Teki1_1_V3_Val0_0_2_dy(Kazu0, Kazu1) = 13
                    End If
                End If
            End If

            If (m_Back_No = 4 And ((Kazu0 >= 41 And Kazu0 <= 45) Or (Kazu0 >= 46 And Kazu0 <= 48))) _
                Or (m_Back_No = 5 And (Kazu0 >= 23 And Kazu0 <= 25)) Then

                If Kazu1 >= 0 And Kazu1 <= 2 Then
                    ' The spread offsets work as in Val0_0_1, with -10, 0 or +10 degrees around
                    ' the line to the aim point. A bullet spawned right of the aim point gets a
                    ' base near pi and heads left. One spawned left of it gets Atan2 near pi, so
                    ' the base is near 2 pi and it heads right.
                    ch_Teki1_1_V3_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 0) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                If Kazu1 >= 3 And Kazu1 <= 5 Then
                    ch_Teki1_1_V3_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 3) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                If Kazu1 >= 6 And Kazu1 <= 8 Then
                    ch_Teki1_1_V3_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 6) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                If Kazu1 >= 9 And Kazu1 <= 11 Then
                    ch_Teki1_1_V3_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 9) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                If Kazu1 >= 12 And Kazu1 <= 14 Then
                    ch_Teki1_1_V3_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 12) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                If Kazu1 >= 15 And Kazu1 <= 17 Then
                    ch_Teki1_1_V3_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 15) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                If Kazu1 >= 18 And Kazu1 <= 20 Then
                    ch_Teki1_1_V3_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 18) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                If Kazu1 >= 21 And Kazu1 <= 23 Then
                    ch_Teki1_1_V3_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 21) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                If Kazu1 >= 24 And Kazu1 <= 26 Then
                    ch_Teki1_1_V3_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 24) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If
                If Kazu1 >= 27 And Kazu1 <= 29 Then
                    ch_Teki1_1_V3_Val0_0_2_dr(Kazu0, Kazu1) = 10 * (Kazu1 - 27) * Math.PI / 180 - Math.PI / 180 * 10 + Math.PI + Math.Atan2(ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Py + 30), ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) + 5 - (ch_Jiki1_1_Px + 30))
                End If

            End If

            ch_Teki1_1_V3_Val0_0_2_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val0_0_2_acnt(Kazu0, Kazu1) = 0
            ' stf becomes 1 here and is 0 after Init, which separates slots placed by this routine
            ' from slots that were only parked.
            ch_Teki1_1_V3_Val0_0_2_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V3_Val0_0_2_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val0_0_2_bonbon_cnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_V3_Val0_0_2_active(Kazu0, Kazu1) = 1

        End If

    End Sub
    ''' <summary>
    ''' Uses the same schedule as Val0_0_1: volley ie1 fires at count 10 + 10*ie1 into slots 3*ie1
    ''' to 3*ie1 + 2. It is driven by its own counter, ch_Teki1_1_V3_Val0_0_2_cnt.
    ''' </summary>
    Public Sub Put_Ptn_SetTeki1_1_V3_Val0_0_2(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_V3_Val0_0_2_cnt(Kazu0) = 10 + 10 * ie1 Then
            PutTeki1_1_V3_Val0_0_2(Kazu0, 3 * ie1)
            PutTeki1_1_V3_Val0_0_2(Kazu0, 1 + 3 * ie1)

            PutTeki1_1_V3_Val0_0_2(Kazu0, 2 + 3 * ie1)
        End If

    End Sub
    ''' <summary>
    ''' This family has its own counter. Its volleys line up with Val0_0_1's only when both Set
    ''' routines are called the same number of times for an enemy and both counters start from the
    ''' same value.
    ''' </summary>
    Public Sub SetTeki1_1_V3_Val0_0_2(ByVal Kazu0 As Integer)

        If m_Back_No = 4 Or m_Back_No = 5 Then

            ch_Teki1_1_V3_Val0_0_2_cnt(Kazu0) += 1

            Put_Ptn_SetTeki1_1_V3_Val0_0_2(Kazu0, 0)
            Put_Ptn_SetTeki1_1_V3_Val0_0_2(Kazu0, 1)
            Put_Ptn_SetTeki1_1_V3_Val0_0_2(Kazu0, 2)
            Put_Ptn_SetTeki1_1_V3_Val0_0_2(Kazu0, 3)
            Put_Ptn_SetTeki1_1_V3_Val0_0_2(Kazu0, 4)
            Put_Ptn_SetTeki1_1_V3_Val0_0_2(Kazu0, 5)
            Put_Ptn_SetTeki1_1_V3_Val0_0_2(Kazu0, 6)
            Put_Ptn_SetTeki1_1_V3_Val0_0_2(Kazu0, 7)
            Put_Ptn_SetTeki1_1_V3_Val0_0_2(Kazu0, 8)
            Put_Ptn_SetTeki1_1_V3_Val0_0_2(Kazu0, 9)

            ' Both branches wrap at 300, so this family also repeats every 300 calls.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V3_Val0_0_2_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V3_Val0_0_2_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V3_Val0_0_2_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V3_Val0_0_2_cnt(Kazu0) = 0
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Moves, parks and hit-tests in the same way as MoveTeki1_1_V3_Val0_0_1, but over the Val0_0_2
    ''' arrays.
    ''' </summary>
    Public Sub MoveTeki1_1_V3_Val0_0_2()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 29
                If ch_Teki1_1_V3_Val0_0_2_active(Kazu0, Kazu1) = 1 Then

                    ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) += ch_Teki1_1_V3_Val0_0_2_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V3_Val0_0_2_dr(Kazu0, Kazu1))
                    ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) += ch_Teki1_1_V3_Val0_0_2_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V3_Val0_0_2_dr(Kazu0, Kazu1))
                    If ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) >= m_Screen_Width + 60 _
                        Or ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) >= m_Screen_Height + 60 Then

                        ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                        ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                        ch_Teki1_1_V3_Val0_0_2_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V3_Val0_0_2_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V3_Val0_0_2_active(Kazu0, Kazu1) = 0
                    End If

                    ' A hit sets the same shared ch_Jiki1_1_BonBon flag that the Val0_0_1 pass
                    ' sets, and it does not free the bullet.
                    If ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 _
                            And ch_Teki1_1_V3_Val0_0_2_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 _
                                And ch_Teki1_1_V3_Val0_0_2_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If

            Next

        Next

    End Sub
    ''' <summary>
    ''' Parks 40 slots per enemy (Kazu1 from 0 to 39), ten more than each V3 family has. The slots
    ''' get the same parked position and zeroed fields, and each enemy's V4 counter is cleared.
    ''' </summary>
    Public Sub InitTeki1_1_V4_Val0_0_0()

        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To 39

                ch_Teki1_1_V4_Val0_0_0_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                ch_Teki1_1_V4_Val0_0_0_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V4_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

                ch_Teki1_1_V4_Val0_0_0_active(Kazu0, Kazu1) = 0

            Next
            ' The counter reset sits in the outer loop, so it runs once per enemy rather than once
            ' per slot.
            ch_Teki1_1_V4_Val0_0_0_cnt(Kazu0) = 0
        Next


    End Sub

End Class
