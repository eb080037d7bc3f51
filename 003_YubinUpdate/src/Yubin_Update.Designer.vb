<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Yubin_Update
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
        Me.btn_Execute = New System.Windows.Forms.Button()
        Me.lbl_msg = New System.Windows.Forms.Label()
        Me.btn_Quit = New System.Windows.Forms.Button()
        Me.Process1 = New System.Diagnostics.Process()
        Me.SuspendLayout()
        '
        'btn_Execute
        '
        Me.btn_Execute.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn_Execute.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Execute.Location = New System.Drawing.Point(35, 100)
        Me.btn_Execute.Margin = New System.Windows.Forms.Padding(5, 8, 5, 8)
        Me.btn_Execute.Name = "btn_Execute"
        Me.btn_Execute.Size = New System.Drawing.Size(70, 26)
        Me.btn_Execute.TabIndex = 4
        Me.btn_Execute.Text = "実 行"
        Me.btn_Execute.UseVisualStyleBackColor = False
        '
        'lbl_msg
        '
        Me.lbl_msg.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl_msg.ForeColor = System.Drawing.Color.Blue
        Me.lbl_msg.Location = New System.Drawing.Point(26, 17)
        Me.lbl_msg.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_msg.Name = "lbl_msg"
        Me.lbl_msg.Size = New System.Drawing.Size(230, 70)
        Me.lbl_msg.TabIndex = 3
        Me.lbl_msg.Text = "メッセージ"
        Me.lbl_msg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_Quit
        '
        Me.btn_Quit.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Quit.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Quit.Location = New System.Drawing.Point(180, 100)
        Me.btn_Quit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Quit.Name = "btn_Quit"
        Me.btn_Quit.Size = New System.Drawing.Size(70, 26)
        Me.btn_Quit.TabIndex = 6
        Me.btn_Quit.Text = "終 了"
        Me.btn_Quit.UseVisualStyleBackColor = False
        '
        'Process1
        '
        Me.Process1.StartInfo.Domain = ""
        Me.Process1.StartInfo.LoadUserProfile = False
        Me.Process1.StartInfo.Password = Nothing
        Me.Process1.StartInfo.StandardErrorEncoding = Nothing
        Me.Process1.StartInfo.StandardOutputEncoding = Nothing
        Me.Process1.StartInfo.UserName = ""
        Me.Process1.SynchronizingObject = Me
        '
        'Yubin_Update
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Moccasin
        Me.ClientSize = New System.Drawing.Size(284, 142)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Quit)
        Me.Controls.Add(Me.btn_Execute)
        Me.Controls.Add(Me.lbl_msg)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Yubin_Update"
        Me.Text = "　産直サポーター：郵便番号辞書 アップデート"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Execute As System.Windows.Forms.Button
    Friend WithEvents lbl_msg As System.Windows.Forms.Label
    Friend WithEvents btn_Quit As System.Windows.Forms.Button
    Friend WithEvents Process1 As System.Diagnostics.Process

End Class
