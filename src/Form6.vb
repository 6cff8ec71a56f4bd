''' <summary>
''' Re-enables the third meter's Show list item once this closes.
''' </summary>
Public Class Form6

    Private Sub Form6_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form5.ShowListToolStripMenuItem.Enabled = True
    End Sub

End Class
