''' <summary>
''' Shows the comic strip for the date picked in a calendar control, and keeps a local cache of
''' downloaded images under the application folder. Loading the form restores the last date and
''' window position from the current user's registry key, then shows that date's strip. Date
''' changes, the previous/next buttons and the menu items all lead into cRead_Click. That routine
''' loads the cached GIF if it exists, or downloads it into a per-year folder first, and then sizes
''' the window to the image. Exiting or closing writes the date and position back to the same key.
''' </summary>
Public Class frmDGR

    <STAThread()> _
    Public Shared Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New frmDGR)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub frmDGR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dgr As Microsoft.Win32.RegistryKey
        Try
            ' The range is set before the saved date is restored, so a saved value outside it
            ' throws here and the Catch skips the rest of loading.
            gCal.MinDate = #6/19/1978#
            gCal.MaxDate = Date.Today
            ' Creating and at once closing the key makes sure it exists, so the read-only
            ' OpenSubKey below does not return Nothing on first run.
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\DGR").Close()
            dgr = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\DGR", False)

            ' Missing values fall back to today and to 100 pixels. Assigning the date can raise
            ' ValueChanged, which already reads a strip.
            gCal.Value = dgr.GetValue("Date", Date.Today)
            Me.Top = dgr.GetValue("Top", 100)
            Me.Left = dgr.GetValue("Left", 100)

            dgr.Close()

            ' The strip is read explicitly because an unchanged date raises no ValueChanged.
            cRead_Click(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cAbout.Click
        Try

            MsgBox("Daily Garfield Reader v" & Application.ProductVersion & vbCrLf & _
            "Programmer: ZalneVio" & vbCrLf & _
            "WebSite: http://zalnevio.example  " & vbCrLf & _
            "Email: contact@zalnevio.example", MsgBoxStyle.Information, "Daily Garfield Reader")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cRead.Click
        Dim ImageFile As String         'Image file name
        Dim ImageDir As String          'Download Directory
        Dim GURL As String              'Garfield Image URL
        Dim wC As System.Net.WebClient  'Web Client
        ' The previous image is kept so it is released only after the replacement has been
        ' assigned.
        Dim Shown As Image = pGarfield.Image    'Strip shown before

        Try

            GURL = "http://images.ucomics.com/comics/ga/"
            ' For 7 March 2005, ImageDir is "2005/" and ImageFile is "ga050307.gif". The same pair
            ' names both the download URL and the cached file path.
            ImageDir = gCal.Value.Date.Year & "/"
            ImageFile = "ga" & Format(gCal.Value.Date, "yyMMdd") & ".gif"

            wC = New System.Net.WebClient
            If System.IO.File.Exists(Application.StartupPath & "\Garfield\" & ImageDir & "\" & ImageFile) Then
                gPic.Visible = False
                pGarfield.Visible = True
                ' Reading the bytes into a MemoryStream, rather than using Image.FromFile, leaves
                ' the cached file unlocked.
                pGarfield.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(Application.StartupPath & "\Garfield\" & ImageDir & "\" & ImageFile)))
            ElseIf System.IO.File.Exists(Application.StartupPath & "\Garfield\" & ImageDir & "\" & ImageFile) = False Then
                ' DownloadFile does not create directories, so a missing year folder is created
                ' before downloading.
                If System.IO.Directory.Exists(Application.StartupPath & "\Garfield\" & ImageDir) Then
                    wC.DownloadFile(GURL & ImageDir & ImageFile, Application.StartupPath & "\Garfield\" & ImageDir & "\" & ImageFile)
                ElseIf System.IO.Directory.Exists(Application.StartupPath & "\Garfield\" & ImageDir) = False Then
                    System.IO.Directory.CreateDirectory(Application.StartupPath & "\Garfield\" & ImageDir)
                    wC.DownloadFile(GURL & ImageDir & ImageFile, Application.StartupPath & "\Garfield\" & ImageDir & "\" & ImageFile)
                End If
                gPic.Visible = False
                pGarfield.Visible = True
                pGarfield.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(Application.StartupPath & "\Garfield\" & ImageDir & "\" & ImageFile)))
            End If

            ' The window follows the image size, so a 600-by-200 strip gives a 610-by-278 form.
            Me.Width = pGarfield.Image.PhysicalDimension.Width + 10
            Me.Height = pGarfield.Image.PhysicalDimension.Height + 78

            ' The strip shown before is released once the new one is in place.
            If Shown IsNot Nothing Then Shown.Dispose()

        Catch ex As Exception
            ' Any failure, such as a date with no strip or no network, hides the picture box and
            ' shows gPic instead.
            pGarfield.Visible = False
            gPic.Visible = True
        End Try
    End Sub

    Private Sub cExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cExit.Click
        Dim dgr As Microsoft.Win32.RegistryKey
        Try
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\DGR").Close()
            dgr = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\DGR", True)

            ' These are the values the load routine reads back on the next start.
            dgr.SetValue("Date", gCal.Value)
            dgr.SetValue("Top", Me.Top)
            dgr.SetValue("Left", Me.Left)

            dgr.Close()

            End
        Catch ex As Exception
            ' If saving fails, the form is disposed instead of ending the process.
            Me.Dispose(True)
        End Try
    End Sub

    Private Sub frmDGR_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Try
            ' Closing the window saves state through the same path as the Exit button.
            cExit_Click(sender, e)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub gCal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gCal.ValueChanged
        Try
            cRead_Click(sender, e)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cPreview.Click
        Try
            ' Steps one day back through OLE Automation dates. A result below MinDate throws and
            ' is ignored, so the date stays unchanged. Otherwise ValueChanged reads the new strip.
            gCal.Value = Date.FromOADate(gCal.Value.ToOADate - 1)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cNext.Click
        Try
            ' Past MaxDate, which is today, the step throws and is ignored.
            gCal.Value = Date.FromOADate(gCal.Value.ToOADate + 1)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mPreview.Click
        ' Each menu item forwards to its matching button handler.
        cPreview_Click(sender, e)
    End Sub

    Private Sub mNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mNext.Click
        cNext_Click(sender, e)
    End Sub

    Private Sub mRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mRead.Click
        cRead_Click(sender, e)
    End Sub

    Private Sub mAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mAbout.Click
        cAbout_Click(sender, e)
    End Sub

    Private Sub mExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mExit.Click
        cExit_Click(sender, e)
    End Sub

End Class
