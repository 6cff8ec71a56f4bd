''' <summary>
''' Re-enables the second meter's Show list item once this closes.
''' </summary>
Public Class Form4

    Private Sub Form4_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form3.ShowListToolStripMenuItem.Enabled = True
    End Sub

End Class
