' Keeps two pools of enemy slots in per-slot parallel arrays on the form: the ch_Teki1_1_Toujyou_
' arrays and the ch_Teki1_1_ arrays. The Init routines park or reset fixed index ranges. The Put
' routines claim a slot only while its Active flag is 0, zero its timers and set Active to 1.
' MoveTeki1_1_Toujyou advances one Toujyou slot: it steps its cyclic counters, moves slots 0 to 4
' according to m_Back_No, returns slots beyond the margins to Active 0, and raises
' ch_Jiki1_1_BonBon on overlap.
Option Strict Off
Option Explicit On

Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Collision flag written only by MoveTeki1_1_Toujyou, which sets it to 1 and never back to 0,
    ''' so once raised it stays 1 until other code changes it.
    ''' </summary>
    Public ch_Jiki1_1_BonBon As Integer
    ''' <summary>
    ''' One generator shared by every Form1 instance and created once, so successive PutTeki1_1
    ''' calls draw successive values from one sequence instead of reseeding on each call.
    ''' </summary>
    Private Shared ReadOnly m_Teki1_1_PutRnd As New System.Random
    ''' <summary>
    ''' Parks slots 0 to 4 as inactive at the horizontal centre with y = m_Screen_Height + 600. For example,
    ''' m_Screen_Width = 270 gives x = 120, and m_Screen_Width = 271 gives 120.5, which is stored as 120 by
    ''' round-half-even. Acnt1_1 and Acn1_1 are left unchanged here and are set by
    ''' PutTeki1_1_Toujyou_p.
    ''' </summary>
    Public Sub InitTeki1_1_56_Toujyou()

        ' Only slots 0 to 4 are parked; other Toujyou slots, including 126 to 165 that
        ' PutTeki1_1_Toujyou_p treats specially, keep whatever state they already had.
        For ti1_1 As Integer = 0 To 4
            ch_Teki1_1_Toujyou_Px(ti1_1) = (m_Screen_Width - 30) / 2
            ch_Teki1_1_Toujyou_Py(ti1_1) = m_Screen_Height + 600
            ch_Teki1_1_Toujyou_Dx(ti1_1) = 0
            ch_Teki1_1_Toujyou_Dy(ti1_1) = 0
            ch_Teki1_1_Toujyou_BonBon(ti1_1) = 0
            ch_Teki1_1_Toujyou_BonBon_Cnt(ti1_1) = 0
            ' Active 0 lets PutTeki1_1_Toujyou_p claim the slot, but MoveTeki1_1_Toujyou still
            ' runs its position code for slots 0 to 4 whatever this flag holds.
            ch_Teki1_1_Toujyou_Active(ti1_1) = 0
            ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Mr1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Drt1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Dr1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Drt1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Dr1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rot1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_2(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rot1_2(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_3(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rot1_3(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_4(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_5(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_6(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_7(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_8(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_9(ti1_1) = 0
            ch_Teki1_1_Toujyou_Sxyt1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Sx1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Sx1_2(ti1_1) = 0
            ch_Teki1_1_Toujyou_Sy1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Sy1_2(ti1_1) = 0
            ch_Teki1_1_Toujyou_BkfCt1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1) = 0
        Next
    End Sub
    ''' <summary>
    ''' Spawns Toujyou slot ti1_1 at (PUT_PX, PUT_PY) with speeds ADD_DX and ADD_DY and zeroes every
    ''' motion and animation timer, but only when the slot is inactive; a call for an active slot
    ''' changes nothing and reports nothing, so a caller cannot tell a spawn from a skip.
    ''' </summary>
    Public Sub PutTeki1_1_Toujyou_p(ti1_1 As Integer, PUT_PX As Integer, PUT_PY As Integer, ADD_DX As Integer, ADD_DY As Integer)
        If ch_Teki1_1_Toujyou_Active(ti1_1) = 0 Then
            ch_Teki1_1_Toujyou_Px(ti1_1) = PUT_PX
            ch_Teki1_1_Toujyou_Py(ti1_1) = PUT_PY
            ch_Teki1_1_Toujyou_Dx(ti1_1) = ADD_DX
            ch_Teki1_1_Toujyou_Dy(ti1_1) = ADD_DY
            ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Mr1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Drt1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Dr1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rot1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_2(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rot1_2(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_3(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rot1_3(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_4(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_5(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_6(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_7(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_8(ti1_1) = 0
            ch_Teki1_1_Toujyou_Rt1_9(ti1_1) = 0
            ch_Teki1_1_Toujyou_Sxyt1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Sx1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Sx1_2(ti1_1) = 0
            ch_Teki1_1_Toujyou_Sy1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_Sy1_2(ti1_1) = 0
            ch_Teki1_1_Toujyou_BkfCt1_1(ti1_1) = 0
            ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1) = 0
            ' Slots 126 to 165 inclusive start on animation number 4 and every other slot on 0;
            ' for example ti1_1 = 130 gives Acn1_1 = 4 and ti1_1 = 166 gives 0. Both branches zero
            ' Acnt1_1.
            If ti1_1 >= 126 And ti1_1 <= 165 Then
                ch_Teki1_1_Toujyou_Acnt1_1(ti1_1) = 0
                ch_Teki1_1_Toujyou_Acn1_1(ti1_1) = 4
            Else
                ch_Teki1_1_Toujyou_Acnt1_1(ti1_1) = 0
                ch_Teki1_1_Toujyou_Acn1_1(ti1_1) = 0
            End If
            ch_Teki1_1_Toujyou_BonBon(ti1_1) = 0
            ch_Teki1_1_Toujyou_BonBon_Cnt(ti1_1) = 0
            ' From here the guard above rejects further calls for this slot until the bounds reset
            ' in MoveTeki1_1_Toujyou, or InitTeki1_1_56_Toujyou for slots 0 to 4, sets Active back
            ' to 0.
            ch_Teki1_1_Toujyou_Active(ti1_1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Advances one Toujyou slot by a single step. The counter and oscillation updates run only for
    ''' active slots, while the movement of slots 0 to 4, the bounds reset and the hit test run for
    ''' any slot, active or not.
    ''' </summary>
    Public Sub MoveTeki1_1_Toujyou(ti1_1 As Integer)
        If ch_Teki1_1_Toujyou_Active(ti1_1) = 1 Then
            ' BkfCt1_1 runs 1 to 20 and restarts: BkfCnt1_1 rises by 1 on steps 1-10 and falls by
            ' 1 on steps 11-20, and at 20 the counter returns to 0, so BkfCnt1_1 goes from 0 up to
            ' 10 and back to 0 over each 20 calls.
            If ch_Teki1_1_Toujyou_BkfCt1_1(ti1_1) >= 0 And ch_Teki1_1_Toujyou_BkfCt1_1(ti1_1) <= 20 Then
                ch_Teki1_1_Toujyou_BkfCt1_1(ti1_1) += 1
            End If
            If ch_Teki1_1_Toujyou_BkfCt1_1(ti1_1) >= 1 And ch_Teki1_1_Toujyou_BkfCt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1) += 1
            End If
            If ch_Teki1_1_Toujyou_BkfCt1_1(ti1_1) >= 11 And ch_Teki1_1_Toujyou_BkfCt1_1(ti1_1) <= 20 Then
                ch_Teki1_1_Toujyou_BkfCnt1_1(ti1_1) -= 1
            End If
            If ch_Teki1_1_Toujyou_BkfCt1_1(ti1_1) >= 20 Then
                ch_Teki1_1_Toujyou_BkfCt1_1(ti1_1) = 0
            End If
            ' The oscillation advances only while D2_1D is 1; otherwise Sxyt1_1 and the four
            ' offsets hold still. Over a 40-step cycle Sx1_1 and Sy1_1 go 0 to 20, back to 0, down
            ' to -20 and back to 0, while Sx1_2 and Sy1_2 move as their exact mirror, so all four
            ' end each cycle where they began.
            If D2_1D = 1 Then
                If ch_Teki1_1_Toujyou_Sxyt1_1(ti1_1) >= 0 And ch_Teki1_1_Toujyou_Sxyt1_1(ti1_1) <= 40 Then
                    ch_Teki1_1_Toujyou_Sxyt1_1(ti1_1) += 1
                End If
                If ch_Teki1_1_Toujyou_Sxyt1_1(ti1_1) >= 1 And ch_Teki1_1_Toujyou_Sxyt1_1(ti1_1) <= 10 Then
                    ch_Teki1_1_Toujyou_Sx1_1(ti1_1) += 2
                    ch_Teki1_1_Toujyou_Sy1_1(ti1_1) += 2
                    ch_Teki1_1_Toujyou_Sx1_2(ti1_1) -= 2
                    ch_Teki1_1_Toujyou_Sy1_2(ti1_1) -= 2
                End If
                If ch_Teki1_1_Toujyou_Sxyt1_1(ti1_1) >= 11 And ch_Teki1_1_Toujyou_Sxyt1_1(ti1_1) <= 20 Then
                    ch_Teki1_1_Toujyou_Sx1_1(ti1_1) -= 2
                    ch_Teki1_1_Toujyou_Sy1_1(ti1_1) -= 2
                    ch_Teki1_1_Toujyou_Sx1_2(ti1_1) += 2
                    ch_Teki1_1_Toujyou_Sy1_2(ti1_1) += 2
                End If
                If ch_Teki1_1_Toujyou_Sxyt1_1(ti1_1) >= 21 And ch_Teki1_1_Toujyou_Sxyt1_1(ti1_1) <= 30 Then
                    ch_Teki1_1_Toujyou_Sx1_1(ti1_1) -= 2
                    ch_Teki1_1_Toujyou_Sy1_1(ti1_1) -= 2
                    ch_Teki1_1_Toujyou_Sx1_2(ti1_1) += 2
                    ch_Teki1_1_Toujyou_Sy1_2(ti1_1) += 2
                End If
                If ch_Teki1_1_Toujyou_Sxyt1_1(ti1_1) >= 31 And ch_Teki1_1_Toujyou_Sxyt1_1(ti1_1) <= 40 Then
                    ch_Teki1_1_Toujyou_Sx1_1(ti1_1) += 2
                    ch_Teki1_1_Toujyou_Sy1_1(ti1_1) += 2
                    ch_Teki1_1_Toujyou_Sx1_2(ti1_1) -= 2
                    ch_Teki1_1_Toujyou_Sy1_2(ti1_1) -= 2
                End If
                If ch_Teki1_1_Toujyou_Sxyt1_1(ti1_1) >= 40 Then
                    ch_Teki1_1_Toujyou_Sxyt1_1(ti1_1) = 0
                End If
            End If
        End If
        ' Movement applies only to slots 0 to 4 and sits outside the Active check, so a parked or
        ' reset slot in this range still moves; background numbers in neither list below leave the
        ' slot where it is.
        If ti1_1 >= 0 And ti1_1 <= 4 Then
            If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
                ' Mrt1_1 runs 1 to 351. Mr1_1 climbs by 3 to 180 at step 60, falls to 0 at step
                ' 120, climbs to 360 at step 240, falls to 180 at step 300 and climbs to 330 at
                ' step 350; step 351 changes nothing and restarts the counter.
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) <= 351 Then
                    ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) += 1
                End If
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) <= 30 Then
                    ch_Teki1_1_Toujyou_Mr1_1(ti1_1) += 3
                End If
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) <= 60 Then
                    ch_Teki1_1_Toujyou_Mr1_1(ti1_1) += 3
                End If
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) <= 90 Then
                    ch_Teki1_1_Toujyou_Mr1_1(ti1_1) -= 3
                End If
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) <= 120 Then
                    ch_Teki1_1_Toujyou_Mr1_1(ti1_1) -= 3
                End If
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) <= 240 Then
                    ch_Teki1_1_Toujyou_Mr1_1(ti1_1) += 3
                End If
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 241 And ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) <= 270 Then
                    ch_Teki1_1_Toujyou_Mr1_1(ti1_1) -= 3
                End If
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 271 And ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) <= 300 Then
                    ch_Teki1_1_Toujyou_Mr1_1(ti1_1) -= 3
                End If
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 301 And ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) <= 330 Then
                    ch_Teki1_1_Toujyou_Mr1_1(ti1_1) += 3
                End If
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 331 And ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) <= 350 Then
                    ch_Teki1_1_Toujyou_Mr1_1(ti1_1) += 3
                End If
                ' Mr1_1 is not brought back to 0 here, so each new 351-step cycle starts 330
                ' higher than the last; the position code in this branch does not read it.
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 351 Then
                    ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) = 0
                End If
                ' The x position is pinned to the centre on every frame, so PUT_PX and Dx have no
                ' lasting effect for slots 0 to 4 on these backgrounds. Only Py changes, by -Dy,
                ' so a positive Dy moves the craft up. For example, with m_Screen_Height = 480 and Dy = 5, a
                ' craft starting at 1080 reaches -800 after 376 frames and is then reset.
                ch_Teki1_1_Toujyou_Px(ti1_1) = (m_Screen_Width - 30) / 2
                ch_Teki1_1_Toujyou_Py(ti1_1) -= ch_Teki1_1_Toujyou_Dy(ti1_1)
            End If
            If m_Back_No = 200 Or m_Back_No = 400 Or m_Back_No = 600 Or m_Back_No = 800 Then
                ' The timer climbs to 241 and then restarts at 0. Over frames 1-60 Mr1_1 falls by
                ' 3 each frame to -180, and over frames 61-120 it climbs back to 0.
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) <= 241 Then
                    ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) += 1
                End If
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) <= 30 Then
                    ch_Teki1_1_Toujyou_Mr1_1(ti1_1) -= 3
                End If
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) <= 60 Then
                    ch_Teki1_1_Toujyou_Mr1_1(ti1_1) -= 3
                End If
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) <= 90 Then
                    ch_Teki1_1_Toujyou_Mr1_1(ti1_1) += 3
                End If
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) <= 120 Then
                    ch_Teki1_1_Toujyou_Mr1_1(ti1_1) += 3
                End If
                ' Steps 121-240 take Mr1_1 from 0 down to -360 and step 241 leaves it there, so
                ' each 241-step cycle lowers Mr1_1 by 360 in all, one full turn, and the path
                ' repeats.
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) <= 240 Then
                    ch_Teki1_1_Toujyou_Mr1_1(ti1_1) -= 3
                End If
                If ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) >= 241 Then
                    ch_Teki1_1_Toujyou_Mrt1_1(ti1_1) = 0
                End If
                ' Both axes scale by Dy; Dx is not read. Because cos(π + θ) = -cos θ and sin(π +
                ' θ) = -sin θ, with Dy = 4 an Mr1_1 of 0 moves x by -2 and y by 0, -90 moves y by
                ' +8, and -180 moves x by +2, so the x reach is a quarter of the y reach.
                ch_Teki1_1_Toujyou_Px(ti1_1) += ch_Teki1_1_Toujyou_Dy(ti1_1) / 2 * Cos(PI + ch_Teki1_1_Toujyou_Mr1_1(ti1_1) * PI / 180)
                ch_Teki1_1_Toujyou_Py(ti1_1) += ch_Teki1_1_Toujyou_Dy(ti1_1) * 2 * Sin(PI + ch_Teki1_1_Toujyou_Mr1_1(ti1_1) * PI / 180)
            End If
        End If
        ' The reset margins are 600 sideways and 800 vertically. The start Py of m_Screen_Height + 600 set by
        ' Init lies inside the 800 margin, so a parked slot is not reset on its first check.
        If ch_Teki1_1_Toujyou_Px(ti1_1) <= -600 Or ch_Teki1_1_Toujyou_Px(ti1_1) >= m_Screen_Width + 600 Or ch_Teki1_1_Toujyou_Py(ti1_1) <= -800 Or ch_Teki1_1_Toujyou_Py(ti1_1) >= m_Screen_Height + 800 Then
            ' The slot is recentred horizontally, given the vertical value Er6550 and made
            ' inactive, which frees it for PutTeki1_1_Toujyou_p; the hit test below then uses
            ' these new coordinates in the same call.
            ch_Teki1_1_Toujyou_Px(ti1_1) = (m_Screen_Width - 30) / 2
            ch_Teki1_1_Toujyou_Py(ti1_1) = Er6550
            ch_Teki1_1_Toujyou_Active(ti1_1) = 0
        End If
        ' Tests the slot's centre point (Px + 15, Py + 15) against a box from ch_Jiki1_1_Px to
        ' ch_Jiki1_1_Px + 50 and from ch_Jiki1_1_Py + 20 to ch_Jiki1_1_Py + 80, edges inclusive.
        ' With ch_Jiki1_1_Px = 100 and ch_Jiki1_1_Py = 200, any Px from 85 to 135 with Py from 205
        ' to 265 sets the flag. Active is not checked.
        If ch_Teki1_1_Toujyou_Px(ti1_1) + 15 <= ch_Jiki1_1_Px + 50 And ch_Teki1_1_Toujyou_Px(ti1_1) + 15 >= ch_Jiki1_1_Px And ch_Teki1_1_Toujyou_Py(ti1_1) + 15 <= ch_Jiki1_1_Py + 80 And ch_Teki1_1_Toujyou_Py(ti1_1) + 15 >= ch_Jiki1_1_Py + 20 Then
            ch_Jiki1_1_BonBon = 1
        End If
    End Sub
    ''' <summary>
    ''' Resets ch_Teki1_1_ slots 305 to 307 to the horizontal centre at y = -500 with zero speed and
    ''' every timer cleared, and leaves them active, so PutTeki1_1 and PutTeki1_1p ignore these
    ''' three slots until their Active is set back to 0.
    ''' </summary>
    Public Sub InitTeki1_1_Hou_305_317_0()
        For ti1_1 As Integer = 305 To 307
            ch_Teki1_1_Px(ti1_1) = (m_Screen_Width - 30) / 2 '位置x座標
            ch_Teki1_1_Py(ti1_1) = -500 '位置y座標
            ch_Teki1_1_Dx(ti1_1) = 0 '移動スピード(基本数値)
            ch_Teki1_1_Dy(ti1_1) = 0 '移動スピード(基本数値)
            ch_Teki1_1_Mrt1_1(ti1_1) = 0 '移動のタイミング設定
            ch_Teki1_1_Mr1_1(ti1_1) = 0 '移動方向 
            ch_Teki1_1_Drt1_1(ti1_1) = 0 '停止のタイミング設定
            ch_Teki1_1_Dr1_1(ti1_1) = 0 '停止移動方向 
            ch_Teki1_1_Rt1_1(ti1_1) = 0 'xy反転タイミング設定 x軸90 y軸90
            ch_Teki1_1_Rot1_1(ti1_1) = 0 '反転中か
            ch_Teki1_1_Rt1_2(ti1_1) = 0 'xy反転タイミング設定 x軸90 y軸270
            ch_Teki1_1_Rot1_2(ti1_1) = 0 '反転中か
            ch_Teki1_1_Rt1_3(ti1_1) = 0 'xy反転タイミング設定 x軸270 y軸90
            ch_Teki1_1_Rot1_3(ti1_1) = 0 '反転中か
            ch_Teki1_1_Rt1_4(ti1_1) = 0 '自機の方向を向く(ターンt1_4)
            ch_Teki1_1_Rt1_5(ti1_1) = 0 '自機の方向を向き+-90変更出来る(ターンt1_5)
            ch_Teki1_1_Rt1_6(ti1_1) = 0
            ch_Teki1_1_Rt1_7(ti1_1) = 0
            ch_Teki1_1_Rt1_8(ti1_1) = 0
            ch_Teki1_1_Rt1_9(ti1_1) = 0
            ch_Teki1_1_Sxyt1_1(ti1_1) = 0 'らせん移動のタイミング設定
            ch_Teki1_1_Sx1_1(ti1_1) = 0
            ch_Teki1_1_Sx1_2(ti1_1) = 0
            ch_Teki1_1_Sy1_1(ti1_1) = 0
            ch_Teki1_1_Sy1_2(ti1_1) = 0
            ch_Teki1_1_BkfCt1_1(ti1_1) = 0
            ch_Teki1_1_BkfCnt1_1(ti1_1) = 0
            ch_Teki1_1_Acnt1_1(ti1_1) = 0 'アニメＮｏ　setする
            ch_Teki1_1_Acn1_1(ti1_1) = 0 'アニメＮｏ　setする
            ch_Teki1_1_BonBon(ti1_1) = 0 '当たったとき
            ch_Teki1_1_BonBon_Cnt(ti1_1) = 0
            ch_Teki1_1_Active(ti1_1) = 1
        Next
    End Sub
    ''' <summary>
    ''' Same reset of slots 305 to 307 as InitTeki1_1_Hou_305_317_0, except that Active ends at 0,
    ''' leaving the three slots free for PutTeki1_1 or PutTeki1_1p to claim.
    ''' </summary>
    Public Sub InitTeki1_1_Hou_305_317()
        For ti1_1 As Integer = 305 To 307
            ch_Teki1_1_Px(ti1_1) = (m_Screen_Width - 30) / 2 '位置x座標
            ch_Teki1_1_Py(ti1_1) = -500 '位置y座標
            ch_Teki1_1_Dx(ti1_1) = 0 '移動スピード(基本数値)
            ch_Teki1_1_Dy(ti1_1) = 0 '移動スピード(基本数値)
            ch_Teki1_1_Mrt1_1(ti1_1) = 0 '移動のタイミング設定
            ch_Teki1_1_Mr1_1(ti1_1) = 0 '移動方向 
            ch_Teki1_1_Drt1_1(ti1_1) = 0 '停止のタイミング設定
            ch_Teki1_1_Dr1_1(ti1_1) = 0 '停止移動方向 
            ch_Teki1_1_Rt1_1(ti1_1) = 0 'xy反転タイミング設定 x軸90 y軸90
            ch_Teki1_1_Rot1_1(ti1_1) = 0 '反転中か
            ch_Teki1_1_Rt1_2(ti1_1) = 0 'xy反転タイミング設定 x軸90 y軸270
            ch_Teki1_1_Rot1_2(ti1_1) = 0 '反転中か
            ch_Teki1_1_Rt1_3(ti1_1) = 0 'xy反転タイミング設定 x軸270 y軸90
            ch_Teki1_1_Rot1_3(ti1_1) = 0 '反転中か
            ch_Teki1_1_Rt1_4(ti1_1) = 0 '自機の方向を向く(ターンt1_4)
            ch_Teki1_1_Rt1_5(ti1_1) = 0 '自機の方向を向き+-90変更出来る(ターンt1_5)
            ch_Teki1_1_Rt1_6(ti1_1) = 0
            ch_Teki1_1_Rt1_7(ti1_1) = 0
            ch_Teki1_1_Rt1_8(ti1_1) = 0
            ch_Teki1_1_Rt1_9(ti1_1) = 0
            ch_Teki1_1_Sxyt1_1(ti1_1) = 0 'らせん移動のタイミング設定
            ch_Teki1_1_Sx1_1(ti1_1) = 0
            ch_Teki1_1_Sx1_2(ti1_1) = 0
            ch_Teki1_1_Sy1_1(ti1_1) = 0
            ch_Teki1_1_Sy1_2(ti1_1) = 0
            ch_Teki1_1_BkfCt1_1(ti1_1) = 0
            ch_Teki1_1_BkfCnt1_1(ti1_1) = 0
            ch_Teki1_1_Acnt1_1(ti1_1) = 0 'アニメＮｏ　setする
            ch_Teki1_1_Acn1_1(ti1_1) = 0 'アニメＮｏ　setする
            ch_Teki1_1_BonBon(ti1_1) = 0 '当たったとき
            ch_Teki1_1_BonBon_Cnt(ti1_1) = 0
            ch_Teki1_1_Active(ti1_1) = 0
        Next
    End Sub
    ''' <summary>
    ''' Spawns ch_Teki1_1_ slot ti1_1 at a random x and y = -500 with speeds ADD_DX and ADD_DY, but
    ''' only if the slot is inactive; a call for an active slot does nothing, and no random value is
    ''' drawn in that case.
    ''' </summary>
    Public Sub PutTeki1_1(ti1_1 As Integer, ADD_DX As Integer, ADD_DY As Integer)
        If ch_Teki1_1_Active(ti1_1) = 0 Then
            ' Random.Next(n) returns 0 to n - 1, so x falls between 0 and m_Screen_Width - 31. If m_Screen_Width is
            ' 30, x is always 0, and if m_Screen_Width is below 30, Next throws ArgumentOutOfRangeException.
            ch_Teki1_1_Px(ti1_1) = m_Teki1_1_PutRnd.Next(m_Screen_Width - 30) '位置x座標
            ch_Teki1_1_Py(ti1_1) = -500 '位置y座標
            ch_Teki1_1_Dx(ti1_1) = ADD_DX '移動スピード(基本数値)
            ch_Teki1_1_Dy(ti1_1) = ADD_DY '移動スピード(基本数値)
            ch_Teki1_1_Mrt1_1(ti1_1) = 0 '移動のタイミング設定
            ch_Teki1_1_Mr1_1(ti1_1) = 0 '移動方向 
            ch_Teki1_1_Drt1_1(ti1_1) = 0 '停止のタイミング設定
            ch_Teki1_1_Dr1_1(ti1_1) = 0 '停止移動方向 
            ch_Teki1_1_Rt1_1(ti1_1) = 0 'xy反転タイミング設定 x軸90 y軸90
            ch_Teki1_1_Rot1_1(ti1_1) = 0 '反転中か
            ch_Teki1_1_Rt1_2(ti1_1) = 0 'xy反転タイミング設定 x軸90 y軸270
            ch_Teki1_1_Rot1_2(ti1_1) = 0 '反転中か
            ch_Teki1_1_Rt1_3(ti1_1) = 0 'xy反転タイミング設定 x軸270 y軸90
            ch_Teki1_1_Rot1_3(ti1_1) = 0 '反転中か
            ch_Teki1_1_Rt1_4(ti1_1) = 0 '自機の方向を向く(ターンt1_4)
            ch_Teki1_1_Rt1_5(ti1_1) = 0 '自機の方向を向き+-90変更出来る(ターンt1_5)
            ch_Teki1_1_Rt1_6(ti1_1) = 0
            ch_Teki1_1_Rt1_7(ti1_1) = 0
            ch_Teki1_1_Rt1_8(ti1_1) = 0
            ch_Teki1_1_Rt1_9(ti1_1) = 0
            ch_Teki1_1_Sxyt1_1(ti1_1) = 0 'らせん移動のタイミング設定
            ch_Teki1_1_Sx1_1(ti1_1) = 0
            ch_Teki1_1_Sx1_2(ti1_1) = 0
            ch_Teki1_1_Sy1_1(ti1_1) = 0
            ch_Teki1_1_Sy1_2(ti1_1) = 0
            ch_Teki1_1_BkfCt1_1(ti1_1) = 0
            ch_Teki1_1_BkfCnt1_1(ti1_1) = 0
            ch_Teki1_1_Acnt1_1(ti1_1) = 0 'アニメＮｏ　setする
            ch_Teki1_1_Acn1_1(ti1_1) = 0 'アニメＮｏ　setする
            ch_Teki1_1_BonBon(ti1_1) = 0 '当たったとき
            ch_Teki1_1_BonBon_Cnt(ti1_1) = 0
            ' Once Active is 1, later PutTeki1_1 or PutTeki1_1p calls for this slot are ignored;
            ' among these routines only InitTeki1_1_Hou_305_317 sets it back to 0, and only for
            ' slots 305 to 307.
            ch_Teki1_1_Active(ti1_1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Works like PutTeki1_1 but places the slot at the given (PUT_PX, PUT_PY); unlike
    ''' PutTeki1_1_Toujyou_p it sets Acn1_1 to 0 for every index, with no special range.
    ''' </summary>
    Public Sub PutTeki1_1p(ti1_1 As Integer, PUT_PX As Integer, PUT_PY As Integer, ADD_DX As Integer, ADD_DY As Integer)
        If ch_Teki1_1_Active(ti1_1) = 0 Then
            ch_Teki1_1_Px(ti1_1) = PUT_PX '位置x座標
            ch_Teki1_1_Py(ti1_1) = PUT_PY '位置y座標
            ch_Teki1_1_Dx(ti1_1) = ADD_DX '移動スピード(基本数値)
            ch_Teki1_1_Dy(ti1_1) = ADD_DY '移動スピード(基本数値)
            ch_Teki1_1_Mrt1_1(ti1_1) = 0 '移動のタイミング設定
            ch_Teki1_1_Mr1_1(ti1_1) = 0 '移動方向 
            ch_Teki1_1_Drt1_1(ti1_1) = 0 '停止のタイミング設定
            ch_Teki1_1_Dr1_1(ti1_1) = 0 '停止移動方向 
            ch_Teki1_1_Rt1_1(ti1_1) = 0 'xy反転タイミング設定 x軸90 y軸90
            ch_Teki1_1_Rot1_1(ti1_1) = 0 '反転中か
            ch_Teki1_1_Rt1_2(ti1_1) = 0 'xy反転タイミング設定 x軸90 y軸270
            ch_Teki1_1_Rot1_2(ti1_1) = 0 '反転中か
            ch_Teki1_1_Rt1_3(ti1_1) = 0 'xy反転タイミング設定 x軸270 y軸90
            ch_Teki1_1_Rot1_3(ti1_1) = 0 '反転中か
            ch_Teki1_1_Rt1_4(ti1_1) = 0 '自機の方向を向く(ターンt1_4)
            ch_Teki1_1_Rt1_5(ti1_1) = 0 '自機の方向を向き+-90変更出来る(ターンt1_5)
            ch_Teki1_1_Rt1_6(ti1_1) = 0
            ch_Teki1_1_Rt1_7(ti1_1) = 0
            ch_Teki1_1_Rt1_8(ti1_1) = 0
            ch_Teki1_1_Rt1_9(ti1_1) = 0
            ch_Teki1_1_Sxyt1_1(ti1_1) = 0 'らせん移動のタイミング設定
            ch_Teki1_1_Sx1_1(ti1_1) = 0
            ch_Teki1_1_Sx1_2(ti1_1) = 0
            ch_Teki1_1_Sy1_1(ti1_1) = 0
            ch_Teki1_1_Sy1_2(ti1_1) = 0
            ch_Teki1_1_BkfCt1_1(ti1_1) = 0
            ch_Teki1_1_BkfCnt1_1(ti1_1) = 0
            ch_Teki1_1_Acnt1_1(ti1_1) = 0 'アニメＮｏ　setする
            ch_Teki1_1_Acn1_1(ti1_1) = 0 'アニメＮｏ　setする
            ch_Teki1_1_BonBon(ti1_1) = 0 '当たったとき
            ch_Teki1_1_BonBon_Cnt(ti1_1) = 0
            ch_Teki1_1_Active(ti1_1) = 1
        End If
    End Sub
End Class
