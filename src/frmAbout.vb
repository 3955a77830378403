Public Class frmAbout

    Private Sub objLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles objLink.LinkClicked
        ' The shell opens the URL in the default browser.
        System.Diagnostics.Process.Start("http://www.toolmaker.example/")
    End Sub

    Private Sub picDonate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDonate.Click
        System.Diagnostics.Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_s-xclick&hosted_button_id=YOUR_BUTTON_ID")
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        ' Close ends ShowDialog and gives the main window back; each open shows a new frmAbout.
        Close()
    End Sub
End Class
