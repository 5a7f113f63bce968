' Shows the image files listed in PRP_イメージリスト one at a time. It starts at the entry whose path
' matches PRP_選択ファイル名, ignoring case, or at the first entry if none matches. The buttons move the
' shared index 表示中, refresh the counter and button states through 選択位置のチェック, and then load the
' file through 表示切り替え, which raises EVENT_表示画像の変更 after each successful load. When the
' auto-display check box is on, a timer steps through the images instead and wraps from the last
' one back to the first. The window size and position are read from settings on load and saved
' again on close.
Option Explicit On
Option Strict On

Namespace NAME_おもいで記録くん
Public Class F22_画像ファイル連続表示

    Public Sub New()
        ' この呼び出しはデザイナで必要です。
        InitializeComponent()
    End Sub

    Public Property PRP_イメージリスト As ArrayList
    Public Property PRP_選択ファイル名 As String = ""

    ''' <summary>
    ''' Zero-based index into PRP_イメージリスト of the image on screen; every navigation path changes it
    ''' before calling 表示切り替え.
    ''' </summary>
    Private 表示中 As Integer = 0
    Public Event EVENT_表示画像の変更(選択画像位置 As Integer)     '画像案内用

    Private Sub F22_画像ファイル連続表示_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Size = My.Settings.変数_F22の画面サイズ
        Me.Location = My.Settings.変数_F22の画面位置
        '
        表示中 = 0
        ' The first match wins, so if a path appears twice the earlier entry is selected.
        For mm = 0 To PRP_イメージリスト.Count - 1
            If PRP_選択ファイル名.ToUpper = PRP_イメージリスト(mm).ToString.ToUpper Then
                表示中 = mm
                Exit For
            End If
        Next
        '
        選択位置のチェック()
        表示切り替え()
    End Sub

    Private Sub F22_画像ファイル連続表示_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' A minimized or maximized form keeps its normal place and size in RestoreBounds.
        Dim 通常時 As Rectangle = If(Me.WindowState = FormWindowState.Normal, Me.Bounds, Me.RestoreBounds)
        My.Settings.変数_F22の画面サイズ = 通常時.Size
        My.Settings.変数_F22の画面位置 = 通常時.Location
    End Sub

    Private Sub 選択位置のチェック()
        LAB_表示位置.Text = CStr(表示中 + 1) & "/" & CStr(PRP_イメージリスト.Count)
        ' 
        BTN_前の記録.Enabled = False
        BTN_次の記録.Enabled = False
        ' The empty Then branches leave a button disabled only at its own end; for example, with 3
        ' images and 表示中 = 2 only the previous button is enabled, and with a single image both
        ' stay disabled.
        If 表示中 = 0 Then
        Else
            BTN_前の記録.Enabled = True
        End If
        If 表示中 = PRP_イメージリスト.Count - 1 Then
        Else
            BTN_次の記録.Enabled = True
        End If
    End Sub

    Private Sub 表示切り替え()
        ' The old image is detached before it is disposed, so the PictureBox never paints a
        ' disposed bitmap; if the load then fails, the box stays empty.
        Dim 前の画像 As Image = PIC_表示画像.Image
        PIC_表示画像.Image = Nothing
        If 前の画像 IsNot Nothing Then 前の画像.Dispose()
        Try
            Using ファイルストリーム = New System.IO.FileStream(CStr(PRP_イメージリスト(表示中)), IO.FileMode.Open, IO.FileAccess.Read)
                Using 読込画像 As New Bitmap(ファイルストリーム)             ' ビットマップとして読み込み
                    ' A copy, so the shown image no longer needs the stream once it is closed.
                    PIC_表示画像.Image = New Bitmap(読込画像)
                End Using
            End Using
            ' Raised only when the load succeeded, because an exception skips this line.
            RaiseEvent EVENT_表示画像の変更(表示中)
        Catch ex As Exception
            MessageBox.Show(Me, "表示エラー MSG=" & ex.Message)
        End Try
    End Sub

    Private Sub BTN_閉じる_Click(sender As Object, e As EventArgs) Handles BTN_閉じる.Click
        Me.Close()
    End Sub
    Private Sub BTN_前の記録_Click(sender As Object, e As EventArgs) Handles BTN_前の記録.Click
        表示中 -= 1
        選択位置のチェック()
        表示切り替え()
    End Sub
    Private Sub BTN_次の記録_Click(sender As Object, e As EventArgs) Handles BTN_次の記録.Click
        表示中 += 1
        選択位置のチェック()
        表示切り替え()
    End Sub

    Private Sub CHK_自動表示_CheckedChanged(sender As Object, e As EventArgs) Handles CHK_自動表示.CheckedChanged
        Timer_タイマ.Stop()
        If CHK_自動表示.Checked Then
            BTN_前の記録.Enabled = False
            BTN_次の記録.Enabled = False
            Num_表示時間.Enabled = False
            CHK_自動表示.BackColor = Color.Yellow
            ' Num_表示時間 is in seconds, so a value of 2.5 gives 2500 ms.
            Timer_タイマ.Interval = CInt(Num_表示時間.Value * 1000)
            Timer_タイマ.Start()
        Else
            ' Both buttons are enabled first, and 選択位置のチェック then turns off the one at an end.
            BTN_前の記録.Enabled = True
            BTN_次の記録.Enabled = True
            Num_表示時間.Enabled = True
            CHK_自動表示.BackColor = Color.Transparent
            選択位置のチェック()
        End If
    End Sub

    Private Sub Timer_タイマ_Tick(sender As Object, e As EventArgs) Handles Timer_タイマ.Tick
        ' The timer is stopped while the image loads so that ticks do not pile up behind a slow
        ' file or an error message box; the interval set when auto display started is reused.
        Timer_タイマ.Stop()
        ' With 5 images, index 4 wraps back to 0; the buttons are left alone because they stay
        ' disabled during auto display.
        If 表示中 = PRP_イメージリスト.Count - 1 Then
            表示中 = 0
        Else
            表示中 += 1
        End If
        LAB_表示位置.Text = CStr(表示中 + 1) & "/" & CStr(PRP_イメージリスト.Count)
        表示切り替え()
        Timer_タイマ.Start()
    End Sub

End Class
End Namespace
