' Runs one enemy bullet pattern, storing each bullet in arrays indexed by emitter and by slot 0 to
' 49. SetTeki1_1_V5_Val0_0_0 advances one emitter's counter per call and, at fixed counts, hands
' groups of five slot indices to PutTeki1_1_V5_Val0_0_0. MoveTeki1_1_V5_Val0_0_0 steps every slot
' whose active flag is 1 along its angle, retires slots that leave the screen plus a 60-pixel
' margin, and sets ch_Jiki1_1_BonBon when a bullet reaches the player's box.
' InitTeki1_1_V5_Val0_0_1 puts the parallel _1 arrays into that same retired state.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------
    '自機に当たり判定のため グローバル変数として使う

    '-------------------------------------------------------
    '1-1-1 Ver5.2.8 Val0.0.0 = 360deg / 4sec

    '-------------------------------------------------------

    '-------------------------------------------------------
    Public Sub SetTeki1_1_V5_Val0_0_0(ByVal Kazu0 As Integer)

        ' In stage 1 the emitter's counter rises by one per call, and at every tenth count from 10
        ' to 100 five slots are placed, so all 50 slots go out in ten evenly spaced bursts. Count
        ' 10 gives slots 0 to 4 and count 100 gives slots 45 to 49. Stage values other than 1, 3
        ' and 4 leave the counter untouched.
        If m_Back_No = 1 Then
            ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) += 1

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 10 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 0)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 1)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 2)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 3)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 4)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 20 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 5)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 6)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 7)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 8)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 9)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 30 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 10)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 11)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 12)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 13)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 14)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 40 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 15)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 16)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 17)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 18)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 19)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 50 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 20)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 21)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 22)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 23)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 24)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 60 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 25)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 26)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 27)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 28)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 29)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 70 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 30)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 31)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 32)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 33)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 34)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 80 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 35)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 36)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 37)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 38)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 39)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 90 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 40)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 41)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 42)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 43)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 44)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 100 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 45)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 46)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 47)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 48)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 49)
            End If

            ' Emitters 54 and 55 wrap to 0 at 2080, so their bursts repeat every 2080 calls. Any
            ' other emitter is pinned at 2090. The next call raises that to 2091, and this test
            ' drops it back to 2090, so it never reaches a burst count again and fires only once.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 2090
            End If
        End If

        'mission 3,4
        If m_Back_No = 3 Or m_Back_No = 4 Then
            ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) += 1

            ' In stages 3 and 4 the same 50 slots go out as five pairs of bursts at counts 10/20,
            ' 50/60, 90/100, 130/140 and 170/180. The two bursts of a pair are 10 calls apart, and
            ' each pair starts 40 calls after the one before.
            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 10 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 0)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 1)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 2)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 3)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 4)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 20 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 5)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 6)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 7)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 8)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 9)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 50 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 10)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 11)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 12)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 13)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 14)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 60 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 15)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 16)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 17)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 18)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 19)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 90 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 20)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 21)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 22)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 23)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 24)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 100 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 25)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 26)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 27)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 28)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 29)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 130 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 30)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 31)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 32)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 33)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 34)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 140 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 35)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 36)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 37)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 38)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 39)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 170 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 40)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 41)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 42)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 43)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 44)
            End If

            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 180 Then
                PutTeki1_1_V5_Val0_0_0(Kazu0, 45)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 46)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 47)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 48)
                PutTeki1_1_V5_Val0_0_0(Kazu0, 49)
            End If

            ' This is the same wrap rule as in stage 1, so emitters 54 and 55 keep their 2080-call
            ' cycle despite the different burst spacing.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) >= 2080 Then ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 2090
            End If
        End If
    End Sub
    '-------------------------------------------------------
    Public Sub MoveTeki1_1_V5_Val0_0_0()

        ' Walks every emitter from 0 to ch_Teki1_1_MAX inclusive and all 50 slots. Slots whose
        ' active flag is not 1 cost only this check.
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 49
                If ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    'move
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) += CInt(ch_Teki1_1_V5_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1)))
                    ' dr is an angle in radians, and dx and dy are separate speeds that scale its
                    ' cosine and sine. CInt rounds each step to the nearest integer, with ties
                    ' going to even. So dx = 3 at dr = π/3 gives 3 × 0.5 = 1.5, which becomes 2. A
                    ' per-frame component under 0.5 in size rounds to 0, and the bullet never
                    ' moves on that axis.
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) += CInt(ch_Teki1_1_V5_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1)))
                    'chack
                    If ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) >= m_Screen_Width + 60 _
                    Or ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) >= m_Screen_Height + 60 Then
                        'disaffearance
                        ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                        ' The slash is floating-point division, and the result is rounded into an
                        ' Integer. With m_Screen_Height = 480 the parked y is 235.
                        ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                        ' Zeroing both speeds and the active flag retires the slot, so later
                        ' passes skip it until it is set active again.
                        ch_Teki1_1_V5_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V5_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    ' Only a positive x is tested, and a slot retired just above still has its
                    ' parked x of width + 2550, so it passes this check. The player test that
                    ' follows runs when either ch_Jiki1_1_Active is 1 or ch_Jiki1_1_BonBon is 0.
                    If ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        'if jiki is existing and not bonbon
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            'Hantei
                            If ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Px + 50 Then
                                ' Compares the bullet point, offset by (5, 5), with a 30-by-40 box
                                ' that starts at (20, 30) from the player's position. With Px =
                                ' 100 and Py = 200, a bullet hits for x from 115 to 145 and y from
                                ' 225 to 265, bounds inclusive.
                                If ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the player's flag changes. The bullet stays active and
                                    ' keeps flying, and a later hit in the same pass just writes 1
                                    ' again.
                                    ch_Jiki1_1_BonBon = 1   '1:bonbon
                                End If
                            End If
                        End If
                    End If
                End If
            Next Kazu1
        Next Kazu0

    End Sub

    '-------------------------------------------------------

    Public Sub InitTeki1_1_V5_Val0_0_1()

        ' Resets the separate _1 arrays, not the _0 arrays used above. They get the same parked
        ' state that MoveTeki1_1_V5_Val0_0_0 gives a retired slot: x far past the right edge, y at
        ' the screen's vertical middle, and speeds, angle, timers and flags all zero.
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 49
                ch_Teki1_1_V5_Val0_0_1_x(Kazu0, Kazu1) = m_Screen_Width + 2550
                ch_Teki1_1_V5_Val0_0_1_y(Kazu0, Kazu1) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V5_Val0_0_1_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val0_0_1_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val0_0_1_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val0_0_1_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val0_0_1_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val0_0_1_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val0_0_1_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val0_0_1_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val0_0_1_active(Kazu0, Kazu1) = 0
            Next Kazu1
            ' Cleared once per emitter after its 50 slots, so any schedule keyed on this counter
            ' starts again from 0.
            ch_Teki1_1_V5_Val0_0_1_cnt(Kazu0) = 0
        Next Kazu0

    End Sub

End Class
