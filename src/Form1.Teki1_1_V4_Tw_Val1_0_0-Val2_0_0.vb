' Runs two families of curving bullets kept in parallel two-dimensional arrays, indexed by a row
' from 0 to ch_Teki1_1_MAX and a slot from 0 to 39 whose tens digit picks one of four groups. Each
' move pass bends every active slot's heading by a step chosen from m_Back_No, row and group, then
' steps it by rounded cosine and sine parts. It parks slots that leave the screen plus 60 pixels
' and sets ch_Jiki1_1_BonBon on contact with the player box. For Val2, init parks all slots, each
' SetTeki1_1_V4_Tw_Val2_0_0 call advances a row counter, and Put_Ptn fires four-slot volleys
' through PutTeki1_1_V4_Tw_Val2_0_0 at fixed counts.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    'j@ 

    'GL 

    'GLo^ 
    '--------------------------------------------------------------------------------------------------

    Public Sub MoveTeki1_1_V4_Tw_Val1_0_0()
        'GL 
        Dim ch_i As Integer
        Dim ch_j As Integer

        ' Rows run 0..ch_Teki1_1_MAX and slots 0..39, so every Val1 array must cover both bounds.
        ' Do...Loop Until runs its body before testing, so row 0 is visited even when
        ' ch_Teki1_1_MAX is below 0.
        ch_i = 0
        Do
            ch_j = 0
            Do
                ' Only slots flagged 1 are turned, moved and hit-tested; parked slots are skipped
                ' entirely.
                If ch_Teki1_1_V4_Tw_Val1_0_0_active(ch_i, ch_j) = 1 Then
                    'ep^ 

                    ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) += 1

                    ' The timer is bumped before these checks, so a slot with drt 0 turns on its
                    ' very first pass with drt 1. Backs other than 4 and 5 never change dr, so
                    ' bullets there fly straight along their launch heading.
                    If m_Back_No = 4 Then

                        ' VB's And binds tighter than Or, so this reads as rows 19..21 or 22..25,
                        ' which is simply rows 19..25.
                        If ch_i >= 19 And ch_i <= 21 Or ch_i >= 22 And ch_i <= 25 Then
                            If ch_j >= 0 And ch_j <= 9 Then
                                ' The 1..10 and 11..200 windows add the same step, so the heading
                                ' turns on every tick with drt 1..200. Example: 200 ticks at 1.8°
                                ' is 360°, one full loop.
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 1 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 10 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) += Math.PI / 180 * 1.8
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 11 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 200 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) += Math.PI / 180 * 1.8
                                End If
                                ' At 201 neither window matches, so this tick has no turn, and the
                                ' reset makes the next tick drt 1 again: 200 turning ticks in
                                ' every 201.
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 201 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) = 0
                                End If
                            End If
                            ' Slots 10..19 turn the other way, so in rows 19..25 groups 0..9 and
                            ' 20..29 turn by +1.8° and groups 10..19 and 30..39 by −1.8°.
                            If ch_j >= 10 And ch_j <= 19 Then
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 1 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 10 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) -= Math.PI / 180 * 1.8
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 11 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 200 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) -= Math.PI / 180 * 1.8
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 201 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) = 0
                                End If
                            End If
                            If ch_j >= 20 And ch_j <= 29 Then
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 1 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 10 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) += Math.PI / 180 * 1.8
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 11 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 200 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) += Math.PI / 180 * 1.8
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 201 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) = 0
                                End If
                            End If
                            If ch_j >= 30 And ch_j <= 39 Then
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 1 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 10 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) -= Math.PI / 180 * 1.8
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 11 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 200 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) -= Math.PI / 180 * 1.8
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 201 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) = 0
                                End If
                            End If
                        End If

                        ' Rows 46..48 in back 4 turn 1.2° per tick, positive for slots 0..19 and
                        ' negative for 20..39; 200 turning ticks sweep 240°.
                        If ch_i >= 46 And ch_i <= 48 Then
                            If ch_j >= 0 And ch_j <= 9 Then
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 1 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 10 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) += Math.PI / 180 * 1.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 11 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 200 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) += Math.PI / 180 * 1.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 201 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) = 0
                                End If
                            End If
                            If ch_j >= 10 And ch_j <= 19 Then
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 1 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 10 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) += Math.PI / 180 * 1.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 11 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 200 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) += Math.PI / 180 * 1.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 201 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) = 0
                                End If
                            End If
                            If ch_j >= 20 And ch_j <= 29 Then
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 1 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 10 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) -= Math.PI / 180 * 1.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 11 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 200 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) -= Math.PI / 180 * 1.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 201 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) = 0
                                End If
                            End If
                            If ch_j >= 30 And ch_j <= 39 Then
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 1 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 10 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) -= Math.PI / 180 * 1.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 11 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 200 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) -= Math.PI / 180 * 1.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 201 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) = 0
                                End If
                            End If
                        End If
                    End If

                    ' Back 5 turns only rows 46..48, and slowly: 0.2° for groups 0..9 and 20..29,
                    ' 0.4° for groups 10..19 and 30..39, signed + for slots 0..19 and − for
                    ' 20..39. Over 200 ticks that is 40° or 80°.
                    If m_Back_No = 5 Then
                        If ch_i >= 46 And ch_i <= 48 Then
                            If ch_j >= 0 And ch_j <= 9 Then
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 1 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 10 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) += Math.PI / 180 * 0.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 11 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 200 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) += Math.PI / 180 * 0.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 201 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) = 0
                                End If
                            End If
                            If ch_j >= 10 And ch_j <= 19 Then
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 1 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 10 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) += Math.PI / 180 * 0.4
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 11 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 200 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) += Math.PI / 180 * 0.4
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 201 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) = 0
                                End If
                            End If
                            If ch_j >= 20 And ch_j <= 29 Then
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 1 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 10 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) -= Math.PI / 180 * 0.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 11 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 200 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) -= Math.PI / 180 * 0.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 201 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) = 0
                                End If
                            End If
                            If ch_j >= 30 And ch_j <= 39 Then
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 1 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 10 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) -= Math.PI / 180 * 0.4
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 11 And ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) <= 200 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j) -= Math.PI / 180 * 0.4
                                End If
                                If ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) >= 201 Then
                                    ch_Teki1_1_V4_Tw_Val1_0_0_drt(ch_i, ch_j) = 0
                                End If
                            End If
                        End If
                    End If

                    ' dx and dy scale the cosine and sine of dr separately, and CInt rounds to the
                    ' nearest integer with halves going to even, so a small component becomes 0.
                    ' Example: dx = dy = 12, dr = 91.2° gives x += CInt(−0.25) = 0 and y +=
                    ' CInt(11.997) = 12.
                    ch_Teki1_1_V4_Tw_Val1_0_0_x(ch_i, ch_j) += CInt(ch_Teki1_1_V4_Tw_Val1_0_0_dx(ch_i, ch_j) * Math.Cos(ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j)))
                    ch_Teki1_1_V4_Tw_Val1_0_0_y(ch_i, ch_j) += CInt(ch_Teki1_1_V4_Tw_Val1_0_0_dy(ch_i, ch_j) * Math.Sin(ch_Teki1_1_V4_Tw_Val1_0_0_dr(ch_i, ch_j)))

                    ' The bounds test uses a 60-pixel margin on all four sides, so a bullet is
                    ' dropped only once it is well past an edge.
                    If ch_Teki1_1_V4_Tw_Val1_0_0_x(ch_i, ch_j) <= -60 Or ch_Teki1_1_V4_Tw_Val1_0_0_x(ch_i, ch_j) >= m_Screen_Width + 60 Or
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(ch_i, ch_j) <= -60 Or ch_Teki1_1_V4_Tw_Val1_0_0_y(ch_i, ch_j) >= m_Screen_Height + 60 Then

                        ' The parked x lies far past the right edge; the Val2 init and move
                        ' routines park their slots at the same place.
                        ch_Teki1_1_V4_Tw_Val1_0_0_x(ch_i, ch_j) = m_Screen_Width + 2550
                        ' "/" is floating division, and assigning the result to an Integer rounds
                        ' half to even. An odd m_Screen_Height such as 481 gives 236.
                        ch_Teki1_1_V4_Tw_Val1_0_0_y(ch_i, ch_j) = (m_Screen_Height - 10) / 2
                        ' Zeroing speed and clearing the active flag frees the slot, so a later
                        ' launch can reuse it. dr and drt keep their last values here.
                        ch_Teki1_1_V4_Tw_Val1_0_0_dx(ch_i, ch_j) = 0
                        ch_Teki1_1_V4_Tw_Val1_0_0_dy(ch_i, ch_j) = 0
                        ch_Teki1_1_V4_Tw_Val1_0_0_active(ch_i, ch_j) = 0
                    End If
                    '-----------------------------------------------------------------
                    If ch_Teki1_1_V4_Tw_Val1_0_0_x(ch_i, ch_j) > 0 Then
                        ' This runs after the move and bounds test, so a slot parked on this same
                        ' pass, whose x is now positive, is still tested against the player box.
                        ' The test runs while the player flag is 1 or while no hit has been
                        ' flagged yet.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The bullet's point (x+5, y+5) must fall inside an inclusive 30-by-40
                            ' box. Example: Px = 100, Py = 50 matches x from 115 to 145 and y from
                            ' 75 to 115.
                            If ch_Teki1_1_V4_Tw_Val1_0_0_x(ch_i, ch_j) + 5 >= ch_Jiki1_1_Px + 20 And
                               ch_Teki1_1_V4_Tw_Val1_0_0_x(ch_i, ch_j) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V4_Tw_Val1_0_0_y(ch_i, ch_j) + 5 >= ch_Jiki1_1_Py + 30 And
                                   ch_Teki1_1_V4_Tw_Val1_0_0_y(ch_i, ch_j) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the player flag is set; the bullet stays active and
                                    ' keeps flying, and more hits in the same pass set the same
                                    ' flag again.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
                ch_j += 1
            Loop Until ch_j > 39
            ch_i += 1
        Loop Until ch_i > ch_Teki1_1_MAX
    End Sub

    '#V4_Tw_GL^#

    'GLo^ 
    '--------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Puts every slot of every row into the parked, inactive state and clears each row's volley
    ''' counter. The arrays must already be sized to (ch_Teki1_1_MAX, 39) or larger.
    ''' </summary>
    Public Sub InitTeki1_1_V4_Tw_Val2_0_0()
        Dim ch_i As Integer
        Dim ch_j As Integer

        ch_i = 0
        Do
            ch_j = 0
            Do
                ' Same parked state the move routines use for slots that leave the screen, so an
                ' initialised slot looks like one that has flown off.
                ch_Teki1_1_V4_Tw_Val2_0_0_x(ch_i, ch_j) = m_Screen_Width + 2550
                ch_Teki1_1_V4_Tw_Val2_0_0_y(ch_i, ch_j) = (m_Screen_Height - 10) / 2
                ch_Teki1_1_V4_Tw_Val2_0_0_dx(ch_i, ch_j) = 0
                ch_Teki1_1_V4_Tw_Val2_0_0_dy(ch_i, ch_j) = 0
                ch_Teki1_1_V4_Tw_Val2_0_0_dr(ch_i, ch_j) = 0
                ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) = 0
                ch_Teki1_1_V4_Tw_Val2_0_0_acnt(ch_i, ch_j) = 0
                ch_Teki1_1_V4_Tw_Val2_0_0_stf(ch_i, ch_j) = 0
                ch_Teki1_1_V4_Tw_Val2_0_0_bonbon(ch_i, ch_j) = 0 '{a
                ch_Teki1_1_V4_Tw_Val2_0_0_bonbon_cnt(ch_i, ch_j) = 0 '{a
                ch_Teki1_1_V4_Tw_Val2_0_0_active(ch_i, ch_j) = 0 '_
                ch_j += 1
            Loop Until ch_j > 39
            ' The per-row counter is what SetTeki1_1_V4_Tw_Val2_0_0 advances and Put_Ptn compares
            ' against; clearing it restarts the row's volley schedule.
            ch_Teki1_1_V4_Tw_Val2_0_0_cnt(ch_i) = 0 'J^ 
            ch_i += 1
        Loop Until ch_i > ch_Teki1_1_MAX
    End Sub
    ''' <summary>
    ''' Arms one slot (row Kazu0, slot Kazu1) with a launch point, speed and heading so the next
    ''' Val2 move pass picks it up.
    ''' </summary>
    Public Sub PutTeki1_1_V4_Tw_Val2_0_0(Kazu0 As Integer, Kazu1 As Integer)

        ' Launches happen only in back 4, and only into an inactive slot, so a bullet still in
        ' flight is never restarted mid-path.
        If m_Back_No = 4 Then
            If ch_Teki1_1_V4_Tw_Val2_0_0_active(Kazu0, Kazu1) = 0 Then

                ' Only rows 46..48 get a launch point. The four groups sit at mirrored x offsets
                ' from the row's Px, pushed outward by the weighted Rt1_2, Rt1_3 and Rt1_4 terms,
                ' where Rt1_4 weighs 3.7 + 0.5 = 4.2.
                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' Constants fold to x = Px − 35 − (1.6·Rt1_2 + 4.5·Rt1_3 + 4.2·Rt1_4).
                        ' Example: Px = 200, Rt1_2 = 10, the others 0 gives 200 − 35 − 16 = 149.
                        ch_Teki1_1_V4_Tw_Val2_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 15) - 30 -
                        (1.6 * ch_Teki1_1_Rt1_2(Kazu0)) - (4.5 * ch_Teki1_1_Rt1_3(Kazu0)) - (3.7 * ch_Teki1_1_Rt1_4(Kazu0)) - (0.5 * ch_Teki1_1_Rt1_4(Kazu0)) + 35 - 25
                        ' The y constants fold to Py + 179, the same for all four groups.
                        ch_Teki1_1_V4_Tw_Val2_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 25) - 38 - 37 + 42 + 19 + 145 + 73
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ' Folds to Px + 15 minus the same terms; with the example above, 199.
                        ch_Teki1_1_V4_Tw_Val2_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 15) - 30 -
                        (1.6 * ch_Teki1_1_Rt1_2(Kazu0)) - (4.5 * ch_Teki1_1_Rt1_3(Kazu0)) - (3.7 * ch_Teki1_1_Rt1_4(Kazu0)) - (0.5 * ch_Teki1_1_Rt1_4(Kazu0)) + 35 + 25
                        ch_Teki1_1_V4_Tw_Val2_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 25) - 38 - 37 + 42 + 19 + 145 + 73
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ' Folds to Px + 25 plus the terms; the example gives 241, the mirror of
                        ' group 0..9 about Px − 5.
                        ch_Teki1_1_V4_Tw_Val2_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 15) + 30 +
                        (1.6 * ch_Teki1_1_Rt1_2(Kazu0)) + (4.5 * ch_Teki1_1_Rt1_3(Kazu0)) + (3.7 * ch_Teki1_1_Rt1_4(Kazu0)) + (0.5 * ch_Teki1_1_Rt1_4(Kazu0)) + 35 - 25
                        ch_Teki1_1_V4_Tw_Val2_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 25) - 38 - 37 + 42 + 19 + 145 + 73
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ' Folds to Px + 75 plus the terms; the example gives 291, the mirror of
                        ' group 10..19 about Px + 45.
                        ch_Teki1_1_V4_Tw_Val2_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 15) + 30 +
                        (1.6 * ch_Teki1_1_Rt1_2(Kazu0)) + (4.5 * ch_Teki1_1_Rt1_3(Kazu0)) + (3.7 * ch_Teki1_1_Rt1_4(Kazu0)) + (0.5 * ch_Teki1_1_Rt1_4(Kazu0)) + 35 + 25
                        ch_Teki1_1_V4_Tw_Val2_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 25) - 38 - 37 + 42 + 19 + 145 + 73
                    End If
                End If

                ' Speed 12 on each axis is set only for rows 46..48; other rows keep whatever dx
                ' and dy they already hold.
                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    ch_Teki1_1_V4_Tw_Val2_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V4_Tw_Val2_0_0_dy(Kazu0, Kazu1) = 12
                End If

                ' A heading of 90° has cosine 0 and sine 1, so before any turning the step is
                ' purely along y.
                If Kazu1 >= 0 And Kazu1 <= 39 Then
                    ch_Teki1_1_V4_Tw_Val2_0_0_dr(Kazu0, Kazu1) = Math.PI / 180 * 90
                End If
                ' drt starts at 0 so the move pass's first increment puts it at 1, inside the
                ' first turning window.
                ch_Teki1_1_V4_Tw_Val2_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val2_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val2_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V4_Tw_Val2_0_0_bonbon(Kazu0, Kazu1) = 0 '{a
                ch_Teki1_1_V4_Tw_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0 '{a
                ' The active flag is set last, after every other field of the slot is ready.
                ch_Teki1_1_V4_Tw_Val2_0_0_active(Kazu0, Kazu1) = 1 '_
            End If
        End If

    End Sub

    '#V4_Tw_GL^#
    Public Sub Put_Ptn_SetTeki1_1_V4_Tw_Val2_0_0(Kazu0 As Integer, ie1 As Integer)
        '#V4_Tw_GL^#

        If ch_Teki1_1_V4_Tw_Val2_0_0_cnt(Kazu0) = (5 + ie1 * 5) Then

            ' ie1 runs 0..9, so volleys fall at counts 5, 10, ..., 50, and each fires slot ie1 of
            ' all four groups. Example: count 25 gives ie1 = 4 and slots 4, 14, 24 and 34.
            PutTeki1_1_V4_Tw_Val2_0_0(Kazu0, ie1)
            PutTeki1_1_V4_Tw_Val2_0_0(Kazu0, 10 + ie1)
            PutTeki1_1_V4_Tw_Val2_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V4_Tw_Val2_0_0(Kazu0, 30 + ie1)
        End If

    End Sub
    ''' <summary>
    ''' Drives the volley schedule for one row: advance its counter, try all ten volley counts, then
    ''' wrap. Back 4 only.
    ''' </summary>
    Public Sub SetTeki1_1_V4_Tw_Val2_0_0(Kazu0 As Integer)

        If m_Back_No = 4 Then
            ' The increment comes before the volley checks, so after init the first call sees 1
            ' and the first volley fires on the fifth call.
            ch_Teki1_1_V4_Tw_Val2_0_0_cnt(Kazu0) += 1

            ' The ten target counts are distinct, so at most one volley fires per call.
            For ie1 As Integer = 0 To 9
                Put_Ptn_SetTeki1_1_V4_Tw_Val2_0_0(Kazu0, ie1)
            Next ie1

            ' Either branch wraps at 300, so a cycle is 300 calls. The volleys on calls 5..50 use
            ' each of the 40 slots once, and any slot still active is skipped by the launch
            ' routine.
            If Kazu0 = 54 Or Kazu0 = 55 Then '#V4_D_0005_5^#
                If ch_Teki1_1_V4_Tw_Val2_0_0_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V4_Tw_Val2_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V4_Tw_Val2_0_0_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V4_Tw_Val2_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Val2 move pass: it walks the same rows and slots as the Val1 pass, with turning only in back
    ''' 4 on rows 46..48. The bounds test, parking and player hit test match Val1.
    ''' </summary>
    Public Sub MoveTeki1_1_V4_Tw_Val2_0_0()

        'GL 
        Dim ch_i As Integer
        Dim ch_j As Integer

        ch_i = 0
        Do
            ch_j = 0
            Do
                If ch_Teki1_1_V4_Tw_Val2_0_0_active(ch_i, ch_j) = 1 Then
                    'ep^ 

                    ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) += 1

                    If m_Back_No = 4 Then

                        ' Groups 0..9 and 20..29 turn by +1.2° and groups 10..19 and 30..39 by
                        ' −1.2°. Starting from 90°, a rising dr makes the cosine negative, so
                        ' those groups curve toward smaller x and the others toward larger x.
                        If ch_i >= 46 And ch_i <= 48 Then
                            If ch_j >= 0 And ch_j <= 9 Then
                                ' Same windows as the Val1 pass: turning on drt 1..200, then one
                                ' straight tick at 201 and a reset to 0. Over 200 ticks the
                                ' heading moves 240°.
                                If ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) >= 1 And ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) <= 10 Then
                                    ch_Teki1_1_V4_Tw_Val2_0_0_dr(ch_i, ch_j) += Math.PI / 180 * 1.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) >= 11 And ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) <= 200 Then
                                    ch_Teki1_1_V4_Tw_Val2_0_0_dr(ch_i, ch_j) += Math.PI / 180 * 1.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) >= 201 Then
                                    ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) = 0
                                End If
                            End If
                            If ch_j >= 10 And ch_j <= 19 Then
                                If ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) >= 1 And ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) <= 10 Then
                                    ch_Teki1_1_V4_Tw_Val2_0_0_dr(ch_i, ch_j) -= Math.PI / 180 * 1.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) >= 11 And ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) <= 200 Then
                                    ch_Teki1_1_V4_Tw_Val2_0_0_dr(ch_i, ch_j) -= Math.PI / 180 * 1.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) >= 201 Then
                                    ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) = 0
                                End If
                            End If
                            If ch_j >= 20 And ch_j <= 29 Then
                                If ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) >= 1 And ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) <= 10 Then
                                    ch_Teki1_1_V4_Tw_Val2_0_0_dr(ch_i, ch_j) += Math.PI / 180 * 1.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) >= 11 And ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) <= 200 Then
                                    ch_Teki1_1_V4_Tw_Val2_0_0_dr(ch_i, ch_j) += Math.PI / 180 * 1.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) >= 201 Then
                                    ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) = 0
                                End If
                            End If
                            If ch_j >= 30 And ch_j <= 39 Then
                                If ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) >= 1 And ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) <= 10 Then
                                    ch_Teki1_1_V4_Tw_Val2_0_0_dr(ch_i, ch_j) -= Math.PI / 180 * 1.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) >= 11 And ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) <= 200 Then
                                    ch_Teki1_1_V4_Tw_Val2_0_0_dr(ch_i, ch_j) -= Math.PI / 180 * 1.2
                                End If
                                If ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) >= 201 Then
                                    ch_Teki1_1_V4_Tw_Val2_0_0_drt(ch_i, ch_j) = 0
                                End If
                            End If
                        End If

                    End If

                    ' Launched slots have dx = dy = 12. Example first tick for a slot turning
                    ' +1.2°: dr = 91.2°, x += CInt(−0.25) = 0, y += CInt(11.997) = 12.
                    ch_Teki1_1_V4_Tw_Val2_0_0_x(ch_i, ch_j) += CInt(ch_Teki1_1_V4_Tw_Val2_0_0_dx(ch_i, ch_j) * Math.Cos(ch_Teki1_1_V4_Tw_Val2_0_0_dr(ch_i, ch_j)))
                    ch_Teki1_1_V4_Tw_Val2_0_0_y(ch_i, ch_j) += CInt(ch_Teki1_1_V4_Tw_Val2_0_0_dy(ch_i, ch_j) * Math.Sin(ch_Teki1_1_V4_Tw_Val2_0_0_dr(ch_i, ch_j)))

                    ' Same 60-pixel margin test as the Val1 pass; a leaving slot is parked and
                    ' freed for PutTeki1_1_V4_Tw_Val2_0_0 to reuse.
                    If ch_Teki1_1_V4_Tw_Val2_0_0_x(ch_i, ch_j) <= -60 Or ch_Teki1_1_V4_Tw_Val2_0_0_x(ch_i, ch_j) >= m_Screen_Width + 60 Or
                        ch_Teki1_1_V4_Tw_Val2_0_0_y(ch_i, ch_j) <= -60 Or ch_Teki1_1_V4_Tw_Val2_0_0_y(ch_i, ch_j) >= m_Screen_Height + 60 Then

                        ch_Teki1_1_V4_Tw_Val2_0_0_x(ch_i, ch_j) = m_Screen_Width + 2550
                        ch_Teki1_1_V4_Tw_Val2_0_0_y(ch_i, ch_j) = (m_Screen_Height - 10) / 2
                        ch_Teki1_1_V4_Tw_Val2_0_0_dx(ch_i, ch_j) = 0
                        ch_Teki1_1_V4_Tw_Val2_0_0_dy(ch_i, ch_j) = 0
                        ch_Teki1_1_V4_Tw_Val2_0_0_active(ch_i, ch_j) = 0
                    End If
                    '-----------------------------------------------------------------
                    If ch_Teki1_1_V4_Tw_Val2_0_0_x(ch_i, ch_j) > 0 Then
                        ' Same inclusive 30-by-40 box around the player as the Val1 pass, tested
                        ' on the point (x+5, y+5).
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V4_Tw_Val2_0_0_x(ch_i, ch_j) + 5 >= ch_Jiki1_1_Px + 20 And
                               ch_Teki1_1_V4_Tw_Val2_0_0_x(ch_i, ch_j) + 5 <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V4_Tw_Val2_0_0_y(ch_i, ch_j) + 5 >= ch_Jiki1_1_Py + 30 And
                                   ch_Teki1_1_V4_Tw_Val2_0_0_y(ch_i, ch_j) + 5 <= ch_Jiki1_1_Py + 70 Then
                                    ' Sets only the player flag; the bullet is left active.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
                ch_j += 1
            Loop Until ch_j > 39
            ch_i += 1
        Loop Until ch_i > ch_Teki1_1_MAX

    End Sub

End Class
