' Main window of a diary-style recorder that keeps dated entries in a table stored in a file
' beside the executable. On load it creates the file if absent, reads it into the table and
' restores the saved window bounds. FUNC_記録一覧表示 filters the table to the displayed year, binds it
' to the grid and hands the dates and titles to the calendar control to highlight; year changes
' and returns from the sub form all call it. Double-clicking a calendar day or a grid row hides
' this form and opens F20_記録サブ modally on the same table instance. Closing writes the table back
' to the file.
Option Explicit On
Imports System.Windows.Forms

Namespace NAME_おもいで記録くん
''' <summary>
''' メイン画面
''' </summary>
Public Class F10_記録メイン
    ''' <summary>
    '''  XML操作クラス
    ''' </summary>
    Private XM_記録ファイル As New XMLACCESS
    ''' <summary>
    ''' 記録ファイルパス
    ''' </summary>
    Private ReadOnly P_記録ファイル As String = My.Application.Info.DirectoryPath & "\記録.DAT"
    ''' <summary>
    ''' 記録テーブル
    ''' </summary>
    Private DT_記録 As NAME_おもいで記録くん.DataSet.DT_記録DataTable = New NAME_おもいで記録くん.DataSet.DT_記録DataTable
    ''' <summary>
    ''' 記録表示用DATAVIEW
    ''' </summary>
    Private DV_記録表示 As New System.Data.DataView
    ''' <summary>
    ''' フォーム閉鎖時 データ保存
    ''' </summary>
    Private Sub F10_記録メイン_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' A minimized or maximized form keeps its normal place and size in RestoreBounds.
            Dim 通常時 As Rectangle = If(Me.WindowState = FormWindowState.Normal, Me.Bounds, Me.RestoreBounds)
            My.Settings.変数_メインの画面サイズ = 通常時.Size
            My.Settings.変数_メインの画面位置 = 通常時.Location
            ' The table is written after the bounds are stored, so a save failure still leaves the
            ' new bounds in settings; the error is only reported and the form still closes.
            Me.XM_記録ファイル.XMLCREATE(Me.DT_記録, Me.P_記録ファイル)
        Catch ex As Exception
            MessageBox.Show(Me, "保存エラーが発生しました 詳細理由=" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' 画面ロード＆初期化処理 
    ''' </summary>
    Private Sub F10_記録メイン_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' On first run an empty file is written so the read below always has a file to open.
        If System.IO.File.Exists(Me.P_記録ファイル) = False Then
            Me.DT_記録.Clear()
            Me.XM_記録ファイル.XMLCREATE(Me.DT_記録, Me.P_記録ファイル)
        End If
        Me.DT_記録.Clear()
        Me.XM_記録ファイル.XMREAD(Me.DT_記録, Me.P_記録ファイル)
        Me.Size = My.Settings.変数_メインの画面サイズ
        ' A saved location of (0,0) counts as "nothing saved" and keeps the designer location, so
        ' a window really closed at the top-left corner is not restored there.
        If My.Settings.変数_メインの画面位置.X = 0 And My.Settings.変数_メインの画面位置.Y = 0 Then
            '何もしない
        Else
            Me.Location = My.Settings.変数_メインの画面位置
        End If
        Me.LAB_表示年.Text = Today.Year
        Me.UctL_カレンダー1.PRP_表示開始年月 = Today.Year.ToString & "/01/01"
        Me.UctL_カレンダー1.PRP_選択日_日付 = Today
        ' The legend label takes the calendar's holiday colour because recorded days are shown
        ' through the calendar's holiday marking.
        Me.LABEL_登録あり.BackColor = Me.UctL_カレンダー1.PRP_祝日_背景色
        Me.FUNC_記録一覧表示()
    End Sub

    ''' <summary>
    ''' 閉じるボタン
    ''' </summary>
    Private Sub BTN_閉じる_Click(sender As System.Object, e As System.EventArgs) Handles BTN_閉じる.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' 記録一覧表示
    ''' </summary>
    Private Sub FUNC_記録一覧表示()
        ' The grid is unbound while the view's table, sort and filter change, then rebound to the
        ' same view.
        Me.DG_登録データ一覧.DataSource = Nothing
        Me.DV_記録表示.Table = Me.DT_記録
        Me.DV_記録表示.Sort = "記録日"
        ' The year label drives the filter, so a label of "2024" gives the filter "西暦年=2024".
        Me.DV_記録表示.RowFilter = "西暦年=" & Me.LAB_表示年.Text
        Me.DG_登録データ一覧.DataSource = Me.DV_記録表示
        Me.DG_登録データ一覧.CurrentCell = Nothing
        Dim LS_記録日 As New ArrayList
        Dim LS_タイトル As New ArrayList
        ' Both lists are filled in view order (sorted by 記録日), so index i in each refers to the
        ' same record.
        For ln_cnt As Integer = 0 To Me.DV_記録表示.Count - 1
            LS_記録日.Add(Me.DV_記録表示(ln_cnt).Item("記録日"))
            LS_タイトル.Add(Me.DV_記録表示(ln_cnt).Item("タイトル"))
        Next
        Me.UctL_カレンダー1.PRP_祝日_日付 = LS_記録日
        Me.UctL_カレンダー1.PRP_祝日_日付コメント = LS_タイトル
        Me.UctL_カレンダー1.FUNC_祝祭日設定メソッド()
    End Sub
    ''' <summary>
    ''' 年度を前年に変更
    ''' </summary>
    Private Sub BTN_前年_Click(sender As System.Object, e As System.EventArgs) Handles BTN_前年.Click
        Try
            ' Label year and selected date move together; DateAdd turns Feb 29 into Feb 28 of the
            ' other year.
            Me.LAB_表示年.Text = CDec(Me.LAB_表示年.Text) - 1
            Dim ld_day As Date = DateAdd(DateInterval.Year, -1, Me.UctL_カレンダー1.PRP_選択日_日付)
            Me.UctL_カレンダー1.PRP_表示開始年月 = ld_day.Year.ToString & "/01/01"
            Me.UctL_カレンダー1.PRP_選択日_日付 = ld_day
            Me.FUNC_記録一覧表示()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' 年度を次年に変更
    ''' </summary>
    Private Sub BTN_次年_Click(sender As System.Object, e As System.EventArgs) Handles BTN_次年.Click
        Try
            Me.LAB_表示年.Text = CDec(Me.LAB_表示年.Text) + 1
            Dim ld_day As Date = DateAdd(DateInterval.Year, 1, Me.UctL_カレンダー1.PRP_選択日_日付)
            Me.UctL_カレンダー1.PRP_表示開始年月 = ld_day.Year.ToString & "/01/01"
            Me.UctL_カレンダー1.PRP_選択日_日付 = ld_day
            Me.FUNC_記録一覧表示()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' 登録実施・編集（呼び出し駅日時）
    ''' </summary>
    ''' <param name="選択日付">選択された日付</param>
    Private Sub サブ画面で登録実施_編集(ByVal 選択日付 As System.DateTime) Handles UctL_カレンダー1.EVENT_DATE_DOUBLECLICK
        Dim LS_F20 As New F20_記録サブ
        LS_F20.Owner = Me
        LS_F20.PRP_依頼_記録日 = 選択日付
        ' The table is passed by reference, so the sub form's edits are in DT_記録 when the list is
        ' refreshed; they reach disk only on close.
        LS_F20.PRP_依頼_記録テーブル = Me.DT_記録
        Me.Visible = False
        ' Finally disposes the sub form even when ShowDialog throws; the main form is shown again
        ' afterwards.
        Try
            Try
                LS_F20.ShowDialog()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Finally
            LS_F20.Dispose()
        End Try
        Me.Visible = True
        Me.FUNC_記録一覧表示()
    End Sub

    Private Sub DG_登録データ一覧_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DG_登録データ一覧.CellDoubleClick

        ' A header double-click leaves no current cell or a row index of -1.
        If Me.DG_登録データ一覧.CurrentCell Is Nothing Then
            Exit Sub
        Else
            If Me.DG_登録データ一覧.CurrentCell.RowIndex < 0 Then
                Exit Sub
            End If
        End If
        ' The grid row index maps straight into the view because the grid is bound to that view.
        With Me.DV_記録表示(Me.DG_登録データ一覧.CurrentCell.RowIndex).Row
            Dim LS_F20 As New F20_記録サブ
            LS_F20.Owner = Me
            LS_F20.PRP_依頼_記録日 = CDate(.Item("記録日"))
            LS_F20.PRP_依頼_記録テーブル = Me.DT_記録
            Me.Visible = False
            Try
                Try
                    LS_F20.ShowDialog()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Finally
                LS_F20.Dispose()
            End Try
            Me.Visible = True
        End With
        Me.FUNC_記録一覧表示()
    End Sub
    ''' <summary>
    ''' ヘルプ
    ''' </summary>
    Private Sub BTN_ヘルプ_Click(sender As System.Object, e As System.EventArgs) Handles BTN_ヘルプ.Click
        Process.Start("https://help-site.example")
    End Sub

    ''' <summary>
    ''' Selecting a calendar day moves the grid's current cell to the first row with the same date,
    ''' time ignored; with no match no cell is current.
    ''' </summary>
    Private Sub FUNC_選択日_再表示(ByVal 選択日付 As System.DateTime) Handles UctL_カレンダー1.EVENT_DATE_SELECT
        Me.DG_登録データ一覧.CurrentCell = Nothing
        For ln_cnt As Integer = 0 To Me.DV_記録表示.Count - 1
            With Me.DV_記録表示(ln_cnt).Row
                If (CDate(.Item("記録日")).Date = 選択日付.Date) Then
                    Me.DG_登録データ一覧.CurrentCell = Me.DG_登録データ一覧.Item(0, ln_cnt)
                    Exit For
                End If
            End With
        Next
    End Sub
End Class
End Namespace
