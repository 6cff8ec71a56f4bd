''' <summary>
''' Toggles whether this window stays on top from its own menu item, keeping the item's check mark
''' and TopMost in step, and re-enables the main window's Operations item when it closes.
''' </summary>
Public Class Form9

    Private Sub AlwaysOnTopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlwaysOnTopToolStripMenuItem.Click
        If AlwaysOnTopToolStripMenuItem.CheckState = CheckState.Unchecked Then
            AlwaysOnTopToolStripMenuItem.Checked = True
            Me.TopMost = True
        Else
            AlwaysOnTopToolStripMenuItem.Checked = False
            Me.TopMost = False
        End If
    End Sub

    Private Sub Form9_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form1.OperationsToolStripMenuItem.Enabled = True
    End Sub

End Class
