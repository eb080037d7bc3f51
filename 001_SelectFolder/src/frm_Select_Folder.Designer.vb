<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Select_Folder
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Select_Folder))
        Me.cmd_Select = New System.Windows.Forms.Button
        Me.cmd_Save = New System.Windows.Forms.Button
        Me.cmd_Cancel = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.lbl_msg = New System.Windows.Forms.Label
        Me.rbn_1 = New System.Windows.Forms.RadioButton
        Me.rbn_2 = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'cmd_Select
        '
        Me.cmd_Select.BackColor = System.Drawing.Color.Aquamarine
        Me.cmd_Select.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd_Select.Location = New System.Drawing.Point(172, 12)
        Me.cmd_Select.Name = "cmd_Select"
        Me.cmd_Select.Size = New System.Drawing.Size(90, 26)
        Me.cmd_Select.TabIndex = 0
        Me.cmd_Select.Text = "参 照"
        Me.cmd_Select.UseVisualStyleBackColor = False
        '
        'cmd_Save
        '
        Me.cmd_Save.BackColor = System.Drawing.Color.LightGreen
        Me.cmd_Save.Enabled = False
        Me.cmd_Save.Location = New System.Drawing.Point(131, 136)
        Me.cmd_Save.Name = "cmd_Save"
        Me.cmd_Save.Size = New System.Drawing.Size(60, 26)
        Me.cmd_Save.TabIndex = 1
        Me.cmd_Save.Text = "保存"
        Me.cmd_Save.UseVisualStyleBackColor = False
        '
        'cmd_Cancel
        '
        Me.cmd_Cancel.Location = New System.Drawing.Point(206, 137)
        Me.cmd_Cancel.Name = "cmd_Cancel"
        Me.cmd_Cancel.Size = New System.Drawing.Size(60, 26)
        Me.cmd_Cancel.TabIndex = 2
        Me.cmd_Cancel.Text = "終了"
        Me.cmd_Cancel.UseVisualStyleBackColor = True
        '
        'lbl_msg
        '
        Me.lbl_msg.BackColor = System.Drawing.Color.LightCyan
        Me.lbl_msg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_msg.Location = New System.Drawing.Point(22, 68)
        Me.lbl_msg.MinimumSize = New System.Drawing.Size(230, 50)
        Me.lbl_msg.Name = "lbl_msg"
        Me.lbl_msg.Size = New System.Drawing.Size(244, 55)
        Me.lbl_msg.TabIndex = 4
        '
        'rbn_1
        '
        Me.rbn_1.AutoSize = True
        Me.rbn_1.Location = New System.Drawing.Point(24, 13)
        Me.rbn_1.Name = "rbn_1"
        Me.rbn_1.Size = New System.Drawing.Size(118, 21)
        Me.rbn_1.TabIndex = 5
        Me.rbn_1.TabStop = True
        Me.rbn_1.Text = "バックアップ先 １"
        Me.rbn_1.UseVisualStyleBackColor = True
        '
        'rbn_2
        '
        Me.rbn_2.AutoSize = True
        Me.rbn_2.Location = New System.Drawing.Point(24, 34)
        Me.rbn_2.Name = "rbn_2"
        Me.rbn_2.Size = New System.Drawing.Size(118, 21)
        Me.rbn_2.TabIndex = 6
        Me.rbn_2.TabStop = True
        Me.rbn_2.Text = "バックアップ先 ２"
        Me.rbn_2.UseVisualStyleBackColor = True
        '
        'frm_Select_Folder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.ClientSize = New System.Drawing.Size(284, 173)
        Me.ControlBox = False
        Me.Controls.Add(Me.rbn_2)
        Me.Controls.Add(Me.rbn_1)
        Me.Controls.Add(Me.lbl_msg)
        Me.Controls.Add(Me.cmd_Cancel)
        Me.Controls.Add(Me.cmd_Save)
        Me.Controls.Add(Me.cmd_Select)
        Me.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frm_Select_Folder"
        Me.Text = "産直サポーター：ドライブ／フォルダー選択"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmd_Select As System.Windows.Forms.Button
    Friend WithEvents cmd_Save As System.Windows.Forms.Button
    Friend WithEvents cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents lbl_msg As System.Windows.Forms.Label
    Friend WithEvents rbn_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbn_2 As System.Windows.Forms.RadioButton

End Class
