<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGV_Left = New System.Windows.Forms.DataGridView()
        Me.No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmd_Execute = New System.Windows.Forms.Button()
        Me.cmd_Input_File = New System.Windows.Forms.Button()
        Me.DGV_Right = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cbx_Header = New System.Windows.Forms.CheckBox()
        Me.cmd_Allocate = New System.Windows.Forms.Button()
        Me.cmd_Release = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_Input_File_Name = New System.Windows.Forms.Label()
        CType(Me.DGV_Left, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV_Right, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(674, 26)
        Me.MenuStrip1.TabIndex = 12
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.終了ToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(40, 22)
        Me.FileToolStripMenuItem.Text = "File"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.終了ToolStripMenuItem.Text = "終了"
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = "Label with instructional text on dropping node onto TreeView"
        Me.Label5.AccessibleName = "Instructional Text Label for Example 2, drag target"
        Me.Label5.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(370, 99)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(208, 20)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "割り付け先（顧客マスターの項目）"
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = "Label with instructional text on dragging a node to the other TreeView."
        Me.Label6.AccessibleName = "Instructional Text Label for Example 2, drag source"
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(101, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 20)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "CSV ファイル："
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = "Label with text: ""Example 2:..."""
        Me.Label1.AccessibleName = "Example 2 Title Label"
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(32, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(639, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "元のデータがあるファイルを［選択］し、データを顧客マスターの項目に［割り付け］てください。"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGV_Left
        '
        Me.DGV_Left.AllowUserToAddRows = False
        Me.DGV_Left.AllowUserToDeleteRows = False
        Me.DGV_Left.AllowUserToResizeColumns = False
        Me.DGV_Left.AllowUserToResizeRows = False
        Me.DGV_Left.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DGV_Left.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_Left.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.No, Me.Column1})
        Me.DGV_Left.Location = New System.Drawing.Point(21, 120)
        Me.DGV_Left.MultiSelect = False
        Me.DGV_Left.Name = "DGV_Left"
        Me.DGV_Left.ReadOnly = True
        Me.DGV_Left.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_Left.RowTemplate.Height = 21
        Me.DGV_Left.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Left.Size = New System.Drawing.Size(240, 280)
        Me.DGV_Left.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.DGV_Left, "［選択］されたデータです。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "このデータ項目を、右の割り付け先の項目に割り付けます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "左から右へドラッ" &
                "グ＆ドロップしてください。")
        '
        'No
        '
        Me.No.HeaderText = "No"
        Me.No.Name = "No"
        Me.No.ReadOnly = True
        Me.No.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column1
        '
        Me.Column1.HeaderText = "元のデータ"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(428, 414)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 18)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "顧客マスターに取り込み"
        '
        'cmd_Execute
        '
        Me.cmd_Execute.BackColor = System.Drawing.Color.GreenYellow
        Me.cmd_Execute.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd_Execute.ForeColor = System.Drawing.Color.Black
        Me.cmd_Execute.Location = New System.Drawing.Point(576, 408)
        Me.cmd_Execute.Name = "cmd_Execute"
        Me.cmd_Execute.Size = New System.Drawing.Size(75, 30)
        Me.cmd_Execute.TabIndex = 11
        Me.cmd_Execute.Text = "実 行"
        Me.cmd_Execute.UseVisualStyleBackColor = False
        '
        'cmd_Input_File
        '
        Me.cmd_Input_File.BackColor = System.Drawing.Color.GreenYellow
        Me.cmd_Input_File.Location = New System.Drawing.Point(20, 61)
        Me.cmd_Input_File.Name = "cmd_Input_File"
        Me.cmd_Input_File.Size = New System.Drawing.Size(75, 30)
        Me.cmd_Input_File.TabIndex = 1
        Me.cmd_Input_File.Text = "選 択"
        Me.cmd_Input_File.UseVisualStyleBackColor = False
        '
        'DGV_Right
        '
        Me.DGV_Right.AllowDrop = True
        Me.DGV_Right.AllowUserToAddRows = False
        Me.DGV_Right.AllowUserToDeleteRows = False
        Me.DGV_Right.AllowUserToResizeColumns = False
        Me.DGV_Right.AllowUserToResizeRows = False
        Me.DGV_Right.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.DGV_Right.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV_Right.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Column2})
        Me.DGV_Right.Location = New System.Drawing.Point(372, 120)
        Me.DGV_Right.MultiSelect = False
        Me.DGV_Right.Name = "DGV_Right"
        Me.DGV_Right.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV_Right.RowTemplate.Height = 21
        Me.DGV_Right.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV_Right.Size = New System.Drawing.Size(280, 280)
        Me.DGV_Right.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.DGV_Right, "割り付け先です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ここに割り付けられたデータを顧客マスターに取り込むことができます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "項目"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.ToolTipText = "割り付け先の項目名（顧客マスターの項目）です。"
        Me.DataGridViewTextBoxColumn1.Width = 130
        '
        'Column2
        '
        Me.Column2.HeaderText = "元のデータ"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.ToolTipText = "［割り付け］ると割り付け元のデータが表示されます。"
        '
        'cbx_Header
        '
        Me.cbx_Header.AutoSize = True
        Me.cbx_Header.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cbx_Header.Location = New System.Drawing.Point(24, 96)
        Me.cbx_Header.Name = "cbx_Header"
        Me.cbx_Header.Size = New System.Drawing.Size(279, 22)
        Me.cbx_Header.TabIndex = 4
        Me.cbx_Header.Text = "先頭行は項目名（見出し）なので取り込まない"
        Me.cbx_Header.UseVisualStyleBackColor = True
        '
        'cmd_Allocate
        '
        Me.cmd_Allocate.BackColor = System.Drawing.Color.LightSkyBlue
        Me.cmd_Allocate.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd_Allocate.Location = New System.Drawing.Point(270, 200)
        Me.cmd_Allocate.Name = "cmd_Allocate"
        Me.cmd_Allocate.Size = New System.Drawing.Size(90, 30)
        Me.cmd_Allocate.TabIndex = 6
        Me.cmd_Allocate.Text = "割り付け >>"
        Me.cmd_Allocate.UseVisualStyleBackColor = False
        '
        'cmd_Release
        '
        Me.cmd_Release.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmd_Release.Location = New System.Drawing.Point(270, 291)
        Me.cmd_Release.Name = "cmd_Release"
        Me.cmd_Release.Size = New System.Drawing.Size(90, 30)
        Me.cmd_Release.TabIndex = 9
        Me.cmd_Release.Text = "<< 解除"
        Me.cmd_Release.UseVisualStyleBackColor = True
        '
        'lbl_Input_File_Name
        '
        Me.lbl_Input_File_Name.AutoSize = True
        Me.lbl_Input_File_Name.ForeColor = System.Drawing.Color.DarkGreen
        Me.lbl_Input_File_Name.Location = New System.Drawing.Point(194, 67)
        Me.lbl_Input_File_Name.Name = "lbl_Input_File_Name"
        Me.lbl_Input_File_Name.Size = New System.Drawing.Size(128, 18)
        Me.lbl_Input_File_Name.TabIndex = 3
        Me.lbl_Input_File_Name.Text = "選択されたファイル名"
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(674, 448)
        Me.Controls.Add(Me.lbl_Input_File_Name)
        Me.Controls.Add(Me.cmd_Release)
        Me.Controls.Add(Me.cmd_Allocate)
        Me.Controls.Add(Me.cbx_Header)
        Me.Controls.Add(Me.DGV_Right)
        Me.Controls.Add(Me.cmd_Input_File)
        Me.Controls.Add(Me.cmd_Execute)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DGV_Left)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "　産直サポーター：顧客データの取り込み"
        Me.TopMost = True
        CType(Me.DGV_Left, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV_Right, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGV_Left As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmd_Execute As System.Windows.Forms.Button
    Friend WithEvents cmd_Input_File As System.Windows.Forms.Button
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGV_Right As System.Windows.Forms.DataGridView
    Friend WithEvents cbx_Header As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_Allocate As System.Windows.Forms.Button
    Friend WithEvents cmd_Release As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_Input_File_Name As System.Windows.Forms.Label
    Friend WithEvents No As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
