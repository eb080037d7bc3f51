Imports System.Net
Imports System.IO

''' <summary>
''' Holds the form that compares a server-side dictionary date file with a local copy and, when the
''' server text is greater, downloads and runs the postal code dictionary installer.
''' </summary>
Public Class Yubin_Update

    ''' <summary>
    ''' Loop flag for Check_Connection; it is set only after a retried connection check succeeds.
    ''' </summary>
    Dim Connected_Yes As Boolean = False

    Private Save_Path As String = "C:\産直サポーター\各種設定\SS_YubinDic.exe"
    ''' <summary>
    ''' Server date file is downloaded here and kept until a successful update copies it over
    ''' Local_Path.
    ''' </summary>
    Private Temp_Path As String = "C:\産直サポーター\各種設定\Server_Info.txt"
    Private Server_Info As String
    Private Local_Path As String = "C:\産直サポーター\各種設定\DateFile_Yubin.txt"
    Private Local_Info As String
    Private TextFile As StreamReader
    ''' <summary>
    ''' One WebClient serves both the date file download and the installer download.
    ''' </summary>
    Dim client As New WebClient()

    ''' <summary>
    ''' Order matters: the connection check runs before any download, and Get_Server_Info must fill
    ''' Server_Info and Temp_Path before the comparison and before btn_Execute_Click copies
    ''' Temp_Path.
    ''' </summary>
    Private Sub Yubin_Update_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TopMost = True

        '回線チェック
        Check_Connection()

        ' サーバー情報をテンポラリーデータフォルダーにコピーし、日付を読み込む
        Get_Server_Info()

        ' ローカル情報を読み込む
        Get_Local_Info()

        ' 文字色を青に : 未更新のときの色
        lbl_msg.ForeColor = Color.Blue

        ' 更新があるかどうかチェックする
        If Server_Info > Local_Info Then
            ' This is a string comparison, so server text "12" against local "11" enables the
            ' update. When no local file existed, Local_Info stays Nothing, which VB compares as
            ' an empty string, so any non-empty server text counts as newer.
            btn_Execute.Enabled = True
            lbl_msg.Text = "最新版の郵便番号辞書が見つかりました。" & vbCr & vbCr & "アップデートできます。"

        Else
            btn_Execute.Enabled = False
            lbl_msg.Text = "お使いの郵便番号辞書は最新版です。" & vbCr & vbCr & "アップデートする必要はありません。"

        End If

    End Sub

    Private Sub Get_Server_Info()

        ' サーバー情報を取得する
        Try
            client.DownloadFile("http://sample-vendor.example/software/download/SS/DateFile_Yubin.txt", Temp_Path)
        Catch ex As Exception
            MessageBox.Show("サーバー上に DateFile_Yubin.txt が見つかりません。" & vbCr & "サンプル商会にご連絡ください。", "ERR_01")
            ' Ends the whole process at once, so Load never reaches the comparison without server
            ' data.
            Environment.Exit(0)
        End Try
        'Load DateFile.txt as Server_Info
        TextFile = New System.IO.StreamReader(Temp_Path, System.Text.Encoding.Default)

        Server_Info = TextFile.ReadToEnd()
        TextFile.Close()

    End Sub

    Private Sub Get_Local_Info()

        ' ローカル情報を読み込む
        ' ローカルに DateFile_Yubin.txt があるときは取り込む
        ' なければ空のローカル情報を作る（サーバー情報は更新を実行したときにコピーする）

        If File.Exists(Local_Path) Then
            'Load DateFile.txt as Local_Info
            TextFile = New System.IO.StreamReader(Local_Path, System.Text.Encoding.Default)

            Local_Info = TextFile.ReadToEnd()
            TextFile.Close()

        Else
            ' Creates an empty file so Local_Path exists on later runs; Local_Info is left Nothing
            ' for this run.
            File.WriteAllText(Local_Path, "")

        End If

    End Sub

    Private Sub btn_Execute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Execute.Click

        lbl_msg.Text = "ダウンロード中・・・・・"
        ' Repaints the label before the synchronous download blocks the UI thread.
        Refresh()
        ' サーバー上に SS_YubinDic.exe があるときはダウンロードして上書き保存し、なければサーバーエラーメッセージを表示する
        Try
            client.DownloadFile("http://sample-vendor.example/software/download/SS/SS_YubinDic.exe", Save_Path)
        Catch Ex As Exception
            lbl_msg.Text = "ERR_11" & vbCr & "SS_Program_Only.exe がサーバー上に見つかりません。" & vbCr & "サンプル商会にご連絡ください。"
            Refresh()
            Exit Sub
        End Try

        ' ダウンロードした郵便番号辞書のプロセスを起動する
        Process1.StartInfo.FileName = Save_Path
        ' WaitForExit then blocks the form until the downloaded installer finishes.
        Process1.Start()

        ' プロセスが終了するまで待つ
        Process1.WaitForExit()

        '文字色を青に : 更新が終了したときの色
        lbl_msg.ForeColor = Color.Blue

        ' プロセスが終了した時点でメッセージを表示し、Local_DateFile を取り込む
        lbl_msg.Text = "郵便番号辞書のアップデートが" & vbCr & "完了しました。" & vbCr & vbCr & "現在の辞書は　" & Server_Info & "　です。"
        btn_Execute.Enabled = False
        Refresh()

        'いったん既存の Local_DateFile をクリアし、新しい Local_DateFile を保存する
        File.Delete(Local_Path)
        ' Deleting first is needed because File.Copy without overwrite throws when the destination
        ' exists. After the copy, the next launch compares equal text and keeps the button
        ' disabled.
        File.Copy(Temp_Path, Local_Path)

        '終わったら古い Yubin.exeとServer_Infoは削除する
        File.Delete(Save_Path)
        ' Runs after the copy, since Temp_Path is the source of the new local date file.
        File.Delete(Temp_Path)

    End Sub

    ''' <summary>
    ''' Returns at once if the first check succeeds; otherwise it asks the user repeatedly until a
    ''' check succeeds or the user answers No, which exits the process.
    ''' </summary>
    Private Sub Check_Connection()

        ' インターネット接続チェック
        If IsInternetConnected() Then Exit Sub

        ' 接続が完了するまで無限ループ
        While Not Connected_Yes
            ' 接続されていないか、あるいはサーバーのホームページが返ってこない。
            If MessageBox.Show("インターネットに接続されていないか、あるいは" & vbCr & "サンプル商会のサーバーが停止している可能性があります。" & vbCr & "再試行しますか？", "接続確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' Waits one second before retrying the check.
                System.Threading.Thread.Sleep(1000)
                If IsInternetConnected() Then
                    Connected_Yes = True
                End If

            Else
                Environment.Exit(0)
            End If
        End While

    End Sub

    ''' <summary>
    ''' Sends a HEAD request to the server root; any exception, including an error status that makes
    ''' GetResponse throw, yields False. Finally closes the response whether or not it succeeded.
    ''' </summary>
    Public Shared Function IsInternetConnected() As Boolean

        Dim url As String = "http://sample-vendor.example"
        Dim req As System.Net.HttpWebRequest = Nothing
        Dim res As System.Net.HttpWebResponse = Nothing

        Try
            req = DirectCast(System.Net.HttpWebRequest.Create(url), Net.HttpWebRequest)

            req.Method = "HEAD" 'HTTPの処理をHEADに変える（HEADだけ取得する）

            '結果を得る
            res = DirectCast(req.GetResponse(), System.Net.HttpWebResponse)

            'HEADで取れればインターネットに接続できるとする

            Return True

        Catch

            ' 例外が発生した場合は、インターネットに接続されていない

            Return False

        Finally

            'リソースの開放
            If res IsNot Nothing Then res.Close()

        End Try

    End Function

    Private Sub btn_Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Quit.Click

        ' Exits the process directly rather than only closing the form.
        Environment.Exit(0)

    End Sub
End Class
