Public Class Main
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Main is the startup form; hidden, it leaves only the tray icon.
        Me.Visible = False
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Form1.Show()
    End Sub

    Private Sub QuitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitToolStripMenuItem.Click
        ' Mono's NotifyIcon leaves itself out of components, so Main's Dispose would not remove it;
        ' left to its finalizer, it reaches X after the program has shut X down.
        Me.NotifyIcon1.Dispose()
        ' Closing Main ends the application, since shutdown follows the main form.
        Me.Close()
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Form1.Show()
    End Sub
End Class
