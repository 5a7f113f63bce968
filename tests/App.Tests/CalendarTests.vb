''' <summary>
''' UCTL_カレンダー on its own: panel size, paging buttons and a selection outside the shown months.
''' </summary>
Public Class CalendarTests
    ''' <summary>
    ''' This is created by Calendar and disposed after each test, which also disposes the calendar
    ''' it hosts.
    ''' </summary>
    Private host As Form

    <TearDown>
    Public Sub CloseHost()
        If host IsNot Nothing Then host.Dispose()
    End Sub

    ''' <summary>
    ''' The calendar is shown in a real form so that layout and click handling run; every calendar
    ''' starts at January 2026, with the given number of months across.
    ''' </summary>
    Private Function Calendar(ByVal across As Integer) As UCTL_カレンダー
        Dim cal As New UCTL_カレンダー With {.PRP_表示月数_横 = across, .PRP_表示開始年月 = New Date(2026, 1, 1)}
        host = New Form
        host.Controls.Add(cal)
        host.Show()
        Return cal
    End Function

    <Test>
    Public Sub MonthPanel_IsCutToSevenColumnsAndNineRows()
        ' No host form is used here; setting the size alone lays out the first month panel.
        Dim cal As New UCTL_カレンダー With {.PRP_カレンダーサイズ = New Size(145, 140)}
        Assert.That(cal.Controls("PANEL_0101").Size, [Is].EqualTo(New Size(142, 135)))
    End Sub

    <Test>
    Public Sub PagingButtons_MoveTheMonthsAndCarryTheSelection()
        ' Three months across shows January to March 2026.
        Dim cal = Calendar(3)
        cal.PRP_左右ボタン_表示 = True
        cal.PRP_選択日_日付 = New Date(2026, 3, 31)
        Dim changes As New List(Of Date)
        AddHandler cal.EVENT_DATE_CHANGE, Sub(d) changes.Add(d)
        ' The paging buttons sit inside a month panel's title label and are found by control name:
        ' the right button is on the third panel and the left button on the first.
        Dim title = cal.Controls("PANEL_0103").Controls("LAB_タイトル情報")
        CType(title.Controls("BTN_右"), Button).PerformClick()
        Assert.That(cal.PRP_表示開始年月, [Is].EqualTo(New Date(2026, 2, 1)))
        ' The expected dates follow month clamping: 31 March becomes 28 February, since 2026 is
        ' not a leap year, and 28 February later becomes 28 January.
        Assert.That(cal.PRP_選択日_日付, [Is].EqualTo(New Date(2026, 2, 28)))
        title = cal.Controls("PANEL_0101").Controls("LAB_タイトル情報")
        CType(title.Controls("BTN_左"), Button).PerformClick()
        Assert.That(cal.PRP_表示開始年月, [Is].EqualTo(New Date(2026, 1, 1)))
        Assert.That(cal.PRP_選択日_日付, [Is].EqualTo(New Date(2026, 1, 28)))
        ' Only the two button moves are counted, because the first selection was made before the
        ' handler was attached.
        Assert.That(changes, [Is].EqualTo({New Date(2026, 2, 28), New Date(2026, 1, 28)}))
    End Sub

    <Test>
    Public Sub SelectionOutsideTheShownMonths_MovesThem()
        Dim cal = Calendar(4)
        ' Four months across shows January to April; 10 July lies after them, so the shown months
        ' move to start at July.
        cal.PRP_選択日_日付 = New Date(2026, 7, 10)
        Assert.That(cal.PRP_表示開始年月, [Is].EqualTo(New Date(2026, 7, 1)))
        cal.PRP_選択日_日付 = New Date(2026, 3, 10)
        ' March lies before July to October, so the start moves to December 2025, making March the
        ' last of the four months shown.
        Assert.That(cal.PRP_表示開始年月, [Is].EqualTo(New Date(2025, 12, 1)))
        Assert.That(DayCell(cal, New Date(2026, 3, 10)).BackColor, [Is].EqualTo(cal.PRP_選択日_背景色))
        ' With its default start (this month), early next month is outside the one month shown.
        Dim nextMonth = New Date(Today.Year, Today.Month, 1).AddMonths(1)
        Dim own As New UCTL_カレンダー With {.PRP_選択日_日付 = nextMonth}
        Assert.That(own.PRP_表示開始年月, [Is].EqualTo(nextMonth))
    End Sub
End Class
