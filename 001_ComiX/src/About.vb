''' <summary>
''' Controls are built in the designer half; only the version text and the link clicks are set here.
''' </summary>
Public Class About

    'a bit of courtesy code.
    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Print out the version on loading the form.
        lbVer.Text = Application.ProductVersion

    End Sub

    'Launch author email with default email client.
    Private Sub lbEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbEmail.Click

        Try
            ' The address here is separate from the lbEmail label text; change both together.
            System.Diagnostics.Process.Start("mailto:author@site.example")
        Catch ex As Exception
        End Try

    End Sub

    'Launch author site with default browser.
    Private Sub lbSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbSite.Click

        Try
            System.Diagnostics.Process.Start("http://www.site.example/")
        Catch ex As Exception
        End Try

    End Sub

    'Launch author forum with default browser.
    Private Sub lbForum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbForum.Click

        Try
            System.Diagnostics.Process.Start("http://www.site.example/forum/")
        Catch ex As Exception
        End Try

    End Sub

End Class
