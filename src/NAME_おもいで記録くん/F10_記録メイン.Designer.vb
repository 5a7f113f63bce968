Namespace NAME_おもいで記録くん
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F10_記録メイン
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F10_記録メイン))
        Me.GBOX_年度 = New System.Windows.Forms.GroupBox()
        Me.LAB_表示年 = New System.Windows.Forms.Label()
        Me.BTN_次年 = New System.Windows.Forms.Button()
        Me.BTN_前年 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UctL_カレンダー1 = New NAME_おもいで記録くん.UCTL_カレンダー()
        Me.GBOX_登録データ = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DG_登録データ一覧 = New System.Windows.Forms.DataGridView()
        Me.表示用記録日DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.タイトルDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DT記録BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSet = New NAME_おもいで記録くん.DataSet()
        Me.BTN_閉じる = New System.Windows.Forms.Button()
        Me.LABEL_登録あり = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BTN_ヘルプ = New System.Windows.Forms.Button()
        Me.GBOX_年度.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GBOX_登録データ.SuspendLayout()
        CType(Me.DG_登録データ一覧, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT記録BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GBOX_年度
        '
        Me.GBOX_年度.Controls.Add(Me.LAB_表示年)
        Me.GBOX_年度.Controls.Add(Me.BTN_次年)
        Me.GBOX_年度.Controls.Add(Me.BTN_前年)
        Me.GBOX_年度.Location = New System.Drawing.Point(9, 2)
        Me.GBOX_年度.Name = "GBOX_年度"
        Me.GBOX_年度.Size = New System.Drawing.Size(265, 55)
        Me.GBOX_年度.TabIndex = 2
        Me.GBOX_年度.TabStop = False
        '
        'LAB_表示年
        '
        Me.LAB_表示年.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LAB_表示年.BackColor = System.Drawing.Color.White
        Me.LAB_表示年.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LAB_表示年.Font = New System.Drawing.Font("MS UI Gothic", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.LAB_表示年.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.LAB_表示年.Location = New System.Drawing.Point(70, 13)
        Me.LAB_表示年.Name = "LAB_表示年"
        Me.LAB_表示年.Size = New System.Drawing.Size(113, 34)
        Me.LAB_表示年.TabIndex = 470
        Me.LAB_表示年.Text = "2021"
        Me.LAB_表示年.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BTN_次年
        '
        Me.BTN_次年.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BTN_次年.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.BTN_次年.Location = New System.Drawing.Point(188, 13)
        Me.BTN_次年.Name = "BTN_次年"
        Me.BTN_次年.Size = New System.Drawing.Size(61, 34)
        Me.BTN_次年.TabIndex = 466
        Me.BTN_次年.TabStop = False
        Me.BTN_次年.Text = "次年=>"
        Me.BTN_次年.UseVisualStyleBackColor = True
        '
        'BTN_前年
        '
        Me.BTN_前年.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BTN_前年.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.BTN_前年.Location = New System.Drawing.Point(6, 13)
        Me.BTN_前年.Name = "BTN_前年"
        Me.BTN_前年.Size = New System.Drawing.Size(61, 34)
        Me.BTN_前年.TabIndex = 465
        Me.BTN_前年.TabStop = False
        Me.BTN_前年.Text = "<=前年"
        Me.BTN_前年.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.Controls.Add(Me.UctL_カレンダー1)
        Me.Panel1.Location = New System.Drawing.Point(304, 42)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(693, 565)
        Me.Panel1.TabIndex = 3
        '
        'UctL_カレンダー1
        '
        Me.UctL_カレンダー1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.UctL_カレンダー1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UctL_カレンダー1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.UctL_カレンダー1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.UctL_カレンダー1.Location = New System.Drawing.Point(5, 12)
        Me.UctL_カレンダー1.Margin = New System.Windows.Forms.Padding(1)
        Me.UctL_カレンダー1.Name = "UctL_カレンダー1"
        Me.UctL_カレンダー1.PRP_カレンダーサイズ = New System.Drawing.Size(170, 180)
        Me.UctL_カレンダー1.PRP_カレンダースタイル = System.Windows.Forms.BorderStyle.None
        Me.UctL_カレンダー1.PRP_タイトル属性_スタイル = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UctL_カレンダー1.PRP_タイトル属性_フォント = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.UctL_カレンダー1.PRP_タイトル属性_前景色 = System.Drawing.Color.Yellow
        Me.UctL_カレンダー1.PRP_タイトル属性_背景色 = System.Drawing.Color.Black
        Me.UctL_カレンダー1.PRP_タイトル属性_高さ = 20
        Me.UctL_カレンダー1.PRP_テイル属性_スタイル = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UctL_カレンダー1.PRP_テイル属性_フォント = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.UctL_カレンダー1.PRP_テイル属性_前景色 = System.Drawing.Color.Black
        Me.UctL_カレンダー1.PRP_テイル属性_背景色 = System.Drawing.Color.Linen
        Me.UctL_カレンダー1.PRP_テイル属性_高さ = 24
        Me.UctL_カレンダー1.PRP_左右ボタン_表示 = False
        Me.UctL_カレンダー1.PRP_日付表示_スタイル = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UctL_カレンダー1.PRP_日付表示_フォント = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.UctL_カレンダー1.PRP_日付表示_背景色 = System.Drawing.Color.LemonChiffon
        Me.UctL_カレンダー1.PRP_曜日色_土曜 = System.Drawing.Color.DarkBlue
        Me.UctL_カレンダー1.PRP_曜日色_日曜 = System.Drawing.Color.DarkRed
        Me.UctL_カレンダー1.PRP_曜日色_月曜 = System.Drawing.Color.Black
        Me.UctL_カレンダー1.PRP_曜日色_木曜 = System.Drawing.Color.Black
        Me.UctL_カレンダー1.PRP_曜日色_水曜 = System.Drawing.Color.Black
        Me.UctL_カレンダー1.PRP_曜日色_火曜 = System.Drawing.Color.Black
        Me.UctL_カレンダー1.PRP_曜日色_金曜 = System.Drawing.Color.Black
        Me.UctL_カレンダー1.PRP_曜日表示_スタイル = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UctL_カレンダー1.PRP_曜日表示_フォント = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.UctL_カレンダー1.PRP_曜日表示_背景色 = System.Drawing.Color.Khaki
        Me.UctL_カレンダー1.PRP_祝日_フォント = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.UctL_カレンダー1.PRP_祝日_日付 = Nothing
        Me.UctL_カレンダー1.PRP_祝日_日付コメント = Nothing
        Me.UctL_カレンダー1.PRP_祝日_背景色 = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.UctL_カレンダー1.PRP_表示月数_横 = 4
        Me.UctL_カレンダー1.PRP_表示月数_縦 = 3
        Me.UctL_カレンダー1.PRP_表示開始年月 = New Date(2017, 1, 1, 0, 0, 0, 0)
        Me.UctL_カレンダー1.PRP_選択日_フォント = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.UctL_カレンダー1.PRP_選択日_前景色 = System.Drawing.Color.Yellow
        Me.UctL_カレンダー1.PRP_選択日_日付 = New Date(2017, 4, 4, 0, 0, 0, 0)
        Me.UctL_カレンダー1.PRP_選択日_背景色 = System.Drawing.Color.Navy
        Me.UctL_カレンダー1.Size = New System.Drawing.Size(680, 540)
        Me.UctL_カレンダー1.TabIndex = 0
        Me.UctL_カレンダー1.TabStop = False
        '
        'GBOX_登録データ
        '
        Me.GBOX_登録データ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GBOX_登録データ.Controls.Add(Me.Label11)
        Me.GBOX_登録データ.Controls.Add(Me.DG_登録データ一覧)
        Me.GBOX_登録データ.Location = New System.Drawing.Point(7, 62)
        Me.GBOX_登録データ.Name = "GBOX_登録データ"
        Me.GBOX_登録データ.Size = New System.Drawing.Size(288, 580)
        Me.GBOX_登録データ.TabIndex = 4
        Me.GBOX_登録データ.TabStop = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.Label11.Location = New System.Drawing.Point(6, 557)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(251, 20)
        Me.Label11.TabIndex = 429
        Me.Label11.Text = "※ダブルクリックで内容表示"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DG_登録データ一覧
        '
        Me.DG_登録データ一覧.AllowUserToAddRows = False
        Me.DG_登録データ一覧.AllowUserToDeleteRows = False
        Me.DG_登録データ一覧.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Info
        Me.DG_登録データ一覧.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DG_登録データ一覧.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.DG_登録データ一覧.AutoGenerateColumns = False
        Me.DG_登録データ一覧.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG_登録データ一覧.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DG_登録データ一覧.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG_登録データ一覧.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.表示用記録日DataGridViewTextBoxColumn, Me.タイトルDataGridViewTextBoxColumn})
        Me.DG_登録データ一覧.DataSource = Me.DT記録BindingSource
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DG_登録データ一覧.DefaultCellStyle = DataGridViewCellStyle3
        Me.DG_登録データ一覧.Location = New System.Drawing.Point(6, 14)
        Me.DG_登録データ一覧.MultiSelect = False
        Me.DG_登録データ一覧.Name = "DG_登録データ一覧"
        Me.DG_登録データ一覧.ReadOnly = True
        Me.DG_登録データ一覧.RowHeadersVisible = False
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.DG_登録データ一覧.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DG_登録データ一覧.RowTemplate.Height = 21
        Me.DG_登録データ一覧.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DG_登録データ一覧.Size = New System.Drawing.Size(275, 535)
        Me.DG_登録データ一覧.TabIndex = 0
        Me.DG_登録データ一覧.TabStop = False
        '
        '表示用記録日DataGridViewTextBoxColumn
        '
        Me.表示用記録日DataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.表示用記録日DataGridViewTextBoxColumn.DataPropertyName = "表示用記録日"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.表示用記録日DataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.表示用記録日DataGridViewTextBoxColumn.HeaderText = "表示用記録日"
        Me.表示用記録日DataGridViewTextBoxColumn.Name = "表示用記録日DataGridViewTextBoxColumn"
        Me.表示用記録日DataGridViewTextBoxColumn.ReadOnly = True
        Me.表示用記録日DataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.表示用記録日DataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.表示用記録日DataGridViewTextBoxColumn.Width = 83
        '
        'タイトルDataGridViewTextBoxColumn
        '
        Me.タイトルDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.タイトルDataGridViewTextBoxColumn.DataPropertyName = "タイトル"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.タイトルDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.タイトルDataGridViewTextBoxColumn.HeaderText = "タイトル"
        Me.タイトルDataGridViewTextBoxColumn.Name = "タイトルDataGridViewTextBoxColumn"
        Me.タイトルDataGridViewTextBoxColumn.ReadOnly = True
        Me.タイトルDataGridViewTextBoxColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.タイトルDataGridViewTextBoxColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DT記録BindingSource
        '
        Me.DT記録BindingSource.DataMember = "DT_記録"
        Me.DT記録BindingSource.DataSource = Me.DataSet
        '
        'DataSet
        '
        Me.DataSet.DataSetName = "DataSet"
        Me.DataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BTN_閉じる
        '
        Me.BTN_閉じる.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.BTN_閉じる.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BTN_閉じる.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.BTN_閉じる.Location = New System.Drawing.Point(914, 619)
        Me.BTN_閉じる.Name = "BTN_閉じる"
        Me.BTN_閉じる.Size = New System.Drawing.Size(75, 26)
        Me.BTN_閉じる.TabIndex = 465
        Me.BTN_閉じる.TabStop = False
        Me.BTN_閉じる.Text = "閉じる"
        Me.BTN_閉じる.UseVisualStyleBackColor = True
        '
        'LABEL_登録あり
        '
        Me.LABEL_登録あり.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.LABEL_登録あり.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.LABEL_登録あり.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LABEL_登録あり.Location = New System.Drawing.Point(307, 16)
        Me.LABEL_登録あり.Name = "LABEL_登録あり"
        Me.LABEL_登録あり.Size = New System.Drawing.Size(26, 21)
        Me.LABEL_登録あり.TabIndex = 466
        Me.LABEL_登録あり.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(64,Byte),Integer))
        Me.Label1.Location = New System.Drawing.Point(305, 613)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(360, 20)
        Me.Label1.TabIndex = 467
        Me.Label1.Text = "※日付のダブルクリックで新規登録・表示を行います。"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(337, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 21)
        Me.Label2.TabIndex = 468
        Me.Label2.Text = "：記録あり"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BTN_ヘルプ
        '
        Me.BTN_ヘルプ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.BTN_ヘルプ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BTN_ヘルプ.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.BTN_ヘルプ.Location = New System.Drawing.Point(904, 3)
        Me.BTN_ヘルプ.Name = "BTN_ヘルプ"
        Me.BTN_ヘルプ.Size = New System.Drawing.Size(93, 34)
        Me.BTN_ヘルプ.TabIndex = 469
        Me.BTN_ヘルプ.TabStop = False
        Me.BTN_ヘルプ.Text = "ヘルプ"
        Me.BTN_ヘルプ.UseVisualStyleBackColor = True
        '
        'F10_記録メイン
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 651)
        Me.Controls.Add(Me.BTN_ヘルプ)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LABEL_登録あり)
        Me.Controls.Add(Me.BTN_閉じる)
        Me.Controls.Add(Me.GBOX_登録データ)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GBOX_年度)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(9999, 690)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1020, 690)
        Me.Name = "F10_記録メイン"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "おもいで記録くん"
        Me.GBOX_年度.ResumeLayout(false)
        Me.Panel1.ResumeLayout(false)
        Me.GBOX_登録データ.ResumeLayout(false)
        CType(Me.DG_登録データ一覧, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.DT記録BindingSource, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.DataSet, System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents UctL_カレンダー1 As UCTL_カレンダー
    Friend WithEvents GBOX_年度 As System.Windows.Forms.GroupBox
    Friend WithEvents BTN_次年 As System.Windows.Forms.Button
    Friend WithEvents BTN_前年 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GBOX_登録データ As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DG_登録データ一覧 As System.Windows.Forms.DataGridView
    Friend WithEvents DT記録BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DataSet As NAME_おもいで記録くん.DataSet
    Friend WithEvents BTN_閉じる As System.Windows.Forms.Button
    Friend WithEvents 表示用記録日DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents タイトルDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LABEL_登録あり As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BTN_ヘルプ As System.Windows.Forms.Button
    Friend WithEvents LAB_表示年 As System.Windows.Forms.Label
End Class
End Namespace
