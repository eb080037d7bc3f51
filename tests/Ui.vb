Imports System.Reflection
Imports System.Threading

''' <summary>
''' Drives the programs' forms as a person would, under Xvfb: a timer answers each modal form
''' (a message box or a dialog) that the code opens, and what ends in Environment.Exit runs in a
''' child process (see ChildProcess).
''' </summary>
Friend Module Ui

    ''' <summary>"caption: text" of each modal form met, in order.</summary>
    Friend ReadOnly Seen As New List(Of String)
    Private ReadOnly Answers As New Queue(Of String())
    Private WithEvents Poll As System.Windows.Forms.Timer
    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private UiThread As Thread
    ''' <summary>The folder of this assembly and of the programs that it references.</summary>
    Friend ReadOnly Bin As String = IO.Path.GetDirectoryName(New Uri(GetType(Ui).Assembly.CodeBase).LocalPath)

    ''' <summary>
    ''' Queues the answer to the next modal form: the button to click, after typing fileName into a
    ''' file dialog's name box when one is given. A modal form with no answer queued is closed.
    ''' </summary>
    Friend Sub Answer(ByVal button As String, Optional ByVal fileName As String = Nothing)
        If Poll Is Nothing Then Poll = New System.Windows.Forms.Timer() With {.Interval = 100, .Enabled = True}
        Answers.Enqueue(New String() {button, fileName})
    End Sub

    Private Sub Poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Poll.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Seen.Add(f.Text & ": " & If(text Is Nothing, "", text.GetValue(f)))
            Console.WriteLine(Seen.Last())
            If Answers.Count = 0 Then
                f.Close()
                Return
            End If
            Dim a() As String = Answers.Dequeue()
            For Each box As ComboBox In f.Controls.OfType(Of ComboBox)()
                If a(1) IsNot Nothing AndAlso box.DropDownStyle = ComboBoxStyle.DropDown Then box.Text = a(1)
            Next
            f.Controls.OfType(Of Button)().First(Function(b) b.Text = a(0)).PerformClick()
            Return
        Next
    End Sub

    ''' <summary>
    ''' Runs a test body in a new working folder on the one thread that owns every form, and
    ''' rethrows its failure.
    ''' </summary>
    Friend Sub OnUi(ByVal body As Action)
        If UiThread Is Nothing Then
            UiThread = New Thread(Sub()
                                      For Each job As Action In Work.GetConsumingEnumerable()
                                          job()
                                      Next
                                  End Sub) With {.IsBackground = True}
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        Work.Add(Sub()
                     Seen.Clear()
                     Answers.Clear()
                     Environment.CurrentDirectory = NewFolder()
                     Try
                         body()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Drags with the left mouse button from one screen point onto another through xdotool,
    ''' while the forms take their events.
    ''' </summary>
    Friend Sub Drag(ByVal from As Drawing.Point, ByVal onto As Drawing.Point)
        Dim mouse As Process = Process.Start("xdotool", String.Format(
            "mousemove --sync {0} {1} mousedown 1 sleep 0.3 mousemove {2} {3} sleep 0.3 mousemove {4} {5} sleep 0.3 mouseup 1",
            from.X, from.Y, (from.X + onto.X) \ 2, onto.Y, onto.X, onto.Y))
        For i As Integer = 1 To 300
            Application.DoEvents()
            If mouse.HasExited Then Exit For
            Thread.Sleep(20)
        Next
        Application.DoEvents()
    End Sub

    Friend Function NewFolder() As String
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "tests-" & Guid.NewGuid().ToString("N"))).FullName
    End Function

    ''' <summary>
    ''' Runs a ChildProcess scenario with mono in the folder, http_proxy pointing at the port when
    ''' one is given, and returns its exit code and what it printed.
    ''' </summary>
    Friend Function RunChild(ByVal folder As String, ByVal scenario As String, Optional ByVal proxyPort As Integer = 0) As Tuple(Of Integer, String)
        Dim info As New ProcessStartInfo("mono", """" & IO.Path.Combine(Bin, "Tests.exe") & """ " & scenario) With {
            .WorkingDirectory = folder, .UseShellExecute = False, .RedirectStandardOutput = True}
        If proxyPort > 0 Then info.EnvironmentVariables("http_proxy") = "http://127.0.0.1:" & proxyPort
        Using p As Process = Process.Start(info)
            Dim output As Tasks.Task(Of String) = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(60000) Then p.Kill()
            p.WaitForExit()
            Return Tuple.Create(p.ExitCode, output.Result)
        End Using
    End Function

End Module
