Namespace NAME_おもいで記録くん
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F20_記録サブ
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
        Me.PNL_記録日 = New NAME_おもいで記録くん.UCTL_PANEL_10()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TXT_タイトル = New NAME_おもいで記録くん.UCTL_TXTBOX_10()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXT_内容 = New NAME_おもいで記録くん.UCTL_TXTBOX_10()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TXT_フォルダ = New NAME_おもいで記録くん.UCTL_TXTBOX_10()
        Me.BTN_参照 = New System.Windows.Forms.Button()
        Me.LV_ファイル一覧 = New System.Windows.Forms.ListView()
        Me.IMG_サムネイル = New System.Windows.Forms.ImageList(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BTN_登録 = New System.Windows.Forms.Button()
        Me.BTN_削除 = New System.Windows.Forms.Button()
        Me.BTN_閉じる = New System.Windows.Forms.Button()
        Me.FBD_フォルダ選択 = New System.Windows.Forms.FolderBrowserDialog()
        Me.SuspendLayout()
        '
        'PNL_記録日
        '
        Me.PNL_記録日.BackColor = System.Drawing.Color.SteelBlue
        Me.PNL_記録日.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PNL_記録日.ForeColor = System.Drawing.Color.White
        Me.PNL_記録日.Location = New System.Drawing.Point(8, 8)
        Me.PNL_記録日.Name = "PNL_記録日"
        Me.PNL_記録日.Size = New System.Drawing.Size(684, 38)
        Me.PNL_記録日.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 19)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "タイトル"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TXT_タイトル
        '
        Me.TXT_タイトル.Location = New System.Drawing.Point(80, 58)
        Me.TXT_タイトル.Name = "TXT_タイトル"
        Me.TXT_タイトル.PRP_入力時背景色 = System.Drawing.Color.LightYellow
        Me.TXT_タイトル.Size = New System.Drawing.Size(612, 19)
        Me.TXT_タイトル.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 19)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "内容"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TXT_内容
        '
        Me.TXT_内容.AcceptsReturn = True
        Me.TXT_内容.Location = New System.Drawing.Point(80, 86)
        Me.TXT_内容.Multiline = True
        Me.TXT_内容.Name = "TXT_内容"
        Me.TXT_内容.PRP_入力時背景色 = System.Drawing.Color.LightYellow
        Me.TXT_内容.PRP_自動カーソル移動 = 2
        Me.TXT_内容.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TXT_内容.Size = New System.Drawing.Size(612, 150)
        Me.TXT_内容.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 246)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 19)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "フォルダ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TXT_フォルダ
        '
        Me.TXT_フォルダ.Location = New System.Drawing.Point(80, 246)
        Me.TXT_フォルダ.Name = "TXT_フォルダ"
        Me.TXT_フォルダ.PRP_入力時背景色 = System.Drawing.Color.LightYellow
        Me.TXT_フォルダ.Size = New System.Drawing.Size(530, 19)
        Me.TXT_フォルダ.TabIndex = 2
        '
        'BTN_参照
        '
        Me.BTN_参照.Location = New System.Drawing.Point(616, 244)
        Me.BTN_参照.Name = "BTN_参照"
        Me.BTN_参照.Size = New System.Drawing.Size(76, 23)
        Me.BTN_参照.TabIndex = 3
        Me.BTN_参照.Text = "参照"
        Me.BTN_参照.UseVisualStyleBackColor = True
        '
        'LV_ファイル一覧
        '
        Me.LV_ファイル一覧.HideSelection = False
        Me.LV_ファイル一覧.LargeImageList = Me.IMG_サムネイル
        Me.LV_ファイル一覧.Location = New System.Drawing.Point(8, 276)
        Me.LV_ファイル一覧.MultiSelect = False
        Me.LV_ファイル一覧.Name = "LV_ファイル一覧"
        Me.LV_ファイル一覧.Size = New System.Drawing.Size(684, 236)
        Me.LV_ファイル一覧.TabIndex = 4
        Me.LV_ファイル一覧.UseCompatibleStateImageBehavior = False
        '
        'IMG_サムネイル
        '
        Me.IMG_サムネイル.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.IMG_サムネイル.ImageSize = New System.Drawing.Size(96, 72)
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 520)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(300, 20)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "※ダブルクリックで画像・動画を表示"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BTN_登録
        '
        Me.BTN_登録.Location = New System.Drawing.Point(452, 520)
        Me.BTN_登録.Name = "BTN_登録"
        Me.BTN_登録.Size = New System.Drawing.Size(76, 30)
        Me.BTN_登録.TabIndex = 5
        Me.BTN_登録.Text = "登録"
        Me.BTN_登録.UseVisualStyleBackColor = True
        '
        'BTN_削除
        '
        Me.BTN_削除.Location = New System.Drawing.Point(534, 520)
        Me.BTN_削除.Name = "BTN_削除"
        Me.BTN_削除.Size = New System.Drawing.Size(76, 30)
        Me.BTN_削除.TabIndex = 6
        Me.BTN_削除.Text = "削除"
        Me.BTN_削除.UseVisualStyleBackColor = True
        '
        'BTN_閉じる
        '
        Me.BTN_閉じる.Location = New System.Drawing.Point(616, 520)
        Me.BTN_閉じる.Name = "BTN_閉じる"
        Me.BTN_閉じる.Size = New System.Drawing.Size(76, 30)
        Me.BTN_閉じる.TabIndex = 7
        Me.BTN_閉じる.Text = "閉じる"
        Me.BTN_閉じる.UseVisualStyleBackColor = True
        '
        'F20_記録サブ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Linen
        Me.ClientSize = New System.Drawing.Size(700, 558)
        Me.Controls.Add(Me.BTN_閉じる)
        Me.Controls.Add(Me.BTN_削除)
        Me.Controls.Add(Me.BTN_登録)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LV_ファイル一覧)
        Me.Controls.Add(Me.BTN_参照)
        Me.Controls.Add(Me.TXT_フォルダ)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TXT_内容)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TXT_タイトル)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PNL_記録日)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "F20_記録サブ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "記録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PNL_記録日 As NAME_おもいで記録くん.UCTL_PANEL_10
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TXT_タイトル As NAME_おもいで記録くん.UCTL_TXTBOX_10
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TXT_内容 As NAME_おもいで記録くん.UCTL_TXTBOX_10
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TXT_フォルダ As NAME_おもいで記録くん.UCTL_TXTBOX_10
    Friend WithEvents BTN_参照 As System.Windows.Forms.Button
    Friend WithEvents LV_ファイル一覧 As System.Windows.Forms.ListView
    Friend WithEvents IMG_サムネイル As System.Windows.Forms.ImageList
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BTN_登録 As System.Windows.Forms.Button
    Friend WithEvents BTN_削除 As System.Windows.Forms.Button
    Friend WithEvents BTN_閉じる As System.Windows.Forms.Button
    Friend WithEvents FBD_フォルダ選択 As System.Windows.Forms.FolderBrowserDialog
End Class
End Namespace
