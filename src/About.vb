''' <summary>
''' About dialog that writes a line to the shared log list when it closes, and hands a fixed link
''' target to the operating system when its link is clicked.
''' </summary>
Public Class About
    Private Sub About_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Catch our close event
        Log.LogListBox.Items.Add("About - Closing " & vbCrLf)
    End Sub
    Private Sub WebsiteLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles WebsiteLinkLabel.LinkClicked
        ' Process.Start passes the string to the shell, which opens it with whatever handler is
        ' registered for its scheme.
        Process.Start("STEAMID:00000000000000000")
    End Sub
End Class
