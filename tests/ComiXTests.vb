Imports ComiX
Imports INISettings
Imports System.Net
Imports System.Threading

''' <summary>
''' ComiX's jobs through its real GUI form. Each test starts with no cache and a settings.ini whose
''' [PROXY] points at the comics server stand-in.
''' </summary>
Public Class ComiXTests
    Implements IDisposable

    ''' <summary>
    ''' Set by Open, or directly by the closing test; Dispose disposes it only when a test created
    ''' one, so tests that never open a window still clean up.
    ''' </summary>
    Private Main As GUI
    ''' <summary>
    ''' Helpers notes that both programs keep their settings in Application.StartupPath, which is
    ''' Here, so the form reads the file written here.
    ''' </summary>
    Private ReadOnly SettingsFile As String = Path.Combine(Here, "settings.ini")

    Public Sub New()
        ' Cached("") is the ComiX cache root. Reset deletes it along with every strip in the
        ' server folder, so each test starts with nothing cached and nothing to serve.
        Reset(Cached(""))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a snapshot first, so disposing an About window does not change the
        ' collection while the loop walks it.
        For Each Window As Form In Application.OpenForms.OfType(Of About).ToList
            Window.Dispose()
        Next
        If Main IsNot Nothing Then Main.Dispose()
        ' Reset runs again after the form is disposed, so strips the test fetched or cached are
        ' gone before the next test starts.
        Reset(Cached(""))
        ' File.Delete does nothing when the file is missing, so this also works for tests that
        ' never wrote settings.
        File.Delete(SettingsFile)
    End Sub

    ''' <summary>A [PROXY] section that sends every request through localhost on that port.</summary>
    Private Function ProxySection(ByVal OnPort As Integer) As String
        ' Every line ends in vbLf, so whatever follows starts on its own line. ProxySection(8080)
        ' gives the four lines [PROXY], UseProxy=True, Address=localhost and Port=8080.
        Return "[PROXY]" & vbLf & "UseProxy=True" & vbLf & "Address=localhost" & vbLf & "Port=" & OnPort & vbLf
    End Function

    Private Function Cached(ByVal Name As String) As String
        ' With an empty Name this is the cache root. Strips sit below it as title/year/file, under
        ' the title name rather than the server's short code.
        Return Path.Combine(Here, "ComiX", Name)
    End Function

    ''' <summary>Writes settings.ini with the title, the date and More, then shows the window.</summary>
    Private Sub Open(ByVal Title As String, ByVal Day As Date, Optional ByVal More As String = "", Optional ByVal Proxy As String = Nothing)
        ' If(Proxy, ...) uses a caller's section when one is given, or else the shared server's
        ' port. The date is written as yyyy-MM-dd. More follows CalendarValue directly, so its
        ' leading lines stay in [USR] until it opens another section.
        File.WriteAllText(SettingsFile, If(Proxy, ProxySection(Port)) & "[USR]" & vbLf & "ComboBoxValue=" & Title & vbLf & "CalendarValue=" & Day.ToString("yyyy-MM-dd") & vbLf & More)
        Main = New GUI
        Main.Show()
        ' DoEvents lets the shown form handle its pending messages, so the assertions that follow
        ' see it after its first load.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub ShowsAStripFetchedThroughTheStandInAndCachesIt()
        ' PadTo 2560 makes the served file exactly 2560 bytes. The test expects 2560 / 1024 = 2.50
        ' followed by " kb", and MakeGif's default 600 by 179 image.
        MakeGif(Path.Combine(ServerFolder, "ga/2004/ga040902.gif"), PadTo:=2560)
        Open("Garfield", #9/2/2004#)
        Assert.Equal("ga040902.gif", Main.tsFileName.Text)
        Assert.Equal(FormatNumber(2.5, 2) & " kb", Main.tsFileSize.Text)
        Assert.Equal("600x179", Main.tsFileX.Text)
        Assert.Equal(" ComiX .:: Garfield by Jim Davis ::. ", Main.Text)
        ' 608 by 253 is the window size expected for a 600 by 179 strip. The closing test reads
        ' the same two numbers back from [GUI].
        Assert.Equal(New Size(608, 253), Main.Size)
        ' The cached copy must keep all 2560 bytes, so the zero padding has to come through the
        ' proxy unchanged.
        Assert.Equal(2560, New FileInfo(Cached("Garfield/2004/ga040902.gif")).Length)
    End Sub

    <Fact>
    Public Sub AProxyThatAsksForCredentialsGetsTheUserNameAndPassword()
        MakeGif(Path.Combine(ServerFolder, "ga/2004/ga040902.gif"))
        ' This listener acts as a proxy that asks for Basic credentials. It hands a request to the
        ' comics server's Answer only when the header matches the user name and password written
        ' into [PROXY] below.
        Dim Proxy As New HttpListener
        Dim ProxyPort As Integer = FreePort()
        Proxy.Prefixes.Add("http://+:" & ProxyPort & "/")
        Proxy.Start()
        ' The loop ends only when GetContext throws, which Proxy.Close later causes. The empty
        ' Catch lets the background thread end quietly.
        Dim Answer As New Thread(Sub()
                                     Try
                                         Do
                                             Dim Context As HttpListenerContext = Proxy.GetContext()
                                             ' A Basic credential is the Base64 of user:password
                                             ' in ASCII, which is the same pair Open writes.
                                             If Context.Request.Headers("Proxy-Authorization") = "Basic " & Convert.ToBase64String(Text.Encoding.ASCII.GetBytes("reader:secret")) Then
                                                 ComicsServer.ComicsServer.Answer(Context, ServerFolder)
                                             Else
                                                 ' A 407 status with a Proxy-Authenticate header is
                                                 ' the standard HTTP challenge. The client must
                                                 ' repeat the request with Proxy-Authorization.
                                                 Context.Response.StatusCode = 407
                                                 Context.Response.AddHeader("Proxy-Authenticate", "Basic realm=""comics""")
                                                 Context.Response.Close()
                                             End If
                                         Loop
                                     Catch ex As Exception
                                     End Try
                                 End Sub) With {.IsBackground = True}
        Answer.Start()
        ' The window opens on a day the server lacks. Moving to the served day then forces a
        ' request through this proxy. Domain is left empty.
        Open("Garfield", #9/1/2004#, Proxy:=ProxySection(ProxyPort) & "UserName=reader" & vbLf & "Password=secret" & vbLf & "Domain=" & vbLf)
        Main.MC.Value = #9/2/2004#
        ' Since only requests with matching credentials get the strip, the file name asserted next
        ' proves the credentials were sent.
        Proxy.Close()
        Assert.Equal("ga040902.gif", Main.tsFileName.Text)
    End Sub

    <Theory>
    <InlineData(1024, 1, " b")>
    <InlineData(1048577, 1048576, " mb")>
    Public Sub SizeTextIsInBytesUpTo1024AndInMegabytesPast1048576(ByVal Bytes As Integer, ByVal Unit As Integer, ByVal Suffix As String)
        MakeGif(Cached("Garfield/2004/ga040902.gif"), PadTo:=Bytes)
        Open("Garfield", #9/2/2004#)
        Assert.Equal(FormatNumber(Bytes / Unit, 2) & Suffix, Main.tsFileSize.Text)
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    Public Sub ACachedFileOf0Or1ByteIsRemovedAndShowsNothing(ByVal Bytes As Integer)
        Directory.CreateDirectory(Cached("Garfield/2004"))
        ' New Byte(Bytes - 1) {} holds Bytes zeros: New Byte(-1) {} is empty and New Byte(0) {}
        ' has one byte.
        File.WriteAllBytes(Cached("Garfield/2004/ga040902.gif"), New Byte(Bytes - 1) {})
        Open("Garfield", #9/2/2004#)
        ' A cached file this small is expected to be deleted, leaving no file name and no image.
        Assert.False(File.Exists(Cached("Garfield/2004/ga040902.gif")))
        Assert.Equal("", Main.tsFileName.Text)
        Assert.Null(Main.pCS.Image)
    End Sub

    <Fact>
    Public Sub ALetterHeadingShowsNothing()
        MakeGif(Cached("Garfield/2004/ga040902.gif"))
        Open("Garfield", #9/2/2004#)
        ' The item is a letter heading, not a title, so picking it is expected to clear the image
        ' and the file name.
        Main.tsCB.SelectedItem = "»»» G «««"
        Assert.Null(Main.pCS.Image)
        Assert.Equal("", Main.tsFileName.Text)
        ' With a heading chosen, back is expected to jump to MinDate and next to today.
        Main.tsBack.PerformClick()
        Assert.Equal(Main.MC.MinDate, Main.MC.Value.Date)
        Main.tsNext.PerformClick()
        Assert.Equal(Date.Today, Main.MC.Value.Date)
    End Sub

    <Fact>
    Public Sub ASundayOnlyTitleLoadsOnlyOnSundays()
        ' Both days are cached, so the empty file name on the weekday comes from the Sunday rule,
        ' not from a missing file.
        MakeGif(Cached("5thWave/2004/fw040905.gif"))
        MakeGif(Cached("5thWave/2004/fw040906.gif"))
        Open("5th Wave", #9/6/2004#)
        Assert.Equal("", Main.tsFileName.Text)
        Main.MC.Value = #9/5/2004#
        Assert.Equal("fw040905.gif", Main.tsFileName.Text)
    End Sub

    <Fact>
    Public Sub BackAndNextSkipADayTheServerLacksAndNextStopsAtToday()
        ' Only the days on either side are cached and the server folder is empty. Back is expected
        ' to pass over the middle day and leave no cache file for it.
        MakeGif(Cached("Garfield/2004/ga040901.gif"))
        MakeGif(Cached("Garfield/2004/ga040903.gif"))
        Open("Garfield", #9/3/2004#)
        Main.tsBack.PerformClick()
        Assert.Equal(#9/1/2004#, Main.MC.Value.Date)
        Assert.False(File.Exists(Cached("Garfield/2004/ga040902.gif")))
        ' The menu and toolbar forms of next and back are both used, and each is expected to skip
        ' the missing day the same way.
        Main.mmNext.PerformClick()
        Assert.Equal(#9/3/2004#, Main.MC.Value.Date)
        Main.mmBack.PerformClick()
        Assert.Equal(#9/1/2004#, Main.MC.Value.Date)
        Main.tsNext.PerformClick()
        Assert.Equal(#9/3/2004#, Main.MC.Value.Date)
        Main.mmToday.PerformClick()
        Assert.Equal(Date.Today, Main.MC.Value.Date)
        Main.tsToday.PerformClick()
        ' Next on today is expected to stay on today.
        Main.tsNext.PerformClick()
        Assert.Equal(Date.Today, Main.MC.Value.Date)
    End Sub

    <Fact>
    Public Sub SlideShowStepsInTheChosenDirectionAtTheInterval()
        For Each Day As String In {"1", "2", "3"}
            MakeGif(Cached("Garfield/2004/ga04090" & Day & ".gif"))
        Next
        Open("Garfield", #9/3/2004#)
        ' Setting the text is expected to change the interval at once, in milliseconds. An empty
        ' text later is expected to give 10000.
        Main.tsInt.Text = "300"
        Assert.Equal(300, Main.TM.Interval)
        ' The slide show steps back by default, as the checked tsBack shows.
        Main.tsSSon.PerformClick()
        Assert.True(Main.TM.Enabled)
        Assert.True(Main.tsBack.Checked)
        Assert.False(Main.tsSSBon.Visible)
        ' Pump returns as soon as the date changes, or after five seconds. With a 300 ms interval
        ' the date is expected to be exactly one step away when it returns.
        Pump(5000, Function() Main.MC.Value.Date <> #9/3/2004#)
        Assert.Equal(#9/2/2004#, Main.MC.Value.Date)
        Main.tsSSnext.PerformClick()
        Assert.True(Main.tsNext.Checked)
        Pump(5000, Function() Main.MC.Value.Date <> #9/2/2004#)
        Assert.Equal(#9/3/2004#, Main.MC.Value.Date)
        ' The menu item turns the slide show off, and the off state shows tsSSBon again.
        Main.mmSlideShow.PerformClick()
        Assert.False(Main.TM.Enabled)
        Assert.True(Main.tsSSBon.Visible)
        Main.tsSSBon.PerformClick()
        Assert.True(Main.TM.Enabled)
        Main.tsSSBoff.PerformClick()
        Assert.False(Main.TM.Enabled)
        Main.tsInt.Text = ""
        Assert.Equal(10000, Main.TM.Interval)
    End Sub

    <Fact>
    Public Sub CopyPutsTheShownStripOnTheClipboard()
        MakeGif(Cached("Garfield/2004/ga040902.gif"))
        Open("Garfield", #9/1/2004#)
        ' Clearing first means a later ContainsImage result can only come from the copy. On the
        ' first day no strip is shown, so that copy is expected to put nothing there.
        Clipboard.Clear()
        Main.mmCopy.PerformClick()
        Assert.False(Clipboard.ContainsImage())
        Main.MC.Value = #9/2/2004#
        Main.mmCopy.PerformClick()
        Assert.True(Clipboard.ContainsImage())
    End Sub

    <Fact>
    Public Sub LoadSettingsReadsTheWindowUserAndKeySections()
        ' More continues [USR] with Interval, then opens [GUI] and [KEY]. Back is stored as the
        ' integer of Keys.Control Or Keys.B.
        Open("Ziggy", #9/2/2004#, "Interval=5000" & vbLf & "[GUI]" & vbLf & "uiTop=120" & vbLf & "uiLeft=130" & vbLf & "uiTopMost=False" & vbLf &
             "uiShowProgressBar=False" & vbLf & "[KEY]" & vbLf & "Back=" & CInt(Keys.Control Or Keys.B) & vbLf)
        ' Point takes left then top, so uiLeft 130 and uiTop 120 give (130, 120).
        Assert.Equal(New Point(130, 120), Main.Location)
        Assert.False(Main.TopMost)
        Assert.False(Main.tsPB.Visible)
        Assert.Equal("Ziggy", Main.tsCB.SelectedItem)
        Assert.Equal(5000, Main.TM.Interval)
        Assert.Equal(Keys.Control Or Keys.B, Main.mmBack.ShortcutKeys)
        ' [KEY] has no Next line, so mmNext is expected to keep Ctrl+Right.
        Assert.Equal(Keys.Control Or Keys.Right, Main.mmNext.ShortcutKeys)
    End Sub

    <Fact>
    Public Sub ClosingTheWindowSavesTheSettingsForTheNextStartAndDeletesTheCache()
        MakeGif(Path.Combine(ServerFolder, "zi/2004/zi040902.gif"))
        ' Unlike Open, [USR] comes first and [PROXY] last. DelCache=True is expected to make
        ' closing remove the cache.
        File.WriteAllText(SettingsFile, "[USR]" & vbLf & "ComboBoxValue=Ziggy" & vbLf & "CalendarValue=2004-09-02" & vbLf & "Interval=7000" & vbLf & "DelCache=True" & vbLf & ProxySection(Port))
        ' wmctrl needs a running window manager to close a window. openbox is started, and Pump
        ' waits up to ten seconds until wmctrl -m prints something.
        Using WindowManager As Process = Process.Start(New ProcessStartInfo("openbox") With {.UseShellExecute = False, .RedirectStandardError = True})
            Pump(10000, Function() Run("wmctrl", "-m") <> "")
            ' StartProgram returns only after the ComiX window is visible and a further pause, so
            ' the strip is expected to be cached by then.
            Dim Program As Process = StartProgram("ComiX.exe", "ComiX")
            Assert.True(File.Exists(Cached("Ziggy/2004/zi040902.gif")))
            ' wmctrl -c asks the window to close as a user would, so the program's own closing
            ' path runs. WaitForExit then allows ten seconds.
            Run("wmctrl", "-c ComiX")
            Assert.True(Program.WaitForExit(10000))
            WindowManager.Kill()
        End Using
        ' The whole cache root is expected to be gone, as DelCache=True asks.
        Assert.False(Directory.Exists(Cached("")))
        Dim Saved As New INIFile(SettingsFile)
        Assert.Equal("Ziggy", Saved.getValue("USR", "ComboBoxValue", ""))
        Assert.Equal(#9/2/2004#, CDate(Saved.getValue("USR", "CalendarValue", "")))
        Assert.Equal("7000", Saved.getValue("USR", "Interval", ""))
        Assert.Equal("608", Saved.getValue("GUI", "uiWidth", ""))
        Assert.Equal("253", Saved.getValue("GUI", "uiHeight", ""))
        ' This form is built in the test process from the saved file. The cache was deleted, so
        ' the strip it shows must come from the server again.
        Main = New GUI
        Main.Show()
        Assert.Equal(New Point(CInt(Saved.getValue("GUI", "uiLeft", "")), CInt(Saved.getValue("GUI", "uiTop", ""))), Main.Location)
        Assert.Equal("Ziggy", Main.tsCB.SelectedItem)
        Assert.Equal(#9/2/2004#, Main.MC.Value.Date)
        Assert.Equal("zi040902.gif", Main.tsFileName.Text)
    End Sub

    <Fact>
    Public Sub AboutOpensWithTheVersion()
        Open("Garfield", #9/2/2004#)
        ' The two controls' bounds must not overlap in the opened window.
        Assert.False(Main.MC.Bounds.IntersectsWith(Main.tsHelp.Bounds))
        Main.tsAbout.PerformClick()
        ' Single fails if none or more than one About is open. Dispose closes it after the test.
        Dim Window As About = Application.OpenForms.OfType(Of About).Single
        Assert.True(Window.Visible)
        Assert.Equal(Application.ProductVersion, Window.lbVer.Text)
    End Sub

End Class

Public Class INIFileTests

    ''' <summary>
    ''' The name comes from a new Guid in the temp folder, so each instance gets its own file.
    ''' </summary>
    Private ReadOnly Name As String = Path.Combine(Path.GetTempPath(), "settings-" & Guid.NewGuid.ToString & ".ini")

    <Fact>
    Public Sub GetValueGivesTheDefaultForAMissingFileSectionOrKey()
        Dim Settings As New INIFile(Name)
        Assert.Equal("d", Settings.getValue("GUI", "uiTop", "d"))
        ' Spaces around the equals sign are trimmed, and section and key match in any case, so gui
        ' and UITOP still give 5.
        File.WriteAllText(Name, "[GUI]" & vbLf & "uiTop = 5" & vbLf)
        Assert.Equal("d", Settings.getValue("USR", "uiTop", "d"))
        Assert.Equal("d", Settings.getValue("GUI", "uiLeft", "d"))
        Assert.Equal("5", Settings.getValue("gui", "UITOP", "d"))
        File.Delete(Name)
    End Sub

    <Fact>
    Public Sub SetValueCreatesThenUpdatesAKey()
        Dim Settings As New INIFile(Name)
        ' The first call creates [GUI] with uiTop=1. [USR] is missing, so it is appended with
        ' Interval. uiLeft is inserted after GUI's last non-blank line, ahead of [USR]. The last
        ' call replaces uiTop's line in place, which gives the asserted order.
        Settings.setValue("GUI", "uiTop", "1")
        Settings.setValue("USR", "Interval", "3")
        Settings.setValue("GUI", "uiLeft", "2")
        Settings.setValue("GUI", "uiTop", "4")
        Assert.Equal({"[GUI]", "uiTop=4", "uiLeft=2", "[USR]", "Interval=3"}, File.ReadAllLines(Name))
        File.Delete(Name)
    End Sub

End Class
