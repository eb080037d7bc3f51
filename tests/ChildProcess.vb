''' <summary>
''' The entry point of a child process that a test starts (Ui.RunChild) for code that ends in
''' Environment.Exit. It runs the scenario named by its first argument and ends with 3 if the
''' program's code returns to it.
''' </summary>
Module ChildProcess

    Sub Main(ByVal args() As String)
        Select Case args(0)
        End Select
        Environment.Exit(3)
    End Sub

End Module
