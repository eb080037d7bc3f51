Imports System.Net
Imports System.Reflection
Imports Yubin_Update

''' <summary>
''' The VendorServer stand-in, run with mono on a free port over a new folder whose download
''' folder holds the date file when a date is given and the installer stand-in when asked for.
''' Disposing of it stops it.
''' </summary>
Friend Class VendorSite
    Implements IDisposable

    Friend ReadOnly Port As Integer = FreePort()
    Private ReadOnly Server As Process

    Friend Sub New(ByVal serverDate As String, ByVal installer As Boolean)
        Dim site As String = NewFolder()
        Dim download As String = IO.Directory.CreateDirectory(IO.Path.Combine(site, "software/download/SS")).FullName
        If serverDate IsNot Nothing Then IO.File.WriteAllText(IO.Path.Combine(download, "DateFile_Yubin.txt"), serverDate)
        If installer Then IO.File.Copy(IO.Path.Combine(Bin, "SS_YubinDic.exe"), IO.Path.Combine(download, "SS_YubinDic.exe"))
        Server = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" ""{1}"" {2}", IO.Path.Combine(Bin, "VendorServer.exe"), site, Port)) With {.UseShellExecute = False})
        For i As Integer = 1 To 100
            Try
                Using client As New Sockets.TcpClient("127.0.0.1", Port)
                End Using
                Exit For
            Catch ex As Sockets.SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    ''' <summary>A port on which nothing listens now.</summary>
    Friend Shared Function FreePort() As Integer
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        FreePort = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill()
        Server.Dispose()
    End Sub

End Class

Public Class YubinUpdateTests

    ''' <summary>The file name that the form keeps in a private field, such as Local_Path.</summary>
    Private Shared Function PathOf(ByVal f As Yubin_Update.Yubin_Update, ByVal field As String) As String
        Return CStr(GetType(Yubin_Update.Yubin_Update).GetField(field, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
    End Function

    ''' <summary>
    ''' Runs body on a new Yubin_Update, not yet shown, whose requests go through the proxy to a
    ''' VendorSite dated 2026/12/01.
    ''' </summary>
    Private Shared Sub OnForm(ByVal installer As Boolean, ByVal body As Action(Of Yubin_Update.Yubin_Update))
        Using site As New VendorSite("2026/12/01", installer)
            OnUi(Sub()
                     WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", site.Port)
                     Using f As New Yubin_Update.Yubin_Update()
                         body(f)
                     End Using
                 End Sub)
        End Using
    End Sub

    ''' <summary>A second start after one closed without running the update finds the same.</summary>
    <Theory>
    <InlineData("2026/11/01", True)>
    <InlineData(Nothing, True)>
    <InlineData("2026/12/01", False)>
    Public Sub StartComparesTheServersDateWithTheLocalOne(ByVal localDate As String, ByVal newer As Boolean)
        OnForm(False, Sub(f)
                          If localDate IsNot Nothing Then IO.File.WriteAllText(PathOf(f, "Local_Path"), localDate)
                          f.Show()
                          Assert.Equal(newer, f.btn_Execute.Enabled)
                          Assert.StartsWith(If(newer, "最新版の郵便番号辞書が見つかりました。", "お使いの郵便番号辞書は最新版です。"), f.lbl_msg.Text)
                          Using again As New Yubin_Update.Yubin_Update()
                              again.Show()
                              Assert.Equal(newer, again.btn_Execute.Enabled)
                          End Using
                      End Sub)
    End Sub

    ''' <summary>
    ''' Under Mono the installer is saved as one file named after Save_Path in the working folder,
    ''' while Process.Start reads Save_Path (C:\a\b\x.exe) as /a/b/x.exe: a link joins the two, as
    ''' the start command makes it.
    ''' </summary>
    <Fact>
    Public Sub ExecuteRunsTheDownloadedInstallerAndTakesTheServersDate()
        OnForm(True, Sub(f)
                         IO.File.WriteAllText(PathOf(f, "Local_Path"), "2026/11/01")
                         Dim save As String = PathOf(f, "Save_Path")
                         Dim link As String = save.Substring(2).Replace("\", "/")
                         IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(link))
                         Process.Start(New ProcessStartInfo("ln", String.Format("-sfn ""{0}"" ""{1}""", IO.Path.GetFullPath(save), link)) With {.UseShellExecute = False}).WaitForExit()
                         f.Show()
                         f.btn_Execute.PerformClick()
                         Assert.Equal(0, f.Process1.ExitCode)
                         Assert.Equal("郵便番号辞書のアップデートが" & vbCr & "完了しました。" & vbCr & vbCr & "現在の辞書は　2026/12/01　です。", f.lbl_msg.Text)
                         Assert.False(f.btn_Execute.Enabled)
                         Assert.Equal("2026/12/01", IO.File.ReadAllText(PathOf(f, "Local_Path")))
                         Assert.False(IO.File.Exists(save))
                         Assert.False(IO.File.Exists(PathOf(f, "Temp_Path")))
                     End Sub)
    End Sub

    <Fact>
    Public Sub ExecuteWithNoInstallerOnTheServerShowsErr11()
        OnForm(False, Sub(f)
                          f.Show()
                          f.btn_Execute.PerformClick()
                          Assert.StartsWith("ERR_11" & vbCr, f.lbl_msg.Text)
                      End Sub)
    End Sub

    ''' <summary>With the server down the prompt's No ends the process; a server with no date file ends it after ERR_01.</summary>
    <Theory>
    <InlineData(False, "No", "接続確認: インターネットに接続されていないか")>
    <InlineData(True, "OK", "ERR_01: サーバー上に DateFile_Yubin.txt が見つかりません。")>
    Public Sub StartErrorsEndTheProcess(ByVal serverUp As Boolean, ByVal answer As String, ByVal message As String)
        Using site As VendorSite = If(serverUp, New VendorSite(Nothing, False), Nothing)
            Dim run As Tuple(Of Integer, String) = RunChild(NewFolder(), "003-show " & answer, If(serverUp, site.Port, VendorSite.FreePort()))
            Assert.Equal(0, run.Item1)
            Assert.Equal(1, run.Item2.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length)
            Assert.StartsWith(message, run.Item2)
        End Using
    End Sub

    <Fact>
    Public Sub StartsAfterItsSplashAndQuitEndsTheProcess()
        Using site As New VendorSite("2026/12/01", False)
            Dim run As Tuple(Of Integer, String) = RunChild(NewFolder(), "003-start", site.Port)
            Assert.Equal({"shown SplashScreen1", "shown Yubin_Update"}, run.Item2.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries))
            Assert.Equal(0, run.Item1)
        End Using
    End Sub

End Class
