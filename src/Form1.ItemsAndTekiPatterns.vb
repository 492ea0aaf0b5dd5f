' Keeps a grid of pickup items, nine slots per enemy, that burst out of an enemy when its
' ch_Teki1_1_BonBon_Cnt reaches 18. The items fan out, then home on the ship, and are scored when
' the ship's box catches them. The file also holds three time-scripted enemy entry schedules.
' InitItem1_1 parks every slot and must run before MoveItem1_1, which works frame by frame. All
' routines share Form1 fields with the rest of the game, chiefly m_GameTime, m_Back_No, the screen
' size, the ship position and the score; the Put_Ptn_Teki_No routines compare m_GameTime with
' fixed ticks and call PutTeki1_1p.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	'--- Status ----
	
	
	'*******************
	'* 基本サイズの設定　
	'*******************
	
	
	'スピードUPの　ON OFF
	'アイテムの　ON OFF
	
	'---- 自機関連の変数 ----
	
	Public Const ch_Jiki1_1_Bakuhatuen1_1_0_MAX As Integer = 128
	
	'---- 敵関連変数 ----
	Public Const ch_Teki1_1_MAX As Integer = 322
	Public Const ch_Teki1_1_V8_Val0_0_0_MAX As Integer = 47
	
	
	'-------------------
	'--- 制御・その他 ---
	'-------------------
	
	Sub InitItem1_1()
		
		Dim i As Integer
		Dim j As Integer
		
		' Both bounds are inclusive: i covers 0 to ch_Teki1_1_MAX (323 enemies) and j covers 0 to
		' 8 (9 slots each), so every item array needs at least those upper bounds; MoveItem1_1
		' walks the same ranges.
		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To 8
				' -5550, 5550 is the parked position. It lies far outside the play area, so
				' MoveItem1_1's bounds test treats a parked slot as free and the ship's hit box
				' never reaches it.
				ch_Item1_1_x(i, j) = -5550
				ch_Item1_1_y(i, j) = 5550
				
				ch_Item1_1_dx(i, j) = 0
				ch_Item1_1_dy(i, j) = 0
				
				ch_Item1_1_cnt1_1(i, j) = 0
				ch_Item1_1_cn1_1(i, j) = 0
				
				ch_Item1_1_drt1_1(i, j) = 0
				ch_Item1_1_dr1_1(i, j) = 0
				
				ch_Item1_1_acnt(i, j) = 0
				ch_Item1_1_acn(i, j) = 0
				
				' Active marks a slot in flight; Active2 tracks pickup: 0 none, 1 being collected,
				' 2 collected.
				ch_Item1_1_Active(i, j) = 0
				ch_Item1_1_Active2(i, j) = 0
				
			Next 
		Next 
		
		' Resets the ship speed bonus that collecting items builds up in MoveItem1_1.
		ch_Item1_1_Jiki1_1_Speed = 0
		
	End Sub
	
	''' <summary>
	''' For each slot it runs spawn, flight, pickup animation, hit test and recycling, in that
	''' order, so a slot parked by the pickup step is freed by the bounds test in the same pass.
	''' </summary>
	Sub MoveItem1_1()
		
		Dim i As Integer
		Dim j As Integer
		
		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To 8
				
				' m_Itemu_On gates only new spawns; items already in flight keep moving and can
				' still be collected when it is off.
				If m_Itemu_On = 1 Then
					
					
					' How many slots an enemy fills depends on m_Back_No: 1 slot at 1, 7 slots (j
					' 0 to 6) at 2, all 9 at 3 to 8; for any other value nothing spawns.
					If m_Back_No = 1 Then
						If j = 0 Then
							' A slot spawns only while free and only on a frame when the enemy's
							' counter is exactly 18; if the counter stays at 18, a slot freed
							' meanwhile is refilled on the next such frame.
							If ch_Item1_1_Active(i, j) = 0 And ch_Teki1_1_BonBon_Cnt(i) = 18 Then
								' Every slot starts at the same point, offset (-1, +7) from the
								' enemy's position; only the per-slot angle set during flight
								' separates them.
								ch_Item1_1_x(i, j) = ch_Teki1_1_Px(i) + -1
								ch_Item1_1_y(i, j) = ch_Teki1_1_Py(i) + 7
								ch_Item1_1_dx(i, j) = 0
								ch_Item1_1_dy(i, j) = 0
								
								ch_Item1_1_cnt1_1(i, j) = 0
								ch_Item1_1_cn1_1(i, j) = 0
								
								ch_Item1_1_drt1_1(i, j) = 0
								' Points straight down (sine 1); the flight step overwrites it on
								' its first frame for every m_Back_No value that spawns.
								ch_Item1_1_dr1_1(i, j) = Math.PI / 2
								
								ch_Item1_1_acnt(i, j) = 0
								ch_Item1_1_acn(i, j) = 0
								
								' Clearing Active2 lets a slot that was collected (2) be collected
								' again.
								ch_Item1_1_Active2(i, j) = 0
								
								ch_Item1_1_Active(i, j) = 1
							End If
						End If
					End If
					
					If m_Back_No = 2 Then
						If j >= 0 And j <= 6 Then
							If ch_Item1_1_Active(i, j) = 0 And ch_Teki1_1_BonBon_Cnt(i) = 18 Then
								ch_Item1_1_x(i, j) = ch_Teki1_1_Px(i) + -1
								ch_Item1_1_y(i, j) = ch_Teki1_1_Py(i) + 7
								ch_Item1_1_dx(i, j) = 0
								ch_Item1_1_dy(i, j) = 0
								
								ch_Item1_1_cnt1_1(i, j) = 0
								ch_Item1_1_cn1_1(i, j) = 0
								
								ch_Item1_1_drt1_1(i, j) = 0
								ch_Item1_1_dr1_1(i, j) = Math.PI / 2
								
								ch_Item1_1_acnt(i, j) = 0
								ch_Item1_1_acn(i, j) = 0
								
								ch_Item1_1_Active2(i, j) = 0
								
								ch_Item1_1_Active(i, j) = 1
							End If
						End If
					End If
					
					
					
					If m_Back_No >= 3 And m_Back_No <= 8 Then
						If j >= 0 And j <= 8 Then
							If ch_Item1_1_Active(i, j) = 0 And ch_Teki1_1_BonBon_Cnt(i) = 18 Then
								ch_Item1_1_x(i, j) = ch_Teki1_1_Px(i) + -1
								ch_Item1_1_y(i, j) = ch_Teki1_1_Py(i) + 7
								ch_Item1_1_dx(i, j) = 0
								ch_Item1_1_dy(i, j) = 0
								
								ch_Item1_1_cnt1_1(i, j) = 0
								ch_Item1_1_cn1_1(i, j) = 0
								
								ch_Item1_1_drt1_1(i, j) = 0
								ch_Item1_1_dr1_1(i, j) = Math.PI / 2
								
								ch_Item1_1_acnt(i, j) = 0
								ch_Item1_1_acn(i, j) = 0
								
								ch_Item1_1_Active2(i, j) = 0
								
								ch_Item1_1_Active(i, j) = 1
							End If
						End If
					End If
					
					
				End If
				
				
				
				
				' drt1_1 is a per-slot phase clock running 1 to 120 and then restarting.
				If ch_Item1_1_Active(i, j) = 1 Then
					
					ch_Item1_1_drt1_1(i, j) = ch_Item1_1_drt1_1(i, j) + 1
					
					' Frames 1 to 15 are the fan phase at speed 8. The angle is recomputed every
					' frame, so it follows the ship while keeping each slot's fixed offset.
					If ch_Item1_1_drt1_1(i, j) >= 1 And ch_Item1_1_drt1_1(i, j) <= 15 Then
						ch_Item1_1_dx(i, j) = 8
						ch_Item1_1_dy(i, j) = 8
						
						
						If m_Back_No = 1 Then
							If j = 0 Then
								' Atan2 of item centre (x+16, y+8) minus ship centre (Px+25,
								' Py+30) points from the ship to the item; adding pi turns it
								' toward the ship. With j = 0 the extra term is 0, so the single
								' item flies straight at the ship.
								ch_Item1_1_dr1_1(i, j) = (20 * j * Math.PI / 180) + Math.PI + Math.Atan2((ch_Item1_1_y(i, j) + 8) - (ch_Jiki1_1_Py + 30), (ch_Item1_1_x(i, j) + 16) - (ch_Jiki1_1_Px + 25))
								
							End If
						End If
						
						If m_Back_No = 2 Then
							If j >= 0 And j <= 6 Then
								' The offset is 20 degrees times j minus 60: j = 0 gives -60, j =
								' 3 gives 0, j = 6 gives +60, a seven-way fan centred on the line
								' to the ship.
								ch_Item1_1_dr1_1(i, j) = (20 * j * Math.PI / 180) - (60 * Math.PI / 180) + Math.PI + Math.Atan2((ch_Item1_1_y(i, j) + 8) - (ch_Jiki1_1_Py + 30), (ch_Item1_1_x(i, j) + 16) - (ch_Jiki1_1_Px + 25))
							End If
						End If
						
						
						If m_Back_No >= 3 And m_Back_No <= 8 Then
							If j >= 0 And j <= 8 Then
								' Same scheme for nine slots: 20*j - 80 runs from -80 to +80
								' degrees in steps of 20, with j = 4 aimed directly at the ship.
								ch_Item1_1_dr1_1(i, j) = (20 * j * Math.PI / 180) - (80 * Math.PI / 180) + Math.PI + Math.Atan2((ch_Item1_1_y(i, j) + 8) - (ch_Jiki1_1_Py + 30), (ch_Item1_1_x(i, j) + 16) - (ch_Jiki1_1_Px + 25))
							End If
						End If
						
					End If
					
					' Frames 16 to 120: every slot homes straight on the ship, faster on higher
					' m_Back_No; at m_Back_No = 3 the speed is 11.
					If ch_Item1_1_drt1_1(i, j) >= 16 And ch_Item1_1_drt1_1(i, j) <= 120 Then
						ch_Item1_1_dx(i, j) = 8 + m_Back_No
						ch_Item1_1_dy(i, j) = 8 + m_Back_No
						ch_Item1_1_dr1_1(i, j) = Math.PI + (Math.Atan2((ch_Item1_1_y(i, j) + 8) - (ch_Jiki1_1_Py + 30), (ch_Item1_1_x(i, j) + 16) - (ch_Jiki1_1_Px + 25)))
					End If
					
					' At 121 the clock drops to 0 and the next frame's increment makes it 1, so
					' the slot re-enters the fan phase; the two phases alternate until the slot is
					' caught or leaves the area.
					If ch_Item1_1_drt1_1(i, j) >= 121 Then
						ch_Item1_1_drt1_1(i, j) = 0
						
					End If
					
					
					' dx and dy always hold the same value here, so this moves the slot that many
					' units along dr1_1.
					ch_Item1_1_x(i, j) += ch_Item1_1_dx(i, j) * Math.Cos(ch_Item1_1_dr1_1(i, j))
					ch_Item1_1_y(i, j) += ch_Item1_1_dy(i, j) * Math.Sin(ch_Item1_1_dr1_1(i, j))
					
				End If
				
				' Pickup animation, counted by cnt1_1 from the frame the ship touches the slot.
				If ch_Item1_1_Active2(i, j) = 1 Then
					' Zeroed after this frame's move; while Active stays 1 the flight step sets
					' them again on the next frame.
					ch_Item1_1_dx(i, j) = 0
					ch_Item1_1_dy(i, j) = 0
					
					' Trace from cnt1_1 = 0: frames 1 to 10 add 2 to cn1_1 (reaching 20), frames
					' 11 to 20 subtract 4 (reaching -20), and on frame 20 the block below
					' completes the pickup.
					If ch_Item1_1_cnt1_1(i, j) >= 0 And ch_Item1_1_cnt1_1(i, j) <= 20 Then
						ch_Item1_1_cnt1_1(i, j) = ch_Item1_1_cnt1_1(i, j) + 1
					End If
					
					If ch_Item1_1_cnt1_1(i, j) >= 1 And ch_Item1_1_cnt1_1(i, j) <= 10 Then
						ch_Item1_1_cn1_1(i, j) = ch_Item1_1_cn1_1(i, j) + 2
						
					End If
					
					If ch_Item1_1_cnt1_1(i, j) >= 11 And ch_Item1_1_cnt1_1(i, j) <= 20 Then
						ch_Item1_1_cn1_1(i, j) = ch_Item1_1_cn1_1(i, j) - 4
					End If
					
					If ch_Item1_1_cnt1_1(i, j) >= 20 Then
						' Holding it at 21 keeps the counter outside all the ranges above.
						ch_Item1_1_cnt1_1(i, j) = 21
						
						' Parking the slot lets the bounds test at the end of this pass free it,
						' and keeps the hit test from setting Active2 back to 1.
						ch_Item1_1_x(i, j) = -5550
						ch_Item1_1_y(i, j) = 5550
						
						ch_Item1_1_Active2(i, j) = 2
						
						' Each collected item is worth 24 points.
						m_Score = m_Score + 24
						
						' With speed-up off, every pickup resets ch_Item1_1_Jiki1_1_Speed to 0.
						If m_SpeedUp_On = 0 Then
							ch_Item1_1_Jiki1_1_Speed = 0
						End If
						
						If m_SpeedUp_On = 1 Then
							' With speed-up on, only pickups from enemies 0 to 55 between ticks
							' 1000 and 6000 raise the bonus, by 1 each, capped at 6; other pickups
							' leave it unchanged.
							If m_GameTime >= 1000 And m_GameTime <= 6000 Then
								If i >= 0 And i <= 55 Then
									ch_Item1_1_Jiki1_1_Speed = ch_Item1_1_Jiki1_1_Speed + 1
									If ch_Item1_1_Jiki1_1_Speed >= 6 Then
										ch_Item1_1_Jiki1_1_Speed = 6
									End If
								End If
							End If
						End If
						
						
						' m_Itemusuu counts completed pickups.
						m_Itemusuu = m_Itemusuu + 1
					End If
					
					
				End If
				
				
				
				' The item's reference point (x+16, y+8) must lie inside the ship's 50 by 60 box
				' starting at (Px, Py). This runs every frame, so a slot that still overlaps keeps
				' Active2 at 1.
				If ch_Item1_1_x(i, j) + 16 >= ch_Jiki1_1_Px And ch_Item1_1_x(i, j) + 16 <= ch_Jiki1_1_Px + 50 And ch_Item1_1_y(i, j) + 8 >= ch_Jiki1_1_Py And ch_Item1_1_y(i, j) + 8 <= ch_Jiki1_1_Py + 60 Then
					ch_Item1_1_Active2(i, j) = 1
				End If
				
				
				' Anything 100 units beyond the m_Screen_Width by m_Screen_Height area is parked and freed. A parked
				' slot at -5550 also matches this test every frame, so an idle slot keeps Active
				' at 0. Active2 is not touched here, so a collected slot stays at 2 until it is
				' spawned again.
				If ch_Item1_1_x(i, j) <= -100 Or ch_Item1_1_x(i, j) >= m_Screen_Width + 100 Or ch_Item1_1_y(i, j) <= -100 Or ch_Item1_1_y(i, j) >= m_Screen_Height + 100 Then
					
					
					ch_Item1_1_x(i, j) = -5550
					ch_Item1_1_y(i, j) = 5550
					ch_Item1_1_dx(i, j) = 0
					ch_Item1_1_dy(i, j) = 0
					
					' drt1_1 and dr1_1 are left as they are; the spawn step resets them before the
					' slot is reused.
					ch_Item1_1_cnt1_1(i, j) = 0
					ch_Item1_1_cn1_1(i, j) = 0
					ch_Item1_1_acnt(i, j) = 0
					
					ch_Item1_1_Active(i, j) = 0
					
				End If
				
			Next 'j
		Next 'i
		
		
	End Sub
	
	
	''' <summary>
	''' Enemy schedule that varies with m_Back_No: values 1 to 3 get extra side and follow-up waves,
	''' and any other value gets only the unconditional entries.
	''' </summary>
	Sub Put_Ptn_Teki_No_01()
		
		' Each spawn fires only when m_GameTime equals its tick exactly, so a skipped tick skips
		' that spawn, and the blocks may appear in any order. (m_Screen_Width - 30) / 2 centres a 30-wide
		' span: with m_Screen_Width = 270 it gives 120.
		If m_GameTime = 340 Then
			' Each call passes an enemy number, a start x and y, then two further values; here
			' most entries pass 0, 4 and the pairs from tick 1000 pass 0, 3. A start y of -350
			' lies above the top edge.
			PutTeki1_1p(0, (m_Screen_Width - 30) / 2, -350, 0, 4)
		End If
		
		
		If m_Back_No = 1 Or m_Back_No = 2 Then
			If m_GameTime = 380 Then
				PutTeki1_1p(1, ((m_Screen_Width - 30) / 2) - 80, -350, 0, 4)
				PutTeki1_1p(2, ((m_Screen_Width - 30) / 2) + 80, -350, 0, 4)
			End If
		End If
		
		If m_Back_No = 3 Then
			If m_GameTime = 380 Then
				' On m_Back_No 3 the pair is asymmetric: 180 left and 190 right of the centre.
				PutTeki1_1p(1, ((m_Screen_Width - 30) / 2) - 180, -350, 0, 4)
				PutTeki1_1p(2, ((m_Screen_Width - 30) / 2) + 190, -350, 0, 4)
			End If
		End If
		
		
		If m_GameTime = 480 Then
			PutTeki1_1p(3, (m_Screen_Width - 30) / 2, -350, 0, 4)
		End If
		
		If m_GameTime = 520 Then
			PutTeki1_1p(4, ((m_Screen_Width - 30) / 2) - 140, -350, 0, 4)
			PutTeki1_1p(5, ((m_Screen_Width - 30) / 2) + 140, -350, 0, 4)
		End If
		
		If m_GameTime = 560 Then
			PutTeki1_1p(6, (m_Screen_Width - 30) / 2, -350, 0, 4)
		End If
		
		
		If m_Back_No = 1 Then
			If m_GameTime = 700 Then
				' Side entries start far out: with a 270-wide screen, 120 - 540 = -420 and 120 +
				' 540 = 660, at y 200. Enemies 7 and 11 pair up here, as do 8/12, 9/13 and 10/14
				' later.
				PutTeki1_1p(7, ((m_Screen_Width - 30) / 2) - 540, 200, 0, 4)
				PutTeki1_1p(11, ((m_Screen_Width - 30) / 2) + 540, 200, 0, 4)
			End If
		End If
		
		If m_Back_No = 2 Or m_Back_No = 3 Then
			If m_GameTime = 700 Then
				' m_Back_No 2 and 3 push the same pair further out, to 720 either side.
				PutTeki1_1p(7, ((m_Screen_Width - 30) / 2) - 720, 200, 0, 4)
				PutTeki1_1p(11, ((m_Screen_Width - 30) / 2) + 720, 200, 0, 4)
			End If
		End If
		
		
		If m_Back_No = 1 Then
			If m_GameTime = 780 Then
				PutTeki1_1p(15, (m_Screen_Width - 30) / 2, -350, 0, 4)
			End If
			
			If m_GameTime = 840 Then
				PutTeki1_1p(16, ((m_Screen_Width - 30) / 2) - 160, -350, 0, 4)
				PutTeki1_1p(17, ((m_Screen_Width - 30) / 2) + 160, -350, 0, 4)
			End If
			
			If m_GameTime = 900 Then
				PutTeki1_1p(18, (m_Screen_Width - 30) / 2, -350, 0, 4)
			End If
		End If
		
		If m_Back_No = 2 Or m_Back_No = 3 Then
			' On m_Back_No 2 and 3, enemy 15 enters at tick 700, together with the side pair,
			' rather than at 780.
			If m_GameTime = 700 Then
				PutTeki1_1p(15, (m_Screen_Width - 30) / 2, -350, 0, 4)
			End If
			
			If m_GameTime = 800 Then
				PutTeki1_1p(16, ((m_Screen_Width - 30) / 2) - 300, -350, 0, 4)
				PutTeki1_1p(17, ((m_Screen_Width - 30) / 2) + 300, -350, 0, 4)
			End If
			
			If m_GameTime = 900 Then
				PutTeki1_1p(18, (m_Screen_Width - 30) / 2, -350, 0, 4)
			End If
		End If
		
		
		
		'ボス登場・next
		If m_GameTime = 1000 Then
			' From tick 1000 to 1200 a pair enters every 50 ticks, 78 either side of centre,
			' numbered 126 to 130 on the left and 146 to 150 on the right.
			PutTeki1_1p(126, ((m_Screen_Width - 30) / 2) - 78, -330, 0, 3)
			PutTeki1_1p(146, ((m_Screen_Width - 30) / 2) + 78, -330, 0, 3)
		End If
		
		If m_GameTime = 1050 Then
			PutTeki1_1p(127, ((m_Screen_Width - 30) / 2) - 78, -330, 0, 3)
			PutTeki1_1p(147, ((m_Screen_Width - 30) / 2) + 78, -330, 0, 3)
		End If
		
		If m_GameTime = 1100 Then
			PutTeki1_1p(128, ((m_Screen_Width - 30) / 2) - 78, -330, 0, 3)
			PutTeki1_1p(148, ((m_Screen_Width - 30) / 2) + 78, -330, 0, 3)
		End If
		
		If m_GameTime = 1150 Then
			PutTeki1_1p(129, ((m_Screen_Width - 30) / 2) - 78, -330, 0, 3)
			PutTeki1_1p(149, ((m_Screen_Width - 30) / 2) + 78, -330, 0, 3)
		End If
		
		If m_GameTime = 1200 Then
			PutTeki1_1p(130, ((m_Screen_Width - 30) / 2) - 78, -330, 0, 3)
			PutTeki1_1p(150, ((m_Screen_Width - 30) / 2) + 78, -330, 0, 3)
		End If
		
		
		If m_GameTime = 1300 Then
			PutTeki1_1p(19, ((m_Screen_Width - 30) / 2) - 70, -350, 0, 4)
		End If
		
		If m_GameTime = 1400 Then
			PutTeki1_1p(20, ((m_Screen_Width - 30) / 2) + 70, -350, 0, 4)
		End If
		
		If m_GameTime = 1500 Then
			PutTeki1_1p(21, (m_Screen_Width - 30) / 2, -350, 0, 4)
		End If
		
		If m_Back_No = 1 Then
			
			If m_GameTime = 1600 Then
				PutTeki1_1p(8, ((m_Screen_Width - 30) / 2) - 540, 200, 0, 4)
				PutTeki1_1p(12, ((m_Screen_Width - 30) / 2) + 540, 200, 0, 4)
			End If
		End If
		
		
		If m_Back_No = 2 Or m_Back_No = 3 Then
			
			If m_GameTime = 1600 Then
				' m_Back_No 2 and 3 use 600 either side here instead of 540.
				PutTeki1_1p(8, ((m_Screen_Width - 30) / 2) - 600, 200, 0, 4)
				PutTeki1_1p(12, ((m_Screen_Width - 30) / 2) + 600, 200, 0, 4)
			End If
		End If
		
		If m_GameTime = 1600 Then
			' Shares tick 1600 with enemies 8 and 12, so three enemies can enter on the same tick.
			PutTeki1_1p(136, (m_Screen_Width - 30) / 2, -330, 0, 3)
		End If
		
		If m_GameTime = 1700 Then
			PutTeki1_1p(137, ((m_Screen_Width - 30) / 2) - 98, -330, 0, 3)
			PutTeki1_1p(157, ((m_Screen_Width - 30) / 2) + 98, -330, 0, 3)
		End If
		
		If m_GameTime = 1800 Then
			PutTeki1_1p(138, ((m_Screen_Width - 30) / 2) - 98, -330, 0, 3)
			PutTeki1_1p(158, ((m_Screen_Width - 30) / 2) + 98, -330, 0, 3)
		End If
		
		If m_GameTime = 1900 Then
			PutTeki1_1p(139, (m_Screen_Width - 30) / 2, -330, 0, 3)
		End If
		
		
		
		If m_Back_No = 1 Then
			
			If m_GameTime = 2100 Then
				PutTeki1_1p(22, (m_Screen_Width - 30) / 2, -350, 0, 4)
			End If
			
			If m_GameTime = 2200 Then
				PutTeki1_1p(23, ((m_Screen_Width - 30) / 2) - 180, -350, 0, 4)
				PutTeki1_1p(24, ((m_Screen_Width - 30) / 2) + 180, -350, 0, 4)
			End If
			
			If m_GameTime = 2300 Then
				PutTeki1_1p(25, (m_Screen_Width - 30) / 2, -350, 0, 4)
			End If
		End If
		
		If m_Back_No = 2 Then
			
			If m_GameTime = 2100 Then
				PutTeki1_1p(22, (m_Screen_Width - 30) / 2, -350, 0, 4)
			End If
			
			' m_Back_No 2 and 3 delay this pair and enemy 25 by 20 and 40 ticks, and widen the
			' pair to 210 or 350 either side.
			If m_GameTime = 2220 Then
				PutTeki1_1p(23, ((m_Screen_Width - 30) / 2) - 210, -350, 0, 4)
				PutTeki1_1p(24, ((m_Screen_Width - 30) / 2) + 210, -350, 0, 4)
			End If
			
			If m_GameTime = 2340 Then
				PutTeki1_1p(25, (m_Screen_Width - 30) / 2, -350, 0, 4)
			End If
		End If
		
		If m_Back_No = 3 Then
			
			If m_GameTime = 2100 Then
				PutTeki1_1p(22, (m_Screen_Width - 30) / 2, -350, 0, 4)
			End If
			
			If m_GameTime = 2220 Then
				PutTeki1_1p(23, ((m_Screen_Width - 30) / 2) - 350, -350, 0, 4)
				PutTeki1_1p(24, ((m_Screen_Width - 30) / 2) + 350, -350, 0, 4)
			End If
			
			If m_GameTime = 2340 Then
				PutTeki1_1p(25, (m_Screen_Width - 30) / 2, -350, 0, 4)
			End If
		End If
		
		
		If m_GameTime = 2460 Then
			PutTeki1_1p(28, (m_Screen_Width - 30) / 2, -330, 0, 4)
		End If
		
		If m_GameTime = 2430 Then
			PutTeki1_1p(9, ((m_Screen_Width - 30) / 2) - 540, 250, 0, 4)
			PutTeki1_1p(13, ((m_Screen_Width - 30) / 2) + 540, 250, 0, 4)
		End If
		
		If m_GameTime = 2530 Then
			PutTeki1_1p(10, ((m_Screen_Width - 30) / 2) - 540, 200, 0, 4)
			PutTeki1_1p(14, ((m_Screen_Width - 30) / 2) + 540, 200, 0, 4)
		End If
		
		If m_GameTime = 2630 Then
			PutTeki1_1p(26, ((m_Screen_Width - 30) / 2) - 190, -330, 0, 4)
			PutTeki1_1p(27, ((m_Screen_Width - 30) / 2) + 190, -330, 0, 4)
		End If
		
		
		
		If m_GameTime = 3330 Then
			' Enemy 56 uses different trailing values (2, 2) and a higher start at -510; the same
			' call closes Put_Ptn_Teki_No_04 and Put_Ptn_Teki_No_05.
			PutTeki1_1p(56, ((m_Screen_Width - 30) / 2) + 40, -510, 2, 2)
			
		End If
		
		
		If m_GameTime = 3530 Then
			
		End If
		
	End Sub
	
	
	
	
	
	''' <summary>
	''' Schedule that ignores m_Back_No: enemies 15 to 25 and 41 to 48 enter one at a time, 100 to
	''' 140 ticks apart, with a twelve-entry stream between them.
	''' </summary>
	Sub Put_Ptn_Teki_No_04()
		
		If m_GameTime = 500 Then
			PutTeki1_1p(15, (m_Screen_Width - 30) / 2, -350, 0, 4)
		End If
		
		If m_GameTime = 600 Then
			PutTeki1_1p(16, ((m_Screen_Width - 30) / 2) - 100, -350, 0, 4)
		End If
		
		If m_GameTime = 700 Then
			PutTeki1_1p(17, ((m_Screen_Width - 30) / 2) + 100, -350, 0, 4)
		End If
		
		If m_GameTime = 800 Then
			PutTeki1_1p(18, (m_Screen_Width - 30) / 2, -350, 0, 4)
		End If
		
		If m_GameTime = 900 Then
			PutTeki1_1p(19, ((m_Screen_Width - 30) / 2) - 50, -350, 0, 4)
		End If
		
		If m_GameTime = 1000 Then
			PutTeki1_1p(20, ((m_Screen_Width - 30) / 2) + 50, -350, 0, 4)
		End If
		
		If m_GameTime = 1100 Then
			PutTeki1_1p(21, (m_Screen_Width - 30) / 2, -350, 0, 4)
		End If
		
		
		' Enemies 40 down to 29 enter one every 10 ticks from 1200 to 1310, all at the same point.
		If m_GameTime = 1200 Then
			' The stream entries pass 4 as the fourth value, where the single entries pass 0.
			PutTeki1_1p(40, (m_Screen_Width - 30) / 2, -350, 4, 4)
		End If
		
		If m_GameTime = 1210 Then
			PutTeki1_1p(39, (m_Screen_Width - 30) / 2, -350, 4, 4)
		End If
		
		If m_GameTime = 1220 Then
			PutTeki1_1p(38, (m_Screen_Width - 30) / 2, -350, 4, 4)
		End If
		
		If m_GameTime = 1230 Then
			PutTeki1_1p(37, (m_Screen_Width - 30) / 2, -350, 4, 4)
		End If
		
		If m_GameTime = 1240 Then
			PutTeki1_1p(36, (m_Screen_Width - 30) / 2, -350, 4, 4)
		End If
		
		If m_GameTime = 1250 Then
			PutTeki1_1p(35, (m_Screen_Width - 30) / 2, -350, 4, 4)
		End If
		
		If m_GameTime = 1260 Then
			PutTeki1_1p(34, (m_Screen_Width - 30) / 2, -350, 4, 4)
		End If
		
		If m_GameTime = 1270 Then
			PutTeki1_1p(33, (m_Screen_Width - 30) / 2, -350, 4, 4)
		End If
		
		If m_GameTime = 1280 Then
			PutTeki1_1p(32, (m_Screen_Width - 30) / 2, -350, 4, 4)
		End If
		
		If m_GameTime = 1290 Then
			PutTeki1_1p(31, (m_Screen_Width - 30) / 2, -350, 4, 4)
		End If
		
		If m_GameTime = 1300 Then
			PutTeki1_1p(30, (m_Screen_Width - 30) / 2, -350, 4, 4)
		End If
		
		If m_GameTime = 1310 Then
			PutTeki1_1p(29, (m_Screen_Width - 30) / 2, -350, 4, 4)
		End If
		
		If m_GameTime = 1650 Then
			PutTeki1_1p(22, (m_Screen_Width - 30) / 2, -350, 0, 4)
		End If
		
		If m_GameTime = 1750 Then
			PutTeki1_1p(23, ((m_Screen_Width - 30) / 2) + 50, -350, 0, 4)
		End If
		
		If m_GameTime = 1850 Then
			PutTeki1_1p(24, ((m_Screen_Width - 30) / 2) - 50, -350, 0, 4)
		End If
		
		If m_GameTime = 1950 Then
			PutTeki1_1p(25, (m_Screen_Width - 30) / 2, -350, 0, 4)
		End If
		
		
		If m_GameTime = 2100 Then
			PutTeki1_1p(41, (m_Screen_Width - 30) / 2, -360, 0, 4)
		End If
		
		If m_GameTime = 2200 Then
			PutTeki1_1p(42, ((m_Screen_Width - 30) / 2) - 50, -360, 0, 4)
		End If
		
		If m_GameTime = 2300 Then
			PutTeki1_1p(43, (m_Screen_Width - 30) / 2, -360, 0, 4)
		End If
		
		If m_GameTime = 2400 Then
			PutTeki1_1p(44, ((m_Screen_Width - 30) / 2) + 50, -360, 0, 4)
		End If
		
		If m_GameTime = 2500 Then
			PutTeki1_1p(45, (m_Screen_Width - 30) / 2, -360, 0, 4)
		End If
		
		If m_GameTime = 2620 Then
			' Enemies 46 to 48 start higher, at y -450.
			PutTeki1_1p(46, (m_Screen_Width - 30) / 2, -450, 0, 4)
		End If
		
		
		If m_GameTime = 2760 Then
			PutTeki1_1p(47, ((m_Screen_Width - 30) / 2) + 50, -450, 0, 4)
		End If
		If m_GameTime = 2900 Then
			PutTeki1_1p(48, (m_Screen_Width - 30) / 2, -450, 0, 4)
		End If
		
		
		If m_GameTime = 3330 Then
			PutTeki1_1p(56, ((m_Screen_Width - 30) / 2) + 40, -510, 2, 2)
			
		End If
		
	End Sub
	
	
	''' <summary>
	''' Uses the same enemy numbers and start points as Put_Ptn_Teki_No_04 but without the
	''' twelve-entry stream. Enemies 22 to 25 and 41 to 45 come 150 ticks apart instead of 100,
	''' while enemies 46 to 48 and 56 keep the same ticks.
	''' </summary>
	Sub Put_Ptn_Teki_No_05()
		
		If m_GameTime = 500 Then
			PutTeki1_1p(15, (m_Screen_Width - 30) / 2, -350, 0, 4)
		End If
		
		If m_GameTime = 600 Then
			PutTeki1_1p(16, ((m_Screen_Width - 30) / 2) - 100, -350, 0, 4)
		End If
		
		If m_GameTime = 700 Then
			PutTeki1_1p(17, ((m_Screen_Width - 30) / 2) + 100, -350, 0, 4)
		End If
		
		If m_GameTime = 800 Then
			PutTeki1_1p(18, (m_Screen_Width - 30) / 2, -350, 0, 4)
		End If
		
		If m_GameTime = 900 Then
			PutTeki1_1p(19, ((m_Screen_Width - 30) / 2) - 50, -350, 0, 4)
		End If
		
		If m_GameTime = 1000 Then
			PutTeki1_1p(20, ((m_Screen_Width - 30) / 2) + 50, -350, 0, 4)
		End If
		
		If m_GameTime = 1100 Then
			PutTeki1_1p(21, (m_Screen_Width - 30) / 2, -350, 0, 4)
		End If
		
		
		If m_GameTime = 1300 Then
			PutTeki1_1p(22, (m_Screen_Width - 30) / 2, -350, 0, 4)
		End If
		
		If m_GameTime = 1450 Then
			PutTeki1_1p(23, ((m_Screen_Width - 30) / 2) + 50, -350, 0, 4)
		End If
		
		If m_GameTime = 1600 Then
			PutTeki1_1p(24, ((m_Screen_Width - 30) / 2) - 50, -350, 0, 4)
		End If
		
		If m_GameTime = 1750 Then
			PutTeki1_1p(25, (m_Screen_Width - 30) / 2, -350, 0, 4)
		End If
		
		
		If m_GameTime = 1950 Then
			PutTeki1_1p(41, (m_Screen_Width - 30) / 2, -360, 0, 4)
		End If
		
		If m_GameTime = 2100 Then
			PutTeki1_1p(42, ((m_Screen_Width - 30) / 2) - 50, -360, 0, 4)
		End If
		
		If m_GameTime = 2250 Then
			PutTeki1_1p(43, (m_Screen_Width - 30) / 2, -360, 0, 4)
		End If
		
		If m_GameTime = 2400 Then
			PutTeki1_1p(44, ((m_Screen_Width - 30) / 2) + 50, -360, 0, 4)
		End If
		
		If m_GameTime = 2550 Then
			PutTeki1_1p(45, (m_Screen_Width - 30) / 2, -360, 0, 4)
		End If
		
		If m_GameTime = 2620 Then
			' Only 70 ticks after enemy 45 here, since enemy 46 keeps the tick it has in
			' Put_Ptn_Teki_No_04.
			PutTeki1_1p(46, (m_Screen_Width - 30) / 2, -450, 0, 4)
		End If
		
		
		If m_GameTime = 2760 Then
			PutTeki1_1p(47, ((m_Screen_Width - 30) / 2) + 50, -450, 0, 4)
		End If
		If m_GameTime = 2900 Then
			PutTeki1_1p(48, (m_Screen_Width - 30) / 2, -450, 0, 4)
		End If
		
		
		
		If m_GameTime = 3330 Then
			PutTeki1_1p(56, ((m_Screen_Width - 30) / 2) + 40, -510, 2, 2)
			
		End If
		
	End Sub
	
End Class
