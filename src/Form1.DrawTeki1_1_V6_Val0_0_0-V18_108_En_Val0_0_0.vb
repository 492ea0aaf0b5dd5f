' Draws enemy group 1-1 bullets onto a shared canvas bitmap, with one method per bullet model.
' Each method reads that model's parallel two-dimensional arrays, indexed by enemy row i and
' bullet slot j. A slot is drawn only while its active flag is 1 and its bonbon flag is 0, and the
' value of m_Back_No decides which rows are drawn and with which sprite. Each drawn bullet gets
' its own Graphics with a rotation matrix built from its direction dr, so the body and its
' optional stf overlay turn together about the bullet's centre. The stf flag is cleared right
' after its overlay is drawn, so whatever sets it must set it again before each call for the
' overlay to keep showing.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	'=============================================================================
	'敵１－１
	'外部変数設定
	'-----------------------------------------------------------------------------

	Public Sub DrawTeki1_1_V6_Val0_0_0(ByVal CanvasWork As Bitmap)
		' Draws model V6 bullets. When m_Back_No is 1, only rows 9 and 13 are drawn, with the
		' 52x58 sprite. When it is 2, every row from 7 up to ch_Teki1_1_MAX is drawn, with the
		' 14x28 sprite. Any other value draws nothing. Slots 0 to 35 are scanned in both cases, so
		' the arrays need at least 36 columns.
		Dim i As Integer
		Dim j As Integer
		Dim w1 As Graphics
		Dim m1 As Matrix
		'敵１－１
		'モデル名 V6_Val0_0_0
		'-----------------------------------------------------------------------------
		'描画 移動
		'－補正設定------------------------------------
		'敵弾 通常弾描画
		'－描画----------------------------------------
		If m_Back_No = 1 Then
			For i = 9 To ch_Teki1_1_MAX
				For j = 0 To 35
					' A slot is skipped unless active is exactly 1 and bonbon is exactly 0; any
					' other value of either flag counts as not drawable.
					If ch_Teki1_1_V6_Val0_0_0_active(i, j) = 1 Then
						If ch_Teki1_1_V6_Val0_0_0_bonbon(i, j) = 0 Then
							If m_Back_No = 100 Then
								If ch_Teki1_1_V6_Val0_0_0_acnt(i, j) >= 0 And ch_Teki1_1_V6_Val0_0_0_acnt(i, j) <= 11 Then ch_Teki1_1_V6_Val0_0_0_acnt(i, j) += 1

								If ch_Teki1_1_V6_Val0_0_0_acnt(i, j) >= 11 Then
									ch_Teki1_1_V6_Val0_0_0_acnt(i, j) = 0
								End If
							End If

							If m_Back_No = 1 Then
								' Rows from 9 to ch_Teki1_1_MAX are scanned, but only these two
								' are drawn; active slots in other rows keep their stf flag
								' untouched.
								If i = 9 Or i = 13 Then
									m1 = New Matrix
									' The angle is -90 degrees plus dr converted from radians,
									' rounded to whole degrees by CInt. For example, dr = 1.0
									' gives 57.30 - 90 = -32.70, which is drawn at -33, and dr =
									' pi/2 gives 0, so the sprite is drawn as stored. The pivot (x
									' + 5, y + 5) is the centre of the destination rectangle
									' below, so the sprite turns in place.
									m1.RotateAt(CInt(-90 + (ch_Teki1_1_V6_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V6_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V6_Val0_0_0_y(i, j) + 5))
									w1 = Graphics.FromImage(CanvasWork)
									w1.Transform = m1
									' The top left is (x - 26 + 5, y - 29 + 5) = (x - 21, y - 24),
									' which centres the 52x58 body on the pivot; the source and
									' destination sizes match, so nothing is scaled.
									w1.DrawImage(Me.PicTeki1_0_9_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V6_Val0_0_0_x(i, j) - (52 \ 2) + 5, ch_Teki1_1_V6_Val0_0_0_y(i, j) - (58 \ 2) + 5), New Size(52, 58)), New Rectangle(New Point(0, 0), New Size(52, 58)), GraphicsUnit.Pixel)
									If ch_Teki1_1_V6_Val0_0_0_stf(i, j) = 1 Then
										' The 34x32 overlay spans x - 12 to x + 22, centred on x +
										' 5 like the body, and y - 39 to y - 7. It is drawn
										' through the same Graphics, so the rotation applies to it
										' as well.
										w1.DrawImage(Me.PicTeki1_0_9_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_V6_Val0_0_0_x(i, j) - 12, ch_Teki1_1_V6_Val0_0_0_y(i, j) - (22 \ 2) - 28), New Size(34, 32)), New Rectangle(New Point(0, 0), New Size(34, 32)), GraphicsUnit.Pixel)
										' Cleared after one draw, so the overlay appears only in
										' frames where stf was set to 1 again before this call.
										ch_Teki1_1_V6_Val0_0_0_stf(i, j) = 0
									End If
									' The Graphics and Matrix are created and disposed per bullet,
									' so no transform carries over to the next slot.
									w1.Dispose()
									m1.Dispose()
								End If
							End If
						End If
					End If
				Next
			Next
		End If
		If m_Back_No = 2 Then
			' Unlike the branch for 1, this loop draws every row from 7 up, all with the same
			' sprite.
			For i = 7 To ch_Teki1_1_MAX
				For j = 0 To 35
					If ch_Teki1_1_V6_Val0_0_0_active(i, j) = 1 Then
						If ch_Teki1_1_V6_Val0_0_0_bonbon(i, j) = 0 Then
							If m_Back_No = 2 Then
								m1 = New Matrix
								m1.RotateAt(CInt(-90 + (ch_Teki1_1_V6_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V6_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V6_Val0_0_0_y(i, j) + 5))
								w1 = Graphics.FromImage(CanvasWork)
								w1.Transform = m1
								w1.DrawImage(Me.PicVal3_3_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Val0_0_0_x(i, j) - (14 \ 2) + 5, ch_Teki1_1_V6_Val0_0_0_y(i, j) - (28 \ 2) + 5), New Size(14, 28)), New Rectangle(New Point(0, 0), New Size(14, 28)), GraphicsUnit.Pixel)
								If ch_Teki1_1_V6_Val0_0_0_stf(i, j) = 1 Then
									' The 16x14 overlay is placed at (x - 3, y - 23), so it spans
									' y - 23 to y - 9, and its bottom edge meets the body's top at
									' y - 9. Its centre, x - 3 + 8, matches the body's x + 5.
									w1.DrawImage(Me.PicVal3_3_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Val0_0_0_x(i, j) - (16 \ 2) + 5, ch_Teki1_1_V6_Val0_0_0_y(i, j) - (28 \ 2) + 5 - 14), New Size(16, 14)), New Rectangle(New Point(0, 0), New Size(16, 14)), GraphicsUnit.Pixel)
									ch_Teki1_1_V6_Val0_0_0_stf(i, j) = 0
								End If
								w1.Dispose()
								m1.Dispose()
							End If
						End If
					End If
				Next j
			Next i
		End If
	End Sub
	''' <summary>
	''' Draws model V8 bullets in rows 10 and 14 with the 54x54 sprite, scanning columns up to
	''' ch_Teki1_1_V8_Val0_0_0_MAX rather than a fixed 35. There is no outer check on m_Back_No, so
	''' the counter step and the draw step below are each chosen per slot.
	''' </summary>
	Public Sub DrawTeki1_1_V8_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim i As Integer
		Dim j As Integer
		Dim w1 As Graphics
		Dim m1 As Matrix
		
		'敵１－１
		'モデル名 V8_Val0_0_0
		'-----------------------------------------------------------------------------
		'描画 移動
		'－補正設定------------------------------------
		'敵弾 通常弾描画
		'－描画----------------------------------------
		For i = 10 To ch_Teki1_1_MAX
			For j = 0 To ch_Teki1_1_V8_Val0_0_0_MAX
				If ch_Teki1_1_V8_Val0_0_0_active(i, j) = 1 Then
					If ch_Teki1_1_V8_Val0_0_0_bonbon(i, j) = 0 Then
						' When m_Back_No is 100, the slot's acnt counter steps through an
						' eleven-value cycle instead of drawing. A value of 10 becomes 11 and is
						' reset to 0, and any value above 11 is reset straight to 0, so stored
						' values stay in 0 to 10. A negative acnt is neither incremented nor
						' reset.
						If m_Back_No = 100 Then
							If ch_Teki1_1_V8_Val0_0_0_acnt(i, j) >= 0 And ch_Teki1_1_V8_Val0_0_0_acnt(i, j) <= 11 Then ch_Teki1_1_V8_Val0_0_0_acnt(i, j) += 1

							If ch_Teki1_1_V8_Val0_0_0_acnt(i, j) >= 11 Then
								ch_Teki1_1_V8_Val0_0_0_acnt(i, j) = 0
							End If
						End If

						If m_Back_No = 1 Then
							If i = 10 Or i = 14 Then
								m1 = New Matrix
								m1.RotateAt(CInt(-90 + (ch_Teki1_1_V8_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V8_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V8_Val0_0_0_y(i, j) + 5))
								w1 = Graphics.FromImage(CanvasWork)
								w1.Transform = m1
								' The top left (x - 22, y - 22) centres the 54x54 body on the
								' pivot (x + 5, y + 5).
								w1.DrawImage(Me.PicTeki1_0_10_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V8_Val0_0_0_x(i, j) - (54 \ 2) + 5, ch_Teki1_1_V8_Val0_0_0_y(i, j) - (54 \ 2) + 5), New Size(54, 54)), New Rectangle(New Point(0, 0), New Size(54, 54)), GraphicsUnit.Pixel)
								If ch_Teki1_1_V8_Val0_0_0_stf(i, j) = 1 Then
									' The 36x26 overlay is placed at (x - 13, y - 48), so it spans
									' y - 48 to y - 22 and ends at the body's top edge; x - 13 +
									' 18 keeps it centred on x + 5.
									w1.DrawImage(Me.PicTeki1_0_10_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_V8_Val0_0_0_x(i, j) - 13, ch_Teki1_1_V8_Val0_0_0_y(i, j) - (54 \ 2) + 5 - 26), New Size(36, 26)), New Rectangle(New Point(0, 0), New Size(36, 26)), GraphicsUnit.Pixel)
									ch_Teki1_1_V8_Val0_0_0_stf(i, j) = 0
								End If
								w1.Dispose()
								m1.Dispose()
							End If
						End If
					End If
				End If
			Next j
		Next i
	End Sub
	''' <summary>
	''' Draws model V8_1 bullets in rows 26 and 27 with the 42x64 sprite. It uses the same counter
	''' step for m_Back_No 100 and draw step for m_Back_No 1 as the V8 method, over columns 0 to 35.
	''' </summary>
	Public Sub DrawTeki1_1_V8_1_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim i As Integer
		Dim j As Integer
		Dim w1 As Graphics
		Dim m1 As Matrix

		For i = 26 To ch_Teki1_1_MAX
			For j = 0 To 35
				If ch_Teki1_1_V8_1_Val0_0_0_active(i, j) = 1 Then
					If ch_Teki1_1_V8_1_Val0_0_0_bonbon(i, j) = 0 Then
						If m_Back_No = 100 Then
							If ch_Teki1_1_V8_1_Val0_0_0_acnt(i, j) >= 0 And ch_Teki1_1_V8_1_Val0_0_0_acnt(i, j) <= 11 Then ch_Teki1_1_V8_1_Val0_0_0_acnt(i, j) += 1

							If ch_Teki1_1_V8_1_Val0_0_0_acnt(i, j) >= 11 Then
								ch_Teki1_1_V8_1_Val0_0_0_acnt(i, j) = 0
							End If
						End If

						If m_Back_No = 1 Then
							If i = 26 Or i = 27 Then
								m1 = New Matrix
								m1.RotateAt(CInt(-90 + (ch_Teki1_1_V8_1_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V8_1_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V8_1_Val0_0_0_y(i, j) + 5))
								w1 = Graphics.FromImage(CanvasWork)
								w1.Transform = m1
								' The top left (x - 16, y - 27) centres the 42x64 body on the
								' pivot.
								w1.DrawImage(Me.PicTeki1_0_11_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V8_1_Val0_0_0_x(i, j) - (42 \ 2) + 5, ch_Teki1_1_V8_1_Val0_0_0_y(i, j) - (64 \ 2) + 5), New Size(42, 64)), New Rectangle(New Point(0, 0), New Size(42, 64)), GraphicsUnit.Pixel)
								If ch_Teki1_1_V8_1_Val0_0_0_stf(i, j) = 1 Then
									' The flame's bottom meets the body top at y - 27.
									w1.DrawImage(Me.PicTeki1_0_11_Val01_stf01.Image, New Rectangle(New Point(ch_Teki1_1_V8_1_Val0_0_0_x(i, j) - (4 \ 2), ch_Teki1_1_V8_1_Val0_0_0_y(i, j) - (64 \ 2) + 5 - 28), New Size(34, 28)), New Rectangle(New Point(0, 0), New Size(34, 28)), GraphicsUnit.Pixel)
									ch_Teki1_1_V8_1_Val0_0_0_stf(i, j) = 0
								End If
								w1.Dispose()
								m1.Dispose()
							End If
						End If
					End If
				End If
			Next j
		Next i
	End Sub
	''' <summary>
	''' Draws model V18_En bullets in every row from 0 up when m_Back_No is 1, all with the 46x46
	''' sprite; any other value draws nothing.
	''' </summary>
	Public Sub DrawTeki1_1_V18_En_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim i As Integer
		Dim j As Integer
		Dim w1 As Graphics
		Dim m1 As Matrix
			
		'敵１－１
		'モデル名 V18_En_Val0_0_0
		'-----------------------------------------------------------------------------
		'描画 移動	
		'－補正設定------------------------------------
		'敵弾 通常弾描画
		'－描画----------------------------------------
		If m_Back_No = 1 Then
			For i = 0 To ch_Teki1_1_MAX
				For j = 0 To 35
					If ch_Teki1_1_V18_En_Val0_0_0_active(i, j) = 1 Then
						If ch_Teki1_1_V18_En_Val0_0_0_bonbon(i, j) = 0 Then
							If m_Back_No = 100 Then
								If ch_Teki1_1_V18_En_Val0_0_0_acnt(i, j) >= 0 And ch_Teki1_1_V18_En_Val0_0_0_acnt(i, j) <= 11 Then ch_Teki1_1_V18_En_Val0_0_0_acnt(i, j) += 1

								If ch_Teki1_1_V18_En_Val0_0_0_acnt(i, j) >= 11 Then
									ch_Teki1_1_V18_En_Val0_0_0_acnt(i, j) = 0
								End If
							End If

							If m_Back_No = 1 Then
								m1 = New Matrix
								m1.RotateAt(CInt(-90 + (ch_Teki1_1_V18_En_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V18_En_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V18_En_Val0_0_0_y(i, j) + 5))
								w1 = Graphics.FromImage(CanvasWork)
								w1.Transform = m1
								' The top left (x - 18, y - 18) centres the 46x46 body on the
								' pivot.
								w1.DrawImage(Me.PicValh3_1_0.Image, New Rectangle(New Point(ch_Teki1_1_V18_En_Val0_0_0_x(i, j) - (46 \ 2) + 5, ch_Teki1_1_V18_En_Val0_0_0_y(i, j) - (46 \ 2) + 5), New Size(46, 46)), New Rectangle(New Point(0, 0), New Size(46, 46)), GraphicsUnit.Pixel)
								If ch_Teki1_1_V18_En_Val0_0_0_stf(i, j) = 1 Then
									' The overlay's top left works out to (x - 7, y - 46), centred
									' on x + 5. DrawImage scales the 24x28 source region into the
									' 24x18 destination, so the image is drawn 18 pixels tall and
									' spans y - 46 to y - 28.
									w1.DrawImage(Me.PicValh3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V18_En_Val0_0_0_x(i, j) - (46 \ 2) + 5 + (22 \ 2), ch_Teki1_1_V18_En_Val0_0_0_y(i, j) - (46 \ 2) + 5 - 28), New Size(24, 18)), New Rectangle(New Point(0, 0), New Size(24, 28)), GraphicsUnit.Pixel)
									ch_Teki1_1_V18_En_Val0_0_0_stf(i, j) = 0
								End If
								w1.Dispose()
								m1.Dispose()
							End If
						End If
					End If
				Next j
			Next i
		End If
	End Sub
	''' <summary>
	''' Draws model V18_108 bullets, which have 108 slots per row. For m_Back_No 4, rows 15-18,
	''' 22-25 and 46-48 each get their own sprite; for m_Back_No 5, rows 19-21 and 46-48 do, so rows
	''' 46-48 change sprite with the value. No other rows are drawn here. Every group reuses the
	''' overlay sprite and rectangle from V18_En, which are computed from a 46-pixel body.
	''' </summary>
	Public Sub DrawTeki1_1_V18_108_En_Val0_0_0(ByVal CanvasWork As Bitmap)
		Dim i As Integer
		Dim j As Integer
		Dim w1 As Graphics
		Dim m1 As Matrix
		
		'敵１－１
		'モデル名 V18_108_En_Val0_0_0
		'-----------------------------------------------------------------------------
		'描画 移動	
		'－補正設定------------------------------------
		'敵弾 通常弾描画
		'－描画----------------------------------------
		If m_Back_No = 4 Then
			' Rows 15 to 18 use the 18x42 sprite, with its top left at (x - 4, y - 16).
			For i = 15 To 18
				For j = 0 To 107
					If ch_Teki1_1_V18_108_En_Val0_0_0_active(i, j) = 1 Then
						If ch_Teki1_1_V18_108_En_Val0_0_0_bonbon(i, j) = 0 Then
							If m_Back_No = 4 Then
								m1 = New Matrix
								m1.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) + 5))
								w1 = Graphics.FromImage(CanvasWork)
								w1.Transform = m1
								w1.DrawImage(Me.PicSt4_Ktf0_3_Val03.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) - (18 \ 2) + 5, ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) - (42 \ 2) + 5), New Size(18, 42)), New Rectangle(New Point(0, 0), New Size(18, 42)), GraphicsUnit.Pixel)
								If ch_Teki1_1_V18_108_En_Val0_0_0_stf(i, j) = 1 Then
									' This is the same overlay rectangle as in V18_En, (x - 7, y -
									' 46) at 24x18, placed independently of this group's 18x42
									' body, whose top is at y - 16.
									w1.DrawImage(Me.PicValh3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) - (46 \ 2) + 5 + (22 \ 2), ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) - (46 \ 2) + 5 - 28), New Size(24, 18)), New Rectangle(New Point(0, 0), New Size(24, 28)), GraphicsUnit.Pixel)
									ch_Teki1_1_V18_108_En_Val0_0_0_stf(i, j) = 0
								End If
								w1.Dispose()
								m1.Dispose()
							End If
						End If
					End If
				Next j
			Next i
			
			' Rows 22 to 25 use the 20x32 sprite, with its top left at (x - 5, y - 11).
			For i = 22 To 25
				For j = 0 To 107
					If ch_Teki1_1_V18_108_En_Val0_0_0_active(i, j) = 1 Then
						If ch_Teki1_1_V18_108_En_Val0_0_0_bonbon(i, j) = 0 Then
							If m_Back_No = 4 Then
								m1 = New Matrix
								m1.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) + 5))
								w1 = Graphics.FromImage(CanvasWork)
								w1.Transform = m1
								w1.DrawImage(Me.PicSt4_Ktf2_4_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) - (20 \ 2) + 5, ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) - (32 \ 2) + 5), New Size(20, 32)), New Rectangle(New Point(0, 0), New Size(20, 32)), GraphicsUnit.Pixel)
								If ch_Teki1_1_V18_108_En_Val0_0_0_stf(i, j) = 1 Then
									w1.DrawImage(Me.PicValh3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) - (46 \ 2) + 5 + (22 \ 2), ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) - (46 \ 2) + 5 - 28), New Size(24, 18)), New Rectangle(New Point(0, 0), New Size(24, 28)), GraphicsUnit.Pixel)
									ch_Teki1_1_V18_108_En_Val0_0_0_stf(i, j) = 0
								End If
								w1.Dispose()
								m1.Dispose()
							End If
						End If
					End If
				Next j
			Next i
			
			' Rows 46 to 48 use the 18x46 sprite here, with its top left at (x - 4, y - 18); when
			' m_Back_No is 5 the same rows get a different sprite.
			For i = 46 To 48
				For j = 0 To 107
					If ch_Teki1_1_V18_108_En_Val0_0_0_active(i, j) = 1 Then
						If ch_Teki1_1_V18_108_En_Val0_0_0_bonbon(i, j) = 0 Then
							If m_Back_No = 4 Then
								m1 = New Matrix
								m1.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) + 5))
								w1 = Graphics.FromImage(CanvasWork)
								w1.Transform = m1
								w1.DrawImage(Me.PicSt4_Ktf4_3_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) - (18 \ 2) + 5, ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) - (46 \ 2) + 5), New Size(18, 46)), New Rectangle(New Point(0, 0), New Size(18, 46)), GraphicsUnit.Pixel)
								If ch_Teki1_1_V18_108_En_Val0_0_0_stf(i, j) = 1 Then
									w1.DrawImage(Me.PicValh3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) - (46 \ 2) + 5 + (22 \ 2), ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) - (46 \ 2) + 5 - 28), New Size(24, 18)), New Rectangle(New Point(0, 0), New Size(24, 28)), GraphicsUnit.Pixel)
									ch_Teki1_1_V18_108_En_Val0_0_0_stf(i, j) = 0
								End If
								w1.Dispose()
								m1.Dispose()
							End If
						End If
					End If
				Next j
			Next i
		End If
		'-----------------------------------------------------------------------------
		If m_Back_No = 5 Then
			' Rows 19 to 21 use the 20x40 sprite, with its top left at (x - 5, y - 15); these rows
			' are drawn only when m_Back_No is 5.
			For i = 19 To 21
				For j = 0 To 107
					If ch_Teki1_1_V18_108_En_Val0_0_0_active(i, j) = 1 Then
						If ch_Teki1_1_V18_108_En_Val0_0_0_bonbon(i, j) = 0 Then
							If m_Back_No = 5 Then
								m1 = New Matrix
								m1.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) + 5))
								w1 = Graphics.FromImage(CanvasWork)
								w1.Transform = m1
								w1.DrawImage(Me.PicSt5_S_Ktf2_5_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) - (20 \ 2) + 5, ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) - (40 \ 2) + 5), New Size(20, 40)), New Rectangle(New Point(0, 0), New Size(20, 40)), GraphicsUnit.Pixel)
								If ch_Teki1_1_V18_108_En_Val0_0_0_stf(i, j) = 1 Then
									w1.DrawImage(Me.PicValh3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) - (46 \ 2) + 5 + (22 \ 2), ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) - (46 \ 2) + 5 - 28), New Size(24, 18)), New Rectangle(New Point(0, 0), New Size(24, 28)), GraphicsUnit.Pixel)
									ch_Teki1_1_V18_108_En_Val0_0_0_stf(i, j) = 0
								End If
								w1.Dispose()
								m1.Dispose()
							End If
						End If
					End If
				Next j
			Next i

			' Rows 46 to 48 again, now with the 26x54 sprite and its top left at (x - 8, y - 22).
			For i = 46 To 48
				For j = 0 To 107
					If ch_Teki1_1_V18_108_En_Val0_0_0_active(i, j) = 1 Then
						If ch_Teki1_1_V18_108_En_Val0_0_0_bonbon(i, j) = 0 Then
							If m_Back_No = 5 Then
								m1 = New Matrix
								m1.RotateAt(CInt(-90 + (ch_Teki1_1_V18_108_En_Val0_0_0_dr(i, j) * 180 / Math.PI)), New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) + 5))
								w1 = Graphics.FromImage(CanvasWork)
								w1.Transform = m1
								w1.DrawImage(Me.PicSt5_S_Ktf5_3_Val0_0.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) - (26 \ 2) + 5, ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) - (54 \ 2) + 5), New Size(26, 54)), New Rectangle(New Point(0, 0), New Size(26, 54)), GraphicsUnit.Pixel)
								If ch_Teki1_1_V18_108_En_Val0_0_0_stf(i, j) = 1 Then
									w1.DrawImage(Me.PicValh3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) - (46 \ 2) + 5 + (22 \ 2), ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) - (46 \ 2) + 5 - 28), New Size(24, 18)), New Rectangle(New Point(0, 0), New Size(24, 28)), GraphicsUnit.Pixel)
									ch_Teki1_1_V18_108_En_Val0_0_0_stf(i, j) = 0
								End If
								w1.Dispose()
								m1.Dispose()
							End If
						End If
					End If
				Next j
			Next i
		End If
	End Sub
End Class
