''' <summary>
''' UCTL_TXTBOX_10's input rules, Enter and focus colours, on the record form where it is placed.
''' </summary>
Public Class TextBoxTests
    ''' <summary>
    ''' Disposed in teardown; the Enter test reassigns it, so that test disposes its record form
    ''' itself.
    ''' </summary>
    Private host As Form

    <TearDown>
    Public Sub CloseHost()
        If host IsNot Nothing Then host.Dispose()
    End Sub

    ''' <summary>The characters of keys that the box refuses.</summary>
    Private Function Refused(ByVal box As UCTL_TXTBOX_10, ByVal keys As String) As String
        ' Only OnKeyPress is raised, so Text never changes here; a character counts as refused
        ' when the box sets Handled.
        Dim result = ""
        For Each c As Char In keys
            Dim e As New KeyPressEventArgs(c)
            Raise(box, "OnKeyPress", e)
            If e.Handled Then result &= c
        Next
        Return result
    End Function

    <Test>
    Public Sub Mode1_TakesDigitsWithoutALeadingZero()
        Dim box As New UCTL_TXTBOX_10 With {.PRP_入力文字種別 = 1}
        ' "0" is refused only while the box is empty; "5" and backspace pass.
        Assert.That(Refused(box, "0a.5" & ChrW(8)), [Is].EqualTo("0a."))
        box.Text = "1"
        Assert.That(Refused(box, "0"), [Is].Empty)
        ' A leading-zero value is cleared on assignment.
        box.Text = "00"
        Assert.That(box.Text, [Is].Empty)
        ' Twenty digits stay as given, with no length cut.
        box.Text = "12345678901234567890"
        Assert.That(box.Text, [Is].EqualTo("12345678901234567890"))
    End Sub

    <Test>
    Public Sub Modes2To4_TakeOnlyTheirCharacters()
        Dim box As New UCTL_TXTBOX_10 With {.PRP_入力文字種別 = 2}
        ' Half-width kana, the space and the voiced mark pass; letters and hiragana do not.
        Assert.That(Refused(box, "ｱ ﾞaあ"), [Is].EqualTo("aあ"))
        box.PRP_入力文字種別 = 3
        ' Hiragana, kanji and full-width letters pass; half-width characters do not.
        Assert.That(Refused(box, "あ漢Ａaｱ"), [Is].EqualTo("aｱ"))
        box.PRP_入力文字種別 = 4
        ' Mode 4 refuses everything until PRP_入力可能文字列 is set; backspace still passes.
        Assert.That(Refused(box, "b"), [Is].EqualTo("b"))
        box.PRP_入力可能文字列 = "abc"
        Assert.That(Refused(box, "bd." & ChrW(8)), [Is].EqualTo("d."))
    End Sub

    <Test>
    Public Sub Enter_MovesOnOrNotAsSet()
        Dim sub20 As New F20_記録サブ With {.PRP_依頼_記録日 = Today, .PRP_依頼_記録テーブル = New NAME_おもいで記録くん.DataSet.DT_記録DataTable}
        host = sub20
        sub20.Show()
        sub20.TXT_タイトル.Focus()
        ' Enter moves on from TXT_タイトル but stays in TXT_内容.
        Refused(sub20.TXT_タイトル, vbCr)
        Assert.That(sub20.ActiveControl, [Is].SameAs(sub20.TXT_内容))
        Refused(sub20.TXT_内容, vbCr)
        Assert.That(sub20.ActiveControl, [Is].SameAs(sub20.TXT_内容))

        ' last has the higher TabIndex, so moving on from it wraps to first.
        Dim first As New UCTL_TXTBOX_10, last As New UCTL_TXTBOX_10 With {.TabIndex = 1}
        host = New Form
        host.Controls.AddRange({first, last})
        host.Show()
        last.Focus()
        Refused(last, vbCr)
        Assert.That(host.ActiveControl, [Is].SameAs(last))
        ' With PRP_自動カーソル移動 = 1, Enter moves on.
        last.PRP_自動カーソル移動 = 1
        Refused(last, vbCr)
        Assert.That(host.ActiveControl, [Is].SameAs(first))
        sub20.Dispose()
    End Sub

    <Test>
    Public Sub Focus_SwitchesToTheInputColours()
        ' Never shown; focus is simulated by raising the On methods directly.
        Dim sub20 As New F20_記録サブ
        Dim box = sub20.TXT_タイトル
        Dim normal = box.BackColor
        Raise(box, "OnGotFocus", EventArgs.Empty)
        Assert.That(box.BackColor, [Is].EqualTo(box.PRP_入力時背景色))
        Assert.That(box.BackColor, [Is].Not.EqualTo(normal))
        Raise(box, "OnLostFocus", EventArgs.Empty)
        Assert.That(box.BackColor, [Is].EqualTo(normal))
        sub20.Dispose()
    End Sub
End Class
