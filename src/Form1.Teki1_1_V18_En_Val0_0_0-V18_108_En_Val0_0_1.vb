' Spawns, moves and hit-tests enemy shots kept in parallel two-dimensional arrays indexed by enemy
' row and shot slot, with position, per-axis speed, heading in radians and an active flag for each
' slot. Each call of a Set routine on stage 4 or 5 advances that enemy's counter and, at fixed
' counts, calls Put to launch a ring of 18 shots into the free slots. Put fixes a start point from
' the enemy's Px and Py and aims the ring at the player. The Move routines then step the active
' shots in the rows they scan, park any that leave the area, and set ch_Jiki1_1_BonBon when a shot
' falls inside the player's box. The _0 and _1 arrays are two mirrored streams with the same
' timing and aim, and each Init puts every slot in the parked, inactive state that Put needs
' before it will launch.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps the 36-slot shot set for enemy rows 7 through ch_Teki1_1_MAX, removes shots that have
    ''' left the area, then tests the rest against the player. Rows below 7 are not scanned here.
    ''' </summary>
    Public Sub MoveTeki1_1_V18_En_Val0_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        For Kazu0 = 7 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 35
                If ch_Teki1_1_V18_En_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    ' dx and dy are the speeds along each axis and dr is the heading in radians.
                    ' CInt rounds each step to a whole pixel. For example, with dx = dy = 16 and
                    ' dr at 20 degrees, x gains 15 (16 × 0.940 = 15.04) and y gains 5 (16 × 0.342
                    ' = 5.47).
                    ch_Teki1_1_V18_En_Val0_0_0_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V18_En_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V18_En_Val0_0_0_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V18_En_Val0_0_0_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V18_En_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V18_En_Val0_0_0_dr(Kazu0, Kazu1)))

                    ' A shot is removed once it is 60 pixels or more beyond any edge of the
                    ' 0..m_Screen_Width by 0..m_Screen_Height area. It is parked at m_Screen_Width+2550, mid-height, with zero
                    ' speed.
                    If ch_Teki1_1_V18_En_Val0_0_0_x(Kazu0, Kazu1) <= -60 _
                    Or ch_Teki1_1_V18_En_Val0_0_0_x(Kazu0, Kazu1) >= m_Screen_Width + 60 _
                    Or ch_Teki1_1_V18_En_Val0_0_0_y(Kazu0, Kazu1) <= -60 _
                    Or ch_Teki1_1_V18_En_Val0_0_0_y(Kazu0, Kazu1) >= m_Screen_Height + 60 Then
                        ch_Teki1_1_V18_En_Val0_0_0_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                        ch_Teki1_1_V18_En_Val0_0_0_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                        ch_Teki1_1_V18_En_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V18_En_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V18_En_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    '自機との判定
                    If ch_Teki1_1_V18_En_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' The gate passes when the player is active or no hit is recorded yet.
                        ' Setting BonBon to 1 again for a second shot in the same step changes
                        ' nothing.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The shot's point (x+5, y+5) must fall in the player box from Px+20
                            ' to Px+50 across and Py+30 to Py+70 down, with both ends inclusive.
                            ' For example, with Px = 100, a shot at x = 115 gives 120 and is
                            ' inside, while x = 146 gives 151 and misses.
                            If ch_Teki1_1_V18_En_Val0_0_0_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 _
                                And ch_Teki1_1_V18_En_Val0_0_0_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V18_En_Val0_0_0_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 _
                                    And ch_Teki1_1_V18_En_Val0_0_0_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then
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
    ''' Resets all 108 slots of every enemy row from 0 through ch_Teki1_1_MAX to the parked point,
    ''' with zero speed, heading and flags. It also zeroes each row's fire counter, so the next Set
    ''' call starts that row's timeline at 1.
    ''' </summary>
    Public Sub InitTeki1_1_V18_108_En_Val0_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 107
                ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V18_108_En_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Launches one shot into slot Kazu1 of enemy Kazu0, but only when that slot is free. A slot
    ''' still in flight is left untouched, so its ring goes out without that shot.
    ''' </summary>
    Public Sub PutTeki1_1_V18_108_En_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_V18_108_En_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' The stage and enemy-range tests below are separate Ifs. Their ranges do not overlap
            ' within a stage, so at most one of them sets the start point.
            If m_Back_No = 4 _
                And (Kazu0 >= 15 And Kazu0 <= 18) Then

                ' The position must be set before dr below, because the aim is taken from it. With
                ' all Rt terms zero this places the shot at Px-40, and its _1 twin at Px+60. Any
                ' stage and enemy range not matched here leaves x and y at the parked values from
                ' Init or removal. The next move then takes such a shot out at once, since x stays
                ' far beyond m_Screen_Width+60.
                ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 0.3 * ch_Teki1_1_Rt1_2(Kazu0) - 0.7 * ch_Teki1_1_Rt1_3(Kazu0) - 7.6 * ch_Teki1_1_Rt1_4(Kazu0) + 45
                ' The y terms reduce to Py-141, and the _1 stream uses the same row.
                ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 24 - 88 - 74 + 50
            End If

            If m_Back_No = 4 _
                And (Kazu0 >= 22 And Kazu0 <= 25) Then

                ' With the Rt terms zero, this gives Px-85 and Py-167.
                ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 - 55 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) - 1 * ch_Teki1_1_Rt1_3(Kazu0) + 50 - 40
                ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 62 - 60 + 50 - 40
            End If

            If m_Back_No = 4 _
                And (Kazu0 >= 46 And Kazu0 <= 48) Then

                ' With the Rt terms zero, this reduces to Px-40 and Py-23.
                ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 1.6 * ch_Teki1_1_Rt1_2(Kazu0) - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 3.7 * ch_Teki1_1_Rt1_4(Kazu0) + 45
                ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 38 - 37 + 42 + 35
            End If

            If m_Back_No = 5 Then
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    ' Stage 5 enemies 19 to 21 start at Px-90, with no Rt offset across.
                    ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 95 - 100
                    ' y reduces to Py-187-4*Rt1_3, so y drops by 4 for each unit of Rt1_3.
                    ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 83 - 157 + 40 - 4 * ch_Teki1_1_Rt1_3(Kazu0) + 95 - 72
                End If

                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    ' With the Rt terms zero, this reduces to Px-25 and Py-61.
                    ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 35 - 1.3 * ch_Teki1_1_Rt1_2(Kazu0) - 2.2 * ch_Teki1_1_Rt1_3(Kazu0) - 3.1 * ch_Teki1_1_Rt1_4(Kazu0) + 30
                    ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 35 - 28 + 30
                End If
            End If

            ' Every slot from 0 to 107 gets speed 16 on both axes. Before rounding, each step
            ' therefore moves 16 pixels along the heading, whatever the angle.
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If

            If Kazu1 >= 0 And Kazu1 <= 17 Then
                ' Each group of 18 slots forms one ring. Atan2 gives the angle from the player's
                ' point (Px+30, Py+30) to the shot's centre (x+5, y+5). Adding Math.PI turns it
                ' round so it points at the player, and slot k of the group adds k × 20 degrees,
                ' so the 18 headings cover all 360. For example, a shot centred 100 pixels left of
                ' the player at the same height gets Atan2(0, -100) = PI. Adding PI gives 2*PI, so
                ' cos is 1 and the shot moves right, toward the player.
                ch_Teki1_1_V18_108_En_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 0) * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            End If

            If Kazu1 >= 18 And Kazu1 <= 35 Then
                ' The other five groups repeat the same aim, with the slot index taken relative to
                ' the group's first slot: 18, 36, 54, 72 or 90. Slot 20, for example, gets the
                ' aimed heading plus 40 degrees.
                ch_Teki1_1_V18_108_En_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 18) * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            End If

            If Kazu1 >= 36 And Kazu1 <= 53 Then
                ch_Teki1_1_V18_108_En_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 36) * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            End If

            If Kazu1 >= 54 And Kazu1 <= 71 Then
                ch_Teki1_1_V18_108_En_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 54) * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            End If

            If Kazu1 >= 72 And Kazu1 <= 89 Then
                ch_Teki1_1_V18_108_En_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 72) * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            End If

            If Kazu1 >= 90 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_Val0_0_0_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 90) * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            End If

            ch_Teki1_1_V18_108_En_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' active is set last. From the next Move call this slot is stepped and hit-tested, and
            ' Put skips it until Move clears the flag.
            ch_Teki1_1_V18_108_En_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' On stages 4 and 5, each call raises enemy Kazu0's counter by one and fires the six rings at
    ''' counts 10, 15, 30, 35, 50 and 55. That gives three pairs of rings, each pair 5 calls apart,
    ''' with 20 calls between pairs. On other stages the counter stays unchanged and nothing fires.
    ''' </summary>
    Public Sub SetTeki1_1_V18_108_En_Val0_0_0(ByVal Kazu0 As Integer)

        If m_Back_No = 4 Or m_Back_No = 5 Then
            ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) += 1

            ' Counts are compared after the increment. With cnt at 0 from Init, the first ring
            ' therefore goes out on the 10th call.
            If ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 10 Then
                Dim Kazu1 As Integer
                For Kazu1 = 0 To 17
                    PutTeki1_1_V18_108_En_Val0_0_0(Kazu0, Kazu1)
                Next
            End If

            If ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 15 Then
                Dim Kazu1 As Integer
                For Kazu1 = 18 To 35
                    PutTeki1_1_V18_108_En_Val0_0_0(Kazu0, Kazu1)
                Next
            End If

            If ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 30 Then
                Dim Kazu1 As Integer
                For Kazu1 = 36 To 53
                    PutTeki1_1_V18_108_En_Val0_0_0(Kazu0, Kazu1)
                Next
            End If


            If ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 35 Then
                Dim Kazu1 As Integer
                For Kazu1 = 54 To 71
                    PutTeki1_1_V18_108_En_Val0_0_0(Kazu0, Kazu1)
                Next
            End If

            If ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 50 Then
                Dim Kazu1 As Integer
                For Kazu1 = 72 To 89
                    PutTeki1_1_V18_108_En_Val0_0_0(Kazu0, Kazu1)
                Next
            End If

            If ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 55 Then
                Dim Kazu1 As Integer
                For Kazu1 = 90 To 107
                    PutTeki1_1_V18_108_En_Val0_0_0(Kazu0, Kazu1)
                Next
            End If

            ' Enemies 54 and 55 repeat their pattern. At 2080 the counter goes back to 0, the next
            ' call makes it 1, and the rings fire again 10 calls later, giving a cycle of 2080
            ' calls.
            If Kazu0 = 54 _
                Or Kazu0 = 55 Then
                If ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                ' Every other enemy fires its pattern only once. The counter is held at 2090: each
                ' later call raises it to 2091 and sets it back, so it never again meets a firing
                ' count.
                If ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 2090
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Uses the same stepping, removal and player box as the 36-slot routine, but over all 108
    ''' slots. Rows are scanned from 15, the lowest enemy row that any Put branch gives a start
    ''' point.
    ''' </summary>
    Public Sub MoveTeki1_1_V18_108_En_Val0_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        For Kazu0 = 15 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 107
                If ch_Teki1_1_V18_108_En_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V18_108_En_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V18_108_En_Val0_0_0_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V18_108_En_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V18_108_En_Val0_0_0_dr(Kazu0, Kazu1)))

                    If ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) <= -60 _
                    Or ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) >= m_Screen_Width + 60 _
                    Or ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) <= -60 _
                    Or ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) >= m_Screen_Height + 60 Then
                        ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                        ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                        ch_Teki1_1_V18_108_En_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V18_108_En_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ' Clearing active frees the slot, so a later Set call can launch it again
                        ' through Put.
                        ch_Teki1_1_V18_108_En_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    '自機との判定
                    If ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 _
                                    And ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 _
                                    And ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then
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
    ''' Performs the same reset as the _0 Init, but on the _1 arrays and counter. The two streams
    ''' keep separate counters, so each one advances only through its own Set routine.
    ''' </summary>
    Public Sub InitTeki1_1_V18_108_En_Val0_0_1()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer

        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 107
                ch_Teki1_1_V18_108_En_Val0_0_1_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                ch_Teki1_1_V18_108_En_Val0_0_1_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V18_108_En_Val0_0_1_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_1_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_1_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_1_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_1_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_1_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_1_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_V18_108_En_Val0_0_1_cnt(Kazu0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Mirrors the _0 Put. For each enemy group the x offset and every Rt term change sign. With
    ''' equal Rt values, the _0 and _1 start points therefore sit symmetric about Px+10 on the same
    ''' y.
    ''' </summary>
    Public Sub PutTeki1_1_V18_108_En_Val0_0_1(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_V18_108_En_Val0_0_1_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No = 4 _
                And (Kazu0 >= 15 And Kazu0 <= 18) Then

                ch_Teki1_1_V18_108_En_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 0.7 * ch_Teki1_1_Rt1_3(Kazu0) + 7.6 * ch_Teki1_1_Rt1_4(Kazu0) + 45
                ch_Teki1_1_V18_108_En_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 24 - 88 - 74 + 50
            End If

            If m_Back_No = 4 _
                And (Kazu0 >= 22 And Kazu0 <= 25) Then

                ' With the Rt terms zero, this reduces to Px+105, opposite Px-85 for _0.
                ch_Teki1_1_V18_108_En_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 40 + 55 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 1 * ch_Teki1_1_Rt1_3(Kazu0) + 50 + 40
                ch_Teki1_1_V18_108_En_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 62 - 60 + 50 - 40
            End If

            If m_Back_No = 4 _
                And (Kazu0 >= 46 And Kazu0 <= 48) Then

                ' With the Rt terms zero, this reduces to Px+60, opposite Px-40 for _0.
                ch_Teki1_1_V18_108_En_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 1.6 * ch_Teki1_1_Rt1_2(Kazu0) + 4.5 * ch_Teki1_1_Rt1_3(Kazu0) + 3.7 * ch_Teki1_1_Rt1_4(Kazu0) + 45
                ch_Teki1_1_V18_108_En_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 - 38 - 37 + 42 + 35
            End If

            If m_Back_No = 5 Then
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    ' This gives Px+110, opposite Px-90 for _0, and y matches _0 exactly.
                    ch_Teki1_1_V18_108_En_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 95 + 100
                    ch_Teki1_1_V18_108_En_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 83 - 157 + 40 - 4 * ch_Teki1_1_Rt1_3(Kazu0) + 95 - 72
                End If

                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    ' With the Rt terms zero, this reduces to Px+45, opposite Px-25 for _0.
                    ch_Teki1_1_V18_108_En_Val0_0_1_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 + 35 + 1.3 * ch_Teki1_1_Rt1_2(Kazu0) + 2.2 * ch_Teki1_1_Rt1_3(Kazu0) + 3.1 * ch_Teki1_1_Rt1_4(Kazu0) + 30
                    ch_Teki1_1_V18_108_En_Val0_0_1_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 35 - 28 + 30
                End If
            End If

            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_Val0_0_1_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_Val0_0_1_dy(Kazu0, Kazu1) = 16
            End If

            If Kazu1 >= 0 And Kazu1 <= 17 Then
                ' The aim is taken from the _1 start point. The two rings' first headings
                ' therefore differ unless both start points lie on one line through the player's
                ' point.
                ch_Teki1_1_V18_108_En_Val0_0_1_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 0) * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_Val0_0_1_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_Val0_0_1_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            End If

            If Kazu1 >= 18 And Kazu1 <= 35 Then
                ch_Teki1_1_V18_108_En_Val0_0_1_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 18) * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_Val0_0_1_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_Val0_0_1_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            End If

            If Kazu1 >= 36 And Kazu1 <= 53 Then
                ch_Teki1_1_V18_108_En_Val0_0_1_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 36) * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_Val0_0_1_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_Val0_0_1_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            End If

            If Kazu1 >= 54 And Kazu1 <= 71 Then
                ch_Teki1_1_V18_108_En_Val0_0_1_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 54) * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_Val0_0_1_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_Val0_0_1_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            End If

            If Kazu1 >= 72 And Kazu1 <= 89 Then
                ch_Teki1_1_V18_108_En_Val0_0_1_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 72) * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_Val0_0_1_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_Val0_0_1_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            End If

            If Kazu1 >= 90 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_Val0_0_1_dr(Kazu0, Kazu1) = 20 * (Kazu1 - 90) * Math.PI / 180 + Math.PI + Math.Atan2((ch_Teki1_1_V18_108_En_Val0_0_1_y(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_V18_108_En_Val0_0_1_x(Kazu0, Kazu1) + 5) - (ch_Jiki1_1_Px + 30))
            End If

            ch_Teki1_1_V18_108_En_Val0_0_1_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val0_0_1_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val0_0_1_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val0_0_1_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Follows the same timeline as the _0 Set, driving the _1 Put from the _1 counter. When both
    ''' counters start from 0 together and both Sets are called on the same steps, the mirrored
    ''' rings launch in step.
    ''' </summary>
    Public Sub SetTeki1_1_V18_108_En_Val0_0_1(ByVal Kazu0 As Integer)

        If m_Back_No = 4 Or m_Back_No = 5 Then
            ch_Teki1_1_V18_108_En_Val0_0_1_cnt(Kazu0) += 1

            If ch_Teki1_1_V18_108_En_Val0_0_1_cnt(Kazu0) = 10 Then
                Dim Kazu1 As Integer
                For Kazu1 = 0 To 17
                    PutTeki1_1_V18_108_En_Val0_0_1(Kazu0, Kazu1)
                Next
            End If

            If ch_Teki1_1_V18_108_En_Val0_0_1_cnt(Kazu0) = 15 Then
                Dim Kazu1 As Integer
                For Kazu1 = 18 To 35
                    PutTeki1_1_V18_108_En_Val0_0_1(Kazu0, Kazu1)
                Next
            End If

            If ch_Teki1_1_V18_108_En_Val0_0_1_cnt(Kazu0) = 30 Then
                Dim Kazu1 As Integer
                For Kazu1 = 36 To 53
                    PutTeki1_1_V18_108_En_Val0_0_1(Kazu0, Kazu1)
                Next
            End If


            If ch_Teki1_1_V18_108_En_Val0_0_1_cnt(Kazu0) = 35 Then
                Dim Kazu1 As Integer
                For Kazu1 = 54 To 71
                    PutTeki1_1_V18_108_En_Val0_0_1(Kazu0, Kazu1)
                Next
            End If

            If ch_Teki1_1_V18_108_En_Val0_0_1_cnt(Kazu0) = 50 Then
                Dim Kazu1 As Integer
                For Kazu1 = 72 To 89
                    PutTeki1_1_V18_108_En_Val0_0_1(Kazu0, Kazu1)
                Next
            End If

            If ch_Teki1_1_V18_108_En_Val0_0_1_cnt(Kazu0) = 55 Then
                Dim Kazu1 As Integer
                For Kazu1 = 90 To 107
                    PutTeki1_1_V18_108_En_Val0_0_1(Kazu0, Kazu1)
                Next
            End If

            ' Applies the same rule as the _0 Set: enemies 54 and 55 wrap to 0, and all others are
            ' held at 2090.
            If Kazu0 = 54 _
                Or Kazu0 = 55 Then
                If ch_Teki1_1_V18_108_En_Val0_0_1_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V18_108_En_Val0_0_1_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V18_108_En_Val0_0_1_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V18_108_En_Val0_0_1_cnt(Kazu0) = 2090
                End If
            End If

        End If
    End Sub


End Class
