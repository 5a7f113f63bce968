' Shows a list of video files one at a time in an embedded Windows Media Player control and lets
' the user step back and forth through them, loop through them automatically, or save a still of
' the current frame. The caller sets the file list and the chosen file name before the form loads.
' The zero-based index F23_選択動画位置 is the shared state: every navigation path first changes it,
' then refreshes the counter label and buttons, then loads that file into the player. Owners learn
' of changes through the two events, which carry the new index or the path of a captured video.
Namespace NAME_おもいで記録くん
Public Class F23_動画ファイル再生

    ''' <summary>
    ''' Each item is converted to a string for matching and for the player URL, so each must hold a
    ''' file path.
    ''' </summary>
    Public Property PRP_動画ファイルリスト As ArrayList
    Public Property PRP_選択ファイル名 As String = ""
    ''' <summary>
    ''' Zero-based index into PRP_動画ファイルリスト, read by the label, the buttons, playback and capture.
    ''' </summary>
    Private F23_選択動画位置 As Integer = 0

    '########################################################################################
    '  デリゲート
    '########################################################################################
    Public Delegate Sub EVENT_キャプチャ画像作成EventHandler(ByVal 動画ファイルパス As String)
    ''' <summary>
    ''' Raised only after the capture file has been written, with the player's current URL.
    ''' </summary>
    Public Event EVENT_キャプチャ画像作成 As EVENT_キャプチャ画像作成EventHandler

    Public Delegate Sub EVENT_表示動画の変更EventHandler(ByVal 選択動画位置 As Integer)
    ''' <summary>
    ''' Carries the zero-based index and is raised only when F23_表示 starts a file without error.
    ''' </summary>
    Public Event EVENT_表示動画の変更 As EVENT_表示動画の変更EventHandler

    '########################################################################################
    '  フォームを開いた時の処理
    '########################################################################################
    Private Sub F23_動画ファイル再生_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'ウインドウのサイズを前回の値に設定
        Me.Size = My.Settings.変数_F23の画面サイズ
        'フォームの位置を前回の位置に設定
        Me.Location = My.Settings.変数_F23の画面位置

        'フォームを開いた際に選択されているファイルを表示
        F23_選択動画位置 = 0
        ' If no entry matches the chosen name, the index stays 0 and the first file is shown.
        For i As Integer = 0 To PRP_動画ファイルリスト.Count - 1
            ' The comparison ignores case, so "A.MP4" selects an entry "a.mp4".
            If PRP_選択ファイル名.ToUpper = PRP_動画ファイルリスト(i).ToString.ToUpper Then
                F23_選択動画位置 = i
                Exit For
            End If
        Next

        ' Buttons and label must reflect the index before playback starts.
        F23_位置ボタン状態()

        F23_表示()
    End Sub

    '########################################################################################
    '  フォームを閉じた時の処理
    '########################################################################################
    Private Sub F23_動画ファイル再生_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' A minimized or maximized form keeps its normal place and size in RestoreBounds.
        Dim 通常時 As Rectangle = If(Me.WindowState = FormWindowState.Normal, Me.Bounds, Me.RestoreBounds)
        My.Settings.変数_F23の画面サイズ = 通常時.Size
        My.Settings.変数_F23の画面位置 = 通常時.Location
    End Sub

    Private Sub F23_位置ボタン状態()

        ' Shows a one-based position, e.g. index 2 of 5 files gives "3/5".
        LAB_表示位置.Text = (F23_選択動画位置 + 1).ToString & "/" & PRP_動画ファイルリスト.Count.ToString

        BTN_前の記録.Enabled = False
        BTN_次の記録.Enabled = False
        ' Previous is enabled except at the first file. Next is enabled except at the last, so
        ' with one file both stay off.
        If F23_選択動画位置 <> 0 Then
            BTN_前の記録.Enabled = True
        End If
        If F23_選択動画位置 = PRP_動画ファイルリスト.Count - 1 Then
        Else
            BTN_次の記録.Enabled = True
        End If

    End Sub

    '########################################################################################
    '  動画の表示
    '########################################################################################
    Private Sub F23_表示()
        Try
            AxWindowsMediaPlayer1.Ctlcontrols.stop()
            AxWindowsMediaPlayer1.URL = PRP_動画ファイルリスト(F23_選択動画位置)
            AxWindowsMediaPlayer1.Ctlcontrols.play()

            ' Not reached if stopping, loading or playing throws; the message box is shown
            ' instead.
            RaiseEvent EVENT_表示動画の変更(F23_選択動画位置)
        Catch ex As Exception
            MessageBox.Show(Me, "エラー MSG=" & ex.Message)
        End Try
    End Sub

    '########################################################################################
    '  閉じるボタンクリック時の処理
    '########################################################################################
    Private Sub BTN_閉じる_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_閉じる.Click
        Me.Close()
    End Sub

    '########################################################################################
    '  前の記録クリック時の処理
    '########################################################################################
    Private Sub BTN_前の記録_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_前の記録.Click
        ' No bounds check here; this relies on the button being disabled at index 0.
        F23_選択動画位置 = F23_選択動画位置 - 1
        F23_位置ボタン状態()
        F23_表示()
    End Sub

    '########################################################################################
    '  次の記録クリック時の処理
    '########################################################################################
    Private Sub BTN_次の記録_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_次の記録.Click
        ' Likewise relies on Next being disabled at the last index.
        F23_選択動画位置 = F23_選択動画位置 + 1
        F23_位置ボタン状態()
        F23_表示()
    End Sub

    '########################################################################################
    '  連続表示クリック時の処理
    '########################################################################################
    Private Sub CHK_連続再生_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHK_連続再生.CheckedChanged
        If CHK_連続再生.Checked = True Then
            CHK_連続再生.BackColor = Color.Yellow
        Else
            CHK_連続再生.BackColor = Color.Transparent
        End If
    End Sub

    '########################################################################################
    '  動画正秀理モード変更時の処理
    '########################################################################################
    Private Sub AxWindowsMediaPlayer1_PlayStateChange(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles AxWindowsMediaPlayer1.PlayStateChange

        ' Playback-state changes matter only while continuous play is checked.
        If CHK_連続再生.Checked = False Then Exit Sub

        '再生が終了した時
        If e.newState = 8 Then

            ' Wraps around, e.g. with 5 files index 4 becomes 0.
            If F23_選択動画位置 = PRP_動画ファイルリスト.Count - 1 Then
                F23_選択動画位置 = 0
            Else
                F23_選択動画位置 = F23_選択動画位置 + 1
            End If

            F23_位置ボタン状態()

            '連続再生
            Try
                AxWindowsMediaPlayer1.Ctlcontrols.stop()

                'NULLを設定しないと表示されないことがある
                AxWindowsMediaPlayer1.URL = Nothing
                AxWindowsMediaPlayer1.URL = PRP_動画ファイルリスト(F23_選択動画位置)

                Me.ActiveControl = AxWindowsMediaPlayer1
                ' Puts focus on the player and sends Ctrl+P as a keystroke; SendWait waits for it
                ' to be processed. Unlike F23_表示, this path does not raise EVENT_表示動画の変更.
                SendKeys.SendWait("^P")

            Catch ex As Exception
                MessageBox.Show(Me, "エラー MSG=" & ex.Message)
            End Try

        End If

    End Sub

    '########################################################################################
    '  タイトル画像設定ボタン
    '########################################################################################
    Private Sub BTN_タイトル画像設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTN_タイトル画像設定.Click

        ' Pausing holds the frame still while the screen area is copied.
        AxWindowsMediaPlayer1.Ctlcontrols.pause()

        'この部分はフリーズすることがある。
        '理由不明のため仕方なし
        AxWindowsMediaPlayer1.uiMode = "NONE"
        Try
            F23_タイトル画像作成()
        Catch ex As Exception
            MessageBox.Show(Me, "MSG=" & ex.Message)
        End Try
        ' Runs whether or not the capture failed, because the Catch above handles the error.
        AxWindowsMediaPlayer1.uiMode = "FULL"

    End Sub

    '########################################################################################
    '  サムネール画像作成
    '########################################################################################
    Private Sub F23_タイトル画像作成()


        ' The bitmap matches the player's client area in pixels.
        Using bmp As New Bitmap(AxWindowsMediaPlayer1.ClientRectangle.Width, AxWindowsMediaPlayer1.ClientRectangle.Height)
            Using g As Graphics = Graphics.FromImage(bmp)
                ' Copies screen pixels, not decoded video, so whatever is drawn over the player on
                ' screen at that moment is captured too.
                g.CopyFromScreen(AxWindowsMediaPlayer1.PointToScreen(AxWindowsMediaPlayer1.ClientRectangle.Location), New Point(0, 0), bmp.Size)
            End Using

            'キャプチャ画像を保存する
            bmp.Save(AxWindowsMediaPlayer1.URL & ".IMAGE", System.Drawing.Imaging.ImageFormat.Jpeg)
        End Using

        ' Reached only if the save succeeded. The saved JPEG sits next to the video, named by
        ' appending ".IMAGE" to the URL, e.g. "a.mp4" gives "a.mp4.IMAGE".
        RaiseEvent EVENT_キャプチャ画像作成(AxWindowsMediaPlayer1.URL)

    End Sub
   
End Class
End Namespace
