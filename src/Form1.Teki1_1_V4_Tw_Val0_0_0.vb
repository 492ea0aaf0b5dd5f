' Spawns timed volleys of child objects for a parent index Kazu0, using a 40-slot table per parent
' and placing each child relative to the parent's ch_Teki1_1_Px/Py. SetTeki1_1_V4_Tw_Val0_0_0
' advances the per-parent counter ch_Teki1_1_V4_Tw_Val0_0_0_cnt on each call. On maps 1 and 4 it
' passes each tick to Put_Ptn_Teki1_1_V4_Tw_Val0_0_0; on map 2 it checks its own schedule. Both
' routes end in PutTeki1_1_V4_Tw_Val0_0_0, which initialises one slot and marks it active. All
' state lives in ch_ arrays shared across the Form1 partial class, and a slot whose active flag is
' not 0 is skipped.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Initialises slot (Kazu0, Kazu1) only while it is inactive. The start position depends on the
    ''' map and on which band of ten holds Kazu1 (0–9, 10–19, 20–29, 30–39). Every map branch then
    ''' sets the same motion state: heading PI/2, drt, acnt, bonbon and bonbon_cnt cleared, stf 1,
    ''' active 1. A Kazu0 outside a branch's listed range is still activated, but its x, y, dx and
    ''' dy keep whatever values the arrays already held.
    ''' </summary>
    Public Sub PutTeki1_1_V4_Tw_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        'マップＮｏ．1　シーン１　Ｂｏｓｓ：uBoss_Val0_0_0
        If m_Back_No = 1 Then
            ' A slot still active is left untouched, so a scheduled volley spawns nothing in that
            ' slot.
            If ch_Teki1_1_V4_Tw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
                If Kazu0 >= 22 And Kazu0 <= 25 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' This reduces to Px - 5 - 0.4*Rt1_2. The four bands sit at Px + 10 ∓ 15
                        ' and Px + 10 ∓ 35, widened by 0.4*Rt1_2. For example, Px = 100 and Rt1_2
                        ' = 0 give x = 95, 125, 75 and 145.
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 20 + 10
                        ' All four bands share y = Py + 105 + 2*Rt1_3, so a map 1 volley starts as
                        ' one horizontal row.
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 5 + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 110
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ' Band 10–19 reduces to Px + 25 + 0.4*Rt1_2, which mirrors band 0–9 about
                        ' Px + 10.
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 20 - 10
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 5 + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 110
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 25 - 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 20 - 10
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 5 + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 110
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 + 25 + 0.4 * ch_Teki1_1_Rt1_2(Kazu0) + 20 + 10
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 5 + 2 * ch_Teki1_1_Rt1_3(Kazu0) + 110
                    End If
                End If
                ' dx and dy are set only for parents that also received a position. They are 12
                ' here and 8 on map 2.
                If Kazu0 >= 22 And Kazu0 <= 25 Then
                    ch_Teki1_1_V4_Tw_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V4_Tw_Val0_0_0_dy(Kazu0, Kazu1) = 12
                End If
                If Kazu1 >= 0 And Kazu1 <= 39 Then
                    ' All four bands start with the same heading of PI/2 radians, so on this map
                    ' only their start x differs.
                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(Kazu0, Kazu1) = System.Math.PI / 2
                End If
                ch_Teki1_1_V4_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V4_Tw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ' Marking the slot active makes later calls for the same slot skip it until the
                ' flag returns to 0.
                ch_Teki1_1_V4_Tw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If

        'マップＮｏ．2　シーン１　Ｂｏｓｓ：uBoss_Val0_0_0
        If m_Back_No = 2 Then
            If ch_Teki1_1_V4_Tw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
                If Kazu0 >= 15 And Kazu0 <= 18 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' This reduces to Px - 20 - 1.3*Rt1_2 - 7.8*Rt1_3. Band 20–29 uses the
                        ' identical formula, so bands 0–9 and 20–29 start at the same point, as do
                        ' bands 10–19 and 30–39. For example, Px = 100 with both ratios 0 gives x
                        ' = 80 and 140.
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 30 - 1.3 * ch_Teki1_1_Rt1_2(Kazu0) - 7.8 * ch_Teki1_1_Rt1_3(Kazu0) + 25
                        ' y reduces to Py + 3 for every band and, unlike map 1, has no Rt1_3 term.
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 36 - 30 - 26 + 110
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 1.3 * ch_Teki1_1_Rt1_2(Kazu0) + 7.8 * ch_Teki1_1_Rt1_3(Kazu0) + 25
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 36 - 30 - 26 + 110
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 30 - 1.3 * ch_Teki1_1_Rt1_2(Kazu0) - 7.8 * ch_Teki1_1_Rt1_3(Kazu0) + 25
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 36 - 30 - 26 + 110
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 30 + 1.3 * ch_Teki1_1_Rt1_2(Kazu0) + 7.8 * ch_Teki1_1_Rt1_3(Kazu0) + 25
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 36 - 30 - 26 + 110
                    End If
                End If
                If Kazu0 >= 15 And Kazu0 <= 18 Then
                    ' Map 2 children get the smaller step of 8 on each axis.
                    ch_Teki1_1_V4_Tw_Val0_0_0_dx(Kazu0, Kazu1) = 8
                    ch_Teki1_1_V4_Tw_Val0_0_0_dy(Kazu0, Kazu1) = 8
                End If
                If Kazu1 >= 0 And Kazu1 <= 39 Then
                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(Kazu0, Kazu1) = System.Math.PI / 2
                End If
                ch_Teki1_1_V4_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V4_Tw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If

        'マップＮｏ．4　シーン１　Ｂｏｓｓ：uBoss_Val0_0_0
        If m_Back_No = 4 Then
            If ch_Teki1_1_V4_Tw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
                If Kazu0 >= 19 And Kazu0 <= 21 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' This reduces to Px - 55 - 0.9*Rt1_2. With Rt1_2 = 0, the four bands sit
                        ' at -65, -22, +22 and +65 from Px + 10. So Px = 100 gives x = 45, 88, 132
                        ' and 175, all at y = Py + 135.
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 50 - 65 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 60
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 28 + 27 + 90
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 50 - 65 - 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 60 + 43
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 28 + 27 + 90
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 50 + 65 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 60 - 43
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 28 + 27 + 90
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 50 + 65 + 0.9 * ch_Teki1_1_Rt1_2(Kazu0) + 60
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 28 + 27 + 90
                    End If
                End If
                ' The second parent group on map 4 sits at -50, -30, +30 and +50 from Px + 10,
                ' before the 0.5*Rt1_2 spread, with y = Py + 158.
                If Kazu0 >= 46 And Kazu0 <= 48 Then
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 35 - 10
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 23 + 160
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 - 40 - 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 35 + 10
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 23 + 160
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 35 - 10
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 23 + 160
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ch_Teki1_1_V4_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 25 + 40 + 0.5 * ch_Teki1_1_Rt1_2(Kazu0) + 35 + 10
                        ch_Teki1_1_V4_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 23 + 160
                    End If
                End If
                ' In VB, And binds tighter than Or, so this reads as 19–21 or 46–48, the two
                ' groups positioned above.
                If Kazu0 >= 19 And Kazu0 <= 21 Or Kazu0 >= 46 And Kazu0 <= 48 Then
                    ch_Teki1_1_V4_Tw_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V4_Tw_Val0_0_0_dy(Kazu0, Kazu1) = 12
                End If
                If Kazu1 >= 0 And Kazu1 <= 39 Then
                    ch_Teki1_1_V4_Tw_Val0_0_0_dr(Kazu0, Kazu1) = System.Math.PI / 2
                End If
                ch_Teki1_1_V4_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V4_Tw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V4_Tw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fires column ie1 when the parent's counter equals 5 + 5*ie1: column 0 at count 5, column 9
    ''' at count 50. The column's slots ie1, ie1+10, ie1+20 and ie1+30 are released together, one in
    ''' each band.
    ''' </summary>
    Public Sub Put_Ptn_Teki1_1_V4_Tw_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 10 + ie1)
            PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 30 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Advances the counter for Kazu0 by one per call and triggers volleys from it. Maps 1 and 4
    ''' share the 5-count schedule, though their positions still differ inside
    ''' PutTeki1_1_V4_Tw_Val0_0_0, while map 2 uses a 10-count one. Any other m_Back_No leaves the
    ''' counter unchanged.
    ''' </summary>
    Public Sub SetTeki1_1_V4_Tw_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No = 1 Or m_Back_No = 4 Then
            'マップＮｏ．1　シーン１　Ｂｏｓｓ：uBoss_Val0_0_0
            ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) += 1
            Dim ie1 As Integer
            ' All ten columns are tested on every call. At most one matches, because the
            ' thresholds 5, 10, …, 50 are all different.
            For ie1 = 0 To 10 - 1
                Put_Ptn_Teki1_1_V4_Tw_Val0_0_0(Kazu0, ie1)
            Next ie1
            ' Both branches reset at 300, so every parent repeats on a 300-call cycle. The counter
            ' runs from 1 to 300, and the call that reaches 300 clears it after the spawn checks,
            ' none of which match 300.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

        If m_Back_No = 2 Then
            'マップＮｏ．2　シーン１　Ｂｏｓｓ：uBoss_Val0_0_0
            ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) += 1
            ' Map 2 releases column k (slots k, k+10, k+20 and k+30) at count 10*(k+1). So a
            ' volley spans counts 10 to 100, then pauses until the counter wraps.
            If ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) = 10 Then
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 0)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 10)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 20)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 30)
            End If
            If ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) = 20 Then
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 1)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 11)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 21)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 31)
            End If
            If ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) = 30 Then
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 2)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 12)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 22)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 32)
            End If
            If ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) = 40 Then
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 3)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 13)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 23)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 33)
            End If
            If ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) = 50 Then
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 4)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 14)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 24)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 34)
            End If
            If ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) = 60 Then
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 5)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 15)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 25)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 35)
            End If
            If ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) = 70 Then
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 6)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 16)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 26)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 36)
            End If
            If ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) = 80 Then
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 7)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 17)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 27)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 37)
            End If
            If ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) = 90 Then
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 8)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 18)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 28)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 38)
            End If
            If ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) = 100 Then
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 9)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 19)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 29)
                PutTeki1_1_V4_Tw_Val0_0_0(Kazu0, 39)
            End If

            ' This is the same 300-count wrap as maps 1 and 4. Because the reset comes after the
            ' spawn checks, the next call starts again at count 1.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V4_Tw_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

End Class
