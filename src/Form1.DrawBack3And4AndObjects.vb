' Composites stage backdrops onto a shared Bitmap canvas, and each routine draws only when
' m_Back_No holds the value it checks, so callers can run several in a row. The two timeline
' routines first draw a far-scroll layer and then a mirrored pair of panels around the anchor
' ch_Back4_0_3_Px/Py, moving the halves apart and back together according to m_GameTime. The St1
' to St3 routines stamp three copies of a panel pair at positions from the ch_Back0_0_5_Ob arrays,
' then call Draw_St1_Base1_1_Hou1_1, which draws over those copies. The far-scroll routine cuts
' the 0 to 800 pixel span of one image into five symmetric bands, each following its own offset.
' Every column is built from a 600-pixel-high tile at Py-600 and another at Py, so it spans from
' 600 above the anchor to 600 below it.
Imports System.Drawing.Graphics
Imports System.Drawing.Bitmap
Imports System.Math
Imports System.Media

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Horizontal anchor of the two base columns in Draw_Back3_0_0. The columns sit at X+115 and
    ''' X+475 (295 minus and plus 180), each 210 wide, which leaves a 150-pixel gap between them.
    ''' This file only reads it.
    ''' </summary>
    Public ch_Back4_0_2_Px As Integer
    ''' <summary>
    ''' Vertical anchor for those columns: the upper tile starts at Y-600 and the lower tile at Y.
    ''' </summary>
    Public ch_Back4_0_2_Py As Integer

    ''' <summary>
    ''' Horizontal anchor shared by Draw_Back3_0_0 and Draw_Back4_0_0 for their mirrored panel
    ''' pairs. Every timeline offset is added to it, so changing it shifts the whole pair without
    ''' altering the opening and closing motion.
    ''' </summary>
    Public ch_Back4_0_3_Px As Integer
    ''' <summary>
    ''' Vertical anchor for the same panels: the upper image is drawn at Y-600 and the lower image
    ''' at Y.
    ''' </summary>
    Public ch_Back4_0_3_Py As Integer


#Region "背景描画処理"
    ''' <summary>
    ''' Draws the stage whose m_Back_No is 4. It calls the far-scroll layer first, then the two base
    ''' columns around ch_Back4_0_2, then the 422-wide panel pair around ch_Back4_0_3, so each later
    ''' item lands on top of the earlier ones. Both halves of the pair use the same two images, and
    ''' m_GameTime picks their positions.
    ''' </summary>
    Public Overloads Sub Draw_Back3_0_0(ByVal CanvasWork As Bitmap)

        ' For any other stage value the canvas is left untouched.
        If m_Back_No = 4 Then
            ' Panel phases by m_GameTime, with P as ch_Back4_0_3_Px. Below 201 no panels are
            ' drawn. From 201 to 228 the left half is at P-22 and the right at P+400, so the
            ' 422-wide halves meet at P+400. From 229 to 418 each half slides outward one pixel
            ' per tick; at 300, for example, the left is at P-93 and the right at P+471. From 419
            ' to 4800 they hold at P-211 and P+589. From 4801 to 4989 they slide back inward,
            ' ending at P-23 and P+401. From 4990 on they sit closed at P-22 and P+400.
            Dim g As Graphics = Graphics.FromImage(CanvasWork)

            '****背景****
            '奥スクロール
            Call Draw_Back4_0_0_Oku_Scr01_1(CanvasWork)

            '基地
            '左上
            g.DrawImage(
                Me.PicBack4_0_0_Wk01.Image, ch_Back4_0_2_Px + 295 - 180, ch_Back4_0_2_Py - 600, 210, 600)
            '左下
            g.DrawImage(
                Me.PicBack4_0_0_Wk01.Image, ch_Back4_0_2_Px + 295 - 180, ch_Back4_0_2_Py, 210, 600)

            '右上
            g.DrawImage(
                Me.PicBack4_0_0_Wk01.Image, ch_Back4_0_2_Px + 295 + 180, ch_Back4_0_2_Py - 600, 210, 600)
            '右下
            g.DrawImage(
                Me.PicBack4_0_0_Wk01.Image, ch_Back4_0_2_Px + 295 + 180, ch_Back4_0_2_Py, 210, 600)


            '精密機械
            '写真
            If m_GameTime >= 201 And m_GameTime <= 228 Then
                '現在の場所を基準の300pixel左上の720pixelを表示
                '左上
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_2.Image, ch_Back4_0_3_Px + (- 211) + 211 - 22, ch_Back4_0_3_Py - 600, 422, 600)
                '左下
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_3.Image, ch_Back4_0_3_Px + (- 211) + 211 - 22, ch_Back4_0_3_Py, 422, 600)

                '右上
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_2.Image, ch_Back4_0_3_Px + 800 - 211 - 211 + 22, ch_Back4_0_3_Py - 600, 422, 600)
                '右下
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_3.Image, ch_Back4_0_3_Px + 800 - 211 - 211 + 22, ch_Back4_0_3_Py, 422, 600)

            End If


            'スピードアップ

            If m_GameTime >= 229 And m_GameTime <= 418 Then
                '現在の場所を基準の300pixel左上の720pixelを表示
                '左上
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_2.Image, ch_Back4_0_3_Px + (- 211) + 211 - 22 - (m_GameTime - 229), ch_Back4_0_3_Py - 600, 422, 600)
                '左下
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_3.Image, ch_Back4_0_3_Px + (- 211) + 211 - 22 - (m_GameTime - 229), ch_Back4_0_3_Py, 422, 600)

                '右上
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_2.Image, ch_Back4_0_3_Px + 800 - 211 - 211 + 22 + (m_GameTime - 229), ch_Back4_0_3_Py - 600, 422, 600)
                '右下
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_3.Image, ch_Back4_0_3_Px + 800 - 211 - 211 + 22 + (m_GameTime - 229), ch_Back4_0_3_Py, 422, 600)
                'スピードアップ時はハイ
            End If

            '基本
            If m_GameTime >= 419 And m_GameTime <= 4800 Then
                '現在の場所を基準の300pixel左上の720pixelを表示
                '左上
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_2.Image, ch_Back4_0_3_Px + (- 211), ch_Back4_0_3_Py - 600, 422, 600)
                '左下
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_3.Image, ch_Back4_0_3_Px + (- 211), ch_Back4_0_3_Py, 422, 600)

                '右上
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_2.Image, ch_Back4_0_3_Px + 800 - 211, ch_Back4_0_3_Py - 600, 422, 600)
                '右下
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_3.Image, ch_Back4_0_3_Px + 800 - 211, ch_Back4_0_3_Py, 422, 600)

            End If


            'ブレーキ

            If m_GameTime >= 4801 And m_GameTime <= 4989 Then
                '現在の場所を基準の300pixel左上の720pixelを表示
                '左上
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_2.Image, ch_Back4_0_3_Px + (- 211) + (m_GameTime - 4801), ch_Back4_0_3_Py - 600, 422, 600)
                '左下
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_3.Image, ch_Back4_0_3_Px + (- 211) + (m_GameTime - 4801), ch_Back4_0_3_Py, 422, 600)

                '右上
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_2.Image, ch_Back4_0_3_Px + 800 - 211 - (m_GameTime - 4801), ch_Back4_0_3_Py - 600, 422, 600)
                '右下
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_3.Image, ch_Back4_0_3_Px + 800 - 211 - (m_GameTime - 4801), ch_Back4_0_3_Py, 422, 600)


            End If

            'ターンアースする時
            If m_GameTime >= 4990 Then
                '現在の場所を基準の300pixel左上の720pixelを表示
                '左上
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_2.Image, ch_Back4_0_3_Px + (- 211) + 211 - 22, ch_Back4_0_3_Py - 600, 422, 600)
                '左下
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_3.Image, ch_Back4_0_3_Px + (- 211) + 211 - 22, ch_Back4_0_3_Py, 422, 600)

                '右上
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_2.Image, ch_Back4_0_3_Px + 800 - 211 - 211 + 22, ch_Back4_0_3_Py - 600, 422, 600)
                '右下
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_3.Image, ch_Back4_0_3_Px + 800 - 211 - 211 + 22, ch_Back4_0_3_Py, 422, 600)

            End If
            ' A new Graphics is created on every call, so disposing it here frees its GDI+
            ' resources before the next frame creates another.
            g.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Uses the same scheme as Draw_Back3_0_0 for the stage whose m_Back_No is 5. There are no base
    ''' columns here, and the panel pair is 400 wide and drawn from the PicBack1_0_0 images.
    ''' </summary>
    Public Overloads Sub Draw_Back4_0_0(ByVal CanvasWork As Bitmap)

        ' Nothing is drawn for any other stage value.
        If m_Back_No = 5 Then

            '****背景****
            Call Draw_Back5_0_0_Oku_Scr01_1(CanvasWork)
            ' This Graphics is created after Draw_Back5_0_0_Oku_Scr01_1 has drawn, so the panels
            ' cover that layer. Phases, with P as ch_Back4_0_3_Px: from 201 to 228 the halves sit
            ' at P and P+400 and meet at P+400. From 229 to 428 they part one pixel per tick; at
            ' 329, for example, they are at P-100 and P+500. From 429 to 4800 they hold at P-200
            ' and P+600. From 4801 to 5000 they close one pixel per tick, ending at P-1 and P+401.
            ' From 5001 on they sit at P and P+400.
            Dim g As Graphics = Graphics.FromImage(CanvasWork)

            '小屋
            '奥スクロール
            '写真
            If m_GameTime >= 201 And m_GameTime <= 228 Then
                '現在の場所を基準の300pixel左上の720pixelを表示
                '左上
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_0.Image, ch_Back4_0_3_Px + (- 200) + 200, ch_Back4_0_3_Py - 600, 400, 600)
                '左下
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_1.Image, ch_Back4_0_3_Px + (- 200) + 200, ch_Back4_0_3_Py, 400, 600)

                '右上
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_0.Image, ch_Back4_0_3_Px + 800 - 200 - 200, ch_Back4_0_3_Py - 600, 400, 600)
                '右下
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_1.Image, ch_Back4_0_3_Px + 800 - 200 - 200, ch_Back4_0_3_Py, 400, 600)

            End If

            'スピードアップ
            If m_GameTime >= 229 And m_GameTime <= 428 Then
                '現在の場所を基準の300pixel左上の720pixelを表示
                '左上
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_0.Image, ch_Back4_0_3_Px + (- 200) + 200 - (m_GameTime - 229), ch_Back4_0_3_Py - 600, 400, 600)
                '左下
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_1.Image, ch_Back4_0_3_Px + (- 200) + 200 - (m_GameTime - 229), ch_Back4_0_3_Py, 400, 600)

                '右上
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_0.Image, ch_Back4_0_3_Px + 800 - 200 - 200 + (m_GameTime - 229), ch_Back4_0_3_Py - 600, 400, 600)
                '右下
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_1.Image, ch_Back4_0_3_Px + 800 - 200 - 200 + (m_GameTime - 229), ch_Back4_0_3_Py, 400, 600)
                'スピードアップ時はハイ
            End If

            '基本
            If m_GameTime >= 429 And m_GameTime <= 4800 Then
                '現在の場所を基準の300pixel左上の720pixelを表示
                '左上
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_0.Image, ch_Back4_0_3_Px + (- 200), ch_Back4_0_3_Py - 600, 400, 600)
                '左下
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_1.Image, ch_Back4_0_3_Px + (- 200), ch_Back4_0_3_Py, 400, 600)

                '右上
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_0.Image, ch_Back4_0_3_Px + 800 - 200, ch_Back4_0_3_Py - 600, 400, 600)
                '右下
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_1.Image, ch_Back4_0_3_Px + 800 - 200, ch_Back4_0_3_Py, 400, 600)

            End If


            'ブレーキ
            If m_GameTime >= 4801 And m_GameTime <= 5000 Then
                '現在の場所を基準の300pixel左上の720pixelを表示
                '左上
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_0.Image, ch_Back4_0_3_Px + (- 200) + (m_GameTime - 4801), ch_Back4_0_3_Py - 600, 400, 600)
                '左下
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_1.Image, ch_Back4_0_3_Px + (- 200) + (m_GameTime - 4801), ch_Back4_0_3_Py, 400, 600)

                '右上
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_0.Image, ch_Back4_0_3_Px + 800 - 200 - (m_GameTime - 4801), ch_Back4_0_3_Py - 600, 400, 600)
                '右下
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_1.Image, ch_Back4_0_3_Px + 800 - 200 - (m_GameTime - 4801), ch_Back4_0_3_Py, 400, 600)


            End If

            'ターンアースする時
            If m_GameTime >= 5001 Then
                '現在の場所を基準の300pixel左上の720pixelを表示
                '左上
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_0.Image, ch_Back4_0_3_Px + (- 200) + 200, ch_Back4_0_3_Py - 600, 400, 600)
                '左下
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_1.Image, ch_Back4_0_3_Px + (- 200) + 200, ch_Back4_0_3_Py, 400, 600)

                '右上
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_0.Image, ch_Back4_0_3_Px + 800 - 200 - 200, ch_Back4_0_3_Py - 600, 400, 600)
                '右下
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_1.Image, ch_Back4_0_3_Px + 800 - 200 - 200, ch_Back4_0_3_Py, 400, 600)

            End If
            ' Disposed inside the stage 5 branch, the only place it is created.
            g.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' For stage 1, draws three copies of the 422-wide panel pair at the positions held in
    ''' ch_Back0_0_5_Ob_Px/Py, then calls the shared overlay routine.
    ''' </summary>
    Public Overloads Sub Draw_Back_Ob_0_0_5_St1(ByVal CanvasWork As Bitmap)

        If m_Back_No = 1 Then
            ' Reads indices 0 to 2, so both position arrays need at least three elements or an
            ' IndexOutOfRangeException is raised.
            For i As Integer = 0 To 2
                ' A fresh Graphics is created for each copy and released at the end of the same
                ' pass.
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' The upper image is placed so that its bottom edge meets the anchor Y.
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_2.Image,
                    ch_Back0_0_5_Ob_Px(i), ch_Back0_0_5_Ob_Py(i) - 600,
                    422, 600)
                ' The lower image starts at the anchor Y. With Px(0)=100 and Py(0)=300, for
                ' example, the pair fills x 100 to 522 and y -300 to 900.
                g.DrawImage(
                    Me.PicBack0_0_0_Mk0_0_3.Image,
                    ch_Back0_0_5_Ob_Px(i), ch_Back0_0_5_Ob_Py(i),
                    422, 600)

                g.Dispose()
            Next i
            ' Called after the loop, so whatever it draws covers all three panel copies.
            Call Draw_St1_Base1_1_Hou1_1(CanvasWork)
        End If
    End Sub
    ''' <summary>
    ''' Stage 2 version: it uses the same three position slots, but draws the 400-wide image pair
    ''' that Draw_Back4_0_0 also uses.
    ''' </summary>
    Public Overloads Sub Draw_Back_Ob_0_0_5_St2(ByVal CanvasWork As Bitmap)

        If m_Back_No = 2 Then
            ' Indices 0 to 2 are read here too, so the arrays need three entries.
            For i As Integer = 0 To 2
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_0.Image,
                    Me.ch_Back0_0_5_Ob_Px(i), Me.ch_Back0_0_5_Ob_Py(i) - 600,
                    400, 600)
                ' Each copy is 400 wide, so two copies whose Px values differ by 400 sit edge to
                ' edge.
                g.DrawImage(
                    Me.PicBack1_0_0_Mk0_0_1.Image,
                    Me.ch_Back0_0_5_Ob_Px(i), Me.ch_Back0_0_5_Ob_Py(i),
                    400, 600)

                g.Dispose()
            Next i
            ' Stage 2 draws the same overlay as stage 1, again after the copies.
            Call Draw_St1_Base1_1_Hou1_1(CanvasWork)
        End If
    End Sub

    ''' <summary>
    ''' Stage 3 version, with a 640-wide pair from the PicBack2_0_0_Mk images at the same three
    ''' positions.
    ''' </summary>
    Public Overloads Sub Draw_Back_Ob_0_0_5_St3(ByVal CanvasWork As Bitmap)

        If m_Back_No = 3 Then
            For i As Integer = 0 To 2
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' At 640 wide, a copy with Px(i)=0 covers x 0 to 640, so copies overlap unless
                ' their Px values are at least 640 apart.
                g.DrawImage(
                    Me.PicBack2_0_0_Mk0_0_0.Image,
                    Me.ch_Back0_0_5_Ob_Px(i), Me.ch_Back0_0_5_Ob_Py(i) - 600,
                    640, 600)
                g.DrawImage(
                    Me.PicBack2_0_0_Mk0_0_1.Image,
                    Me.ch_Back0_0_5_Ob_Px(i), Me.ch_Back0_0_5_Ob_Py(i),
                    640, 600)


                g.Dispose()
            Next i
            ' The shared overlay is drawn last here as well, above the three copies.
            Call Draw_St1_Base1_1_Hou1_1(CanvasWork)
        End If
    End Sub
#End Region

#Region "背景描画処理-応用"

    ''' <summary>
    ''' Far-scroll layer for the stage whose m_Back_No is 3. It cuts the 0 to 800 pixel span of
    ''' PicBack2_0_0 into five bands, and each band is shifted by its own entry in
    ''' ch_Back3_0_0_Oku_Scr01_1_Px/Py.
    ''' </summary>
    Public Overloads Sub Draw_Back3_0_0_Oku_Scr01_1(ByVal CanvasWork As Bitmap)

        ' Skipped for every other stage value.
        If m_Back_No = 3 Then
            ' Each destination X equals the source X plus that band's offset, so when all five
            ' offsets are equal the image reassembles without gaps. Band 0 is the centre strip 372
            ' to 428. Band 1 is 256 to 372 and 428 to 544. Band 2 is 140 to 256 and 544 to 660.
            ' Band 3 is 26 to 140 and 660 to 774. Band 4 is 0 to 26 and 774 to 800. Each strip is
            ' drawn at Py-600 and again at Py using the same 600 source rows, and indices 0 to 4
            ' of both arrays must exist.
            Dim g As Graphics = Graphics.FromImage(CanvasWork)

            '山間部手前
            'Stack2x
            '左
            '     (描く場所        , 上            ,XXX    , 0,XXX      ,Width ,Height) 
            Dim MyRect1 As New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(0) + 372, ch_Back3_0_0_Oku_Scr01_1_Py(0) - 600), New Size(56, 600))
            '    (描く場所        , 上                   ,XXX    , 0,XXX      ,Width ,Height) 

            g.DrawImage(PicBack2_0_0.Image, MyRect1, New Rectangle(New Point(372, 0), New Size(56, 600)), GraphicsUnit.Pixel)
            '右
            '     (描く場所        ,上             ,XXX        ,0,XXX     ,Width ,Height) 
            g.DrawImage(PicBack2_0_0.Image, New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(0) + 372, ch_Back3_0_0_Oku_Scr01_1_Py(0)), New Size(56, 600)), New Rectangle(New Point(372, 0), New Size(56, 600)), GraphicsUnit.Pixel)

            'Stack2
            '左
            '     (描く場所        ,上              , X   , 0,X      ,W    ,H) 
            Dim MyRect2 As New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(1) + 372 - 116, ch_Back3_0_0_Oku_Scr01_1_Py(1) - 600), New Size(116, 600))
            '    (描く場所        ,上                    ,XXX    ,0,XXX      ,W            ,H) 
            g.DrawImage(PicBack2_0_0.Image, MyRect2, New Rectangle(New Point(116 + 140, 0), New Size(116, 600)), GraphicsUnit.Pixel)
            '右
            '     (描く場所        ,上              ,X    ,0,X      ,W   ,H) 
            Dim MyRect3 As New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(1) + 372 - 116, ch_Back3_0_0_Oku_Scr01_1_Py(1)), New Size(116, 600))
            '    (描く場所        ,上                ,X   ,0,X     ,W           ,H) 
            g.DrawImage(PicBack2_0_0.Image, MyRect3, New Rectangle(New Point(116 + 140, 0), New Size(116, 600)), GraphicsUnit.Pixel)

            '左
            '    (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            Dim MyRect4 As New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(1) + 372 + 56, ch_Back3_0_0_Oku_Scr01_1_Py(1) - 600), New Size(56 + 60, 600))
            '   (描く場所        ,上              ,X    ,0,X      ,W          ,H) 
            g.DrawImage(PicBack2_0_0.Image, MyRect4, New Rectangle(New Point(372 + 56, 0), New Size(56 + 60, 600)), GraphicsUnit.Pixel)
            '右
            '   (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            Dim MyRect5 As New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(1) + 372 + 56, ch_Back3_0_0_Oku_Scr01_1_Py(1)), New Size(56 + 60, 600))
            '(描く場所        ,上                   ,X    ,0,X      ,W          ,H) 
            g.DrawImage(PicBack2_0_0.Image, MyRect5, New Rectangle(New Point(372 + 56, 0), New Size(56 + 60, 600)), GraphicsUnit.Pixel)

            'Stack1
            '  左
            '  (描く場所                                 ,上              ,X                ,0,X      ,W    ,H) 
            Dim MyRect6 As New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(2) + 372 - 116 - 116, ch_Back3_0_0_Oku_Scr01_1_Py(2) - 600), New Size(116, 600))
            '       (描く場所        ,上                ,X       ,0,X     ,W      ,H) 
            g.DrawImage(PicBack2_0_0.Image, MyRect6, New Rectangle(New Point(116 + 24, 0), New Size(116, 600)), GraphicsUnit.Pixel)
            '  右
            '       (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            Dim MyRect7 As New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(2) + 372 - 116 - 116, ch_Back3_0_0_Oku_Scr01_1_Py(2)), New Size(116, 600))
            '       (描く場所        ,上                  ,X   ,0, X  ,W      ,H) 
            g.DrawImage(PicBack2_0_0.Image, MyRect7, New Rectangle(New Point(116 + 24, 0), New Size(116, 600)), GraphicsUnit.Pixel)

            '  左
            '       (描く場所                                 ,上              ,X              ,0,X      ,W    ,H) 
            Dim MyRect8 As New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(2) + 372 + 56 + 116, ch_Back3_0_0_Oku_Scr01_1_Py(2) - 600), New Size(116, 600))
            '       (描く場所        ,上              ,X    ,0,X      ,W        ,H) 
            g.DrawImage(PicBack2_0_0.Image, MyRect8, New Rectangle(New Point(372 + 56 + 116, 0), New Size(116, 600)), GraphicsUnit.Pixel)
            '  右
            '       (描く場所                     ,上              ,X    ,0,X      ,W    ,H) 
            Dim MyRect9 As New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(2) + 372 + 56 + 116, ch_Back3_0_0_Oku_Scr01_1_Py(2)), New Size(116, 600))
            '       (描く場所        ,上              ,X    ,0,X      ,W          ,H) 
            g.DrawImage(PicBack2_0_0.Image, MyRect9, New Rectangle(New Point(372 + 56 + 116, 0), New Size(116, 600)), GraphicsUnit.Pixel)

            'Stack0.5
            '  左
            '     (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            Dim MyRect10 As New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(3) + 372 - 116 - 116 - 114, ch_Back3_0_0_Oku_Scr01_1_Py(3) - 600), New Size(114, 600))
            '         (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            g.DrawImage(PicBack2_0_0.Image, MyRect10, New Rectangle(New Point(26, 0), New Size(114, 600)), GraphicsUnit.Pixel)
            '  右
            '       (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            Dim MyRect11 As New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(3) + 372 - 116 - 116 - 114, ch_Back3_0_0_Oku_Scr01_1_Py(3)), New Size(114, 600))
            '         (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            g.DrawImage(PicBack2_0_0.Image, MyRect11, New Rectangle(New Point(26, 0), New Size(114, 600)), GraphicsUnit.Pixel)

            '  左
            '       (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            Dim MyRect12 As New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(3) + 372 + 56 + 116 + 116, ch_Back3_0_0_Oku_Scr01_1_Py(3) - 600), New Size(114, 600))
            '    (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            g.DrawImage(PicBack2_0_0.Image, MyRect12, New Rectangle(New Point(372 + 56 + 116 + 116, 0), New Size(114, 600)), GraphicsUnit.Pixel)
            '  右
            '      (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            Dim MyRect13 As New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(3) + 372 + 56 + 116 + 116, ch_Back3_0_0_Oku_Scr01_1_Py(3)), New Size(116 - 2, 600))
            '    (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            g.DrawImage(PicBack2_0_0.Image, MyRect13, New Rectangle(New Point(372 + 56 + 116 + 116, 0), New Size(114, 600)), GraphicsUnit.Pixel)


            'Stack_026
            '  左
            '      (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            Dim MyRect14 As New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(4) + 372 - 116 - 116 - 114 - 26, ch_Back3_0_0_Oku_Scr01_1_Py(4) - 600), New Size(26, 600))
            '    (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            g.DrawImage(PicBack2_0_0.Image, MyRect14, New Rectangle(New Point(0, 0), New Size(26, 600)), GraphicsUnit.Pixel)
            '  右
            '      (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            Dim MyRect15 As New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(4) + 372 - 116 - 116 - 114 - 26, ch_Back3_0_0_Oku_Scr01_1_Py(4)), New Size(26, 600))
            '    (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            g.DrawImage(PicBack2_0_0.Image, MyRect15, New Rectangle(New Point(0, 0), New Size(26, 600)), GraphicsUnit.Pixel)

            '  左
            '    (描く場所        ,上              ,X    ,0,X       ,W    ,H) 
            Dim MyRect16 As New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(4) + 372 + 56 + 116 + 116 + 114, ch_Back3_0_0_Oku_Scr01_1_Py(4) - 600), New Size(26, 600))
            '       (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            g.DrawImage(PicBack2_0_0.Image, MyRect16, New Rectangle(New Point(372 + 56 + 116 + 116 + 114, 0), New Size(26, 600)), GraphicsUnit.Pixel)
            '  右
            '      (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            Dim MyRect17 As New Rectangle(New Point(ch_Back3_0_0_Oku_Scr01_1_Px(4) + 372 + 56 + 116 + 116 + 114, ch_Back3_0_0_Oku_Scr01_1_Py(4)), New Size(26, 600))
            '      (描く場所        ,上              ,X    ,0,X      ,W    ,H) 
            g.DrawImage(PicBack2_0_0.Image, MyRect17, New Rectangle(New Point(372 + 56 + 116 + 116 + 114, 0), New Size(26, 600)), GraphicsUnit.Pixel)

            ' This Graphics is created once per call and released here after all ten strip pairs
            ' have been drawn.
            g.Dispose()
        End If
    End Sub

#End Region
End Class
