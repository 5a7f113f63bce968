' Edits one day's record in a table the caller owns, and shows the pictures and videos of the
' folder chosen for that record. Load finds the row by date and fills the fields; Register writes
' the fields into that row or a new one; Delete removes the row. Any change to the folder text
' rescans the folder into sorted image and video path lists, and the full paths also key the
' thumbnails and the list items. Double-clicking an item opens a viewer on the matching list, and
' the viewer's events select the shown file here or rebuild a video's thumbnail.
Namespace NAME_おもいで記録くん
''' <summary>
''' 記録画面（１日分の記録の登録・変更・削除と、フォルダの画像・動画の表示）
''' </summary>
Public Class F20_記録サブ

    ''' <summary>
    ''' This is the key for every lookup, so the caller sets it and the table before showing the
    ''' form, because Load reads both.
    ''' </summary>
    Public Property PRP_依頼_記録日 As Date
    ''' <summary>
    ''' メイン画面の記録テーブル（変更はメイン画面を閉じる時に保存される）
    ''' </summary>
    Public Property PRP_依頼_記録テーブル As DataSet.DT_記録DataTable

    ''' <summary>
    ''' Entries are compared with the lower-cased extension, so they stay lower case and keep the
    ''' leading dot.
    ''' </summary>
    Private ReadOnly 画像拡張子() As String = {".jpg", ".jpeg", ".png", ".bmp", ".gif"}
    Private ReadOnly 動画拡張子() As String = {".mp4", ".wmv", ".avi", ".mpg", ".mov"}
    ''' <summary>
    ''' These are full paths in sorted folder order; indices sent back by the viewers are read
    ''' against these lists.
    ''' </summary>
    Private 画像リスト As New ArrayList
    Private 動画リスト As New ArrayList

    '########################################################################################
    '  フォームを開いた時の処理（記録日の記録があれば表示）
    '########################################################################################
    Private Sub F20_記録サブ_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.PNL_記録日.PRP_パネル表示文字 = Format(PRP_依頼_記録日, "yyyy年MM月dd日")
        ' Nothing here means the day has no record yet, and Delete stays disabled.
        Dim 行 As DataRow = PRP_依頼_記録テーブル.Rows.Find(PRP_依頼_記録日)
        Me.BTN_削除.Enabled = 行 IsNot Nothing
        If 行 IsNot Nothing Then
            Me.TXT_タイトル.Text = 行("タイトル").ToString
            Me.TXT_内容.Text = 行("内容").ToString
            Me.TXT_フォルダ.Text = 行("フォルダ").ToString
        End If
    End Sub

    '########################################################################################
    '  登録ボタン（記録日の記録を追加・変更）
    '########################################################################################
    Private Sub BTN_登録_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BTN_登録.Click
        ' An empty title keeps the form open, so the entered text is not lost.
        If Me.TXT_タイトル.Text = "" Then
            MessageBox.Show(Me, "タイトルを入力してください")
            Exit Sub
        End If
        Dim 行 As DataRow = PRP_依頼_記録テーブル.Rows.Find(PRP_依頼_記録日)
        ' An existing row is edited in place and stays in the table.
        Dim 新規 As Boolean = 行 Is Nothing
        If 新規 Then
            行 = PRP_依頼_記録テーブル.NewRow
        End If
        行("記録日") = PRP_依頼_記録日
        行("西暦年") = PRP_依頼_記録日.Year
        行("表示用記録日") = Format(PRP_依頼_記録日, "yyyy/MM/dd")
        行("タイトル") = Me.TXT_タイトル.Text
        行("内容") = Me.TXT_内容.Text
        行("フォルダ") = Me.TXT_フォルダ.Text
        ' The year and display columns come from the date; for example, 5 March 2026 gives 2026
        ' and "2026/03/05". A new row is added only after its values are set, so it joins the
        ' table with its date key already present.
        If 新規 Then
            PRP_依頼_記録テーブル.Rows.Add(行)
        End If
        Me.Close()
    End Sub

    '########################################################################################
    '  削除ボタン
    '########################################################################################
    Private Sub BTN_削除_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BTN_削除.Click
        ' The button is enabled only when Load found a row.
        PRP_依頼_記録テーブル.Rows.Remove(PRP_依頼_記録テーブル.Rows.Find(PRP_依頼_記録日))
        Me.Close()
    End Sub

    Private Sub BTN_閉じる_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BTN_閉じる.Click
        Me.Close()
    End Sub

    '########################################################################################
    '  参照ボタン（フォルダ選択）
    '########################################################################################
    Private Sub BTN_参照_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BTN_参照.Click
        ' The dialog opens at the current folder text; choosing OK replaces that text, which
        ' triggers TextChanged and a rescan.
        Me.FBD_フォルダ選択.SelectedPath = Me.TXT_フォルダ.Text
        If Me.FBD_フォルダ選択.ShowDialog(Me) = DialogResult.OK Then
            Me.TXT_フォルダ.Text = Me.FBD_フォルダ選択.SelectedPath
        End If
    End Sub

    '########################################################################################
    '  フォルダの画像・動画の一覧表示
    '########################################################################################
    Private Sub TXT_フォルダ_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TXT_フォルダ.TextChanged
        ' All four collections are cleared together because they share the same paths and order.
        Me.LV_ファイル一覧.Items.Clear()
        Me.IMG_サムネイル.Images.Clear()
        画像リスト.Clear()
        動画リスト.Clear()
        ' A missing or empty path leaves the list empty.
        If IO.Directory.Exists(Me.TXT_フォルダ.Text) = False Then Exit Sub
        Dim ファイル一覧() As String = IO.Directory.GetFiles(Me.TXT_フォルダ.Text)
        ' Sorting fixes one order for the lists and the list view, so a viewer's index maps back
        ' to the right item.
        Array.Sort(ファイル一覧)
        For Each ファイル As String In ファイル一覧
            Dim 拡張子 As String = IO.Path.GetExtension(ファイル).ToLower
            If Array.IndexOf(画像拡張子, 拡張子) >= 0 Then
                画像リスト.Add(ファイル)
            ElseIf Array.IndexOf(動画拡張子, 拡張子) >= 0 Then
                動画リスト.Add(ファイル)
            Else
                ' Files of any other type get neither a thumbnail nor an item.
                Continue For
            End If
            ' The path has already been added to its list, so the thumbnail routine can tell a
            ' video from an image; the path is also the item's Name and its image key.
            Me.IMG_サムネイル.Images.Add(ファイル, FUNC_サムネイル作成(ファイル))
            Me.LV_ファイル一覧.Items.Add(ファイル, IO.Path.GetFileName(ファイル), ファイル)
        Next
    End Sub

    ''' <summary>
    ''' サムネイル作成（動画は F23 で作成したタイトル画像、なければ空白）
    ''' </summary>
    Private Function FUNC_サムネイル作成(ByVal ファイル As String) As Image
        ' A video's thumbnail comes from a companion file, for example a.mp4 reads a.mp4.IMAGE.
        If 動画リスト.Contains(ファイル) Then
            ファイル = ファイル & ".IMAGE"
        End If
        ' The blank bitmap at list size is returned even when reading fails.
        Dim サムネイル As New Bitmap(Me.IMG_サムネイル.ImageSize.Width, Me.IMG_サムネイル.ImageSize.Height)
        Try
            ' The picture is stretched to the thumbnail size, and the source file is closed again
            ' before returning.
            Using ファイルストリーム As New IO.FileStream(ファイル, IO.FileMode.Open, IO.FileAccess.Read), 画像 As New Bitmap(ファイルストリーム), g As Graphics = Graphics.FromImage(サムネイル)
                g.DrawImage(画像, 0, 0, サムネイル.Width, サムネイル.Height)
            End Using
        Catch ex As Exception
            '読めない場合は空白
        End Try
        Return サムネイル
    End Function

    '########################################################################################
    '  一覧のダブルクリック（画像は F22、動画は F23 で表示）
    '########################################################################################
    Private Sub LV_ファイル一覧_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles LV_ファイル一覧.DoubleClick
        If Me.LV_ファイル一覧.SelectedItems.Count = 0 Then Exit Sub
        ' Name holds the full path set during the rescan.
        Dim 選択ファイル As String = Me.LV_ファイル一覧.SelectedItems(0).Name
        ' Any item that is not an image must be a video, because only those two kinds are listed.
        If 画像リスト.Contains(選択ファイル) Then
            Using F22 As New F22_画像ファイル連続表示
                F22.PRP_イメージリスト = 画像リスト
                F22.PRP_選択ファイル名 = 選択ファイル
                AddHandler F22.EVENT_表示画像の変更, AddressOf F22_表示画像の変更
                F22.ShowDialog(Me)
            End Using
        Else
            Using F23 As New F23_動画ファイル再生
                F23.PRP_動画ファイルリスト = 動画リスト
                F23.PRP_選択ファイル名 = 選択ファイル
                AddHandler F23.EVENT_表示動画の変更, AddressOf F23_表示動画の変更
                AddHandler F23.EVENT_キャプチャ画像作成, AddressOf F23_キャプチャ画像作成
                F23.ShowDialog(Me)
            End Using
        End If
    End Sub

    Private Sub F22_表示画像の変更(ByVal 選択画像位置 As Integer)
        ' The position indexes the image list; the path it gives is the list item's key.
        FUNC_一覧選択(画像リスト(選択画像位置))
    End Sub

    Private Sub F23_表示動画の変更(ByVal 選択動画位置 As Integer)
        FUNC_一覧選択(動画リスト(選択動画位置))
    End Sub

    ''' <summary>
    ''' F22・F23 で表示中のファイルを一覧で選択する
    ''' </summary>
    Private Sub FUNC_一覧選択(ByVal ファイル As String)
        Me.LV_ファイル一覧.SelectedItems.Clear()
        Me.LV_ファイル一覧.Items(ファイル).Selected = True
        Me.LV_ファイル一覧.Items(ファイル).EnsureVisible()
    End Sub

    ''' <summary>
    ''' タイトル画像が作成された動画のサムネイルを作り直す
    ''' </summary>
    Private Sub F23_キャプチャ画像作成(ByVal 動画ファイルパス As String)
        ' IndexOfKey finds the thumbnail by the video's path, and Invalidate repaints the list so
        ' the new image appears.
        Me.IMG_サムネイル.Images(Me.IMG_サムネイル.Images.IndexOfKey(動画ファイルパス)) = FUNC_サムネイル作成(動画ファイルパス)
        Me.LV_ファイル一覧.Invalidate()
    End Sub

End Class
End Namespace
