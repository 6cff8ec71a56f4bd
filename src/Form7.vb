''' <summary>
''' Displays a voltmeter reading as current, maximum, minimum and range labels, and keeps a
''' time-stamped log of each change in the reading. Timer1_Tick does the work. In 8-bit mode it uses
''' G as set from outside this class; otherwise it builds G from buffer. In both modes G holds
''' tenths of a volt and becomes the current value C, which then updates the maximum F, the minimum
''' H and the range. The log strList4 and its count listCount4 are copied into the list window Form8
''' when Show List is clicked. Other menu handlers set opacity, always-on-top and height, and
''' closing the form re-enables its menu item on Form1 and closes Form8.
''' </summary>
Public Class Form7


    ''' <summary>
    ''' C is the current reading in volts, while G is the same reading in tenths, so each tick
    ''' compares the new G with C * 10 to decide whether the reading changed.
    ''' </summary>
    Public C As Double
    ''' <summary>
    ''' F is the highest reading so far; it starts at 0, so the first positive reading becomes the
    ''' maximum.
    ''' </summary>
    Public F As Double
    Public G As Double
    Public meterCode As Double
    ''' <summary>
    ''' J is the range F - H expressed in tenths of a volt.
    ''' </summary>
    Public J As Double
    ''' <summary>
    ''' A, B and D are scratch values for a label's new width, its X position and its old width.
    ''' </summary>
    Dim A As Integer
    Dim B As Integer
    Dim D As Integer
    ''' <summary>
    ''' H is the lowest reading; 1024 is above any C that buffer can yield (at most 102.3), so the
    ''' first tick always replaces it.
    ''' </summary>
    Dim H As Double = 1024
    Dim frameText As String

    ''' <summary>
    ''' In 10-bit mode the tick reads elements 1 and 2, so buffer must hold at least three bytes
    ''' before then.
    ''' </summary>
    Public buffer() As Byte
    Public listCount4 As Integer = 0
    Dim CC As Integer = 1
    Dim portClosed As Integer = 0
    Public strList4 As String

   
 
    Private Sub AlwaysOnTopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlwaysOnTopToolStripMenuItem.Click

        ' Toggles on the current check state and applies the same TopMost value to the list window
        ' Form8.
        If AlwaysOnTopToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            AlwaysOnTopToolStripMenuItem.Checked = True
            Me.TopMost = True
            Form8.TopMost = True
        Else
            AlwaysOnTopToolStripMenuItem.Checked = False
            Me.TopMost = False
            Form8.TopMost = False
        End If

    End Sub


    Private Sub VisibleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisibleToolStripMenuItem.Click
        ' The four opacity items act as one group: the clicked item is checked, the other three
        ' are cleared, and opacity is set.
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

   
    Private Sub NameToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NameToolStripMenuItem.Click
        ' Toggles the form height between 130 and 112 pixels along with the check mark.
        If Me.NameToolStripMenuItem.Checked = False Then
            Me.NameToolStripMenuItem.Checked = True
            Me.Height = 130
        Else
            Me.NameToolStripMenuItem.Checked = False
            Me.Height = 112
        End If
    End Sub

    Private Sub ShowListToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ShowListToolStripMenuItem.Click
        Form8.Show()
        ' Disabled once the list is shown; the list's title carries the entry count listCount4.
        ShowListToolStripMenuItem.Enabled = False
        ' Timer1_Tick does not write to Form8, so the list shows strList4 as it stood at the
        ' moment of this click.
        Form8.TextBox1.Text = strList4
        Form8.Text = "List 4 . . . " & listCount4

    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' The timer is stopped on entry and this handler never restarts it.
        Timer1.Enabled = False

        If Form1.ADC8bitToolStripMenuItem.CheckState = CheckState.Checked Then

            If G <> C * 10 Then
                If listCount4 = 0 Then
                    ' The header is prepended and the entry then goes in front of it, so the
                    ' header stays below the oldest entry while newer entries are added on top.
                    strList4 = "---------- 8 bit ----------" & strList4
                End If
                listCount4 = listCount4 + 1
                strList4 = TimeOfDay & "  -  " & G / 10 & " " & strList4

            End If
            C = G / 10

            ' Measuring the width before and after the text change, then moving left by the
            ' growth, keeps the right edge fixed; width 30 to 38 at X 100 moves the label to X 92.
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
            Label8.Text = J / 10 & "v"
            A = Label8.Size.Width
            B = Label8.Location.X
            Label8.Location = New Point(B - (A - D), 12)
        Else
            ' buffer(1) picks a block of 256 and buffer(2) adds the low byte; for example, 2 and
            ' 100 give G = 612, shown as 61.2v.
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
                If listCount4 = 0 Then
                    strList4 = "--------- 10 bit ---------" & strList4
                End If
                listCount4 = listCount4 + 1
                strList4 = TimeOfDay & "  -  " & G / 10 & " " & strList4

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
        ' Runs in both modes; for example, F 61.2 and H 58.4 give a displayed range of about 2.8v.
        J = F * 10 - H * 10
        D = Label8.Size.Width
        Label8.Text = J / 10 & "v"
        A = Label8.Size.Width
        B = Label8.Location.X
        Label8.Location = New Point(B - (A - D), 12)

    End Sub

    
    Private Sub ResetMinmaxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetMinMaxToolStripMenuItem.Click

        ' Restarts both the maximum and the minimum from the current reading C, so the range drops
        ' to zero until the reading changes.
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

    Private Sub Form7_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Lets Form1 open this voltmeter again and closes its list window with it.
        Form1.Voltmeter4ToolStripMenuItem.Enabled = True
        Form9.Label9.BackColor = System.Drawing.Color.LemonChiffon
        Form9.Label22.BackColor = System.Drawing.Color.LemonChiffon
        Form8.Close()

    End Sub

End Class
