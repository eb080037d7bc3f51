Imports System.Reflection
Imports SS_Export_Addr

''' <summary>
''' The tests that stay on the form run in-process on the shared UI thread through OnUi. Those whose
''' code ends in Environment.Exit run a ChildProcess scenario through RunChild and check its exit
''' code, what it printed and the file it wrote.
''' </summary>
Public Class MainFormTests

    ''' <summary>Writes a CSV file in Shift-JIS into the working folder and chooses it with 選択.</summary>
    Friend Shared Function LoadCsv(ByVal f As MainForm, ByVal name As String) As String
        Dim path As String = IO.Path.GetFullPath(name)
        ' The header row is followed by three records. The second record quotes a field that holds
        ' a comma. The third has only two fields, the second of them with a doubled quote, so
        ' records differ in length.
        IO.File.WriteAllText(path, "番号,名前,電話,メール" & vbCrLf & "1001,山田太郎,03-1111,a@example.jp" & vbCrLf &
                             "1002,""佐藤,花子"",06-2222,b@example.jp" & vbCrLf & "1003,""小""""林""" & vbCrLf, Text.Encoding.GetEncoding("shift_jis"))
        ' The answer is queued before the click because the open dialog is modal and only the poll
        ' timer can type the path and press Open.
        Answer("Open", path)
        f.cmd_Input_File.PerformClick()
        Return path
    End Function

    ''' <summary>
    ''' The arguments are zero-based row indices in both grids, and the cell used is in column 1.
    ''' For example, left row 1 is 名前 in the CSV above.
    ''' </summary>
    Friend Shared Sub Allocate(ByVal f As MainForm, ByVal left As Integer, ByVal right As Integer)
        f.DGV_Left.CurrentCell = f.DGV_Left.Item(1, left)
        f.DGV_Right.CurrentCell = f.DGV_Right.Item(1, right)
        f.cmd_Allocate.PerformClick()
    End Sub

    <Fact>
    Public Sub SelectListsTheFirstRecordsFieldsClearsAssignmentsAndACancelChangesNothing()
        OnUi(Sub()
                 Using f As New MainForm()
                     f.Show()
                     Dim path As String = LoadCsv(f, New String("x"c, 40) & ".csv")
                     ' The 40 x's make the path long enough to be shortened. The label keeps the
                     ' first 20 and last 20 characters with " ... " between them.
                     Dim shown As String = path.Substring(0, 20) & " ... " & path.Substring(path.Length - 20)
                     ' The left grid lists the first record's fields numbered from 1, whatever the
                     ' header checkbox says.
                     Assert.Equal({"1", "番号", "2", "名前", "3", "電話", "4", "メール"},
                                  f.DGV_Left.Rows.Cast(Of DataGridViewRow).SelectMany(Function(r) {r.Cells(0).Value, r.Cells(1).Value}))
                     Assert.Equal(shown, f.lbl_Input_File_Name.Text)
                     Assert.True(f.cmd_Allocate.Enabled)

                     Answer("Cancel")
                     f.cmd_Input_File.PerformClick()
                     Assert.Equal(4, f.DGV_Left.Rows.Count)
                     Assert.Equal(shown, f.lbl_Input_File_Name.Text)

                     ' Choosing a file again drops the earlier assignment: the right cell is
                     ' emptied and whitened, and 実行 is disabled.
                     Allocate(f, 1, 3)
                     LoadCsv(f, "in.csv")
                     Assert.Equal("", f.DGV_Right.Item(1, 3).Value)
                     Assert.Equal(Drawing.Color.White, f.DGV_Right.Item(1, 3).Style.BackColor)
                     Assert.False(f.cmd_Execute.Enabled)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub AllocateCopiesTheSelectedFieldOrSaysWhatIsNotSelected()
        OnUi(Sub()
                 Using f As New MainForm()
                     f.Show()
                     LoadCsv(f, "in.csv")
                     Allocate(f, 1, 3)
                     Assert.Equal("名前", f.DGV_Right.Item(1, 3).Value)
                     Assert.Equal(Drawing.Color.PaleTurquoise, f.DGV_Left.Item(1, 1).Style.BackColor)
                     Assert.Equal(Drawing.Color.PaleTurquoise, f.DGV_Right.Item(0, 3).Style.BackColor)
                     Assert.True(f.cmd_Execute.Enabled)

                     ' Seen.Skip(1) passes over the open dialog's entry. The two messages show
                     ' that after an allocation neither side counts as selected: first the source
                     ' is missing, then, with a left cell chosen, the target.
                     Answer("OK")
                     f.cmd_Allocate.PerformClick()
                     f.DGV_Left.CurrentCell = f.DGV_Left.Item(1, 2)
                     Answer("OK")
                     f.cmd_Allocate.PerformClick()
                     Assert.Equal({"未選択: 元のデータが選択されていません。", "未選択: 割り付け先が選択されていません。"}, Seen.Skip(1))
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub DraggingALeftRowOntoARightRowAllocatesIt()
        OnUi(Sub()
                 Using f As New MainForm()
                     f.Show()
                     LoadCsv(f, "in.csv")
                     ' Each point is 10 pixels inside a cell's top-left corner, turned into screen
                     ' coordinates for xdotool. Left row 2 is 電話.
                     Dim from As Drawing.Point = f.DGV_Left.PointToScreen(f.DGV_Left.GetCellDisplayRectangle(1, 2, False).Location + New Drawing.Size(10, 10))
                     Drag(from, f.DGV_Right.PointToScreen(f.DGV_Right.GetCellDisplayRectangle(1, 4, False).Location + New Drawing.Size(10, 10)))
                     Assert.Equal("電話", f.DGV_Right.Item(1, 4).Value)
                     Assert.Equal(Drawing.Color.PaleTurquoise, f.DGV_Right.Item(1, 4).Style.BackColor)
                     Assert.True(f.cmd_Execute.Enabled)

                     ' Dropping onto the header row (row -1) allocates nothing, so only the
                     ' earlier row stays filled.
                     Drag(from, f.DGV_Right.PointToScreen(f.DGV_Right.GetCellDisplayRectangle(1, -1, False).Location + New Drawing.Size(10, 10)))
                     Assert.Equal(1, f.DGV_Right.Rows.Cast(Of DataGridViewRow).Count(Function(r) CStr(r.Cells(1).Value) <> ""))
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub ReleaseClearsTheRightRowAndWhitensItsLeftRow()
        OnUi(Sub()
                 Using f As New MainForm()
                     f.Show()
                     LoadCsv(f, "in.csv")
                     Allocate(f, 2, 5)
                     f.DGV_Right.CurrentCell = f.DGV_Right.Item(1, 5)
                     f.cmd_Release.PerformClick()
                     Assert.Equal("", f.DGV_Right.Item(1, 5).Value)
                     Assert.Equal(Drawing.Color.White, f.DGV_Right.Item(1, 5).Style.BackColor)
                     Assert.Equal(Drawing.Color.White, f.DGV_Left.Item(1, 2).Style.BackColor)

                     ' A second release of the now empty row raises the 未割当 message instead.
                     f.DGV_Right.CurrentCell = f.DGV_Right.Item(1, 5)
                     Answer("OK")
                     f.cmd_Release.PerformClick()
                     Assert.Equal({"未割当: この項目にはデータが割り当てられていません。"}, Seen.Skip(1))
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub HeaderCheckboxColourAndHoverTooltips()
        OnUi(Sub()
                 Using f As New MainForm()
                     f.Show()
                     f.cbx_Header.Checked = True
                     Assert.Equal(Drawing.Color.Red, f.cbx_Header.ForeColor)
                     f.cbx_Header.Checked = False
                     Assert.Equal(Drawing.Color.Black, f.cbx_Header.ForeColor)

                     ' OnMouseHover is protected, so it is invoked through reflection to raise
                     ' MouseHover. Each of the five controls must then have a tooltip that is not
                     ' empty and differs from the others.
                     Dim hover As MethodInfo = GetType(Control).GetMethod("OnMouseHover", BindingFlags.NonPublic Or BindingFlags.Instance)
                     Dim tips As New List(Of String)
                     For Each c As Control In {f.cmd_Input_File, f.cmd_Allocate, f.cmd_Release, f.cmd_Execute, f.cbx_Header}
                         hover.Invoke(c, {EventArgs.Empty})
                         tips.Add(f.ToolTip1.GetToolTip(c))
                     Next
                     Assert.DoesNotContain("", tips)
                     Assert.Equal(5, tips.Distinct().Count())
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' The child maps 番号, 名前 and メール, maps 電話 and releases it again, then runs 実行.
    ''' </summary>
    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub ExecuteWritesTheMappedFieldsAndEndsTheProcess(ByVal header As Boolean)
        Dim folder As String = NewFolder()
        ' The child loads in.csv and sets the header checkbox to the scenario's argument. It
        ' allocates 番号, 名前 and メール to rows 0, 1 and 8 and 電話 to row 8 of the right grid, releases
        ' right row 2, confirms with OK, and clicks 実行. Exit code 0 means the program, not
        ' ChildProcess, ended the process.
        Dim run As Tuple(Of Integer, String) = RunChild(folder, "002-export " & header)
        Assert.Equal(0, run.Item1)
        Dim records As New List(Of String) From {
            """顧客番号"",""氏名"",""電話"",""郵便"",""都道府県"",""住所1"",""住所2"",""氏名カナ"",""メール"",""FAX"",""備考""",
            """番号"",""名前"","""","""","""","""","""","""",""メール"","""",""""",
            """1001"",""山田太郎"","""","""","""","""","""","""",""a@example.jp"","""",""""",
            """1002"",""佐藤,花子"","""","""","""","""","""","""",""b@example.jp"","""",""""",
            """1003"",""小""""林"","""","""","""","""","""","""","""","""","""""}
        ' With the header checked, the first CSV row is not exported. With it unchecked, it is
        ' written as a record. The count is then 4 records instead of 3, and records.Count - 1
        ' gives the number in the completion message.
        If header Then records.RemoveAt(1)
        Assert.Equal(records, IO.File.ReadAllLines(IO.Directory.GetFiles(folder, "*顧客データ.csv").Single(), Text.Encoding.Default))
        Assert.Contains("出力 完了: お疲れ様でした。出力が完了しました。" & vbCr & vbCr & "出力した件数は " & (records.Count - 1) & " 件です。", run.Item2)
    End Sub

    <Fact>
    Public Sub ExecuteStopsWhenTheOutputIsInUse()
        Dim folder As String = NewFolder()
        Assert.Equal(0, RunChild(folder, "002-export True").Item1)
        Dim output As String = IO.Directory.GetFiles(folder, "*顧客データ.csv").Single()
        Dim before As String = IO.File.ReadAllText(output)
        ' A file named like the output plus ".BK" already present makes the second run report 使用中.
        ' The run writes nothing and leaves the earlier output as it was.
        IO.File.WriteAllText(output & ".BK", "")
        Dim run As Tuple(Of Integer, String) = RunChild(folder, "002-export False")
        Assert.Equal(0, run.Item1)
        Assert.Contains("使用中: 出力先のファイルは使用中です。", run.Item2)
        Assert.DoesNotContain("出力 完了", run.Item2)
        Assert.Equal(before, IO.File.ReadAllText(output))
    End Sub

    <Fact>
    Public Sub StartsAfterItsSplashAndFileQuitEndsIt()
        Dim run As Tuple(Of Integer, String) = RunChild(NewFolder(), "002-start")
        ' Exit code 3 and "returned" show that app.Run came back to ChildProcess after the File
        ' menu's first item closed MainForm.
        Assert.Equal({"shown SplashScreen1", "shown MainForm", "returned"}, run.Item2.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries))
        Assert.Equal(3, run.Item1)
    End Sub

End Class
