' Advances a two-dimensional grid of projectiles by one frame, and resets the state arrays of a
' second projectile family; all of this state lives in Form1 fields shared with the rest of the
' class. MoveTeki1_1_V12_Tw_Val0_0_0 visits every active slot of the V12_Tw arrays and uses a
' per-slot timer to turn its heading by a step chosen from its column index. It then moves the
' slot by dx and dy scaled by the cosine and sine of that heading, retires it once it passes the
' screen margin, and sets ch_Jiki1_1_BonBon when it lands in a box around the ch_Jiki1_1 position.
' InitTeki1_1_V2_Bw_Val0_0_0 clears the V2_Bw arrays to an inactive state, using the same
' off-screen spot where the move routine parks retired slots. The move routine reads dx, dy and dr
' without setting them, so they must hold their starting values before a slot is activated.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Rows run from 0 to ch_Teki1_1_MAX inclusive and columns from 0 to 119, so every V12_Tw array
    ''' must be at least that large. Slots whose active value is not 1 are skipped entirely and keep
    ''' their timer and heading.
    ''' </summary>
    Public Sub MoveTeki1_1_V12_Tw_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 119
                If ch_Teki1_1_V12_Tw_Val0_0_0_active(i, j) = 1 Then
                    ' The timer counts frames since its last wrap and is incremented before any
                    ' range test, so a slot whose timer starts at 0 already turns on its first
                    ' frame.
                    ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) += 1
                    ' Columns fall into twelve exclusive bands of ten, so exactly one band applies
                    ' to each slot. The bands alternate between adding to and subtracting from the
                    ' heading, and the step size cycles small, medium, one degree, so columns 60
                    ' to 119 repeat the pattern of columns 0 to 59.
                    If j >= 0 And j <= 9 Then
                        ' The 1 to 10 and 11 to 200 ranges apply the same step, so the heading
                        ' changes on timer values 1 through 200. Tracing from 0, a full cycle in
                        ' this band adds 200 × 0.003490658503988659, about 0.698 radians.
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 10 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) += 0.003490658503988659
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 200 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) += 0.003490658503988659
                        End If
                        ' At 201 neither range matched, so the heading holds still for this frame
                        ' and the timer restarts at 0. The next frame brings it back to 1, which
                        ' gives one still frame in every 201.
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 201 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    If j >= 10 And j <= 19 Then
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 10 Then
                            ' Mirrors the band above with the same step subtracted, so these
                            ' columns curve the opposite way.
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) -= 0.003490658503988659
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 200 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) -= 0.003490658503988659
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 201 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    If j >= 20 And j <= 29 Then
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 10 Then
                            ' This is the medium step: 200 turning frames add about 2.094 radians
                            ' per cycle.
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) += 0.010471975511965976
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 200 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) += 0.010471975511965976
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 201 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    If j >= 30 And j <= 39 Then
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 10 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) -= 0.010471975511965976
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 200 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) -= 0.010471975511965976
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 201 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    If j >= 40 And j <= 49 Then
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 10 Then
                            ' 2 * Math.PI / 360 is one degree in radians, so a full 200-frame
                            ' cycle turns the heading by 200 degrees.
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) += 2 * Math.PI / 360
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 200 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) += 2 * Math.PI / 360
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 201 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    If j >= 50 And j <= 59 Then
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 10 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) -= 2 * Math.PI / 360
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 200 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) -= 2 * Math.PI / 360
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 201 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    If j >= 60 And j <= 69 Then
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 10 Then
                            ' From column 60 onward, each band reuses the step and sign of the
                            ' band sixty columns earlier.
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) += 0.003490658503988659
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 200 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) += 0.003490658503988659
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 201 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    If j >= 70 And j <= 79 Then
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 10 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) -= 0.003490658503988659
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 200 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) -= 0.003490658503988659
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 201 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    If j >= 80 And j <= 89 Then
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 10 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) += 0.010471975511965976
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 200 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) += 0.010471975511965976
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 201 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    If j >= 90 And j <= 99 Then
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 10 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) -= 0.010471975511965976
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 200 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) -= 0.010471975511965976
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 201 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    If j >= 100 And j <= 109 Then
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 10 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) += 2 * Math.PI / 360
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 200 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) += 2 * Math.PI / 360
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 201 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    If j >= 110 And j <= 119 Then
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 10 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) -= 2 * Math.PI / 360
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 11 And ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) <= 200 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j) -= 2 * Math.PI / 360
                        End If
                        If ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) >= 201 Then
                            ch_Teki1_1_V12_Tw_Val0_0_0_drt(i, j) = 0
                        End If
                    End If
                    ' The heading is in radians, and dx and dy scale each axis separately. CInt
                    ' rounds to the nearest integer, with ties going to the even number. For dx =
                    ' 4 and dr = π/3 the x step is 4 × 0.5 = 2, while a product smaller than 0.5
                    ' in size moves that axis by 0.
                    ch_Teki1_1_V12_Tw_Val0_0_0_x(i, j) += CInt(ch_Teki1_1_V12_Tw_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j)))
                    ch_Teki1_1_V12_Tw_Val0_0_0_y(i, j) += CInt(ch_Teki1_1_V12_Tw_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V12_Tw_Val0_0_0_dr(i, j)))
                    ' The bounds test uses the position after this frame's move and allows a
                    ' 60-pixel margin past each edge. m_Screen_Width and m_Screen_Height are read
                    ' on every call, so changing them moves the bounds at once.
                    If ch_Teki1_1_V12_Tw_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_V12_Tw_Val0_0_0_x(i, j) >= m_Screen_Width + 60 Or ch_Teki1_1_V12_Tw_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_V12_Tw_Val0_0_0_y(i, j) >= m_Screen_Height + 60 Then
                        ' Parked far to the right at mid-height: m_Screen_Height = 480 gives y = 235.
                        ' InitTeki1_1_V2_Bw_Val0_0_0 uses the same spot.
                        ch_Teki1_1_V12_Tw_Val0_0_0_x(i, j) = m_Screen_Width + (2550)
                        ch_Teki1_1_V12_Tw_Val0_0_0_y(i, j) = CInt((m_Screen_Height - 10) / 2)
                        ' With its velocity zeroed and active set to 0, the slot is skipped on
                        ' later calls until other code reactivates it.
                        ch_Teki1_1_V12_Tw_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V12_Tw_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_V12_Tw_Val0_0_0_active(i, j) = 0
                    End If
                    ' This test runs after the parking step, so a slot retired this frame is
                    ' tested at its parked position. The x > 0 check leaves out slots at or left
                    ' of the left edge.
                    If ch_Teki1_1_V12_Tw_Val0_0_0_x(i, j) > 0 Then
                        ' The hit test runs when ch_Jiki1_1_Active is 1 or when ch_Jiki1_1_BonBon
                        ' is still 0. VB's Or evaluates both sides, which changes nothing here
                        ' because both sides are plain reads.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The point (x + 5, y + 5) must fall inside the box from Px + 20 to Px
                            ' + 50 and from Py + 30 to Py + 70, with inclusive bounds. For Px =
                            ' 100, a slot at x = 115 gives 120 and is inside, while x = 146 gives
                            ' 151 and is outside.
                            If ch_Teki1_1_V12_Tw_Val0_0_0_x(i, j) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V12_Tw_Val0_0_0_x(i, j) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V12_Tw_Val0_0_0_y(i, j) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V12_Tw_Val0_0_0_y(i, j) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the flag is set here. The slot stays active and keeps
                                    ' moving, and the loop goes on to test the remaining slots.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Resets every row of the V2_Bw arrays for columns 0 to 19 only, and touches none of the
    ''' V12_Tw arrays used by the move routine.
    ''' </summary>
    Public Sub InitTeki1_1_V2_Bw_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 19
                ch_Teki1_1_V2_Bw_Val0_0_0_x(i, j) = m_Screen_Width + 2550
                ' With an odd height such as 481, (481 - 10) / 2 = 235.5, and CInt rounds it to
                ' the even value 236.
                ch_Teki1_1_V2_Bw_Val0_0_0_y(i, j) = CInt((m_Screen_Height - 10) / 2)
                ch_Teki1_1_V2_Bw_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_dy(i, j) = 0
                ' The heading and its turn timer restart at 0, so a reused slot begins with a
                ' fresh timer cycle.
                ch_Teki1_1_V2_Bw_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_bonbon_cnt(i, j) = 0
                ' Setting active to 0 marks the slot unused after all its other fields have been
                ' cleared.
                ch_Teki1_1_V2_Bw_Val0_0_0_active(i, j) = 0
            Next j
            ' The per-row counter is cleared once for each row, after all of that row's columns
            ' have been reset.
            ch_Teki1_1_V2_Bw_Val0_0_0_cnt(i) = 0
        Next i
    End Sub
End Class
