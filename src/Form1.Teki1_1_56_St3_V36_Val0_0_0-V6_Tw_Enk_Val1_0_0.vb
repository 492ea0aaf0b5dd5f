' Drives several pools of enemy bullets tied to enemy 56. Each pool is a set of parallel arrays
' indexed by slot, and its Active flag is 0 for a parked slot and 1 for a flying one. For the V36
' and Yw_Enk pools, an Init method parks every slot and zeroes the counter. Each call of a Set
' method raises that counter while m_Back_No has one given value, and through a Put_Ptn helper it
' launches slots at fixed counts. A Put method then fills a slot from the position of enemy 56,
' and for the V36 pools also from the player's position. The Move methods step active bullets
' along their angle dR, park any that leave the screen margin, and set ch_Jiki1_1_BonBon to 1 when
' a bullet's centre falls in the player's hit box.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tick counter for the first V36 fan: it is raised once per Set call while m_Back_No is 3,
    ''' wrapped to 0 on reaching 180, and compared with 5 + 5 * slot to pick which slot fires.
    ''' </summary>
    Public ch_Teki1_1_56_St3_V36_Val0_0_0_cnt As Integer

    ''' <summary>
    ''' Zeroed by InitTeki1_1_56_St3_V36_Val0_0_1, but the mirrored pool's launch timing comes from
    ''' the counter above, because Put_Ptn_Teki1_1_56_St3_V36_Val0_0_0 places both pools together.
    ''' </summary>
    Public ch_Teki1_1_56_St3_V36_Val0_0_1_cnt As Integer

    ''' <summary>
    ''' Tick counter for the Yw_Enk pool: it is raised only while m_Back_No is 4, wrapped to 0 at
    ''' 180, and matched against 10 + 10 * index.
    ''' </summary>
    Public ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_cnt As Integer

    ''' <summary>
    ''' Parks all 36 slots, 0 to 35, and zeroes the counter, so the fan restarts from its first
    ''' shot.
    ''' </summary>
    Public Sub InitTeki1_1_56_St3_V36_Val0_0_0()
        Dim ie1 As Integer = 0

        While ie1 <= 35
            ' The parking spot is 85 * 30 = 2550 pixels past the screen width, the same spot the
            ' Move method returns a bullet to.
            ch_Teki1_1_56_St3_V36_Val0_0_0_X(ie1) = m_Screen_Width + 85 * 30
            ' The slash is floating division, and assigning the result to an Integer rounds it,
            ' with ties going to even. m_Screen_Height = 480 gives 235, and m_Screen_Height = 481 gives 235.5, which
            ' becomes 236.
            ch_Teki1_1_56_St3_V36_Val0_0_0_Y(ie1) = (m_Screen_Height - 10) / 2
            ' Names such as dX/dx, dR/dr and DRT/dRT, written in other letter cases in this file,
            ' refer to the same arrays, because Visual Basic identifiers are not case-sensitive.
            ch_Teki1_1_56_St3_V36_Val0_0_0_dX(ie1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_0_dY(ie1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_0_dR(ie1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_0_DRT(ie1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_0_ACnt(ie1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_0_BonBon(ie1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_0_BonBon_Cnt(ie1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_0_Active(ie1) = 0

            ie1 = ie1 + 1
        End While

        ch_Teki1_1_56_St3_V36_Val0_0_0_cnt = 0

    End Sub

    ''' <summary>
    ''' Launches slot Kazu1 from 68 pixels left of enemy 56 (plus 10 on each axis), aimed at the
    ''' player and then turned by Kazu1 * 10 degrees. A slot that is still flying is left as it is,
    ''' so its shot is skipped rather than restarted.
    ''' </summary>
    Public Sub PutTeki1_1_56_St3_V36_Val0_0_0(ByVal Kazu1 As Integer)

        If ch_Teki1_1_56_St3_V36_Val0_0_0_Active(Kazu1) = 0 Then
            ch_Teki1_1_56_St3_V36_Val0_0_0_X(Kazu1) = ch_Teki1_1_Px(56) + 10 - 68
            ch_Teki1_1_56_St3_V36_Val0_0_0_Y(Kazu1) = ch_Teki1_1_Py(56) + 10
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ' With speed 12 on both axes, each Move step is 12 pixels along dR before each
                ' component is rounded.
                ch_Teki1_1_56_St3_V36_Val0_0_0_dX(Kazu1) = 12
                ch_Teki1_1_56_St3_V36_Val0_0_0_dY(Kazu1) = 12
            End If
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ' Atan2 of bullet centre minus player point gives the direction from the player to
                ' the bullet, and adding pi reverses it toward (ch_Jiki1_1_Px + 25, ch_Jiki1_1_Py
                ' + 30). Subtracting Kazu1 * 10 degrees fans the shots: slot 0 flies straight at
                ' the player, slot 9 is turned 90 degrees, and slot 18 flies directly away.
                ch_Teki1_1_56_St3_V36_Val0_0_0_dR(Kazu1) = -(Kazu1 * 10 * 3.141592653589793 / 180) + 1 * 3.141592653589793 _
                  + Atan2((ch_Teki1_1_56_St3_V36_Val0_0_0_Y(Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_56_St3_V36_Val0_0_0_X(Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
            End If

            ch_Teki1_1_56_St3_V36_Val0_0_0_dRT(Kazu1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_0_ACnt(Kazu1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_0_BonBon(Kazu1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_0_BonBon_Cnt(Kazu1) = 0

            ch_Teki1_1_56_St3_V36_Val0_0_0_Active(Kazu1) = 1
        End If

    End Sub
    ''' <summary>
    ''' Fires slot ie1 of both mirrored pools when the counter equals 5 + 5 * ie1: slot 0 at count
    ''' 5, slot 1 at 10 and slot 35 at 180, so one pair goes out every 5 ticks.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_56_St3_V36_Val0_0_0(ByVal ie1 As Integer)
        If ch_Teki1_1_56_St3_V36_Val0_0_0_cnt = 5 + ie1 * 5 Then
            Call PutTeki1_1_56_St3_V36_Val0_0_0(ie1)
            Call PutTeki1_1_56_St3_V36_Val0_0_1(ie1)
        End If
    End Sub
    ''' <summary>
    ''' The counter rises before the scan, so the fifth call after Init reaches count 5 and fires
    ''' slot 0. While m_Back_No is not 3, the counter holds its value and nothing launches.
    ''' </summary>
    Public Sub SetTeki1_1_56_St3_V36_Val0_0_0()
        If m_Back_No = 3 Then
            ch_Teki1_1_56_St3_V36_Val0_0_0_cnt = ch_Teki1_1_56_St3_V36_Val0_0_0_cnt + 1

            Dim ie1 As Integer = 0

            While ie1 <= 35
                Call Put_Ptn_Teki1_1_56_St3_V36_Val0_0_0(ie1)
                ie1 = ie1 + 1
            End While

            ' The reset comes after the scan so that count 180 still fires slot 35. Slots still
            ' flying from the previous cycle are skipped by the Active check in Put.
            If ch_Teki1_1_56_St3_V36_Val0_0_0_cnt >= 180 Then
                ch_Teki1_1_56_St3_V36_Val0_0_0_cnt = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' The angle dR is never changed here, so these bullets fly in straight lines.
    ''' </summary>
    Public Sub MoveTeki1_1_56_St3_V36_Val0_0_0()
        Dim ie1 As Integer = 0

        While ie1 <= 35
            If ch_Teki1_1_56_St3_V36_Val0_0_0_Active(ie1) = 1 Then

                ' CInt rounds each step component to the nearest integer, with ties to even, so
                ' the direction is quantised. With speed 12 at 60 degrees, X moves CInt(6.0) = 6
                ' and Y moves CInt(10.39) = 10 per call.
                ch_Teki1_1_56_St3_V36_Val0_0_0_x(ie1) = ch_Teki1_1_56_St3_V36_Val0_0_0_x(ie1) + CInt(ch_Teki1_1_56_St3_V36_Val0_0_0_dx(ie1) * Cos(ch_Teki1_1_56_St3_V36_Val0_0_0_dr(ie1)))
                ch_Teki1_1_56_St3_V36_Val0_0_0_y(ie1) = ch_Teki1_1_56_St3_V36_Val0_0_0_y(ie1) + CInt(ch_Teki1_1_56_St3_V36_Val0_0_0_dy(ie1) * Sin(ch_Teki1_1_56_St3_V36_Val0_0_0_dr(ie1)))

                ' A bullet may go 60 pixels past each edge, from -60 up to m_Screen_Width + 60 and m_Screen_Height +
                ' 60, before it is returned to the parked, idle state.
                If ch_Teki1_1_56_St3_V36_Val0_0_0_x(ie1) <= -60 Or ch_Teki1_1_56_St3_V36_Val0_0_0_x(ie1) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St3_V36_Val0_0_0_y(ie1) <= -60 Or ch_Teki1_1_56_St3_V36_Val0_0_0_y(ie1) >= m_Screen_Height + 60 Then
                    ' Parking at m_Screen_Width + 2550 puts an idle bullet far beyond the right reset bound.
                    ch_Teki1_1_56_St3_V36_Val0_0_0_x(ie1) = m_Screen_Width + 85 * 30
                    ch_Teki1_1_56_St3_V36_Val0_0_0_y(ie1) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_56_St3_V36_Val0_0_0_dx(ie1) = 0
                    ch_Teki1_1_56_St3_V36_Val0_0_0_dy(ie1) = 0
                    ch_Teki1_1_56_St3_V36_Val0_0_0_Active(ie1) = 0
                End If

                '敵の本体座標でナイフ判定
                If ch_Teki1_1_56_St3_V36_Val0_0_0_x(ie1) > 0 Then
                    ' The test runs when the player is active or not yet flagged, and it only ever
                    ' sets the flag to 1.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The bullet centre (x + 5, y + 5) must lie within ch_Jiki1_1_Px + 20 to +
                        ' 30 and ch_Jiki1_1_Py + 30 to + 70, ends included. For example, with the
                        ' player at (100, 200), a bullet at (118, 240) has centre (123, 245) and
                        ' hits.
                        If (ch_Teki1_1_56_St3_V36_Val0_0_0_x(ie1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St3_V36_Val0_0_0_x(ie1) + 5 <= ch_Jiki1_1_Px + 30) Then
                            If (ch_Teki1_1_56_St3_V36_Val0_0_0_y(ie1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St3_V36_Val0_0_0_y(ie1) + 5 <= ch_Jiki1_1_Py + 70) Then
                                ' The bullet stays active and keeps moving after a hit, so it can
                                ' report the hit again on later calls.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If

            ie1 = ie1 + 1
        End While

    End Sub
    Public Sub InitTeki1_1_56_St3_V36_Val0_0_1()
        Dim ie1 As Integer = 0

        While ie1 <= 35
            ch_Teki1_1_56_St3_V36_Val0_0_1_X(ie1) = m_Screen_Width + 85 * 30
            ch_Teki1_1_56_St3_V36_Val0_0_1_Y(ie1) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_56_St3_V36_Val0_0_1_dX(ie1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_1_dY(ie1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_1_dR(ie1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_1_DRT(ie1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_1_ACnt(ie1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_1_BonBon(ie1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_1_BonBon_Cnt(ie1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_1_Active(ie1) = 0

            ie1 = ie1 + 1
        End While

        ch_Teki1_1_56_St3_V36_Val0_0_1_cnt = 0

    End Sub

    ''' <summary>
    ''' Mirror of PutTeki1_1_56_St3_V36_Val0_0_0 that starts 68 pixels right of enemy 56; it is
    ''' called with the same index by the same Put_Ptn helper.
    ''' </summary>
    Public Sub PutTeki1_1_56_St3_V36_Val0_0_1(ByVal Kazu1 As Integer)

        If ch_Teki1_1_56_St3_V36_Val0_0_1_Active(Kazu1) = 0 Then
            ch_Teki1_1_56_St3_V36_Val0_0_1_X(Kazu1) = ch_Teki1_1_Px(56) + 10 + 68
            ch_Teki1_1_56_St3_V36_Val0_0_1_Y(Kazu1) = ch_Teki1_1_Py(56) + 10
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ch_Teki1_1_56_St3_V36_Val0_0_1_dX(Kazu1) = 12
                ch_Teki1_1_56_St3_V36_Val0_0_1_dY(Kazu1) = 12
            End If
            If Kazu1 >= 0 And Kazu1 <= 35 Then
                ' The fan offset is added here instead of subtracted, so slot 9 of this pool is
                ' turned +90 degrees from the aim line while slot 9 of the other pool is turned
                ' -90.
                ch_Teki1_1_56_St3_V36_Val0_0_1_dR(Kazu1) = +(Kazu1 * 10 * 3.141592653589793 / 180) + 1 * 3.141592653589793 _
                  + Atan2((ch_Teki1_1_56_St3_V36_Val0_0_1_Y(Kazu1) + 5) - (ch_Jiki1_1_Py + 30), (ch_Teki1_1_56_St3_V36_Val0_0_1_X(Kazu1) + 5) - (ch_Jiki1_1_Px + 25))
            End If

            ch_Teki1_1_56_St3_V36_Val0_0_1_dRT(Kazu1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_1_ACnt(Kazu1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_1_BonBon(Kazu1) = 0
            ch_Teki1_1_56_St3_V36_Val0_0_1_BonBon_Cnt(Kazu1) = 0

            ch_Teki1_1_56_St3_V36_Val0_0_1_Active(Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Same stepping, parking and hit test as MoveTeki1_1_56_St3_V36_Val0_0_0, applied to the
    ''' mirrored pool's arrays.
    ''' </summary>
    Public Sub MoveTeki1_1_56_St3_V36_Val0_0_1()
        Dim ie1 As Integer = 0

        While ie1 <= 35
            If ch_Teki1_1_56_St3_V36_Val0_0_1_Active(ie1) = 1 Then

                ch_Teki1_1_56_St3_V36_Val0_0_1_x(ie1) = ch_Teki1_1_56_St3_V36_Val0_0_1_x(ie1) + CInt(ch_Teki1_1_56_St3_V36_Val0_0_1_dx(ie1) * Cos(ch_Teki1_1_56_St3_V36_Val0_0_1_dr(ie1)))
                ch_Teki1_1_56_St3_V36_Val0_0_1_y(ie1) = ch_Teki1_1_56_St3_V36_Val0_0_1_y(ie1) + CInt(ch_Teki1_1_56_St3_V36_Val0_0_1_dy(ie1) * Sin(ch_Teki1_1_56_St3_V36_Val0_0_1_dr(ie1)))

                If ch_Teki1_1_56_St3_V36_Val0_0_1_x(ie1) <= -60 Or ch_Teki1_1_56_St3_V36_Val0_0_1_x(ie1) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St3_V36_Val0_0_1_y(ie1) <= -60 Or ch_Teki1_1_56_St3_V36_Val0_0_1_y(ie1) >= m_Screen_Height + 60 Then
                    ch_Teki1_1_56_St3_V36_Val0_0_1_x(ie1) = m_Screen_Width + 85 * 30
                    ch_Teki1_1_56_St3_V36_Val0_0_1_y(ie1) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_56_St3_V36_Val0_0_1_dx(ie1) = 0
                    ch_Teki1_1_56_St3_V36_Val0_0_1_dy(ie1) = 0
                    ch_Teki1_1_56_St3_V36_Val0_0_1_Active(ie1) = 0
                End If

                '敵の本体座標でナイフ判定
                If ch_Teki1_1_56_St3_V36_Val0_0_1_x(ie1) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If (ch_Teki1_1_56_St3_V36_Val0_0_1_x(ie1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St3_V36_Val0_0_1_x(ie1) + 5 <= ch_Jiki1_1_Px + 30) Then
                            If (ch_Teki1_1_56_St3_V36_Val0_0_1_y(ie1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St3_V36_Val0_0_1_y(ie1) + 5 <= ch_Jiki1_1_Py + 70) Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If

            ie1 = ie1 + 1
        End While

    End Sub
    ''' <summary>
    ''' Parks the 20 slots, 0 to 19, and zeroes the counter.
    ''' </summary>
    Public Sub InitTeki1_1_56_St4_V2_Yw_Enk_Val0_0_0()
        Dim ie1 As Integer = 0

        While ie1 <= 19
            ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_X(ie1) = m_Screen_Width + 85 * 30
            ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_Y(ie1) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dX(ie1) = 0
            ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dY(ie1) = 0
            ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dR(ie1) = 0
            ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_DRT(ie1) = 0
            ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_ACnt(ie1) = 0
            ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_BonBon(ie1) = 0
            ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_BonBon_Cnt(ie1) = 0
            ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_Active(ie1) = 0

            ie1 = ie1 + 1
        End While

        ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_cnt = 0

    End Sub

    Public Sub PutTeki1_1_56_St4_V2_Yw_Enk_Val0_0_0(ByVal Kazu1 As Integer)

        If ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_Active(Kazu1) = 0 Then
            ' Slots 0 to 9 form the left stream and slots 10 to 19 form the right one.
            If Kazu1 >= 0 And Kazu1 <= 9 Then
                ' x = Px(56) - 163 - 1.3 * ch_Teki1_1_Rt1_2(56), so a larger Rt1_2 starts the
                ' bullet further left. For example, Px = 300 and Rt1_2 = 10 give 300 - 163 - 13 =
                ' 124.
                ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 65 - 80 - 1.3 * ch_Teki1_1_Rt1_2(56) - 10 - 8
                ' The constant terms add up to +89 on ch_Teki1_1_Py(56), the same for both
                ' streams.
                ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 + 78 + 26 + 35
                ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dy(Kazu1) = 8
                ' At an angle of pi, Cos is -1 and 8 * Sin rounds to 0, so each tick the bullet
                ' moves exactly 8 pixels toward smaller x.
                ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dr(Kazu1) = +1 * 3.141592653589793
            End If
            If Kazu1 >= 10 And Kazu1 <= 19 Then
                ' x = Px(56) + 183 + 1.3 * ch_Teki1_1_Rt1_2(56). With the same example values this
                ' gives 300 + 183 + 13 = 496.
                ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_x(Kazu1) = ch_Teki1_1_Px(56) - 65 + 80 + 1.3 * ch_Teki1_1_Rt1_2(56) + 160 + 8
                ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_y(Kazu1) = ch_Teki1_1_Py(56) - 50 + 78 + 26 + 35
                ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dx(Kazu1) = 8
                ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dy(Kazu1) = 8
                ' An angle of 0 moves the bullet 8 pixels per tick toward larger x with no
                ' vertical drift.
                ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dr(Kazu1) = +0 * 3.141592653589793
            End If

            ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_dRT(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_ACnt(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_BonBon(Kazu1) = 0
            ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_BonBon_Cnt(Kazu1) = 0

            ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_Active(Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' At count 10 + 10 * ie1 it launches left slot ie1 and right slot 10 + ie1 together, so pairs
    ''' go out at counts 10, 20, up to 100.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0(ByVal ie1 As Integer)
        If ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_cnt = 10 + 10 * ie1 Then
            Call PutTeki1_1_56_St4_V2_Yw_Enk_Val0_0_0(ie1)
            Call PutTeki1_1_56_St4_V2_Yw_Enk_Val0_0_0(10 + ie1)
        End If
    End Sub
    Public Sub SetTeki1_1_56_St4_V2_Yw_Enk_Val0_0_0()
        If m_Back_No = 4 Then
            ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_cnt = ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_cnt + 1

            Dim ie1 As Integer = 0

            ' Only ie1 0 to 9 is scanned, because Put_Ptn adds 10 itself to get the right slot.
            While ie1 <= 9
                Call Put_Ptn_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0(ie1)
                ie1 = ie1 + 1
            End While
            ' Counts 101 to 180 match no slot, so each cycle is ten pairs followed by an 80-tick
            ' pause.
            If ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_cnt >= 180 Then
                ch_Teki1_1_56_St4_V2_Yw_Enk_Val0_0_0_cnt = 0
            End If


        End If
    End Sub

    ''' <summary>
    ''' Sixty bullets fall into six groups of ten. Each active bullet has its own phase counter dRT,
    ''' which sets how far dR turns this tick before the position step.
    ''' </summary>
    Public Sub MoveTeki1_1_56_St3_V6_Tw_Enk_Val1_0_0()
        Dim ie1 As Integer = 0

        While ie1 <= 59
            If ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_Active(ie1) = 1 Then
                ' The increment comes first, so a slot whose dRT is 0 starts the sharp phase on
                ' this same tick.
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) = ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) + 1

                If (0 <= ie1 And ie1 <= 9) Then
                    ' Ticks 1 to 20 turn 9 degrees each, 180 degrees in total.
                    If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 1 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) <= 20) Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) = ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) - 9 * 3.141592653589793 / 180
                    End If
                    ' Ticks 21 to 200 turn 1.2 degrees each, adding 216 degrees over 180 ticks.
                    If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 21 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) <= 200) Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) = ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) - 1.2 * 3.141592653589793 / 180
                    End If
                    ' At tick 201 neither range applies, so the bullet flies straight for one
                    ' tick. dRT then returns to 0, giving a 201-tick cycle.
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 201 Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) = 0
                    End If
                End If

                ' Same schedule, but the slow phase turns 0.8 degrees per tick, 144 degrees over
                ' 180 ticks.
                If (10 <= ie1 And ie1 <= 19) Then
                    If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 1 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) <= 20) Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) = ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) - 9 * 3.141592653589793 / 180
                    End If
                    If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 21 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) <= 200) Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) = ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) - 0.8 * 3.141592653589793 / 180
                    End If
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 201 Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) = 0
                    End If
                End If

                ' The slow phase here turns 0.4 degrees per tick, 72 degrees over 180 ticks.
                If (20 <= ie1 And ie1 <= 29) Then
                    If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 1 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) <= 20) Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) = ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) - 9 * 3.141592653589793 / 180
                    End If
                    If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 21 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) <= 200) Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) = ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) - 0.4 * 3.141592653589793 / 180
                    End If
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 201 Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) = 0
                    End If
                End If

                ' Slots 30 to 59 mirror slots 0 to 29: dR grows instead of shrinking, with the
                ' same 9, 1.2, 0.8 and 0.4 degree steps, so each group curves opposite to the
                ' group thirty slots lower.
                If (30 <= ie1 And ie1 <= 39) Then
                    If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 1 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) <= 20) Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) = ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) + 9 * 3.141592653589793 / 180
                    End If
                    If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 21 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) <= 200) Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) = ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) + 1.2 * 3.141592653589793 / 180
                    End If
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 201 Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) = 0
                    End If
                End If

                If (40 <= ie1 And ie1 <= 49) Then
                    If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 1 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) <= 20) Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) = ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) + 9 * 3.141592653589793 / 180
                    End If
                    If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 21 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) <= 200) Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) = ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) + 0.8 * 3.141592653589793 / 180
                    End If
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 201 Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) = 0
                    End If
                End If

                If (50 <= ie1 And ie1 <= 59) Then
                    If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 1 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) <= 20) Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) = ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) + 9 * 3.141592653589793 / 180
                    End If
                    If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 21 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) <= 200) Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) = ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dR(ie1) + 0.4 * 3.141592653589793 / 180
                    End If
                    If ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) >= 201 Then
                        ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dRT(ie1) = 0
                    End If
                End If

                ' The position step uses the angle just updated, so a turn takes effect on the
                ' same tick.
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(ie1) = ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(ie1) + CInt(ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dx(ie1) * Cos(ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dr(ie1)))
                ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_y(ie1) = ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_y(ie1) + CInt(ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dy(ie1) * Sin(ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dr(ie1)))

                ' Parking clears Active, which stops the turn schedule; dRT keeps its last value.
                If ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(ie1) <= -60 Or ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(ie1) >= m_Screen_Width + 60 Or ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_y(ie1) <= -60 Or ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_y(ie1) >= m_Screen_Height + 60 Then
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(ie1) = m_Screen_Width + 85 * 30
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_y(ie1) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dx(ie1) = 0
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_dy(ie1) = 0
                    ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_Active(ie1) = 0
                End If

                '敵の本体座標でナイフ判定
                If ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(ie1) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(ie1) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_x(ie1) + 5 <= ch_Jiki1_1_Px + 30) Then
                            If (ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_y(ie1) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_56_St3_V6_Tw_Enk_Val1_0_0_y(ie1) + 5 <= ch_Jiki1_1_Py + 70) Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If

            End If

            ie1 = ie1 + 1
        End While

    End Sub
End Class
