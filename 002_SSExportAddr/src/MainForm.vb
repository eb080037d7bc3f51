' Lets the user map the columns of a Shift_JIS comma-delimited file onto eleven fixed customer
' fields, then rewrites every record as a fully quoted CSV in that fixed order. Choosing a file
' reads only its first record into the left grid, one row per column, and resets every mapping to
' the marker 99. Mapping, by button or by drag-and-drop, passes the left row index and the right
' row index through the shared L_Row and R_Row fields into the matching alloc_ field, and colours
' both rows. Execute rereads the whole file, fills the str_ fields for each record through
' create_Output_Line, writes a header plus one line per record, then ends the process.
Imports System.IO
Public Class MainForm

#Region " 宣言 "

    'テキストパーサー
    Dim txtParser As FileIO.TextFieldParser
    ''' <summary>
    ''' Set by the file dialog and opened again by Execute, so the file must still be readable when
    ''' the export runs.
    ''' </summary>
    Dim InputPath As String
    Dim splittedResult() As String
    ''' <summary>
    ''' Counts from 1 while the left grid is filled, but during export it is the 0-based field index
    ''' that create_Output_Line compares with the alloc_ values.
    ''' </summary>
    Dim LineCnt As Integer
    ''' <summary>
    ''' Left grid row index, which equals the 0-based field index of the source column; release sets
    ''' it to 99 to unmap.
    ''' </summary>
    Dim L_Row As Integer
    ''' <summary>
    ''' Right grid row index 0 to 10, which picks the output field in the order the rows are added
    ''' in MainForm_Load.
    ''' </summary>
    Dim R_Row As Integer
    Dim OutputPath As String
    Dim TextFile As System.IO.StreamWriter
    Dim Contents As String
    ''' <summary>
    ''' Counts every record read, including a first record that is skipped as a heading.
    ''' </summary>
    Dim Write_Cnt As Integer

    '項目番号の記憶
    Dim alloc_顧客番号 As Integer
    ''' <summary>
    ''' Each alloc_ field holds the 0-based source column for its output field; 99 is the value used
    ''' for unmapped.
    ''' </summary>
    Dim alloc_氏名 As Integer
    Dim alloc_電話 As Integer
    Dim alloc_郵便番号 As Integer
    Dim alloc_都道府県 As Integer
    Dim alloc_住所1 As Integer
    Dim alloc_住所2 As Integer
    Dim alloc_氏名カナ As Integer
    Dim alloc_メール As Integer
    Dim alloc_FAX As Integer
    Dim alloc_備考 As Integer

    '出力項目
    Dim str_顧客番号 As String
    ''' <summary>
    ''' Values for the record being written; Execute resets them to empty before each record.
    ''' </summary>
    Dim str_氏名 As String
    Dim str_電話 As String
    Dim str_郵便番号 As String
    Dim str_都道府県 As String
    Dim str_住所1 As String
    Dim str_住所2 As String
    Dim str_氏名カナ As String
    Dim str_メール As String
    Dim str_FAX As String
    Dim str_備考 As String

    '作業項目
    Dim Contents_L As String


#End Region

#Region " フォーム ロード "

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Allocate reads the current cells of grids that are still empty here, and Execute needs
        ' InputPath, so both stay off until a file is read.
        cmd_Allocate.Enabled = False
        cmd_Release.Enabled = False
        cmd_Execute.Enabled = False

        With DGV_Left        '左のデータのテーブル
            .RowHeadersVisible = False
            .ColumnCount = 2
            .Columns(0).Width = 30
            .Columns(1).Width = 300
            .Columns(0).ReadOnly = True
            .Columns(1).ReadOnly = True
        End With

        With DGV_Right       '割り付け先のテーブル

            .RowHeadersVisible = False
            .ColumnCount = 2
            .Columns(0).Width = 80
            .Columns(1).Width = 300

            .Columns(0).ReadOnly = True
            .Columns(1).ReadOnly = True

            ' This row order defines what R_Row means: row 0 is the customer number and row 10 the
            ' remarks, matching Allocate_Number, Release_Left_Color and the output column order.
            .Rows.Add(New Object() {"顧客番号"})
            .Rows.Add(New Object() {"氏名"})
            .Rows.Add(New Object() {"電話"})
            .Rows.Add(New Object() {"郵便 〒"})
            .Rows.Add(New Object() {"都道府県"})
            .Rows.Add(New Object() {"住所１"})
            .Rows.Add(New Object() {"住所２"})
            .Rows.Add(New Object() {"氏名・カナ"})
            .Rows.Add(New Object() {"メール"})
            .Rows.Add(New Object() {"FAX"})
            .Rows.Add(New Object() {"備考"})

        End With

        DGV_Left.Columns("No").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Clears the default selection so that a destination has to be picked before Allocate
        ' passes its check.
        DGV_Right.Rows(0).Selected = False

        DGV_Left.EnableHeadersVisualStyles = False
        DGV_Right.EnableHeadersVisualStyles = False

        DGV_Left.ColumnHeadersDefaultCellStyle.BackColor = Color.Moccasin
        DGV_Right.ColumnHeadersDefaultCellStyle.BackColor = Color.Moccasin

        lbl_Input_File_Name.Text = ""

    End Sub

#End Region

#Region " 選択 "

    Private Sub cmd_Input_File_Click(sender As Object, e As EventArgs) Handles cmd_Input_File.Click


        Dim dialog As New OpenFileDialog()
        ' ダイアログを表示する
        With dialog
            .Filter = "CSVファイル(*.csv)|*.csv|テキストファイル(*.txt)|*.txt|すべてのファイル(*.*)|*.*"
            .Title = "元になる CSV ファイルを選択してください"
        End With

        If dialog.ShowDialog() = DialogResult.OK Then
            InputPath = dialog.FileName
            Dim MojiSu As Integer = InputPath.Length
            ' A 60-character path is shown as its first 20 characters, " ... " and its last 20,
            ' i.e. 45 characters; paths of 50 characters or fewer are shown whole.
            If MojiSu > 50 Then
                lbl_Input_File_Name.Text = InputPath.Substring(0, 20) & " ... " & InputPath.Substring(MojiSu - 20, 20)
            Else
                lbl_Input_File_Name.Text = InputPath
            End If
            ' Repaints so the new name shows before the file is read.
            Me.Refresh()
        Else
            Exit Sub
        End If

        DGV_Left.Rows.Clear()

        ' Only the first record is read here; it serves as a sample of each column's contents.
        txtParser = New FileIO.TextFieldParser(InputPath, System.Text.Encoding.GetEncoding("shift_jis"))

        txtParser.TextFieldType = FileIO.FieldType.Delimited
        txtParser.SetDelimiters(",")

        '１行ずつ読み込む
        splittedResult = txtParser.ReadFields()
        LineCnt = 0

        ' Field n of the record becomes row n with label n, so its row index is n - 1, the same
        ' 0-based index used at export; "A,B,C" gives rows 1 A, 2 B, 3 C at indexes 0 to 2.
        For Each col As String In splittedResult
            LineCnt = LineCnt + 1
            DGV_Left.Rows.Add(New Object() {LineCnt.ToString, col})
        Next

        txtParser.Close()

        cmd_Allocate.Enabled = True
        DGV_Left.Rows(0).Selected = False

        ' A new file may have different columns, so every mapping goes back to the unmapped
        ' marker.
        alloc_顧客番号 = 99
        alloc_氏名 = 99
        alloc_電話 = 99
        alloc_郵便番号 = 99
        alloc_都道府県 = 99
        alloc_住所1 = 99
        alloc_住所2 = 99
        alloc_氏名カナ = 99
        alloc_メール = 99
        alloc_FAX = 99
        alloc_備考 = 99

        ' The assignments made for the previous file are cleared with them.
        For Row As Integer = 0 To DGV_Right.Rows.Count - 1
            DGV_Right.Item(1, Row).Value = ""
            DGV_Right.Item(0, Row).Style.BackColor = Color.White
            DGV_Right.Item(1, Row).Style.BackColor = Color.White
        Next
        cmd_Release.Enabled = False
        cmd_Execute.Enabled = False

    End Sub

#End Region

#Region " 割り付け "


    ''' <summary>
    ''' Uses each grid's CurrentCell row; the SelectedCells checks only make sure that something is
    ''' picked in both grids.
    ''' </summary>
    Private Sub cmd_Allocate_Click(sender As Object, e As EventArgs) Handles cmd_Allocate.Click

        If DGV_Left.SelectedCells.Count = 0 Then
            MessageBox.Show("元のデータが選択されていません。", "未選択")
            Exit Sub
        End If

        If DGV_Right.SelectedCells.Count = 0 Then
            MessageBox.Show("割り付け先が選択されていません。", "未選択")
            Exit Sub
        End If

        L_Row = DGV_Left.CurrentCell.RowIndex
        R_Row = DGV_Right.CurrentCell.RowIndex

        ' Shows the first record's value of the chosen column as a preview beside the destination.
        DGV_Right.Item(1, R_Row).Value = DGV_Left.Item(1, L_Row).Value

        Allocate_Number()

        cmd_Release.Enabled = True
        cmd_Execute.Enabled = True
        Alloc_Color_Change()

    End Sub

    ''' <summary>
    ''' Stores L_Row in the alloc_ field for row R_Row; an R_Row outside 0 to 10 changes nothing,
    ''' and one source column may feed several destinations.
    ''' </summary>
    Private Sub Allocate_Number()

        If R_Row = 0 Then alloc_顧客番号 = L_Row
        If R_Row = 1 Then alloc_氏名 = L_Row
        If R_Row = 2 Then alloc_電話 = L_Row
        If R_Row = 3 Then alloc_郵便番号 = L_Row
        If R_Row = 4 Then alloc_都道府県 = L_Row
        If R_Row = 5 Then alloc_住所1 = L_Row
        If R_Row = 6 Then alloc_住所2 = L_Row
        If R_Row = 7 Then alloc_氏名カナ = L_Row
        If R_Row = 8 Then alloc_メール = L_Row
        If R_Row = 9 Then alloc_FAX = L_Row
        If R_Row = 10 Then alloc_備考 = L_Row

        cmd_Release.Enabled = True
        cmd_Execute.Enabled = True
    End Sub

    Private Sub Alloc_Color_Change()

        DGV_Left.Item(0, L_Row).Style.BackColor = Color.PaleTurquoise
        DGV_Left.Item(1, L_Row).Style.BackColor = Color.PaleTurquoise
        DGV_Right.Item(0, R_Row).Style.BackColor = Color.PaleTurquoise
        DGV_Right.Item(1, R_Row).Style.BackColor = Color.PaleTurquoise
        ' With both selections cleared, the next Allocate click needs a fresh pick in each grid.
        DGV_Left.ClearSelection()
        DGV_Right.ClearSelection()

    End Sub

#End Region

#Region " 割り付け解除 "

    Private Sub cmd_Release_Click(sender As Object, e As EventArgs) Handles cmd_Release.Click

        If DGV_Right.SelectedCells.Count = 0 Then
            MessageBox.Show("解除する項目が選択されていません。", "未選択")
            Exit Sub
        End If


        R_Row = DGV_Right.CurrentCell.RowIndex

        ' A cell that was never filled holds Nothing, which VB's = treats as equal to the empty
        ' string, so it gets this message as well.
        If DGV_Right.Item(1, R_Row).Value = "" Then
            MessageBox.Show("この項目にはデータが割り当てられていません。", "未割当")
            Exit Sub
        End If

        DGV_Right.Item(1, R_Row).Value = ""
        DGV_Right.Rows(R_Row).Selected = False

        DGV_Right.Item(0, R_Row).Style.BackColor = Color.White
        DGV_Right.Item(1, R_Row).Style.BackColor = Color.White

        '左	
        Release_Left_Color()
        ' 99 unassigns the released field, so it is written as "" again.
        L_Row = 99
        Allocate_Number()

    End Sub

    ''' <summary>
    ''' Looks up the source column currently mapped to R_Row and paints that left row white again.
    ''' </summary>
    Private Sub Release_Left_Color()

        Select Case R_Row
            Case 0
                DGV_Left.Item(0, alloc_顧客番号).Style.BackColor = Color.White
                DGV_Left.Item(1, alloc_顧客番号).Style.BackColor = Color.White
            Case 1
                DGV_Left.Item(0, alloc_氏名).Style.BackColor = Color.White
                DGV_Left.Item(1, alloc_氏名).Style.BackColor = Color.White
            Case 2
                DGV_Left.Item(0, alloc_電話).Style.BackColor = Color.White
                DGV_Left.Item(1, alloc_電話).Style.BackColor = Color.White
            Case 3
                DGV_Left.Item(0, alloc_郵便番号).Style.BackColor = Color.White
                DGV_Left.Item(1, alloc_郵便番号).Style.BackColor = Color.White
            Case 4
                DGV_Left.Item(0, alloc_都道府県).Style.BackColor = Color.White
                DGV_Left.Item(1, alloc_都道府県).Style.BackColor = Color.White
            Case 5
                DGV_Left.Item(0, alloc_住所1).Style.BackColor = Color.White
                DGV_Left.Item(1, alloc_住所1).Style.BackColor = Color.White
            Case 6
                DGV_Left.Item(0, alloc_住所2).Style.BackColor = Color.White
                DGV_Left.Item(1, alloc_住所2).Style.BackColor = Color.White
            Case 7
                DGV_Left.Item(0, alloc_氏名カナ).Style.BackColor = Color.White
                DGV_Left.Item(1, alloc_氏名カナ).Style.BackColor = Color.White
            Case 8
                DGV_Left.Item(0, alloc_メール).Style.BackColor = Color.White
                DGV_Left.Item(1, alloc_メール).Style.BackColor = Color.White
            Case 9
                DGV_Left.Item(0, alloc_FAX).Style.BackColor = Color.White
                DGV_Left.Item(1, alloc_FAX).Style.BackColor = Color.White
            Case 10
                DGV_Left.Item(0, alloc_備考).Style.BackColor = Color.White
                DGV_Left.Item(1, alloc_備考).Style.BackColor = Color.White
        End Select

    End Sub

#End Region

#Region " 実行 "

    Private Sub cmd_Execute_Click(sender As Object, e As EventArgs) Handles cmd_Execute.Click

        ' Fixed destination; the StreamWriter below opens it without append, so each run replaces
        ' the file's contents.
        OutputPath = "C:\産直サポーター\CSV_OUT\顧客データ.csv"

        '出力先のファイルが使われていない事を確認
        If CheckFileUsing(OutputPath) Then
            MessageBox.Show("出力先のファイルは使用中です。" & vbCr & "ファイルを閉じてから再実行してください。", "使用中")
            ' When the file is in use, the process ends here without writing anything.
            Environment.Exit(0)
        End If


        ' A new parser starts again at the first record, which is read as data this time.
        txtParser = New FileIO.TextFieldParser(InputPath, System.Text.Encoding.GetEncoding("shift_jis"))
        txtParser.TextFieldType = FileIO.FieldType.Delimited
        txtParser.SetDelimiters(",")

        TextFile = New System.IO.StreamWriter(OutputPath, False, System.Text.Encoding.Default)

        ' The heading line is always written; the checkbox only decides whether the input's first
        ' record is dropped.
        Write_Header_Line()
        Write_Cnt = 0

        While (Not txtParser.EndOfData)
            splittedResult = txtParser.ReadFields()
            Write_Cnt = Write_Cnt + 1
            ' Starts at -1 so that the first increment gives field index 0.
            LineCnt = -1
            ' A field past the end of a shorter record is written as "", not as the previous record's.
            str_顧客番号 = ""
            str_氏名 = ""
            str_電話 = ""
            str_郵便番号 = ""
            str_都道府県 = ""
            str_住所1 = ""
            str_住所2 = ""
            str_氏名カナ = ""
            str_メール = ""
            str_FAX = ""
            str_備考 = ""

            '行の加工
            For Each col As String In splittedResult
                LineCnt = LineCnt + 1
                ' Doubles embedded quotes: a"b becomes a""b, which stays one field once it is
                ' wrapped in the quotes added below.
                Contents = col.Replace("""", """""")
                create_Output_Line()
            Next

            ' Write_Cnt is 1 only for the first record, so with the box checked that record is
            ' read and then not written.
            If Write_Cnt = 1 And cbx_Header.Checked = True Then
                '先頭行
            Else
                '１行書込み
                TextFile.WriteLine("""" & str_顧客番号 &
                                  """,""" & str_氏名 &
                                  """,""" & str_電話 &
                                  """,""" & str_郵便番号 &
                                  """,""" & str_都道府県 &
                                  """,""" & str_住所1 &
                                  """,""" & str_住所2 &
                                  """,""" & str_氏名カナ &
                                  """,""" & str_メール &
                                  """,""" & str_FAX &
                                  """,""" & str_備考 & """")
            End If

        End While

        txtParser.Close()
        TextFile.Close()

        ' The skipped first record is not one of those written.
        If cbx_Header.Checked = True And Write_Cnt > 0 Then Write_Cnt = Write_Cnt - 1

        MessageBox.Show("お疲れ様でした。出力が完了しました。" & vbCr & vbCr &
                        "出力した件数は " & Write_Cnt.ToString & " 件です。" & vbCr &
                        "先頭行は項目見出しで、上の件数には含まれていません。", "出力 完了")

        ' The process ends after one export, so a second run needs a restart.
        Environment.Exit(0)

    End Sub

    ''' <summary>
    ''' Tests whether the file is in use by renaming it to name.BK and back; a file another process
    ''' holds open makes MoveTo throw. Any exception counts as in use. A missing file gives False.
    ''' </summary>
    Public Function CheckFileUsing(ByVal vstrFilePath As String) As Boolean
        Dim fi As New IO.FileInfo(vstrFilePath)
        ' Saved before the first MoveTo, which repoints fi at the .BK path, so the second move
        ' still knows the original name.
        Dim fn As String = fi.Name

        If Not fi.Exists Then Return False
        Try
            'ファイル名変更を試行
            fi.MoveTo(IO.Path.Combine(fi.DirectoryName, fi.Name & ".BK"))
            'もとに戻す
            fi.MoveTo(IO.Path.Combine(fi.DirectoryName, fn))
            Return False    '使われていない
        Catch ex As Exception
            Return True     '使用中
        End Try
    End Function

    Private Sub Write_Header_Line()
        ' Column order here must match the order of the fields in the WriteLine in
        ' cmd_Execute_Click.
        TextFile.WriteLine("""顧客番号"",""氏名"",""電話"",""郵便"",""都道府県"",""住所1"",""住所2"",""氏名カナ"",""メール"",""FAX"",""備考""")
    End Sub

    ''' <summary>
    ''' Stores Contents in every output field mapped to the current 0-based field index LineCnt. Two
    ''' fields mapped to the same column both get its value. A field with no mapping is never
    ''' assigned, so it stays "" and is written as "".
    ''' </summary>
    Private Sub create_Output_Line()

        If LineCnt = alloc_顧客番号 Then str_顧客番号 = Contents
        If LineCnt = alloc_氏名 Then str_氏名 = Contents
        If LineCnt = alloc_電話 Then str_電話 = Contents
        If LineCnt = alloc_郵便番号 Then str_郵便番号 = Contents
        If LineCnt = alloc_都道府県 Then str_都道府県 = Contents
        If LineCnt = alloc_住所1 Then str_住所1 = Contents
        If LineCnt = alloc_住所2 Then str_住所2 = Contents
        If LineCnt = alloc_氏名カナ Then str_氏名カナ = Contents
        If LineCnt = alloc_メール Then str_メール = Contents
        If LineCnt = alloc_FAX Then str_FAX = Contents
        If LineCnt = alloc_備考 Then str_備考 = Contents

    End Sub

#End Region

#Region " ドラッグ＆ドロップ "

    ''' <summary>
    ''' A left-button press on a data row starts a drag that carries the column's sample value; a
    ''' header row or an empty area gives row -1 and no drag starts.
    ''' </summary>
    Private Sub DGV_Left_MouseDown(sender As Object, e As MouseEventArgs) Handles DGV_Left.MouseDown

        Dim dgv As System.Windows.Forms.DataGridView = sender

        If e.Button = MouseButtons.Left Then

            Dim hti As System.Windows.Forms.DataGridView.HitTestInfo =
            dgv.HitTest(e.X, e.Y)
            'ドラッグするセルの値は何行目かを知る
            L_Row = hti.RowIndex
            'データが存在していれば
            If L_Row >= 0 Then
                'ドラッグを開始

                Contents_L = DGV_Left.Item(1, L_Row).Value

                ' DoDragDrop returns only when the drag ends, so DGV_Right_DragDrop runs meanwhile
                ' and uses the L_Row and Contents_L set just above.
                dgv.DoDragDrop(Contents_L, DragDropEffects.All)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Accepts only string data, so only drags whose data is a string can be dropped, and it shows
    ''' them as a copy.
    ''' </summary>
    Private Sub DGV_Right_DragEnter(sender As Object, e As DragEventArgs) Handles DGV_Right.DragEnter
        'ファイルがウィンドウにドラッグされた時に実行される
        If e.Data.GetDataPresent(GetType(String)) Then
            'コピーとする
            e.Effect = DragDropEffects.Copy
        Else
            '受け取れないデータの場合
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' The drop point is taken from the cursor, converted to grid coordinates, and hit-tested to
    ''' find the destination row.
    ''' </summary>
    Private Sub DGV_Right_DragDrop(sender As Object, e As DragEventArgs) Handles DGV_Right.DragDrop

        Dim dgv As System.Windows.Forms.DataGridView = sender
        'ドロップされた位置にあるセル（DataGridViewCell）を取得する
        Dim hti As System.Windows.Forms.DataGridView.HitTestInfo =
                dgv.HitTest(DGV_Right.PointToClient(Cursor.Position).X,
                            DGV_Right.PointToClient(Cursor.Position).Y)

        R_Row = hti.RowIndex
        ' A drop on the header or below the last row gives -1 and is ignored.
        If R_Row < 0 Then Exit Sub

        DGV_Right.Item(1, R_Row).Value = Contents_L

        ' Uses the L_Row set by DGV_Left_MouseDown, so a drop maps the field just as the Allocate
        ' button does, without selecting anything.
        Allocate_Number()
        Alloc_Color_Change()

    End Sub

#End Region

#Region " 説明 "

    ''' <summary>
    ''' The hovers share ToolTip1, which the designer makes in components.
    ''' </summary>
    Private Sub cmd_Input_File_MouseHover(sender As Object, e As EventArgs) Handles cmd_Input_File.MouseHover

        ' Each hover sets the same delays again and registers the text for its own control only.
        If ToolTip1 Is Nothing Then ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        ToolTip1.InitialDelay = 600
        ToolTip1.AutoPopDelay = 5000
        ToolTip1.SetToolTip(Me.cmd_Input_File, "顧客マスターに取り込む" & vbCr & "「元のファイル」を選択してください。")


    End Sub

    Private Sub cmd_Allocate_MouseHover(sender As Object, e As EventArgs) Handles cmd_Allocate.MouseHover


        If ToolTip1 Is Nothing Then ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        ToolTip1.InitialDelay = 600
        ToolTip1.AutoPopDelay = 5000
        ToolTip1.SetToolTip(Me.cmd_Allocate, "左側の項目を右側の項目に割り付けます。" & vbCr & "［割り付け］を行うと、左側の内容が右側に表示されます。" & vbCr & vbCr &
                                             "★★　ドラッグ＆ドロップ操作も可能です。")

    End Sub

    Private Sub cmd_Release_MouseHover(sender As Object, e As EventArgs) Handles cmd_Release.MouseHover


        If ToolTip1 Is Nothing Then ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        ToolTip1.InitialDelay = 600
        ToolTip1.AutoPopDelay = 5000
        ToolTip1.SetToolTip(Me.cmd_Release, "右側に割り付けた項目を解除します。" & vbCr & "右側の項目を選択して［解除］してください。")

    End Sub

    Private Sub cmd_Execute_MouseHover(sender As Object, e As EventArgs) Handles cmd_Execute.MouseHover


        If ToolTip1 Is Nothing Then ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        ToolTip1.InitialDelay = 600
        ToolTip1.AutoPopDelay = 5000
        ToolTip1.SetToolTip(Me.cmd_Execute, "データを取り込みます（インポートします）。" & vbCr & "割り付けが正しいかを確認し［実行］してください。")

    End Sub

    Private Sub cbx_Header_MouseHover(sender As Object, e As EventArgs) Handles cbx_Header.MouseHover


        If ToolTip1 Is Nothing Then ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        ToolTip1.InitialDelay = 600
        ToolTip1.AutoPopDelay = 5000
        ToolTip1.SetToolTip(Me.cbx_Header, "データの先頭行が項目名（見出し）の場合にチェックしてください。" & vbCr & "チェックされている場合は、先頭行は取り込まれません。")

    End Sub

    Private Sub cbx_Header_CheckedChanged(sender As Object, e As EventArgs) Handles cbx_Header.CheckedChanged

        '先頭行を無視するチェックボックスの色を、チェックマークのON、OFFによって変更
        If Me.cbx_Header.Checked = True Then
            ' Red shows that the first record will be dropped from the output.
            Me.cbx_Header.ForeColor = Color.Red
        Else
            Me.cbx_Header.ForeColor = Color.Black
        End If

    End Sub

#End Region

#Region " 終　了 "

    Private Sub 終了ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 終了ToolStripMenuItem.Click

        ' Closes the forms without exporting.
        Application.Exit()

    End Sub

#End Region


End Class
