Namespace NAME_おもいで記録くん
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCTL_カレンダー
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.LAB_タイトル = New System.Windows.Forms.Label()
        Me.LAB_説明など = New System.Windows.Forms.Label()
        Me.LAB_曜日情報 = New System.Windows.Forms.Label()
        Me.LAB_日付情報 = New System.Windows.Forms.Label()
        Me.ToolTip_ツールチップ = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'LAB_タイトル
        '
        Me.LAB_タイトル.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LAB_タイトル.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAB_タイトル.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LAB_タイトル.Location = New System.Drawing.Point(40, 9)
        Me.LAB_タイトル.Name = "LAB_タイトル"
        Me.LAB_タイトル.Size = New System.Drawing.Size(139, 20)
        Me.LAB_タイトル.TabIndex = 1
        Me.LAB_タイトル.Text = "タイトルの背景色・前景色・フォント設定"
        Me.LAB_タイトル.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LAB_タイトル.Visible = False
        '
        'LAB_説明など
        '
        Me.LAB_説明など.AutoEllipsis = True
        Me.LAB_説明など.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LAB_説明など.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAB_説明など.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LAB_説明など.Location = New System.Drawing.Point(40, 103)
        Me.LAB_説明など.Name = "LAB_説明など"
        Me.LAB_説明など.Size = New System.Drawing.Size(139, 20)
        Me.LAB_説明など.TabIndex = 3
        Me.LAB_説明など.Text = "説明など"
        Me.LAB_説明など.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LAB_説明など.Visible = False
        '
        'LAB_曜日情報
        '
        Me.LAB_曜日情報.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LAB_曜日情報.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAB_曜日情報.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LAB_曜日情報.Location = New System.Drawing.Point(40, 39)
        Me.LAB_曜日情報.Name = "LAB_曜日情報"
        Me.LAB_曜日情報.Size = New System.Drawing.Size(139, 20)
        Me.LAB_曜日情報.TabIndex = 4
        Me.LAB_曜日情報.Text = "曜日情報"
        Me.LAB_曜日情報.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LAB_曜日情報.Visible = False
        '
        'LAB_日付情報
        '
        Me.LAB_日付情報.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LAB_日付情報.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAB_日付情報.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LAB_日付情報.Location = New System.Drawing.Point(40, 68)
        Me.LAB_日付情報.Name = "LAB_日付情報"
        Me.LAB_日付情報.Size = New System.Drawing.Size(139, 20)
        Me.LAB_日付情報.TabIndex = 5
        Me.LAB_日付情報.Text = "日付情報"
        Me.LAB_日付情報.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LAB_日付情報.Visible = False
        '
        'ToolTip_ツールチップ
        '
        Me.ToolTip_ツールチップ.AutomaticDelay = 200
        Me.ToolTip_ツールチップ.AutoPopDelay = 10000
        Me.ToolTip_ツールチップ.InitialDelay = 200
        Me.ToolTip_ツールチップ.ReshowDelay = 40
        '
        'UCTL_カレンダー
        '
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.LAB_日付情報)
        Me.Controls.Add(Me.LAB_曜日情報)
        Me.Controls.Add(Me.LAB_説明など)
        Me.Controls.Add(Me.LAB_タイトル)
        Me.Margin = New System.Windows.Forms.Padding(1)
        Me.Name = "UCTL_カレンダー"
        Me.Size = New System.Drawing.Size(213, 177)
        Me.ResumeLayout(False)

    End Sub

    '「見本」兼「デフォルトのコントロールとして利用」します
    Friend WithEvents LAB_タイトル As System.Windows.Forms.Label
    Friend WithEvents LAB_説明など As System.Windows.Forms.Label
    Friend WithEvents LAB_曜日情報 As System.Windows.Forms.Label
    Friend WithEvents LAB_日付情報 As System.Windows.Forms.Label
    Friend WithEvents ToolTip_ツールチップ As System.Windows.Forms.ToolTip

End Class
End Namespace
