Imports Microsoft.VisualBasic.ApplicationServices

''' <summary>
''' The entry point of a child process that a test starts (Ui.RunChild) for code that ends in
''' Environment.Exit. It runs the scenario named by its first argument in the working folder,
''' prints what it meets, and ends with 3 if the program's code returns to it.
''' </summary>
Module ChildProcess

    Sub Main(ByVal args() As String)
        Select Case args(0)
            Case "002-export"
                Dim f As New SS_Export_Addr.MainForm()
                f.Show()
                MainFormTests.LoadCsv(f, "in.csv")
                f.cbx_Header.Checked = CBool(args(1))
                For Each pair() As Integer In {({0, 0}), ({1, 1}), ({3, 8}), ({2, 2})}
                    MainFormTests.Allocate(f, pair(0), pair(1))
                Next
                f.DGV_Right.CurrentCell = f.DGV_Right.Item(1, 2)
                f.cmd_Release.PerformClick()
                Answer("OK")
                f.cmd_Execute.PerformClick()
            Case "002-start"
                Start(New SS_Export_Addr.My.MyApplication(), "MainForm",
                      Sub(f) f.MainMenuStrip.Items.OfType(Of ToolStripMenuItem).Single(Function(m) m.Text = "File").DropDownItems(0).PerformClick())
            Case "003-show"
                Answer(args(1))
                Dim f As New Yubin_Update.Yubin_Update()
                f.Show()
            Case "003-start"
                Start(New Yubin_Update.My.MyApplication(), "Yubin_Update", Sub(f) CType(f, Yubin_Update.Yubin_Update).btn_Quit.PerformClick())
        End Select
        Console.WriteLine("returned")
        Environment.Exit(3)
    End Sub

    ''' <summary>
    ''' Runs a program as it starts itself, prints the name of each form that it shows, and hands
    ''' the form named main, once shown, to act.
    ''' </summary>
    Private Sub Start(ByVal app As WindowsFormsApplicationBase, ByVal main As String, ByVal act As Action(Of Form))
        Dim shown As New List(Of String)
        Dim poll As New System.Windows.Forms.Timer() With {.Interval = 100, .Enabled = True}
        AddHandler poll.Tick, Sub()
                                  For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                      If Not f.Visible OrElse shown.Contains(f.Name) Then Continue For
                                      shown.Add(f.Name)
                                      Console.WriteLine("shown " & f.Name)
                                      If f.Name <> main Then Continue For
                                      poll.Stop()
                                      act(f)
                                  Next
                              End Sub
        app.Run(New String() {})
    End Sub

End Module
