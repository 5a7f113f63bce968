Imports System.Reflection

''' <summary>
''' Drives the forms as a person would: a control's own On… method is the path that a click, a
''' key or the mouse takes, and a modal form is answered from a timer inside its message loop.
''' </summary>
Friend Module UI
    ''' <summary>記録.DAT beside the running program (the test host's folder here).</summary>
    ReadOnly Property DataFile As String
        Get
            Return IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "記録.DAT")
        End Get
    End Property

    Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>Runs action on the first visible open form that matches, as soon as it is shown.</summary>
    Sub WhenShown(ByVal match As Func(Of Form, Boolean), ByVal action As Action(Of Form))
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms
                                    If f.Visible AndAlso match(f) Then
                                        tm.Stop()
                                        action(f)
                                        Return
                                    End If
                                Next
                            End Sub
        tm.Start()
    End Sub

    Sub WhenShown(Of T As Form)(ByVal action As Action(Of T))
        WhenShown(Function(f) TypeOf f Is T, Sub(f) action(CType(f, T)))
    End Sub

    ''' <summary>Closes the next message box and adds its text to texts.</summary>
    Sub WhenMessage(ByVal texts As List(Of String))
        WhenShown(Function(f) f.GetType().Name = "MessageBoxForm",
                  Sub(f)
                      texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                      f.Close()
                  End Sub)
    End Sub

    Sub WaitFor(ByVal condition As Func(Of Boolean), ByVal seconds As Double)
        Dim limit As Date = Now.AddSeconds(seconds)
        Do Until condition() OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>The day cell of a date on a calendar that shows its month.</summary>
    Function DayCell(ByVal cal As UCTL_カレンダー, ByVal day As Date) As Label
        For Each p As Control In cal.Controls
            If TypeOf p Is Panel AndAlso CDate(p.Tag) = New Date(day.Year, day.Month, 1) Then
                Return p.Controls.OfType(Of Label).First(Function(l) l.Name.StartsWith("LAB_日付_") AndAlso l.Text = day.Day.ToString)
            End If
        Next
        Return Nothing
    End Function

    Function Tail(ByVal cell As Label) As String
        Return cell.Parent.Controls("LAB_テイル情報").Text
    End Function

    ''' <summary>Writes 記録.DAT with one record a date, titled 記録yyyyMMdd, as the program writes it.</summary>
    Sub WriteRecords(ParamArray days() As Date)
        Dim table As New NAME_おもいで記録くん.DataSet.DT_記録DataTable
        For Each day As Date In days
            table.Rows.Add(day, day.Year, day.ToString("yyyy/MM/dd"), "記録" & day.ToString("yyyyMMdd"), "", "")
        Next
        Call New XMLACCESS().XMLCREATE(table, DataFile)
    End Sub

    Function Titles(ByVal main As F10_記録メイン) As String()
        Return main.DG_登録データ一覧.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
    End Function
End Module
