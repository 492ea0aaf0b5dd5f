' Drives one enemy bullet pattern. SetTeki1_1_V5_Val0_0_1 counts calls for each enemy and, while
' m_Back_No is 4 or 5, launches bullets five at a time into that enemy's 50 slots through
' PutTeki1_1_V5_Val0_0_1. MoveTeki1_1_V5_Val0_0_1 advances every active slot each frame, parks
' slots that leave the screen and flags a hit on the player. InitTeki1_1_V5_Val0_0_2 resets a
' second, parallel set of arrays. All three share per-enemy, per-slot arrays indexed 0 to
' ch_Teki1_1_MAX by 0 to 49, along with the screen size and player fields.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kazu0 selects the enemy's counter. Outside background 4 or 5 nothing changes, so the counter
    ''' pauses rather than resets.
    ''' </summary>
    Public Sub SetTeki1_1_V5_Val0_0_1(ByVal Kazu0 As Integer)
        If m_Back_No = 4 Or m_Back_No = 5 Then
            ch_Teki1_1_V5_Val0_0_1_cnt(Kazu0) += 1
            ' Each multiple of 10 up to 100 fires the next five slots, so slot k launches at count
            ' 10*(k\5+1). For example, slot 23 fires at count 50, and all 50 slots have been used
            ' by count 100.
            If ch_Teki1_1_V5_Val0_0_1_cnt(Kazu0) = 10 Then
                PutTeki1_1_V5_Val0_0_1(Kazu0, 0)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 1)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 2)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 3)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 4)
            End If
            If ch_Teki1_1_V5_Val0_0_1_cnt(Kazu0) = 20 Then
                PutTeki1_1_V5_Val0_0_1(Kazu0, 5)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 6)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 7)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 8)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 9)
            End If
            If ch_Teki1_1_V5_Val0_0_1_cnt(Kazu0) = 30 Then
                PutTeki1_1_V5_Val0_0_1(Kazu0, 10)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 11)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 12)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 13)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 14)
            End If
            If ch_Teki1_1_V5_Val0_0_1_cnt(Kazu0) = 40 Then
                PutTeki1_1_V5_Val0_0_1(Kazu0, 15)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 16)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 17)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 18)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 19)
            End If
            If ch_Teki1_1_V5_Val0_0_1_cnt(Kazu0) = 50 Then
                PutTeki1_1_V5_Val0_0_1(Kazu0, 20)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 21)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 22)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 23)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 24)
            End If
            If ch_Teki1_1_V5_Val0_0_1_cnt(Kazu0) = 60 Then
                PutTeki1_1_V5_Val0_0_1(Kazu0, 25)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 26)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 27)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 28)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 29)
            End If
            If ch_Teki1_1_V5_Val0_0_1_cnt(Kazu0) = 70 Then
                PutTeki1_1_V5_Val0_0_1(Kazu0, 30)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 31)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 32)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 33)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 34)
            End If
            If ch_Teki1_1_V5_Val0_0_1_cnt(Kazu0) = 80 Then
                PutTeki1_1_V5_Val0_0_1(Kazu0, 35)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 36)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 37)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 38)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 39)
            End If
            If ch_Teki1_1_V5_Val0_0_1_cnt(Kazu0) = 90 Then
                PutTeki1_1_V5_Val0_0_1(Kazu0, 40)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 41)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 42)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 43)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 44)
            End If
            If ch_Teki1_1_V5_Val0_0_1_cnt(Kazu0) = 100 Then
                PutTeki1_1_V5_Val0_0_1(Kazu0, 45)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 46)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 47)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 48)
                PutTeki1_1_V5_Val0_0_1(Kazu0, 49)
            End If

            ' Enemies 54 and 55 wrap to 0 at 2080, which repeats their volley cycle every 2080
            ' counted calls. Any other enemy is pinned at 2090: each later call adds 1 and is
            ' pinned back, so its counter never again equals a firing count.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V5_Val0_0_1_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V5_Val0_0_1_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V5_Val0_0_1_cnt(Kazu0) >= 2080 Then
                    ch_Teki1_1_V5_Val0_0_1_cnt(Kazu0) = 2090
                End If
            End If
        End If
    End Sub

    Public Sub MoveTeki1_1_V5_Val0_0_1()

        For i0 As Integer = 0 To ch_Teki1_1_MAX
            For i1 As Integer = 0 To 49

                If ch_Teki1_1_V5_Val0_0_1_active(i0, i1) = 1 Then
                    ' Per-frame displacement is speed times the cosine or sine of the dr angle in
                    ' radians, rounded by CInt to the nearest integer with halves going to even.
                    ' For dx = 4 and dr = 0, x gains 4 and y gains CInt(dy*0) = 0.
                    ch_Teki1_1_V5_Val0_0_1_x(i0, i1) += CInt(ch_Teki1_1_V5_Val0_0_1_dx(i0, i1) * Math.Cos(ch_Teki1_1_V5_Val0_0_1_dr(i0, i1)))
                    ch_Teki1_1_V5_Val0_0_1_y(i0, i1) += CInt(ch_Teki1_1_V5_Val0_0_1_dy(i0, i1) * Math.Sin(ch_Teki1_1_V5_Val0_0_1_dr(i0, i1)))

                    ' Bullets are removed only after moving 60 pixels beyond 0..m_Screen_Width or 0..m_Screen_Height,
                    ' so they leave the screen fully first.
                    If ch_Teki1_1_V5_Val0_0_1_x(i0, i1) <= -60 Or ch_Teki1_1_V5_Val0_0_1_x(i0, i1) >= m_Screen_Width + 60 _
                       Or ch_Teki1_1_V5_Val0_0_1_y(i0, i1) <= -60 Or ch_Teki1_1_V5_Val0_0_1_y(i0, i1) >= m_Screen_Height + 60 Then
                        ' Parking far right of the screen with zero speed and active cleared
                        ' matches the reset state the Init routine writes, so a freed slot looks
                        ' like an unused one.
                        ch_Teki1_1_V5_Val0_0_1_x(i0, i1) = m_Screen_Width + 2550
                        ' The / operator divides as Double before CInt. For example, m_Screen_Height = 480
                        ' gives 235.
                        ch_Teki1_1_V5_Val0_0_1_y(i0, i1) = CInt((m_Screen_Height - 10) / 2)
                        ch_Teki1_1_V5_Val0_0_1_dx(i0, i1) = 0
                        ch_Teki1_1_V5_Val0_0_1_dy(i0, i1) = 0
                        ch_Teki1_1_V5_Val0_0_1_active(i0, i1) = 0
                    End If

                    ' The hit test takes the point 5 pixels right and down of the bullet origin.
                    ' It checks that point against an inclusive box 20 to 50 pixels right and 30
                    ' to 70 pixels down from the player's origin. It runs in the same pass, after
                    ' the off-screen test.
                    If ch_Teki1_1_V5_Val0_0_1_x(i0, i1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If (ch_Teki1_1_V5_Val0_0_1_x(i0, i1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V5_Val0_0_1_x(i0, i1) + 5 <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_V5_Val0_0_1_y(i0, i1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V5_Val0_0_1_y(i0, i1) + 5 <= ch_Jiki1_1_Py + 70) Then
                                    ' Only the flag is set; the bullet stays active and can set it
                                    ' again on later frames.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If

            Next i1
        Next i0
    End Sub

    ''' <summary>
    ''' Puts every slot of the second pattern into the parked, inactive state and zeroes each
    ''' enemy's counter. m_Screen_Width and m_Screen_Height must already hold their values, because
    ''' the park position is derived from them.
    ''' </summary>
    Public Sub InitTeki1_1_V5_Val0_0_2()

        For i0 As Integer = 0 To ch_Teki1_1_MAX
            For i1 As Integer = 0 To 49
                ch_Teki1_1_V5_Val0_0_2_x(i0, i1) = m_Screen_Width + 2550
                ch_Teki1_1_V5_Val0_0_2_y(i0, i1) = CInt((m_Screen_Height - 10) / 2)
                ch_Teki1_1_V5_Val0_0_2_dx(i0, i1) = 0
                ch_Teki1_1_V5_Val0_0_2_dy(i0, i1) = 0
                ch_Teki1_1_V5_Val0_0_2_dr(i0, i1) = 0
                ch_Teki1_1_V5_Val0_0_2_drt(i0, i1) = 0
                ch_Teki1_1_V5_Val0_0_2_acnt(i0, i1) = 0
                ch_Teki1_1_V5_Val0_0_2_stf(i0, i1) = 0
                ch_Teki1_1_V5_Val0_0_2_bonbon(i0, i1) = 0
                ch_Teki1_1_V5_Val0_0_2_bonbon_cnt(i0, i1) = 0
                ch_Teki1_1_V5_Val0_0_2_active(i0, i1) = 0
            Next i1
            ' Runs once per enemy after its 50 slots, so the next volley cycle for that enemy
            ' starts from count 0.
            ch_Teki1_1_V5_Val0_0_2_cnt(i0) = 0
        Next i0

    End Sub

End Class
