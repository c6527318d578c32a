Imports Daily.Garfield.Reader
Imports Microsoft.Win32

''' <summary>
''' DailyGarfieldReader's jobs through its real frmDGR form. Each test starts with no cache and
''' nothing saved under HKCU\Software\DGR; the program finds the stand-in through http_proxy.
''' </summary>
Public Class DailyGarfieldReaderTests
    Implements IDisposable

    Private Reader As frmDGR

    Public Sub New()
        Reset(Cached(""))
        ' False means no exception when the key is missing, so setup and cleanup both work when
        ' nothing was ever saved.
        Registry.CurrentUser.DeleteSubKeyTree("Software\DGR", False)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Reader IsNot Nothing Then Reader.Dispose()
        Reset(Cached(""))
        Registry.CurrentUser.DeleteSubKeyTree("Software\DGR", False)
    End Sub

    Private Function Cached(ByVal Name As String) As String
        ' The cache has one folder per year and no title level, unlike ComiX's cache.
        Return Path.Combine(Here, "Garfield", Name)
    End Function

    Private Sub Open()
        Reader = New frmDGR
        Reader.Show()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub StartWithNothingSavedShowsTodaysStripAt100By100()
        ' Today's strip is named ga plus yyMMdd, inside a folder for the current year, which
        ' matches the path the server answers.
        MakeGif(Path.Combine(ServerFolder, "ga", CStr(Date.Today.Year), "ga" & Format(Date.Today, "yyMMdd") & ".gif"))
        Open()
        Assert.Equal(#6/19/1978#, Reader.gCal.MinDate)
        Assert.Equal(Date.Today, Reader.gCal.MaxDate)
        Assert.Equal(Date.Today, Reader.gCal.Value.Date)
        ' With nothing saved, the window is expected at 100, 100.
        Assert.Equal(New Point(100, 100), Reader.Location)
        Assert.True(Reader.pGarfield.Visible)
    End Sub

    <Fact>
    Public Sub ReadFetchesTheStripThroughTheStandInCachesItAndSizesTheWindow()
        MakeGif(Path.Combine(ServerFolder, "ga/2004/ga040902.gif"))
        Open()
        Assert.True(Reader.gPic.Visible)
        Reader.gCal.Value = #9/2/2004#
        Assert.True(Reader.pGarfield.Visible)
        Assert.False(Reader.gPic.Visible)
        ' The expected sizes are 610 by 257 for 600 by 179, 510 by 228 for 500 by 150, and 410 by
        ' 178 for 400 by 100. In each case the window is 10 wider and 78 taller than the strip.
        Assert.Equal(New Size(610, 257), Reader.Size)
        Assert.True(File.Exists(Cached("2004/ga040902.gif")))
        ' The cached copy is deleted before each re-read, so the button has to fetch the server's
        ' new, smaller image.
        File.Delete(Cached("2004/ga040902.gif"))
        MakeGif(Path.Combine(ServerFolder, "ga/2004/ga040902.gif"), 500, 150)
        Reader.cRead.PerformClick()
        Assert.Equal(New Size(510, 228), Reader.Size)
        File.Delete(Cached("2004/ga040902.gif"))
        MakeGif(Path.Combine(ServerFolder, "ga/2004/ga040902.gif"), 400, 100)
        Reader.mRead.PerformClick()
        Assert.Equal(New Size(410, 178), Reader.Size)
    End Sub

    <Fact>
    Public Sub ACachedStripIsShownWithoutARequest()
        ' The server folder is empty here, so the image can only come from the cache.
        MakeGif(Cached("2004/ga040903.gif"))
        Open()
        Reader.gCal.Value = #9/3/2004#
        Assert.True(Reader.pGarfield.Visible)
        Assert.Equal(New Size(600, 179), Reader.pGarfield.Image.Size)
    End Sub

    <Fact>
    Public Sub AStripTheServerLacksShowsGPic()
        MakeGif(Cached("2004/ga040903.gif"))
        Open()
        Reader.gCal.Value = #9/3/2004#
        ' The next day exists neither in the cache nor on the server, so gPic is expected in place
        ' of the strip.
        Reader.gCal.Value = #9/4/2004#
        Assert.False(Reader.pGarfield.Visible)
        Assert.True(Reader.gPic.Visible)
    End Sub

    <Fact>
    Public Sub PreviousAndNextStepADayAndHoldAtMinDateAndToday()
        Open()
        Reader.gCal.Value = #9/2/2004#
        Reader.cPreview.PerformClick()
        Assert.Equal(#9/1/2004#, Reader.gCal.Value.Date)
        Reader.mNext.PerformClick()
        Reader.cNext.PerformClick()
        Assert.Equal(#9/3/2004#, Reader.gCal.Value.Date)
        Reader.mPreview.PerformClick()
        Assert.Equal(#9/2/2004#, Reader.gCal.Value.Date)
        ' Stepping is expected to stop at MinDate going back and at today going forward.
        Reader.gCal.Value = #6/19/1978#
        Reader.cPreview.PerformClick()
        Assert.Equal(#6/19/1978#, Reader.gCal.Value.Date)
        Reader.gCal.Value = Date.Today
        Reader.cNext.PerformClick()
        Assert.Equal(Date.Today, Reader.gCal.Value.Date)
    End Sub

    <Fact>
    Public Sub AboutShowsAMessageBox()
        Open()
        Dim Caption As String = Nothing
        ' The message box blocks PerformClick. A timer on the same thread closes the last open
        ' form after 300 ms and keeps its caption. The check against Reader keeps the main window
        ' open if no box appeared.
        Dim Closer As New Timer With {.Interval = 300}
        AddHandler Closer.Tick, Sub()
                                    Closer.Stop()
                                    Dim Box As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                    If Box IsNot Reader Then Caption = Box.Text : Box.Close()
                                End Sub
        Closer.Start()
        Reader.mAbout.PerformClick()
        Assert.Equal("Daily Garfield Reader", Caption)
    End Sub

    <Fact>
    Public Sub ExitSavesTheDateAndPositionAndTheNextStartRestoresThem()
        Dim Program As Process = StartProgram("DailyGarfieldReader.exe", "Daily Garfield Reader")
        ' Keys go to a separate process as X events, so saving is checked the way a user triggers
        ' it. ctrl+p is expected to step back one day, which is why yesterday is saved.
        SendKey("Daily Garfield Reader", "ctrl+p")
        ' windowmove takes x then y, so 220 becomes Left and 180 becomes Top.
        Xdotool("windowmove " & WindowOf("Daily Garfield Reader") & " 220 180")
        ' The short pump gives the move time to take effect before exit is sent.
        Pump(500)
        SendKey("Daily Garfield Reader", "ctrl+e")
        Assert.True(Program.WaitForExit(10000))
        Dim Saved As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\DGR")
        Assert.Equal(Date.Today.AddDays(-1), CDate(Saved.GetValue("Date")))
        Assert.Equal(180, CInt(Saved.GetValue("Top")))
        Assert.Equal(220, CInt(Saved.GetValue("Left")))
        Saved.Close()
        ' A form opened in this process reads the same registry key and is expected to restore
        ' both the date and the position.
        Open()
        Assert.Equal(Date.Today.AddDays(-1), Reader.gCal.Value.Date)
        Assert.Equal(New Point(220, 180), Reader.Location)
    End Sub

End Class
