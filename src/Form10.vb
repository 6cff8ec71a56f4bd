''' <summary>
''' Shows the main meter's reading and those of the three extra meter windows on each timer tick,
''' blanking any closed one, and re-enables the main window's Levels item once it closes.
''' </summary>
Public Class Form10

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each meter's current reading, C; a meter whose window is not open shows "- - -".
        Label1.Text = Form1.C & "v"
        If Form3.Visible Then Label2.Text = Form3.C & "v" Else Label2.Text = "- - -"
        If Form5.Visible Then Label3.Text = Form5.C & "v" Else Label3.Text = "- - -"
        If Form7.Visible Then Label4.Text = Form7.C & "v" Else Label4.Text = "- - -"
    End Sub

    Private Sub Form10_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form1.LevelsToolStripMenuItem.Enabled = True
    End Sub

End Class
