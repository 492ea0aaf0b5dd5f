' Paints background 4 onto a bitmap supplied by the caller, as a set of vertical strips cut from
' columns 0 to 800 of PicBack4_0_0.Image. The strips sit in mirrored pairs around a 20-column
' centre strip at source columns 390 to 410. Each index i of ch_Back5_0_0_Oku_Scr01_1_Px and
' ch_Back5_0_0_Oku_Scr01_1_Py shifts one pair, and index 0 shifts only the centre strip. Every
' strip is drawn twice, 600 rows apart, so its vertical offset wraps as a scroll. This method only
' reads those offsets and never changes them.
Option Explicit On

Imports System.Threading.Thread
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.VisualBasic.FileIO.FileSystem

Imports DxLibDLL.DX
Imports DxLibDLL
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.Devices
Imports System.Xml.Serialization
Imports System.Net.Sockets

Imports LaserWing01.Module1
Imports LaserWing01.Form_function
Imports LaserWing01.Form4_CS_uji
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.Net.Security
Imports System.Runtime.Remoting
Imports System.Web.UI.WebControls
Imports System.Media.SystemSounds
Imports System.ComponentModel.Design.ObjectSelectorEditor

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws straight into CanvasWork and returns nothing, and the bitmap stays with the caller.
    ''' With every offset at zero, each strip lands on its own source columns, so the lower copies
    ''' reproduce source columns 0 to 800 unchanged at rows 0 to 600.
    ''' </summary>
    Public Sub Draw_Back4_0_0_Oku_Scr01_1(ByVal CanvasWork As Bitmap)        'CanvasWork Raster

        ' Any other m_Back_No value leaves the canvas untouched.
        If m_Back_No <> 4 Then Exit Sub
        ' Paired with g.Dispose at the end of the method.
        Dim g As Graphics = Graphics.FromImage(CanvasWork)

        ' Centre strip, source columns 390 to 410. This upper copy ends where the lower one
        ' begins. With Py(0) = 250 it covers rows -350 to 250 and the next line covers 250 to 850,
        ' so any Py(0) from 0 to 600 keeps rows 0 to 600 filled.
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(0) + 390, ch_Back5_0_0_Oku_Scr01_1_Py(0) - 600), New Size(20, 600)), New Rectangle(New Point(390, 0), New Size(20, 600)), GraphicsUnit.Pixel)
        ' Lower copy at Py(0). GDI+ clips the parts that fall outside the bitmap, so off-canvas
        ' rows cost nothing visible.
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(0) + 390, ch_Back5_0_0_Oku_Scr01_1_Py(0)), New Size(20, 600)), New Rectangle(New Point(390, 0), New Size(20, 600)), GraphicsUnit.Pixel)

        ' Pair 1 uses 42-column strips just outside the centre: source 348 to 390 on the left and
        ' 410 to 452 on the right. The destination x is Px(1) plus the source x (390 - 42 = 348),
        ' so both sides move by the same offset and stay mirror images about the centre.
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(1) + 390 - 42, ch_Back5_0_0_Oku_Scr01_1_Py(1) - 600), New Size(42, 600)), New Rectangle(New Point(348, 0), New Size(42, 600)), GraphicsUnit.Pixel)
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(1) + 390 - 42, ch_Back5_0_0_Oku_Scr01_1_Py(1)), New Size(42, 600)), New Rectangle(New Point(348, 0), New Size(42, 600)), GraphicsUnit.Pixel)
        ' Right-hand strip of pair 1, placed from column 410 + Px(1). The four draws of a pair
        ' differ only in side and in the 600-row vertical shift.
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(1) + 410, ch_Back5_0_0_Oku_Scr01_1_Py(1) - 600), New Size(42, 600)), New Rectangle(New Point(410, 0), New Size(42, 600)), GraphicsUnit.Pixel)
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(1) + 410, ch_Back5_0_0_Oku_Scr01_1_Py(1)), New Size(42, 600)), New Rectangle(New Point(410, 0), New Size(42, 600)), GraphicsUnit.Pixel)


        ' Pair 2 uses 44-column strips. The left offset 390 - 42 - 44 reduces to 304 and the right
        ' offset 410 + 42 to 452, matching the source columns, so these strips abut pair 1
        ' whenever Px(1) equals Px(2).
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(2) + 390 - 42 - 44, ch_Back5_0_0_Oku_Scr01_1_Py(2) - 600), New Size(44, 600)), New Rectangle(New Point(304, 0), New Size(44, 600)), GraphicsUnit.Pixel)
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(2) + 390 - 42 - 44, ch_Back5_0_0_Oku_Scr01_1_Py(2)), New Size(44, 600)), New Rectangle(New Point(304, 0), New Size(44, 600)), GraphicsUnit.Pixel)
        ' 452 - 0 is simply 452, the right edge of pair 1 in the source.
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(2) + 410 + 42, ch_Back5_0_0_Oku_Scr01_1_Py(2) - 600), New Size(44, 600)), New Rectangle(New Point(452 - 0, 0), New Size(44, 600)), GraphicsUnit.Pixel)
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(2) + 410 + 42, ch_Back5_0_0_Oku_Scr01_1_Py(2)), New Size(44, 600)), New Rectangle(New Point(452 - 0, 0), New Size(44, 600)), GraphicsUnit.Pixel)

        ' Pair 3 covers 260 to 304 on the left and 496 to 540 on the right. Each new pair
        ' subtracts its own width from the running left sum and adds the previous pair's width to
        ' the running right sum.
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(3) + 390 - 42 - 44 - 44, ch_Back5_0_0_Oku_Scr01_1_Py(3) - 600), New Size(44, 600)), New Rectangle(New Point(260, 0), New Size(44, 600)), GraphicsUnit.Pixel)
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(3) + 390 - 42 - 44 - 44, ch_Back5_0_0_Oku_Scr01_1_Py(3)), New Size(44, 600)), New Rectangle(New Point(260, 0), New Size(44, 600)), GraphicsUnit.Pixel)
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(3) + 410 + 42 + 44, ch_Back5_0_0_Oku_Scr01_1_Py(3) - 600), New Size(44, 600)), New Rectangle(New Point(496, 0), New Size(44, 600)), GraphicsUnit.Pixel)
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(3) + 410 + 42 + 44, ch_Back5_0_0_Oku_Scr01_1_Py(3)), New Size(44, 600)), New Rectangle(New Point(496, 0), New Size(44, 600)), GraphicsUnit.Pixel)

        ' Pair 4 is only 12 columns wide: 248 to 260 on the left and 540 to 552 on the right.
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(4) + 390 - 42 - 44 - 44 - 12, ch_Back5_0_0_Oku_Scr01_1_Py(4) - 600), New Size(12, 600)), New Rectangle(New Point(248, 0), New Size(12, 600)), GraphicsUnit.Pixel)
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(4) + 390 - 42 - 44 - 44 - 12, ch_Back5_0_0_Oku_Scr01_1_Py(4)), New Size(12, 600)), New Rectangle(New Point(248, 0), New Size(12, 600)), GraphicsUnit.Pixel)
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(4) + 410 + 42 + 44 + 44, ch_Back5_0_0_Oku_Scr01_1_Py(4) - 600), New Size(12, 600)), New Rectangle(New Point(540, 0), New Size(12, 600)), GraphicsUnit.Pixel)
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(4) + 410 + 42 + 44 + 44, ch_Back5_0_0_Oku_Scr01_1_Py(4)), New Size(12, 600)), New Rectangle(New Point(540, 0), New Size(12, 600)), GraphicsUnit.Pixel)

        ' Pair 5 is 106 columns wide: 390 - 42 - 44 - 44 - 12 - 106 = 142 on the left, and 410 +
        ' 42 + 44 + 44 + 12 = 552 on the right.
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(5) + 390 - 42 - 44 - 44 - 12 - 106, ch_Back5_0_0_Oku_Scr01_1_Py(5) - 600), New Size(106, 600)), New Rectangle(New Point(142, 0), New Size(106, 600)), GraphicsUnit.Pixel)
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(5) + 390 - 42 - 44 - 44 - 12 - 106, ch_Back5_0_0_Oku_Scr01_1_Py(5)), New Size(106, 600)), New Rectangle(New Point(142, 0), New Size(106, 600)), GraphicsUnit.Pixel)
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(5) + 410 + 42 + 44 + 44 + 12, ch_Back5_0_0_Oku_Scr01_1_Py(5) - 600), New Size(106, 600)), New Rectangle(New Point(552, 0), New Size(106, 600)), GraphicsUnit.Pixel)
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(5) + 410 + 42 + 44 + 44 + 12, ch_Back5_0_0_Oku_Scr01_1_Py(5)), New Size(106, 600)), New Rectangle(New Point(552, 0), New Size(106, 600)), GraphicsUnit.Pixel)

        ' Pair 6 is 112 columns wide, covering 30 to 142 on the left and 658 to 770 on the right.
        ' That leaves 30 columns at each outer edge for index 7.
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(6) + 390 - 42 - 44 - 44 - 12 - 106 - 112, ch_Back5_0_0_Oku_Scr01_1_Py(6) - 600), New Size(112, 600)), New Rectangle(New Point(30, 0), New Size(112, 600)), GraphicsUnit.Pixel)
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(6) + 390 - 42 - 44 - 44 - 12 - 106 - 112, ch_Back5_0_0_Oku_Scr01_1_Py(6)), New Size(112, 600)), New Rectangle(New Point(30, 0), New Size(112, 600)), GraphicsUnit.Pixel)
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(6) + 410 + 42 + 44 + 44 + 12 + 106, ch_Back5_0_0_Oku_Scr01_1_Py(6) - 600), New Size(112, 600)), New Rectangle(New Point(658, 0), New Size(112, 600)), GraphicsUnit.Pixel)
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(6) + 410 + 42 + 44 + 44 + 12 + 106, ch_Back5_0_0_Oku_Scr01_1_Py(6)), New Size(112, 600)), New Rectangle(New Point(658, 0), New Size(112, 600)), GraphicsUnit.Pixel)



        ' Outermost pair, 30 columns wide. The destination offsets reduce to 0 on the left and 770
        ' on the right, and the source starts at the same columns, 0 and 770.
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(7) + 390 - 42 - 44 - 44 - 12 - 106 - 112 - 30, ch_Back5_0_0_Oku_Scr01_1_Py(7) - 600), New Size(30, 600)), New Rectangle(New Point(0, 0), New Size(30, 600)), GraphicsUnit.Pixel)
        ' The lower copy of the outer left strip keeps the same 600-row spacing as every other
        ' pair.
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(7) + 390 - 42 - 44 - 44 - 12 - 106 - 112 - 30, ch_Back5_0_0_Oku_Scr01_1_Py(7)), New Size(30, 600)), New Rectangle(New Point(0, 0), New Size(30, 600)), GraphicsUnit.Pixel)
        ' When Px(7) is zero, this right strip ends at column 800, the furthest any strip reaches.
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(7) + 410 + 42 + 44 + 44 + 12 + 106 + 112, ch_Back5_0_0_Oku_Scr01_1_Py(7) - 600), New Size(30, 600)), New Rectangle(New Point(770, 0), New Size(30, 600)), GraphicsUnit.Pixel)
        g.DrawImage(PicBack4_0_0.Image, New Rectangle(New Point(ch_Back5_0_0_Oku_Scr01_1_Px(7) + 410 + 42 + 44 + 44 + 12 + 106 + 112, ch_Back5_0_0_Oku_Scr01_1_Py(7)), New Size(30, 600)), New Rectangle(New Point(770, 0), New Size(30, 600)), GraphicsUnit.Pixel)
        ' Releases the Graphics created by FromImage, and the drawn pixels remain in CanvasWork.
        g.Dispose()

    End Sub

End Class
