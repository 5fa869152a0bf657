''' <summary>
''' Main window: one menu item opens the connection form inside it as an MDI child, another shows
''' the product name and version.
''' </summary>
Public Class Form1

    Private Sub XNUCLEOSHIELDSToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles XNUCLEOSHIELDSToolStripMenuItem.Click
        ' My.Forms supplies one shared default instance, so repeated clicks bring up the same
        ' window instead of opening new copies.
        My.Forms.frm_X_NUCLEO_CONNECTION.MdiParent = Me
        My.Forms.frm_X_NUCLEO_CONNECTION.Show()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox(My.Application.Info.ProductName & " version " & My.Application.Info.Version.ToString, MsgBoxStyle.Information, "About")
    End Sub
End Class
