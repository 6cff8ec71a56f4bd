''' <summary>
''' Shows one voltmeter reading in a small window, driven by Timer1. On each tick a raw reading in
''' tenths of a volt is turned into the shown value C, and the code updates the highest value F, the
''' lowest value H and their spread J. Each change is added to a newest-first text log in strList3.
''' The raw reading is taken from the public G when the 8-bit item on Form1 is checked, and
''' otherwise from bytes 1 and 2 of the public buffer, so these must be filled before a tick. C is
''' shared by the log check, the min/max reset and the Form9 limit labels.
''' </summary>
Public Class Form5
    'Voltmeter 3
    Public C As Double
    Public F, G, meterCode, J As Double
    Private A, B, D As Integer
    ''' <summary>
    ''' H starts at 1024 so the first reading is lower and becomes the minimum; F starts at 0, so
    ''' the first non-negative reading becomes the maximum.
    ''' </summary>
    Private H As Double = 1024
    Dim frameText As String
    Public buffer() As Byte
    ''' <summary>
    ''' Counts log entries; while it is zero, the next entry first adds a header naming the mode.
    ''' </summary>
    Public listCount3 As Integer = 0
    Dim CC As Integer = 1
    Dim portClosed As Integer = 0
    Public strList3 As String


    Private Sub AlwaysOnTopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlwaysOnTopToolStripMenuItem.Click
        ' Sets the top-most state of this window and of Form6 together, following the menu check.
        If AlwaysOnTopToolStripMenuItem.CheckState = CheckState.Unchecked Then
            AlwaysOnTopToolStripMenuItem.Checked = True
            Me.TopMost = True
            Form6.TopMost = True
        Else
            AlwaysOnTopToolStripMenuItem.Checked = False
            Me.TopMost = False
            Form6.TopMost = False
        End If
    End Sub

    Private Sub VisibleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisibleToolStripMenuItem.Click
        ' The four opacity items act as one exclusive choice: each handler checks its own item,
        ' clears the other three and sets 100, 80, 60 or 40 percent.
        VisibleToolStripMenuItem.Checked = True
        VisibleToolStripMenuItem1.Checked = False
        VisibleToolStripMenuItem2.Checked = False
        VisibleToolStripMenuItem3.Checked = False
        Me.Opacity = 1
    End Sub

    Private Sub VisibleToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisibleToolStripMenuItem1.Click
        VisibleToolStripMenuItem.Checked = False
        VisibleToolStripMenuItem1.Checked = True
        VisibleToolStripMenuItem2.Checked = False
        VisibleToolStripMenuItem3.Checked = False
        Me.Opacity = 0.8
    End Sub

    Private Sub VisibleToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisibleToolStripMenuItem2.Click
        VisibleToolStripMenuItem.Checked = False
        VisibleToolStripMenuItem1.Checked = False
        VisibleToolStripMenuItem2.Checked = True
        VisibleToolStripMenuItem3.Checked = False
        Me.Opacity = 0.6
    End Sub

    Private Sub VisibleToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisibleToolStripMenuItem3.Click
        VisibleToolStripMenuItem.Checked = False
        VisibleToolStripMenuItem1.Checked = False
        VisibleToolStripMenuItem2.Checked = False
        VisibleToolStripMenuItem3.Checked = True
        Me.Opacity = 0.4
    End Sub

    Private Sub NameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameToolStripMenuItem.Click
        ' Switches the window height between 130 and 112 pixels along with the check mark.
        If NameToolStripMenuItem.Checked = False Then
            NameToolStripMenuItem.Checked = True
            Me.Height = 130
        Else
            NameToolStripMenuItem.Checked = False
            Me.Height = 112
        End If
    End Sub

    Private Sub ShowListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowListToolStripMenuItem.Click
        Form6.Show()
        ' Disabled while the list is shown; the title carries the entry count, for example "List 3
        ' . . . 4".
        ShowListToolStripMenuItem.Enabled = False
        Form6.TextBox1.Text = strList3
        Form6.Text = "List 3 . . . " & listCount3
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer stops itself, so each enable handles exactly one reading.
        Timer1.Enabled = False
        If Form1.ADC8bitToolStripMenuItem.CheckState = CheckState.Checked Then
            ' G and C*10 are both in tenths, so a reading is logged only when it differs from the
            ' value last shown. Entries are prepended, and the header is prepended before the
            ' first entry, so it stays at the bottom: a first reading of 52 gives "time  -  5.2
            ' ---------- 8 bit ----------".
            If G <> (C * 10) Then
                If listCount3 = 0 Then strList3 = "---------- 8 bit ----------" & strList3
                listCount3 = listCount3 + 1
                strList3 = TimeOfDay & "  -  " & (G / 10) & " " & strList3
            End If
            C = G / 10
            ' Reads the width before (D) and after (A) the text change and moves the label left by
            ' A-D, so its right edge stays put when it resizes: width 30 to 38 at X 100 gives X
            ' 92.
            D = Label1.Size.Width
            Label1.Text = C & "v"
            A = Label1.Size.Width
            B = Label1.Location.X
            Label1.Location = New Point(B - (A - D), 0)


            If F < C Then
                F = C
                D = Label2.Size.Width
                Label2.Text = F & "v"
                A = Label2.Size.Width
                B = Label2.Location.X
                Label2.Location = New Point(B - (A - D), 12)
            End If

            If H > C Then
                H = C
                D = Label3.Size.Width
                Label3.Text = H & "v"
                A = Label3.Size.Width
                B = Label3.Location.X
                Label3.Location = New Point(B - (A - D), 50)
            End If

            ' Spread between maximum and minimum, worked in tenths and then divided by 10.
            J = (F * 10) - (H * 10)
            D = Label8.Size.Width
            Label8.Text = (J / 10) & "v"
            A = Label8.Size.Width
            B = Label8.Location.X
            Label8.Location = New Point(B - (A - D), 12)
        Else
            ' buffer(1) holds the top bits of a 10-bit reading and buffer(2) the low byte:
            ' buffer(1)=2 and buffer(2)=10 give 522, shown as 52.2v. Any other buffer(1) value
            ' uses buffer(2) alone.
            If buffer(1) = 1 Then
                G = 256 + buffer(2)
            ElseIf buffer(1) = 2 Then
                G = 512 + buffer(2)
            ElseIf buffer(1) = 3 Then
                G = 768 + buffer(2)
            Else
                G = buffer(2)
            End If


            If G <> (C * 10) Then
                If listCount3 = 0 Then strList3 = "--------- 10 bit ---------" & strList3
                listCount3 = listCount3 + 1
                strList3 = TimeOfDay & "  -  " & (G / 10) & " " & strList3
            End If
            C = G / 10
            D = Label1.Size.Width
            Label1.Text = C & "v"
            A = Label1.Size.Width
            B = Label1.Location.X
            Label1.Location = New Point(B - (A - D), 0)


            If F < C Then
                F = C
                D = Label2.Size.Width
                Label2.Text = F & "v"
                A = Label2.Size.Width
                B = Label2.Location.X
                Label2.Location = New Point(B - (A - D), 12)
            End If

            If H > C Then
                H = C
                D = Label3.Size.Width
                Label3.Text = H & "v"
                A = Label3.Size.Width
                B = Label3.Location.X
                Label3.Location = New Point(B - (A - D), 50)
            End If
        End If


        ' Runs in both modes, so in 8-bit mode the spread label is written a second time with the
        ' same value.
        J = (F * 10) - (H * 10)
        D = Label8.Size.Width
        Label8.Text = (J / 10) & "v"
        A = Label8.Size.Width
        B = Label8.Location.X
        Label8.Location = New Point(B - (A - D), 12)

        ' While Form7 is visible, Form9 shows the reading minus and plus Form7.G tenths: C=5.2 and
        ' Form7.G=3 give 4.9 and 5.5. Otherwise those labels are blanked, disabled and recoloured.
        If Form7.Visible Then
            Form9.Label12.Enabled = True
            Form9.Label25.Enabled = True
            Form9.Label12.Text = ((C * 10) - Form7.G) / 10
            Form9.Label25.Text = ((C * 10) + Form7.G) / 10
        Else
            Form9.Label12.Text = "- - -"
            Form9.Label25.Text = "- - -"
            Form9.Label12.Enabled = False
            Form9.Label25.Enabled = False
            Form9.Label12.BackColor = Color.LemonChiffon
            Form9.Label25.BackColor = Color.LemonChiffon
        End If
    End Sub

    Private Sub ResetMinmaxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetMinMaxToolStripMenuItem.Click
        ' Restarts tracking from the current reading, so the maximum, the minimum and the next
        ' spread all begin at C.
        F = C
        D = Label2.Size.Width
        Label2.Text = F & "v"
        A = Label2.Size.Width
        B = Label2.Location.X
        Label2.Location = New Point(B - (A - D), 12)

        H = C
        D = Label3.Size.Width
        Label3.Text = H & "v"
        A = Label3.Size.Width
        B = Label3.Location.X
        Label3.Location = New Point(B - (A - D), 50)
    End Sub

    Private Sub Form5_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Undoes this window's effects elsewhere: it re-enables its menu entry on Form1, clears
        ' and recolours the Form9 labels, and closes the list window.
        Form1.Voltmeter3ToolStripMenuItem.Enabled = True
        Form9.Label12.Text = "- - -"
        Form9.Label12.Enabled = False
        Form9.Label25.Text = "- - -"
        Form9.Label25.Enabled = False
        Form9.Label12.BackColor = Color.LemonChiffon
        Form9.Label25.BackColor = Color.LemonChiffon
        Form9.Label8.BackColor = Color.LemonChiffon
        Form9.Label21.BackColor = Color.LemonChiffon
        Form6.Close()
    End Sub

End Class
