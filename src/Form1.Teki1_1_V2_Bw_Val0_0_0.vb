' Spawns pairs of child objects for a parent whose index is Kazu0, placing each one relative to
' that parent's ch_Teki1_1_Px/Py position. SetTeki1_1_V2_Bw_Val0_0_0 is meant to be called once
' per tick for a parent. It advances that parent's counter and, through the two Put_Ptn helpers,
' calls PutTeki1_1_V2_Bw_Val0_0_0 for a slot pair (ie1, 10 + ie1) when the counter reaches that
' pair's trigger value. PutTeki1_1_V2_Bw_Val0_0_0 picks offsets, dx/dy and dr from m_Back_No and
' the parent index, then clears the slot's counters and marks it active. Slots 0–9 form one half
' and take offsets to one side of Px; slots 10–19 mirror them to the other side.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
    '出現の座標

    Sub PutTeki1_1_V2_Bw_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)

        ' The five m_Back_No blocks are separate Ifs, but nothing inside them changes m_Back_No,
        ' so at most one runs. Any other m_Back_No value leaves the slot untouched.
        If m_Back_No = 1 Then
            ' A slot that is still active is skipped, so a repeated trigger never resets a live
            ' child. Nothing further happens until something else sets active back to 0.
            If ch_Teki1_1_V2_Bw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
                ' Position is written only for parents 15–18. The speed, dr and reset steps below
                ' run for any Kazu0, so a slot under another parent is still activated with its
                ' previous x and y.
                If Kazu0 >= 15 And Kazu0 <= 18 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' The constants sum to Px − 46 − 0.7·Rt1_2. With Rt1_2 = 10 that gives Px
                        ' − 53; y sums to Py − 81 for both halves.
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 6 - 21 - 0.7 * ch_Teki1_1_Rt1_2(Kazu0) - 24 + 5
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                            - 5 - 16 - 60
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ' The constants sum to Px + 76 + 0.7·Rt1_2, which mirrors the left half's
                        ' −46 about Px + 15. With Rt1_2 = 10 that gives Px + 83.
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 6 + 21 + 0.7 * ch_Teki1_1_Rt1_2(Kazu0) + 24 + 42 - 5
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                            - 5 - 16 - 60
                    End If
                End If
                ' The Kazu1 check covers both halves, 0–19, so every slot index the pattern
                ' helpers pass gets dx = dy = 12.
                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_V2_Bw_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V2_Bw_Val0_0_0_dy(Kazu0, Kazu1) = 12
                End If

                ' The angles are 250° and 290° in radians, symmetric about 270° (3π/2), so the
                ' left and right halves splay equally apart.
                If Kazu1 >= 0 And Kazu1 <= 9 Then
                    ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 4.363323129985823
                End If
                If Kazu1 >= 10 And Kazu1 <= 19 Then
                    ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 5.061454830783555
                End If
                ' Per-slot counters are cleared and stf is set before active is raised to 1, so
                ' the slot is fully initialised once it counts as active.
                ch_Teki1_1_V2_Bw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V2_Bw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If
        ' This block covers parents 19–21 only. x uses three Rt1 terms, and y sums to Py − 123 for
        ' both halves.
        If m_Back_No = 2 Then
            If ch_Teki1_1_V2_Bw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' The constants sum to Px − 25 minus the weighted Rt1_2/3/4 terms. The
                        ' right half below gives Px + 45 plus the same terms, mirrored about Px +
                        ' 10.
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 20 - 35 - 1.3 * ch_Teki1_1_Rt1_2(Kazu0) - 2.9 * ch_Teki1_1_Rt1_3(Kazu0) - 7.7 * ch_Teki1_1_Rt1_4(Kazu0) + 30
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                            - 20 - 93 + 42 - 72 + 20
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 20 + 35 + 1.3 * ch_Teki1_1_Rt1_2(Kazu0) + 2.9 * ch_Teki1_1_Rt1_3(Kazu0) + 7.7 * ch_Teki1_1_Rt1_4(Kazu0) + 30
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                            - 20 - 93 + 42 - 72 + 20
                    End If
                End If
                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_V2_Bw_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V2_Bw_Val0_0_0_dy(Kazu0, Kazu1) = 12
                End If

                If Kazu1 >= 0 And Kazu1 <= 9 Then
                    ' Both halves get 3π/2 (270°), so under this background the pair differs only
                    ' in x.
                    ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469
                End If
                If Kazu1 >= 10 And Kazu1 <= 19 Then
                    ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469
                End If
                ch_Teki1_1_V2_Bw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V2_Bw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If
        If m_Back_No = 3 Then
            If ch_Teki1_1_V2_Bw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
                ' Parents 15–18 give left x = Px − 59 − terms, right x = Px + 79 + terms, and y =
                ' Py − 208.
                If Kazu0 >= 15 And Kazu0 <= 18 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 17 - 32 - 1.2 * ch_Teki1_1_Rt1_2(Kazu0) - 6 * ch_Teki1_1_Rt1_3(Kazu0) - 7 * ch_Teki1_1_Rt1_4(Kazu0) - 10
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                            - 30 - 36 - 46 - 86 - 10
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 17 + 32 + 1.2 * ch_Teki1_1_Rt1_2(Kazu0) + 6 * ch_Teki1_1_Rt1_3(Kazu0) + 7 * ch_Teki1_1_Rt1_4(Kazu0) + 64
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                            - 30 - 36 - 46 - 86 - 10
                    End If
                End If
                ' Parent 28 uses a wider spread: left Px − 195 − terms, right Px + 215 + terms,
                ' both at Py − 172 (−10 − 58 − 32 − 45 − 85 + 95 − 37).
                If Kazu0 = 28 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 85 - 100 - 1.2 * ch_Teki1_1_Rt1_2(Kazu0) - 0.2 * ch_Teki1_1_Rt1_3(Kazu0) - 10
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                            - 10 - 58 - 32 - 45 - 85 + 95 - 37
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 85 + 100 + 1.2 * ch_Teki1_1_Rt1_2(Kazu0) + 0.2 * ch_Teki1_1_Rt1_3(Kazu0) + 200
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                            - 10 - 58 - 32 - 45 - 85 + 95 - 37
                    End If
                End If
                ' VB evaluates And before Or, so this reads (0 ≤ Kazu1 ≤ 19) Or Kazu0 = 28. Parent
                ' 28 therefore gets the speed for any Kazu1.
                If Kazu1 >= 0 And Kazu1 <= 19 _
                    Or Kazu0 = 28 Then
                    ch_Teki1_1_V2_Bw_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V2_Bw_Val0_0_0_dy(Kazu0, Kazu1) = 12
                End If

                ' Parent 28 takes 225°/315° (5π/4, 7π/4). Every other parent, including ones with
                ' no position set above, takes 250°/290°.
                If Kazu0 = 28 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 3.9269908169872414
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 5.497787143782138
                    End If
                Else
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 4.363323129985823
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 5.061454830783555
                    End If
                End If
                ch_Teki1_1_V2_Bw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V2_Bw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If
        If m_Back_No = 4 Then
            If ch_Teki1_1_V2_Bw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
                ' Parents 19–21 give left Px − 47 − terms and right Px + 67 + terms, with y = Py −
                ' 127 (−5 − 23 − 40 − 48 + 75 − 86).
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 25 - 40 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) - 2.7 * ch_Teki1_1_Rt1_3(Kazu0) - 3.7 * ch_Teki1_1_Rt1_4(Kazu0) + 35 - 17
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                            - 5 - 23 - 40 - 48 + 75 - 86
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 25 + 40 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 2.7 * ch_Teki1_1_Rt1_3(Kazu0) + 3.7 * ch_Teki1_1_Rt1_4(Kazu0) + 35 + 17
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                            - 5 - 23 - 40 - 48 + 75 - 86
                    End If
                End If
                ' Parents 22–25 give left Px − 127 − 0.5·Rt1_2 and right Px + 147 + 0.5·Rt1_2,
                ' with y = Py − 97.
                If Kazu0 >= 22 And Kazu0 <= 25 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 50 - 65 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 60 - 72
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                            - 55 - 62 + 60 - 40
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 50 + 65 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 60 + 72
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                            - 55 - 62 + 60 - 40
                    End If
                End If
                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_V2_Bw_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V2_Bw_Val0_0_0_dy(Kazu0, Kazu1) = 12
                End If

                ' dr is written only for parents 19–25; for any other parent the slot keeps
                ' whatever dr it held before.
                If Kazu0 >= 19 And Kazu0 <= 21 _
                    Or Kazu0 >= 22 And Kazu0 <= 25 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 3.9269908169872414
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 5.497787143782138
                    End If
                End If
                ch_Teki1_1_V2_Bw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V2_Bw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If
        ' This background uses speed 14 and a chain of dr overrides. Parents 15–18 here have fixed
        ' x (Px − 110 / Px + 130), and only y depends on Rt1_2: Py − 170 − 4·Rt1_2.
        If m_Back_No = 5 Then
            If ch_Teki1_1_V2_Bw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
                If Kazu0 >= 15 And Kazu0 <= 18 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 95 + 105 - 120
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                            - 5 - 190 + 40 - 4 * ch_Teki1_1_Rt1_2(Kazu0) + 105 - 120
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 95 + 105 + 120
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                            - 5 - 190 + 40 - 4 * ch_Teki1_1_Rt1_2(Kazu0) + 105 - 120
                    End If
                End If
                ' Left x = Px − 120 − terms and right x = Px + 140 + terms; Rt1_3 has weight 1.
                ' Both halves sit at y = Py − 89.
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 40 - 55 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - ch_Teki1_1_Rt1_3(Kazu0) - 2.7 * ch_Teki1_1_Rt1_4(Kazu0) + 50 - 75
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                             - 10 - 24 - 35 - 66 + 50 - 4
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 40 + 55 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + ch_Teki1_1_Rt1_3(Kazu0) + 2.7 * ch_Teki1_1_Rt1_4(Kazu0) + 50 + 75
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                             - 10 - 24 - 35 - 66 + 50 - 4
                    End If
                End If
                ' Parent 22 has fixed offsets: Px − 106 / Px + 126 at Py − 143.
                If Kazu0 = 22 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 80 + 90 - 116
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                             - 10 - 162 + 90 - 61
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 80 + 90 + 116
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                             - 10 - 162 + 90 - 61
                    End If
                End If
                ' Parents 23–25 give Px − 130 / Px + 150 at Py − 226, with no Rt1 terms.
                If Kazu0 >= 23 And Kazu0 <= 25 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 110 + 120 - 140
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                             - 10 - 225 + 120 - 111
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 110 + 120 + 140
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                             - 10 - 225 + 120 - 111
                    End If
                End If
                ' Parents 46–48 give Px − 40 − 0.6·Rt1_2 / Px + 60 + 0.6·Rt1_2 at Py − 120.
                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 10 - 25 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 20 - 25
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                             - 5 - 23 - 92
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                            - 10 + 25 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 20 + 25
                        ch_Teki1_1_V2_Bw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                             - 5 - 23 - 92
                    End If
                End If
                ' This is the only background with speed 14; all the others use 12.
                If Kazu1 >= 0 And Kazu1 <= 19 Then
                    ch_Teki1_1_V2_Bw_Val0_0_0_dx(Kazu0, Kazu1) = 14
                    ch_Teki1_1_V2_Bw_Val0_0_0_dy(Kazu0, Kazu1) = 14
                End If

                ' The dr blocks below run in order and later ones overwrite earlier ones, so keep
                ' this order when editing. For example, parent 24 first gets 225°/315° from the ≥
                ' 22 block, then 190°/350°.
                If Kazu0 >= 15 And Kazu0 <= 18 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 4.363323129985823
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 5.061454830783555
                    End If
                End If
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 3.9269908169872414
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 5.497787143782138
                    End If
                End If
                ' The ≥ 22 test has no upper bound, so it also covers parents 26–45 and 49 upward,
                ' which get this angle even though no position was set for them.
                If Kazu0 >= 22 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 3.9269908169872414
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 5.497787143782138
                    End If
                End If
                ' These angles overwrite the ≥ 22 result for parents 23–25: 190° and 350° in
                ' radians, symmetric about 270°, giving a much flatter spread.
                If Kazu0 >= 23 And Kazu0 <= 25 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 3.3161255787892263
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 6.108652381980153
                    End If
                End If


                ' This overwrites the ≥ 22 result with 3π/2 for both halves of parents 46–48.
                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V2_Bw_Val0_0_0_dr(Kazu0, Kazu1) = 4.71238898038469
                    End If
                End If
                ch_Teki1_1_V2_Bw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V2_Bw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V2_Bw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pair ie1 fires when the counter equals 5 + 5·ie1, so ie1 = 0…9 triggers at counts 5, 10, …,
    ''' 50. For example, a count of 15 places slots 2 and 12.
    ''' </summary>
    Sub Put_Ptn1_Teki1_1_V2_Bw_Val0_0_0(Kazu0 As Integer, ie1 As Integer)
        If ch_Teki1_1_V2_Bw_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V2_Bw_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V2_Bw_Val0_0_0(Kazu0, 10 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Pair ie1 fires when the counter equals 2 + 2·ie1, so ie1 = 0…9 triggers at counts 2, 4, …,
    ''' 20, a faster burst than pattern 1.
    ''' </summary>
    Sub Put_Ptn2_Teki1_1_V2_Bw_Val0_0_0(Kazu0 As Integer, ie1 As Integer)
        If ch_Teki1_1_V2_Bw_Val0_0_0_cnt(Kazu0) = 2 + 2 * ie1 Then
            PutTeki1_1_V2_Bw_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V2_Bw_Val0_0_0(Kazu0, 10 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Drives the spawn schedule for one parent: one call per tick advances its counter and checks
    ''' all ten pairs against it. For m_Back_No outside 1–5 nothing happens and the counter does not
    ''' advance.
    ''' </summary>
    Sub SetTeki1_1_V2_Bw_Val0_0_0(Kazu0 As Integer)
        If m_Back_No = 1 Then

            ' The counter is incremented before the pairs are checked, so after a reset to 0 the
            ' first value tested is 1 and a trigger at count 0 never fires.
            ch_Teki1_1_V2_Bw_Val0_0_0_cnt(Kazu0) += 1

            For ie1 As Integer = 0 To 9
                Put_Ptn1_Teki1_1_V2_Bw_Val0_0_0(Kazu0, ie1)
            Next ie1

            ' Either branch wraps at 300, after the pair checks. The cycle therefore repeats every
            ' 300 calls: counts 1 to 300 are tested, then the counter goes back to 0.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V2_Bw_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V2_Bw_Val0_0_0_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V2_Bw_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V2_Bw_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

        ' Backgrounds 2–5 share the faster pattern 2. Which offsets and angles each slot gets is
        ' still decided per background inside PutTeki1_1_V2_Bw_Val0_0_0.
        If m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 4 _
            Or m_Back_No = 5 Then

            ch_Teki1_1_V2_Bw_Val0_0_0_cnt(Kazu0) += 1

            For ie1 As Integer = 0 To 9
                Put_Ptn2_Teki1_1_V2_Bw_Val0_0_0(Kazu0, ie1)
            Next ie1

            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V2_Bw_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V2_Bw_Val0_0_0_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V2_Bw_Val0_0_0_cnt(Kazu0) >= 300 Then ch_Teki1_1_V2_Bw_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

End Class
