''' <summary>
''' Re-enables the main window's List item once this list closes.
''' </summary>
Public Class Form2

    Private Sub Form2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form1.ListToolStripMenuItem.Enabled = True
    End Sub

End Class
