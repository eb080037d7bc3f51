''' <summary>
''' Lets the user pick a drive or folder and store it as backup destination 1 or 2, each kept in its
''' own ini file and chosen by radio buttons. Accepting a folder in the dialog sets str_Target_Path
''' and enables Save, while cancelling the dialog clears the path and disables Save. Saving wraps
''' the path in quotes with a trailing backslash, overwrites the chosen file with that single line,
''' and closes the form.
''' </summary>
Public Class frm_Select_Folder
    Dim str_Target_Path As String
    Dim str_FileName_1 As String = "C:\産直サポーター\各種設定\BK_Path_1.ini"         ' データの書き込み先（１）
    Dim str_FileName_2 As String = "C:\産直サポーター\各種設定\BK_Path_2.ini"         ' データの書き込み先（２）
    Dim TextFile As System.IO.StreamWriter

    Private Sub cmd_Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Select.Click
        ' This check runs before the dialog opens, so a folder is never picked without knowing
        ' which of the two files it will go to.
        If rbn_1.Checked = False And rbn_2.Checked = False Then
            MessageBox.Show("バックアップ先が選択されていません。" + vbCr + "バックアップ先１または２にチェックを入れてください。", "通知")
            Exit Sub
        End If

        ' 選択ペインの設定
        With FolderBrowserDialog1
            .Description = "ドライブ／フォルダーを選択してください。"
            .RootFolder = Environment.SpecialFolder.MyComputer
            .ShowNewFolderButton = True
        End With

        ' 選択ペインの表示
        Dim dResult As DialogResult = FolderBrowserDialog1.ShowDialog()

        ' 選択後の処理
        If dResult = Windows.Forms.DialogResult.OK Then
            lbl_msg.Text = FolderBrowserDialog1.SelectedPath + vbCr + "上のドライブ／フォルダーが選択されました。" + vbCr +
                            "これでよければ［保存］してください。"
            str_Target_Path = FolderBrowserDialog1.SelectedPath
            cmd_Save.Enabled = True
        Else
            str_Target_Path = ""
            cmd_Save.Enabled = False
        End If
    End Sub

    Private Sub cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Save.Click
        ' For example, C:\Data becomes "C:\Data\" with the quotes included, while a drive root
        ' such as D:\ already ends in a backslash and becomes "D:\".
        If str_Target_Path.Substring(str_Target_Path.Length - 1, 1) <> "\" Then
            str_Target_Path = ControlChars.Quote + str_Target_Path + "\" + ControlChars.Quote     ' にしてからファイル書き込み
        Else
            str_Target_Path = ControlChars.Quote + str_Target_Path + ControlChars.Quote           ' にしてからファイル書き込み
        End If

        If rbn_1.Checked Then
            ' テキストファイルの上書き
            TextFile = New System.IO.StreamWriter(path:=str_FileName_1, append:=False, encoding:=System.Text.Encoding.Default)
            'テキストファイルに書込む
            TextFile.WriteLine(str_Target_Path)
            '閉じる
            TextFile.Close()
            Me.Close()

        ElseIf rbn_2.Checked Then
            ' テキストファイルの上書き
            TextFile = New System.IO.StreamWriter(path:=str_FileName_2, append:=False, encoding:=System.Text.Encoding.Default)
            'テキストファイルに書込む
            TextFile.WriteLine(str_Target_Path)
            '閉じる
            TextFile.Close()
            Me.Close() ''          NO.2

        Else
            MessageBox.Show("ボタンが選択されていません。", "通知")
        End If


    End Sub

    Private Sub cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Cancel.Click
        ' Closing here leaves both ini files untouched.
        Me.Close()

    End Sub
End Class
