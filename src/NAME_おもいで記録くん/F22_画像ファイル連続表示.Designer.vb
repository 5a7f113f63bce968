Namespace NAME_おもいで記録くん
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F22_画像ファイル連続表示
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F22_画像ファイル連続表示))
        Me.BTN_閉じる = New System.Windows.Forms.Button()
        Me.PIC_表示画像 = New System.Windows.Forms.PictureBox()
        Me.BTN_次の記録 = New System.Windows.Forms.Button()
        Me.BTN_前の記録 = New System.Windows.Forms.Button()
        Me.LAB_表示位置 = New System.Windows.Forms.Label()
        Me.Timer_タイマ = New System.Windows.Forms.Timer(Me.components)
        Me.Num_表示時間 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CHK_自動表示 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.PIC_表示画像, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num_表示時間, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BTN_閉じる
        '
        Me.BTN_閉じる.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_閉じる.Location = New System.Drawing.Point(700, 536)
        Me.BTN_閉じる.Name = "BTN_閉じる"
        Me.BTN_閉じる.Size = New System.Drawing.Size(68, 37)
        Me.BTN_閉じる.TabIndex = 0
        Me.BTN_閉じる.Text = "閉じる"
        Me.BTN_閉じる.UseVisualStyleBackColor = True
        '
        'PIC_表示画像
        '
        Me.PIC_表示画像.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PIC_表示画像.BackColor = System.Drawing.Color.Black
        Me.PIC_表示画像.Location = New System.Drawing.Point(9, 9)
        Me.PIC_表示画像.Name = "PIC_表示画像"
        Me.PIC_表示画像.Size = New System.Drawing.Size(753, 509)
        Me.PIC_表示画像.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PIC_表示画像.TabIndex = 1
        Me.PIC_表示画像.TabStop = False
        '
        'BTN_次の記録
        '
        Me.BTN_次の記録.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_次の記録.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BTN_次の記録.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BTN_次の記録.Image = My.Resources.Resources.次へ
        Me.BTN_次の記録.Location = New System.Drawing.Point(301, 539)
        Me.BTN_次の記録.Name = "BTN_次の記録"
        Me.BTN_次の記録.Size = New System.Drawing.Size(105, 36)
        Me.BTN_次の記録.TabIndex = 16
        Me.BTN_次の記録.TabStop = False
        Me.BTN_次の記録.UseVisualStyleBackColor = True
        '
        'BTN_前の記録
        '
        Me.BTN_前の記録.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_前の記録.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BTN_前の記録.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BTN_前の記録.Image = My.Resources.Resources.前へ
        Me.BTN_前の記録.Location = New System.Drawing.Point(176, 539)
        Me.BTN_前の記録.Name = "BTN_前の記録"
        Me.BTN_前の記録.Size = New System.Drawing.Size(105, 36)
        Me.BTN_前の記録.TabIndex = 15
        Me.BTN_前の記録.TabStop = False
        Me.BTN_前の記録.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BTN_前の記録.UseVisualStyleBackColor = True
        '
        'LAB_表示位置
        '
        Me.LAB_表示位置.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LAB_表示位置.BackColor = System.Drawing.Color.Transparent
        Me.LAB_表示位置.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LAB_表示位置.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LAB_表示位置.Location = New System.Drawing.Point(4, 532)
        Me.LAB_表示位置.Name = "LAB_表示位置"
        Me.LAB_表示位置.Size = New System.Drawing.Size(131, 21)
        Me.LAB_表示位置.TabIndex = 430
        Me.LAB_表示位置.Text = "1/3"
        '
        'Num_表示時間
        '
        Me.Num_表示時間.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Num_表示時間.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Num_表示時間.Location = New System.Drawing.Point(506, 547)
        Me.Num_表示時間.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.Num_表示時間.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num_表示時間.Name = "Num_表示時間"
        Me.Num_表示時間.Size = New System.Drawing.Size(54, 23)
        Me.Num_表示時間.TabIndex = 431
        Me.Num_表示時間.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Num_表示時間.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(432, 547)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 23)
        Me.Label1.TabIndex = 432
        Me.Label1.Text = "表示時間"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CHK_自動表示
        '
        Me.CHK_自動表示.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHK_自動表示.AutoSize = True
        Me.CHK_自動表示.Location = New System.Drawing.Point(569, 551)
        Me.CHK_自動表示.Name = "CHK_自動表示"
        Me.CHK_自動表示.Size = New System.Drawing.Size(83, 16)
        Me.CHK_自動表示.TabIndex = 433
        Me.CHK_自動表示.Text = "スライド表示"
        Me.CHK_自動表示.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.PIC_表示画像)
        Me.Panel1.Location = New System.Drawing.Point(2, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel1.Size = New System.Drawing.Size(770, 526)
        Me.Panel1.TabIndex = 434
        '
        'F22_画像ファイル連続表示
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Linen
        Me.ClientSize = New System.Drawing.Size(774, 581)
        Me.Controls.Add(Me.CHK_自動表示)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Num_表示時間)
        Me.Controls.Add(Me.LAB_表示位置)
        Me.Controls.Add(Me.BTN_次の記録)
        Me.Controls.Add(Me.BTN_前の記録)
        Me.Controls.Add(Me.BTN_閉じる)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(790, 620)
        Me.Name = "F22_画像ファイル連続表示"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "画像スライド表示"
        CType(Me.PIC_表示画像, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num_表示時間, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BTN_閉じる As System.Windows.Forms.Button
    Friend WithEvents PIC_表示画像 As System.Windows.Forms.PictureBox
    Friend WithEvents BTN_次の記録 As System.Windows.Forms.Button
    Friend WithEvents BTN_前の記録 As System.Windows.Forms.Button
    Friend WithEvents LAB_表示位置 As System.Windows.Forms.Label
    Friend WithEvents Timer_タイマ As System.Windows.Forms.Timer
    Friend WithEvents Num_表示時間 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CHK_自動表示 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
End Namespace
