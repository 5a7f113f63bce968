''' <summary>
''' A record's folder: its list on the record form, the slideshow (F22) and the video player (F23).
''' </summary>
Public Class MediaTests
    ''' <summary>
    ''' Each test gets a fresh temp directory; Open names it in the record row, and RemoveFolder
    ''' deletes it with everything the tests wrote into it.
    ''' </summary>
    Private folder As String
    ''' <summary>
    ''' Set only by Open, so it is disposed in teardown only when a test opened the record form.
    ''' </summary>
    Private sub20 As F20_記録サブ

    <SetUp>
    Public Sub MakeFolder()
        ' GetRandomFileName gives a new name each time, so no test sees another test's files.
        folder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
    End Sub

    <TearDown>
    Public Sub RemoveFolder()
        ' The form is disposed before its folder is removed.
        If sub20 IsNot Nothing Then sub20.Dispose()
        ' Recursive delete also removes files the forms write there, such as the .IMAGE title
        ' picture.
        IO.Directory.Delete(folder, True)
    End Sub

    ''' <summary>
    ''' Writes a real 40×30 picture filled with one colour, always in PNG format whatever the
    ''' extension, so "b.jpg" and "c.bmp" hold PNG data; the colour lets a test tell by its pixels
    ''' which picture is shown.
    ''' </summary>
    Private Function Picture(ByVal name As String, ByVal colour As Color) As String
        Dim path = IO.Path.Combine(folder, name)
        Using bmp As New Bitmap(40, 30), g = Graphics.FromImage(bmp)
            g.Clear(colour)
            bmp.Save(path, Imaging.ImageFormat.Png)
        End Using
        Return path
    End Function

    ''' <summary>
    ''' Any extension with text content: for memo.txt a file that is not media, for .mp4/.wmv/.avi
    ''' video files that cannot actually play.
    ''' </summary>
    Private Function Fake(ByVal name As String) As String
        Dim path = IO.Path.Combine(folder, name)
        IO.File.WriteAllText(path, "not a picture")
        Return path
    End Function

    ''' <summary>The record form for a day whose record names the folder.</summary>
    Private Sub Open()
        Dim table As New NAME_おもいで記録くん.DataSet.DT_記録DataTable
        table.Rows.Add(Today, Today.Year, "", "旅行", "", folder)
        ' Both request properties are set in the initializer, before Show.
        sub20 = New F20_記録サブ With {.PRP_依頼_記録日 = Today, .PRP_依頼_記録テーブル = table}
        sub20.Show()
    End Sub

    Private Sub DoubleClick(ByVal file As String)
        ' Items are keyed by full path, the same string Picture and Fake return, so the
        ' double-click has a selected item to act on.
        sub20.LV_ファイル一覧.Items(file).Selected = True
        ' Calls the protected OnDoubleClick, the path a real double-click takes.
        Raise(sub20.LV_ファイル一覧, "OnDoubleClick", EventArgs.Empty)
    End Sub

    Private Function Selected() As String
        ' Name holds the full path; SelectedItems(0) throws if nothing is selected.
        Return sub20.LV_ファイル一覧.SelectedItems(0).Name
    End Function

    Private Shared Function Pixels(ByVal img As Image) As Color()
        ' Copying into a Bitmap lets GetPixel read any Image.
        Dim bmp As New Bitmap(img)
        ' Row-major order, x = i Mod Width and y = i \ Width; for width 40, i = 41 is (1, 1).
        Return Enumerable.Range(0, bmp.Width * bmp.Height).Select(Function(i) bmp.GetPixel(i Mod bmp.Width, i \ bmp.Width)).ToArray()
    End Function

    <Test>
    Public Sub ImageDoubleClick_OpensTheSlideshowThatLeadsTheList()
        Dim a = Picture("a.png", Color.Red), b = Picture("b.jpg", Color.Green), c = Picture("c.bmp", Color.Blue)
        Fake("memo.txt")
        ' Captured inside the shown form's callback and asserted after it closes.
        Dim label As String = Nothing, lastEnabled As Boolean, selectedThen As String = Nothing
        ' Registered before the double-click, so its timer runs inside the slideshow's message
        ' loop once the form is visible.
        WhenShown(Of F22_画像ファイル連続表示)(Sub(f22)
                                           ' Read before moving: b is the second of the three
                                           ' pictures, so "2/3".
                                           label = f22.LAB_表示位置.Text
                                           f22.BTN_次の記録.PerformClick()
                                           ' The record form's list selection follows the
                                           ' slideshow to c.
                                           selectedThen = Selected()
                                           lastEnabled = f22.BTN_次の記録.Enabled
                                           f22.Close()
                                       End Sub)
        Open()
        DoubleClick(b)
        ' memo.txt is in the folder but not in the list; the three pictures appear in name order.
        Assert.That(sub20.LV_ファイル一覧.Items.Cast(Of ListViewItem).Select(Function(i) i.Text), [Is].EqualTo({"a.png", "b.jpg", "c.bmp"}))
        Assert.That(label, [Is].EqualTo("2/3"))
        Assert.That(selectedThen, [Is].EqualTo(c))
        Assert.That(lastEnabled, [Is].False)
    End Sub

    <Test>
    Public Sub VideoTitleImage_ChangesItsThumbnail()
        Fake("x.mp4")
        Dim y = Fake("y.wmv"), z = Fake("z.avi")
        Dim label As String = Nothing, url As String = Nothing, lastEnabled As Boolean, selectedThen As String = Nothing, player As Size
        WhenShown(Of F23_動画ファイル再生)(Sub(f23)
                                       ' The player is loaded with the file that was
                                       ' double-clicked.
                                       url = f23.AxWindowsMediaPlayer1.URL
                                       ' From y, the second video, one step reaches z, the last,
                                       ' so "3/3" and the next button disabled.
                                       f23.BTN_次の記録.PerformClick()
                                       label = f23.LAB_表示位置.Text
                                       lastEnabled = f23.BTN_次の記録.Enabled
                                       selectedThen = Selected()
                                       ' Taken before setting the title image, which is then
                                       ' expected to have this size.
                                       player = f23.AxWindowsMediaPlayer1.ClientSize
                                       f23.BTN_タイトル画像設定.PerformClick()
                                       f23.Close()
                                   End Sub)
        Open()
        ' Thumbnail of z before a title image exists; all three fakes share this look, as the
        ' check on y shows.
        Dim before = Pixels(sub20.IMG_サムネイル.Images(z))
        DoubleClick(y)
        Assert.That(url, [Is].EqualTo(y))
        Assert.That(label, [Is].EqualTo("3/3"))
        Assert.That(lastEnabled, [Is].False)
        Assert.That(selectedThen, [Is].EqualTo(z))
        ' Using releases the file lock that Image.FromFile holds, so teardown can delete the
        ' folder.
        Using title = Image.FromFile(z & ".IMAGE")
            Assert.That(title.RawFormat, [Is].EqualTo(Imaging.ImageFormat.Jpeg))
            Assert.That(title.Size, [Is].EqualTo(player))
        End Using
        ' Only z, the video shown when the title image was set, gets a new thumbnail.
        Assert.That(Pixels(sub20.IMG_サムネイル.Images(z)), [Is].Not.EqualTo(before))
        Assert.That(Pixels(sub20.IMG_サムネイル.Images(y)), [Is].EqualTo(before))
    End Sub

    Private Function Slideshow(ByVal selected As Integer, ParamArray files() As String) As F22_画像ファイル連続表示
        ' The form is built but not shown; selected is an index into files.
        Return New F22_画像ファイル連続表示 With {.PRP_イメージリスト = New ArrayList(files), .PRP_選択ファイル名 = files(selected)}
    End Function

    <Test>
    Public Sub Slideshow_WrapsFromTheLastToTheFirst()
        ' Index 2 selects c.
        Using f22 = Slideshow(2, Picture("a.png", Color.Red), Picture("b.png", Color.Green), Picture("c.png", Color.Blue))
            f22.Show()
            Assert.That(f22.LAB_表示位置.Text, [Is].EqualTo("3/3"))
            ' Display time in seconds; the timer takes 1000 ms.
            f22.Num_表示時間.Value = 1
            f22.CHK_自動表示.Checked = True
            ' While auto-display runs, both stepping buttons are disabled.
            Assert.That(f22.BTN_前の記録.Enabled OrElse f22.BTN_次の記録.Enabled, [Is].False)
            Assert.That(f22.Timer_タイマ.Interval, [Is].EqualTo(1000))
            ' Waits up to three seconds for the wrap from 3/3 to 1/3.
            WaitFor(Function() f22.LAB_表示位置.Text = "1/3", 3)
            Assert.That(f22.LAB_表示位置.Text, [Is].EqualTo("1/3"))
            ' Compared with FromArgb rather than Color.Red because Color equality also compares
            ' the known-colour name, and GetPixel returns an unnamed colour.
            Assert.That(Pixels(f22.PIC_表示画像.Image)(0), [Is].EqualTo(Color.FromArgb(255, 0, 0)))
            ' Stopped on the first picture, so only the next button is enabled.
            f22.CHK_自動表示.Checked = False
            Assert.That(f22.BTN_前の記録.Enabled, [Is].False)
            Assert.That(f22.BTN_次の記録.Enabled, [Is].True)
        End Using
    End Sub

    <Test>
    Public Sub MissingImage_ShowsTheErrorAndABlankPicture()
        Dim messages As New List(Of String)
        ' deleted.png is never written.
        Using f22 = Slideshow(0, Picture("a.png", Color.Red), IO.Path.Combine(folder, "deleted.png"))
            f22.Show()
            ' Registered after Show, so the timer catches the error box raised by the click and
            ' closes it.
            WhenMessage(messages)
            f22.BTN_次の記録.PerformClick()
            ' Single also proves exactly one message appeared.
            Assert.That(messages.Single(), [Does].StartWith("表示エラー"))
            Assert.That(f22.PIC_表示画像.Image, [Is].Null)
            ' The position still advances although the picture is blank.
            Assert.That(f22.LAB_表示位置.Text, [Is].EqualTo("2/2"))
        End Using
    End Sub

    <Test>
    Public Sub ViewerSizeAndPlace_AreKept()
        Dim restored As Rectangle
        My.MySettings.Default.変数_F22の画面位置 = New Point(25, 35)
        My.MySettings.Default.変数_F22の画面サイズ = New Size(800, 640)
        Using f22 = Slideshow(0, Picture("a.png", Color.Red))
            ' Bounds read during Load, so the check shows the saved placement applied by then.
            AddHandler f22.Load, Sub() restored = f22.Bounds
            f22.Show()
            Assert.That(restored, [Is].EqualTo(New Rectangle(25, 35, 800, 640)))
            ' Moving the form before closing; the saved settings must follow, checked after Using.
            f22.Bounds = New Rectangle(15, 20, 820, 650)
            f22.Close()
        End Using
        Assert.That(My.MySettings.Default.変数_F22の画面位置, [Is].EqualTo(New Point(15, 20)))
        Assert.That(My.MySettings.Default.変数_F22の画面サイズ, [Is].EqualTo(New Size(820, 650)))

        My.MySettings.Default.変数_F23の画面位置 = New Point(45, 55)
        My.MySettings.Default.変数_F23の画面サイズ = New Size(790, 640)
        ' One fake video is enough to open the player.
        Using f23 As New F23_動画ファイル再生 With {.PRP_動画ファイルリスト = New ArrayList({Fake("v.mp4")})}
            AddHandler f23.Load, Sub() restored = f23.Bounds
            f23.Show()
            Assert.That(restored, [Is].EqualTo(New Rectangle(45, 55, 790, 640)))
            f23.Bounds = New Rectangle(5, 10, 800, 660)
            f23.Close()
        End Using
        Assert.That(My.MySettings.Default.変数_F23の画面位置, [Is].EqualTo(New Point(5, 10)))
        Assert.That(My.MySettings.Default.変数_F23の画面サイズ, [Is].EqualTo(New Size(800, 660)))
    End Sub
End Class
