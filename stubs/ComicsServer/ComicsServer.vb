' Stand-in for the comics image server (images.ucomics.com), which can't be reached here.
' Usage: mono ComicsServer.exe <port> <folder>
' It listens on the port and answers GET /comics/<code>/<year>/<file> with <folder>/<code>/<year>/<file>
' as image/gif, or 404 when there is no such file. The programs reach it as their HTTP proxy, so the
' request line carries the full address and only its path is used.
Imports System.IO
Imports System.Net

Public Module ComicsServer

    Public Sub Main(ByVal args() As String)
        Dim Listener As New HttpListener
        Listener.Prefixes.Add("http://+:" & args(0) & "/")
        Listener.Start()
        Console.WriteLine("Serving " & Path.GetFullPath(args(1)) & " on port " & args(0))
        Do
            Answer(Listener.GetContext(), args(1))
        Loop
    End Sub

    ''' <summary>Answers one request with the strip of the folder that its path names, or 404.</summary>
    Public Sub Answer(ByVal Context As HttpListenerContext, ByVal Folder As String)
        Dim Parts() As String = Context.Request.Url.AbsolutePath.Split("/"c)
        Dim FileName As String = ""
        If Parts.Length = 5 AndAlso Parts(1) = "comics" Then FileName = Path.Combine(Folder, Parts(2), Parts(3), Parts(4))
        If File.Exists(FileName) Then
            Dim Data() As Byte = File.ReadAllBytes(FileName)
            Context.Response.ContentType = "image/gif"
            Context.Response.ContentLength64 = Data.Length
            Context.Response.OutputStream.Write(Data, 0, Data.Length)
        Else
            Context.Response.StatusCode = 404
        End If
        Console.WriteLine(Context.Request.Url.AbsolutePath & " " & Context.Response.StatusCode)
        Context.Response.Close()
    End Sub

End Module
