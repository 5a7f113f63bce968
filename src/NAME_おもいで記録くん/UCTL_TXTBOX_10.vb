' Extends the Windows Forms text box with per-instance input rules set through designer
' properties: a character class that both filters each typed key and picks the IME mode, where the
' caret goes when focus arrives, what the Return key does, and separate colours for the focused
' and unfocused states. GotFocus applies the IME mode, switches to the focused colours and places
' the caret, and LostFocus restores the normal colours. KeyPress accepts or rejects each character
' by the mode in PRP_入力文字種別, and TextChanged clears a zero value in numeric mode. All settings
' live in private fields that are read when each event fires, so a change takes effect on the next
' focus or key.
Namespace NAME_おもいで記録くん
Public Class UCTL_TXTBOX_10
    Inherits System.Windows.Forms.TextBox

#Region "01.メンバ変数"
    Dim P_予備 As Integer = 0
    ''' <summary>
    ''' These initializers run when the instance is built, so all four colour fields start from the
    ''' base text box's current colours. Until the colour properties are set, gaining or losing
    ''' focus changes nothing visible.
    ''' </summary>
    Dim P_通常背景色 As System.Drawing.Color = Me.BackColor   '背景色
    Dim P_通常前景色 As System.Drawing.Color = Me.ForeColor   '文字色
    Dim P_入力時背景色 As System.Drawing.Color = Me.BackColor   '背景色
    Dim P_入力時前景色 As System.Drawing.Color = Me.ForeColor   '文字色
    ''' <summary>
    ''' This is the character-class code 0 to 4, as listed in WK_可能文字説明. Both IMEモード設定 and the
    ''' KeyPress check read it, and any other number turns both of them off.
    ''' </summary>
    Dim P_入力文字種別 As Integer = 0
    Dim P_入力可能文字列 As String = ""
    ''' <summary>
    ''' Takes 0 to 2, as listed in WK_入力時カーソル位置の説明. Any other value makes GotFocus skip placing the
    ''' caret.
    ''' </summary>
    Dim P_入力時カーソル位置 As Integer = 0
    ''' <summary>
    ''' Takes 0 to 2, as listed in WK_自動カーソル移動の説明, and is used only when Return is pressed.
    ''' </summary>
    Dim P_自動カーソル移動 As Integer = 0
    Const WK_可能文字説明 As String = _
    "0:すべて（ﾁｪｯｸなし)" & vbCrLf & _
    "1:数字のみ" & vbCrLf & _
    "2:半角カナのみ" & vbCrLf & _
    "3:全角のみ" & vbCrLf & _
    "4:指定文字(指定文字ﾌﾟﾛﾊﾟﾃで定義した文字のみ)"
    Const WK_入力時カーソル位置の説明 As String = _
    "0:全選択" & vbCrLf & _
    "1:先頭位置" & vbCrLf & _
    "2:最終位置"
    Const WK_自動カーソル移動の説明 As String = _
    "0:実行キーで次のコントロールへ移動(最終の場合は無視)" & vbCrLf & _
    "1:実行キーで次のコントロールへ移動(最終の場合でも移動)" & vbCrLf & _
    "2:次のコントロールへ移動は行わない"
    ''' <summary>
    ''' KeyPress scans these lists one character at a time. The kana list starts with a half-width
    ''' space, so a space is accepted in mode 2.
    ''' </summary>
    Const WK4_可能文字_数字 = "0123456789"      '数字のみ  
    Const WK4_可能文字_半角カナ = " ｱｲｳｴｵｶｷｸｹｺｻｼｽｾｿﾀﾁﾂﾃﾄﾅﾆﾇﾈﾉﾊﾋﾌﾍﾎﾏﾐﾑﾒﾓﾔﾕﾖﾗﾘﾙﾚﾛﾜﾝｧｨｩｪｫｯｬｭｮﾞﾟｰ"  '半角カナ

#End Region

#Region " ﾌﾟﾛﾊﾟﾃｨ "
    ''' <summary>
    ''' The setters below store the value without a range check, so whether a value is valid is
    ''' decided only where it is read.
    ''' </summary>
    <System.ComponentModel.Description(WK_可能文字説明)>
    <System.ComponentModel.DefaultValue(0)>
    Public Property PRP_入力文字種別() As Integer
        Get
            Return P_入力文字種別
        End Get
        Set(ByVal value As Integer)
            P_入力文字種別 = value
        End Set
    End Property
    <System.ComponentModel.Description(WK_入力時カーソル位置の説明)>
    <System.ComponentModel.DefaultValue(0)>
    Public Property PRP_入力時カーソル位置() As Integer
        Get
            Return P_入力時カーソル位置
        End Get
        Set(ByVal value As Integer)
            P_入力時カーソル位置 = value
        End Set
    End Property
    <System.ComponentModel.Description(WK_自動カーソル移動の説明)>
    <System.ComponentModel.DefaultValue(0)>
    Public Property PRP_自動カーソル移動() As Integer
        Get
            Return P_自動カーソル移動
        End Get
        Set(ByVal value As Integer)
            P_自動カーソル移動 = value
        End Set
    End Property
    <System.ComponentModel.Description("入力文字種別の指定が「指定文字」の場合に有効")>
    <System.ComponentModel.DefaultValue("")>
    Public Property PRP_入力可能文字列() As String
        Get
            Return P_入力可能文字列
        End Get
        Set(ByVal value As String)
            P_入力可能文字列 = value
        End Set
    End Property
    <System.ComponentModel.Description("フォーカス時の背景色を設定します。")>
    Public Property PRP_入力時背景色() As System.Drawing.Color
        Get
            Return P_入力時背景色
        End Get
        Set(ByVal value As System.Drawing.Color)
            P_入力時背景色 = value
        End Set
    End Property
    <System.ComponentModel.Description("フォーカス時の文字を設定します。")>
    Public Property PRP_入力時前景色() As System.Drawing.Color
        Get
            Return P_入力時前景色
        End Get
        Set(ByVal value As System.Drawing.Color)
            P_入力時前景色 = value
        End Set
    End Property
    <System.ComponentModel.Description("通常の背景色を設定します。")>
    Public Property PRP_通常背景色() As System.Drawing.Color
        Get
            Return P_通常背景色
        End Get
        Set(ByVal value As System.Drawing.Color)
            P_通常背景色 = value
        End Set
    End Property
    <System.ComponentModel.Description("通常の文字色を設定します。")>
    Public Property PRP_通常前景色() As System.Drawing.Color
        Get
            Return P_通常前景色
        End Get
        Set(ByVal value As System.Drawing.Color)
            P_通常前景色 = value
        End Set
    End Property
#End Region

#Region " イベント関連 "
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
    End Sub
#End Region

#Region " フォーカス時の色設定 "
    ''' <summary>
    ''' IMEモード設定 runs before the colours change, so the IME already matches the character class when
    ''' typing starts. Each ScrollToCaret has its own empty Catch, so the outer message box shows
    ''' only errors from the selection calls.
    ''' </summary>
    Private Sub UCTL_TXTBOX_10_GotFocus(sender As Object, e As EventArgs) _
            Handles Me.GotFocus
        Call IMEモード設定()
        Me.ForeColor = PRP_入力時前景色
        Me.BackColor = PRP_入力時背景色
        Try
            Select Case PRP_入力時カーソル位置
                Case 0  '全選択
                    Me.SelectAll()
                    Try
                        Me.ScrollToCaret()
                    Catch ex As Exception
                    End Try
                Case 1  '先頭
                    Me.SelectionLength = 0
                    Me.SelectionStart = 0
                    Try
                        Me.ScrollToCaret()
                    Catch ex As Exception
                    End Try
                Case 2   '最終
                    Me.SelectionLength = 0
                    ' Setting SelectionStart to Text.Length puts the caret after the last
                    ' character; for example, with "abc" it becomes 3.
                    Me.SelectionStart = Me.Text.Length
                    Try
                        Me.ScrollToCaret()
                    Catch ex As Exception
                    End Try
            End Select
        Catch ex As Exception
            MsgBox("カーソル位置設定エラー MSG=" & ex.Message)
        End Try
    End Sub
#End Region

#Region " 通常の色設定 "
    Private Sub UCTL_TXTBOX_10_LostFocus(sender As Object, e As EventArgs) _
            Handles Me.LostFocus
        Me.BackColor = P_通常背景色
        Me.ForeColor = P_通常前景色
        ' Only a multiline box moves the caret back to position 0 and scrolls, so its first lines
        ' show after it loses focus. A single-line box keeps its selection.
        If Me.Multiline = True Then
            Me.SelectionLength = 0
            Me.SelectionStart = 0
            Try
                Me.ScrollToCaret()
            Catch ex As Exception
                '何もしない
            End Try
        End If
    End Sub
#End Region

#Region " ImeModeChanged "
    Private Sub UCTL_TXTBOX_10_ImeModeChanged(sender As Object, e As EventArgs) _
            Handles Me.ImeModeChanged
        ' The character class's IME mode is applied again whenever the mode changes, so in modes 1
        ' and 2 a mode the user picks is reset to the forced one.
        Call IMEモード設定()
    End Sub
    Private Sub IMEモード設定()
        '設定された値にしたがう
        Select Case PRP_入力文字種別
            Case 0   'すべて
            Case 1  '数字'
                ImeMode = Windows.Forms.ImeMode.Disable
            Case 2  '半角カナ'
                ImeMode = Windows.Forms.ImeMode.KatakanaHalf
            Case 3  '全角
                ' In mode 3, the three full-width modes the user may pick are kept as they are.
                ' Any other mode, such as Off or AlphaHalf, becomes Hiragana.
                Select Case ImeMode
                    Case Windows.Forms.ImeMode.Hiragana
                    Case Windows.Forms.ImeMode.Katakana
                    Case Windows.Forms.ImeMode.AlphaFull
                    Case Else
                        ImeMode = Windows.Forms.ImeMode.Hiragana    '使用者の希望にしたがう
                End Select
            Case 4  '指定文字
        End Select
    End Sub
#End Region

#Region " 文字入力時のチェック "
    Private Sub UCTL_TXTBOX_10_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        'リターンキーの場合
        If e.KeyChar = ChrW(Keys.Return) Then
            '設定にしたがいカーソル移動
            Select Case PRP_自動カーソル移動
                Case 0  '次のコントロールへ(最終の場合は移動しない)
                    ' The arguments are forward, tab stops only, nested and wrap. With wrap set to
                    ' False, nothing moves from the last tab stop; with True, focus goes back to
                    ' the first. The Return key itself is never marked as handled.
                    Call FindForm.SelectNextControl(Me, _
                    True, True, True, False)
                Case 1  '終端の場合、先頭へ
                    Call FindForm.SelectNextControl(Me, _
                    True, True, True, True)
                Case 2  '何もしない
            End Select
        Else
            ' Backspace returns before the check and is always accepted. A "." is not exempt: the
            ' mode judges it like any other key, and mode 1 rejects it because it is not in the
            ' digit list.
            If e.KeyChar = "." Then
            Else
                'バックスペースはつねに許可
                If e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = "."c Then
                    Return
                End If
            End If
            'チェック
            Select Case PRP_入力文字種別
                Case 1  '数字'
                    ' A KeyChar string always has length 1, so each of these outer loops runs
                    ' exactly once.
                    For i As Integer = 0 To e.KeyChar.ToString.Length - 1
                        ' This tests the whole text, not the caret position. An empty box refuses
                        ' "0", but if "5" is fully selected, a typed "0" gets through and
                        ' TextChanged then clears it.
                        If Me.Text.Length = 0 And e.KeyChar.ToString = "0" Then
                            '何もしない
                            e.Handled = True
                            Return
                        End If
                        ' wk_bln becomes 1 at the first matching character in the list. If it is
                        ' still 0 after the scan, the key is blocked by setting Handled.
                        Dim wk_bln As Integer = 0
                        For j As Integer = 0 To WK4_可能文字_数字.Length - 1
                            If Mid(e.KeyChar.ToString, i + 1, 1) = Mid(WK4_可能文字_数字, j + 1, 1) Then
                                wk_bln = 1
                                Exit For
                            End If
                        Next
                        If wk_bln = 0 Then
                            '何もしない
                            e.Handled = True
                            Return
                        End If
                    Next
                Case 2  '半角カナ'
                    For i As Integer = 0 To e.KeyChar.ToString.Length - 1
                        Dim wk_bln As Integer = 0
                        For j As Integer = 0 To WK4_可能文字_半角カナ.Length - 1
                            If Mid(e.KeyChar.ToString, i + 1, 1) = Mid(WK4_可能文字_半角カナ, j + 1, 1) Then
                                wk_bln = 1
                                Exit For
                            End If
                        Next
                        If wk_bln = 0 Then
                            '何もしない
                            e.Handled = True
                            Return
                        End If
                    Next
                Case 3  '全角
                    For i As Integer = 0 To e.KeyChar.ToString.Length - 1
                        Dim sjis = System.Text.Encoding.GetEncoding("Shift_JIS")
                        ' Full-width here means exactly two bytes in Shift_JIS. "あ" gives 2 and is
                        ' accepted, while "A" or a half-width "ｱ" gives 1 and is blocked.
                        If sjis.GetByteCount(e.KeyChar.ToString) <> 2 Then
                            '何もしない
                            e.Handled = True
                            Return
                        End If
                    Next
                Case 4  '指定文字
                    For i As Integer = 0 To e.KeyChar.ToString.Length - 1
                        Dim wk_bln As Integer = 0
                        ' If PRP_入力可能文字列 is empty, this loop never runs, so every key except
                        ' Backspace is blocked.
                        For j As Integer = 0 To PRP_入力可能文字列.Length - 1
                            If Mid(e.KeyChar.ToString, i + 1, 1) = Mid(PRP_入力可能文字列, j + 1, 1) Then
                                wk_bln = 1
                                Exit For
                            End If
                        Next
                        If wk_bln = 0 Then
                            '何もしない
                            e.Handled = True
                            Return
                        End If
                    Next
            End Select
        End If
    End Sub
    Private Sub UCTL_TXTBOX_10_TextChanged(sender As Object, e As EventArgs) Handles MyBase.TextChanged
        ' Only mode 1 reacts to text changes; in every other mode, text set through Text goes
        ' unchecked.
        Select Case PRP_入力文字種別
            Case 1  '数字
                '値が0 の場合は消す
                If IsNumeric(Me.Text) = True Then
                    ' Only typed keys are checked in KeyPress; text set through Text arrives only
                    ' here. For mode 1, "0" or "00" is cleared, and the resulting empty text is
                    ' not numeric, so the handler stops there. CDbl takes any numeric text, e.g.
                    ' 20 digits, without overflow.
                    If CDbl(Me.Text) = 0 Then
                        Me.Text = ""
                    End If
                End If
            Case Else
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' At this point the colour fields still hold the starting colours captured from the base
    ''' control, so these two assignments leave the control's colours as they were.
    ''' </summary>
    Public Sub New()
        ' この呼び出しは、デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.BackColor = P_通常背景色
        Me.ForeColor = P_入力時前景色

    End Sub
End Class
End Namespace
