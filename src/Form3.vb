''' <summary>
''' Shows one voltmeter reading with its running maximum, minimum and spread, and keeps a
''' time-stamped log of changed readings. On each Timer1 tick the raw reading G, in tenths of a
''' volt, is either used as it stands (8-bit mode, chosen on Form1) or built from buffer (10-bit
''' mode). It is then converted to volts in C, checked against the maximum F and minimum H, and
''' written to labels that stay right-aligned. The same tick fills Form9 with C plus and minus the G
''' values of Form5 and Form7, or blanks those labels when those forms are hidden. Menu handlers set
''' topmost, opacity and height, open the log in Form4 and reset the extremes; closing blanks
''' Form9's labels, re-enables a Form1 menu item and closes Form4.
''' </summary>
Public Class Form3

    ''' <summary>
    ''' C is the current reading in volts, F the running maximum, G the raw reading in tenths and J
    ''' the spread in tenths.
    ''' </summary>
    Public C, F, G, meterCode, J As Double
    ''' <summary>
    ''' Scratch values for keeping a label's right edge fixed: D is the width before the text
    ''' changes, A the width after, B the left position.
    ''' </summary>
    Private A, B, D As Integer
    ''' <summary>
    ''' The minimum starts at 1024 so that the first reading always lowers it; the largest 10-bit
    ''' value is 1023, which is 102.3v.
    ''' </summary>
    Private H As Double = 1024
    Private frameText As String

    ''' <summary>
    ''' Toggles by the item's current state and applies TopMost to the list window Form4 as well as
    ''' this form.
    ''' </summary>
    Private Sub AlwaysOnTopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlwaysOnTopToolStripMenuItem.Click
        If AlwaysOnTopToolStripMenuItem.CheckState = CheckState.Unchecked Then
            AlwaysOnTopToolStripMenuItem.Checked = True
            Me.TopMost = True
            Form4.TopMost = True

        Else
            AlwaysOnTopToolStripMenuItem.Checked = False
            Me.TopMost = False
            Form4.TopMost = False


        End If
    End Sub

    ''' <summary>
    ''' This item and the three after it act as one exclusive choice, each checking only itself and
    ''' setting opacity to 1, 0.8, 0.6 or 0.4.
    ''' </summary>
    Private Sub VisibleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VisibleToolStripMenuItem.Click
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

    ''' <summary>
    ''' Switches the form between heights 130 and 112 according to the check mark.
    ''' </summary>
    Private Sub NameToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NameToolStripMenuItem.Click
        If NameToolStripMenuItem.Checked = False Then
            NameToolStripMenuItem.Checked = True
            Me.Height = 130


        Else
            NameToolStripMenuItem.Checked = False
            Me.Height = 112

        End If
    End Sub

    ''' <summary>
    ''' Log of changed readings with the newest first; each entry is the time, the reading in volts
    ''' and a space.
    ''' </summary>
    Public strList2 As String

    ''' <summary>
    ''' The menu item is disabled while the list window is open, so it cannot be opened twice from
    ''' here.
    ''' </summary>
    Private Sub ShowListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowListToolStripMenuItem.Click
        Form4.Show()
        ShowListToolStripMenuItem.Enabled = False
        Form4.TextBox1.Text = strList2
        Form4.Text = "List 2 . . . " & listCount2


    End Sub
    ''' <summary>
    ''' In 10-bit mode index 1 holds the high part and index 2 the low byte, so it needs at least
    ''' three elements.
    ''' </summary>
    Public buffer() As Byte
    Public listCount2 As Integer = 0
    Private CC As Integer = 1
    Private portClosed As Integer = 0

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer stops itself on every tick and only runs again if it is re-enabled.
        Timer1.Enabled = False

        If Form1.ADC8bitToolStripMenuItem.CheckState = CheckState.Checked Then

            ' Logs only when the reading differs from the last one shown, since C * 10 restores C
            ' to tenths. On the first entry the header is prepended first, so it ends up below
            ' that entry and stays at the oldest end of the log.
            If G <> C * 10 Then
                If listCount2 = 0 Then
                    strList2 = "---------- 8 bit ----------" & strList2
                End If

                listCount2 = listCount2 + 1
                strList2 = TimeOfDay & "  -  " & (G / 10) & " " & strList2

            End If

            C = G / 10

            ' Width is read before and after the text changes, and the label moves left by the
            ' growth. For example, a width going from 30 to 38 at X 100 moves the label to 92, so
            ' its right edge stays put.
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


            J = F * 10 - H * 10
            D = Label8.Size.Width
            Label8.Text = (J / 10) & "v"
            A = Label8.Size.Width
            B = Label8.Location.X


            Label8.Location = New Point(B - (A - D), 12)


        Else


            ' Builds the 10-bit value as 256 times the high part plus the low byte. For example,
            ' buffer(1) = 2 and buffer(2) = 40 give 552, which is 55.2v. Any high part other than
            ' 1 to 3 uses the low byte alone.
            If buffer(1) = 1 Then

                G = 256 + buffer(2)
            ElseIf buffer(1) = 2 Then

                G = 512 + buffer(2)
            ElseIf buffer(1) = 3 Then

                G = 768 + buffer(2)
            Else
                G = buffer(2)

            End If


            If G <> C * 10 Then

                If listCount2 = 0 Then
                    strList2 = "--------- 10 bit ---------" & strList2
                End If

                listCount2 = listCount2 + 1
                strList2 = TimeOfDay & "  -  " & (G / 10) & " " & strList2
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



        ' The spread is taken in tenths before dividing back down, so the value shown is maximum
        ' minus minimum in volts.
        J = F * 10 - H * 10
        D = Label8.Size.Width
        Label8.Text = (J / 10) & "v"
        A = Label8.Size.Width
        B = Label8.Location.X


        Label8.Location = New Point(B - (A - D), 12)

        ' Each Form9 pair shows C lowered and raised by the other meter's reading. The labels are
        ' blanked and greyed whenever that meter's form is not visible.
        If Form5.Visible Then
            Form9.Label10.Enabled = True
            Form9.Label23.Enabled = True
            ' Form5.G is meter 3's reading in tenths. For example, C = 5.0 with G = 3 gives 4.7 and
            ' 5.3.
            Form9.Label10.Text = ((C * 10) - Form5.G) / 10
            Form9.Label23.Text = ((C * 10) + Form5.G) / 10
        Else
            Form9.Label10.Text = "- - -"
            Form9.Label23.Text = "- - -"
            Form9.Label10.Enabled = False
            Form9.Label23.Enabled = False
            Form9.Label10.BackColor = Color.LemonChiffon
            Form9.Label23.BackColor = Color.LemonChiffon
        End If

        If Form7.Visible Then
            Form9.Label11.Enabled = True
            Form9.Label24.Enabled = True
            Form9.Label11.Text = ((C * 10) - Form7.G) / 10
            Form9.Label24.Text = ((C * 10) + Form7.G) / 10
        Else
            Form9.Label11.Text = "- - -"
            Form9.Label24.Text = "- - -"
            Form9.Label11.Enabled = False
            Form9.Label24.Enabled = False
            Form9.Label11.BackColor = Color.LemonChiffon
            Form9.Label24.BackColor = Color.LemonChiffon
        End If

    End Sub

    ''' <summary>
    ''' Both extremes restart from the current reading, so they follow only the readings that come
    ''' after the reset.
    ''' </summary>
    Private Sub ResetMinmaxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetMinMaxToolStripMenuItem.Click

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

    ''' <summary>
    ''' Returns Form9's comparison labels and two more of its labels to the blank state, and closes
    ''' the list window along with this form.
    ''' </summary>
    Private Sub Form3_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form1.Voltmeter2ToolStripMenuItem.Enabled = True
        Form9.Label10.Text = "- - -"
        Form9.Label10.Enabled = False
        Form9.Label23.Text = "- - -"
        Form9.Label23.Enabled = False
        Form9.Label11.Text = "- - -"
        Form9.Label11.Enabled = False
        Form9.Label24.Text = "- - -"
        Form9.Label24.Enabled = False
        Form9.Label10.BackColor = Color.LemonChiffon
        Form9.Label23.BackColor = Color.LemonChiffon
        Form9.Label11.BackColor = Color.LemonChiffon
        Form9.Label24.BackColor = Color.LemonChiffon
        Form9.Label7.BackColor = Color.LemonChiffon
        Form9.Label20.BackColor = Color.LemonChiffon

        Form4.Close()
    End Sub

End Class
