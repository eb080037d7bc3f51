Imports Select_Folder

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Assembly-wide parallel runs are turned off because Ui keeps one Seen list, one answer queue and
''' one working folder per process.
''' </summary>
Public Class SelectFolderTests

    ''' <summary>
    ''' A folder name that ends in a backslash, which Linux allows, takes the branch for drive
    ''' roots: the backslash is not doubled.
    ''' </summary>
    <Theory>
    <InlineData(1, "backup")>
    <InlineData(2, "root\")>
    Public Sub SaveWritesTheChosenFolderToTheCheckedSlot(ByVal slot As Integer, ByVal name As String)
        OnUi(Sub()
                 ' The relative name is created in the new working folder that OnUi has just set.
                 Dim folder As String = IO.Directory.CreateDirectory(name).FullName
                 Using f As New frm_Select_Folder()
                     f.Show()
                     If slot = 1 Then f.rbn_1.Checked = True Else f.rbn_2.Checked = True
                     f.FolderBrowserDialog1.SelectedPath = folder
                     ' OK closes the modal folder dialog and keeps the SelectedPath set above.
                     Answer("OK")
                     f.cmd_Select.PerformClick()
                     Assert.StartsWith(folder & vbCr, f.lbl_msg.Text)
                     Assert.True(f.cmd_Save.Enabled)

                     f.cmd_Save.PerformClick()
                     Assert.False(f.Visible)
                 End Using
                 Dim written As String = IO.Directory.GetFiles(".", "*BK_Path_" & slot & ".ini").Single()
                 ' The file holds the folder in quotes with exactly one trailing backslash. For
                 ' root\, TrimEnd removes its backslash and one is added back. No other .ini file
                 ' may be written.
                 Assert.Equal("""" & folder.TrimEnd("\"c) & "\""" & Environment.NewLine, IO.File.ReadAllText(written))
                 Assert.Empty(IO.Directory.GetFiles(".", "*.ini").Except({written}))
             End Sub)
    End Sub

    <Fact>
    Public Sub SelectNeedsASlotAndACancelledDialogDisablesSave()
        OnUi(Sub()
                 Using f As New frm_Select_Folder()
                     f.Show()
                     Answer("OK")
                     f.cmd_Select.PerformClick()
                     Assert.Equal({"通知: バックアップ先が選択されていません。" & vbCr & "バックアップ先１または２にチェックを入れてください。"}, Seen)

                     f.rbn_1.Checked = True
                     f.FolderBrowserDialog1.SelectedPath = Environment.CurrentDirectory
                     Answer("OK")
                     f.cmd_Select.PerformClick()
                     Assert.True(f.cmd_Save.Enabled)
                     Answer("Cancel")
                     f.cmd_Select.PerformClick()
                     Assert.False(f.cmd_Save.Enabled)
                     ' Three modal forms were met: the notice, the dialog answered OK, and the
                     ' cancelled one.
                     Assert.Equal(3, Seen.Count)
                 End Using
             End Sub)
    End Sub

End Class
