' Implements a Windows Forms user control that shows a grid of month calendars with a selected
' day, a marker on today and optional holiday highlighting. SUB_カレンダーの作成 discards and rebuilds one
' Panel per month. Each panel holds a title bar, a weekday row, 42 day cells and a tail label.
' SUB_カレンダーの表示 then fills the panels row by row from the start month, and ends by calling
' FUNC_祝祭日設定メソッド to paint holidays over the freshly reset cells. Builder, filler and click
' handlers find each other's controls only by the names given at build time (PANEL_rrcc,
' LAB_日付_nn, LAB_タイトル情報, LAB_テイル情報), so those names must stay in step.
Imports System.ComponentModel

Namespace NAME_おもいで記録くん
Public Class UCTL_カレンダー
    'UCTL_簡単カレンダー
#Region "　内部定数"
    Private Const DESC_表示開始年月 As String = "先頭に表示する年月を指定"
    Private Const DESC_カレンダーサイズ As String = "１個のｶﾚﾝﾀﾞｰのサイズ(ｺﾝﾄｰﾛｰﾙのｻｲｽﾞが変動します)"
    Private Const DESC_表示月数_横 As String = "横表示するカレンダーの数"
    Private Const DESC_表示月数_縦 As String = "縦表示するカレンダーの数"
    Private Const DEF_初期値 As Integer = 1
#End Region
#Region "　待避データ"
    Private W_待避テーブル As New DataTable
    ''' <summary>
    ''' Number of months on screen (columns × rows), recomputed at every redisplay; the
    ''' selected-date setter reads it to decide whether the view must scroll.
    ''' </summary>
    Private W_表示月数 As Integer
#End Region
#Region "　コントロールイベント通知"
    ''' <summary>
    ''' Raised whenever the selected date is changed by a click, a double-click on a different day
    ''' or an arrow button; the PRP_選択日_日付 setter raises it even when the value is unchanged.
    ''' </summary>
    Public Event EVENT_DATE_CHANGE(ByVal 選択日付 As Date)
    ''' <summary>
    ''' Raised on every click of a filled day cell, before the click is compared with the current
    ''' selection, so clicking the already-selected day still raises it.
    ''' </summary>
    Public Event EVENT_DATE_SELECT(ByVal 選択日付 As Date)
    ''' <summary>
    ''' Raised on every double-click of a filled day cell, before the selection comparison, in the
    ''' same way as EVENT_DATE_SELECT.
    ''' </summary>
    Public Event EVENT_DATE_DOUBLECLICK(ByVal 選択日付 As Date)
#End Region
#Region "　コントロールプロパティー"
    ''' <summary>
    ''' Requested size of one month panel; SUB_カレンダーの作成 snaps it down to a multiple of 7 wide (plus
    ''' 2) and 9 tall.
    ''' </summary>
    Private SET_カレンダーサイズ As Size = New Size(140, 140)
    Private SET_カレンダースタイル As BorderStyle = BorderStyle.Fixed3D
    ''' <summary>
    ''' Holiday dates and their comments are parallel lists: the comment at index i belongs to the
    ''' date at index i, and only that matching index is read.
    ''' </summary>
    Private SET_祝日_日付 As ArrayList
    Private SET_祝日_日付コメント As ArrayList
    Private SET_祝日_背景色 As Color = Color.Red
    ''' <summary>
    ''' These Me.Font initializers capture the control's font when fields are initialized, which
    ''' happens before InitializeComponent runs in Sub New.
    ''' </summary>
    Private SET_祝日_フォント As Font = Me.Font
    ''' <summary>
    ''' This defaults to the 1st of this month, like every start that PRP_表示開始年月 sets.
    ''' </summary>
    Private SET_表示開始年月 As Date = DateSerial(Now.Year, Now.Month, 1)
        ''' <summary>
        ''' Columns and rows of month panels; the setters keep them between 1 and 12 by turning zero
        ''' into 1 and capping at 12.
        ''' </summary>
        Private SET_表示月数_横 As Integer = 1
        Private SET_表示月数_縦 As Integer = 1
        ''' <summary>
        ''' Selected day, initially today; every comparison against it uses .Date, so any time part
        ''' is ignored.
        ''' </summary>
        Private SET_選択日_日付 As Date = Now.Date
        Private SET_選択日_背景色 As Color = Color.Black
        Private SET_選択日_前景色 As Color = Color.Yellow
        Private SET_選択日_フォント As Font = Me.Font
        ''' <summary>
        ''' Title bar height; the arrow buttons are only created when it exceeds 10, and it is
        ''' subtracted from the panel height before the day rows are sized.
        ''' </summary>
        Private SET_タイトル属性_高さ As Integer = 20
        Private SET_タイトル属性_背景色 As Color = Color.Blue
        Private SET_タイトル属性_前景色 As Color = Color.Yellow
        Private SET_タイトル属性_フォント As Font = Me.Font
        Private SET_タイトル属性_スタイル As BorderStyle = BorderStyle.Fixed3D
        Private SET_左右ボタン_表示 As Boolean = True
        Private SET_テイル属性_高さ As Integer = 20
        Private SET_テイル属性_背景色 As Color = Color.WhiteSmoke
        Private SET_テイル属性_前景色 As Color = Color.Black
        Private SET_テイル属性_フォント As Font = Me.Font
        Private SET_テイル属性_スタイル As BorderStyle = BorderStyle.Fixed3D
        Private SET_曜日表示_背景色 As Color = Color.Orange
        Private SET_曜日表示_フォント As Font = Me.Font
        Private SET_曜日表示_スタイル As BorderStyle = BorderStyle.Fixed3D
        Private SET_曜日色_日曜 As Color = Color.DarkRed
        Private SET_曜日色_月曜 As Color = Color.Black
        Private SET_曜日色_火曜 As Color = Color.Black
        Private SET_曜日色_水曜 As Color = Color.Black
        Private SET_曜日色_木曜 As Color = Color.Black
        Private SET_曜日色_金曜 As Color = Color.Black
        Private SET_曜日色_土曜 As Color = Color.DarkBlue
        Private SET_日付表示_背景色 As Color = Color.White
        Private SET_日付表示_フォント As Font = Me.Font
        Private SET_日付表示_スタイル As BorderStyle = BorderStyle.Fixed3D
#End Region
#Region "　　コントロールプロパティ"

    ''' <summary>
    ''' Each dimension below 100 is raised to 100 (80×150 becomes 100×150). The panels are then
    ''' rebuilt, because their size is fixed when they are created.
    ''' </summary>
    <Description(DESC_カレンダーサイズ)> _
  Public Property PRP_カレンダーサイズ() As Size
        Get
            Return SET_カレンダーサイズ
        End Get
        Set(ByVal value As Size)
            SET_カレンダーサイズ = value
            If SET_カレンダーサイズ.Width < 100 Then
                SET_カレンダーサイズ = New Size(100, SET_カレンダーサイズ.Height)
            End If
            If SET_カレンダーサイズ.Height < 100 Then
                SET_カレンダーサイズ = New Size(SET_カレンダーサイズ.Width, 100)
            End If
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("カレンダーの表示スタイルを設定します")> _
    Public Property PRP_カレンダースタイル() As BorderStyle
        Get
            Return SET_カレンダースタイル
        End Get
        Set(ByVal value As BorderStyle)
            SET_カレンダースタイル = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    ''' <summary>
    ''' Changing the column count changes how many panels exist, so a full rebuild must come before
    ''' the redisplay.
    ''' </summary>
    <Description(DESC_表示月数_横)> _
    Public Property PRP_表示月数_横() As Integer
        Get
            Return SET_表示月数_横
        End Get
        Set(ByVal value As Integer)
            SET_表示月数_横 = value
            If SET_表示月数_横 = 0 Then SET_表示月数_横 = 1
            If SET_表示月数_横 > 12 Then SET_表示月数_横 = 12
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description(DESC_表示月数_縦)> _
    Public Property PRP_表示月数_縦() As Integer
        Get
            Return SET_表示月数_縦
        End Get
        Set(ByVal value As Integer)
            SET_表示月数_縦 = value
            If SET_表示月数_縦 = 0 Then SET_表示月数_縦 = 1
            If SET_表示月数_縦 > 12 Then SET_表示月数_縦 = 12
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    ''' <summary>
    ''' Any date is normalized to the 1st of its month. Only a redisplay follows, because the layout
    ''' does not depend on which month is shown.
    ''' </summary>
    <Description(DESC_表示開始年月)> _
    Public Property PRP_表示開始年月() As Date
        Get
            Return SET_表示開始年月
        End Get
        Set(ByVal value As Date)
            SET_表示開始年月 = DateSerial(Year(value), DatePart(DateInterval.Month, value), 1)
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    ''' <summary>
    ''' Besides storing the date, the setter scrolls the view so the date is visible, then
    ''' redisplays and raises EVENT_DATE_CHANGE.
    ''' </summary>
    <Description("選択日を設定します")> _
    Public Property PRP_選択日_日付() As Date
        Get
            Return SET_選択日_日付
        End Get
        Set(ByVal value As Date)
            SET_選択日_日付 = value
            Dim W_日付 As Date
            If SET_選択日_日付.Date < SET_表示開始年月.Date Then
                ' The date is before the first shown month, so the start moves back (months shown
                ' − 1) months from it and the date lands in the last panel; with 3 panels and the
                ' selection in month M, the start becomes M−2.
                W_日付 = DateAdd(DateInterval.Month, (W_表示月数 - 1) * -1, SET_選択日_日付)
                SET_表示開始年月 = DateSerial(W_日付.Year, W_日付.Month, 1)
            Else
                ' Start plus W_表示月数 months is the first day after the visible range; a date on or
                ' beyond it becomes the new start month and appears in the first panel.
                If SET_選択日_日付.Date >= DateAdd(DateInterval.Month, W_表示月数, SET_表示開始年月) Then
                    SET_表示開始年月 = DateSerial(Year(SET_選択日_日付), Month(SET_選択日_日付), 1)
                End If
            End If
            SUB_カレンダーの表示(SET_表示開始年月)
            RaiseEvent EVENT_DATE_CHANGE(SET_選択日_日付)
        End Set
    End Property

    ''' <summary>
    ''' Selected-day colours and font are applied while cells are filled, so a redisplay is enough
    ''' and no rebuild is needed.
    ''' </summary>
    <Description("選択された日付の背景色を設定します")> _
    Public Property PRP_選択日_背景色() As Color
        Get
            Return SET_選択日_背景色
        End Get
        Set(ByVal value As Color)
            SET_選択日_背景色 = value
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("選択された日付の前景色を設定します")> _
    Public Property PRP_選択日_前景色() As Color
        Get
            Return SET_選択日_前景色
        End Get
        Set(ByVal value As Color)
            SET_選択日_前景色 = value
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("選択された日付のフォントを設定します")> _
     Public Property PRP_選択日_フォント() As Font
        Get
            Return SET_選択日_フォント
        End Get
        Set(ByVal value As Font)
            SET_選択日_フォント = value
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    ''' <summary>
    ''' Title, tail, weekday and day-cell settings are copied into controls only when they are
    ''' built, so these setters rebuild before redisplaying.
    ''' </summary>
    <Description("タイトルの高さを設定します")> _
    Public Property PRP_タイトル属性_高さ() As Integer
        Get
            Return SET_タイトル属性_高さ
        End Get
        Set(ByVal value As Integer)
            SET_タイトル属性_高さ = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("タイトルの背景色を設定します")> _
    Public Property PRP_タイトル属性_背景色() As Color
        Get
            Return SET_タイトル属性_背景色
        End Get
        Set(ByVal value As Color)
            SET_タイトル属性_背景色 = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("タイトルの前景色を設定します")> _
    Public Property PRP_タイトル属性_前景色() As Color
        Get
            Return SET_タイトル属性_前景色
        End Get
        Set(ByVal value As Color)
            SET_タイトル属性_前景色 = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("タイトルのフォントを設定します")> _
    Public Property PRP_タイトル属性_フォント() As Font
        Get
            Return SET_タイトル属性_フォント
        End Get
        Set(ByVal value As Font)
            SET_タイトル属性_フォント = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("タイトルの表示スタイルを設定します")> _
    Public Property PRP_タイトル属性_スタイル() As BorderStyle
        Get
            Return SET_タイトル属性_スタイル
        End Get
        Set(ByVal value As BorderStyle)
            SET_タイトル属性_スタイル = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("前・次のボタン表示を設定します")> _
    Public Property PRP_左右ボタン_表示() As Boolean
        Get
            Return SET_左右ボタン_表示
        End Get
        Set(ByVal value As Boolean)
            SET_左右ボタン_表示 = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("テイル部の高さを設定します")> _
    Public Property PRP_テイル属性_高さ() As Integer
        Get
            Return SET_テイル属性_高さ
        End Get
        Set(ByVal value As Integer)
            SET_テイル属性_高さ = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("テイルの背景色を設定します")> _
    Public Property PRP_テイル属性_背景色() As Color
        Get
            Return SET_テイル属性_背景色
        End Get
        Set(ByVal value As Color)
            SET_テイル属性_背景色 = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("テイルの前景色を設定します")> _
    Public Property PRP_テイル属性_前景色() As Color
        Get
            Return SET_テイル属性_前景色
        End Get
        Set(ByVal value As Color)
            SET_テイル属性_前景色 = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("テイルのフォント設定します")> _
     Public Property PRP_テイル属性_フォント() As Font
        Get
            Return SET_テイル属性_フォント
        End Get
        Set(ByVal value As Font)
            SET_テイル属性_フォント = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("テイルの表示スタイルを設定します")> _
    Public Property PRP_テイル属性_スタイル() As BorderStyle
        Get
            Return SET_テイル属性_スタイル
        End Get
        Set(ByVal value As BorderStyle)
            SET_テイル属性_スタイル = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("曜日表示欄の背景色を設定します")> _
    Public Property PRP_曜日表示_背景色() As Color
        Get
            Return SET_曜日表示_背景色
        End Get
        Set(ByVal value As Color)
            SET_曜日表示_背景色 = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("曜日表示欄のフォントを設定します")> _
    Public Property PRP_曜日表示_フォント() As Font
        Get
            Return SET_曜日表示_フォント
        End Get
        Set(ByVal value As Font)
            SET_曜日表示_フォント = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("タイトルの表示スタイルを設定します")> _
  Public Property PRP_曜日表示_スタイル() As BorderStyle
        Get
            Return SET_曜日表示_スタイル
        End Get
        Set(ByVal value As BorderStyle)
            SET_曜日表示_スタイル = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("日曜日の文字色を設定します")> _
  Public Property PRP_曜日色_日曜() As Color
        Get
            Return SET_曜日色_日曜
        End Get
        Set(ByVal value As Color)
            SET_曜日色_日曜 = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("月曜日の文字色を設定します")> _
  Public Property PRP_曜日色_月曜() As Color
        Get
            Return SET_曜日色_月曜
        End Get
        Set(ByVal value As Color)
            SET_曜日色_月曜 = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("火曜日の文字色を設定します")> _
  Public Property PRP_曜日色_火曜() As Color
        Get
            Return SET_曜日色_火曜
        End Get
        Set(ByVal value As Color)
            SET_曜日色_火曜 = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("水曜日の文字色を設定します")> _
  Public Property PRP_曜日色_水曜() As Color
        Get
            Return SET_曜日色_水曜
        End Get
        Set(ByVal value As Color)
            SET_曜日色_水曜 = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("木曜日の文字色を設定します")> _
  Public Property PRP_曜日色_木曜() As Color
        Get
            Return SET_曜日色_木曜
        End Get
        Set(ByVal value As Color)
            SET_曜日色_木曜 = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("金曜日の文字色を設定します")> _
  Public Property PRP_曜日色_金曜() As Color
        Get
            Return SET_曜日色_金曜
        End Get
        Set(ByVal value As Color)
            SET_曜日色_金曜 = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("土曜日の文字色を設定します")> _
Public Property PRP_曜日色_土曜() As Color
        Get
            Return SET_曜日色_土曜
        End Get
        Set(ByVal value As Color)
            SET_曜日色_土曜 = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("日付表示欄の背景色を設定します")> _
Public Property PRP_日付表示_背景色() As Color
        Get
            Return SET_日付表示_背景色
        End Get
        Set(ByVal value As Color)
            SET_日付表示_背景色 = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("日付表示欄のフォントを設定します")> _
  Public Property PRP_日付表示_フォント() As Font
        Get
            Return SET_日付表示_フォント
        End Get
        Set(ByVal value As Font)
            SET_日付表示_フォント = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    <Description("日付表示スタイルを設定します")> _
  Public Property PRP_日付表示_スタイル() As BorderStyle
        Get
            Return SET_日付表示_スタイル
        End Get
        Set(ByVal value As BorderStyle)
            SET_日付表示_スタイル = value
            SUB_カレンダーの作成()
            SUB_カレンダーの表示(SET_表示開始年月)
        End Set
    End Property

    ''' <summary>
    ''' Holiday setters only store the value; it takes effect the next time FUNC_祝祭日設定メソッド runs,
    ''' which every redisplay does.
    ''' </summary>
    <Description("祝日の日付を設定します")> _
  Public Property PRP_祝日_日付() As ArrayList
        Get
            Return SET_祝日_日付
        End Get
        Set(ByVal value As ArrayList)
            SET_祝日_日付 = value
        End Set
    End Property

    ''' <summary>
    ''' Keep this list the same length and order as PRP_祝日_日付; comments are picked by the index of
    ''' the matching date.
    ''' </summary>
    <Description("祝日の説明を設定します（注：祝日設定時に同期をとって設定して下さい")> _
  Public Property PRP_祝日_日付コメント() As ArrayList
        Get
            Return SET_祝日_日付コメント
        End Get
        Set(ByVal value As ArrayList)
            SET_祝日_日付コメント = value
        End Set
    End Property

    <Description("祝日日の背景色を設定します")> _
    Public Property PRP_祝日_背景色() As Color
        Get
            Return SET_祝日_背景色
        End Get
        Set(ByVal value As Color)
            SET_祝日_背景色 = value
        End Set
    End Property

    <Description("祝日のフォントを設定します")> _
  Public Property PRP_祝日_フォント() As Font
        Get
            Return SET_祝日_フォント
        End Get
        Set(ByVal value As Font)
            SET_祝日_フォント = value
        End Set
    End Property
#End Region
#Region "　NEW"
    ''' <summary>
    ''' Build must come before the first display, because the display looks up each month panel by
    ''' name.
    ''' </summary>
    Sub New()
        InitializeComponent()
        SUB_カレンダーの作成()
        SUB_カレンダーの表示(SET_表示開始年月)
    End Sub
#End Region
#Region "　カレンダーの見栄え作成"
    ''' <summary>
    ''' Removes the old month panels, resizes the control to fit the grid and creates new panels
    ''' named PANEL_rrcc in row-major order, then fills each with the fixed title/weekday/day/tail
    ''' layout.
    ''' </summary>
    Sub SUB_カレンダーの作成()
        Dim W_解体 As Control
        Dim W_新体 As Panel
        ' Walks backwards because RemoveAt shifts later indices; only Panel children are removed,
        ' so the template labels LAB_タイトル etc. that other code reads stay in place.
        For ic As Integer = Me.Controls.Count - 1 To 0 Step -1
            W_解体 = Me.Controls(ic)
            If TypeOf (W_解体) Is Panel Then
                Me.Controls.RemoveAt(ic)
                W_解体.Dispose()
            End If
        Next
        ' With the default 140×140, the width is (140 \ 7) × 7 + 2 = 142 and the height is (140 \
        ' 9) × 9 = 135, so the control becomes 142·cols by 135·rows.
        Dim w_width As Integer = (SET_カレンダーサイズ.Width \ 7) * 7
        w_width += 2
        Dim w_height As Integer = (SET_カレンダーサイズ.Height \ 9) * 9
        Me.Size = New Size(100, 100)
        Me.Size = New Size(w_width * SET_表示月数_横, w_height * SET_表示月数_縦)
        For ic As Integer = 1 To SET_表示月数_縦
            For id As Integer = 1 To SET_表示月数_横
                W_新体 = New Panel
                W_新体.Size = New Size(w_width, w_height)
                ' Two-digit row then column; row 1, column 2 gives "PANEL_0102". SUB_雛形の作成 parses
                ' these digits back out.
                W_新体.Name = "PANEL_" & Format(ic, "00") & Format(id, "00")
                W_新体.Location = New Point((id - 1) * w_width, (ic - 1) * w_height)
                W_新体.BorderStyle = SET_カレンダースタイル
                W_新体.BackColor = Me.BackColor
                Me.Controls.Add(W_新体)
            Next id
        Next ic
        ' Every Panel child at this point is one of the new month panels, because all earlier
        ' panels were removed above.
        For ic As Integer = 0 To Me.Controls.Count - 1 Step 1
            If TypeOf (Me.Controls(ic)) Is Panel Then
                SUB_雛形の作成(Me.Controls(ic))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds the child controls of one month panel from top to bottom. The title label may get arrow
    ''' buttons, followed by seven weekday labels, 42 day labels named LAB_日付_00 to LAB_日付_41 and
    ''' the tail label, which takes the leftover height.
    ''' </summary>
    Private Sub SUB_雛形の作成(ByVal 依頼_パネル As Panel)
        Dim W_情報 As Label
        W_情報 = New Label
        W_情報.Size = New Size(依頼_パネル.Width, SET_タイトル属性_高さ)
        W_情報.TextAlign = LAB_タイトル.TextAlign
        W_情報.Text = ""
        W_情報.Location = New Point(0, 0)
        W_情報.BackColor = SET_タイトル属性_背景色
        W_情報.ForeColor = SET_タイトル属性_前景色
        W_情報.Font = SET_タイトル属性_フォント
        W_情報.BorderStyle = SET_タイトル属性_スタイル
        W_情報.Name = "LAB_タイトル情報"
        依頼_パネル.Controls.Add(W_情報)
        '左右のボタンを実装　対象は最左と最右の雛形の場合　１−１と１−最大横表示数
        If W_情報.Height > 10 Then
            ' Characters 7–8 of "PANEL_rrcc" are the row and 9–10 the column, so bx is the row and
            ' by the column.
            Dim bx As Integer = Mid(依頼_パネル.Name, 7, 2)
            Dim by As Integer = Mid(依頼_パネル.Name, 9, 2)
            ' The previous-month button goes only on the top-left panel.
            If bx = 1 And by = 1 Then
                Dim w_btn As Button
                w_btn = New Button
                w_btn.Location = New Point(W_情報.Location.X + 2, 0)
                w_btn.Size = New Size(24, W_情報.Height - 2)
                w_btn.BackColor = Me.BackColor
                w_btn.ForeColor = Color.Black
                w_btn.TextAlign = ContentAlignment.MiddleCenter
                w_btn.Font = W_情報.Font
                w_btn.Text = "<"
                w_btn.TabStop = False
                w_btn.Name = "BTN_左"
                W_情報.Controls.Add(w_btn)
                AddHandler w_btn.Click, AddressOf BTN_左右_Click
                Try
                    w_btn.Visible = SET_左右ボタン_表示
                Catch ex As Exception

                End Try
            End If
            ' The next-month button goes on the top-right panel, 29 px from the title's right
            ' edge; with a single column both buttons share one panel.
            If bx = 1 And by = SET_表示月数_横 Then
                Dim w_btn As Button
                w_btn = New Button
                w_btn.Location = New Point(W_情報.Location.X + W_情報.Width - 29, 0)
                w_btn.Size = New Size(24, W_情報.Height - 2)
                w_btn.BackColor = Me.BackColor
                w_btn.ForeColor = Color.Black
                w_btn.TextAlign = ContentAlignment.MiddleCenter
                w_btn.Font = W_情報.Font
                w_btn.Text = ">"
                w_btn.TabStop = False
                w_btn.Name = "BTN_右"
                W_情報.Controls.Add(w_btn)
                AddHandler w_btn.Click, AddressOf BTN_左右_Click
                Try
                    w_btn.Visible = SET_左右ボタン_表示
                Catch ex As Exception

                End Try
            End If
        End If

        '曜日データ表示実行
        Dim w_開始座標 As New Point(0, 0)
        Dim w_lab座標 As Point
        w_開始座標.Y += W_情報.Size.Height
        w_lab座標.X = 0
        ' Assigning the "/" result to an Integer rounds it. For a 135 px panel with 20 px title
        ' and tail, (135 − 40) / 7 ≈ 13.57 gives 14; the width is (142 − 2) / 7 = 20.
        Dim w_曜日Height As Integer = (依頼_パネル.Height - SET_タイトル属性_高さ - SET_テイル属性_高さ) / 7
        Dim w_曜日width As Integer = (依頼_パネル.Width - 2) / 7

        Dim w_lab As Label
        ' Weekday header row directly below the title; column 0 is Sunday, which matches
        ' Date.DayOfWeek numbering used when filling cells.
        For ix As Integer = 0 To 6 Step 1
            w_lab = New Label
            w_lab.Size = New Size(w_曜日width, w_曜日Height)
            w_lab.Location = New Point(w_lab座標.X, w_開始座標.Y)
            w_lab座標.X += w_lab.Size.Width
            w_lab.TextAlign = LAB_曜日情報.TextAlign
            w_lab.BorderStyle = SET_曜日表示_スタイル
            w_lab.FlatStyle = LAB_曜日情報.FlatStyle
            w_lab.ForeColor = LAB_曜日情報.ForeColor
            w_lab.BackColor = SET_曜日表示_背景色
            w_lab.Font = SET_曜日表示_フォント
            w_lab.Name = "LAB_曜日_" & Format(ix, "00")
            w_lab.Text = ""
            Select Case ix
                Case 0
                    w_lab.Text = "日"
                    w_lab.ForeColor = SET_曜日色_日曜
                Case 1
                    w_lab.Text = "月"
                    w_lab.ForeColor = SET_曜日色_月曜
                Case 2
                    w_lab.Text = "火"
                    w_lab.ForeColor = SET_曜日色_火曜
                Case 3
                    w_lab.Text = "水"
                    w_lab.ForeColor = SET_曜日色_水曜
                Case 4
                    w_lab.Text = "木"
                    w_lab.ForeColor = SET_曜日色_木曜
                Case 5
                    w_lab.Text = "金"
                    w_lab.ForeColor = SET_曜日色_金曜
                Case 6
                    w_lab.Text = "土"
                    w_lab.ForeColor = SET_曜日色_土曜
            End Select
            依頼_パネル.Controls.Add(w_lab)
            Next ix

        ' Running cell index 0–41 across the six rows, so cell n is in column n Mod 7; the fill
        ' code relies on this.
        Dim w_列 As Integer = 0
        Dim w_日付ラベル As Label
        For w_縦 As Integer = 0 To 5
            w_lab座標.X = 0
            w_開始座標.Y += w_曜日Height
            For w_横 As Integer = 0 To 6
                w_日付ラベル = New Label
                w_日付ラベル.Size = New Size(w_曜日width, w_曜日Height)
                w_日付ラベル.Location = New Point(w_lab座標.X, w_開始座標.Y)
                w_lab座標.X += w_日付ラベル.Size.Width

                w_日付ラベル.TextAlign = LAB_日付情報.TextAlign
                w_日付ラベル.BorderStyle = SET_日付表示_スタイル
                w_日付ラベル.FlatStyle = LAB_日付情報.FlatStyle

                w_日付ラベル.BackColor = SET_日付表示_背景色
                w_日付ラベル.Font = SET_日付表示_フォント

                w_日付ラベル.Text = ""

                w_日付ラベル.Name = "LAB_日付_" & Format(w_列, "00")
                w_列 += 1
                依頼_パネル.Controls.Add(w_日付ラベル)

                AddHandler w_日付ラベル.MouseEnter, AddressOf LAB_日付_MouseEnter
                AddHandler w_日付ラベル.MouseLeave, AddressOf LAB_日付_MouseLeave
                AddHandler w_日付ラベル.Click, AddressOf LAB_日付_Click
                AddHandler w_日付ラベル.DoubleClick, AddressOf LAB_日付_DoubleClick

            Next w_横
        Next w_縦

        ' After the header and six day rows, Y equals title height + 7 × row height, the top of
        ' the tail.
        w_開始座標.Y += w_曜日Height

        ' The tail takes whatever height is left. In the example, 135 − 20 − 7 × 14 = 17, which
        ' differs from SET_テイル属性_高さ because of the rounding above.
        w_曜日Height = 依頼_パネル.Height - SET_タイトル属性_高さ - w_曜日Height * 7
        Dim w_tai As Label
        w_tai = New Label
        w_tai.Size = New Size(依頼_パネル.Size.Width, w_曜日Height)
        w_tai.TextAlign = LAB_説明など.TextAlign
        w_tai.Text = LAB_説明など.Text
        w_tai.Location = New Point(0, w_開始座標.Y)
        w_tai.BackColor = SET_テイル属性_背景色
        w_tai.ForeColor = SET_テイル属性_前景色
        w_tai.Font = SET_テイル属性_フォント
        w_tai.BorderStyle = SET_テイル属性_スタイル
        w_tai.Name = "LAB_テイル情報"
        依頼_パネル.Controls.Add(w_tai)

    End Sub

#End Region
#Region "　カレンダーデータの表示"
    ''' <summary>
    ''' Fills each panel in row-major order with consecutive months from the given month, then
    ''' reapplies holidays. Assumes the panels from the last build match the current column and row
    ''' counts.
    ''' </summary>
    Private Sub SUB_カレンダーの表示(ByVal 依頼_表示年月 As Date)
        Dim w_表示年月 As Date
        Dim w_コントロール名 As String
        ' Kept current here so the selected-date setter sees the count of the layout being shown.
        W_表示月数 = SET_表示月数_横 * SET_表示月数_縦
        w_表示年月 = DateSerial(Year(依頼_表示年月), Month(依頼_表示年月), 1)

        w_コントロール名 = ""
        For ic As Integer = 1 To SET_表示月数_縦
            For id As Integer = 1 To SET_表示月数_横
                w_コントロール名 = "PANEL_" & Format(ic, "00") & Format(id, "00")
                ' Shows a message and skips a panel that cannot be found, but the month still
                ' advances so later panels keep their correct months.
                If Controls(w_コントロール名) Is Nothing Then
                    MsgBox("ER")
                Else
                    SUB_カレンダーの表示_パネル(Controls(w_コントロール名), w_表示年月)
                End If
                w_表示年月 = DateAdd(DateInterval.Month, 1, w_表示年月)
            Next id
        Next ic

        ' Must follow the fill, because the fill resets every day cell's background, font and Tag
        ' that the holiday pass sets.
        FUNC_祝祭日設定メソッド()

    End Sub

    ''' <summary>
    ''' Clears one panel and writes one month into it. It places each day number, today's red frame,
    ''' weekday colours and the selected-day highlight.
    ''' </summary>
    Private Sub SUB_カレンダーの表示_パネル(ByVal 依頼_パネル As Panel, ByVal 依頼_設定年月 As Date)
        Dim w_ct As Integer
        Dim w_lab As Label
        Dim w_削除リスト As New ArrayList
        '今まで設定していたコントロールを削除する----------------------------
        For ix As Integer = 0 To 依頼_パネル.Controls.Count - 1
            If TypeOf (依頼_パネル.Controls(ix)) Is Label Then
                w_lab = 依頼_パネル.Controls(ix)
                ' The 8-character prefix matches all four today-marker labels (上, 下, 左, 右).
                If Mid(w_lab.Name, 1, 8) = "LAB_本日の印" Then
                    w_削除リスト.Add(w_lab)
                End If
            End If
        Next
        For ix As Integer = 0 To w_削除リスト.Count - 1
            Dim w_ctrl As Control
            w_ctrl = w_削除リスト.Item(ix)
            w_ctrl.Dispose()
        Next
        w_削除リスト = Nothing
        'デフォルト表示

        For ix As Integer = 0 To 依頼_パネル.Controls.Count - 1
            If TypeOf (依頼_パネル.Controls(ix)) Is Label Then
                w_lab = 依頼_パネル.Controls(ix)
                If w_lab.Name = "LAB_タイトル情報" Then
                    ' The panel's Tag keeps the 1st of its month; the click handlers rebuild a
                    ' full date from it and the cell's day number.
                    w_lab.Text = Format(依頼_設定年月, "yyyy年MM月")
                    依頼_パネル.Tag = 依頼_設定年月
                End If
                If w_lab.Name = "LAB_テイル情報" Then
                    w_lab.Text = ""
                End If
                ' Reset of every day cell; ForeColor is not reset here, but each filled day gets
                ' it set again below.
                If Mid(w_lab.Name, 1, 7) = "LAB_日付_" Then
                    w_lab.Text = ""
                    w_lab.Tag = Nothing
                    w_lab.BackColor = SET_日付表示_背景色
                    w_lab.Font = SET_日付表示_フォント
                End If
            End If
        Next ix

        'カレンダー表示
        Dim w_日付 As Date
        Dim w_見出し As String
        Dim w_位置 As Integer
        Dim w_下線 As Integer = 2
        Dim w_色 As Color
        w_日付 = 依頼_設定年月
        w_ct = 0
        ' Walks the days of the month. w_ct is the cell index, and the retry jump advances it
        ' until its column (w_ct Mod 7) equals the day's weekday. For a month starting on
        ' Wednesday, day 1 goes to cell 03, day 2 to cell 04, and so on.
        Do Until w_日付.Year <> 依頼_設定年月.Year Or w_日付.Month <> 依頼_設定年月.Month
way_retry:
            w_位置 = w_ct Mod 7
            If w_位置 = w_日付.DayOfWeek Then
                w_見出し = "LAB_日付_" & Format(w_ct, "00")
                依頼_パネル.Controls(w_見出し).Text = w_日付.Day

                ' Today is framed by four 2 px red strips laid over the cell's top, bottom, left
                ' and right edges.
                If w_日付.Date = Today Then
                    w_下線 = 2
                    w_色 = Color.Red
                    Dim w_label As Label = New Label
                    w_label.Name = "LAB_本日の印_上"
                    w_label.Location = 依頼_パネル.Controls(w_見出し).Location
                    w_label.Size = New Size(依頼_パネル.Controls(w_見出し).Width, w_下線)
                    w_label.BackColor = w_色
                    依頼_パネル.Controls.Add(w_label)
                    ' BringToFront keeps each strip drawn above the day label it overlaps.
                    w_label.BringToFront()

                    w_label = New Label
                    w_label.Name = "LAB_本日の印_下"
                    w_label.Location = New Point(依頼_パネル.Controls(w_見出し).Location.X, 依頼_パネル.Controls(w_見出し).Location.Y + 依頼_パネル.Controls(w_見出し).Height - w_下線)
                    w_label.Size = New Size(依頼_パネル.Controls(w_見出し).Width, w_下線)
                    w_label.BackColor = w_色
                    依頼_パネル.Controls.Add(w_label)
                    w_label.BringToFront()

                    w_label = New Label
                    w_label.Name = "LAB_本日の印_左"
                    w_label.Location = New Point(依頼_パネル.Controls(w_見出し).Location)
                    w_label.Size = New Size(w_下線, 依頼_パネル.Controls(w_見出し).Height)
                    w_label.BackColor = w_色
                    依頼_パネル.Controls.Add(w_label)
                    w_label.BringToFront()

                    w_label = New Label
                    w_label.Name = "LAB_本日の印_右"
                    w_label.Location = New Point(依頼_パネル.Controls(w_見出し).Location.X + 依頼_パネル.Controls(w_見出し).Width - w_下線, 依頼_パネル.Controls(w_見出し).Location.Y)
                    w_label.Size = New Size(w_下線, 依頼_パネル.Controls(w_見出し).Height)
                    w_label.BackColor = w_色
                    依頼_パネル.Controls.Add(w_label)
                    w_label.BringToFront()
                End If

                '文字色を設定
                Select Case w_位置
                    Case 0
                        依頼_パネル.Controls(w_見出し).ForeColor = SET_曜日色_日曜
                    Case 1
                        依頼_パネル.Controls(w_見出し).ForeColor = SET_曜日色_月曜
                    Case 2
                        依頼_パネル.Controls(w_見出し).ForeColor = SET_曜日色_火曜
                    Case 3
                        依頼_パネル.Controls(w_見出し).ForeColor = SET_曜日色_水曜
                    Case 4
                        依頼_パネル.Controls(w_見出し).ForeColor = SET_曜日色_木曜
                    Case 5
                        依頼_パネル.Controls(w_見出し).ForeColor = SET_曜日色_金曜
                    Case 6
                        依頼_パネル.Controls(w_見出し).ForeColor = SET_曜日色_土曜
                End Select

                '選択日の場合……背景色と文字色を反転させる
                If w_日付.Date = SET_選択日_日付.Date Then
                    依頼_パネル.Controls(w_見出し).BackColor = SET_選択日_背景色
                    依頼_パネル.Controls(w_見出し).ForeColor = SET_選択日_前景色
                    依頼_パネル.Controls(w_見出し).Font = SET_選択日_フォント
                End If
            Else
                ' The cell does not match this weekday, so it stays blank (a leading pad cell) and
                ' the same day is retried in the next cell.
                w_ct += 1
                GoTo way_retry
            End If
            w_日付 = DateAdd(DateInterval.Day, 1, w_日付)
        Loop

    End Sub
#End Region
#Region "　コントロールイベント処理"
    ''' <summary>
    ''' Hovering a filled day shows its Tag (a holiday comment, or nothing) in the panel's tail
    ''' label; blank pad cells are ignored, and failures are silently swallowed.
    ''' </summary>
    Private Sub LAB_日付_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim w_lab As Label = Nothing
        If TypeOf sender Is Label Then
            w_lab = CType(sender, Label)
            If w_lab.Text.Length = 0 Then Exit Sub
            Try
                Dim W_パネル As Panel = w_lab.Parent
                W_パネル.Controls("LAB_テイル情報").Text = w_lab.Tag
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Clears the tail text when leaving a filled day; blank cells are skipped, matching
    ''' MouseEnter.
    ''' </summary>
    Private Sub LAB_日付_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim w_lab As Label = Nothing
        If TypeOf sender Is Label Then
            w_lab = CType(sender, Label)
            If w_lab.Text.Length = 0 Then Exit Sub
            Try
                Dim W_パネル As Panel = w_lab.Parent
                W_パネル.Controls("LAB_テイル情報").Text = ""
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Turns a click on a day cell into a date and, if it differs from the selection, selects it,
    ''' redisplays and raises EVENT_DATE_CHANGE.
    ''' </summary>
    Private Sub LAB_日付_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim w_lab As Label = Nothing
        If TypeOf (sender) Is Label Then
            w_lab = CType(sender, Label)
        Else
            Exit Sub
        End If
        ' Pad cells have empty text and fail IsNumeric, so clicks on them do nothing.
        If IsNumeric(w_lab.Text) Then
        Else
            Exit Sub
        End If
        Try
            Dim W_パネル As Panel = w_lab.Parent
            Dim w_日付 As Date = W_パネル.Tag
            ' Year and month come from the panel's Tag set during display; the day comes from the
            ' label text.
            w_日付 = DateSerial(w_日付.Year, w_日付.Month, w_lab.Text)
            RaiseEvent EVENT_DATE_SELECT(w_日付)
            ' Re-clicking the current selection stops here, after EVENT_DATE_SELECT but before any
            ' redisplay or change event.
            If SET_選択日_日付.Date = w_日付.Date Then
                Exit Sub
            End If
            SET_選択日_日付 = w_日付
            SUB_カレンダーの表示(SET_表示開始年月)
            RaiseEvent EVENT_DATE_CHANGE(w_日付)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the single click, but raises EVENT_DATE_DOUBLECLICK first.
    ''' </summary>
    Private Sub LAB_日付_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim w_lab As Label = Nothing
        If TypeOf (sender) Is Label Then
            w_lab = CType(sender, Label)
        Else
            Exit Sub
        End If
        If IsNumeric(w_lab.Text) Then
        Else
            Exit Sub
        End If
        Try
            Dim W_パネル As Panel = w_lab.Parent
            Dim w_日付 As Date = W_パネル.Tag
            w_日付 = DateSerial(w_日付.Year, w_日付.Month, w_lab.Text)
            RaiseEvent EVENT_DATE_DOUBLECLICK(w_日付)
            If SET_選択日_日付.Date = w_日付.Date Then
                Exit Sub
            End If
            SET_選択日_日付 = w_日付
            SUB_カレンダーの表示(SET_表示開始年月)
            RaiseEvent EVENT_DATE_CHANGE(w_日付)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Arrow buttons move the view one month and pull the selected day into the new first month.
    ''' </summary>
    Private Sub BTN_左右_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim w_btn As Button = CType(sender, Button)
        If w_btn.Name = "BTN_左" Then
            ' Clearing the form's active control takes focus away from the button.
            w_btn.FindForm.ActiveControl = Nothing
            SET_表示開始年月 = DateAdd(DateInterval.Month, -1, SET_表示開始年月)
            ' DateDiff counts month boundaries from the selection to the new start. Selection in
            ' month M+2 and new start M−1 gives −3, so the selection moves to month M−1 with the
            ' same day; DateAdd clamps the day when that month is shorter (the 31st becomes the
            ' 30th).
            Dim W_移動月数 As Integer = DateDiff(DateInterval.Month, SET_選択日_日付, SET_表示開始年月)
            SET_選択日_日付 = DateAdd(DateInterval.Month, W_移動月数, SET_選択日_日付)
            SUB_カレンダーの表示(SET_表示開始年月)
            RaiseEvent EVENT_DATE_CHANGE(SET_選択日_日付)
        End If
        If w_btn.Name = "BTN_右" Then
            w_btn.FindForm.ActiveControl = Nothing
            SET_表示開始年月 = DateAdd(DateInterval.Month, 1, SET_表示開始年月)
            Dim W_移動月数 As Integer = DateDiff(DateInterval.Month, SET_選択日_日付, SET_表示開始年月)
            SET_選択日_日付 = DateAdd(DateInterval.Month, W_移動月数, SET_選択日_日付)
            SUB_カレンダーの表示(SET_表示開始年月)
            RaiseEvent EVENT_DATE_CHANGE(SET_選択日_日付)
        End If

    End Sub
#End Region
#Region "　祝日設定"
    ''' <summary>
    ''' プロパティの設定値を見ながら祝祭日を設定する
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub FUNC_祝祭日設定メソッド()
        ' Tooltips from the previous holiday pass are all dropped before new ones are set.
        ToolTip_ツールチップ.RemoveAll()

        Dim w_表示年月 As Date
        Dim w_コントロール名 As String
        W_表示月数 = SET_表示月数_横 * SET_表示月数_縦
        ' Walks the panels in the same row-major month order as SUB_カレンダーの表示, so each panel is
        ' matched with the month it shows.
        w_表示年月 = DateSerial(PRP_表示開始年月.Year, PRP_表示開始年月.Month, 1)

        w_コントロール名 = ""
        For ic As Integer = 1 To SET_表示月数_縦
            For id As Integer = 1 To SET_表示月数_横
                w_コントロール名 = "PANEL_" & Format(ic, "00") & Format(id, "00")
                If Controls(w_コントロール名) Is Nothing Then
                    MsgBox("ER")
                Else
                    SUB_祝日の表示_パネル(Controls(w_コントロール名), w_表示年月)
                End If
                w_表示年月 = DateAdd(DateInterval.Month, 1, w_表示年月)
            Next id
        Next ic
    End Sub

    ''' <summary>
    ''' 祝日日の編集を行う ※基本データは表示メソッドを実行
    ''' </summary>
    ''' <param name="依頼_パネル"></param>
    ''' <param name="依頼_設定年月"></param>
    ''' <remarks></remarks>
    Private Sub SUB_祝日の表示_パネル(ByVal 依頼_パネル As Panel, ByVal 依頼_設定年月 As Date)

        'デフォルト表示----------------------------------
        For ix As Integer = 0 To 依頼_パネル.Controls.Count - 1
            ' Clears each day cell's comment, and puts back the normal background on cells that
            ' still carry the holiday colour.
            If Mid(依頼_パネル.Controls(ix).Name, 1, 7) = "LAB_日付_" Then
                依頼_パネル.Controls(ix).Tag = Nothing
                If 依頼_パネル.Controls(ix).BackColor = SET_祝日_背景色 Then
                    依頼_パネル.Controls(ix).BackColor = PRP_日付表示_背景色
                End If
            End If
        Next

        '祝日設定---------------------------------------
        Dim w_日付 As Date
        Dim w_ct As Integer
        Dim w_曜日 As Integer
        Dim w_見出し As String
        Dim ワーク日付 As Date

        w_日付 = 依頼_設定年月
        w_ct = 0
        ' Uses the same cell-placement walk as SUB_カレンダーの表示_パネル, so each date maps to the same
        ' LAB_日付_nn cell.
        Do Until w_日付.Year <> 依頼_設定年月.Year Or w_日付.Month <> 依頼_設定年月.Month
way_retry:
            w_曜日 = w_ct Mod 7
            If w_曜日 = w_日付.DayOfWeek Then
                w_見出し = "LAB_日付_" & Format(w_ct, "00")
                If Me.SET_祝日_日付 Is Nothing Then
                Else
                    ' Linear search of the holiday list for each day; Exit For means the first
                    ' matching entry wins when a date is listed twice.
                    For ix As Integer = 0 To Me.SET_祝日_日付.Count - 1
                        ワーク日付 = SET_祝日_日付.Item(ix)
                        If ワーク日付.Date = w_日付.Date Then
                            ' A holiday that is also the selected day keeps the selection
                            ' background but still gets the holiday font and comment.
                            If w_日付.Date = Me.PRP_選択日_日付.Date Then
                                '選択日にかち合う場合は背景色の変更をしない
                            Else
                                依頼_パネル.Controls(w_見出し).BackColor = SET_祝日_背景色
                            End If
                            依頼_パネル.Controls(w_見出し).Font = SET_祝日_フォント
                            ' The comment is read at the same index as the matching date; with no
                            ' comment list, only colour and font change.
                            If Me.SET_祝日_日付コメント Is Nothing Then
                            Else
                                依頼_パネル.Controls(w_見出し).Tag = Me.SET_祝日_日付コメント.Item(ix)
                                ToolTip_ツールチップ.SetToolTip(依頼_パネル.Controls(w_見出し), Me.SET_祝日_日付コメント.Item(ix))
                            End If
                            Exit For
                        End If
                    Next

                End If
            Else
                w_ct += 1
                GoTo way_retry
            End If
            w_日付 = DateAdd(DateInterval.Day, 1, w_日付)
        Loop

    End Sub

#End Region

End Class
End Namespace
