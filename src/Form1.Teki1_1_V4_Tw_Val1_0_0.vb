' Places a timed pattern of up to forty slots per Kazu0 index into the ch_Teki1_1_V4_Tw_Val1_0_0
' arrays while m_Back_No is 4 or 5. SetTeki1_1_V4_Tw_Val1_0_0 advances a per-Kazu0 counter on each
' call and passes each step to Put_Ptn_Teki1_1_V4_Tw_Val1_0_0. On ten fixed counter values, that
' method calls PutTeki1_1_V4_Tw_Val1_0_0 for four slots at once. A slot is filled only while its
' active flag is 0: x and y come from ch_Teki1_1_Px/Py of the same Kazu0, then dx, dy, dr and the
' reset fields are set before the flag is raised. Nothing here clears the flag, so a slot that is
' still active is skipped on later waves.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Kazu1 picks one of four bands of ten slots. Bands 0–9 and 10–19 lie to the left of the
    ''' anchor with the weighted ch_Teki1_1_Rt1_* terms subtracted, and bands 20–29 and 30–39 lie to
    ''' the right with them added. The second band of each pair sits a fixed distance further right.
    ''' A Kazu1 outside 0–39 gets no position.
    ''' </summary>
    Public Sub PutTeki1_1_V4_Tw_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If m_Back_No = 4 Then
            ' Only an inactive slot is filled, so a repeated call for the same slot leaves its
            ' current state untouched.
            If ch_Teki1_1_V4_Tw_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
                'フラグをたてる
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' The constants reduce to Px − 78 − S, where S = 0.9·Rt1_2 + 2.7·Rt1_3 +
                        ' 3.7·Rt1_4 + 7.6·Rt1_5. With Px = 300 and all Rt terms 0 this gives 222;
                        ' band 10–19 gives 258, band 20–29 gives Px + 62 + S = 362, and band 30–39
                        ' gives 398.
                        ch_Teki1_1_V4_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 - 70 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 2.7 * ch_Teki1_1_Rt1_3(Kazu0) - 3.7 * ch_Teki1_1_Rt1_4(Kazu0) - 7.6 * ch_Teki1_1_Rt1_5(Kazu0) + 65 - 18
                        ' The same in all four bands: Py − 117 + 140 = Py + 23.
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 40 - 48 - 1 + 140
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V4_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 - 70 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 2.7 * ch_Teki1_1_Rt1_3(Kazu0) - 3.7 * ch_Teki1_1_Rt1_4(Kazu0) - 7.6 * ch_Teki1_1_Rt1_5(Kazu0) + 65 + 18
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 40 - 48 - 1 + 140
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V4_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 2.7 * ch_Teki1_1_Rt1_3(Kazu0) + 3.7 * ch_Teki1_1_Rt1_4(Kazu0) + 7.6 * ch_Teki1_1_Rt1_5(Kazu0) + 65 - 18
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 40 - 48 - 1 + 140
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ch_Teki1_1_V4_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 2.7 * ch_Teki1_1_Rt1_3(Kazu0) + 3.7 * ch_Teki1_1_Rt1_4(Kazu0) + 7.6 * ch_Teki1_1_Rt1_5(Kazu0) + 65 + 18
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 23 - 40 - 48 - 1 + 140
                    End If
                End If
                If Kazu0 >= 22 And Kazu0 <= 25 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' Reduces to Px − 61 − S', where S' = 0.5·Rt1_2 + 3.3·Rt1_3 + 4·Rt1_4. The
                        ' later bands give Px − 1 − S', Px + 19 + S' and Px + 81 + S'.
                        ch_Teki1_1_V4_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) - 3.3 * ch_Teki1_1_Rt1_3(Kazu0) - 4 * ch_Teki1_1_Rt1_4(Kazu0) + 35 - 31
                        ' Py + 149 in every band.
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 62 + 67 + 199
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V4_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) - 3.3 * ch_Teki1_1_Rt1_3(Kazu0) - 4 * ch_Teki1_1_Rt1_4(Kazu0) + 35 + 31
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 62 + 67 + 199
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V4_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 3.3 * ch_Teki1_1_Rt1_3(Kazu0) + 4 * ch_Teki1_1_Rt1_4(Kazu0) + 35 - 31
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 62 + 67 + 199
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ch_Teki1_1_V4_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 3.3 * ch_Teki1_1_Rt1_3(Kazu0) + 4 * ch_Teki1_1_Rt1_4(Kazu0) + 35 + 31
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 55 - 62 + 67 + 199
                    End If
                End If
                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' Only Rt1_2 enters here: Px − 67 − 0.5·Rt1_2, then Px + 7 − 0.5·Rt1_2, Px
                        ' + 13 + 0.5·Rt1_2 and Px + 87 + 0.5·Rt1_2 for the later bands.
                        ch_Teki1_1_V4_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 35 - 37
                        ' Py + 117 in every band.
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 23 + 75.0 + 44
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V4_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 35 + 37
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 23 + 75.0 + 44
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V4_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 35 - 37
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 23 + 75.0 + 44
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ch_Teki1_1_V4_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 35 + 37
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 23 + 75.0 + 44
                    End If
                End If
                ' All three placed groups get the same dx and dy of 12.
                If Kazu0 >= 19 And Kazu0 <= 21 Or Kazu0 >= 22 And Kazu0 <= 25 Or Kazu0 >= 46 And Kazu0 <= 48 Then
                    ch_Teki1_1_V4_Tw_Val1_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V4_Tw_Val1_0_0_dy(Kazu0, Kazu1) = 12
                End If
                ' Every band heads at π/2 in this layout. For Kazu1 outside 0–39, dr keeps
                ' whatever it held before.
                If Kazu1 >= 0 And Kazu1 <= 39 Then
                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
                End If
                ' The per-slot counters and the bonbon state start from zero, so a refilled slot
                ' does not carry values from its previous use.
                ch_Teki1_1_V4_Tw_Val1_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val1_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val1_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V4_Tw_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ' Raised last, after every field is written; this is what makes the active check
                ' above skip this slot on later calls.
                ch_Teki1_1_V4_Tw_Val1_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If

        ' In this layout only Kazu0 46–48 are placed. Their positions ignore Rt1_2 and Rt1_4, and
        ' y is raised by 5·Rt1_3.
        If m_Back_No = 5 Then
            If Kazu0 >= 46 And Kazu0 <= 48 Then
                If ch_Teki1_1_V4_Tw_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
                    'フラグをたてる
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' Px + 10 ∓ 100 puts band 0–9 at Px − 90 and band 20–29 at Px + 110. Bands
                        ' 10–19 and 30–39 use ∓87, giving Px − 77 and Px + 97.
                        ch_Teki1_1_V4_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 95.0 - 100
                        ' Bands 0–9 and 20–29 get Py + 98 + 5·Rt1_3, and the other two get Py + 51
                        ' + 5·Rt1_3. Each wave therefore has an outer pair and an inner pair whose
                        ' y values differ by 47.
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 15 - 50 + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 95.0 + 73
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V4_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 95.0 - 87
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 15 - 50 + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 95.0 + 26
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V4_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 95.0 + 100
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 15 - 50 + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 95.0 + 73
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ch_Teki1_1_V4_Tw_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 85 + 95.0 + 87
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 15 - 50 + 5 * ch_Teki1_1_Rt1_3(Kazu0) + 95.0 + 26
                    End If
                    ' The outer check already limits Kazu0 to 46–48, so dx and dy are always 12
                    ' here.
                    If Kazu0 >= 19 And Kazu0 <= 21 Or Kazu0 >= 22 And Kazu0 <= 25 Or Kazu0 >= 46 And Kazu0 <= 48 Then
                        ch_Teki1_1_V4_Tw_Val1_0_0_dx(Kazu0, Kazu1) = 12
                        ch_Teki1_1_V4_Tw_Val1_0_0_dy(Kazu0, Kazu1) = 12
                    End If
                    ' Bands 0–19, placed left of the anchor, head at 0.75π; bands 20–39, on the
                    ' right, head at 0.25π. The two headings mirror each other about π/2.
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V4_Tw_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI * 0.75
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V4_Tw_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI * 0.75
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V4_Tw_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI * 0.25
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ch_Teki1_1_V4_Tw_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI * 0.25
                    End If
                    ch_Teki1_1_V4_Tw_Val1_0_0_drt(Kazu0, Kazu1) = 0
                    ch_Teki1_1_V4_Tw_Val1_0_0_acnt(Kazu0, Kazu1) = 0
                    ch_Teki1_1_V4_Tw_Val1_0_0_stf(Kazu0, Kazu1) = 1
                    ch_Teki1_1_V4_Tw_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
                    ch_Teki1_1_V4_Tw_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                    ch_Teki1_1_V4_Tw_Val1_0_0_active(Kazu0, Kazu1) = 1
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fires a wave only on the exact counter value 5 + 5·ie1. For example, ie1 = 3 fires at count
    ''' 20 and fills slots 3, 13, 23 and 33, one in each band.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_V4_Tw_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_V4_Tw_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V4_Tw_Val1_0_0(Kazu0, ie1)
            PutTeki1_1_V4_Tw_Val1_0_0(Kazu0, 10 + ie1)
            PutTeki1_1_V4_Tw_Val1_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V4_Tw_Val1_0_0(Kazu0, 30 + ie1)
        End If

    End Sub

    ''' <summary>
    ''' Meant to be called once per step for each Kazu0. With ie1 running 0–9, the waves land on
    ''' counts 5, 10, …, 50. The counter then runs on to 300 before wrapping, so the ten waves
    ''' repeat every 300 calls.
    ''' </summary>
    Public Sub SetTeki1_1_V4_Tw_Val1_0_0(ByVal Kazu0 As Integer)

        If m_Back_No = 4 Or m_Back_No = 5 Then
            ' Incremented before the wave check, so after a reset the first call sees 1 and the
            ' first wave comes on the fifth call.
            ch_Teki1_1_V4_Tw_Val1_0_0_cnt(Kazu0) += 1
            For ie1 As Integer = 0 To 9
                Put_Ptn_Teki1_1_V4_Tw_Val1_0_0(Kazu0, ie1)
            Next ie1
            ' Both branches wrap at 300, so Kazu0 54 and 55 are counted the same way as any other
            ' index.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V4_Tw_Val1_0_0_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V4_Tw_Val1_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V4_Tw_Val1_0_0_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V4_Tw_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub

End Class
