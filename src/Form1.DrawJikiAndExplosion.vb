' Draws the player sprite chosen by m_Jiki_No (1 to 3) into the bitmap the caller passes in, and
' runs the per-call countdown of its explosion. A second method paints the entries of the
' ch_Jiki1_1_Bakuhatuen1_1_0 arrays from one sprite sheet. Draw_Jiki1_1 works in three steps. It
' steps the frame column ch_Jiki1_1_Acn from the shared counter ch_Jiki1_1_Acnt, then draws two
' Bkf strips and the body on top. After releasing the Graphics, it advances ch_Jiki1_1_BonBon_Cnt,
' which removes one life from m_Jiki_Suu and then either sets ch_Jiki1_1_Active to 2 or clears the
' explosion.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Phase counter read by Draw_Jiki1_1 on even background numbers: 1–9 moves the frame column
    ''' forward, 10–18 moves it back, and 18 or more wraps it to 0. Nothing here increments it, so
    ''' the animation stands still unless other code advances it.
    ''' </summary>
    Public ch_Jiki1_1_Acnt As Integer
    ''' <summary>
    ''' Frame column into the sprite sheet: split drawing reads 30-pixel columns starting at 30 *
    ''' value, whole drawing reads a 60-pixel cell at 60 * value. Odd backgrounds 1, 3, 5 and 7 pin
    ''' it to 0.
    ''' </summary>
    Public ch_Jiki1_1_Acn As Integer
    ''' <summary>
    ''' Explosion tick counter, advanced once per Draw_Jiki1_1 call while ch_Jiki1_1_BonBon is
    ''' positive and m_Muteki_Mode is 0; tick 21 removes a life and tick 101 ends the explosion,
    ''' returning it to 0.
    ''' </summary>
    Public ch_Jiki1_1_BonBon_Cnt As Integer

    ''' <summary>
    ''' Each call is one frame of both drawing and explosion timing. Values of m_Jiki_No other than
    ''' 1, 2 or 3 draw nothing and leave the frame column untouched, but the explosion logic after
    ''' End Using still runs.
    ''' </summary>
    Public Sub Draw_Jiki1_1(ByVal CanvasWork As Bitmap)
        ' The Graphics wraps CanvasWork and is disposed at End Using, before the explosion
        ' bookkeeping, which does no drawing.
        Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
        If m_Jiki_No = 1 Then
            ' The three stepping Ifs run in order on the same counter, so at exactly 18 the column
            ' is first stepped back and then the counter wraps. With the counter rising by one per
            ' call from 1, the column climbs from 0 to 9 by tick 9 and falls back to 0 by tick 18.
            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                If ch_Jiki1_1_Acnt >= 1 And ch_Jiki1_1_Acnt <= 9 Then
                    ch_Jiki1_1_Acn += 1
                End If
                If ch_Jiki1_1_Acnt >= 10 And ch_Jiki1_1_Acnt <= 18 Then
                    ch_Jiki1_1_Acn -= 1
                End If
                If ch_Jiki1_1_Acnt >= 18 Then
                    ch_Jiki1_1_Acnt = 0
                End If
            End If
            ' Odd backgrounds freeze the sprite on its first column; any background value outside
            ' 1 to 8 neither steps nor resets it.
            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                ch_Jiki1_1_Acn = 0
            End If
            ' D2_1D = 1 selects a split draw: the 60-pixel body is drawn as two 30-pixel halves,
            ' each scaled by its own Sx/Sy pair, with the Bkf strips drawn first so the body
            ' covers them.
            If D2_1D = 1 Then
                ' Left strip: x moves left by Sx1_1 as it widens, keeping its right edge fixed,
                ' and subtracting half of Sy1_1 grows it evenly up and down. Height adds 16 pixels
                ' per BkfCnt1_1 step over the fixed 20x64 source; e.g. count 2 maps 64 source rows
                ' onto 8 + Sy1_1 + 32.
                g.DrawImage(PicJiki1_Bkf1_1.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1 + 5 + 1 + 1, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 + 46 - 6) _
                            , New Size(20 + ch_Jiki1_1_Sx1_1, 8 + ch_Jiki1_1_Sy1_1 + 16 * ch_Jiki1_1_BkfCnt1_1 _
                            )) _
                            , New Rectangle(New Point(0, 0) _
                            , New Size(20, 64)) _
                            , System.Drawing.GraphicsUnit.Pixel)
                ' Right strip uses the same image with Sx1_2/Sy1_2; its left edge stays at Px + 33
                ' and it widens to the right.
                g.DrawImage(PicJiki1_Bkf1_1.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px + 30 + 5 + 1 - 3, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 + 46 - 6) _
                            , New Size(20 + ch_Jiki1_1_Sx1_2, 8 + ch_Jiki1_1_Sy1_2 + 16 * ch_Jiki1_1_BkfCnt1_1 _
                            )) _
                            , New Rectangle(New Point(0, 0) _
                            , New Size(20, 64)) _
                            , System.Drawing.GraphicsUnit.Pixel)
                ' Left body half: x = Px - Sx1_1 keeps its right edge on Px + 30 where the right
                ' half begins, and the height 60 + Sy1_1 grows equally both ways; e.g. Sy1_1 = 10
                ' spans Py - 10 to Py + 60 instead of Py - 5 to Py + 55. The / gives a floating
                ' value that Option Strict Off converts back to an Integer coordinate.
                g.DrawImage(PicJiki1.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 - 5) _
                            , New Size(30 + ch_Jiki1_1_Sx1_1, 60 + ch_Jiki1_1_Sy1_1) _
                            ) _
                            , New Rectangle(New Point(30 * ch_Jiki1_1_Acn, 0) _
                            , New Size(30, 60)) _
                            , System.Drawing.GraphicsUnit.Pixel)
                ' Right body half always starts at Px + 30 and takes the next 30-pixel source
                ' column, 30 + 30 * Acn, scaled by Sx1_2/Sy1_2.
                g.DrawImage(PicJiki1.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px + 30, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 - 5) _
                            , New Size(30 + ch_Jiki1_1_Sx1_2, 60 + ch_Jiki1_1_Sy1_2) _
                            ) _
                            , New Rectangle(New Point(30 + 30 * ch_Jiki1_1_Acn, 0) _
                            , New Size(30, 60)) _
                            , System.Drawing.GraphicsUnit.Pixel)
            Else
                'Jiki_Bkf1_1
                g.DrawImage(PicJiki1_Bkf1_1.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px + 20 - 16 - 2, ch_Jiki1_1_Py + 46) _
                            , New Size(20, 8 + 16 * ch_Jiki1_1_BkfCnt1_1 _
                            )) _
                            , New Rectangle(New Point(0, 0) _
                            , New Size(20, 64)) _
                            , System.Drawing.GraphicsUnit.Pixel)
                ' Unscaled path: the strips sit at Px + 2 and Px + 30, 46 pixels below Py, each 20
                ' wide and 8 + 16 * BkfCnt1_1 tall, so a count of 0 fits the whole 64-row source
                ' into 8 rows.
                g.DrawImage(PicJiki1_Bkf1_1.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px + 20 + 16 + 1 - 7, ch_Jiki1_1_Py + 46) _
                            , New Size(20, 8 + 16 * ch_Jiki1_1_BkfCnt1_1 _
                            )) _
                            , New Rectangle(New Point(0, 0) _
                            , New Size(20, 64)) _
                            , System.Drawing.GraphicsUnit.Pixel)
                ' The body is one 60x60 cell from column 60 * Acn, placed 5 pixels up and left of
                ' (Px, Py); the unscaled paths for ships 2 and 3 draw at (Px, Py) without that
                ' offset.
                g.DrawImage(PicJiki1.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px - 5, ch_Jiki1_1_Py - 5) _
                            , New Size(60, 60) _
                            ) _
                            , New Rectangle(New Point(60 * ch_Jiki1_1_Acn, 0) _
                            , New Size(60, 60)) _
                            , System.Drawing.GraphicsUnit.Pixel)
            End If
        End If
        ' Same frame stepping and layout as ship 1, but with PicJiki2 images; its strips use
        ' separate _1 and _2 images from a 26x62 source and sit 15 pixels higher.
        If m_Jiki_No = 2 Then
            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                If ch_Jiki1_1_Acnt >= 1 And ch_Jiki1_1_Acnt <= 9 Then
                    ch_Jiki1_1_Acn += 1
                End If
                If ch_Jiki1_1_Acnt >= 10 And ch_Jiki1_1_Acnt <= 18 Then
                    ch_Jiki1_1_Acn -= 1
                End If
                If ch_Jiki1_1_Acnt >= 18 Then
                    ch_Jiki1_1_Acnt = 0
                End If
            End If
            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                ch_Jiki1_1_Acn = 0
            End If
            If D2_1D = 1 Then
                ' Split strips start 4 pixels right of the left half's x and at Px + 30, each 26 +
                ' Sx wide, with top at Py - Sy / 2 + 31.
                g.DrawImage(PicJiki2_Bkf1_1.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1 + 2 + 1 + 1, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 + 46 - 15) _
                            , New Size(26 + ch_Jiki1_1_Sx1_1, 8 + ch_Jiki1_1_Sy1_1 + 16 * ch_Jiki1_1_BkfCnt1_1 _
                            )) _
                            , New Rectangle(New Point(0, 0) _
                            , New Size(26, 62)) _
                            , System.Drawing.GraphicsUnit.Pixel)
                g.DrawImage(PicJiki2_Bkf1_2.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px + 30 + 2 + 1 - 3, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 + 46 - 15) _
                            , New Size(26 + ch_Jiki1_1_Sx1_2, 8 + ch_Jiki1_1_Sy1_2 + 16 * ch_Jiki1_1_BkfCnt1_1 _
                            )) _
                            , New Rectangle(New Point(0, 0) _
                            , New Size(26, 62)) _
                            , System.Drawing.GraphicsUnit.Pixel)
                g.DrawImage(PicJiki2.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 - 5) _
                            , New Size(30 + ch_Jiki1_1_Sx1_1, 60 + ch_Jiki1_1_Sy1_1) _
                            ) _
                            , New Rectangle(New Point(30 * ch_Jiki1_1_Acn, 0) _
                            , New Size(30, 60)) _
                            , System.Drawing.GraphicsUnit.Pixel)
                g.DrawImage(PicJiki2.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px + 30, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 - 5) _
                            , New Size(30 + ch_Jiki1_1_Sx1_2, 60 + ch_Jiki1_1_Sy1_2) _
                            ) _
                            , New Rectangle(New Point(30 + 30 * ch_Jiki1_1_Acn, 0) _
                            , New Size(30, 60)) _
                            , System.Drawing.GraphicsUnit.Pixel)
            Else
                'Jiki_Bkf1_1
                g.DrawImage(PicJiki2_Bkf1_1.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px + 17 - 14, ch_Jiki1_1_Py + 46 - 15) _
                            , New Size(26, 8 + 16 * ch_Jiki1_1_BkfCnt1_1 _
                            )) _
                            , New Rectangle(New Point(0, 0) _
                            , New Size(26, 62)) _
                            , System.Drawing.GraphicsUnit.Pixel)
                ' Unscaled strips at Px + 3 and Px + 31, top at Py + 31.
                g.DrawImage(PicJiki2_Bkf1_2.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px + 17 + 14, ch_Jiki1_1_Py + 46 - 15) _
                            , New Size(26, 8 + 16 * ch_Jiki1_1_BkfCnt1_1 _
                            )) _
                            , New Rectangle(New Point(0, 0) _
                            , New Size(26, 62)) _
                            , System.Drawing.GraphicsUnit.Pixel)
                ' Unlike ship 1, the unscaled body here sits exactly at (Px, Py).
                g.DrawImage(PicJiki2.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px, ch_Jiki1_1_Py) _
                          , New Size(60, 60) _
                          ) _
                          , New Rectangle(New Point(60 * ch_Jiki1_1_Acn, 0) _
                          , New Size(60, 60)) _
                          , System.Drawing.GraphicsUnit.Pixel)
            End If
        End If
        ' Ship 3 repeats the pattern with PicJiki3 images; its strips read a 20x56 source.
        If m_Jiki_No = 3 Then
            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                If ch_Jiki1_1_Acnt >= 1 And ch_Jiki1_1_Acnt <= 9 Then
                    ch_Jiki1_1_Acn += 1
                End If
                If ch_Jiki1_1_Acnt >= 10 And ch_Jiki1_1_Acnt <= 18 Then
                    ch_Jiki1_1_Acn -= 1
                End If
                If ch_Jiki1_1_Acnt >= 18 Then
                    ch_Jiki1_1_Acnt = 0
                End If
            End If
            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                ch_Jiki1_1_Acn = 0
            End If
            If D2_1D = 1 Then
                ' Split strips start 10 pixels right of the left half's x and at Px + 30, with the
                ' same Py - Sy / 2 + 40 top as ship 1.
                g.DrawImage(PicJiki3_Bkf1_1.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1 + 5 + 5, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 + 46 - 6) _
                            , New Size(20 + ch_Jiki1_1_Sx1_1, 8 + ch_Jiki1_1_Sy1_1 + 16 * ch_Jiki1_1_BkfCnt1_1 _
                            )) _
                            , New Rectangle(New Point(0, 0) _
                            , New Size(20, 56)) _
                            , System.Drawing.GraphicsUnit.Pixel)
                g.DrawImage(PicJiki3_Bkf1_2.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px + 30 + 5 - 5, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 + 46 - 6) _
                            , New Size(20 + ch_Jiki1_1_Sx1_2, 8 + ch_Jiki1_1_Sy1_2 + 16 * ch_Jiki1_1_BkfCnt1_1 _
                            )) _
                            , New Rectangle(New Point(0, 0) _
                            , New Size(20, 56)) _
                            , System.Drawing.GraphicsUnit.Pixel)
                g.DrawImage(PicJiki3.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px - ch_Jiki1_1_Sx1_1, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_1 / 2 - 5) _
                            , New Size(30 + ch_Jiki1_1_Sx1_1, 60 + ch_Jiki1_1_Sy1_1) _
                            ) _
                            , New Rectangle(New Point(30 * ch_Jiki1_1_Acn, 0) _
                            , New Size(30, 60)) _
                            , System.Drawing.GraphicsUnit.Pixel)
                g.DrawImage(PicJiki3.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px + 30, ch_Jiki1_1_Py - ch_Jiki1_1_Sy1_2 / 2 - 5) _
                            , New Size(30 + ch_Jiki1_1_Sx1_2, 60 + ch_Jiki1_1_Sy1_2) _
                            ) _
                            , New Rectangle(New Point(30 + 30 * ch_Jiki1_1_Acn, 0) _
                            , New Size(30, 60)) _
                            , System.Drawing.GraphicsUnit.Pixel)
            Else
                'Jiki_Bkf1_1
                g.DrawImage(PicJiki3_Bkf1_1.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px + 20 - 10, ch_Jiki1_1_Py + 46) _
                            , New Size(20, 8 + 16 * ch_Jiki1_1_BkfCnt1_1 _
                            )) _
                            , New Rectangle(New Point(0, 0) _
                            , New Size(20, 56)) _
                            , System.Drawing.GraphicsUnit.Pixel)
                ' Unscaled strips at Px + 10 and Px + 30, top at Py + 46.
                g.DrawImage(PicJiki3_Bkf1_2.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px + 20 + 10, ch_Jiki1_1_Py + 46) _
                            , New Size(20, 8 + 16 * ch_Jiki1_1_BkfCnt1_1 _
                            )) _
                            , New Rectangle(New Point(0, 0) _
                            , New Size(20, 56)) _
                            , System.Drawing.GraphicsUnit.Pixel)
                g.DrawImage(PicJiki3.Image _
                            , New Rectangle(New Point(ch_Jiki1_1_Px, ch_Jiki1_1_Py) _
                        , New Size(60, 60) _
                        ) _
                        , New Rectangle(New Point(60 * ch_Jiki1_1_Acn, 0) _
                        , New Size(60, 60)) _
                        , System.Drawing.GraphicsUnit.Pixel)
            End If
        End If
        End Using

        '無敵モード
        If m_Muteki_Mode = 0 Then
            ' The explosion advances only while m_Muteki_Mode is 0; in any other mode a running
            ' explosion holds at its current tick.
            If ch_Jiki1_1_BonBon > 0 Then    ' 爆発中
                ' The range guard means a negative count never advances. From 0, the counter
                ' reaches 101 on the 101st call and is cleared in that same call, so this path
                ' never takes it past 101.
                If ch_Jiki1_1_BonBon_Cnt >= 0 And ch_Jiki1_1_BonBon_Cnt <= 101 Then
                    ch_Jiki1_1_BonBon_Cnt += 1
                End If

                ' One life is taken per explosion because the counter passes 21 once before reset.
                ' The = 0 test fires only on the step from 1 to 0; e.g. m_Jiki_Suu = 3 drops to 2
                ' and the explosion plays on to tick 101, while 1 ends it here.
                If ch_Jiki1_1_BonBon_Cnt = 21 Then
                    m_Jiki_Suu -= 1

                    If m_Jiki_Suu = 0 Then
                        ch_Jiki1_1_BonBon_Cnt = 0           'カウント初期化
                        ch_Jiki1_1_BonBon = 0              'キャラクターの爆発中「無」 
                        ' Because the counter was just set to 0, the 101-tick reset below does
                        ' nothing on this call.
                        ch_Jiki1_1_Active = 2
                        ch_GameOver_Scnt = 0
                    End If
                End If

                ' Ends an explosion that did not exhaust the lives; the sprite is drawn
                ' throughout, since the drawing above does not test ch_Jiki1_1_BonBon.
                If ch_Jiki1_1_BonBon_Cnt >= 101 Then
                    ch_Jiki1_1_BonBon_Cnt = 0               'カウント初期化
                    ch_Jiki1_1_BonBon = 0                  'キャラクターの爆発中「無」 
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws each entry whose active flag is 1 and bonbon flag is 0 as a cell of PicZbak5bb centred
    ''' on its x/y; the index alone picks size and cell. The loop runs 0 to MAX inclusive, so every
    ''' array it reads needs at least MAX + 1 elements.
    ''' </summary>
    Public Sub DrawJiki1_1_Bakuhatuen1_1_0(ByVal CanvasWork As Bitmap)
        Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
        For i As Integer = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
            If ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 1 Then 'キャラクターの存在「有」
                If ch_Jiki1_1_Bakuhatuen1_1_0_bonbon(i) = 0 Then 'キャラクターの爆発中「無」
                    ' Nothing is drawn while m_Back_No is 0 or negative.
                    If m_Back_No >= 1 Then
                        ' The index bands are contiguous from 0 to MAX, so each index falls in
                        ' exactly one. Bands 0–64 and 65–MAX each step through source columns 80,
                        ' 160, 240 and 400, with destinations of 20, 40, 60 and 80 pixels. Each
                        ' destination is offset by half its size to centre it; e.g. i = 20 at
                        ' (100, 50) draws 40x40 at (80, 30).
                        If i >= 0 And i <= 15 Then
                            g.DrawImage(PicZbak5bb.Image _
                                        , New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 10, ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 10) _
                                        , New Size(20, 20) _
                                        ) _
                                        , New Rectangle(New Point(80, 0) _
                                        , New Size(80, 80)) _
                                        , System.Drawing.GraphicsUnit.Pixel)
                        End If
                        If i >= 16 And i <= 31 Then
                            g.DrawImage(PicZbak5bb.Image _
                                        , New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 20, ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 20) _
                                        , New Size(40, 40) _
                                        ) _
                                        , New Rectangle(New Point(160, 0) _
                                        , New Size(80, 80)) _
                                        , System.Drawing.GraphicsUnit.Pixel)
                        End If
                        If i >= 32 And i <= 47 Then
                            g.DrawImage(PicZbak5bb.Image _
                                        , New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 30, ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 30) _
                                        , New Size(60, 60) _
                                        ) _
                                        , New Rectangle(New Point(240, 0) _
                                        , New Size(80, 80)) _
                                        , System.Drawing.GraphicsUnit.Pixel)
                        End If
                        ' This band has 17 entries and reads the 80x80 cell at x 400 at full size.
                        If i >= 48 And i <= 64 Then
                            g.DrawImage(PicZbak5bb.Image _
                                        , New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 40, ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 40) _
                                        , New Size(80, 80) _
                                        ) _
                                        , New Rectangle(New Point(400, 0) _
                                        , New Size(80, 80)) _
                                        , System.Drawing.GraphicsUnit.Pixel)
                        End If

                        ' The second cycle restarts at the smallest size; its bands hold 15, 17
                        ' and 13 entries before the last one, so the spacing is uneven.
                        If i >= 65 And i <= 79 Then
                            g.DrawImage(PicZbak5bb.Image _
                                        , New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 10, ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 10) _
                                        , New Size(20, 20) _
                                        ) _
                                        , New Rectangle(New Point(80, 0) _
                                        , New Size(80, 80)) _
                                        , System.Drawing.GraphicsUnit.Pixel)
                        End If
                        If i >= 80 And i <= 96 Then
                            g.DrawImage(PicZbak5bb.Image _
                                        , New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 20, ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 20) _
                                        , New Size(40, 40) _
                                        ) _
                                        , New Rectangle(New Point(160, 0) _
                                        , New Size(80, 80)) _
                                        , System.Drawing.GraphicsUnit.Pixel)
                        End If
                        If i >= 97 And i <= 109 Then
                            g.DrawImage(PicZbak5bb.Image _
                                        , New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 30, ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 30) _
                                        , New Size(60, 60) _
                                        ) _
                                        , New Rectangle(New Point(240, 0) _
                                        , New Size(80, 80)) _
                                        , System.Drawing.GraphicsUnit.Pixel)
                        End If
                        ' The last band runs to MAX; if MAX is below 110 it is empty and every
                        ' index is drawn by the earlier bands.
                        If i >= 110 And i <= ch_Jiki1_1_Bakuhatuen1_1_0_MAX Then
                            g.DrawImage(PicZbak5bb.Image _
                                        , New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 40, ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 40) _
                                        , New Size(80, 80) _
                                        ) _
                                        , New Rectangle(New Point(400, 0) _
                                        , New Size(80, 80)) _
                                        , System.Drawing.GraphicsUnit.Pixel)
                        End If

                    End If
                End If
            End If
        Next
        End Using
    End Sub

End Class
