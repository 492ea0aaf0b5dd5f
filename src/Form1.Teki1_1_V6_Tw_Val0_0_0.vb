' Runs a pool of 60 projectile slots for each enemy, kept in parallel two-dimensional arrays
' indexed by enemy and slot, plus a tick counter for each enemy. InitTeki1_1_V6_Tw_Val0_0_0 must
' run first; it parks every slot, clears its active flag and zeroes the counters. Each
' SetTeki1_1_V6_Tw_Val0_0_0 call advances one enemy's counter. On counter values 5, 10 up to 50 it
' hands six slots, through Put_Ptn_Teki1_1_V6_Tw_Val0_0_0, to PutTeki1_1_V6_Tw_Val0_0_0. That
' method launches each inactive slot from an offset of the enemy's Px and Py, chosen by m_Back_No
' and the enemy index, and then marks the slot active.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
'UPGRADE_NOTE: バックの種類  2000/11/12 采用
'UPGRADE_NOTE: バックの移動距離  2000/12/04
	
	
	'敵の数
	'位置

	
	'敵の種類
	
	''' <summary>
	''' Resets all 323 x 60 slots (enemies 0 to ch_Teki1_1_MAX, slots 0 to 59) and the wave
	''' counters. The arrays must already be allocated to at least these bounds. Every shot is
	''' parked at x = m_Screen_Width + 2550 and y = Round((m_Screen_Height - 10) / 2). Math.Round rounds half to even:
	''' m_Screen_Height = 485 gives 237.5, stored as 238, and m_Screen_Height = 487 gives 238.5, also stored as 238.
	''' </summary>
	Public Sub InitTeki1_1_V6_Tw_Val0_0_0()
		
		Dim i As Integer
        Dim j As Integer
		
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To 59
                ch_Teki1_1_V6_Tw_Val0_0_0_x(i, j) = m_Screen_Width + 2550
                ch_Teki1_1_V6_Tw_Val0_0_0_y(i, j) = System.Math.Round((m_Screen_Height - 10) / 2)
                ch_Teki1_1_V6_Tw_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_bonbon_cnt(i, j) = 0
                ' Clearing active lets PutTeki1_1_V6_Tw_Val0_0_0 reuse the slot, because it skips
                ' any slot whose active flag is not 0.
                ch_Teki1_1_V6_Tw_Val0_0_0_active(i, j) = 0
                
            Next 
            ' Zeroing the counter restarts the volley schedule: the next SetTeki1_1_V6_Tw_Val0_0_0
            ' call raises it to 1, so the first volley comes on the fifth call.
            ch_Teki1_1_V6_Tw_Val0_0_0_cnt(i) = 0
        Next 
		
	End Sub
	
	''' <summary>
	''' Launches slot Kazu1 (0 to 59) of enemy Kazu0 only if its active flag is 0; an active slot is
	''' left untouched, so repeated calls do not restart a shot in flight. Each m_Back_No block from
	''' 1 to 5 chooses which enemy indices get a position and a dx/dy speed. Slots of other enemies
	''' still get dr, the reset fields and active = 1, but keep their previous x, y, dx and dy.
	''' Slots 0 to 29 spawn on the minus side of Px and slots 30 to 59 mirror them on the plus side.
	''' </summary>
	Public Sub PutTeki1_1_V6_Tw_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		
		' These blocks are separate Ifs rather than ElseIf, but m_Back_No is not changed inside
		' this method, so at most one block runs per call.
		If m_Back_No = 1 Then
			If ch_Teki1_1_V6_Tw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
				If Kazu0 = 28 Then
					
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ' With Rt1_2 and Rt1_3 both 0 the constants fold to Px - 119 here and Px +
                        ' 139 for slots 30 to 59, with y = Py + 35 for both. Each unit of Rt1_2 or
                        ' Rt1_3 pushes the two sides further apart, by 0.6 and 0.8 on each side.
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 - 95 - 0.6 * ch_Teki1_1_Rt1_2(Kazu0) - 0.8 * ch_Teki1_1_Rt1_3(Kazu0) + 90 - 34
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 58 - 75 + 190 + 10 - 22
                        
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 + 95 + 0.6 * ch_Teki1_1_Rt1_2(Kazu0) + 0.8 * ch_Teki1_1_Rt1_3(Kazu0) + 90 + 34
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 58 - 75 + 190 + 10 - 22
                        
                    End If
                    
                End If
                
                If Kazu0 = 28 Then
                    ' dx and dy are written only for enemy 28; any other enemy index keeps the dx
                    ' and dy the slot already held, which is 0 after Init.
                    ch_Teki1_1_V6_Tw_Val0_0_0_dx(Kazu0, Kazu1) = 10
                    ch_Teki1_1_V6_Tw_Val0_0_0_dy(Kazu0, Kazu1) = 10
                    
                End If
                
                ' Both halves get pi/2 radians (90 degrees) in this stage, so the split by slot
                ' range does not change the angle here.
                If Kazu1 >= 0 And Kazu1 <= 29 Then
                    ch_Teki1_1_V6_Tw_Val0_0_0_dr(Kazu0, Kazu1) = (System.Math.PI / 180) * 90
                    
                End If
                If Kazu1 >= 30 And Kazu1 <= 59 Then
                    ch_Teki1_1_V6_Tw_Val0_0_0_dr(Kazu0, Kazu1) = (System.Math.PI / 180) * 90
                    
                End If
                ch_Teki1_1_V6_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ' stf is set to 1 and drt, acnt, bonbon and bonbon_cnt are cleared on every
                ' launch, so a reused slot starts from the same state as a fresh one.
                ch_Teki1_1_V6_Tw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V6_Tw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                
                
                
                ' Setting active last marks the slot as taken; until it returns to 0, this method
                ' ignores further launch requests for it.
                ch_Teki1_1_V6_Tw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
            
        End If
		
		' Stage 2 serves enemies 15 to 18 only.
		If m_Back_No = 2 Then
			If ch_Teki1_1_V6_Tw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
                If Kazu0 >= 15 And Kazu0 <= 18 Then

                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ' Rt1_4 appears twice, giving a combined factor of 9.5. With all Rt values
                        ' 0 this folds to Px - 10 on the left and Px + 30 on the right, with y =
                        ' Py + 44.
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 5 - 20 - 1.3 * ch_Teki1_1_Rt1_2(Kazu0) - 7.8 * ch_Teki1_1_Rt1_3(Kazu0) - 0.4 * ch_Teki1_1_Rt1_4(Kazu0) - 9.1 * ch_Teki1_1_Rt1_4(Kazu0) + 15
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 36 - 30 - 26 - 29 - 40 + 220
                        
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 5 + 20 + 1.3 * ch_Teki1_1_Rt1_2(Kazu0) + 7.8 * ch_Teki1_1_Rt1_3(Kazu0) + 0.4 * ch_Teki1_1_Rt1_4(Kazu0) + 9.1 * ch_Teki1_1_Rt1_4(Kazu0) + 15
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 36 - 30 - 26 - 29 - 40 + 220
                        
                    End If
                    
                End If
                
                If Kazu0 >= 15 And Kazu0 <= 18 Then
                    ' Speed is 10 in both components, set for enemies 15 to 18 only.
                    ch_Teki1_1_V6_Tw_Val0_0_0_dx(Kazu0, Kazu1) = 10
                    ch_Teki1_1_V6_Tw_Val0_0_0_dy(Kazu0, Kazu1) = 10
                    
                End If
                
                If Kazu1 >= 0 And Kazu1 <= 29 Then
                    ch_Teki1_1_V6_Tw_Val0_0_0_dr(Kazu0, Kazu1) = (System.Math.PI / 180) * 90
                    
                End If
                If Kazu1 >= 30 And Kazu1 <= 59 Then
                    ch_Teki1_1_V6_Tw_Val0_0_0_dr(Kazu0, Kazu1) = (System.Math.PI / 180) * 90
                    
                End If
                ch_Teki1_1_V6_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V6_Tw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                
                
                
                ch_Teki1_1_V6_Tw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
            
        End If
		
		' Stage 3 serves both enemies 15 to 18 and enemy 28, and splits each side into three
		' groups of ten slots.
		If m_Back_No = 3 Then
			If ch_Teki1_1_V6_Tw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
				If Kazu0 >= 15 And Kazu0 <= 18 Then
					
                    ' Folding the constants with Rt values 0, left x is Px - 50, Px - 35 and Px -
                    ' 20 for slots 0-9, 10-19 and 20-29. Right x is Px + 40, Px + 55 and Px + 70
                    ' for slots 30-39, 40-49 and 50-59. The middle group of each side sits at y =
                    ' Py + 58 and the outer groups at Py + 46.
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 - 45 - 1.2 * ch_Teki1_1_Rt1_2(Kazu0) - 6 * ch_Teki1_1_Rt1_3(Kazu0) + 40 - 15
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 - 36 - 46 + 170 - 12
                        
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 - 45 - 1.2 * ch_Teki1_1_Rt1_2(Kazu0) - 6 * ch_Teki1_1_Rt1_3(Kazu0) + 40
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 - 36 - 46 + 170
                        
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 - 45 - 1.2 * ch_Teki1_1_Rt1_2(Kazu0) - 6 * ch_Teki1_1_Rt1_3(Kazu0) + 40 + 15
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 - 36 - 46 + 170 - 12
                        
                    End If
                    
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 + 45 + 1.2 * ch_Teki1_1_Rt1_2(Kazu0) + 6 * ch_Teki1_1_Rt1_3(Kazu0) + 40 - 15
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 - 36 - 46 + 170 - 12
                        
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 49 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 + 45 + 1.2 * ch_Teki1_1_Rt1_2(Kazu0) + 6 * ch_Teki1_1_Rt1_3(Kazu0) + 40
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 - 36 - 46 + 170
                        
                    End If
                    If Kazu1 >= 50 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 30 + 45 + 1.2 * ch_Teki1_1_Rt1_2(Kazu0) + 6 * ch_Teki1_1_Rt1_3(Kazu0) + 40 + 15
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 - 36 - 46 + 170 - 12
                        
                        
                    End If
                    
                End If
                
                If Kazu0 = 28 Then
                    
                    If Kazu1 >= 0 And Kazu1 <= 9 Then
                        ' Enemy 28 uses a vertical arrangement instead. With Rt values 0 the left
                        ' groups sit at (Px - 187, Py - 75), (Px - 225, Py - 46) and (Px - 187, Py
                        ' - 17). The right groups sit at (Px + 197, Py - 75), (Px + 235, Py - 46)
                        ' and (Px + 197, Py - 17), so the middle group on each side is 38 further
                        ' out.
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 100 - 115 - 1.2 * ch_Teki1_1_Rt1_2(Kazu0) - 5.7 * ch_Teki1_1_Rt1_3(Kazu0) - 1.5 * ch_Teki1_1_Rt1_4(Kazu0) - 10 + 38
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 58 - 32 + 9 + 45 - 29
                        
                    End If
                    If Kazu1 >= 10 And Kazu1 <= 19 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 100 - 115 - 1.2 * ch_Teki1_1_Rt1_2(Kazu0) - 5.7 * ch_Teki1_1_Rt1_3(Kazu0) - 1.5 * ch_Teki1_1_Rt1_4(Kazu0) - 10
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 58 - 32 + 9 + 45
                        
                    End If
                    If Kazu1 >= 20 And Kazu1 <= 29 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 100 - 115 - 1.2 * ch_Teki1_1_Rt1_2(Kazu0) - 5.7 * ch_Teki1_1_Rt1_3(Kazu0) - 1.5 * ch_Teki1_1_Rt1_4(Kazu0) - 10 + 38
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 58 - 32 + 9 + 45 + 29
                        
                    End If
                    
                    If Kazu1 >= 30 And Kazu1 <= 39 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 100 + 115 + 1.2 * ch_Teki1_1_Rt1_2(Kazu0) + 5.7 * ch_Teki1_1_Rt1_3(Kazu0) + 1.5 * ch_Teki1_1_Rt1_4(Kazu0) + 230 - 10 - 38
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 58 - 32 + 9 + 45 - 29
                        
                    End If
                    If Kazu1 >= 40 And Kazu1 <= 49 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 100 + 115 + 1.2 * ch_Teki1_1_Rt1_2(Kazu0) + 5.7 * ch_Teki1_1_Rt1_3(Kazu0) + 1.5 * ch_Teki1_1_Rt1_4(Kazu0) + 230 - 10
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 58 - 32 + 9 + 45
                        
                    End If
                    If Kazu1 >= 50 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 100 + 115 + 1.2 * ch_Teki1_1_Rt1_2(Kazu0) + 5.7 * ch_Teki1_1_Rt1_3(Kazu0) + 1.5 * ch_Teki1_1_Rt1_4(Kazu0) + 230 - 10 - 38
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 - 58 - 32 + 9 + 45 + 29
                        
                    End If
                    
                End If
                
                ' And binds tighter than Or in Visual Basic, so this reads as (Kazu0 from 15 to
                ' 18) Or Kazu0 = 28; both enemy groups get speed 12 in this stage.
                If Kazu0 >= 15 And Kazu0 <= 18 Or Kazu0 = 28 Then
                    ch_Teki1_1_V6_Tw_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V6_Tw_Val0_0_0_dy(Kazu0, Kazu1) = 12
                    
                End If
                
                ' Only enemy 28 gets split angles: slots 0 to 29 get pi radians (180 degrees) and
                ' slots 30 to 59 get 0, opposite values for the two sides. Enemies 15 to 18 and
                ' any other index keep pi/2.
                If m_Back_No = 3 And Kazu0 = 28 Then
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_dr(Kazu0, Kazu1) = (System.Math.PI / 180) * 180
                        
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_dr(Kazu0, Kazu1) = (System.Math.PI / 180) * 0
                        
                    End If
                Else
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_dr(Kazu0, Kazu1) = (System.Math.PI / 180) * 90
                        
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_dr(Kazu0, Kazu1) = (System.Math.PI / 180) * 90
                        
                    End If
                    
                End If
                ch_Teki1_1_V6_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V6_Tw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                
                
                
                ch_Teki1_1_V6_Tw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
            
        End If
		
		
		' Stage 4 serves enemies 15 to 18, again with speed 12.
		If m_Back_No = 4 Then
			If ch_Teki1_1_V6_Tw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
				If Kazu0 >= 15 And Kazu0 <= 18 Then
					
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ' With Rt values 0 this folds to Px - 40 on the left and Px + 60 on the
                        ' right, with y = Py + 59. Rt1_4 carries the largest weight, 7.6 per unit.
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 - 50 - 0.3 * ch_Teki1_1_Rt1_2(Kazu0) - 0.7 * ch_Teki1_1_Rt1_3(Kazu0) - 7.6 * ch_Teki1_1_Rt1_4(Kazu0) + 45
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 24 - 88 - 74 + 250
                        
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 35 + 50 + 0.3 * ch_Teki1_1_Rt1_2(Kazu0) + 0.7 * ch_Teki1_1_Rt1_3(Kazu0) + 7.6 * ch_Teki1_1_Rt1_4(Kazu0) + 45
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 24 - 88 - 74 + 250
                        
                    End If
                    
                End If
                
                If Kazu0 >= 15 And Kazu0 <= 18 Then
                    ch_Teki1_1_V6_Tw_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V6_Tw_Val0_0_0_dy(Kazu0, Kazu1) = 12
                    
                End If
                
                If Kazu1 >= 0 And Kazu1 <= 29 Then
                    ch_Teki1_1_V6_Tw_Val0_0_0_dr(Kazu0, Kazu1) = (System.Math.PI / 180) * 90
                    
                End If
                If Kazu1 >= 30 And Kazu1 <= 59 Then
                    ch_Teki1_1_V6_Tw_Val0_0_0_dr(Kazu0, Kazu1) = (System.Math.PI / 180) * 90
                    
                End If
                ch_Teki1_1_V6_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V6_Tw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                
                
                
                ch_Teki1_1_V6_Tw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
            
        End If
		
		If m_Back_No = 5 Then
			If ch_Teki1_1_V6_Tw_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
				' Stage 5 serves enemies 41 to 45 rather than 15 to 18 or 28.
				If Kazu0 >= 41 And Kazu0 <= 45 Then
					
                    If Kazu1 >= 0 And Kazu1 <= 29 Then
                        ' With Rt values 0 the left spawn is Px - 65 and the right spawn is Px +
                        ' 85, both at y = Py + 289.
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 - 75 - 4 * ch_Teki1_1_Rt1_2(Kazu0) - 8.4 * ch_Teki1_1_Rt1_3(Kazu0) + 70
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 138 + 32 + 400
                        
                    End If
                    If Kazu1 >= 30 And Kazu1 <= 59 Then
                        ch_Teki1_1_V6_Tw_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 60 + 75 + 4 * ch_Teki1_1_Rt1_2(Kazu0) + 8.4 * ch_Teki1_1_Rt1_3(Kazu0) + 70
                        ch_Teki1_1_V6_Tw_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 5 - 138 + 32 + 400
                        
                    End If
                    
                End If
                
                If Kazu0 >= 41 And Kazu0 <= 45 Then
                    ch_Teki1_1_V6_Tw_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_V6_Tw_Val0_0_0_dy(Kazu0, Kazu1) = 12
                    
                End If
                
                If Kazu1 >= 0 And Kazu1 <= 29 Then
                    ch_Teki1_1_V6_Tw_Val0_0_0_dr(Kazu0, Kazu1) = (System.Math.PI / 180) * 90
                    
                End If
                If Kazu1 >= 30 And Kazu1 <= 59 Then
                    ch_Teki1_1_V6_Tw_Val0_0_0_dr(Kazu0, Kazu1) = (System.Math.PI / 180) * 90
                    
                End If
                ch_Teki1_1_V6_Tw_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_stf(Kazu0, Kazu1) = 1
                ch_Teki1_1_V6_Tw_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V6_Tw_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                
                
                
                ch_Teki1_1_V6_Tw_Val0_0_0_active(Kazu0, Kazu1) = 1
            End If
            
        End If
		
	End Sub
	
	''' <summary>
	''' Fires volley ie1 of enemy Kazu0 when its counter equals 5 + 5 * ie1, so ie1 = 0 matches
	''' counter 5 and ie1 = 9 matches 50. The six slots handed over are ie1, 10 + ie1 and so on up
	''' to 50 + ie1, one from each group of ten. With ie1 = 3 on counter 20, slots 3, 13, 23, 33, 43
	''' and 53 launch, three on each side. ie1 must stay within 0 to 9 so that 50 + ie1 remains a
	''' slot index from 0 to 59.
	''' </summary>
	Public Sub Put_Ptn_Teki1_1_V6_Tw_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		
		If ch_Teki1_1_V6_Tw_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
			PutTeki1_1_V6_Tw_Val0_0_0(Kazu0, ie1)
			PutTeki1_1_V6_Tw_Val0_0_0(Kazu0, 10 + ie1)
			PutTeki1_1_V6_Tw_Val0_0_0(Kazu0, 20 + ie1)
			PutTeki1_1_V6_Tw_Val0_0_0(Kazu0, 30 + ie1)
			PutTeki1_1_V6_Tw_Val0_0_0(Kazu0, 40 + ie1)
			PutTeki1_1_V6_Tw_Val0_0_0(Kazu0, 50 + ie1)
		End If
		
	End Sub
	
	''' <summary>
	''' Advances enemy Kazu0's shot schedule by one tick. Only m_Back_No values 1 to 5 count; any
	''' other stage leaves the counter frozen. Over a 300-tick cycle the counter hits 5, 10 up to 50
	''' once each. That sends ten volleys of six shots, covering all 60 slots, in the first 50 ticks
	''' and none in the remaining 250.
	''' </summary>
	Public Sub SetTeki1_1_V6_Tw_Val0_0_0(ByVal Kazu0 As Integer)
		
		Dim i As Integer
		
		If m_Back_No = 1 Or m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 5 Then
			
			' Incrementing before the volley checks means counter value 0 never fires; after Init
			' or a wrap, the first volley comes on the fifth call.
			ch_Teki1_1_V6_Tw_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_V6_Tw_Val0_0_0_cnt(Kazu0) + 1
			
			' Because 5 + 5 * i differs for each i, at most one of these ten calls launches
			' anything on a given tick.
			For i = 0 To 9 Step 1
				
                Put_Ptn_Teki1_1_V6_Tw_Val0_0_0(Kazu0, i)
                
            Next 
			
			' Both branches apply the same wrap. Once the counter reaches 300 it returns to 0,
			' after this tick's volley checks, so one full cycle takes 300 calls.
			If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V6_Tw_Val0_0_0_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V6_Tw_Val0_0_0_cnt(Kazu0) = 0
                    
                End If
            Else
                If ch_Teki1_1_V6_Tw_Val0_0_0_cnt(Kazu0) >= 300 Then
                    ch_Teki1_1_V6_Tw_Val0_0_0_cnt(Kazu0) = 0
                    
                End If
            End If
			
		End If
		
	End Sub
End Class
