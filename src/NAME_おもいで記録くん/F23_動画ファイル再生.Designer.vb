Namespace NAME_おもいで記録くん
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F23_動画ファイル再生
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(F23_動画ファイル再生))
        Me.BTN_閉じる = New System.Windows.Forms.Button
        Me.BTN_次の記録 = New System.Windows.Forms.Button
        Me.BTN_前の記録 = New System.Windows.Forms.Button
        Me.LAB_表示位置 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.CHK_連続再生 = New System.Windows.Forms.CheckBox
        Me.BTN_タイトル画像設定 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BTN_閉じる
        '
        Me.BTN_閉じる.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_閉じる.Location = New System.Drawing.Point(670, 555)
        Me.BTN_閉じる.Name = "BTN_閉じる"
        Me.BTN_閉じる.Size = New System.Drawing.Size(79, 32)
        Me.BTN_閉じる.TabIndex = 0
        Me.BTN_閉じる.Text = "閉じる"
        Me.BTN_閉じる.UseVisualStyleBackColor = True
        '
        'BTN_次の記録
        '
        Me.BTN_次の記録.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_次の記録.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BTN_次の記録.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BTN_次の記録.Image = My.Resources.Resources.次へ
        Me.BTN_次の記録.Location = New System.Drawing.Point(540, 552)
        Me.BTN_次の記録.Name = "BTN_次の記録"
        Me.BTN_次の記録.Size = New System.Drawing.Size(100, 33)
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
        Me.BTN_前の記録.Location = New System.Drawing.Point(421, 553)
        Me.BTN_前の記録.Name = "BTN_前の記録"
        Me.BTN_前の記録.Size = New System.Drawing.Size(100, 33)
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
        Me.LAB_表示位置.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LAB_表示位置.Location = New System.Drawing.Point(5, 552)
        Me.LAB_表示位置.Name = "LAB_表示位置"
        Me.LAB_表示位置.Size = New System.Drawing.Size(138, 23)
        Me.LAB_表示位置.TabIndex = 430
        Me.LAB_表示位置.Text = "1/3"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(2, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(760, 546)
        Me.Panel1.TabIndex = 434
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(8, 8)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(739, 530)
        Me.AxWindowsMediaPlayer1.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel2.Size = New System.Drawing.Size(760, 546)
        Me.Panel2.TabIndex = 3
        '
        'CHK_連続再生
        '
        Me.CHK_連続再生.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CHK_連続再生.AutoSize = True
        Me.CHK_連続再生.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CHK_連続再生.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CHK_連続再生.Location = New System.Drawing.Point(325, 563)
        Me.CHK_連続再生.Name = "CHK_連続再生"
        Me.CHK_連続再生.Size = New System.Drawing.Size(78, 17)
        Me.CHK_連続再生.TabIndex = 435
        Me.CHK_連続再生.TabStop = False
        Me.CHK_連続再生.Text = "自動再生"
        Me.CHK_連続再生.UseVisualStyleBackColor = False
        Me.CHK_連続再生.Visible = False
        '
        'BTN_タイトル画像設定
        '
        Me.BTN_タイトル画像設定.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTN_タイトル画像設定.Location = New System.Drawing.Point(124, 555)
        Me.BTN_タイトル画像設定.Name = "BTN_タイトル画像設定"
        Me.BTN_タイトル画像設定.Size = New System.Drawing.Size(119, 32)
        Me.BTN_タイトル画像設定.TabIndex = 436
        Me.BTN_タイトル画像設定.Text = "タイトル画像設定"
        Me.BTN_タイトル画像設定.UseVisualStyleBackColor = True
        '
        'F23_動画ファイル再生
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Linen
        Me.ClientSize = New System.Drawing.Size(764, 591)
        Me.Controls.Add(Me.BTN_タイトル画像設定)
        Me.Controls.Add(Me.CHK_連続再生)
        Me.Controls.Add(Me.LAB_表示位置)
        Me.Controls.Add(Me.BTN_次の記録)
        Me.Controls.Add(Me.BTN_前の記録)
        Me.Controls.Add(Me.BTN_閉じる)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(780, 630)
        Me.Name = "F23_動画ファイル再生"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "動画再生"
        Me.Panel1.ResumeLayout(False)
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BTN_閉じる As System.Windows.Forms.Button
    Friend WithEvents BTN_次の記録 As System.Windows.Forms.Button
    Friend WithEvents BTN_前の記録 As System.Windows.Forms.Button
    Friend WithEvents LAB_表示位置 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents CHK_連続再生 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BTN_タイトル画像設定 As System.Windows.Forms.Button
End Class
End Namespace
