' Advances a looping step counter for the player's straight-moving shot and reloads that shot's
' pattern entries, once per call, but only while ch_Jiki1_1_Shot1_1_Py_Ft equals 1. m_Jiki_No
' picks the branch. For player 1, the shot number also picks between the level-1 (1 to 5) and
' level-2 (6 to 12) pattern routines. Each branch bumps ch_Jiki1_1_Shot1_1_Py_St, calls its
' pattern routine for indices 0 to 9, then wraps the counter.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'ジキ関連
    '自機1-1の弾のPYON（始まるよ）
    Public ch_Jiki1_1_Shot1_1_Py_Ft As Integer  'PyonFlag

    '**StartSection**********************************

    'ジキショットのPTN読み込む
    Public Sub SetJiki1_1Shot1_1()

        ' Shared by every branch to pass the ten indices 0 to 9 to the pattern routines.
        Dim i_ptn As Integer     'ループ用変数


        '自機No1の真っ直ぐ進む弾の動き
        If m_Jiki_No = 1 Then

            'Pyon始まっていれば
            If ch_Jiki1_1_Shot1_1_Py_Ft = 1 Then

                'ショットレベル1
                If (ch_Jiki1_1_Shot1_1_No >= 1) And (ch_Jiki1_1_Shot1_1_No <= 5) Then

                    'Pyon1-1Status+1
                    ch_Jiki1_1_Shot1_1_Py_St += 1

                    'キャラtmpPtnを格納してるよ！
                    For i_ptn = 0 To 9

                        'ショットキャラのPTNセットよ！
                        Set_Ptn1_Jiki_No_1_Shot1_1(i_ptn)
                    Next

                    ' The counter is raised before the ten pattern calls, so during them it runs 1
                    ' to 30. Example: 29 becomes 30 for those calls, then is set to 0, so the next
                    ' call sees 1.
                    If ch_Jiki1_1_Shot1_1_Py_St >= 30 Then
                        'Pyon1-1Status30になっちゃったらzeroに戻す
                        ch_Jiki1_1_Shot1_1_Py_St = 0

                    End If

                End If

                'ショットレベル2
                If (ch_Jiki1_1_Shot1_1_No >= 6) And (ch_Jiki1_1_Shot1_1_No <= 12) Then

                    'Pyon1-1Status+1
                    ch_Jiki1_1_Shot1_1_Py_St += 1

                    'キャラtmpPtnを格納してるよ！
                    For i_ptn = 0 To 9

                        'ショットキャラのPTNセットよ！
                        Set_Ptn2_Jiki_No_1_Shot1_1(i_ptn)
                    Next

                    ' The ranges do not overlap, so at most one level runs. A shot number outside
                    ' 1 to 12, such as 0 or 13, leaves the counter unchanged.
                    If ch_Jiki1_1_Shot1_1_Py_St >= 30 Then
                        'Pyon1-1Status30になっちゃったらzeroに戻す
                        ch_Jiki1_1_Shot1_1_Py_St = 0

                    End If

                End If
            End If
        End If

        '自機No2の真っ直ぐ進む弾の動き
        If m_Jiki_No = 2 Then

            'Pyon始まっていれば
            If ch_Jiki1_1_Shot1_1_Py_Ft = 1 Then

                'Pyon1-1Status+1
                ch_Jiki1_1_Shot1_1_Py_St += 1

                'キャラtmpPtnを格納してるよ！
                For i_ptn = 0 To 9

                    'ショットキャラのPTNセットよ！
                    Set_Ptn1_Jiki_No_2_Shot1_1(i_ptn)
                Next

                ' Player 2 has no shot-number check and keeps the same 30-call wrap.
                If ch_Jiki1_1_Shot1_1_Py_St >= 30 Then
                    'Pyon1-1Status30になっちゃったらzeroに戻す
                    ch_Jiki1_1_Shot1_1_Py_St = 0

                End If

            End If
        End If

        '自機No3の真っ直ぐ進む弾の動き
        If m_Jiki_No = 3 Then

            'Pyon始まっていれば
            If ch_Jiki1_1_Shot1_1_Py_Ft = 1 Then

                'Pyon1-1Status+1
                ch_Jiki1_1_Shot1_1_Py_St += 1

                'キャラtmpPtnを格納してるよ！
                For i_ptn = 0 To 9

                    'ショットキャラのPTNセットよ！
                    Set_Ptn1_Jiki_No_3_Shot1_1(i_ptn)
                Next

                ' Any m_Jiki_No other than 1, 2 or 3 matches no branch, so nothing changes.
                If ch_Jiki1_1_Shot1_1_Py_St >= 30 Then
                    'Pyon1-1Status30になっちゃったらzeroに戻す
                    ch_Jiki1_1_Shot1_1_Py_St = 0

                End If

            End If
        End If

    End Sub

End Class
