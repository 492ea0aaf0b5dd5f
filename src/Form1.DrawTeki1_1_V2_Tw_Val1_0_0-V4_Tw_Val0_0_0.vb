' Draws the rotated sprites of two enemy groups onto a shared canvas bitmap, picking both the
' table rows and the sprite images by the current stage number m_Back_No. Each Sub walks fixed row
' ranges of its own set of parallel two-dimensional tables (active, bonbon, x, y, dr, stf, acnt),
' all indexed (i, j), and draws only entries whose active value is 1 and bonbon value is 0. For
' each such entry it builds a rotation matrix about (x + 5, y + 5) and opens a Graphics on the
' canvas with that transform. It then draws the sprite and, if flagged, an 18x18 overlay, and
' disposes both objects before moving to the next entry. The stf flag is consumed here: it is
' cleared right after its overlay is drawn. System.Math is imported for PI in the radian-to-degree
' conversion.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "宣言"
#End Region

#Region "敵キャラクタ1_1 ソフトウェア制御パターン定義 Type定義"
    '敵キャラクタ1-1パターン定義 Type2
    '敵キャラクタ1-1パターン定義 Type4
#End Region

#Region "敵キャラクタ1_1　ソフトウェア制御パターン描画メソッド"
    ''' <summary>
    ''' Draws the V2 group, each row holding slots 0 to 19. Stages 1 and 2 draw rows 19-21 and
    ''' 28-30, stage 4 draws rows 19-21, and stage 5 draws rows 46-48; any other stage number draws
    ''' nothing. The same row number maps to different images on different stages, so a row's sprite
    ''' is defined only together with m_Back_No.
    ''' </summary>
    Sub DrawTeki1_1_V2_Tw_Val1_0_0(ByVal CanvasWork As Bitmap) '敵キャラクタ1-1パターン　パイプフレーム
        ' g and m are created and disposed again for every drawn entry, so neither keeps state
        ' between entries or between calls.
        Dim g As Graphics
        Dim m As System.Drawing.Drawing2D.Matrix

        '原点テスト　アニメーション
        If m_Back_No = 1 Then 'ステージ①
            'V2_Tw_Val1_0_0      全周ケム細 ※シンプル　その①
            For i As Integer = 19 To 21
                ' j runs to 19, so every V2 table needs a second-dimension upper bound of at least
                ' 19, or this loop throws an index exception.
                For j As Integer = 0 To 19
                    ' Only slots whose active value is exactly 1 are drawn; 0 or any other value
                    ' skips the slot with no drawing and no change to its flags.
                    If ch_Teki1_1_V2_Tw_Val1_0_0_active(i, j) = 1 Then
                        ' A slot that is active but has a nonzero bonbon value is also left off
                        ' the canvas by this method.
                        If ch_Teki1_1_V2_Tw_Val1_0_0_bonbon(i, j) = 0 Then
                            If m_Back_No = 100 Then
                                'アニメーションテーブル
                                If ch_Teki1_1_V2_Tw_Val1_0_0_acnt(i, j) >= 0 And ch_Teki1_1_V2_Tw_Val1_0_0_acnt(i, j) <= 11 Then
                                    ch_Teki1_1_V2_Tw_Val1_0_0_acnt(i, j) += 1
                                End If
                                If ch_Teki1_1_V2_Tw_Val1_0_0_acnt(i, j) >= 11 Then
                                    ch_Teki1_1_V2_Tw_Val1_0_0_acnt(i, j) = 0
                                End If
                            End If
                            If m_Back_No = 1 And i >= 19 And i <= 21 Then
                                m = New System.Drawing.Drawing2D.Matrix
                                ' dr is read as radians, converted to degrees, offset by -90, then
                                ' rounded to whole degrees by CInt. For example, dr = PI/2 gives
                                ' -90 + 90 = 0, no rotation; dr = PI gives 90, a quarter turn
                                ' clockwise on screen because y grows downward; dr = 0 gives -90.
                                ' The pivot (x + 5, y + 5) is the centre of every destination
                                ' rectangle in this file, so sprites turn in place.
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V2_Tw_Val1_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) + 5, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) + 5))
                                ' Each entry gets its own Graphics so that it can have its own
                                ' transform. Drawing goes straight into CanvasWork, so the
                                ' caller's bitmap is changed in place.
                                g = Graphics.FromImage(CanvasWork)
                                g.Transform = m

                                'パイプフレーム
                                g.DrawImage(PicKtf1_6_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) - 3, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) - 18), New Size(16, 46)), New Rectangle(New Point(0, 0), New Size(16, 46)), GraphicsUnit.Pixel)

                                '補正テスト。Stage3のtwinbee
                                If ch_Teki1_1_V2_Tw_Val1_0_0_stf(i, j) = 1 Then
                                    ' The overlay is 18x18 at (x - 4, y - 28), so its centre is at
                                    ' (x + 5, y - 19), 24 pixels above the pivot. Because it goes
                                    ' through the same transform, it stays on the sprite's rotated
                                    ' axis.
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) - 4, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ' Setting stf back to 0 right after drawing means the overlay
                                    ' shows for one call each time the flag is raised. It returns
                                    ' only if stf is set to 1 again while the slot is still drawn.
                                    ch_Teki1_1_V2_Tw_Val1_0_0_stf(i, j) = 0
                                End If
                                ' Disposing per entry keeps at most one Graphics and one Matrix
                                ' open at a time, and the transform never carries over to the next
                                ' sprite.
                                g.Dispose()
                                m.Dispose()

                            End If
                        End If
                    End If
                Next
            Next

            'V2_Tw_Val1_1_0      小型戦闘機 エリア5No1
            For i As Integer = 28 To 30
                ' This band runs after rows 19-21, so wherever the two bands overlap on screen,
                ' these sprites are painted on top.
                For j As Integer = 0 To 19
                    If ch_Teki1_1_V2_Tw_Val1_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V2_Tw_Val1_0_0_bonbon(i, j) = 0 Then
                            If m_Back_No = 1 And i >= 28 And i <= 30 Then
                                m = New System.Drawing.Drawing2D.Matrix
                                ' Same angle and pivot rule as the first band; only the image and
                                ' its offsets differ.
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V2_Tw_Val1_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) + 5, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                ' The 42x38 sprite drawn next sits at (x - 16, y - 14), which puts
                                ' its centre on the pivot: -16 + 21 = 5 and -14 + 19 = 5.
                                g.Transform = m

                                '黄色4
                                g.DrawImage(PicKtk0_3_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) - 16, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) - 14), New Size(42, 38)), New Rectangle(New Point(0, 0), New Size(42, 38)), GraphicsUnit.Pixel)

                                '補正テスト。Stage3のtwinbee
                                If ch_Teki1_1_V2_Tw_Val1_0_0_stf(i, j) = 1 Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) - 4, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_Tw_Val1_0_0_stf(i, j) = 0
                                End If
                                g.Dispose()
                                m.Dispose()

                            End If
                        End If
                    End If
                Next
            Next
        End If

        ' Stage 2 draws the same row bands as stage 1, 19-21 and 28-30, but with different images,
        ' so the same table entries look different per stage.
        If m_Back_No = 2 Then 'ステージ②
            'V2_Tw_Val1_0_0      全周ケム細 ※シンプル　その②
            For i As Integer = 19 To 21
                For j As Integer = 0 To 19
                    If ch_Teki1_1_V2_Tw_Val1_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V2_Tw_Val1_0_0_bonbon(i, j) = 0 Then
                            If m_Back_No = 2 And i >= 19 And i <= 21 Then
                                m = New System.Drawing.Drawing2D.Matrix
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V2_Tw_Val1_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) + 5, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                ' The 68x58 sprite below is placed at (x - 29, y - 24). Half its
                                ' size is (34, 29), which lands its centre on (x + 5, y + 5).
                                g.Transform = m

                                'Stage1 Boss　黄色4
                                g.DrawImage(PicKtf4_7_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) - 29, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) - 24), New Size(68, 58)), New Rectangle(New Point(0, 0), New Size(68, 58)), GraphicsUnit.Pixel)

                                '補正テスト。Stage3のtwinbee
                                If ch_Teki1_1_V2_Tw_Val1_0_0_stf(i, j) = 1 Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) - 4, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_Tw_Val1_0_0_stf(i, j) = 0
                                End If
                                g.Dispose()
                                m.Dispose()
                            End If
                        End If
                    End If
                Next
            Next

            'V2_Tw_Val1_1_0      小型戦闘機 エリア5No1
            For i As Integer = 28 To 30
                For j As Integer = 0 To 19
                    If ch_Teki1_1_V2_Tw_Val1_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V2_Tw_Val1_0_0_bonbon(i, j) = 0 Then
                            If m_Back_No = 2 And i >= 28 And i <= 30 Then
                                m = New System.Drawing.Drawing2D.Matrix
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V2_Tw_Val1_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) + 5, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                ' The 22x44 sprite below is at (x - 6, y - 17); its centre is x -
                                ' 6 + 11 = x + 5 and y - 17 + 22 = y + 5.
                                g.Transform = m

                                'Stage1 Boss　黄色4
                                g.DrawImage(PicKtk1_3_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) - 6, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) - 17), New Size(22, 44)), New Rectangle(New Point(0, 0), New Size(22, 44)), GraphicsUnit.Pixel)

                                '補正テスト。Stage3のtwinbee
                                If ch_Teki1_1_V2_Tw_Val1_0_0_stf(i, j) = 1 Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) - 4, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_Tw_Val1_0_0_stf(i, j) = 0
                                End If
                                g.Dispose()
                                m.Dispose()
                            End If
                        End If
                    End If
                Next
            Next
        End If

        ' Stage 4 draws only rows 19-21 of this group; active entries in rows 28-30 are not drawn
        ' on this stage.
        If m_Back_No = 4 Then 'ステージ④
            'V2_Tw_Val1_0_0      全周ケム細 ※シンプル　その①
            For i As Integer = 19 To 21
                For j As Integer = 0 To 19
                    If ch_Teki1_1_V2_Tw_Val1_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V2_Tw_Val1_0_0_bonbon(i, j) = 0 Then
                            If m_Back_No = 4 And i >= 19 And i <= 21 Then
                                m = New System.Drawing.Drawing2D.Matrix
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V2_Tw_Val1_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) + 5, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                ' The 26x52 sprite below is at (x - 8, y - 21), centring it at x -
                                ' 8 + 13 = x + 5 and y - 21 + 26 = y + 5.
                                g.Transform = m

                                'Stage1 Boss　黄色4
                                g.DrawImage(PicSt4_Ktf1_10_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) - 8, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) - 21), New Size(26, 52)), New Rectangle(New Point(0, 0), New Size(26, 52)), GraphicsUnit.Pixel)

                                '補正テスト。Stage3のtwinbee
                                If ch_Teki1_1_V2_Tw_Val1_0_0_stf(i, j) = 1 Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) - 4, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_Tw_Val1_0_0_stf(i, j) = 0
                                End If
                                g.Dispose()
                                m.Dispose()
                            End If
                        End If
                    End If
                Next
            Next
        End If

        ' Stage 5 uses rows 46-48, so the V2 tables need a first-dimension upper bound of at least
        ' 48.
        If m_Back_No = 5 Then 'ステージ⑤
            'V2_Tw_Val1_0_0      全周ケム細 ※シンプル　その①
            For i As Integer = 46 To 48
                For j As Integer = 0 To 19
                    If ch_Teki1_1_V2_Tw_Val1_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V2_Tw_Val1_0_0_bonbon(i, j) = 0 Then
                            If m_Back_No = 5 And i >= 46 And i <= 48 Then
                                m = New System.Drawing.Drawing2D.Matrix
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V2_Tw_Val1_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) + 5, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                ' This uses the same image as stage 4, but with a 22-pixel-wide
                                ' source and destination placed at x - 6. The x offset follows the
                                ' width so the centre stays at x + 5 (-6 + 11); the height and y
                                ' offset match stage 4.
                                g.Transform = m

                                'Stage1 Boss　黄色4
                                g.DrawImage(PicSt4_Ktf1_10_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) - 6, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) - 21), New Size(22, 52)), New Rectangle(New Point(0, 0), New Size(22, 52)), GraphicsUnit.Pixel)

                                '補正テスト。Stage3のtwinbee
                                If ch_Teki1_1_V2_Tw_Val1_0_0_stf(i, j) = 1 Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V2_Tw_Val1_0_0_x(i, j) - 4, ch_Teki1_1_V2_Tw_Val1_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V2_Tw_Val1_0_0_stf(i, j) = 0
                                End If
                                g.Dispose()
                                m.Dispose()
                            End If
                        End If
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Draws the V4 group the same way as the V2 Sub, but from the V4 tables, whose rows hold slots
    ''' 0 to 39. Stage 1 draws rows 22-25, stage 2 draws rows 15-18, and stage 4 draws rows 19-21
    ''' plus 46-48. Stage 5, and any stage other than 1, 2 and 4, draws nothing for this group.
    ''' </summary>
    Sub DrawTeki1_1_V4_Tw_Val0_0_0(ByVal CanvasWork As Bitmap) '敵キャラクタ1-1パターン　バイオレット4
        Dim g As Graphics
        Dim m As System.Drawing.Drawing2D.Matrix

        '原点テスト　アニメーション
        If m_Back_No = 1 Then 'ステージ①
            'V4_Tw_Val0_0_0      全周ケム細　バイオレット４
            For i As Integer = 22 To 25
                ' j runs to 39, twice the V2 range, so every V4 table needs a second-dimension
                ' upper bound of at least 39.
                For j As Integer = 0 To 39
                    If ch_Teki1_1_V4_Tw_Val0_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V4_Tw_Val0_0_0_bonbon(i, j) = 0 Then
                            If m_Back_No = 100 Then
                                'アニメーションテーブル
                                If ch_Teki1_1_V4_Tw_Val0_0_0_acnt(i, j) >= 0 And ch_Teki1_1_V4_Tw_Val0_0_0_acnt(i, j) <= 11 Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_acnt(i, j) += 1
                                End If
                                If ch_Teki1_1_V4_Tw_Val0_0_0_acnt(i, j) >= 11 Then
                                    ch_Teki1_1_V4_Tw_Val0_0_0_acnt(i, j) = 0
                                End If
                            End If
                            If m_Back_No = 1 And i >= 22 And i <= 25 Then
                                m = New System.Drawing.Drawing2D.Matrix
                                ' The angle rule matches the V2 group. For example, dr = 3 * PI /
                                ' 2 gives -90 + 270 = 180, so the sprite is drawn upside down
                                ' around (x + 5, y + 5).
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V4_Tw_Val0_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_V4_Tw_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V4_Tw_Val0_0_0_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                ' The 22x34 sprite below is at (x - 6, y - 12); its centre is x -
                                ' 6 + 11 = x + 5 and y - 12 + 17 = y + 5.
                                g.Transform = m

                                'ステージ2　パイプフレーム
                                g.DrawImage(PicKtf2_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V4_Tw_Val0_0_0_x(i, j) - 6, ch_Teki1_1_V4_Tw_Val0_0_0_y(i, j) - 12), New Size(22, 34)), New Rectangle(New Point(0, 0), New Size(22, 34)), GraphicsUnit.Pixel)

                                '補正テスト。Stage3のtwinbee
                                If ch_Teki1_1_V4_Tw_Val0_0_0_stf(i, j) = 1 Then
                                    ' The same overlay and one-shot stf reset as in the V2 group,
                                    ' positioned 24 pixels above the pivot along the rotated axis.
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V4_Tw_Val0_0_0_x(i, j) - 4, ch_Teki1_1_V4_Tw_Val0_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V4_Tw_Val0_0_0_stf(i, j) = 0
                                End If
                                g.Dispose()
                                m.Dispose()

                            End If
                        End If
                    End If
                Next
            Next
        End If

        ' Stage 2 draws rows 15-18, which no other stage of this group uses; rows 22-25, drawn on
        ' stage 1, are skipped here.
        If m_Back_No = 2 Then 'ステージ②
            'V4_Tw_Val0_0_0      全周ケム細 ※バイオレット4
            For i As Integer = 15 To 18
                For j As Integer = 0 To 39
                    If ch_Teki1_1_V4_Tw_Val0_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V4_Tw_Val0_0_0_bonbon(i, j) = 0 Then
                            If m_Back_No = 2 And i >= 15 And i <= 18 Then
                                m = New System.Drawing.Drawing2D.Matrix
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V4_Tw_Val0_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_V4_Tw_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V4_Tw_Val0_0_0_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                ' The 32x32 sprite below is at (x - 11, y - 11), so both axes
                                ' centre on the pivot: -11 + 16 = 5.
                                g.Transform = m

                                'ステージ3　スポークス・ミニ
                                g.DrawImage(PicKtf3_2_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V4_Tw_Val0_0_0_x(i, j) - 11, ch_Teki1_1_V4_Tw_Val0_0_0_y(i, j) - 11), New Size(32, 32)), New Rectangle(New Point(0, 0), New Size(32, 32)), GraphicsUnit.Pixel)

                                '補正テスト。Stage3のtwinbee
                                If ch_Teki1_1_V4_Tw_Val0_0_0_stf(i, j) = 1 Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V4_Tw_Val0_0_0_x(i, j) - 4, ch_Teki1_1_V4_Tw_Val0_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V4_Tw_Val0_0_0_stf(i, j) = 0
                                End If
                                g.Dispose()
                                m.Dispose()
                            End If
                        End If
                    End If
                Next
            Next
        End If

        '接続可能パーツ集　ゴール型艦隊StageAutoLibrary
        If m_Back_No = 4 Then 'ステージ④
            'V4_Tw_Val0_0_0      全周ケム細 ※バイオレット4
            For i As Integer = 19 To 21
                For j As Integer = 0 To 39
                    If ch_Teki1_1_V4_Tw_Val0_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V4_Tw_Val0_0_0_bonbon(i, j) = 0 Then
                            ' First of two stage 4 bands; only rows 19-21 reach this point from
                            ' the enclosing loop.
                            If m_Back_No = 4 And i >= 19 And i <= 21 Then
                                m = New System.Drawing.Drawing2D.Matrix
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V4_Tw_Val0_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_V4_Tw_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V4_Tw_Val0_0_0_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                ' The 26x42 sprite below is at (x - 8, y - 16): -8 + 13 = 5 and
                                ' -16 + 21 = 5, on the pivot.
                                g.Transform = m

                                'Stage4 No2
                                g.DrawImage(PicSt4_Ktf1_2_Val02.Image, New Rectangle(New Point(ch_Teki1_1_V4_Tw_Val0_0_0_x(i, j) - 8, ch_Teki1_1_V4_Tw_Val0_0_0_y(i, j) - 16), New Size(26, 42)), New Rectangle(New Point(0, 0), New Size(26, 42)), GraphicsUnit.Pixel)

                                '補正テスト。Stage3のtwinbee
                                If ch_Teki1_1_V4_Tw_Val0_0_0_stf(i, j) = 1 Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V4_Tw_Val0_0_0_x(i, j) - 4, ch_Teki1_1_V4_Tw_Val0_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ch_Teki1_1_V4_Tw_Val0_0_0_stf(i, j) = 0
                                End If
                                g.Dispose()
                                m.Dispose()
                            End If
                        End If
                    End If
                Next
            Next

            'V4_Tw_Val0_0_0      全周ケム細 ※バイオレット4
            For i As Integer = 46 To 48
                ' The second stage 4 band covers rows 46-48 and runs after the 19-21 band, so its
                ' sprites are painted over any that overlap. Rows 22 to 45 are not drawn on stage
                ' 4.
                For j As Integer = 0 To 39
                    If ch_Teki1_1_V4_Tw_Val0_0_0_active(i, j) = 1 Then
                        If ch_Teki1_1_V4_Tw_Val0_0_0_bonbon(i, j) = 0 Then
                            If m_Back_No = 4 And i >= 46 And i <= 48 Then
                                m = New System.Drawing.Drawing2D.Matrix
                                m.RotateAt(CInt(-90 + ch_Teki1_1_V4_Tw_Val0_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_V4_Tw_Val0_0_0_x(i, j) + 5, ch_Teki1_1_V4_Tw_Val0_0_0_y(i, j) + 5))
                                g = Graphics.FromImage(CanvasWork)
                                ' The 22x48 sprite below is at (x - 6, y - 19): -6 + 11 = 5 and
                                ' -19 + 24 = 5, keeping the rotation in place.
                                g.Transform = m

                                'Stage4 No4
                                g.DrawImage(PicSt4_Ktf4_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V4_Tw_Val0_0_0_x(i, j) - 6, ch_Teki1_1_V4_Tw_Val0_0_0_y(i, j) - 19), New Size(22, 48)), New Rectangle(New Point(0, 0), New Size(22, 48)), GraphicsUnit.Pixel)

                                '補正テスト。Stage3のtwinbee
                                If ch_Teki1_1_V4_Tw_Val0_0_0_stf(i, j) = 1 Then
                                    g.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V4_Tw_Val0_0_0_x(i, j) - 4, ch_Teki1_1_V4_Tw_Val0_0_0_y(i, j) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    ' Clearing stf here consumes the overlay request for this
                                    ' slot, as in every other band of both Subs.
                                    ch_Teki1_1_V4_Tw_Val0_0_0_stf(i, j) = 0
                                End If
                                ' Both per-entry objects are released before the next slot, so
                                ' only the canvas bitmap holds the drawn result after the call.
                                g.Dispose()
                                m.Dispose()
                            End If
                        End If
                    End If
                Next
            Next
        End If

    End Sub
#End Region

End Class
