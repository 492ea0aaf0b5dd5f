' Draws rotated enemy sprites onto a bitmap the caller passes in. The sprites come from
' two-dimensional Form1 arrays: one set of flag, position, angle and overlay arrays per method.
' Each method checks m_Back_No and picks a fixed row range and one image for that value. It then
' walks every column of those rows and draws only entries whose active flag is 1 and whose bonbon
' flag is 0. Every sprite gets its own Graphics and Matrix, so its rotation about its centre does
' not carry over to the next one. The only state these methods change is the stf flag, which is
' cleared once its overlay has been drawn.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the _0_1 entries. m_Back_No 1 uses rows 28 to 30, 3 uses rows 15 to 18, and 5 uses
    ''' rows 46 to 48, each with a different body image. Any other m_Back_No value leaves CanvasWork
    ''' untouched. The arrays must allow these row indexes and columns 0 to 59, or the loops throw
    ''' an index error.
    ''' </summary>
    Public Sub DrawTeki1_1_V6_Tw_Val0_0_1(CanvasWork As Bitmap)
        '1-1 敵キャラ固有処理 マジックヒトデのトリプルウェーブ(バリエーション0-0[0])

        '********************************************
        '　　　撃破タイプ１　内回転しながら直進
        '　　　（ 障害物側面or自機 ）に接触すると爆発

        If m_Back_No = 1 Then
            ' Every column of each row is visited on every call. The active and bonbon flags, not
            ' the loop bounds, decide which entries are drawn.
            For cnt1 = 28 To 30 Step 1
                For cnt2 = 0 To 59 Step 1
                    ' An entry that fails either check is skipped completely, including its stf
                    ' overlay. Its stf flag therefore stays at 1 until a later call draws it.
                    If ch_Teki1_1_V6_Tw_Val0_0_1_active(cnt1, cnt2) = 1 Then
                        '2022/11/04 2210a 有効フラグの追加

                        If ch_Teki1_1_V6_Tw_Val0_0_1_bonbon(cnt1, cnt2) = 0 Then
                            '2022/11/04 2211a ボンボン済みフラグの追加

                            If m_Back_No = 1 And (cnt1 >= 28 And cnt1 <= 30) Then
                                ' new_angle is an Integer, so the degree value below is rounded.
                                ' With dr = 1 radian: -90 + 57.3 = -32.7, stored as -33. With dr =
                                ' π/2 the result is exactly 0 and the sprite is drawn unrotated.
                                Dim Gra_化 As Graphics
                                Dim gMat_化 As New Drawing2D.Matrix
                                Dim new_angle As Integer
                                '角度計算
                                new_angle = -90 + (ch_Teki1_1_V6_Tw_Val0_0_1_dr(cnt1, cnt2) * 180 / Math.PI)
                                '回転中心の指定
                                gMat_化.RotateAt(new_angle, New Point(ch_Teki1_1_V6_Tw_Val0_0_1_x(cnt1, cnt2) + 5, ch_Teki1_1_V6_Tw_Val0_0_1_y(cnt1, cnt2) + 5))
                                ' A new Graphics is opened on the caller's bitmap for each sprite,
                                ' so this sprite's transform cannot affect the next sprite's
                                ' drawing.
                                Gra_化 = Graphics.FromImage(CanvasWork) '描画先のキャンバス
                                ' The transform is set before either DrawImage, so both the body
                                ' and the stf overlay are rotated about the same pivot.
                                Gra_化.Transform = gMat_化
                                ' The destination is 24x52 at (x-7, y-21), so its centre is
                                ' (x-7+12, y-21+26) = (x+5, y+5), which is the rotation pivot and
                                ' keeps the sprite spinning in place. The source rectangle is the
                                ' same size taken from (0,0), so the image is copied unscaled.
                                Gra_化.DrawImage(PicKtk0_3_Val03.Image, New Rectangle(New Point(ch_Teki1_1_V6_Tw_Val0_0_1_x(cnt1, cnt2) - 7, ch_Teki1_1_V6_Tw_Val0_0_1_y(cnt1, cnt2) - 21), New Size(24, 52)), New Rectangle(New Point(0, 0), New Size(24, 52)), GraphicsUnit.Pixel)
                                '描画位置　
                                If ch_Teki1_1_V6_Tw_Val0_0_1_stf(cnt1, cnt2) = 1 Then
                                    ' The 18x18 overlay sits at (x-4, y-28), centred on (x+5,
                                    ' y-19), 24 pixels above the pivot. It is drawn through the
                                    ' same transform, so it turns with the body. stf is reset just
                                    ' after, so the overlay shows on this call only unless stf is
                                    ' set to 1 again.
                                    Gra_化.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Tw_Val0_0_1_x(cnt1, cnt2) - 4, ch_Teki1_1_V6_Tw_Val0_0_1_y(cnt1, cnt2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    '2022/10/02 2140a STFが有効の場合は表示
                                    ch_Teki1_1_V6_Tw_Val0_0_1_stf(cnt1, cnt2) = 0
                                End If
                                ' The Graphics and Matrix are released after each sprite, because
                                ' one call can create a pair for every drawn entry across several
                                ' rows of 60 columns.
                                Gra_化.Dispose()
                                gMat_化.Dispose()

                            End If
                            '2022/11/04 2211a カッコで囲む
                        End If
                        '2022/11/04 2210a カッコで囲む
                    End If
                Next
            Next
        End If

        '********************************************
        '　　　撃破タイプ１　内回転しながら直進
        '　　　（ 障害物側面or自機 ）に接触すると爆発

        If m_Back_No = 3 Then
            ' For m_Back_No 3 this method reads four rows, 15 to 18, of the same _0_1 arrays.
            For cnt1 = 15 To 18 Step 1
                For cnt2 = 0 To 59 Step 1
                    If ch_Teki1_1_V6_Tw_Val0_0_1_active(cnt1, cnt2) = 1 Then
                        '2022/11/04 2210a 有効フラグの追加

                        If ch_Teki1_1_V6_Tw_Val0_0_1_bonbon(cnt1, cnt2) = 0 Then
                            '2022/11/04 2211a ボンボン済みフラグの追加

                            If m_Back_No = 3 And (cnt1 >= 15 And cnt1 <= 18) Then
                                Dim Gra_化 As Graphics
                                Dim gMat_化 As New Drawing2D.Matrix
                                Dim new_angle As Integer
                                '角度計算
                                new_angle = -90 + (ch_Teki1_1_V6_Tw_Val0_0_1_dr(cnt1, cnt2) * 180 / Math.PI)
                                '回転中心の指定
                                gMat_化.RotateAt(new_angle, New Point(ch_Teki1_1_V6_Tw_Val0_0_1_x(cnt1, cnt2) + 5, ch_Teki1_1_V6_Tw_Val0_0_1_y(cnt1, cnt2) + 5))
                                '2022/10/03 0045c 表示変換
                                Gra_化 = Graphics.FromImage(CanvasWork) '描画先のキャンバス
                                Gra_化.Transform = gMat_化
                                ' The body is 38x48 at (x-14, y-19), centred on (x-14+19, y-19+24)
                                ' = (x+5, y+5), the same pivot as in the other branches.
                                Gra_化.DrawImage(PicKtf6_7_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V6_Tw_Val0_0_1_x(cnt1, cnt2) - 14, ch_Teki1_1_V6_Tw_Val0_0_1_y(cnt1, cnt2) - 19), New Size(38, 48)), New Rectangle(New Point(0, 0), New Size(38, 48)), GraphicsUnit.Pixel)
                                '描画位置　
                                If ch_Teki1_1_V6_Tw_Val0_0_1_stf(cnt1, cnt2) = 1 Then
                                    ' The overlay offsets do not depend on the body image size, so
                                    ' it keeps the same place relative to the pivot whichever
                                    ' image is drawn.
                                    Gra_化.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Tw_Val0_0_1_x(cnt1, cnt2) - 4, ch_Teki1_1_V6_Tw_Val0_0_1_y(cnt1, cnt2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    '2022/10/02 2140a STFが有効の場合は表示
                                    ch_Teki1_1_V6_Tw_Val0_0_1_stf(cnt1, cnt2) = 0
                                End If
                                Gra_化.Dispose()
                                gMat_化.Dispose()

                            End If
                            '2022/11/04 2211a カッコで囲む
                        End If
                        '2022/11/04 2210a カッコで囲む
                    End If
                Next
            Next
        End If

        '********************************************
        '　　　撃破タイプ１　内回転しながら直進
        '　　　（ 障害物側面or自機 ）に接触すると爆発

        If m_Back_No = 5 Then
            ' For m_Back_No 5 the rows are 46 to 48, with columns 0 to 59 as before.
            For cnt1 = 46 To 48 Step 1
                For cnt2 = 0 To 59 Step 1
                    If ch_Teki1_1_V6_Tw_Val0_0_1_active(cnt1, cnt2) = 1 Then
                        '2022/11/04 2210a 有効フラグの追加

                        If ch_Teki1_1_V6_Tw_Val0_0_1_bonbon(cnt1, cnt2) = 0 Then
                            '2022/11/04 2211a ボンボン済みフラグの追加

                            If m_Back_No = 5 And (cnt1 >= 46 And cnt1 <= 48) Then
                                Dim Gra_化 As Graphics
                                Dim gMat_化 As New Drawing2D.Matrix
                                Dim new_angle As Integer
                                '角度計算
                                new_angle = -90 + (ch_Teki1_1_V6_Tw_Val0_0_1_dr(cnt1, cnt2) * 180 / Math.PI)
                                '回転中心の指定
                                gMat_化.RotateAt(new_angle, New Point(ch_Teki1_1_V6_Tw_Val0_0_1_x(cnt1, cnt2) + 5, ch_Teki1_1_V6_Tw_Val0_0_1_y(cnt1, cnt2) + 5))
                                '2022/10/03 0045c 表示変換
                                Gra_化 = Graphics.FromImage(CanvasWork) '描画先のキャンバス
                                Gra_化.Transform = gMat_化
                                ' The body is 22x48 at (x-6, y-19), centred on (x-6+11, y-19+24) =
                                ' (x+5, y+5).
                                Gra_化.DrawImage(PicSt5_S_Ktf5_1_Val1_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Tw_Val0_0_1_x(cnt1, cnt2) - 6, ch_Teki1_1_V6_Tw_Val0_0_1_y(cnt1, cnt2) - 19), New Size(22, 48)), New Rectangle(New Point(0, 0), New Size(22, 48)), GraphicsUnit.Pixel)
                                '描画位置　
                                If ch_Teki1_1_V6_Tw_Val0_0_1_stf(cnt1, cnt2) = 1 Then
                                    Gra_化.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Tw_Val0_0_1_x(cnt1, cnt2) - 4, ch_Teki1_1_V6_Tw_Val0_0_1_y(cnt1, cnt2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    '2022/10/02 2140a STFが有効の場合は表示
                                    ch_Teki1_1_V6_Tw_Val0_0_1_stf(cnt1, cnt2) = 0
                                End If
                                Gra_化.Dispose()
                                gMat_化.Dispose()

                            End If
                            '2022/11/04 2211a カッコで囲む
                        End If
                        '2022/11/04 2210a カッコで囲む
                    End If
                Next
            Next
        End If

    End Sub
    '*********************************************************

    Public Sub DrawTeki1_1_V6_Tw_Val0_0_2(CanvasWork As Bitmap)
        '1-1 敵キャラ固有処理 マジックヒトデのトリプルウェーブ(バリエーション0-0[2])

        '********************************************
        '　　　撃破タイプ１　内回転しながら直進
        '　　　（ 障害物側面or自機 ）に接触すると爆発

        If m_Back_No = 3 Then

            ' DrawTeki1_1_V6_Tw_Val0_0_2 reads only the _0_2 arrays. m_Back_No 3 and 4 both use
            ' rows 19 to 21, columns 0 to 59, and any other value draws nothing.
            For cnt1 = 19 To 21 Step 1
                For cnt2 = 0 To 59 Step 1
                    ' As in the other methods, drawing needs active = 1 and bonbon = 0. A skipped
                    ' entry keeps its stf flag.
                    If ch_Teki1_1_V6_Tw_Val0_0_2_active(cnt1, cnt2) = 1 Then
                        '2022/11/04 2210a 有効フラグの追加

                        If ch_Teki1_1_V6_Tw_Val0_0_2_bonbon(cnt1, cnt2) = 0 Then
                            '2022/11/04 2211a ボンボン済みフラグの追加

                            If m_Back_No = 3 And (cnt1 >= 19 And cnt1 <= 21) Then
                                Dim Gra_化 As Graphics
                                Dim gMat_化 As New Drawing2D.Matrix
                                Dim new_angle As Integer
                                '角度計算
                                new_angle = -90 + (ch_Teki1_1_V6_Tw_Val0_0_2_dr(cnt1, cnt2) * 180 / Math.PI)
                                '回転中心の指定
                                gMat_化.RotateAt(new_angle, New Point(ch_Teki1_1_V6_Tw_Val0_0_2_x(cnt1, cnt2) + 5, ch_Teki1_1_V6_Tw_Val0_0_2_y(cnt1, cnt2) + 5))
                                Gra_化 = Graphics.FromImage(CanvasWork) '描画先のキャンバス
                                Gra_化.Transform = gMat_化
                                ' The body is 28x42 at (x-9, y-16), centred on (x-9+14, y-16+21) =
                                ' (x+5, y+5), so the rotation turns it about its middle.
                                Gra_化.DrawImage(PicKtf7_5_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V6_Tw_Val0_0_2_x(cnt1, cnt2) - 9, ch_Teki1_1_V6_Tw_Val0_0_2_y(cnt1, cnt2) - 16), New Size(28, 42)), New Rectangle(New Point(0, 0), New Size(28, 42)), GraphicsUnit.Pixel)

                                '描画位置　
                                If ch_Teki1_1_V6_Tw_Val0_0_2_stf(cnt1, cnt2) = 1 Then
                                    ' The overlay is placed at (x-4, y-28) under the rotation,
                                    ' then stf is cleared.
                                    Gra_化.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Tw_Val0_0_2_x(cnt1, cnt2) - 4, ch_Teki1_1_V6_Tw_Val0_0_2_y(cnt1, cnt2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    '2022/10/02 2140a STFが有効の場合は表示
                                    ch_Teki1_1_V6_Tw_Val0_0_2_stf(cnt1, cnt2) = 0
                                End If
                                ' Released per sprite, in the same order as the other branches.
                                Gra_化.Dispose()
                                gMat_化.Dispose()

                            End If
                            '2022/11/04 2211a カッコで囲む
                        End If
                        '2022/11/04 2210a カッコで囲む
                    End If
                Next
            Next
        End If

        '********************************************
        '　　　撃破タイプ１　内回転しながら直進
        '　　　（ 障害物側面or自機 ）に接触すると爆発

        If m_Back_No = 4 Then
            ' This branch reads the same rows and arrays as the m_Back_No 3 branch. The same
            ' entries therefore get a different image depending only on m_Back_No at the time of
            ' the call.
            For cnt1 = 19 To 21 Step 1
                For cnt2 = 0 To 59 Step 1
                    If ch_Teki1_1_V6_Tw_Val0_0_2_active(cnt1, cnt2) = 1 Then
                        '2022/11/04 2210a 有効フラグの追加

                        If ch_Teki1_1_V6_Tw_Val0_0_2_bonbon(cnt1, cnt2) = 0 Then
                            '2022/11/04 2211a ボンボン済みフラグの追加

                            If m_Back_No = 4 And (cnt1 >= 19 And cnt1 <= 21) Then
                                Dim Gra_化 As Graphics
                                Dim gMat_化 As New Drawing2D.Matrix
                                Dim new_angle As Integer
                                '角度計算
                                new_angle = -90 + (ch_Teki1_1_V6_Tw_Val0_0_2_dr(cnt1, cnt2) * 180 / Math.PI)
                                '回転中心の指定
                                gMat_化.RotateAt(new_angle, New Point(ch_Teki1_1_V6_Tw_Val0_0_2_x(cnt1, cnt2) + 5, ch_Teki1_1_V6_Tw_Val0_0_2_y(cnt1, cnt2) + 5))
                                Gra_化 = Graphics.FromImage(CanvasWork) '描画先のキャンバス
                                Gra_化.Transform = gMat_化
                                ' The body is 30x46 at (x-10, y-18), centred on (x-10+15, y-18+23)
                                ' = (x+5, y+5).
                                Gra_化.DrawImage(PicSt4_Ktf1_5_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V6_Tw_Val0_0_2_x(cnt1, cnt2) - 10, ch_Teki1_1_V6_Tw_Val0_0_2_y(cnt1, cnt2) - 18), New Size(30, 46)), New Rectangle(New Point(0, 0), New Size(30, 46)), GraphicsUnit.Pixel)

                                '描画位置　
                                If ch_Teki1_1_V6_Tw_Val0_0_2_stf(cnt1, cnt2) = 1 Then
                                    ' The overlay is drawn with the same offsets and then cleared,
                                    ' as in every branch.
                                    Gra_化.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V6_Tw_Val0_0_2_x(cnt1, cnt2) - 4, ch_Teki1_1_V6_Tw_Val0_0_2_y(cnt1, cnt2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    '2022/10/02 2140a STFが有効の場合は表示
                                    ch_Teki1_1_V6_Tw_Val0_0_2_stf(cnt1, cnt2) = 0
                                End If
                                Gra_化.Dispose()
                                gMat_化.Dispose()

                            End If
                            '2022/11/04 2211a カッコで囲む
                        End If
                        '2022/11/04 2210a カッコで囲む
                    End If
                Next
            Next
        End If
    End Sub
    '*********************************************************

    Public Sub DrawTeki1_1_V8_Tw_Val0_0_0(CanvasWork As Bitmap)
        '1-1 敵キャラ固有処理 マジックヒトデのトリプルウェーブ(バリエーション0-0[2])

        '********************************************
        '　　　撃破タイプ１　内回転しながら直進
        '　　　（ 障害物側面or自機 ）に接触すると爆発

        If m_Back_No = 2 Then
            ' DrawTeki1_1_V8_Tw_Val0_0_0 draws only when m_Back_No is 2. It walks rows 22 to 25
            ' with 80 columns each (0 to 79) of the V8 arrays.
            For cnt1 = 22 To 25 Step 1
                For cnt2 = 0 To 79 Step 1
                    ' Entries with active other than 1, or bonbon other than 0, are skipped, and
                    ' their stf flag stays set.
                    If ch_Teki1_1_V8_Tw_Val0_0_0_active(cnt1, cnt2) = 1 Then
                        '2022/11/04 2210a 有効フラグの追加

                        If ch_Teki1_1_V8_Tw_Val0_0_0_bonbon(cnt1, cnt2) = 0 Then
                            '2022/11/04 2211a ボンボン済みフラグの追加

                            If m_Back_No = 2 And (cnt1 >= 22 And cnt1 <= 25) Then
                                Dim Gra_化 As Graphics
                                Dim gMat_化 As New Drawing2D.Matrix
                                Dim new_angle As Integer
                                '角度計算
                                new_angle = -90 + (ch_Teki1_1_V8_Tw_Val0_0_0_dr(cnt1, cnt2) * 180 / Math.PI)
                                '回転中心の指定
                                gMat_化.RotateAt(new_angle, New Point(ch_Teki1_1_V8_Tw_Val0_0_0_x(cnt1, cnt2) + 5, ch_Teki1_1_V8_Tw_Val0_0_0_y(cnt1, cnt2) + 5))
                                Gra_化 = Graphics.FromImage(CanvasWork) '描画先のキャンバス
                                Gra_化.Transform = gMat_化
                                ' The body is 22x38 at (x-6, y-14), centred on (x-6+11, y-14+19) =
                                ' (x+5, y+5).
                                Gra_化.DrawImage(PicKtf5_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V8_Tw_Val0_0_0_x(cnt1, cnt2) - 6, ch_Teki1_1_V8_Tw_Val0_0_0_y(cnt1, cnt2) - 14), New Size(22, 38)), New Rectangle(New Point(0, 0), New Size(22, 38)), GraphicsUnit.Pixel)

                                '描画位置　
                                If ch_Teki1_1_V8_Tw_Val0_0_0_stf(cnt1, cnt2) = 1 Then
                                    ' The overlay follows the body's rotation, and stf is cleared
                                    ' after one draw.
                                    Gra_化.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V8_Tw_Val0_0_0_x(cnt1, cnt2) - 4, ch_Teki1_1_V8_Tw_Val0_0_0_y(cnt1, cnt2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    '2022/10/02 2140a STFが有効の場合は表示
                                    ch_Teki1_1_V8_Tw_Val0_0_0_stf(cnt1, cnt2) = 0
                                End If
                                Gra_化.Dispose()
                                gMat_化.Dispose()

                            End If
                            '2022/11/04 2211a カッコで囲む
                        End If
                        '2022/11/04 2210a カッコで囲む
                    End If
                Next
            Next
        End If

    End Sub
    '*********************************************************

    Public Sub DrawTeki1_1_V10_Tw_Val0_0_0(CanvasWork As Bitmap)
        '1-1 敵キャラ固有処理 マジックヒトデのトリプルウェーブ(バリエーション0-0[3])

        '********************************************
        '　　　撃破タイプ１　内回転しながら直進
        '　　　（ 障害物側面or自機 ）に接触すると爆発

        If m_Back_No = 3 Then
            ' DrawTeki1_1_V10_Tw_Val0_0_0 uses columns 0 to 99. m_Back_No 3 uses rows 22 to 25, 5
            ' uses rows 41 to 45, and any other value draws nothing.
            For cnt1 = 22 To 25 Step 1
                For cnt2 = 0 To 99 Step 1
                    If ch_Teki1_1_V10_Tw_Val0_0_0_active(cnt1, cnt2) = 1 Then
                        '2022/11/04 2210a 有効フラグの追加

                        If ch_Teki1_1_V10_Tw_Val0_0_0_bonbon(cnt1, cnt2) = 0 Then
                            '2022/11/04 2211a ボンボン済みフラグの追加

                            If m_Back_No = 3 And (cnt1 >= 22 And cnt1 <= 25) Then
                                Dim Gra_化 As Graphics
                                Dim gMat_化 As New Drawing2D.Matrix
                                Dim new_angle As Integer
                                '角度計算
                                new_angle = -90 + (ch_Teki1_1_V10_Tw_Val0_0_0_dr(cnt1, cnt2) * 180 / Math.PI)
                                '回転中心の指定
                                gMat_化.RotateAt(new_angle, New Point(ch_Teki1_1_V10_Tw_Val0_0_0_x(cnt1, cnt2) + 5, ch_Teki1_1_V10_Tw_Val0_0_0_y(cnt1, cnt2) + 5))
                                Gra_化 = Graphics.FromImage(CanvasWork) '描画先のキャンバス
                                Gra_化.Transform = gMat_化
                                ' The body is 24x40 at (x-7, y-15), centred on (x-7+12, y-15+20) =
                                ' (x+5, y+5).
                                Gra_化.DrawImage(PicKtf8_11_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V10_Tw_Val0_0_0_x(cnt1, cnt2) - 7, ch_Teki1_1_V10_Tw_Val0_0_0_y(cnt1, cnt2) - 15), New Size(24, 40)), New Rectangle(New Point(0, 0), New Size(24, 40)), GraphicsUnit.Pixel)

                                '描画位置　
                                If ch_Teki1_1_V10_Tw_Val0_0_0_stf(cnt1, cnt2) = 1 Then
                                    ' The overlay is drawn under the sprite's transform and then
                                    ' cleared.
                                    Gra_化.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V10_Tw_Val0_0_0_x(cnt1, cnt2) - 4, ch_Teki1_1_V10_Tw_Val0_0_0_y(cnt1, cnt2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    '2022/10/02 2140a STFが有効の場合は表示
                                    ch_Teki1_1_V10_Tw_Val0_0_0_stf(cnt1, cnt2) = 0
                                End If
                                Gra_化.Dispose()
                                gMat_化.Dispose()

                            End If
                            '2022/11/04 2211a カッコで囲む
                        End If
                        '2022/11/04 2210a カッコで囲む
                    End If
                Next
            Next
        End If

        '********************************************
        '　　　撃破タイプ１　内回転しながら直進
        '　　　（ 障害物側面or自機 ）に接触すると爆発

        If m_Back_No = 5 Then
            ' For m_Back_No 5 there are five rows, 41 to 45, of 100 columns each.
            For cnt1 = 41 To 45 Step 1
                For cnt2 = 0 To 99 Step 1
                    If ch_Teki1_1_V10_Tw_Val0_0_0_active(cnt1, cnt2) = 1 Then
                        '2022/11/04 2210a 有効フラグの追加

                        If ch_Teki1_1_V10_Tw_Val0_0_0_bonbon(cnt1, cnt2) = 0 Then
                            '2022/11/04 2211a ボンボン済みフラグの追加

                            If m_Back_No = 5 And (cnt1 >= 41 And cnt1 <= 45) Then
                                Dim Gra_化 As Graphics
                                Dim gMat_化 As New Drawing2D.Matrix
                                Dim new_angle As Integer
                                '角度計算
                                new_angle = -90 + (ch_Teki1_1_V10_Tw_Val0_0_0_dr(cnt1, cnt2) * 180 / Math.PI)
                                '回転中心の指定
                                gMat_化.RotateAt(new_angle, New Point(ch_Teki1_1_V10_Tw_Val0_0_0_x(cnt1, cnt2) + 5, ch_Teki1_1_V10_Tw_Val0_0_0_y(cnt1, cnt2) + 5))
                                Gra_化 = Graphics.FromImage(CanvasWork) '描画先のキャンバス
                                Gra_化.Transform = gMat_化
                                ' The body is 30x44 at (x-10, y-17), centred on (x-10+15, y-17+22)
                                ' = (x+5, y+5).
                                Gra_化.DrawImage(PicSt5_S_Ktf4_5_Val1_0.Image, New Rectangle(New Point(ch_Teki1_1_V10_Tw_Val0_0_0_x(cnt1, cnt2) - 10, ch_Teki1_1_V10_Tw_Val0_0_0_y(cnt1, cnt2) - 17), New Size(30, 44)), New Rectangle(New Point(0, 0), New Size(30, 44)), GraphicsUnit.Pixel)

                                '描画位置　
                                If ch_Teki1_1_V10_Tw_Val0_0_0_stf(cnt1, cnt2) = 1 Then
                                    ' Same overlay position and single-draw reset as the other
                                    ' branches.
                                    Gra_化.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V10_Tw_Val0_0_0_x(cnt1, cnt2) - 4, ch_Teki1_1_V10_Tw_Val0_0_0_y(cnt1, cnt2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    '2022/10/02 2140a STFが有効の場合は表示
                                    ch_Teki1_1_V10_Tw_Val0_0_0_stf(cnt1, cnt2) = 0
                                End If
                                Gra_化.Dispose()
                                gMat_化.Dispose()

                            End If
                            '2022/11/04 2211a カッコで囲む
                        End If
                        '2022/11/04 2210a カッコで囲む
                    End If
                Next
            Next
        End If
    End Sub
    '*********************************************************

    Public Sub DrawTeki1_1_V12_Tw_Val0_0_0(CanvasWork As Bitmap)
        '1-1 敵キャラ固有処理 マジックヒトデのトリプルウェーブ(バリエーション0-0[3])

        '********************************************
        '　　　撃破タイプ１　内回転しながら直進
        '　　　（ 障害物側面or自機 ）に接触すると爆発

        If m_Back_No = 2 Then
            ' DrawTeki1_1_V12_Tw_Val0_0_0 draws only for m_Back_No 2. It reads rows 22 to 25 with
            ' 120 columns each (0 to 119), the widest rows in this group.
            For cnt1 = 22 To 25 Step 1
                For cnt2 = 0 To 119 Step 1
                    ' Drawing again needs active = 1 and bonbon = 0.
                    If ch_Teki1_1_V12_Tw_Val0_0_0_active(cnt1, cnt2) = 1 Then
                        '2022/11/04 2210a 有効フラグの追加

                        If ch_Teki1_1_V12_Tw_Val0_0_0_bonbon(cnt1, cnt2) = 0 Then
                            '2022/11/04 2211a ボンボン済みフラグの追加

                            If m_Back_No = 2 And (cnt1 >= 22 And cnt1 <= 25) Then
                                Dim Gra_化 As Graphics
                                Dim gMat_化 As New Drawing2D.Matrix
                                Dim new_angle As Integer
                                '角度計算
                                new_angle = -90 + (ch_Teki1_1_V12_Tw_Val0_0_0_dr(cnt1, cnt2) * 180 / Math.PI)
                                '回転中心の指定
                                gMat_化.RotateAt(new_angle, New Point(ch_Teki1_1_V12_Tw_Val0_0_0_x(cnt1, cnt2) + 5, ch_Teki1_1_V12_Tw_Val0_0_0_y(cnt1, cnt2) + 5))
                                Gra_化 = Graphics.FromImage(CanvasWork) '描画先のキャンバス
                                Gra_化.Transform = gMat_化
                                ' The body is 16x42 at (x-3, y-16), the narrowest image here. It
                                ' is still centred on (x-3+8, y-16+21) = (x+5, y+5).
                                Gra_化.DrawImage(PicKtf5_4_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V12_Tw_Val0_0_0_x(cnt1, cnt2) - 3, ch_Teki1_1_V12_Tw_Val0_0_0_y(cnt1, cnt2) - 16), New Size(16, 42)), New Rectangle(New Point(0, 0), New Size(16, 42)), GraphicsUnit.Pixel)
                                '描画位置　
                                If ch_Teki1_1_V12_Tw_Val0_0_0_stf(cnt1, cnt2) = 1 Then
                                    ' The overlay is drawn above the pivot, rotated with the body,
                                    ' and then stf is cleared.
                                    Gra_化.DrawImage(PicVal3_1_0_stf1_0.Image, New Rectangle(New Point(ch_Teki1_1_V12_Tw_Val0_0_0_x(cnt1, cnt2) - 4, ch_Teki1_1_V12_Tw_Val0_0_0_y(cnt1, cnt2) - 10 - 18), New Size(18, 18)), New Rectangle(New Point(0, 0), New Size(18, 18)), GraphicsUnit.Pixel)
                                    '2022/10/02 2140a STFが有効の場合は表示
                                    ch_Teki1_1_V12_Tw_Val0_0_0_stf(cnt1, cnt2) = 0
                                End If
                                ' Both objects are freed before the loop moves on to the next
                                ' entry.
                                Gra_化.Dispose()
                                gMat_化.Dispose()

                            End If
                            '2022/11/04 2211a カッコで囲む
                        End If
                        '2022/11/04 2210a カッコで囲む
                    End If
                Next
            Next
        End If

    End Sub
    '*********************************************************

End Class
