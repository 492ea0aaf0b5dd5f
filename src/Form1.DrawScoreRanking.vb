' Draws an animated score-ranking panel onto a supplied bitmap, and separately repeats an image
' down a vertical column. DrawScoreRanking1_1_1 reads the shared m_Back_No, m_GameTime and m_Score
' on every call and draws only what belongs to the current frame, so the bars animate only if it
' is called each frame while m_GameTime advances. The three Draw_Ptn_Kz_Str routines share the
' ch_StaffRoll1_1_Px/Py anchor and the m_Kz_Stfr_On switch, and differ only in offset and scaled
' size. Each routine that draws opens its own Graphics on the bitmap and disposes it before
' returning.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Anchor point read by the three Draw_Ptn_Kz_Str routines; none of the code here changes it,
	''' so the column moves only when other code updates it.
	''' </summary>
	Public ch_StaffRoll1_1_Px As Integer
	Public ch_StaffRoll1_1_Py As Integer
	Public ch_StaffRoll1_1_Dx, ch_StaffRoll1_1_Dy As Integer
	
	''' <summary>
	''' Each call draws one frame of the panel: a title bar and up to seven score rows, each row
	''' being a PicRanking0_1 strip plus a line of text. Every element opens, holds and closes on
	''' its own frame window, and each row opens 20 frames after the one above and closes 10 frames
	''' earlier, so the panel builds top down and collapses bottom up.
	''' </summary>
	Public Sub DrawScoreRanking1_1_1(ByVal CanvasWork As Bitmap)
		
		
		' Outside these backgrounds and the 5200-5800 window nothing is drawn and no GDI objects
		' are created; every threshold below falls inside this window, from 5282 to 5771.
		If (m_Back_No >= 1 And m_Back_No <= 7) Then
			
			If (m_GameTime >= 5200 And m_GameTime <= 5800) Then
				
				Dim g_SCORE_END_TIME As Integer
				Dim g_SCORE_RANK_TOPTIME As Integer
				
				Dim Mx0 As Integer
				Dim My0 As Integer
				
				' Thresholds are written as an offset plus g_SCORE_RANK_TOPTIME, and the closing
				' ones also subtract g_SCORE_END_TIME, so changing either constant moves the open
				' or close of every element at once; results must stay inside the outer 5200-5800
				' gate or part of the animation is never drawn.
				g_SCORE_END_TIME = 430
				g_SCORE_RANK_TOPTIME = 5071
				
				' Panel origin; every bar and text position below is an offset from this point.
				Mx0 = 270
				My0 = 360
				
				Dim ScoreSTR00 As String
				Dim ScoreFont00 As Font
				Dim ScoreBrush00 As SolidBrush
				Dim ScorePoint00 As Point
				
				
				ScoreFont00 = New Font("Geneva", 10, System.Drawing.FontStyle.Bold)
				ScoreBrush00 = New SolidBrush(System.Drawing.Color.Yellow)
				
				' Title text sits 20 px right of and 3 px below the title bar's top-left corner
				' (Mx0+75, My0+27).
				ScorePoint00 = New Point((Mx0) + 110 - 15, (My0 + 30))
				Dim g As Graphics = Graphics.FromImage(CanvasWork)
				
				' Title bar grows rightward by 20 px per frame: at m_GameTime 5286 the width is 20
				' x (5286 - 5282) = 80. On the first frame the width is 0, and it reaches 180 at
				' 5291, after which the full 200 px bar takes over at 5292.
				If (m_GameTime >= (211 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (220 + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 90 - 15, (My0 + 27), 20 * ((m_GameTime - (211 + g_SCORE_RANK_TOPTIME))), 22)
				End If
				If (m_GameTime >= (221 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1120 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 90 - 15, (My0 + 27), 200, 22)
				End If
				' Closing mirror of the growth: from 5762 to 5771 the width falls 200, 180, and so
				' on down to 20, and after 5771 no title bar is drawn.
				If (m_GameTime >= (1121 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1130 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 90 - 15, (My0 + 27), 200 - 20 * ((m_GameTime - (1121 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME))), 22)
				End If
				
				' The text uses the same window as the full-width bar (5292-5761), so it appears
				' only while the bar is complete.
				If (m_GameTime >= (221 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1120 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawString("SCORE RANKING", ScoreFont00, ScoreBrush00, ScorePoint00)
				End If
				
				
				Dim ScoreFont01 As Font
				Dim ScoreFont02 As Font
				Dim ScoreBrush01 As SolidBrush
				Dim ScorePoint01 As Point
				Dim ScorePoint02 As Point
				Dim ScorePoint03 As Point
				Dim ScorePoint04 As Point
				Dim ScorePoint05 As Point
				Dim ScorePoint06 As Point
				Dim ScorePoint07 As Point
				Dim ScorePoint08 As Point
				Dim ScorePoint09 As Point
				Dim ScorePoint10 As Point
				Dim ScorePoint11 As Point
				Dim ScorePoint12 As Point
				
				ScoreFont01 = New Font("Geneva", 8, System.Drawing.FontStyle.Bold)
				ScoreFont02 = New Font("Geneva", 20, System.Drawing.FontStyle.Bold)
				
				ScoreBrush01 = New SolidBrush(System.Drawing.Color.Cyan)
				
				' Text origins step 5 px right and 20 px down per row, matching the bars, so each
				' line starts 10 px right of and 4 px below its bar's top-left corner.
				ScorePoint01 = New Point((Mx0) + 20 + 5, (My0 + 60))
				ScorePoint02 = New Point((Mx0) + 20 + 10, (My0 + 80))
				ScorePoint03 = New Point((Mx0) + 20 + 15, (My0 + 100))
				ScorePoint04 = New Point((Mx0) + 20 + 20, (My0 + 120))
				ScorePoint05 = New Point((Mx0) + 20 + 25, (My0 + 140))
				ScorePoint06 = New Point((Mx0) + 20 + 30, (My0 + 160))
				ScorePoint07 = New Point((Mx0) + 20 + 35, (My0 + 180))
				ScorePoint08 = New Point((Mx0) + 20 + 40, (My0 + 200))
				ScorePoint09 = New Point((Mx0) + 20 + 45, (My0 + 220))
				ScorePoint10 = New Point((Mx0) + 20 + 50, (My0 + 240))
				ScorePoint11 = New Point((Mx0) + 20 + 55, (My0 + 260))
				ScorePoint12 = New Point((Mx0) + 20 + 60, (My0 + 280))
				
				' Odd rows slide in from the right. As the width rises by 20 per frame, x falls by
				' 20, so the right edge stays at Mx0+215 (485) while the left edge moves from 485
				' to 305 over frames 5302-5311.
				If (m_GameTime >= (231 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (240 + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 210 + 5 - 20 * ((m_GameTime - (231 + g_SCORE_RANK_TOPTIME))), (My0 + 26 + 30), 20 * ((m_GameTime - (231 + g_SCORE_RANK_TOPTIME))), 22)
				End If
				If (m_GameTime >= (241 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1110 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 10 + 5, (My0 + 26 + 30), 200, 22)
				End If
				' Shrinking keeps the same right edge: three frames in, x = Mx0+15+60 = 345 and
				' the width is 140, so the bar still ends at 485.
				If (m_GameTime >= (1111 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1120 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 10 + 5 + 20 * ((m_GameTime - (1111 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME))), (My0 + 26 + 30), 200 - 20 * ((m_GameTime - (1111 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME))), 22)
				End If
				
				If (m_GameTime >= (241 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1110 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					' Str puts a leading space before a non-negative number, so the value appears
					' one space after the colon.
					g.DrawString("SC_NO_01 : " & Str(m_Score), ScoreFont01, ScoreBrush01, ScorePoint01)
				End If
				
				' Even rows grow and shrink with their left edge fixed at the row's x, in the same
				' way as the title bar.
				If (m_GameTime >= (251 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (260 + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 10 + 10, (My0 + 26 + 30 + 20), 20 * ((m_GameTime - (251 + g_SCORE_RANK_TOPTIME))), 22)
				End If
				If (m_GameTime >= (261 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1100 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 10 + 10, (My0 + 26 + 30 + 20), 200, 22)
				End If
				If (m_GameTime >= (1101 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1110 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 10 + 10, (My0 + 26 + 30 + 20), 200 - 20 * ((m_GameTime - (1101 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME))), 22)
				End If
				
				' Each row's text shares its full-bar window. Row 2 shows from 5332 to 5741, 20
				' frames later and 10 frames shorter than row 1 (5312-5751).
				If (m_GameTime >= (261 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1100 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					' Row n shows m_Score minus (n-1) x 322.
					g.DrawString("SC_NO_02 : " & Str(m_Score - 322), ScoreFont01, ScoreBrush01, ScorePoint02)
				End If
				
				If (m_GameTime >= (271 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (280 + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 210 + 15 - 20 * ((m_GameTime - (271 + g_SCORE_RANK_TOPTIME))), (My0 + 26 + 30 + 40), 20 * ((m_GameTime - (271 + g_SCORE_RANK_TOPTIME))), 22)
				End If
				If (m_GameTime >= (281 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1090 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 10 + 15, (My0 + 26 + 30 + 40), 200, 22)
				End If
				If (m_GameTime >= (1091 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1100 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 10 + 15 + 20 * ((m_GameTime - (1091 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME))), (My0 + 26 + 30 + 40), 200 - 20 * ((m_GameTime - (1091 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME))), 22)
				End If
				
				If (m_GameTime >= (281 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1090 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					' When m_Score is smaller than a row's offset, that row shows a negative
					' value, since nothing clamps the subtraction.
					g.DrawString("SC_NO_03 : " & Str(m_Score - 644), ScoreFont01, ScoreBrush01, ScorePoint03)
				End If
				
				If (m_GameTime >= (291 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (300 + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 10 + 20, (My0 + 26 + 30 + 60), 20 * ((m_GameTime - (291 + g_SCORE_RANK_TOPTIME))), 22)
				End If
				If (m_GameTime >= (301 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1080 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 10 + 20, (My0 + 26 + 30 + 60), 200, 22)
				End If
				If (m_GameTime >= (1081 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1090 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 10 + 20, (My0 + 26 + 30 + 60), 200 - 20 * ((m_GameTime - (1081 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME))), 22)
				End If
				
				If (m_GameTime >= (301 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1080 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawString("SC_NO_04 : " & Str(m_Score - 966), ScoreFont01, ScoreBrush01, ScorePoint04)
				End If
				
				If (m_GameTime >= (311 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (320 + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 210 + 25 - 20 * ((m_GameTime - (311 + g_SCORE_RANK_TOPTIME))), (My0 + 26 + 30 + 80), 20 * ((m_GameTime - (311 + g_SCORE_RANK_TOPTIME))), 22)
				End If
				If (m_GameTime >= (321 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1070 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 10 + 25, (My0 + 26 + 30 + 80), 200, 22)
				End If
				If (m_GameTime >= (1071 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1080 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 10 + 25 + 20 * ((m_GameTime - (1071 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME))), (My0 + 26 + 30 + 80), 200 - 20 * ((m_GameTime - (1071 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME))), 22)
				End If
				
				If (m_GameTime >= (321 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1070 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawString("SC_NO_05 : " & Str(m_Score - 1288), ScoreFont01, ScoreBrush01, ScorePoint05)
				End If
				
				If (m_GameTime >= (331 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (340 + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 10 + 30, (My0 + 26 + 30 + 100), 20 * ((m_GameTime - (331 + g_SCORE_RANK_TOPTIME))), 22)
				End If
				If (m_GameTime >= (341 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1060 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 10 + 30, (My0 + 26 + 30 + 100), 200, 22)
				End If
				If (m_GameTime >= (1061 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1070 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 10 + 30, (My0 + 26 + 30 + 100), 200 - 20 * ((m_GameTime - (1061 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME))), 22)
				End If
				
				If (m_GameTime >= (341 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1060 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawString("SC_NO_06 : " & Str(m_Score - 1610), ScoreFont01, ScoreBrush01, ScorePoint06)
				End If
				
				If (m_GameTime >= (351 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (360 + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 210 + 35 - 20 * ((m_GameTime - (351 + g_SCORE_RANK_TOPTIME))), (My0 + 26 + 30 + 120), 20 * ((m_GameTime - (351 + g_SCORE_RANK_TOPTIME))), 22)
				End If
				If (m_GameTime >= (361 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1050 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 10 + 35, (My0 + 26 + 30 + 120), 200, 22)
				End If
				If (m_GameTime >= (1051 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1060 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					g.DrawImage(PicRanking0_1.Image, (Mx0) + 10 + 35 + 20 * ((m_GameTime - (1051 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME))), (My0 + 26 + 30 + 120), 200 - 20 * ((m_GameTime - (1051 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME))), 22)
				End If
				
				If (m_GameTime >= (361 + g_SCORE_RANK_TOPTIME)) And (m_GameTime <= (1050 - (g_SCORE_END_TIME) + g_SCORE_RANK_TOPTIME)) Then
					' Row 7 is the last row drawn; its text shows from 5432 to 5691, so it is the
					' first to disappear.
					g.DrawString("SC_NO_07 : " & Str(m_Score - 1932), ScoreFont01, ScoreBrush01, ScorePoint07)
				End If
				
				' Fonts, brushes and the Graphics are created anew on every drawn frame, so all of
				' them are disposed here to release their GDI handles before the next call.
				g.Dispose()
				ScoreFont00.Dispose()
				ScoreBrush00.Dispose()
				ScoreFont01.Dispose()
				ScoreFont02.Dispose()
				ScoreBrush01.Dispose()
			End If
		End If
	End Sub
	
	'----- Private_2017_0805_02_Start -----
	
	Public Sub Draw_Ptn_Kz_Str_J1_0(ByVal CanvasWork As Bitmap, ByVal Img01 As Image)
		
		' When m_Kz_Stfr_On is 1, Img01 is drawn thirteen times down a column; any other value
		' draws nothing. Copies are 180x120 and placed 160 px apart, leaving a 40 px gap, so the
		' column spans from Py-50 to Py+1990 (Py-50 + 12 x 160 + 120).
		Dim i As Integer
		
		If (m_Kz_Stfr_On = 1) Then
			
			Dim g As Graphics = Graphics.FromImage(CanvasWork)
			For i = 0 To 12
				
				' Each copy is centred vertically on Py+10+160i (Py-50 plus half of 120), and J2_0
				' and J3_0 keep that centre with their own sizes. Img01 must not be Nothing,
				' because Graphics.DrawImage throws on a null image.
				g.DrawImage(Img01, ch_StaffRoll1_1_Px - 56, ch_StaffRoll1_1_Py + (160 * i) - 50, 180, 120)
				
			Next i
			g.Dispose()
			
		End If
		
	End Sub
	
	''' <summary>
	''' Same column as J1_0, but 240 px wide and shifted 50 px further left; copies keep the 120 px
	''' height and the 40 px gaps.
	''' </summary>
	Public Sub Draw_Ptn_Kz_Str_J2_0(ByVal CanvasWork As Bitmap, ByVal Img01 As Image)
		
		Dim i As Integer
		
		If (m_Kz_Stfr_On = 1) Then
			
			Dim g As Graphics = Graphics.FromImage(CanvasWork)
			For i = 0 To 12
				
				' The horizontal centre of each copy is Px+14 (Px-106 + 120), against Px+34 for
				' J1_0.
				g.DrawImage(Img01, ch_StaffRoll1_1_Px - 106, ch_StaffRoll1_1_Py + (160 * i) - 50, 240, 120)
				
			Next i
			g.Dispose()
			
		End If
		
	End Sub
	
	''' <summary>
	''' Same column with 160x150 copies; at 160 px spacing the gap between copies shrinks to 10 px.
	''' </summary>
	Public Sub Draw_Ptn_Kz_Str_J3_0(ByVal CanvasWork As Bitmap, ByVal Img01 As Image)
		
		Dim i As Integer
		
		If (m_Kz_Stfr_On = 1) Then
			
			Dim g As Graphics = Graphics.FromImage(CanvasWork)
			For i = 0 To 12
				
				' The -65 offset is half of 150 minus 10, which keeps the vertical centre at
				' Py+10+160i like the other two routines; the horizontal centre is Px-28.
				g.DrawImage(Img01, ch_StaffRoll1_1_Px - 108, ch_StaffRoll1_1_Py + (160 * i) - 65, 160, 150)
				
			Next i
			g.Dispose()
			
		End If
		
	End Sub
	
	'----- Private_2017_0805_02_End -----
	
End Class
