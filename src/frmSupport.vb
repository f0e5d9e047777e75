''' <summary>
''' Support form whose website link opens the link's own text in the browser.
''' </summary>
Public Class frmSupport


    Private Sub llWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles llWebsite.Click
        System.Diagnostics.Process.Start("IExplore.exe", llWebsite.Text)
    End Sub
End Class
