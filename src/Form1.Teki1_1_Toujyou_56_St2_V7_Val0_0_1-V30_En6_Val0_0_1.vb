' Runs timed bullet patterns on the form. Each bullet family keeps parallel per-slot arrays
' (position, speed, angle, active flag) plus one counter that its Set method advances on each call
' while m_Back_No is 2. When that counter reaches fixed ticks, Set calls Put for a batch of slots.
' Put arms only inactive slots, placing them near ch_Teki1_1_Toujyou_Px(1)/Py(1) with an angle
' taken from a 12-degree fan. Move steps active slots along their angle, parks any that leave the
' margin box, and sets ch_Jiki1_1_BonBon when a bullet overlaps the player box. Init parks every
' slot and zeroes the counter, which gives Put free slots to arm. Option Strict Off lets Double
' results such as (m_Screen_Height - 10) / 2 be stored into Integer arrays without a cast.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Schedule counter for the first 180-slot family. SetTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_0
    ''' advances it, and it goes back to 0 once it reaches 300.
    ''' </summary>
    Public ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_cnt As Integer
    ''' <summary>
    ''' Schedule counter for the second 180-slot family. It is separate from the counter above, so
    ''' the two schedules stay in step only if both are reset and advanced together.
    ''' </summary>
    Public ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_cnt As Integer
	'************************************************
	'スペシャル攻撃場面2-5
	'************************************************

    '2-0
    Public Sub SetTeki1_1_Toujyou_56_St2_V7_Val0_0_1()
        ' The counter advances only while m_Back_No is 2. Under any other value the schedule holds
        ' its count and picks up from there later.
        If m_Back_No = 2 Then
            ' Ten fixed ticks each launch seven consecutive slots, which covers slots 0 to 69.
            ' That matches the 0 To 69 loop in MoveTeki1_1_Toujyou_56_St2_V7_Val0_0_1. The ticks
            ' come in pairs 10 calls apart, and each pair starts 40 calls after the previous one.
            ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_cnt = ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_cnt + 1
            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_cnt = 10 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(0)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(1)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(2)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(3)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(4)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(5)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(6)
            End If
            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_cnt = 20 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(7)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(8)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(9)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(10)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(11)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(12)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(13)
            End If
            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_cnt = 50 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(14)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(15)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(16)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(17)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(18)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(19)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(20)
            End If
            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_cnt = 60 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(21)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(22)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(23)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(24)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(25)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(26)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(27)
            End If
            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_cnt = 90 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(28)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(29)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(30)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(31)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(32)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(33)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(34)
            End If
            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_cnt = 100 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(35)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(36)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(37)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(38)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(39)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(40)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(41)
            End If
            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_cnt = 130 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(42)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(43)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(44)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(45)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(46)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(47)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(48)
            End If
            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_cnt = 140 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(49)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(50)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(51)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(52)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(53)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(54)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(55)
            End If
            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_cnt = 170 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(56)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(57)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(58)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(59)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(60)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(61)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(62)
            End If
            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_cnt = 180 Then
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(63)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(64)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(65)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(66)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(67)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(68)
                PutTeki1_1_Toujyou_56_St2_V7_Val0_0_1(69)
            End If
            ' Using >= means a counter already past 300 is reset too. The next call then makes the
            ' count 1, so one cycle is 300 calls long. Ticks 10 to 180 fire once per cycle, and
            ' ticks 181 to 299 launch nothing.
            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_cnt >= 300 Then
                ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_cnt = 0
            End If
        End If
    End Sub
	
    ''' <summary>
    ''' Steps each active slot among 0 to 69 by one move, culls it if it has left the margin box,
    ''' and then tests it against the player's hit box. Inactive slots are skipped entirely.
    ''' </summary>
    Public Sub MoveTeki1_1_Toujyou_56_St2_V7_Val0_0_1()
        Dim Index As Integer
        For Index = 0 To 69
            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_active(Index) = 1 Then
                ' The x and y speeds are separate, so dx scales the cosine and dy scales the sine.
                ' CInt rounds half to even, so a step of 2.5 becomes 2. With dx = dy = 10 and dr =
                ' 0 the bullet moves +10 in x and 0 in y.
                ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_x(Index) = ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_x(Index) + CInt(ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dx(Index) * Math.Cos(ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dr(Index)))
                ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_y(Index) = ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_y(Index) + CInt(ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dy(Index) * Math.Sin(ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dr(Index)))
                ' Cull with a 60-pixel margin outside 0 to m_Screen_Width by 0 to m_Screen_Height. A bullet exactly at
                ' -60 or at m_Screen_Width + 60 is already culled.
                If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_x(Index) <= -60 Or ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_x(Index) >= (m_Screen_Width + 60) Or ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_y(Index) <= -60 Or ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_y(Index) >= (m_Screen_Height + 60) Then
                    ' Parked slots sit 2550 past m_Screen_Width, far outside the cull box, with zero speed.
                    ' They stay there until they are put again.
                    ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_x(Index) = m_Screen_Width + 2550
                    ' "/" yields a Double and the Integer assignment rounds half to even. m_Screen_Height =
                    ' 480 gives 235, while m_Screen_Height = 481 gives 235.5, which becomes 236.
                    ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_y(Index) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dx(Index) = 0
                    ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_dy(Index) = 0
                    ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_active(Index) = 0
                End If
                ' Only bullets whose x is above 0 reach the player test. Bullets at or left of the
                ' screen's left edge are skipped. A parked x of m_Screen_Width + 2550 also passes
                ' this comparison.
                If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_x(Index) > 0 Then
                    ' Because this is an Or, the test runs if the player flag is 1 or if no hit
                    ' has been recorded yet.
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' The bullet's point (x + 5, y + 5) is compared with an inclusive box 30
                        ' wide and 40 tall, offset from the player position. For example, with Px
                        ' = 100 and Py = 200, x must be between 115 and 145 and y between 225 and
                        ' 265.
                        If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_x(Index) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_x(Index) + 5 <= ch_Jiki1_1_Px + 50 Then
                            If ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_y(Index) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St2_V7_Val0_0_1_y(Index) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ' A hit only sets the flag. The bullet stays active and keeps
                                ' moving, so later frames can match it again.
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next Index
    End Sub
	
    ''' <summary>
    ''' Parks all 180 slots off to the right of the screen with zero speed and angle, and clears
    ''' every per-slot field, including active. After this, each slot can be armed by
    ''' PutTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_0.
    ''' </summary>
    Public Sub InitTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_0()
        Dim Index As Integer
        For Index = 0 To 179
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_x(Index) = m_Screen_Width + 2550
            ' "/" gives a Double and the Integer store rounds half to even. A height of 480 gives
            ' 235, and 481 gives 236.
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_y(Index) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dx(Index) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dy(Index) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dr(Index) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_drt(Index) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_acnt(Index) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_stf(Index) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_bonbon(Index) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_bonbon_cnt(Index) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_active(Index) = 0
        Next Index
        ' Resetting the counter makes the next Set call count 1, so the launch schedule restarts
        ' from its beginning.
        ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_cnt = 0
    End Sub
	
    ''' <summary>
    ''' Arms slot Kazu1 as a bullet that will move outward along one spoke of a 30-direction ring.
    ''' The slot index picks the direction.
    ''' </summary>
    Public Sub PutTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_0(ByVal Kazu1 As Integer)
        ' A slot that is still active is left untouched. A batch therefore relaunches only those
        ' of its slots that have already been culled.
        If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_active(Kazu1) = 0 Then
            ' Position and speed are set only when m_Back_No is 2. Otherwise the slot is still
            ' activated with its angle, but it keeps its earlier x, y, dx and dy. After Init or a
            ' cull those are the parked values with zero speed, so the slot does not move.
            If m_Back_No = 2 Then
                ' After the offsets, the spawn point is (Px(1) - 110, Py(1) - 15). The second
                ' family uses + 120 instead, which places its origin 240 pixels to the right of
                ' this one.
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_x(Kazu1) = ch_Teki1_1_Toujyou_Px(1) + 10 - 120
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_y(Kazu1) = ch_Teki1_1_Toujyou_Py(1) + 15 - 30
                ' Every slot index from 0 to 179 passes this range check, so every armed slot gets
                ' a speed of 10 on each axis.
                If Kazu1 >= 0 And Kazu1 <= 179 Then
                    ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dx(Kazu1) = 10
                    ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dy(Kazu1) = 10
                End If
            End If
            ' Each group of 30 slots uses j = Kazu1 minus the group's first index, and the angle
            ' is (12 * j - 39) degrees in radians. Thirty steps of 12 degrees make a full
            ' 360-degree ring, running from -39 to 309 degrees. For example, Kazu1 = 35 gives j =
            ' 5 and 21 degrees. Its first move is CInt(10 * 0.934) = 9 in x and CInt(10 * 0.358) =
            ' 4 in y.
            If Kazu1 >= 0 And Kazu1 <= 29 Then
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dr(Kazu1) = (12 * (Kazu1 - 0)) * Math.PI / 180 - 174 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            If Kazu1 >= 30 And Kazu1 <= 59 Then
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dr(Kazu1) = (12 * (Kazu1 - 30)) * Math.PI / 180 - 174 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            If Kazu1 >= 60 And Kazu1 <= 89 Then
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dr(Kazu1) = (12 * (Kazu1 - 60)) * Math.PI / 180 - 174 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            If Kazu1 >= 90 And Kazu1 <= 119 Then
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dr(Kazu1) = (12 * (Kazu1 - 90)) * Math.PI / 180 - 174 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            If Kazu1 >= 120 And Kazu1 <= 149 Then
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dr(Kazu1) = (12 * (Kazu1 - 120)) * Math.PI / 180 - 174 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            If Kazu1 >= 150 And Kazu1 <= 179 Then
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dr(Kazu1) = (12 * (Kazu1 - 150)) * Math.PI / 180 - 174 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            ' The remaining per-slot fields are cleared and stf is set to 1. Active is set last,
            ' so the slot is complete before Move starts stepping it.
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_drt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_acnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_stf(Kazu1) = 1
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_bonbon(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_active(Kazu1) = 1
        End If
    End Sub
	
    ''' <summary>
    ''' Launches six rings of 30 slots on ticks 10, 15, 50, 55, 90 and 95 of a 300-call cycle. That
    ''' is three pairs of rings, with the two rings in each pair 5 calls apart. Together the rings
    ''' use slots 0 to 179.
    ''' </summary>
    Public Sub SetTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_0()
        Dim Kazu1 As Integer
        If m_Back_No = 2 Then
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_cnt = ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_cnt + 1
            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_cnt = 10 Then
                ' Each ring uses its own slot range, so a later ring never overwrites an earlier
                ' one in the same cycle.
                For Kazu1 = 0 To 29
                    PutTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_0(Kazu1)
                Next Kazu1
            End If
            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_cnt = 15 Then
                For Kazu1 = 30 To 59
                    PutTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_0(Kazu1)
                Next Kazu1
            End If
            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_cnt = 50 Then
                For Kazu1 = 60 To 89
                    PutTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_0(Kazu1)
                Next Kazu1
            End If
            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_cnt = 55 Then
                For Kazu1 = 90 To 119
                    PutTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_0(Kazu1)
                Next Kazu1
            End If
            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_cnt = 90 Then
                For Kazu1 = 120 To 149
                    PutTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_0(Kazu1)
                Next Kazu1
            End If
            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_cnt = 95 Then
                For Kazu1 = 150 To 179
                    PutTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_0(Kazu1)
                Next Kazu1
            End If
            ' As with the other schedules, reaching 300 resets the counter to 0. The next call
            ' then counts 1, and no launches happen between ticks 96 and 299.
            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_cnt >= 300 Then
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_cnt = 0
            End If
        End If
    End Sub
	
    ''' <summary>
    ''' Performs the same step, cull and player test as the 70-slot Move, here over all 180 slots of
    ''' the first ring family.
    ''' </summary>
    Public Sub MoveTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_0()
        Dim Index As Integer
        For Index = 0 To 179
            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_active(Index) = 1 Then
                ' With speed 10 on both axes the per-frame step is about 10 pixels along the
                ' angle, less the rounding that CInt applies to each axis separately.
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_x(Index) = ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_x(Index) + CInt(ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dx(Index) * Math.Cos(ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dr(Index)))
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_y(Index) = ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_y(Index) + CInt(ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dy(Index) * Math.Sin(ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dr(Index)))
                ' Culls a bullet once it is 60 or more pixels beyond any screen edge. The slot is
                ' then parked to the right of the screen with zero speed and marked inactive,
                ' which frees it for Put.
                If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_x(Index) <= -60 Or ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_x(Index) >= (m_Screen_Width + 60) Or ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_y(Index) <= -60 Or ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_y(Index) >= (m_Screen_Height + 60) Then
                    ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_x(Index) = m_Screen_Width + 2550
                    ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_y(Index) = (m_Screen_Height - 10) / 2
                    ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dx(Index) = 0
                    ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_dy(Index) = 0
                    ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_active(Index) = 0
                End If
                ' A culled slot here is already parked far right of the screen, so only bullets
                ' still in flight can fall inside the player box.
                If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_x(Index) > 0 Then
                    If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                        ' Uses the same inclusive hit box as above: x + 5 must lie between Px + 20
                        ' and Px + 50, and y + 5 between Py + 30 and Py + 70.
                        If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_x(Index) + 5 >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_x(Index) + 5 <= ch_Jiki1_1_Px + 50 Then
                            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_y(Index) + 5 >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_0_y(Index) + 5 <= ch_Jiki1_1_Py + 70 Then
                                ch_Jiki1_1_BonBon = 1
                            End If
                        End If
                    End If
                End If
            End If
        Next Index
    End Sub
	
    ''' <summary>
    ''' Parks and clears all 180 slots of the second family, as Init does for the first, and resets
    ''' that family's own counter.
    ''' </summary>
    Public Sub InitTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_1()
        Dim Index As Integer
        For Index = 0 To 179
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_x(Index) = m_Screen_Width + 2550
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_y(Index) = (m_Screen_Height - 10) / 2
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dx(Index) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dy(Index) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dr(Index) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_drt(Index) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_acnt(Index) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_stf(Index) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_bonbon(Index) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_bonbon_cnt(Index) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_active(Index) = 0
        Next Index
        ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_cnt = 0
    End Sub
	
    ''' <summary>
    ''' Matches the first family's Put except for the spawn point, which is (Px(1) + 130, Py(1) -
    ''' 15).
    ''' </summary>
    Public Sub PutTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_1(ByVal Kazu1 As Integer)
        If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_active(Kazu1) = 0 Then
            If m_Back_No = 2 Then
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_x(Kazu1) = ch_Teki1_1_Toujyou_Px(1) + 10 + 120
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_y(Kazu1) = ch_Teki1_1_Toujyou_Py(1) + 15 - 30
                ' As before, every valid slot index passes this check and gets a speed of 10 on
                ' each axis.
                If Kazu1 >= 0 And Kazu1 <= 179 Then
                    ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dx(Kazu1) = 10
                    ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dy(Kazu1) = 10
                End If
            End If
            ' The angles match the first family slot for slot, so the two rings fly in parallel
            ' directions and differ only in origin.
            If Kazu1 >= 0 And Kazu1 <= 29 Then
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dr(Kazu1) = (12 * (Kazu1 - 0)) * Math.PI / 180 - 174 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            If Kazu1 >= 30 And Kazu1 <= 59 Then
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dr(Kazu1) = (12 * (Kazu1 - 30)) * Math.PI / 180 - 174 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            If Kazu1 >= 60 And Kazu1 <= 89 Then
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dr(Kazu1) = (12 * (Kazu1 - 60)) * Math.PI / 180 - 174 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            If Kazu1 >= 90 And Kazu1 <= 119 Then
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dr(Kazu1) = (12 * (Kazu1 - 90)) * Math.PI / 180 - 174 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            If Kazu1 >= 120 And Kazu1 <= 149 Then
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dr(Kazu1) = (12 * (Kazu1 - 120)) * Math.PI / 180 - 174 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            If Kazu1 >= 150 And Kazu1 <= 179 Then
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_dr(Kazu1) = (12 * (Kazu1 - 150)) * Math.PI / 180 - 174 * Math.PI / 180 + 135 * Math.PI / 180
            End If
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_drt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_acnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_stf(Kazu1) = 1
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_bonbon(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_bonbon_cnt(Kazu1) = 0
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_active(Kazu1) = 1
        End If
    End Sub
	
    ''' <summary>
    ''' Uses the same six-ring schedule as the first family, driven by its own counter. Starting
    ''' both counters together keeps the left and right rings firing on the same calls.
    ''' </summary>
    Public Sub SetTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_1()
        Dim Kazu1 As Integer
        If m_Back_No = 2 Then
            ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_cnt = ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_cnt + 1
            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_cnt = 10 Then
                For Kazu1 = 0 To 29
                    PutTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_1(Kazu1)
                Next Kazu1
            End If
            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_cnt = 15 Then
                For Kazu1 = 30 To 59
                    PutTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_1(Kazu1)
                Next Kazu1
            End If
            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_cnt = 50 Then
                For Kazu1 = 60 To 89
                    PutTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_1(Kazu1)
                Next Kazu1
            End If
            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_cnt = 55 Then
                For Kazu1 = 90 To 119
                    PutTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_1(Kazu1)
                Next Kazu1
            End If
            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_cnt = 90 Then
                For Kazu1 = 120 To 149
                    PutTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_1(Kazu1)
                Next Kazu1
            End If
            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_cnt = 95 Then
                For Kazu1 = 150 To 179
                    PutTeki1_1_Toujyou_56_St2_V30_En6_Val0_0_1(Kazu1)
                Next Kazu1
            End If
            ' Resets at 300 like the other schedules, giving a repeating cycle of 300 calls while
            ' m_Back_No stays at 2.
            If ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_cnt >= 300 Then
                ch_Teki1_1_Toujyou_56_St2_V30_En6_Val0_0_1_cnt = 0
            End If
        End If
    End Sub
End Class
