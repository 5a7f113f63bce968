''' <summary>
''' The main form as the start creates it: year, calendar, list, record form and the file.
''' </summary>
Public Class MainFormTests
    ''' <summary>
    ''' Disposed after each test; when a test replaces it with a second form, only the form assigned
    ''' last is disposed here.
    ''' </summary>
    Private main As F10_記録メイン

    <SetUp>
    Public Sub DeleteData()
        ' File.Delete does nothing for a missing file; deleting here keeps records from an earlier
        ' test from being loaded.
        IO.File.Delete(DataFile)
    End Sub

    <TearDown>
    Public Sub CloseMain()
        If main IsNot Nothing Then main.Dispose()
    End Sub

    Private Function Open() As F10_記録メイン
        main = New F10_記録メイン
        main.Show()
        Return main
    End Function

    <Test>
    Public Sub Start_CreatesFileAndShowsThisYearFromJanuary()
        Open()
        Dim cal = main.UctL_カレンダー1
        Assert.That(IO.File.Exists(DataFile))
        Assert.That(main.LAB_表示年.Text, [Is].EqualTo(Today.Year.ToString))
        Assert.That(cal.PRP_表示開始年月, [Is].EqualTo(New Date(Today.Year, 1, 1)))
        Assert.That(cal.PRP_選択日_日付, [Is].EqualTo(Today))
        Assert.That(DayCell(cal, Today).BackColor, [Is].EqualTo(cal.PRP_選択日_背景色))
        Assert.That(main.LABEL_登録あり.BackColor, [Is].EqualTo(cal.PRP_祝日_背景色))
        Dim panels = cal.Controls.OfType(Of Panel).ToList()
        Assert.That(panels.Count, [Is].EqualTo(12))
        ' Twelve month panels, each 170 by 180.
        Assert.That(panels.All(Function(p) p.Size = New Size(170, 180)))
        Assert.That(DayCell(cal, New Date(Today.Year, 1, 31)), [Is].Not.Null)
    End Sub

    <Test>
    Public Sub YearButtons_MoveLabelCalendarSelectionAndList()
        ' The four years before this one are searched; for example, in 2026 the range is 2022 to
        ' 2025 and yields 2024.
        Dim leap = Enumerable.Range(Today.Year - 4, 4).First(Function(y) Date.IsLeapYear(y))
        WriteRecords(New Date(leap - 1, 2, 28))
        Open()
        Assert.That(Titles(main), [Is].Empty)
        ' This runs once per year back, for example two clicks from 2026 to 2024.
        For i = leap To Today.Year - 1
            main.BTN_前年.PerformClick()
        Next
        ' Selecting 29 February and then moving to a year without it expects the selection to land
        ' on 28 February.
        Raise(DayCell(main.UctL_カレンダー1, New Date(leap, 2, 29)), "OnClick", EventArgs.Empty)
        main.BTN_前年.PerformClick()
        Assert.That(main.LAB_表示年.Text, [Is].EqualTo((leap - 1).ToString))
        Assert.That(main.UctL_カレンダー1.PRP_表示開始年月, [Is].EqualTo(New Date(leap - 1, 1, 1)))
        Assert.That(main.UctL_カレンダー1.PRP_選択日_日付, [Is].EqualTo(New Date(leap - 1, 2, 28)))
        ' Expected titles follow the pattern of the written records: 記録 followed by yyyyMMdd.
        Assert.That(Titles(main), [Is].EqualTo({"記録" & (leap - 1) & "0228"}))
        main.BTN_次年.PerformClick()
        Assert.That(main.LAB_表示年.Text, [Is].EqualTo(leap.ToString))
        ' Moving forward keeps the 28th rather than returning to 29 February.
        Assert.That(main.UctL_カレンダー1.PRP_選択日_日付, [Is].EqualTo(New Date(leap, 2, 28)))
        Assert.That(Titles(main), [Is].Empty)
    End Sub

    <Test>
    Public Sub DayClick_SelectsThatDaysRowOrNone()
        Dim y = Today.Year
        WriteRecords(New Date(y, 3, 5), New Date(y, 3, 10))
        Open()
        Dim cal = main.UctL_カレンダー1
        Raise(DayCell(cal, New Date(y, 3, 10)), "OnClick", EventArgs.Empty)
        ' With records on 5 and 10 March, 10 March is the second row, index 1.
        Assert.That(main.DG_登録データ一覧.CurrentCell.RowIndex, [Is].EqualTo(1))
        Raise(DayCell(cal, New Date(y, 3, 11)), "OnClick", EventArgs.Empty)
        ' A day with no record leaves no current row.
        Assert.That(main.DG_登録データ一覧.CurrentCell, [Is].Null)
    End Sub

    <Test>
    Public Sub MouseOverMarkedDay_ShowsItsTitle()
        Dim day = New Date(Today.Year, 3, 5)
        ' Today is avoided because its cell shows the selection colour instead of the marked
        ' colour.
        If day = Today Then day = day.AddDays(1)
        WriteRecords(day)
        Open()
        Dim cell = DayCell(main.UctL_カレンダー1, day)
        Assert.That(cell.BackColor, [Is].EqualTo(main.UctL_カレンダー1.PRP_祝日_背景色))
        Raise(cell, "OnMouseEnter", EventArgs.Empty)
        Assert.That(Tail(cell), [Is].EqualTo("記録" & day.ToString("yyyyMMdd")))
        Assert.That(main.UctL_カレンダー1.ToolTip_ツールチップ.GetToolTip(cell), [Is].EqualTo(Tail(cell)))
        Raise(cell, "OnMouseLeave", EventArgs.Empty)
        Assert.That(Tail(cell), [Is].Empty)
    End Sub

    <Test>
    Public Sub DoubleClickedDay_IsRecordedAndKeptForTheNextStart()
        Dim day = New Date(Today.Year, 6, 15)
        If day = Today Then day = day.AddDays(1)
        Open()
        ' The action is set up before the double click below, since the record form is driven from
        ' inside it.
        WhenShown(Of F20_記録サブ)(Sub(sub20)
                                     Assert.That(sub20.PRP_依頼_記録日, [Is].EqualTo(day))
                                     sub20.TXT_タイトル.Text = "海"
                                     sub20.TXT_内容.Text = "泳いだ"
                                     sub20.BTN_登録.PerformClick()
                                 End Sub)
        Raise(DayCell(main.UctL_カレンダー1, day), "OnDoubleClick", EventArgs.Empty)
        Assert.That(Titles(main), [Is].EqualTo({"海"}))
        Assert.That(DayCell(main.UctL_カレンダー1, day).Tag, [Is].EqualTo("海"))
        main.Bounds = New Rectangle(40, 30, 1100, 690)
        main.BTN_閉じる.PerformClick()
        ' Closing stores the window position in the settings; only the location is checked.
        Assert.That(My.MySettings.Default.変数_メインの画面位置, [Is].EqualTo(New Point(40, 30)))

        ' Mono centres a CenterScreen form after Load, so the place is read where Load has set it.
        Dim restored As Rectangle
        ' A second main form reads the saved file and settings again.
        main = New F10_記録メイン
        AddHandler main.Load, Sub() restored = main.Bounds
        main.Show()
        Assert.That(restored, [Is].EqualTo(New Rectangle(40, 30, 1100, 690)))
        Assert.That(Titles(main), [Is].EqualTo({"海"}))
        ' Selecting today lets the recorded day show its marked colour instead of the selection
        ' colour.
        Raise(DayCell(main.UctL_カレンダー1, Today), "OnClick", EventArgs.Empty)
        Assert.That(DayCell(main.UctL_カレンダー1, day).BackColor, [Is].EqualTo(main.UctL_カレンダー1.PRP_祝日_背景色))
    End Sub

    <Test>
    Public Sub ListRowDoubleClick_OpensTheRecordAndDeleteRemovesIt()
        Dim day = New Date(Today.Year, 4, 1)
        WriteRecords(day)
        Open()
        Dim shown As String = Nothing
        WhenShown(Of F20_記録サブ)(Sub(sub20)
                                     shown = sub20.TXT_タイトル.Text
                                     sub20.BTN_削除.PerformClick()
                                 End Sub)
        ' Both the current cell and the raised event point at row 0.
        main.DG_登録データ一覧.CurrentCell = main.DG_登録データ一覧.Item(0, 0)
        Raise(main.DG_登録データ一覧, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
        Assert.That(shown, [Is].EqualTo("記録" & day.ToString("yyyyMMdd")))
        Assert.That(Titles(main), [Is].Empty)
        ' After the deletion the day's cell carries no title tag.
        Assert.That(DayCell(main.UctL_カレンダー1, day).Tag, [Is].Null)
    End Sub

    <Test>
    Public Sub EmptyTitle_IsRefusedWithAMessage()
        Open()
        Dim messages As New List(Of String)
        Dim stillOpen As Boolean
        WhenShown(Of F20_記録サブ)(Sub(sub20)
                                     ' The message capture is set up just before the click that
                                     ' should show the message.
                                     WhenMessage(messages)
                                     sub20.BTN_登録.PerformClick()
                                     ' Visible is read before closing, which proves the empty
                                     ' title kept the form open.
                                     stillOpen = sub20.Visible
                                     sub20.BTN_閉じる.PerformClick()
                                 End Sub)
        Raise(DayCell(main.UctL_カレンダー1, New Date(Today.Year, 2, 2)), "OnDoubleClick", EventArgs.Empty)
        Assert.That(messages.Count, [Is].EqualTo(1))
        Assert.That(stillOpen)
        ' No record is added for the refused entry.
        Assert.That(Titles(main), [Is].Empty)
    End Sub
End Class
