' Reassembles the 800-pixel-wide image held in PicBack4_0_0 onto a caller-supplied bitmap as
' vertical column bands, each 600 pixels tall, but only when background number 5 is active. The
' bands form mirrored pairs around a 20-pixel centre strip at source columns 390 to 409. Band pair
' i is positioned by entry i of ch_Back5_0_0_Oku_Scr01_1_Px and ch_Back5_0_0_Oku_Scr01_1_Py, for
' indices 0 through 7, so both arrays must hold at least eight entries. Every destination x equals
' Px(i) plus the band's own source column, so equal Px values rebuild the image unshifted, while
' differing values slide bands sideways relative to one another. Each band is drawn twice, one
' copy stacked above the other, so it covers rows Py(i)-600 through Py(i)+599.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '背景画像番号

    '-------------------------------------------------------------------------------
    '　背景面画像描画
    '-------------------------------------------------------------------------------
    Public Sub Draw_Back5_0_0_Oku_Scr01_1(ByVal CanvasWork As System.Drawing.Bitmap)

        ' Exits before any Graphics object is created unless m_Back_No is 5, leaving CanvasWork
        ' untouched, so a caller can invoke this routine without first checking which background
        ' is active.
        If 5 <> Me.m_Back_No Then Exit Sub
        ' The Graphics draws directly onto the caller's bitmap, so the result is the modified
        ' CanvasWork itself rather than a return value; it is disposed only after the last band at
        ' the end of the method.
        Dim g As Graphics = Graphics.FromImage(CanvasWork)

        '左端の街
        'ここから
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(0) + 390,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(0) - 600
                ),
                New Size(
                    20,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    390,
                    0
                ),
                New Size(
                    20,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' Second copy of the centre strip, placed directly below the first. The first copy covers
        ' rows Py(0)-600 to Py(0)-1 and this one covers Py(0) to Py(0)+599. With Py(0)=250, for
        ' example, the two copies fill rows -350 to 849 with no gap between them. The x position
        ' Px(0)+390 equals the source column, so Px(0)=0 puts the strip back at its original
        ' place.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(0) + 390,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(0)
                ),
                New Size(
                    20,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    390,
                    0
                ),
                New Size(
                    20,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )
        'ここまで

        '２つ目の街
        'ここから
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(1) + 390 - 42,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(1) - 600
                ),
                New Size(
                    42,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    348,
                    0
                ),
                New Size(
                    42,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' Lower copy of the left band of pair 1. The destination x, Px(1)+390-42, equals
        ' Px(1)+348, which is the band's own source column, so the band sits immediately left of
        ' the centre strip whenever Px(1) equals Px(0).
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(1) + 390 - 42,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(1)
                ),
                New Size(
                    42,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    348,
                    0
                ),
                New Size(
                    42,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' The right band of pair 1 mirrors the left one about the image centre (799-348=451). Its
        ' source columns 410 to 451 begin just past the centre strip's last column, 409. Both
        ' bands share Px(1) and Py(1), so they move together as a pair.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(1) + 410,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(1) - 600
                ),
                New Size(
                    42,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    410,
                    0
                ),
                New Size(
                    42,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' Lower copy of pair 1's right band. With Px(0)=0, Px(1)=-5 and Py(1)=0, for example, it
        ' lands at x=405 to 446 and overlaps the centre strip's last five columns. Because it is
        ' drawn later, its opaque pixels cover the centre strip there.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(1) + 410,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(1)
                ),
                New Size(
                    42,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    410,
                    0
                ),
                New Size(
                    42,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )
        'ここまで

        '３つ目の街
        'ここから
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(2) + 390 - 42 - 44,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(2) - 600
                ),
                New Size(
                    44,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    304,
                    0
                ),
                New Size(
                    44,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' The subtraction chain gives the left edge: 390-42-44=304, which matches the source
        ' start. The 44-pixel band therefore spans 304 to 347 and meets pair 1's left band at 348
        ' when their Px values agree. Changing any width here requires matching changes to the
        ' source column and to every later pair's chain.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(2) + 390 - 42 - 44,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(2)
                ),
                New Size(
                    44,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    304,
                    0
                ),
                New Size(
                    44,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' The chain 410+42=452 places this band just past pair 1's right band, which ends at 451.
        ' Columns 452 through 495 mirror 304 through 347 about the image centre.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(2) + 410 + 42,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(2) - 600
                ),
                New Size(
                    44,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    452,
                    0
                ),
                New Size(
                    44,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' Lower copy of pair 2's right band. It is drawn after pair 1, so if Px(2) differs from
        ' Px(1) enough to overlap that band, these pixels stay visible in the shared columns
        ' wherever the source pixels are opaque.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(2) + 410 + 42,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(2)
                ),
                New Size(
                    44,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    452,
                    0
                ),
                New Size(
                    44,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )
        'ここまで

        '４つ目の街
        'ここから
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(3) + 390 - 42 - 44 - 44,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(3) - 600
                ),
                New Size(
                    44,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    260,
                    0
                ),
                New Size(
                    44,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' The chain gives 390-42-44-44=260, so this band covers offsets 260 to 303, directly left
        ' of pair 2. For example, Px(3)=12 shifts it to x=272 to 315, while Px(2)=0 keeps pair 2
        ' at 304 to 347. The two bands then overlap on 304 to 315, and pair 3 covers that overlap
        ' because it is drawn later.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(3) + 390 - 42 - 44 - 44,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(3)
                ),
                New Size(
                    44,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    260,
                    0
                ),
                New Size(
                    44,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' The chain 410+42+44=496 gives a band from 496 to 539, the mirror of 260 to 303
        ' (799-260=539).
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(3) + 410 + 42 + 44,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(3) - 600
                ),
                New Size(
                    44,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    496,
                    0
                ),
                New Size(
                    44,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' With Px(3)=12 as above, this copy shifts right by the same 12 pixels, to 508 to 551.
        ' Both halves of a pair always move in the same direction; they do not spread apart
        ' symmetrically.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(3) + 410 + 42 + 44,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(3)
                ),
                New Size(
                    44,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    496,
                    0
                ),
                New Size(
                    44,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )
        'ここまで

        '５つ目の街
        'ここから
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(4) + 390 - 42 - 44 - 44 - 12,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(4) - 600
                ),
                New Size(
                    12,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    248,
                    0
                ),
                New Size(
                    12,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' This band is only 12 pixels wide: 390-42-44-44-12=248, so it covers columns 248 to 259.
        ' A negative or large Px(4) can push it partly or wholly off the canvas, and GDI+ clips
        ' whatever falls outside the bitmap.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(4) + 390 - 42 - 44 - 44 - 12,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(4)
                ),
                New Size(
                    12,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    248,
                    0
                ),
                New Size(
                    12,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' The chain 410+42+44+44=540 and the width of 12 give columns 540 to 551, mirroring 248 to
        ' 259.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(4) + 410 + 42 + 44 + 44,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(4) - 600
                ),
                New Size(
                    12,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    540,
                    0
                ),
                New Size(
                    12,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' Lower copy of pair 4's right band. If Py(4) is 600, this copy occupies rows 600 to 1199
        ' and the upper copy occupies rows 0 to 599.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(4) + 410 + 42 + 44 + 44,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(4)
                ),
                New Size(
                    12,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    540,
                    0
                ),
                New Size(
                    12,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )
        'ここまで

        '6つ目の街
        'ここから
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(5) + 390 - 42 - 44 - 44 - 12 - 106,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(5) - 600
                ),
                New Size(
                    106,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    142,
                    0
                ),
                New Size(
                    106,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' The chain gives 390-42-44-44-12-106=142, so the 106-pixel band covers 142 to 247 and
        ' ends exactly where pair 4's left band starts.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(5) + 390 - 42 - 44 - 44 - 12 - 106,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(5)
                ),
                New Size(
                    106,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    142,
                    0
                ),
                New Size(
                    106,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' The chain 410+42+44+44+12=552 gives a right band from 552 to 657, the mirror of 142 to
        ' 247 (799-142=657).
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(5) + 410 + 42 + 44 + 44 + 12,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(5) - 600
                ),
                New Size(
                    106,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    552,
                    0
                ),
                New Size(
                    106,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' Pair 5's bands are much wider than those of pairs 1 to 4, so the same Px offset moves a
        ' larger area of the image. The destination width always equals the source width, so no
        ' band is scaled.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(5) + 410 + 42 + 44 + 44 + 12,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(5)
                ),
                New Size(
                    106,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    552,
                    0
                ),
                New Size(
                    106,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )
        'ここまで

        '7つ目の街
        'ここから
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(6) + 390 - 42 - 44 - 44 - 12 - 106 - 112,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(6) - 600
                ),
                New Size(
                    112,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    30,
                    0
                ),
                New Size(
                    112,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' Subtracting the chain through 112 from 390 leaves 30, so this 112-pixel band covers 30
        ' to 141. That leaves only columns 0 to 29 for pair 7.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(6) + 390 - 42 - 44 - 44 - 12 - 106 - 112,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(6)
                ),
                New Size(
                    112,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    30,
                    0
                ),
                New Size(
                    112,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' The chain 410+42+44+44+12+106=658 places this band at 658 to 769, the mirror of 30 to
        ' 141.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(6) + 410 + 42 + 44 + 44 + 12 + 106,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(6) - 600
                ),
                New Size(
                    112,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    658,
                    0
                ),
                New Size(
                    112,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' Lower copy of pair 6's right band, at rows Py(6) through Py(6)+599. Pair 7 is drawn
        ' after it, so pair 7's opaque pixels cover this band wherever the two overlap.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(6) + 410 + 42 + 44 + 44 + 12 + 106,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(6)
                ),
                New Size(
                    112,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    658,
                    0
                ),
                New Size(
                    112,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )
        'ここまで

        '8つ目の街
        'ここから
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(7) + 390 - 42 - 44 - 44 - 12 - 106 - 112 - 30,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(7) - 600
                ),
                New Size(
                    30,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    0,
                    0
                ),
                New Size(
                    30,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' Left half of pair 7: the subtractions total exactly 390, so this strip starts at Px(7)
        ' itself, with its source at column 0, 30 pixels wide.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(7) + 390 - 42 - 44 - 44 - 12 - 106 - 112 - 30,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(7)
                ),
                New Size(
                    30,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    0,
                    0
                ),
                New Size(
                    30,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' Right half of pair 7: the chain totals 770, so this strip spans Px(7)+770 to Px(7)+799,
        ' with its source at columns 770 to 799.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(7) + 410 + 42 + 44 + 44 + 12 + 106 + 112,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(7) - 600
                ),
                New Size(
                    30,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    770,
                    0
                ),
                New Size(
                    30,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )

        ' This is the last draw in the method, so pair 7's bands lie on top of any other band they
        ' overlap. Together the eight pairs account for all 800 source columns: 20 in the centre
        ' plus twice 30+112+106+12+44+44+42, which is twice 390.
        g.DrawImage(
            Me.PicBack4_0_0.Image,
            New Rectangle(
                New Point(
                    Me.ch_Back5_0_0_Oku_Scr01_1_Px(7) + 410 + 42 + 44 + 44 + 12 + 106 + 112,
                    Me.ch_Back5_0_0_Oku_Scr01_1_Py(7)
                ),
                New Size(
                    30,
                    600
                )
            ),
            New Rectangle(
                New Point(
                    770,
                    0
                ),
                New Size(
                    30,
                    600
                )
            ),
            GraphicsUnit.Pixel
        )
        'ここまで

        g.Dispose()
    End Sub
End Class
