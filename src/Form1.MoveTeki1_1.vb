' Advances one enemy slot, chosen by ti1_1, by a single step. It reads and writes that slot's
' entries in the shared ch_Teki1_1_* arrays, and also uses form-wide values: m_Back_No, the screen
' size and the ship position ch_Jiki1_1_Px/Py. For an active slot it first steps two looping
' animation counters, then picks a motion pattern from the slot's index range and, for slots
' 0–125, from m_Back_No and whether it is odd or even. Most patterns keep a per-slot frame counter
' (Mrt1_1) that drives a heading value in degrees (Mr1_1), which cosine and sine turn into an x,y
' step. After moving, a slot that has left a wide box around the screen is retired, and then its
' position is tested against a box around the ship. Every timing below is counted in calls to this
' method, so each pattern depends on the counters and speeds that other code leaves in the arrays.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' ti1_1 indexes every array access below, and the range tests alone decide which blocks run.
	''' The pattern blocks are separate If statements, not an Else chain, so an index that falls in
	''' two ranges is moved by both in one call. An index outside all ranges only reaches the
	''' retirement test and the hit test at the end.
	''' </summary>
	Public Sub MoveTeki1_1(ByVal ti1_1 As Integer)
		'敵１を動かす　単体 kokokara
		
		''------------------
		'   １−１　弾の出し入れを行う　ショット
		If ch_Teki1_1_Active(ti1_1) = 1 Then
			' BkfCt steps only while it is 0–20, so a negative value never moves and freezes this
			' animation. From 0 the cycle is 20 calls long: BkfCnt rises by 1 on counts 1–10 and
			' falls by 1 on counts 11–20, which returns it to its starting value.
			If ch_Teki1_1_BkfCt1_1(ti1_1) >= 0 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 20 Then ch_Teki1_1_BkfCt1_1(ti1_1) = ch_Teki1_1_BkfCt1_1(ti1_1) + 1
			If ch_Teki1_1_BkfCt1_1(ti1_1) >= 1 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 10 Then ch_Teki1_1_BkfCnt1_1(ti1_1) = ch_Teki1_1_BkfCnt1_1(ti1_1) + 1
			If ch_Teki1_1_BkfCt1_1(ti1_1) >= 11 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 20 Then ch_Teki1_1_BkfCnt1_1(ti1_1) = ch_Teki1_1_BkfCnt1_1(ti1_1) - 1
			' On count 20 the decrement above has already run, so the reset comes after the last
			' step down. Any value above 20 is also forced back to 0 here.
			If ch_Teki1_1_BkfCt1_1(ti1_1) >= 20 Then ch_Teki1_1_BkfCt1_1(ti1_1) = 0
			
			'   １−２　標準動作メソッド１　　対象キャラにより異なる
			
			'   ■■■■■■■■■■■
			'   ■１−１ 上下に揺れる標準方式
			'   ■■■■■■■■■■■
			If D2_1D = 1 Then
				' D2_1D is one form-wide switch, so it turns this wobble on or off for every slot
				' at once. Sxyt counts 1–40 and then resets, giving a 40-call cycle.
				If ch_Teki1_1_Sxyt1_1(ti1_1) >= 0 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 40 Then ch_Teki1_1_Sxyt1_1(ti1_1) = ch_Teki1_1_Sxyt1_1(ti1_1) + 1
				
				' The two offset pairs move in opposite directions by 2 per call. From 0, Sx1_1
				' reaches +20 at count 10, 0 at count 20, −20 at count 30 and 0 again at count 40,
				' while Sx1_2 traces the mirror image, +20 ↔ −20.
				If ch_Teki1_1_Sxyt1_1(ti1_1) >= 1 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 10 Then
					ch_Teki1_1_Sx1_1(ti1_1) = ch_Teki1_1_Sx1_1(ti1_1) + 2
					ch_Teki1_1_Sy1_1(ti1_1) = ch_Teki1_1_Sy1_1(ti1_1) + 2
					ch_Teki1_1_Sx1_2(ti1_1) = ch_Teki1_1_Sx1_2(ti1_1) - 2
					ch_Teki1_1_Sy1_2(ti1_1) = ch_Teki1_1_Sy1_2(ti1_1) - 2
				End If
				If ch_Teki1_1_Sxyt1_1(ti1_1) >= 11 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 20 Then
					ch_Teki1_1_Sx1_1(ti1_1) = ch_Teki1_1_Sx1_1(ti1_1) - 2
					ch_Teki1_1_Sy1_1(ti1_1) = ch_Teki1_1_Sy1_1(ti1_1) - 2
					ch_Teki1_1_Sx1_2(ti1_1) = ch_Teki1_1_Sx1_2(ti1_1) + 2
					ch_Teki1_1_Sy1_2(ti1_1) = ch_Teki1_1_Sy1_2(ti1_1) + 2
				End If
				If ch_Teki1_1_Sxyt1_1(ti1_1) >= 21 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 30 Then
					ch_Teki1_1_Sx1_1(ti1_1) = ch_Teki1_1_Sx1_1(ti1_1) - 2
					ch_Teki1_1_Sy1_1(ti1_1) = ch_Teki1_1_Sy1_1(ti1_1) - 2
					ch_Teki1_1_Sx1_2(ti1_1) = ch_Teki1_1_Sx1_2(ti1_1) + 2
					ch_Teki1_1_Sy1_2(ti1_1) = ch_Teki1_1_Sy1_2(ti1_1) + 2
				End If
				If ch_Teki1_1_Sxyt1_1(ti1_1) >= 31 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 40 Then
					ch_Teki1_1_Sx1_1(ti1_1) = ch_Teki1_1_Sx1_1(ti1_1) + 2
					ch_Teki1_1_Sy1_1(ti1_1) = ch_Teki1_1_Sy1_1(ti1_1) + 2
					ch_Teki1_1_Sx1_2(ti1_1) = ch_Teki1_1_Sx1_2(ti1_1) - 2
					ch_Teki1_1_Sy1_2(ti1_1) = ch_Teki1_1_Sy1_2(ti1_1) - 2
				End If
				' The reset runs after the count-40 step has already been applied, so both pairs
				' return to their starting offsets before the cycle repeats.
				If ch_Teki1_1_Sxyt1_1(ti1_1) >= 40 Then ch_Teki1_1_Sxyt1_1(ti1_1) = 0
			End If
			
		End If
		
		'１−２　標準動作メソッド1−１　に見える動作をする　移動だけ
		'移動だけ
		'１−２　標準動作メソッド１　移動させる　見映えだけ　座標だけ
		
		'**************************************************
		'   ■■■■■■■■■■■■	前後に移動する標準方式
		'   ■■■■■■■■■■■■
		If ti1_1 >= 126 And ti1_1 <= 165 Then
			' Stages 100 to 700 lock x to the ship instead of steering: x = (m_Screen_Width − 30)/2 ∓ 150 +
			' 250 − ship x. Every pixel the ship moves right moves this enemy one pixel left.
			' Slots 146–165 sit 300 pixels right of 126–145 for the same ship position, and y
			' still advances by Dy.
			If m_Back_No >= 100 And m_Back_No <= 700 Then
				' CInt rounds a .5 result to the nearest even integer, which can happen because
				' (m_Screen_Width − 30)/2 is a floating division.
				If ti1_1 >= 126 And ti1_1 <= 145 Then ch_Teki1_1_Px(ti1_1) = CInt((m_Screen_Width - 30) / 2 - 150 - ch_Jiki1_1_Px + 250)
				If ti1_1 >= 146 And ti1_1 <= 165 Then ch_Teki1_1_Px(ti1_1) = CInt((m_Screen_Width - 30) / 2 + 150 - ch_Jiki1_1_Px + 250)
				' In this mode only x is pinned to the ship; y keeps advancing by Dy each call as
				' usual.
				ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
			Else
				If ti1_1 >= 126 And ti1_1 <= 145 Then
					' The counter steps while it is 0–121. Counts 1–120 change Mr, and the call
					' that reaches 121 changes nothing and resets to 0, so the cycle is 121 calls
					' long. From 0, Mr goes +3 per call to 90, back to 0, down to −90 and back to
					' 0.
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
					' Dy sets the speed of both axes here: x moves by Dy/2 times the cosine and y
					' by 1.54·Dy times the sine of (90° + Mr). For Dy = 4, Mr = 0 gives an x step
					' of 0 and a y step of 6.16; Mr = 90 gives an x step of −2 and a y step of 0.
					' Under Option Strict Off the Double results are assigned to the arrays by
					' implicit conversion.
					ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
					ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
				End If
				If ti1_1 >= 146 And ti1_1 <= 165 Then
					' Same counter and motion as slots 126–145, but with the Mr steps reversed. Mr
					' swings to −90 first, so with Dy = 4 the first extreme step is x +2 rather
					' than −2, and the pair sway as mirror images.
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
					If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
					ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
					ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
				End If
				
			End If
		End If
		
		'**************************************************
		'   ■■■■■■■■■■■■	前後に移動する標準方式
		'   ■■■■■■■■■■■■
		If ti1_1 >= 170 And ti1_1 <= 178 Or ti1_1 >= 179 And ti1_1 <= 187 Or ti1_1 >= 188 And ti1_1 <= 196 Or ti1_1 >= 197 And ti1_1 <= 205 Or ti1_1 >= 206 And ti1_1 <= 214 Or ti1_1 >= 215 And ti1_1 <= 223 Or ti1_1 >= 224 And ti1_1 <= 232 Or ti1_1 >= 233 And ti1_1 <= 241 Or ti1_1 >= 242 And ti1_1 <= 250 Or ti1_1 >= 251 And ti1_1 <= 259 Then
			' Straight-line motion: the per-slot Dx and Dy are added unchanged, so the speed and
			' direction are entirely those set by other code.
			ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
			ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
		End If
		
		'**************************************************
		'   ■■■■■■■■■■■■	前後に移動する標準方式
		'   ■■■■■■■■■■■■
		If ti1_1 >= 260 And ti1_1 <= 268 Or ti1_1 >= 269 And ti1_1 <= 277 Or ti1_1 >= 278 And ti1_1 <= 286 Or ti1_1 >= 287 And ti1_1 <= 295 Or ti1_1 >= 296 And ti1_1 <= 304 Then
			' Straight-line step like the block above, for slots 260–304.
			ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
			ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
		End If
		
		'**************************************************
		'   ■■■■■■■■■■■■	前後に移動する標準方式
		'   ■■■■■■■■■■■■
		If ti1_1 >= 305 And ti1_1 <= 310 Or ti1_1 >= 311 And ti1_1 <= 316 Or ti1_1 >= 317 And ti1_1 <= ch_Teki1_1_MAX Then
			ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
			ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
		End If
		
		'**************************************************
		'   ■■■■■■■■■■■■	前後に移動する標準方式　小さい版
		'   ■■■■■■■■■■■■
		If ti1_1 >= 323 And ti1_1 <= 328 Or ti1_1 >= 335 And ti1_1 <= 340 Or ti1_1 >= 341 And ti1_1 <= 346 Or ti1_1 >= 347 And ti1_1 <= 352 Or ti1_1 >= 353 And ti1_1 <= 358 Then
			' This counter steps while it is 0–241 and resets on reaching 241, a 241-call cycle.
			' Mr only changes on counts 1–120: by 1 per call up to +30, back to 0, down to −30 and
			' back to 0. It then holds until the reset.
			If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 241 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
			If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
			If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
			If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
			If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
			' The reset runs after the increment, so the call that reaches 241 changes Mr no
			' further and the next call starts again at count 1.
			If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
			' The movement in this block uses only Dx and Dy; the Mr swing computed above is left
			' in the array and does not affect the step here.
			ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
			ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
		End If
		
		'   ■■■■■■■■■■■■	前後に移動する標準方式　小さい版　初期いったん止まる版
		If ti1_1 >= 329 And ti1_1 <= 334 Then
			'初期いったん止まる
			If ch_Teki1_1_Py(ti1_1) >= 80 And ch_Teki1_1_Py(ti1_1) <= m_Screen_Height + 200 Then
				' The swing advances only while y is between 80 and m_Screen_Height + 200; outside that band
				' Mr and its count stay as they are, but the enemy still moves by Dx, Dy. 41-frame
				' cycle: Mr +10 over frames 1–10, held for 11–20, −10 over 21–30, held for 31–40.
				If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 41 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
				If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
				If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
				If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
			End If
			' The enemy moves by Dx and Dy on every call, inside or outside the y band that gates
			' the Mr swing.
			ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
			ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
		End If
		
		'**************************************************
		'   ■■■■■■■■■■■■	移動だけ　そのまま　移動量を変化させるとき
		'   ■■■■■■■■■■■■
		If ti1_1 >= 359 And ti1_1 <= 361 Or ti1_1 >= 362 And ti1_1 <= 364 Or ti1_1 >= 365 And ti1_1 <= 367 Or ti1_1 >= 368 And ti1_1 <= 370 Or ti1_1 >= 371 And ti1_1 <= 373 Then
			' Plain straight step. Any change of speed for these slots must come from code that
			' rewrites their Dx and Dy.
			ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
			ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
		End If
		
		'**************************************************
		'   ■■■■■■■■■■■■	移動だけ　そのまま　移動量を変化させるとき
		'   ■■■■■■■■■■■■
		If ti1_1 >= 374 And ti1_1 <= 376 Or ti1_1 >= 377 And ti1_1 <= 379 Or ti1_1 >= 380 And ti1_1 <= 382 Or ti1_1 >= 383 And ti1_1 <= 385 Or ti1_1 >= 386 And ti1_1 <= 388 Or ti1_1 >= 389 And ti1_1 <= 391 Or ti1_1 >= 392 And ti1_1 <= 394 Then
			' Straight step for slots 374–394, the same as the block above.
			ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
			ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
		End If
		
		'**************************************************
		'   ■■■■■■■■■■■■	移動だけ　そのまま　移動量を変化させるとき
		'   ■■■■■■■■■■■■
		If ti1_1 >= 395 And ti1_1 <= 400 Or ti1_1 >= 401 And ti1_1 <= 406 Or ti1_1 >= 407 And ti1_1 <= 412 Or ti1_1 >= 413 And ti1_1 <= 418 Or ti1_1 >= 419 And ti1_1 <= 424 Or ti1_1 >= 425 And ti1_1 <= 462 Then
			' Straight step for slots 395–462. The last sub-range, 425–462, is wider than the
			' six-slot groups before it.
			ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
			ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
		End If
		
		'**************************************************
		'   １−２　標準動作メソッド２　
		'          ある軌道に乗り続ける　自機狙い
		If ti1_1 >= 1660 And ti1_1 <= 1800 Then
			If m_Back_No >= 1 And m_Back_No <= 7 Then
				If ti1_1 >= 166 And ti1_1 <= 170 Then ch_Teki1_1_Px(ti1_1) = CInt((m_Screen_Width - 30) / 2 - ch_Jiki1_1_Px + 250)
				If ti1_1 >= 171 And ti1_1 <= 175 Then ch_Teki1_1_Px(ti1_1) = CInt((m_Screen_Width - 30) / 2 - 30 - ch_Jiki1_1_Px + 250)
				If ti1_1 >= 176 And ti1_1 <= 180 Then ch_Teki1_1_Px(ti1_1) = CInt((m_Screen_Width - 30) / 2 + 30 - ch_Jiki1_1_Px + 250)
				ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
			End If
		End If
		
		'**************************************************
		'   ■■■■■■■■■■■■		ステージ用　１−２　標準動作メソッド２　
		'          ある軌道に乗り続ける
		'   ■■■■■■■■■■■■
		If ti1_1 >= 0 And ti1_1 <= 125 Then
			' Slots 0–125 move only when m_Back_No is 1 or more. For any lower value they skip
			' every block up to the retirement test.
			If m_Back_No >= 1 Then
				' The odd-stage and even-stage branches below are mirror images: the even branch
				' adds 180° to the angle and reverses each Mr step. Stage numbers outside 1–9
				' match neither branch, and these slots then stay where they are.
				If ti1_1 >= 0 And ti1_1 <= 6 Or ti1_1 >= 15 And ti1_1 <= 28 Or ti1_1 >= 41 And ti1_1 <= 45 Or ti1_1 >= 46 And ti1_1 <= 48 Or ti1_1 >= 52 And ti1_1 <= 55 Then
					If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
						' The counter steps only while it is 0–120, and the reset further down
						' needs 241. Once it reaches 121 it stays there, and the 121–240 test then
						' adds 3 to Mr on each later call. From 0, Mr climbs to 180 over counts
						' 1–60, falls back to 0 over 61–120, and then turns a full 360° every 120
						' calls.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						' Dy again drives both axes: x moves by Dy/2·cos(Mr) and y by
						' 1.54·Dy·sin(Mr). With Dy = 4, Mr = 0 steps x by +2 with no y step, and
						' Mr = 90 steps y by 6.16 with no x step.
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
					End If
					' The mirrored path: the angle is 180° + Mr and Mr first falls, so with Dy = 4
					' and Mr = 0 the first steps go x −2 instead of +2.
					If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
					End If
				End If
				'**************************************************
				'   １−２　標準動作メソッド
				'   ■■■■■■■■■■■■	常に移動する標準方式
				'   ■■■■■■■■■■■■
				If ti1_1 = 29 Or ti1_1 >= 30 And ti1_1 <= 40 Then
					If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
						' This counter runs 0–241 and resets, a 241-call cycle. From 0, Mr climbs
						' +3 to 180 over counts 1–60, falls to 0 over 61–120, and climbs 360 more
						' over 121–240. It ends at 360, which gives the same cosine and sine as 0,
						' so each cycle repeats the same path.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 241 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						' Unlike the slots above, x uses Dx and y uses Dy, with no 1/2 or 1.54
						' scaling. For example, Dx = 5 and Mr = 60 give an x step of 2.5.
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
					End If
					' The even branch here also accepts stage 10, which the even branch for slots
					' 0–28 and 41–55 does not.
					If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Or m_Back_No = 10 Then
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 241 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * Math.Cos(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
					End If
				End If
				
				'**************************************************
				'   １−２　標準動作メソッド
				'   ■■■■■■■■■■■■	いったん止まる移動
				'   ■■■■■■■■■■■■
				If ti1_1 >= 96 And ti1_1 <= 100 Then
					If m_Back_No >= 1 Then
						' The counter steps only while it is 0–120 and sticks at 121, so Mr
						' changes over the first 120 counts and then holds. From 0, Mr falls by 2
						' per call to −120, by 4 to −240 and by 1 to −270.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
							ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 4
							ch_Teki1_1_Dy(ti1_1) = ch_Teki1_1_Dy(ti1_1) - 1
						End If
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
							ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
							ch_Teki1_1_Dy(ti1_1) = ch_Teki1_1_Dy(ti1_1) - 1
						End If
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						' Dx and Dy are rebuilt from Mr on every call and written back to the
						' arrays, so other code reading them sees the current heading. Mr = 0
						' gives Dx 9, Dy 0 (moving right); −90 gives Dy −4; −180 gives Dx −9; and
						' the final −270 gives Dx 0, Dy 4, a steady vertical drift.
						ch_Teki1_1_Dx(ti1_1) = 9 * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
					End If
				End If
				
				'**************************************************
				'   １−２　標準動作メソッド
				'   ■■■■■■■■■■■■	いったんとまる移動
				'   ■■■■■■■■■■■■
				If ti1_1 >= 101 And ti1_1 <= 105 Then
					If m_Back_No >= 1 Then
						' Mirror of slots 96–100: Mr rises by 2 to +120, by 4 to +240 and by 1 to
						' +270, then holds once the counter sticks at 121.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
							ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 4
							ch_Teki1_1_Dy(ti1_1) = ch_Teki1_1_Dy(ti1_1) - 1
						End If
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
							ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
							ch_Teki1_1_Dy(ti1_1) = ch_Teki1_1_Dy(ti1_1) - 1
						End If
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						' The heading is 180° + Mr at 6 pixels in x. Mr = 0 gives Dx −6, Dy 0
						' (moving left), and the final 270 gives 450°, the same as 90°: Dx 0, Dy
						' 4.
						ch_Teki1_1_Dx(ti1_1) = 6 * Math.Cos(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
					End If
				End If
				
				'**************************************************
				'   １−２　標準動作メソッド
				'   ■■■■■■■■■■■■	射撃する移動
				'   ■■■■■■■■■■■■
				If ti1_1 >= 7 And ti1_1 <= 10 Or ti1_1 >= 116 And ti1_1 <= 120 Or ti1_1 >= 106 And ti1_1 <= 110 Then
					If m_Back_No >= 1 Then
						' The counter sticks at 121, and the 121–180 test then keeps matching, so
						' Mr gains 1 on every call without limit: +120 after 120 calls, and one
						' more each call after that.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						' The base angle is about −1.047 radians (−60°). For stage 1, Mr = 0 gives
						' Dx 1.5 and Dy about −3.46; Mr = 60 gives Dx 3, Dy 0; and Mr = 120 gives
						' Dx 1.5, Dy about +3.46.
						If m_Back_No = 1 Then
							ch_Teki1_1_Dx(ti1_1) = 3 * Math.Cos(-1.0471975511965976 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
							ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(-1.0471975511965976 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						End If
						' On stages 2 and 3 the x scale depends on the slot: 6 for slot 7, 4 for
						' slot 8 and 3 for slots 9 and 10, with y fixed at 4. Slots 106–110 and
						' 116–120 get no new Dx or Dy on these stages.
						If m_Back_No = 2 Or m_Back_No = 3 Then
							If ti1_1 = 7 Then
								ch_Teki1_1_Dx(ti1_1) = 6 * Math.Cos(-1.0471975511965976 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
								ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(-1.0471975511965976 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
							End If
							If ti1_1 = 8 Then
								ch_Teki1_1_Dx(ti1_1) = 4 * Math.Cos(-1.0471975511965976 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
								ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(-1.0471975511965976 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
							End If
							If ti1_1 = 9 Or ti1_1 = 10 Then
								ch_Teki1_1_Dx(ti1_1) = 3 * Math.Cos(-1.0471975511965976 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
								ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(-1.0471975511965976 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
							End If
						End If
						' The step is applied whether or not Dx and Dy were just rebuilt. On
						' stages other than 1–3, or for slots 106–120 on stages 2–3, these slots
						' move with whatever Dx and Dy they already hold.
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
					End If
				End If
				
				'**************************************************
				'   １−２　標準動作メソッド
				'   ■■■■■■■■■■■■	射撃する移動
				'   ■■■■■■■■■■■■
				If ti1_1 >= 11 And ti1_1 <= 14 Or ti1_1 >= 121 And ti1_1 <= 125 Or ti1_1 >= 111 And ti1_1 <= 115 Then
					If m_Back_No >= 1 Then
						' Mirror of the block above: the counter again sticks at 121, and Mr loses
						' 1 on every call with no limit.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						If m_Back_No = 1 Then
							' The base angle is about 4.189 radians (240°). For stage 1, Mr = 0
							' gives Dx −1.5 and Dy about −3.46, and Mr = −60 gives 180°: Dx −3, Dy
							' 0.
							ch_Teki1_1_Dx(ti1_1) = 3 * Math.Cos(4.1887902047863905 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
							ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(4.1887902047863905 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						End If
						' Stages 2 and 3 again scale x by slot: 6 for slot 11, 4 for slot 12 and 3
						' for slots 13 and 14. Slots 111–125 keep their previous Dx and Dy on
						' these stages.
						If m_Back_No = 2 Or m_Back_No = 3 Then
							If ti1_1 = 11 Then
								ch_Teki1_1_Dx(ti1_1) = 6 * Math.Cos(4.1887902047863905 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
								ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(4.1887902047863905 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
							End If
							If ti1_1 = 12 Then
								ch_Teki1_1_Dx(ti1_1) = 4 * Math.Cos(4.1887902047863905 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
								ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(4.1887902047863905 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
							End If
							If ti1_1 = 13 Or ti1_1 = 14 Then
								ch_Teki1_1_Dx(ti1_1) = 3 * Math.Cos(4.1887902047863905 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
								ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(4.1887902047863905 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
							End If
						End If
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
					End If
				End If
				
				'**************************************************
				'   １−２　標準動作メソッド
				'   ■■■■■■■■■■■■	常に移動する標準方式
				'   ■■■■■■■■■■■■
				If ti1_1 = 50 Then
					If m_Back_No >= 1 Then
						' The counter sticks at 121, so Mr changes only over the first 120 calls.
						' From 0, it gains 2 per call to 80, then 1 per call to 160, where it
						' stays.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
							ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
							ch_Teki1_1_Dy(ti1_1) = ch_Teki1_1_Dy(ti1_1) + 1
						End If
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
							ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 1
							ch_Teki1_1_Dy(ti1_1) = ch_Teki1_1_Dy(ti1_1) + 1
						End If
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						' At 8 pixels in x, Mr = 0 moves right (Dx 8, Dy 0). The final 160 gives
						' Dx about −7.5 and Dy about 1.37, so the enemy curves round and heads
						' left and slightly down.
						ch_Teki1_1_Dx(ti1_1) = 8 * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
					End If
				End If
				
				'**************************************************
				'   １−２　標準動作メソッド
				'   ■■■■■■■■■■■■	常に移動する標準方式
				'   ■■■■■■■■■■■■
				If ti1_1 = 51 Then
					If m_Back_No >= 1 Then
						' Mirror of slot 50: Mr falls to −160 and the angle is 180° + Mr. The
						' start heads left with Dx −8, and the end gives 20°: Dx about 7.5, Dy
						' about 1.37.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
							ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
							ch_Teki1_1_Dy(ti1_1) = ch_Teki1_1_Dy(ti1_1) + 1
						End If
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
							ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 1
							ch_Teki1_1_Dy(ti1_1) = ch_Teki1_1_Dy(ti1_1) + 1
						End If
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 320 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						ch_Teki1_1_Dx(ti1_1) = 8 * Math.Cos(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Dy(ti1_1) = 4 * Math.Sin(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1)
					End If
				End If
				
				'**************************************************
				'   １−２　標準動作メソッド
				'   ■■■■■■■■■■■■	前後に移動する標準方式
				'   ■■■■■■■■■■■■
				If ti1_1 = 49 Then
					If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
						' This block resets at 120 rather than 121. The call that reaches 120
						' still applies its +3 and then resets, so the cycle is exactly 120 calls.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						' On odd stages Mr, from 0, falls by 3 to −180 over counts 1–60 and rises
						' back to 0 over 61–120, so it returns to its start each cycle.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						' The angle is 180° + Mr. With Dy = 4, Mr = 0 steps x by −2, Mr = −90
						' steps y by 6.16, and Mr = −180 steps x by +2, sweeping a half loop and
						' back.
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin(Math.PI + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
					End If
					If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
						' The even-stage version raises Mr to +180 first and uses a 0° base, the
						' mirror image of the odd-stage path.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) / 2 * Math.Cos(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * 1.54 * Math.Sin(0 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
					End If
				End If
				
				'**************************************************
				'   １−２　標準動作メソッド
				'   ■■■■■■■■■■■■	必要な時に移動する
				'   ■■■■■■■■■■■■
				If ti1_1 = 56 Then
					' Enters for any m_Back_No of 1 or more.
					If m_Back_No >= 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
						' 241-call cycle. From 0, Mr rises by 3 to 90, falls to −90 over counts
						' 31–90, and rises 450 over counts 91–240, ending at 360. That has the
						' same cosine and sine as 0, so each cycle repeats.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 241 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						' The angle is 90° + Mr at a scale of Dy on both axes. Mr = 0 gives an x
						' step of 0 and a y step of Dy, and Mr = 90 gives an x step of −Dy and a y
						' step of 0.
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
					End If
				End If
				
				'**************************************************
				'   １−２　標準動作メソッド
				'   ■■■■■■■■■■■■	必要な時に移動する
				'   ■■■■■■■■■■■■
				If ti1_1 = 57 Then
					' Slot 57 runs the same counter, swing and step as slot 56, so the two differ
					' only in the start values stored for them.
					If m_Back_No >= 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 241 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 240 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 241 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
					End If
				End If
				'**************************************************
				'   １−２　標準動作メソッド
				'   ■■■■■■■■■■■■	必要な時に移動する
				'   ■■■■■■■■■■■■
				If ti1_1 >= 58 And ti1_1 <= 75 Then
					If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Or m_Back_No = 9 Then
						' On odd stages this is a 121-call cycle. From 0, Mr swings to +90, back
						' to 0, to −90 and back to 0.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 3
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
					End If
					If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
						' On even stages the counter runs to 181 for a 181-call cycle. Mr goes +2
						' per call to 60, −2 to −60, +2 back to 0, and then +6 per call over
						' counts 121–180 for a full 360° loop.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 181 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 180 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 6
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 181 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
					End If
				End If
				
				'**************************************************
				'   １−２　標準動作メソッド
				'   ■■■■■■■■■■■■	必要な時に移動する
				'   ■■■■■■■■■■■■
				If ti1_1 >= 76 And ti1_1 <= 80 Then
					If m_Back_No >= 1 Then
						' 271-call cycle. Counts 91–120 pass both the next two tests, so their +2
						' and −2 cancel and Mr holds. From 0, Mr goes to +60, down to −60, holds,
						' and falls 300 more over counts 121–270 to −360.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 271 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						' With the angle 90° + Mr, the net −360 per cycle brings the step back to
						' its starting direction, straight along y at a scale of Dy.
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
					End If
				End If
				
				'**************************************************
				'   １−２　標準動作メソッド
				'   ■■■■■■■■■■■■	必要な時に移動する
				'   ■■■■■■■■■■■■
				If ti1_1 >= 81 And ti1_1 <= 85 Then
					If m_Back_No >= 1 Then
						' Here counts 91–120 pass both tests with +2 each, gaining 4 per call.
						' From 0, Mr goes to +60, down to −60, up to +60, and up 300 more to +360,
						' the mirror of slots 76–80.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 271 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Cos(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
					End If
				End If
				
				'**************************************************
				'   １−２　標準動作メソッド
				'   ■■■■■■■■■■■■	必要な時に移動する
				'   ■■■■■■■■■■■■
				If ti1_1 >= 86 And ti1_1 <= 90 Then
					If m_Back_No >= 1 Then
						' Same swing as slots 81–85, ending at +360 per 271-call cycle.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 271 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						' The base angle is about 4.712 radians (270°), and x uses Dx while y uses
						' Dy. Mr = 0 gives an x step of 0 and a y step of −Dy; Mr = 90 gives 360°,
						' an x step of Dx and a y step of 0.
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * Math.Cos(4.71238898038469 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(4.71238898038469 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
					End If
				End If
				
				'**************************************************
				'   １−２　標準動作メソッド
				'   ■■■■■■■■■■■■	必要な時に移動する
				'   ■■■■■■■■■■■■
				If ti1_1 >= 91 And ti1_1 <= 95 Then
					If m_Back_No >= 1 Then
						' Same swing as slots 76–80, a net −360 per 271-call cycle, with the same
						' 270° base and Dx/Dy steps as slots 86–90.
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 271 Then ch_Teki1_1_Mrt1_1(ti1_1) = ch_Teki1_1_Mrt1_1(ti1_1) + 1
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) + 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 270 Then ch_Teki1_1_Mr1_1(ti1_1) = ch_Teki1_1_Mr1_1(ti1_1) - 2
						If ch_Teki1_1_Mrt1_1(ti1_1) >= 271 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0
						ch_Teki1_1_Px(ti1_1) = ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * Math.Cos(4.71238898038469 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
						ch_Teki1_1_Py(ti1_1) = ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Math.Sin(4.71238898038469 + ch_Teki1_1_Mr1_1(ti1_1) * Math.PI / 180)
					End If
				End If
				
			End If
		End If
		
		'----------------------------
		'   1-5 敵のパラメータをリセット
		If ch_Teki1_1_Px(ti1_1) <= -600 Or ch_Teki1_1_Px(ti1_1) >= m_Screen_Width + 600 Or ch_Teki1_1_Py(ti1_1) <= -2600 Or ch_Teki1_1_Py(ti1_1) >= m_Screen_Height + 470 Then
			' The bounds reach 600 pixels past either side, 470 past m_Screen_Height and 2600 above zero, so
			' a y as low as −2600 is kept without being retired. A retired slot is parked at x =
			' (m_Screen_Width − 30)/2 and y = Er6550 with Active cleared.
			ch_Teki1_1_Px(ti1_1) = CInt((m_Screen_Width - 30) / 2)
			' Er6550 is a form-level value used as the parking y. Code elsewhere that reuses this
			' slot must set a new position before it counts as on screen.
			ch_Teki1_1_Py(ti1_1) = Er6550
			' Clearing Active stops the two animation counters at the top for this slot. The
			' pattern blocks and the hit test below do not check Active and still run on later
			' calls.
			ch_Teki1_1_Active(ti1_1) = 0
		End If
		
		'----------------------------
		'  1-6 敵がボーボンの位置に来たか調べる
		'   あたり判定
		If ch_Teki1_1_Px(ti1_1) + 15 <= ch_Jiki1_1_Px + 50 And ch_Teki1_1_Px(ti1_1) + 15 >= ch_Jiki1_1_Px And ch_Teki1_1_Py(ti1_1) + 15 <= ch_Jiki1_1_Py + 80 And ch_Teki1_1_Py(ti1_1) + 15 >= ch_Jiki1_1_Py + 20 Then
			ch_Teki1_1_BonBon(ti1_1) = 1
			' Both flags are only set here and never cleared, so clearing them is left to the code
			' that reacts to the hit.
			ch_Jiki1_1_BonBon = 1
		End If
		
	End Sub
End Class
