' Stand-in for the vendor's download server, which cannot be reached here.
' Serves the files of the folder named on the command line at their URL paths (GET and HEAD),
' answers 200 for a folder and 404 for a path with no file, at the given port.
' YubinUpdate reaches it through http_proxy=http://127.0.0.1:PORT.
' Usage: VendorServer.exe FOLDER PORT
Imports System.IO
Imports System.Net

Module VendorServer

    Sub Main(ByVal args() As String)
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://+:" & args(1) & "/")
        listener.Start()
        Console.WriteLine("VendorServer: serving " & args(0) & " on port " & args(1))
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim local As String = Path.Combine(args(0), Uri.UnescapeDataString(context.Request.Url.AbsolutePath).TrimStart("/"c))
            If File.Exists(local) Then
                Dim body() As Byte = File.ReadAllBytes(local)
                context.Response.ContentLength64 = body.Length
                If context.Request.HttpMethod <> "HEAD" Then context.Response.OutputStream.Write(body, 0, body.Length)
            ElseIf Not Directory.Exists(local) Then
                context.Response.StatusCode = 404
            End If
            context.Response.Close()
        Loop
    End Sub

End Module
