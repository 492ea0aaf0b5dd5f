' Advances each active shot in a 70-slot pool by one step. Each slot's travel angle comes from
' m_Jiki_No, ch_Jiki1_1_Shot1_1_No and its slot group, and the shot then moves 30 units along it.
' Shots that leave the play area are retired, and the rest are tested against the enemy table. All
' state is in shared Form1 arrays: the shot arrays, with Drt as a per-slot step counter, the enemy
' Px, Py and BonBon arrays, and the two-dimensional Stb flags indexed by shot and enemy. The order
' matters: angle first, then position, then the bounds and hit tests, which read the freshly moved
' coordinates.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Takes no arguments and returns nothing; it works only through Form1 fields. Each call moves
	''' every active shot exactly once, so all the Drt ranges below count calls to this method, not
	''' elapsed time. A slot whose Active is not 1 is skipped, and its Drt counter does not advance.
	''' </summary>
	Public Sub MoveJiki1_1Shot1_1()
		
		' Enemy index for the hit loop at the end of each active shot; it restarts at 0 for every
		' shot.
		Dim iターゲット敵番号 As Integer
		
		' Shot slot index. Its value alone picks the stream a shot belongs to: 0..9 is the first
		' group, 10..19 the second, and so on up to 60..69. The quoted group labels below mark
		' these ranges.
		Dim iShot As Integer
		
		' The bound 69 is fixed here, so every shot array, including the first dimension of Stb,
		' needs at least 70 entries.
		For iShot = 0 To 69
			
			'Shot生存チェック(Active：1生存 0消滅)
			If ch_Jiki1_1_Shot1_1_Active(iShot) = 1 Then
				
				'Shot速度(Dx,Dy)
				ch_Jiki1_1_Shot1_1_Dx(iShot) = 30
				' Both speeds are rewritten for every active slot on every call, so a different
				' value stored elsewhere in Dx or Dy never reaches the position update. With Dx
				' equal to Dy, each step has a length of about 30 in the direction Dr.
				ch_Jiki1_1_Shot1_1_Dy(iShot) = 30
				
				'Shot角度(Dr)
				If m_Jiki_No = 1 Then
					' With player type 1, patterns 1 to 5 only aim slots 0..9, at 270 degrees
					' (4.712... is 3π/2). Slots 10..69 are not touched in these patterns and keep
					' whatever Dr they already hold. They still move and are still hit-tested if
					' active.
					If ch_Jiki1_1_Shot1_1_No >= 1 And ch_Jiki1_1_Shot1_1_No <= 5 Then
						If iShot >= 0 And iShot <= 9 Then
							' At 270 degrees the sine is -1 and 30 times the cosine rounds to 0,
							' so each call subtracts 30 from Py and leaves Px unchanged.
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
					End If
					
					' Patterns 6 and 7 add two side streams that first fly outward and then turn
					' forward on a 30-call cycle. Drt values 1..5 select 135 degrees and 6..30
					' select 276 degrees. Reaching 30 resets the counter, so the next call starts
					' the outward leg again.
					If ch_Jiki1_1_Shot1_1_No = 6 Or ch_Jiki1_1_Shot1_1_No = 7 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							' Drt is incremented before the range tests, so a counter that holds 0
							' reads 1 and takes the first leg. Its starting value is not set in
							' this method.
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							' The two ranges do not overlap, so for Drt 1..30 exactly one of them
							' assigns. If Drt already exceeds 29 on entry, the increment pushes it
							' past 30 and neither leg assigns. The reset below then clears it, and
							' that call uses the previous Dr.
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 5 Then
								' At 135 degrees one step is CInt(30·cos) = -21 on Px and
								' CInt(30·sin) = +21 on Py. That moves Py in the opposite
								' direction from the 270-degree centre stream.
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 2.356194490192345
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 6 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								' At 276 degrees a step is CInt(30·cos) = +3 and CInt(30·sin) =
								' -30. The stream travels with the centre stream and drifts 3
								' units toward larger Px per call.
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.817108735504349
							End If
							' The reset test uses >= 30 and runs after the 6..30 test. At Drt = 30
							' the angle is therefore still set to 276 degrees in that call before
							' the counter returns to 0.
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 5 Then
								' This stream mirrors the previous one. At 45 degrees a step is
								' +21 on both Px and Py, and at 264 degrees it is -3 on Px and -30
								' on Py.
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 0.7853981633974483
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 6 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.60766922526503
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
					End If
					
					' Patterns 8 and 9 keep the 5-then-25 timing of patterns 6 and 7 but start the
					' side streams at 225 and 315 degrees. Those angles step Px by -21 and +21 and
					' Py by -21, the same Py direction as the centre stream rather than the
					' opposite one.
					If ch_Jiki1_1_Shot1_1_No = 8 Or ch_Jiki1_1_Shot1_1_No = 9 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 5 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 3.9269908169872414
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 6 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.817108735504349
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 5 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 5.497787143782138
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 6 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.60766922526503
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
					End If
					
					' Pattern 10 uses a 40-call cycle and adds turns to the previous angle instead
					' of setting fixed legs. For this stream, Drt 1..3 sets 135 degrees. Drt 4..10
					' adds 20 degrees seven times, reaching 275. Drt 11..40 adds 1 degree thirty
					' times, reaching 305. The reset then lets the next call jump back to 135.
					If ch_Jiki1_1_Shot1_1_No = 10 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 3 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 2.356194490192345
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 4 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								' This update adds to the Dr left by the previous call. The fixed
								' 135-degree assignment at Drt 1..3 is what makes every cycle
								' repeat the same sweep. If Drt started anywhere inside 4..40, the
								' turn would begin from an unrelated leftover angle.
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.3490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.017453292519943295
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 3 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 0.7853981633974483
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 4 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								' This stream mirrors stream 2. From 45 degrees, subtracting 140
								' over Drt 4..10 gives -95, and subtracting 30 more over 11..40
								' gives -125. Math.Cos and Math.Sin accept negative radians, so Dr
								' never needs wrapping into 0..2π.
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.3490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.017453292519943295
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
					End If
					
					' Pattern 11 starts both side streams at 270 degrees with the centre stream
					' and turns them 2 degrees per call for Drt 2..40. That is 39 steps or 78
					' degrees, so stream 2 ends at 348 degrees and stream 3 at 192. The reset at
					' 40 then snaps both back to 270.
					If ch_Jiki1_1_Shot1_1_No = 11 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							' An exact match on 1 is what anchors the cycle. Only the first call
							' after a reset sets an absolute angle, and every later call in the
							' cycle builds on it.
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								' In this pattern the 2..10 and 11..40 ranges add the same step,
								' so together they form one steady 39-step turn. The split only
								' changes the result in patterns where the two ranges use
								' different steps.
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.03490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.03490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.03490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.03490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
					End If
					
					' Pattern 12 uses a 60-call cycle. Drt = 1 sets 270 degrees. Drt 2..10 adds 4
					' degrees nine times, reaching 306. Drt 11..60 then subtracts 8 degrees fifty
					' times, 400 degrees in all, reaching -94, which points the same way as 266.
					If ch_Jiki1_1_Shot1_1_No = 12 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.06981317007977318
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 60 Then
								' The reverse leg (50 steps of 8 degrees) is far longer than the
								' forward leg (9 steps of 4 degrees). The stream therefore sweeps
								' back past its start by more than a full turn before the reset at
								' 60.
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 60 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.06981317007977318
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 60 Then
								' Mirror of stream 2: 270 minus 36 is 234 degrees, then adding 400
								' gives 634, the same direction as 274.
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 60 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
					End If
					
				End If
				
				
				' Player type 2 widens every pattern to five streams in slots 0..49. Slots 50..69
				' keep the Dr they already hold. Patterns 1 and 3 form a fixed fan around 270
				' degrees, with offsets of 4 degrees for streams 2 and 3 and 12 degrees for
				' streams 4 and 5.
				If m_Jiki_No = 2 Then
					If ch_Jiki1_1_Shot1_1_No = 1 Or ch_Jiki1_1_Shot1_1_No = 3 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							' At 266 degrees, 30·cos is about -2.09 and 30·sin about -29.93. After
							' CInt that is -2 on Px and -30 on Py per call, so the fan opens by
							' whole units each step.
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.642575810304916
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.782202150464463
						End If
						
						'数4
						If iShot >= 30 And iShot <= 39 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.50294947014537
						End If
						
						'数5
						If iShot >= 40 And iShot <= 49 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.921828490624009
						End If
						
					End If
					
					' Patterns 2, 4 and 5 double the fan offsets to 8 and 24 degrees (262, 278,
					' 246 and 294). At 246 degrees, for example, a step is CInt(30·cos) = -12 on
					' Px and CInt(30·sin) = -27 on Py.
					If ch_Jiki1_1_Shot1_1_No = 2 Or ch_Jiki1_1_Shot1_1_No = 4 Or ch_Jiki1_1_Shot1_1_No = 5 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.572762640225144
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.852015320544236
						End If
						
						'数4
						If iShot >= 30 And iShot <= 39 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.293509959906051
						End If
						
						'数5
						If iShot >= 40 And iShot <= 49 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 5.131268000863329
						End If
						
					End If
					
					' Type 2 patterns 6 and 7 give streams 2 and 3 a longer outward leg. They hold
					' 155 and 25 degrees for Drt 1..7, then 282 and 258 for 8..30. Streams 4 and 5
					' repeat the type 1 timing and angles. Every side stream still resets at 30,
					' so all of them share one 30-call cycle.
					If ch_Jiki1_1_Shot1_1_No = 6 Or ch_Jiki1_1_Shot1_1_No = 7 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 7 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 2.705260340591211
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 8 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								' At 282 degrees a step is CInt(30·cos) = +6 and CInt(30·sin) =
								' -29. That is a stronger sideways drift than the 276-degree leg
								' of the inner pair.
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.921828490624009
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 7 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 0.4363323129985824
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 8 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.50294947014537
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数4
						If iShot >= 30 And iShot <= 39 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 5 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 2.356194490192345
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 6 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.817108735504349
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数5
						If iShot >= 40 And iShot <= 49 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 5 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 0.7853981633974483
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 6 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.60766922526503
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
					End If
					
					' Type 2 patterns 8 and 9 start streams 2 and 3 at 200 and 340 degrees for Drt
					' 1..7, then use 282 and 258. Streams 4 and 5 use 225 then 276 and 315 then
					' 264 over Drt 1..5 and 6..30.
					If ch_Jiki1_1_Shot1_1_No = 8 Or ch_Jiki1_1_Shot1_1_No = 9 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 7 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 3.490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 8 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.921828490624009
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 7 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 5.934119456780721
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 8 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.50294947014537
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数4
						If iShot >= 30 And iShot <= 39 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 5 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 3.9269908169872414
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 6 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.817108735504349
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数5
						If iShot >= 40 And iShot <= 49 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 5 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 5.497787143782138
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 6 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.60766922526503
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
					End If
					
					' Type 2 pattern 10 runs four turning streams on the 40-call cycle. Streams 4
					' and 5 start at 155 and 25 degrees and receive the same +140/+30 and -140/-30
					' turns. They end at 325 and -145 degrees.
					If ch_Jiki1_1_Shot1_1_No = 10 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 3 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 2.356194490192345
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 4 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.3490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.017453292519943295
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 3 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 0.7853981633974483
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 4 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.3490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.017453292519943295
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数4
						If iShot >= 30 And iShot <= 39 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 3 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 2.705260340591211
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 4 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.3490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.017453292519943295
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数5
						If iShot >= 40 And iShot <= 49 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 3 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 0.4363323129985824
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 4 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.3490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.017453292519943295
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
					End If
					
					' Type 2 pattern 11 turns streams 2 and 3 by 2 degrees per call and streams 4
					' and 5 by 5 degrees. After 39 steps stream 4 has gone from 270 to 465
					' degrees, which is 105 after a full turn, and stream 5 to 75.
					If ch_Jiki1_1_Shot1_1_No = 11 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.03490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.03490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.03490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.03490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数4
						If iShot >= 30 And iShot <= 39 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.08726646259971647
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.08726646259971647
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数5
						If iShot >= 40 And iShot <= 49 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.08726646259971647
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.08726646259971647
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
					End If
					
					' Type 2 pattern 12 gives streams 4 and 5 8-degree steps on Drt 2..10,
					' reaching 342 and 198 degrees. They then take the same 8-degree reverse turn
					' over Drt 11..60 and end at -58 and 598 degrees.
					If ch_Jiki1_1_Shot1_1_No = 12 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.06981317007977318
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 60 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 60 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.06981317007977318
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 60 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 60 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数4
						If iShot >= 30 And iShot <= 39 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 60 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 60 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数5
						If iShot >= 40 And iShot <= 49 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 60 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 60 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
					End If
					
				End If
				
				
				' Player type 3 uses seven streams, so every slot from 0 to 69 receives an angle.
				' Patterns 1 and 3 extend the type 2 fan with 246 and 294 degrees for slots
				' 50..69.
				If m_Jiki_No = 3 Then
					If ch_Jiki1_1_Shot1_1_No = 1 Or ch_Jiki1_1_Shot1_1_No = 3 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.642575810304916
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.782202150464463
						End If
						
						'数4
						If iShot >= 30 And iShot <= 39 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.50294947014537
						End If
						
						'数5
						If iShot >= 40 And iShot <= 49 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.921828490624009
						End If
						
						'数6
						If iShot >= 50 And iShot <= 59 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.293509959906051
						End If
						
						'数7
						If iShot >= 60 And iShot <= 69 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 5.131268000863329
						End If
						
					End If
					
					' Patterns 2, 4 and 5 add 222 and 318 degrees for streams 6 and 7. These are
					' 48 degrees either side of 270, the widest fixed spread in this method.
					If ch_Jiki1_1_Shot1_1_No = 2 Or ch_Jiki1_1_Shot1_1_No = 4 Or ch_Jiki1_1_Shot1_1_No = 5 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.572762640225144
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.852015320544236
						End If
						
						'数4
						If iShot >= 30 And iShot <= 39 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.293509959906051
						End If
						
						'数5
						If iShot >= 40 And iShot <= 49 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 5.131268000863329
						End If
						
						'数6
						If iShot >= 50 And iShot <= 59 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 3.8746309394274117
						End If
						
						'数7
						If iShot >= 60 And iShot <= 69 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 5.550147021341968
						End If
						
					End If
					
					' Type 3 patterns 6 and 7 grade the outward leg by stream pair. Streams 2 and
					' 3 hold 175 and 5 degrees for Drt 1..9, then 288 and 252. Streams 4 and 5
					' hold 155 and 25 for Drt 1..7. Streams 6 and 7 hold 135 and 45 for Drt 1..5.
					' All of them reset at 30.
					If ch_Jiki1_1_Shot1_1_No = 6 Or ch_Jiki1_1_Shot1_1_No = 7 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 9 Then
								' At 175 degrees a step is CInt(30·cos) = -30 on Px and
								' CInt(30·sin) = +3 on Py, so this leg is almost purely sideways.
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 3.0543261909900763
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 10 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 5.026548245743669
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 9 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 0.08726646259971647
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 10 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.39822971502571
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数4
						If iShot >= 30 And iShot <= 39 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 7 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 2.705260340591211
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 8 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.921828490624009
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数5
						If iShot >= 40 And iShot <= 49 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 7 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 0.4363323129985824
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 8 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.50294947014537
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数6
						If iShot >= 50 And iShot <= 59 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 5 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 2.356194490192345
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 6 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.817108735504349
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数7
						If iShot >= 60 And iShot <= 69 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 5 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 0.7853981633974483
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 6 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.60766922526503
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
					End If
					
					' Type 3 patterns 8 and 9 start the pairs at 335/205, 325/215 and 315/225
					' degrees. The later legs of streams 2 and 3 are swapped compared with
					' patterns 6 and 7: 252 for stream 2 and 288 for stream 3.
					If ch_Jiki1_1_Shot1_1_No = 8 Or ch_Jiki1_1_Shot1_1_No = 9 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 9 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 5.8468529941810035
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 10 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.39822971502571
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 9 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 3.5779249665883754
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 10 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 5.026548245743669
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数4
						If iShot >= 30 And iShot <= 39 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 7 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 5.672320068981571
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 8 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.50294947014537
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数5
						If iShot >= 40 And iShot <= 49 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 7 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 3.752457891787808
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 8 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.921828490624009
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数6
						If iShot >= 50 And iShot <= 59 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 5 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 5.497787143782138
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 6 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.60766922526503
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数7
						If iShot >= 60 And iShot <= 69 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 5 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 3.9269908169872414
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 6 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 30 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.817108735504349
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 30 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
					End If
					
					' Type 3 pattern 10 runs six turning streams that start at 135/45, 125/55 and
					' 115/65 degrees. Each receives the same 20-degree and then 1-degree turns,
					' ending at 305/-125, 295/-115 and 285/-105 degrees.
					If ch_Jiki1_1_Shot1_1_No = 10 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 3 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 2.356194490192345
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 4 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.3490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.017453292519943295
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 3 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 0.7853981633974483
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 4 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.3490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.017453292519943295
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数4
						If iShot >= 30 And iShot <= 39 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 3 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 2.1816615649929116
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 4 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.3490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.017453292519943295
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数5
						If iShot >= 40 And iShot <= 49 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 3 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 0.9599310885968813
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 4 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.3490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.017453292519943295
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数6
						If iShot >= 50 And iShot <= 59 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 3 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 2.007128639793479
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 4 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.3490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.017453292519943295
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数7
						If iShot >= 60 And iShot <= 69 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 1 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 3 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 1.1344640137963142
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 4 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.3490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.017453292519943295
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
					End If
					
					' Type 3 pattern 11 uses turn rates of 2, 4 and 8 degrees per call for the
					' stream pairs 2-3, 4-5 and 6-7. Over 39 steps the 8-degree pair turns 312
					' degrees, so stream 6 ends at 582 and stream 7 at -42.
					If ch_Jiki1_1_Shot1_1_No = 11 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.03490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.03490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.03490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.03490658503988659
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数4
						If iShot >= 30 And iShot <= 39 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.06981317007977318
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.06981317007977318
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数5
						If iShot >= 40 And iShot <= 49 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.06981317007977318
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.06981317007977318
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数6
						If iShot >= 50 And iShot <= 59 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数7
						If iShot >= 60 And iShot <= 69 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 40 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 40 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
					End If
					
					' Type 3 pattern 12 uses forward steps of 4, 8 and 12 degrees for the three
					' pairs, each followed by the same 8-degree reverse turn over Drt 11..60. For
					' stream 6: 270 + 108 = 378 degrees, then 378 - 400 = -22.
					If ch_Jiki1_1_Shot1_1_No = 12 Then
						
						'数1
						If iShot >= 0 And iShot <= 9 Then
							ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
						End If
						
						'数2
						If iShot >= 10 And iShot <= 19 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.06981317007977318
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 60 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 60 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数3
						If iShot >= 20 And iShot <= 29 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.06981317007977318
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 60 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 60 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数4
						If iShot >= 30 And iShot <= 39 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 60 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 60 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数5
						If iShot >= 40 And iShot <= 49 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 60 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 60 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数6
						If iShot >= 50 And iShot <= 59 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.20943951023931953
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 60 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 60 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
						'数7
						If iShot >= 60 And iShot <= 69 Then
							ch_Jiki1_1_Shot1_1_Drt(iShot) = ch_Jiki1_1_Shot1_1_Drt(iShot) + 1
							If ch_Jiki1_1_Shot1_1_Drt(iShot) = 1 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = 4.71238898038469
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 2 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 10 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) - 0.20943951023931953
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 11 And ch_Jiki1_1_Shot1_1_Drt(iShot) <= 60 Then
								ch_Jiki1_1_Shot1_1_Dr(iShot) = ch_Jiki1_1_Shot1_1_Dr(iShot) + 0.13962634015954636
							End If
							If ch_Jiki1_1_Shot1_1_Drt(iShot) >= 60 Then
								ch_Jiki1_1_Shot1_1_Drt(iShot) = 0
							End If
						End If
						
					End If
					
				End If
				
				
				'Shot座標
				ch_Jiki1_1_Shot1_1_Px(iShot) = ch_Jiki1_1_Shot1_1_Px(iShot) + CInt(ch_Jiki1_1_Shot1_1_Dx(iShot) * Math.Cos(ch_Jiki1_1_Shot1_1_Dr(iShot)))
				' Each axis adds CInt of speed times the cosine or sine, and CInt rounds to the
				' nearest integer with halves going to even. Fractions are dropped on every call
				' rather than carried over. An angle near 270 therefore gives a constant
				' whole-unit Px drift, such as -2 per call at 266 degrees.
				ch_Jiki1_1_Shot1_1_Py(iShot) = ch_Jiki1_1_Shot1_1_Py(iShot) + CInt(ch_Jiki1_1_Shot1_1_Dy(iShot) * Math.Sin(ch_Jiki1_1_Shot1_1_Dr(iShot)))
				
				'Shot画面外なら消滅(Active＝0)
				If ch_Jiki1_1_Shot1_1_Px(iShot) <= -130 Or ch_Jiki1_1_Shot1_1_Px(iShot) >= m_Screen_Width + 100 Or ch_Jiki1_1_Shot1_1_Py(iShot) <= -100 Or ch_Jiki1_1_Shot1_1_Py(iShot) >= m_Screen_Height + 400 Then
					
					' The bounds are asymmetric: Px is limited to -130 and width + 100, Py to -100
					' and height + 400. The retired shot is parked at -5550 on both axes. The
					' enemy loop below still runs for this slot in this same call, so it can only
					' match an enemy placed near that point.
					ch_Jiki1_1_Shot1_1_Px(iShot) = -5550
					ch_Jiki1_1_Shot1_1_Py(iShot) = -5550
					' Only Active is cleared. Dr and Drt keep their values, so a slot reused later
					' resumes its counter unless other code resets it.
					ch_Jiki1_1_Shot1_1_Active(iShot) = 0
					
				End If
				
				' Every enemy index from 0 to ch_Teki1_1_MAX is tested, and the loop does not stop
				' after a hit. One shot can therefore mark several overlapping enemies in the same
				' call. Indices above 424 match none of the blocks below.
				For iターゲット敵番号 = 0 To ch_Teki1_1_MAX
					
					'0(数11-1)
					If iターゲット敵番号 >= 0 And iターゲット敵番号 <= 54 Then
						' Overlap test shared by every block: the shot box is 30 by 30 from its Px
						' and Py, and the enemy box is 30 wide by 60 tall from the enemy's Px and
						' Py. Touching edges count as a hit. For example, with shot Px 100 and
						' enemy Px 130, "130 < 130" is false, so the x test passes. VB And
						' evaluates every operand.
						If ch_Teki1_1_Py(iターゲット敵番号) >= 190 And Not (ch_Jiki1_1_Shot1_1_Px(iShot) + 30 < ch_Teki1_1_Px(iターゲット敵番号)) And Not (ch_Jiki1_1_Shot1_1_Px(iShot) > ch_Teki1_1_Px(iターゲット敵番号) + 30) And Not (ch_Jiki1_1_Shot1_1_Py(iShot) + 30 < ch_Teki1_1_Py(iターゲット敵番号)) And Not (ch_Jiki1_1_Shot1_1_Py(iShot) > ch_Teki1_1_Py(iターゲット敵番号) + 60) Then
							'射程が当たったら
							'自機Shot消滅
							
							If m_Laser_On = 0 Then
								' When m_Laser_On is nonzero, the shot is still consumed and Stb
								' is still set, but BonBon is left as it was.
								ch_Teki1_1_BonBon(iターゲット敵番号) = 1
							End If
							
							' The shot stays where it is and keeps being tested against the
							' remaining enemies in this loop. Clearing Active only keeps it out of
							' the next call.
							ch_Jiki1_1_Shot1_1_Active(iShot) = 0
							
							'赤チラしたかどうか
							ch_Jiki1_1_Shot1_1_Stb(iShot, iターゲット敵番号) = 1
							
						End If
					End If
					
					'1(数2)
					If iターゲット敵番号 = 55 Then
						' Enemy 55 uses the same test with a Py gate of 360. When its Py is above
						' 190 and below 360, it falls into neither this block nor the Py <= 190
						' block at the end, so overlaps in that band have no effect.
						If ch_Teki1_1_Py(iターゲット敵番号) >= 360 And Not (ch_Jiki1_1_Shot1_1_Px(iShot) + 30 < ch_Teki1_1_Px(iターゲット敵番号)) And Not (ch_Jiki1_1_Shot1_1_Px(iShot) > ch_Teki1_1_Px(iターゲット敵番号) + 30) And Not (ch_Jiki1_1_Shot1_1_Py(iShot) + 30 < ch_Teki1_1_Py(iターゲット敵番号)) And Not (ch_Jiki1_1_Shot1_1_Py(iShot) > ch_Teki1_1_Py(iターゲット敵番号) + 60) Then
							'射程が当たったら
							'自機Shot消滅
							
							If m_Laser_On = 0 Then
								ch_Teki1_1_BonBon(iターゲット敵番号) = 1
							End If
							
							ch_Jiki1_1_Shot1_1_Active(iShot) = 0
							
							'赤チラしたかどうか
							ch_Jiki1_1_Shot1_1_Stb(iShot, iターゲット敵番号) = 1
							
						End If
					End If
					
					'2(数3)
					If iターゲット敵番号 = 56 Or iターゲット敵番号 = 57 Then
						' Enemies 56 and 57 are only hit once their Py reaches 580. Below that
						' they behave like enemy 55 in the band between the two gates.
						If ch_Teki1_1_Py(iターゲット敵番号) >= 580 And Not (ch_Jiki1_1_Shot1_1_Px(iShot) + 30 < ch_Teki1_1_Px(iターゲット敵番号)) And Not (ch_Jiki1_1_Shot1_1_Px(iShot) > ch_Teki1_1_Px(iターゲット敵番号) + 30) And Not (ch_Jiki1_1_Shot1_1_Py(iShot) + 30 < ch_Teki1_1_Py(iターゲット敵番号)) And Not (ch_Jiki1_1_Shot1_1_Py(iShot) > ch_Teki1_1_Py(iターゲット敵番号) + 60) Then
							'射程が当たったら
							'自機Shot消滅
							
							If m_Laser_On = 0 Then
								ch_Teki1_1_BonBon(iターゲット敵番号) = 1
							End If
							
							ch_Jiki1_1_Shot1_1_Active(iShot) = 0
							
							'赤チラしたかどうか
							ch_Jiki1_1_Shot1_1_Stb(iShot, iターゲット敵番号) = 1
							
						End If
					End If
					
					'上抜け
					If iターゲット敵番号 >= 58 And iターゲット敵番号 <= 424 Then
						If ch_Teki1_1_Py(iターゲット敵番号) >= 190 And Not (ch_Jiki1_1_Shot1_1_Px(iShot) + 30 < ch_Teki1_1_Px(iターゲット敵番号)) And Not (ch_Jiki1_1_Shot1_1_Px(iShot) > ch_Teki1_1_Px(iターゲット敵番号) + 30) And Not (ch_Jiki1_1_Shot1_1_Py(iShot) + 30 < ch_Teki1_1_Py(iターゲット敵番号)) And Not (ch_Jiki1_1_Shot1_1_Py(iShot) > ch_Teki1_1_Py(iターゲット敵番号) + 60) Then
							'射程が当たったら
							'自機Shot消滅
							
							ch_Teki1_1_BonBon(iターゲット敵番号) = 1
							' In the 58..424 range, BonBon is set whether or not m_Laser_On is on,
							' unlike the three lower groups.
							ch_Jiki1_1_Shot1_1_Active(iShot) = 0
							
							'赤チラしたかどうか
							ch_Jiki1_1_Shot1_1_Stb(iShot, iターゲット敵番号) = 1
							
						End If
					End If
					
					'1Shot1_1赤チラ
					If iターゲット敵番号 >= 0 And iターゲット敵番号 <= 424 Then
						' An enemy with Py at or below 190 only gets its Stb flag. The shot is not
						' consumed and BonBon is unchanged, so the shot keeps flying. At exactly
						' Py = 190, enemies 0..54 and 58..424 also pass the >= 190 gates above, so
						' one overlap both consumes the shot and sets Stb.
						If ch_Teki1_1_Py(iターゲット敵番号) <= 190 Then
							' The second Stb index is the enemy number, so that dimension must
							' cover 0..424 even when ch_Teki1_1_MAX is smaller.
							If Not (ch_Jiki1_1_Shot1_1_Px(iShot) + 30 < ch_Teki1_1_Px(iターゲット敵番号)) And Not (ch_Jiki1_1_Shot1_1_Px(iShot) > ch_Teki1_1_Px(iターゲット敵番号) + 30) And Not (ch_Jiki1_1_Shot1_1_Py(iShot) + 30 < ch_Teki1_1_Py(iターゲット敵番号)) And Not (ch_Jiki1_1_Shot1_1_Py(iShot) > ch_Teki1_1_Py(iターゲット敵番号) + 60) Then
								'通常敵赤チラ
								ch_Jiki1_1_Shot1_1_Stb(iShot, iターゲット敵番号) = 1
								
							End If
						End If
					End If
					
				Next iターゲット敵番号
				
			End If
			
		Next iShot
		
	End Sub
End Class
