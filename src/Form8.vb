''' <summary>
''' Re-enables the fourth meter's Show list item once this closes.
''' </summary>
Public Class Form8

    Private Sub Form8_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form7.ShowListToolStripMenuItem.Enabled = True
    End Sub

End Class
