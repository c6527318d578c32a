Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Shared by all tests: the comics server stand-in runs on a free port in this process, serving a
''' temporary folder, and http_proxy points at it before anything asks for the default proxy.
''' Both programs keep their cache and settings in Application.StartupPath, which is this folder.
''' </summary>
Public Module Helpers

    Public ReadOnly ServerFolder As String = Path.Combine(Path.GetTempPath(), "comics-" & Process.GetCurrentProcess.Id)
    Public ReadOnly Port As Integer = FreePort()
    Public ReadOnly Here As String = Application.StartupPath

    Sub New()
        Directory.CreateDirectory(ServerFolder)
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Directory.Delete(ServerFolder, True)
        Environment.SetEnvironmentVariable("http_proxy", "http://localhost:" & Port)
        Dim Server As New Thread(Sub() ComicsServer.ComicsServer.Main({CStr(Port), ServerFolder}))
        Server.IsBackground = True
        Server.Start()
        Thread.Sleep(500)
    End Sub

    Public Function FreePort() As Integer
        Dim Probe As New TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        FreePort = CType(Probe.LocalEndpoint, IPEndPoint).Port
        Probe.Stop()
    End Function

    ''' <summary>Writes a light GIF of the given size, padded with zero bytes up to PadTo.</summary>
    Public Sub MakeGif(ByVal FileName As String, Optional ByVal Width As Integer = 600, Optional ByVal Height As Integer = 179, Optional ByVal PadTo As Integer = 0)
        Directory.CreateDirectory(Path.GetDirectoryName(FileName))
        Using Strip As New Bitmap(Width, Height)
            Strip.Save(FileName, Imaging.ImageFormat.Gif)
        End Using
        If PadTo > 0 Then
            Using Stream As New FileStream(FileName, FileMode.Open)
                Stream.SetLength(PadTo)
            End Using
        End If
    End Sub

    ''' <summary>Runs the message loop for a while, or until Done, so timers tick and windows paint.</summary>
    Public Sub Pump(ByVal Milliseconds As Integer, Optional ByVal Done As Func(Of Boolean) = Nothing)
        Dim Until As Date = Now.AddMilliseconds(Milliseconds)
        Do While Now < Until AndAlso Not (Done IsNot Nothing AndAlso Done())
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Runs a program of the tests' folder as a child process under Mono and waits until its window is shown.</summary>
    Public Function StartProgram(ByVal Exe As String, ByVal Title As String) As Process
        StartProgram = Process.Start(New ProcessStartInfo("mono", Path.Combine(Here, Exe)) With {.UseShellExecute = False})
        Xdotool("search --sync --onlyvisible --name """ & Title & """")
        Pump(1500)
    End Function

    Public Function Xdotool(ByVal Arguments As String) As String
        Return Run("xdotool", Arguments)
    End Function

    ''' <summary>Runs a tool from Debian's packages and returns what it printed.</summary>
    Public Function Run(ByVal Tool As String, ByVal Arguments As String) As String
        Using Child As Process = Process.Start(New ProcessStartInfo(Tool, Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Run = Child.StandardOutput.ReadToEnd.Trim
            Child.WaitForExit()
        End Using
    End Function

    ''' <summary>The X window of the first window with that title.</summary>
    Public Function WindowOf(ByVal Title As String) As String
        Return Xdotool("search --name """ & Title & """").Split(CChar(vbLf))(0)
    End Function

    ''' <summary>Sends an X key event, such as ctrl+e, to the first window with that title.</summary>
    Public Sub SendKey(ByVal Title As String, ByVal Key As String)
        Xdotool("key --window " & WindowOf(Title) & " " & Key)
    End Sub

    ''' <summary>Removes a program's cache folder and the stand-in's strips.</summary>
    Public Sub Reset(ByVal CacheFolder As String)
        If Directory.Exists(CacheFolder) Then Directory.Delete(CacheFolder, True)
        For Each Strip As String In Directory.GetFiles(ServerFolder, "*", SearchOption.AllDirectories)
            File.Delete(Strip)
        Next
    End Sub

End Module
