' Runs per-frame logic for three sets of enemy shots, and draws the opening launch sequence and a
' tiled background, all as parts of Form1 sharing its fields. Each shot set keeps parallel arrays
' indexed by slot: active 1 means in flight, and 0 means parked far right of the field. Init
' clears a set, Put arms one slot, and Move advances active slots, retires those that leave the
' field and tests them against the player's box. For the two 60-slot sets, SetTeki..._Val0_0_0
' raises one frame counter and arms the same slot of both sets every fifth frame; the two sets
' start from points 68 pixels either side of a position in ch_Teki1_1_Toujyou_Px/Py and fan out in
' opposite directions. The Draw routines read m_GameTime and m_Back_No and paint onto the bitmap
' they are given, and one of them also positions the player ship and marks it active.
Partial Public Class Form1
    Inherits Form
    ''' <summary>
    ''' Pattern frame counter for the 60-slot sets. It is raised once per SetTeki call while
    ''' m_Back_No is 3 or 5, compared with 5 + slot * 5 to arm slots, and set back to 0 once it
    ''' reaches 300.
    ''' </summary>
    Public ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_cnt As Integer
    ''' <summary>
    ''' Zeroed by InitTeki..._Val0_0_1; the firing times of both 60-slot sets are taken from the
    ''' _Val0_0_0 counter above.
    ''' </summary>
    Public ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_cnt As Integer


    ''' <summary>
    ''' Advances each of the 240 slots of this set by one frame. Slots whose active flag is not 1
    ''' are skipped entirely, so a parked shot neither moves nor collides.
    ''' </summary>
    Sub MoveTeki1_1_Toujyou_56_St3_V40_En6_Val0_0_1()

        For cnt = 0 To 239

            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_active(cnt) = 1 Then

                ' Steps along heading dr (radians) with separate x and y speeds. CInt rounds to
                ' nearest, so speed 15 at dr = π/4 moves each axis by CInt(10.61) = 11.
                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_x(cnt) += CInt(ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dx(cnt) * Math.Cos(ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dr(cnt)))

                ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_y(cnt) += CInt(ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dy(cnt) * Math.Sin(ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dr(cnt)))

                ' The field is m_Screen_Width by m_Screen_Height, with a 60 pixel margin on every side, so a shot
                ' disappears fully before it is dropped.
                If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_x(cnt) <= -60 Or ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_x(cnt) >= m_Screen_Width + 60 Or ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_y(cnt) <= -60 Or ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_y(cnt) >= m_Screen_Height + 60 Then

                    ' Retires the shot: it is parked far right at mid-height with zero speed and
                    ' active 0, the same state the Init routines leave a slot in.
                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_x(cnt) = m_Screen_Width + 2550

                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_y(cnt) = CInt((m_Screen_Height - 10) / 2)

                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dx(cnt) = 0

                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_dy(cnt) = 0

                    ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_active(cnt) = 0

                End If

                ' Only shots right of the left edge are tested. A shot retired just above has the
                ' parked x, which is positive, so it still reaches this test in the same frame.
                If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_x(cnt) > 0 Then

                    ' Tested while the player is active or not yet hit; once ch_Jiki1_1_BonBon is
                    ' 1 and ch_Jiki1_1_Active is not 1, shots pass through.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

                        ' Tests the shot point (x + 5, y + 5) against the player box Px + 20..Px +
                        ' 50 by Py + 30..Py + 70, bounds inclusive. The 60-slot sets below use the
                        ' narrower band Px + 20..Px + 30.
                        If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_x(cnt) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_x(cnt) + 5 <= ch_Jiki1_1_Px + 50 Then

                            If ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_y(cnt) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St3_V40_En6_Val0_0_1_y(cnt) + 5 <= ch_Jiki1_1_Py + 70 Then

                                ' Marks the player as hit. Nothing in these routines clears it,
                                ' and several shots landing in one frame just set it again.
                                ch_Jiki1_1_BonBon = 1

                            End If

                        End If

                    End If

                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Returns all 60 slots of the first set to the parked, inactive state and zeroes the pattern
    ''' counter. Because Put arms only inactive slots, this must run before SetTeki starts firing.
    ''' </summary>
    Sub InitTeki1_1_Toujyou_56_St3_V60_Val0_0_0()

        For cnt = 0 To 59

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_x(cnt) = m_Screen_Width + 2550

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_y(cnt) = CInt((m_Screen_Height - 10) / 2)

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_dx(cnt) = 0

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_dy(cnt) = 0


            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_dr(cnt) = 0

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_drt(cnt) = 0

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_acnt(cnt) = 0


            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_bonbon(cnt) = 0

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_bonbon_cnt(cnt) = 0


            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_active(cnt) = 0

        Next

        ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_cnt = 0

    End Sub

    '敵1_1（上方から出て行く）出現

    Sub PutTeki1_1_Toujyou_56_St3_V60_Val0_0_0(ByVal Kazu1 As Integer)

        ' A slot is armed only while idle, so a shot still in flight is skipped when its firing
        ' time comes round again.
        If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_active(Kazu1) = 0 Then

            ' The start point depends on the background. m_Back_No 3 uses entry 2 of the Toujyou
            ' position arrays and 5 uses entry 4; for any other value, x and y keep what the slot
            ' already held, normally the parked position.
            If m_Back_No = 3 Then

                ' The start is 68 pixels left of that point; the _Val0_0_1 set starts 68 pixels to
                ' the right of it.
                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_x(Kazu1) = ch_Teki1_1_Toujyou_Px(2) + 10 - 68

                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_y(Kazu1) = ch_Teki1_1_Toujyou_Py(2) + 10

            End If

            If m_Back_No = 5 Then

                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_x(Kazu1) = ch_Teki1_1_Toujyou_Px(4) + 10 - 68

                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_y(Kazu1) = ch_Teki1_1_Toujyou_Py(4) + 10

            End If


            If Kazu1 >= 0 And Kazu1 <= 59 Then

                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_dx(Kazu1) = 15

                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_dy(Kazu1) = 15

            End If

            If Kazu1 >= 0 And Kazu1 <= 59 Then

                ' Heading starts at 3π/2 and drops 6 degrees per slot. Slot 0 gives cos 0 and sin
                ' −1, so y falls 15 per frame; slot 15 gives π, so x falls 15 per frame. Across
                ' all 60 slots the headings cover 360 degrees.
                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_dr(Kazu1) = (3 * Math.PI / 2) - 6 * Kazu1 * Math.PI / 180

            End If

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_drt(Kazu1) = 0

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_acnt(Kazu1) = 0


            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_bonbon(Kazu1) = 0

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_bonbon_cnt(Kazu1) = 0


            ' From here on, MoveTeki..._Val0_0_0 steps this slot each frame until it leaves the
            ' field.
            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_active(Kazu1) = 1

        End If

    End Sub

    '敵1_1（上方から出て行く）出現（ポインタ）ポイント

    Sub Put_Ptn_Teki1_1_Toujyou_56_St3_V60_Val0_0_0(ByVal ie1 As Integer)

        ' Fires slot ie1 when the counter equals 5 + ie1 * 5: slot 0 at 5, slot 1 at 10, slot 59
        ' at 300. Both sets get the same index, so each firing emits a mirrored pair.
        If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_cnt = 5 + ie1 * 5 Then

            PutTeki1_1_Toujyou_56_St3_V60_Val0_0_0(ie1)
            PutTeki1_1_Toujyou_56_St3_V60_Val0_0_1(ie1)

        End If

    End Sub

    'セット

    Sub SetTeki1_1_Toujyou_56_St3_V60_Val0_0_0()

        ' The pattern runs only on backgrounds 3 and 5; on any other background the counter stays
        ' at its last value.
        If m_Back_No = 3 Or m_Back_No = 5 Then

            '時間計測

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_cnt += 1

            'ポインタ

            For cnt = 0 To 59

                ' All 60 slots are checked every frame, but at most one can match the current
                ' counter value.
                Put_Ptn_Teki1_1_Toujyou_56_St3_V60_Val0_0_0(cnt)

            Next

            '300度を上回ったらリセット

            If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_cnt >= 300 Then

                ' The reset comes after the loop, so slot 59 still fires at 300 before the counter
                ' returns to 0. The next call makes it 1, which gives a 300-frame cycle.
                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_cnt = 0

            End If

        End If

    End Sub

    'Move

    Sub MoveTeki1_1_Toujyou_56_St3_V60_Val0_0_0()

        ' Same stepping and retirement as the 240-slot set, over 60 slots.
        For cnt = 0 To 59

            If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_active(cnt) = 1 Then

                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_x(cnt) += CInt(ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_dx(cnt) * Math.Cos(ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_dr(cnt)))

                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_y(cnt) += CInt(ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_dy(cnt) * Math.Sin(ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_dr(cnt)))

                If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_x(cnt) <= -60 Or ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_x(cnt) >= m_Screen_Width + 60 Or ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_y(cnt) <= -60 Or ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_y(cnt) >= m_Screen_Height + 60 Then

                    ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_x(cnt) = m_Screen_Width + 2550

                    ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_y(cnt) = CInt((m_Screen_Height - 10) / 2)

                    ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_dx(cnt) = 0

                    ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_dy(cnt) = 0

                    ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_active(cnt) = 0

                End If

                If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_x(cnt) > 0 Then

                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

                        ' This hit band is only 10 pixels wide in x, against 30 in the 240-slot
                        ' set; the y band is the same.
                        If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_x(cnt) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_x(cnt) + 5 <= ch_Jiki1_1_Px + 30 Then

                            If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_y(cnt) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_0_y(cnt) + 5 <= ch_Jiki1_1_Py + 70 Then

                                ch_Jiki1_1_BonBon = 1

                            End If

                        End If

                    End If

                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' Same reset as for the first set, applied to the mirrored set and its own counter.
    ''' </summary>
    Sub InitTeki1_1_Toujyou_56_St3_V60_Val0_0_1()

        For cnt = 0 To 59

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_x(cnt) = m_Screen_Width + 2550

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_y(cnt) = CInt((m_Screen_Height - 10) / 2)

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_dx(cnt) = 0

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_dy(cnt) = 0


            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_dr(cnt) = 0

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_drt(cnt) = 0

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_acnt(cnt) = 0


            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_bonbon(cnt) = 0

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_bonbon_cnt(cnt) = 0


            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_active(cnt) = 0

        Next

        ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_cnt = 0

    End Sub

    '敵1_1（上方から出て行く）出現

    Sub PutTeki1_1_Toujyou_56_St3_V60_Val0_0_1(ByVal Kazu1 As Integer)

        ' Mirrors the first set's Put: the start is 68 pixels right of the same point and the
        ' heading turns the other way.
        If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_active(Kazu1) = 0 Then

            If m_Back_No = 3 Then

                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_x(Kazu1) = ch_Teki1_1_Toujyou_Px(2) + 10 + 68

                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_y(Kazu1) = ch_Teki1_1_Toujyou_Py(2) + 10

            End If

            If m_Back_No = 5 Then

                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_x(Kazu1) = ch_Teki1_1_Toujyou_Px(4) + 10 + 68

                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_y(Kazu1) = ch_Teki1_1_Toujyou_Py(4) + 10

            End If


            If Kazu1 >= 0 And Kazu1 <= 59 Then

                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_dx(Kazu1) = 15

                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_dy(Kazu1) = 15

            End If

            If Kazu1 >= 0 And Kazu1 <= 59 Then

                ' Heading grows 6 degrees per slot. Slot 15 gives 3π/2 + π/2 = 2π, so cos is 1 and
                ' x grows 15 per frame, mirroring slot 15 of the first set, which moves left.
                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_dr(Kazu1) = 3 * Math.PI / 2 + 6 * Kazu1 * Math.PI / 180

            End If

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_drt(Kazu1) = 0

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_acnt(Kazu1) = 0


            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_bonbon(Kazu1) = 0

            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_bonbon_cnt(Kazu1) = 0


            ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_active(Kazu1) = 1

        End If

    End Sub

    'Move

    Sub MoveTeki1_1_Toujyou_56_St3_V60_Val0_0_1()

        ' Same logic as the first set's Move, including the narrow hit band, but on the mirrored
        ' arrays.
        For cnt = 0 To 59

            If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_active(cnt) = 1 Then

                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_x(cnt) += CInt(ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_dx(cnt) * Math.Cos(ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_dr(cnt)))

                ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_y(cnt) += CInt(ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_dy(cnt) * Math.Sin(ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_dr(cnt)))

                If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_x(cnt) <= -60 Or ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_x(cnt) >= m_Screen_Width + 60 Or ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_y(cnt) <= -60 Or ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_y(cnt) >= m_Screen_Height + 60 Then

                    ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_x(cnt) = m_Screen_Width + 2550

                    ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_y(cnt) = CInt((m_Screen_Height - 10) / 2)

                    ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_dx(cnt) = 0

                    ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_dy(cnt) = 0

                    ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_active(cnt) = 0

                End If

                If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_x(cnt) > 0 Then

                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

                        If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_x(cnt) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_x(cnt) + 5 <= ch_Jiki1_1_Px + 30 Then

                            If ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_y(cnt) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St3_V60_Val0_0_1_y(cnt) + 5 <= ch_Jiki1_1_Py + 70 Then

                                ch_Jiki1_1_BonBon = 1

                            End If

                        End If

                    End If

                End If

            End If

        Next

    End Sub

    '自機（発進）

    Sub Draw_JikiSelect0_0_0(ByVal CanvasWork As Bitmap)

        ' Acts only on background 0, for frames 1 to 200 of m_GameTime. It places the player,
        ' draws the selection background, then the player's shots, then the selection overlay on
        ' top.
        If m_Back_No = 0 Then

            ' Frames 1 to 170 hold the ship at x = (m_Screen_Width − 60) / 2 and y =
            ' m_Screen_Height − 140.
            If m_GameTime >= 1 And m_GameTime <= 170 Then

                ch_Jiki1_1_Px = CInt((m_Screen_Width - 60) / 2)  '左に止まっている自機

                ch_Jiki1_1_Py = m_Screen_Height - 60 - 80

            End If

            ' This block overlaps the one above on frames 151 to 170 and runs second, so its y
            ' wins. The ship rises 15 pixels per frame: frame 151 gives m_Screen_Height − 140, and
            ' frame 200 gives m_Screen_Height − 875.
            If m_GameTime >= 151 And m_GameTime <= 200 Then

                ch_Jiki1_1_Px = CInt((m_Screen_Width - 60) / 2)  '発進した自機(真ん中に移動)

                ch_Jiki1_1_Py = m_Screen_Height - 60 - 80 - 3 * 5 * (m_GameTime - 151)

            End If


            '自機セレクトの背景

            If m_GameTime >= 1 And m_GameTime <= 200 Then


                '自機セレクトの背景（左セレクト）書き込み

                Using g As Graphics = Graphics.FromImage(CanvasWork)

                If m_GameTime >= 1 And m_GameTime <= 180 Then

                    g.DrawImage(PicJikiSelect00.Image, 0, 0, m_Screen_Width, m_Screen_Height)

                End If

                ' Frames 181 to 200 shrink the background toward the centre. It is inset 20 pixels
                ' per frame at the sides and 15 at top and bottom, so width loses 40 and height 30
                ' per frame; at frame 200 the inset is 380 by 285.
                If m_GameTime >= 181 And m_GameTime <= 200 Then

                    g.DrawImage(PicJikiSelect00.Image, 4 * 5 * (m_GameTime - 181), 3 * 5 * (m_GameTime - 181), m_Screen_Width - 4 * 2 * 5 * (m_GameTime - 181), m_Screen_Height - 3 * 2 * 5 * (m_GameTime - 181))

                End If

                End Using

                '自機のショット
                Draw_Jiki1_1_Shot1_1(CanvasWork)

                ' Set on every frame from 1 to 200, so the Move routines' hit tests treat the ship
                ' as active throughout the launch.
                ch_Jiki1_1_Active = 1

                '自機セレクトの選択肢

                Using g As Graphics = Graphics.FromImage(CanvasWork)

                ' The overlay is chosen by m_Jiki_No 1 to 3; any other value draws no overlay.
                If m_GameTime >= 1 And m_GameTime <= 150 Then

                    If m_Jiki_No = 1 Then g.DrawImage(PicJikiSelect01.Image, 0, 0, m_Screen_Width, m_Screen_Height)

                    If m_Jiki_No = 2 Then g.DrawImage(PicJikiSelect02.Image, 0, 0, m_Screen_Width, m_Screen_Height)

                    If m_Jiki_No = 3 Then g.DrawImage(PicJikiSelect03.Image, 0, 0, m_Screen_Width, m_Screen_Height)

                End If

                ' Same shrink as the background, but over frames 151 to 170. The last overlay is
                ' drawn at inset 380 by 285 on frame 170, and none is drawn from 171, before the
                ' background starts shrinking at 181.
                If m_GameTime >= 151 And m_GameTime <= 170 Then

                    If m_Jiki_No = 1 Then g.DrawImage(PicJikiSelect01.Image, 4 * 5 * (m_GameTime - 151), 3 * 5 * (m_GameTime - 151), m_Screen_Width - 4 * 2 * 5 * (m_GameTime - 151), m_Screen_Height - 3 * 2 * 5 * (m_GameTime - 151))

                    If m_Jiki_No = 2 Then g.DrawImage(PicJikiSelect02.Image, 4 * 5 * (m_GameTime - 151), 3 * 5 * (m_GameTime - 151), m_Screen_Width - 4 * 2 * 5 * (m_GameTime - 151), m_Screen_Height - 3 * 2 * 5 * (m_GameTime - 151))

                    If m_Jiki_No = 3 Then g.DrawImage(PicJikiSelect03.Image, 4 * 5 * (m_GameTime - 151), 3 * 5 * (m_GameTime - 151), m_Screen_Width - 4 * 2 * 5 * (m_GameTime - 151), m_Screen_Height - 3 * 2 * 5 * (m_GameTime - 151))

                End If

                End Using

            End If

        End If

    End Sub

    '発進した自機

    Sub Draw_JikiSelect0_0_1(ByVal CanvasWork As Bitmap)

        ' On backgrounds 0 and 1, draws the top-left 200 by 104 region of PicJikiSelect04 at x
        ' 300, 172 pixels above the bottom edge.
        If m_Back_No = 0 Or m_Back_No = 1 Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)

            If m_GameTime >= 1 And m_GameTime <= 200 Then

                '発進した自機
                g.DrawImage(PicJikiSelect04.Image, New Rectangle(New Point(300, m_Screen_Height - 172), New Size(200, 104)), New Rectangle(New Point(0, 0), New Size(200, 104)), GraphicsUnit.Pixel)

            End If

            ' From frame 201 the image slides down 1 pixel per frame, reaching y = m_Screen_Height
            ' + 227 at frame 600; nothing is drawn after that.
            If m_GameTime >= 201 And m_GameTime <= 600 Then

                g.DrawImage(PicJikiSelect04.Image, New Rectangle(New Point(300, m_Screen_Height - 172 + (m_GameTime - 201)), New Size(200, 104)), New Rectangle(New Point(0, 0), New Size(200, 104)), GraphicsUnit.Pixel)

            End If
            g.Dispose()

        End If

    End Sub

    '発射した爆弾

    Sub Draw_JikiSelect0_0_2(ByVal CanvasWork As Bitmap)

        ' Splits PicJikiSelect05 into left and right 100 by 104 halves drawn side by side at x 300
        ' and 400. The halves open and close over frames 1 to 200 and then slide down together.
        If m_Back_No = 0 Or m_Back_No = 1 Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)

            If m_GameTime >= 1 And m_GameTime <= 20 Then

                g.DrawImage(PicJikiSelect05.Image, New Rectangle(New Point(300, m_Screen_Height - 172), New Size(100, 104)), New Rectangle(New Point(0, 0), New Size(100, 104)), GraphicsUnit.Pixel)

                g.DrawImage(PicJikiSelect05.Image, New Rectangle(New Point(400, m_Screen_Height - 172), New Size(100, 104)), New Rectangle(New Point(100, 0), New Size(100, 104)), GraphicsUnit.Pixel)

            End If

            ' Each half moves outward 1 pixel per frame. At frame 60 the offset is 39, and the
            ' held position from frame 61 uses 40.
            If m_GameTime >= 21 And m_GameTime <= 60 Then

                g.DrawImage(PicJikiSelect05.Image, New Rectangle(New Point(300 - (m_GameTime - 21), m_Screen_Height - 172), New Size(100, 104)), New Rectangle(New Point(0, 0), New Size(100, 104)), GraphicsUnit.Pixel)

                g.DrawImage(PicJikiSelect05.Image, New Rectangle(New Point(400 + (m_GameTime - 21), m_Screen_Height - 172), New Size(100, 104)), New Rectangle(New Point(100, 0), New Size(100, 104)), GraphicsUnit.Pixel)

            End If

            If m_GameTime >= 61 And m_GameTime <= 160 Then

                ' Held open until frame 160, after which the closing pair below takes over.
                g.DrawImage(PicJikiSelect05.Image, New Rectangle(New Point(300 - 40, m_Screen_Height - 172), New Size(100, 104)), New Rectangle(New Point(0, 0), New Size(100, 104)), GraphicsUnit.Pixel)

                g.DrawImage(PicJikiSelect05.Image, New Rectangle(New Point(400 + 40, m_Screen_Height - 172), New Size(100, 104)), New Rectangle(New Point(100, 0), New Size(100, 104)), GraphicsUnit.Pixel)

            End If

            ' Closing runs at 2 pixels per frame from offset 40. Frame 180 leaves an offset of 2,
            ' and frame 181 draws the halves closed.
            If m_GameTime >= 161 And m_GameTime <= 180 Then

                g.DrawImage(PicJikiSelect05.Image, New Rectangle(New Point(300 - 40 + 2 * (m_GameTime - 161), m_Screen_Height - 172), New Size(100, 104)), New Rectangle(New Point(0, 0), New Size(100, 104)), GraphicsUnit.Pixel)

                g.DrawImage(PicJikiSelect05.Image, New Rectangle(New Point(400 + 40 - 2 * (m_GameTime - 161), m_Screen_Height - 172), New Size(100, 104)), New Rectangle(New Point(100, 0), New Size(100, 104)), GraphicsUnit.Pixel)

            End If

            If m_GameTime >= 181 And m_GameTime <= 200 Then

                g.DrawImage(PicJikiSelect05.Image, New Rectangle(New Point(300, m_Screen_Height - 172), New Size(100, 104)), New Rectangle(New Point(0, 0), New Size(100, 104)), GraphicsUnit.Pixel)

                g.DrawImage(PicJikiSelect05.Image, New Rectangle(New Point(400, m_Screen_Height - 172), New Size(100, 104)), New Rectangle(New Point(100, 0), New Size(100, 104)), GraphicsUnit.Pixel)

            End If

            ' Both halves drop 1 pixel per frame on the same path and timing as the image in
            ' Draw_JikiSelect0_0_1.
            If m_GameTime >= 201 And m_GameTime <= 600 Then

                g.DrawImage(PicJikiSelect05.Image, New Rectangle(New Point(300, m_Screen_Height - 172 + (m_GameTime - 201)), New Size(100, 104)), New Rectangle(New Point(0, 0), New Size(100, 104)), GraphicsUnit.Pixel)

                g.DrawImage(PicJikiSelect05.Image, New Rectangle(New Point(400, m_Screen_Height - 172 + (m_GameTime - 201)), New Size(100, 104)), New Rectangle(New Point(100, 0), New Size(100, 104)), GraphicsUnit.Pixel)

            End If
            g.Dispose()

        End If

    End Sub

    'パターン　背景

    Sub Ptn_DrawBack0_0_0(ByVal CanvasWork As Bitmap, ByVal Img As System.Drawing.Image)
        ' Tiles Img, scaled to 400 by 300, in two columns starting at ch_Back0_0_0_Px and four
        ' rows from ch_Back0_0_0_Py − 600 to Py + 300. The tiles cover an 800 by 1200 area whose
        ' top sits 600 pixels above Py.
        Dim g As Graphics = Graphics.FromImage(CanvasWork)

        '縦を2放つ、それを2ブロック分繰り返すつまり4回（0ースタート）

        '縦を一回書く

        g.DrawImage(Img, ch_Back0_0_0_Px, ch_Back0_0_0_Py - 600, 400, 300)

        g.DrawImage(Img, ch_Back0_0_0_Px + 400, ch_Back0_0_0_Py - 600, 400, 300)

        g.DrawImage(Img, ch_Back0_0_0_Px, ch_Back0_0_0_Py - 300, 400, 300)

        g.DrawImage(Img, ch_Back0_0_0_Px + 400, ch_Back0_0_0_Py - 300, 400, 300)

        g.DrawImage(Img, ch_Back0_0_0_Px, ch_Back0_0_0_Py, 400, 300)

        g.DrawImage(Img, ch_Back0_0_0_Px + 400, ch_Back0_0_0_Py, 400, 300)

        g.DrawImage(Img, ch_Back0_0_0_Px, ch_Back0_0_0_Py + 300, 400, 300)

        g.DrawImage(Img, ch_Back0_0_0_Px + 400, ch_Back0_0_0_Py + 300, 400, 300)
        g.Dispose()

    End Sub


End Class
