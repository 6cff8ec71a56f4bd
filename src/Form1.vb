''' <summary>
''' Reads voltage frames from a serial port and shows the current, highest, lowest and spread values
''' on this form, or passes frames for other meter codes on to Form3, Form5 or Form7. Choosing a
''' port in the combo box opens it at 9600 8N1, and Timer2 then keeps sending "2" and "A" until the
''' device replies "okk". DataReceived runs on a worker thread: it copies the frame into the shared
''' fields buffer, frameText, meterCode and G, then queues DoUpdate on the UI thread. An "okk" reply
''' turns the forms green and restarts the 400 ms Timer1, whose tick turns them pink; DoUpdate
''' handles data frames only while this form is green. Closing takes two passes, with Timer3 in
''' between: it sends "1", closes the port and closes the form again.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Current reading in volts, always G / 10. It is public so other forms can read it, and
    ''' DoUpdate compares G against C * 10 to detect a changed reading.
    ''' </summary>
    Public C As Double
    ''' <summary>
    ''' Raw reading in tenths of a volt. It is set from byte 1 in DataReceived and, in 10-bit mode,
    ''' rebuilt from bytes 1 and 2 in DoUpdate.
    ''' </summary>
    Dim G As Double
    ''' <summary>
    ''' Highest reading since the last reset. It starts at 0, so the first positive reading becomes
    ''' the maximum.
    ''' </summary>
    Dim F As Double
    ''' <summary>
    ''' Taken from byte 0 of each frame. DoUpdate uses it to choose which meter form gets the frame.
    ''' </summary>
    Dim meterCode As Double
    ''' <summary>
    ''' Spread between maximum and minimum, in tenths of a volt.
    ''' </summary>
    Dim J As Double
    Dim A As Integer  ' - текущая ширина Label1
    Dim B As Integer  ' - координаты X Label1
    Dim D As Integer  ' - предыдущая ширина Label1 для смещения
    ''' <summary>
    ''' Lowest reading since the last reset. The largest value the code can build is 3*256+255 =
    ''' 1023 tenths (102.3 v), so the first reading always replaces this starting value.
    ''' </summary>
    Dim H As Double = 1024
    ''' <summary>
    ''' True only after SerialPort1.Open succeeded in the combo box handler. It gates every read and
    ''' write on the port.
    ''' </summary>
    Dim comOpen As Boolean
    ''' <summary>
    ''' Frame bytes as characters, rebuilt for each frame and compared with "okk" in DoUpdate.
    ''' </summary>
    Dim frameText As String
    ''' <summary>
    ''' Bytes of the latest frame. It is written on the serial worker thread and read on the UI
    ''' thread by DoUpdate, and Form3/Form5/Form7 are handed the same array.
    ''' </summary>
    Dim buffer() As Byte
    ''' <summary>
    ''' Number of changed readings logged in strList. While it is 0, the next log entry is preceded
    ''' by a bit-mode header.
    ''' </summary>
    Public listCount As Integer = 0
    Public CC As Integer = 1
    ''' <summary>
    ''' 0 until Timer3 has closed the port. FormClosing cancels closes while it is 0.
    ''' </summary>
    Dim portClosed As Integer = 0

    ''' <summary>
    ''' Log of changed readings, newest first, because each entry is put in front of the existing
    ''' text. ListToolStripMenuItem copies it into Form2.
    ''' </summary>
    Public strList As String
    Public strList2 As String

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The first close request is cancelled: "1" is written to the device, and Timer3 closes
        ' the port about a second later and calls Close again with portClosed set to 1. This also
        ' applies to the Close in Form1_Load when no ports are found.
        If portClosed = 0 Then
            If SerialPort1.IsOpen Then SerialPort1.Write(Hex(1))
            e.Cancel = True
            Timer3.Enabled = True
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Получим и выведем на форму список COM портов
        Dim comArray As String() = IO.Ports.SerialPort.GetPortNames()
        If comArray.Length = 0 Then MsgBox("COM порты в системе не обнаружены", MsgBoxStyle.Exclamation, "Внимание") : Close() : Exit Sub
        ToolStripComboBox1.Text = comArray(0)
        ToolStripComboBox1.Items.Clear()
        ToolStripComboBox1.Items.AddRange(comArray)

        A = ToolStripComboBox1.Items.Count

    End Sub

    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' When comOpen is False the read is skipped, but DoUpdate is still queued with whatever
        ' frame data is already in the fields.
        If comOpen Then
            Try
                Dim X As Integer = SerialPort1.BytesToRead
                ' Sizes the buffer to exactly the bytes waiting. With X = 0 this gives an empty
                ' array, and the X < 3 check below returns.
                ReDim buffer(X - 1)
                SerialPort1.Read(buffer, 0, X)

                ' Anything that arrived after BytesToRead was sampled is thrown away, so each
                ' event yields at most one frame.
                SerialPort1.DiscardInBuffer()   ' !!! обязательная процедура, освобождения от лишних данных
                ' Setting it to Nothing first means the loop below builds the text from this frame
                ' only, starting from an empty string.
                frameText = Nothing
                ' Frames shorter than 3 bytes return before the BeginInvoke, so DoUpdate is not called
                ' for them.
                If X < 3 Then Exit Sub
                For I = 0 To X - 1
                    ' frameText holds the frame as text only to detect the "okk" reply in DoUpdate.
                    frameText = frameText & Chr(buffer(I))
                Next

                ' Byte 0 is converted to Double, so the comparisons with 1, 2, 4 and 8 in DoUpdate
                ' are exact.
                meterCode = buffer(0) '- для определения режима: off - 0, 1 шт. - 1, 2 шт. - 2, 4 шт. - 4, 8 шт. - 8
                G = buffer(1)  '- для определения напряжения
            Catch ex As Exception
                ' A failed read shows a message and returns before BeginInvoke, so DoUpdate is not
                ' queued for that event.
                MsgBox("Read . . . " & ex.Message)
                Exit Sub
            End Try
        End If
        ' DataReceived runs on a worker thread, so the control updates in DoUpdate must be
        ' marshalled to the UI thread. BeginInvoke does not wait for DoUpdate, so closing the port
        ' on the UI thread cannot deadlock with this thread.
        BeginInvoke(New EventHandler(AddressOf DoUpdate))
    End Sub
    ''' <summary>
    ''' Runs on the UI thread for every frame of at least 3 bytes. It either handles the "okk"
    ''' handshake or, once connected, updates labels, the change log and Form9 for meterCode 1, or
    ''' hands the frame to another meter form.
    ''' </summary>
    Public Sub DoUpdate(ByVal sender As Object, ByVal e As EventArgs)

        If frameText = "okk" Then
            Timer2.Enabled = False
            Me.BackColor = Color.GreenYellow
            Me.TextBox1.BackColor = Color.FromArgb(219, 255, 125)
            Form3.BackColor = Color.GreenYellow
            Form3.TextBox1.BackColor = Color.FromArgb(219, 255, 125)
            Form5.BackColor = Color.GreenYellow
            Form5.TextBox1.BackColor = Color.FromArgb(219, 255, 125)
            Form7.BackColor = Color.GreenYellow
            Form7.TextBox1.BackColor = Color.FromArgb(219, 255, 125)

            ' Disabling and re-enabling restarts the countdown. Timer1 therefore fires 400 ms
            ' after the latest "okk" unless another "okk" comes first.
            Timer1.Interval = 400
            Timer1.Enabled = False
            Timer1.Enabled = True
            Me.Text = "Voltmeter . . . connected"
            Exit Sub
        End If
        ' Pink (after Timer1) or the starting colour both count as not connected. Data frames are
        ' dropped until the next "okk".
        If Me.BackColor <> Color.GreenYellow Then Exit Sub

        ' meterCode = 1 updates this form. meterCode of 2, 4 or 8 forwards the frame to Form3, Form5
        ' or Form7. Any other value is ignored.
        If meterCode = 1 Then

            If ADC8bitToolStripMenuItem.CheckState = CheckState.Checked Then
                ' A reading is logged only when it differs from the previous one. For example, G =
                ' 48 after C = 4.7 adds the line "<time>  -  4.8".
                If G <> (C * 10) Then
                    If listCount = 0 Then strList = "---------- 8 bit ----------" & strList
                    listCount = listCount + 1
                    strList = TimeOfDay & "  -  " & G / 10 & " " & strList
                End If
                C = G / 10

                ' The width is recorded before and after the text changes, and the label is moved
                ' left by the growth so its right edge stays put. For example, width 40 → 52 at X
                ' = 100 moves it to X = 88.
                D = Label1.Size.Width
                Label1.Text = C & "v"
                A = Label1.Size.Width
                B = Label1.Location.X
                Label1.Location = New Point(B - (A - D), 0)

                ' Both checks run on every reading, so a single reading can become both the
                ' maximum and the minimum, as happens right after a reset.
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

                ' Works in tenths. For example, F = 5.2 and H = 4.8 give J = 4 and the text
                ' "0.4v".
                J = (F * 10) - (H * 10)
                D = Label8.Size.Width
                Label8.Text = J / 10 & "v"
                A = Label8.Size.Width
                B = Label8.Location.X
                Label8.Location = New Point(B - (A - D), 12)
            Else
                ' Преобразование в 10 бит байты
                If buffer(1) = 1 Then
                    G = 256 + buffer(2)
                ElseIf buffer(1) = 2 Then
                    G = 256 + 256 + buffer(2)
                ElseIf buffer(1) = 3 Then
                    G = 256 + 256 + 256 + buffer(2)
                Else
                    G = buffer(2)
                End If
                If G <> (C * 10) Then
                    If listCount = 0 Then strList = "--------- 10 bit ---------" & strList
                    listCount = listCount + 1
                    strList = TimeOfDay & "  -  " & G / 10 & " " & strList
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

            ' Runs for both modes once the min/max labels are updated. In 8-bit mode it repeats
            ' the identical calculation above.
            J = (F * 10) - (H * 10)
            D = Label8.Size.Width
            Label8.Text = J / 10 & "v"
            A = Label8.Size.Width
            B = Label8.Location.X
            Label8.Location = New Point(B - (A - D), 12)

            ' Form9 shows the difference and sum of this reading and Form3's raw reading, both in
            ' tenths. For example, C = 5.0 and Form3.G = 32 give 1.8 and 8.2. When Form3 is
            ' hidden, the pair shows dashes and is disabled.
            If Form3.Visible = True Then
                Form9.Label7.Enabled = True
                Form9.Label20.Enabled = True

                Form9.Label7.Text = (C * 10 - Form3.G) / 10
                Form9.Label20.Text = (C * 10 + Form3.G) / 10
            Else
                Form9.Label7.Text = "- - -"
                Form9.Label20.Text = "- - -"
                Form9.Label7.Enabled = False
                Form9.Label20.Enabled = False
            End If
            ' Same difference/sum pair for Form5, in Form9 labels 8 and 21.
            If Form5.Visible = True Then
                Form9.Label8.Enabled = True
                Form9.Label21.Enabled = True

                Form9.Label8.Text = (C * 10 - Form5.G) / 10
                Form9.Label21.Text = (C * 10 + Form5.G) / 10
            Else
                Form9.Label8.Text = "- - -"
                Form9.Label21.Text = "- - -"
                Form9.Label8.Enabled = False
                Form9.Label21.Enabled = False
            End If
            ' Same difference/sum pair for Form7, in Form9 labels 9 and 22.
            If Form7.Visible = True Then
                Form9.Label9.Enabled = True
                Form9.Label22.Enabled = True

                Form9.Label9.Text = (C * 10 - Form7.G) / 10
                Form9.Label22.Text = (C * 10 + Form7.G) / 10
            Else
                Form9.Label9.Text = "- - -"
                Form9.Label22.Text = "- - -"
                Form9.Label9.Enabled = False
                Form9.Label22.Enabled = False
            End If

        ElseIf meterCode = 2 Then
            ' Only a visible meter form gets the frame. It receives byte 1 as G plus the whole
            ' buffer and is signalled by enabling its Timer1. No 10-bit conversion is done here
            ' for other meters.
            If Form3.Visible = True Then
                Form3.G = G
                Form3.buffer = buffer
                Form3.Timer1.Enabled = True
            End If

        ElseIf meterCode = 4 Then
            If Form5.Visible = True Then
                Form5.G = G
                Form5.buffer = buffer
                Form5.Timer1.Enabled = True
            End If

        ElseIf meterCode = 8 Then
            If Form7.Visible = True Then
                Form7.G = G
                Form7.buffer = buffer
                Form7.Timer1.Enabled = True
            End If
        End If

    End Sub

    Private Sub ToolStripComboBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.LostFocus
        ' Выбор ComPort в Form1
        Try
            ' ReceivedBytesThreshold = 3 raises DataReceived only once at least 3 bytes are
            ' waiting, which matches the X < 3 check in the handler.
            With SerialPort1
                .PortName = ToolStripComboBox1.Text
                .BaudRate = 9600
                .Parity = IO.Ports.Parity.None
                .DataBits = 8
                .StopBits = IO.Ports.StopBits.One
                .Handshake = IO.Ports.Handshake.None
                .RtsEnable = False
                .ReceivedBytesThreshold = 3
                .ReadTimeout = 15
                .NewLine = vbCr
            End With
            ' Opening an already open or missing port throws. The Catch leaves comOpen False and
            ' the combo box enabled, so another port can be tried.
            SerialPort1.Open()
            comOpen = SerialPort1.IsOpen

        Catch ex As Exception
            MsgBox(ex.Message & " #ComOpen")
            comOpen = False
        End Try
        If comOpen Then
            Me.Text = "Voltmeter . . . connecting . . ."
            ' Disabled after a successful open, so later focus changes cannot reconfigure the open
            ' port.
            ToolStripComboBox1.Enabled = False
            ' Starts the handshake. Timer2 keeps writing until DoUpdate sees "okk" and turns it
            ' off.
            Timer2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fires only when no "okk" has arrived for 400 ms since the last one. The pink colour makes
    ''' DoUpdate ignore data frames from then on.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.BackColor = Color.Pink
        Me.TextBox1.BackColor = Color.LavenderBlush
        Form3.BackColor = Color.Pink
        Form3.TextBox1.BackColor = Color.LavenderBlush
        Form5.BackColor = Color.Pink
        Form5.TextBox1.BackColor = Color.LavenderBlush
        Form7.BackColor = Color.Pink
        Form7.TextBox1.BackColor = Color.LavenderBlush

        Timer1.Enabled = False
        Me.Text = "Voltmeter . . . disconnected"
    End Sub

    Private Sub ResetMinmaxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetMinmaxToolStripMenuItem.Click
        ' Sets maximum and minimum to the current reading. Label8 keeps its old spread until the
        ' next meterCode 1 frame recomputes it.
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
    ''' Form2 gets a copy of the log at this moment. The menu item is disabled so the list window is
    ''' opened only once from here.
    ''' </summary>
    Private Sub ListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListToolStripMenuItem.Click
        Form2.Show()
        ListToolStripMenuItem.Enabled = False
        Form2.TextBox1.Text = strList
        Form2.Text = "List . . . " & listCount
    End Sub

    ''' <summary>
    ''' Marks 10-bit mode on all four meter forms, adds a mode marker to each form's log, resets
    ''' min/max to the current reading and sends "A" (Hex(10)) to the device. The 8-bit handler
    ''' below mirrors it and sends "8".
    ''' </summary>
    Private Sub ADC10bitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ADC10BitToolStripMenuItem.Click
        ADC10BitToolStripMenuItem.Checked = True
        ADC8bitToolStripMenuItem.Checked = False
        Me.Label6.Text = "10 bit"
        Form3.Label6.Text = "10 bit"
        Form5.Label6.Text = "10 bit"
        Form7.Label6.Text = "10 bit"

        strList = "-------- 10 bit -------- " & strList
        Form3.strList2 = "-------- 10 bit -------- " & Form3.strList2
        Form5.strList3 = "-------- 10 bit -------- " & Form5.strList3
        Form7.strList4 = "-------- 10 bit -------- " & Form7.strList4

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

        If comOpen Then SerialPort1.Write(Hex(10))
    End Sub

    Private Sub ADC8bitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ADC8bitToolStripMenuItem.Click
        ADC8bitToolStripMenuItem.Checked = True
        ADC10BitToolStripMenuItem.Checked = False
        Me.Label6.Text = "  8 bit"
        Form3.Label6.Text = "  8 bit"
        Form5.Label6.Text = "  8 bit"
        Form7.Label6.Text = "  8 bit"

        strList = "--------- 8 bit --------- " & strList
        Form3.strList2 = "--------- 8 bit --------- " & Form3.strList2
        Form5.strList3 = "--------- 8 bit --------- " & Form5.strList3
        Form7.strList4 = "--------- 8 bit --------- " & Form7.strList4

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

        If comOpen Then SerialPort1.Write(Hex(8))
    End Sub


    ''' <summary>
    ''' The four opacity items act as a radio group: each click checks one item, unchecks the other
    ''' three and sets its opacity.
    ''' </summary>
    Private Sub VisibleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisibleToolStripMenuItem.Click
        VisibleToolStripMenuItem.Checked = True
        VisibleToolStripMenuItem1.Checked = False
        VisibleToolStripMenuItem2.Checked = False
        VisibleToolStripMenuItem4.Checked = False
        Me.Opacity = 1
    End Sub

    Private Sub VisibleToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisibleToolStripMenuItem1.Click
        VisibleToolStripMenuItem.Checked = False
        VisibleToolStripMenuItem1.Checked = True
        VisibleToolStripMenuItem2.Checked = False
        VisibleToolStripMenuItem4.Checked = False
        Me.Opacity = 0.8
    End Sub

    Private Sub VisibleToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisibleToolStripMenuItem2.Click
        VisibleToolStripMenuItem.Checked = False
        VisibleToolStripMenuItem1.Checked = False
        VisibleToolStripMenuItem2.Checked = True
        VisibleToolStripMenuItem4.Checked = False
        Me.Opacity = 0.6
    End Sub

    Private Sub VisibleToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisibleToolStripMenuItem4.Click
        VisibleToolStripMenuItem.Checked = False
        VisibleToolStripMenuItem1.Checked = False
        VisibleToolStripMenuItem2.Checked = False
        VisibleToolStripMenuItem4.Checked = True
        Me.Opacity = 0.4
    End Sub


    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Hex(2) and Hex(10) send the text "2" and "A". They are repeated on every tick until the
        ' "okk" reply disables Timer2.
        If comOpen Then SerialPort1.Write(Hex(2))
        If comOpen Then SerialPort1.Write(Hex(10))
    End Sub
    ''' <summary>
    ''' About one second after the cancelled close, this empties and closes the port.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Timer3 runs only from the first cancelled close. portClosed = 1 lets the following Close
        ' pass through FormClosing.
        If SerialPort1.IsOpen Then SerialPort1.DiscardInBuffer()   ' !!! обязательная процедура, освобождения от лишних данных
        If SerialPort1.IsOpen Then SerialPort1.Close()
        Timer3.Enabled = False
        portClosed = 1
        Me.Close()
    End Sub

    Private Sub NameToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NameToolStripMenuItem.Click
        ' Toggles the form height between 130 and 112, tracked by the item's check mark.
        If NameToolStripMenuItem.Checked = False Then
            NameToolStripMenuItem.Checked = True
            Me.Height = 130
        Else
            NameToolStripMenuItem.Checked = False
            Me.Height = 112
        End If
    End Sub

    ''' <summary>
    ''' Each meter form can be opened only once from this menu. Its Visible state decides whether
    ''' DoUpdate forwards frames to it and fills its Form9 labels.
    ''' </summary>
    Private Sub Voltmeter2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Voltmeter2ToolStripMenuItem.Click
        Form3.Show()
        Voltmeter2ToolStripMenuItem.Enabled = False
    End Sub

    Private Sub Voltmeter3ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Voltmeter3ToolStripMenuItem.Click
        Form5.Show()
        Voltmeter3ToolStripMenuItem.Enabled = False
    End Sub

    Private Sub Voltmeter4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Voltmeter4ToolStripMenuItem.Click
        Form7.Show()
        Voltmeter4ToolStripMenuItem.Enabled = False
    End Sub

    Private Sub OperationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OperationsToolStripMenuItem.Click
        OperationsToolStripMenuItem.Enabled = False
        Form9.Show()
    End Sub

    Private Sub CurrentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CurrentToolStripMenuItem.Click
        ' Toggles always-on-top for this form and the list form only.
        If CurrentToolStripMenuItem.CheckState = CheckState.Unchecked Then
            CurrentToolStripMenuItem.Checked = True
            Me.TopMost = True
            Form2.TopMost = True
        Else
            CurrentToolStripMenuItem.Checked = False
            Me.TopMost = False
            Form2.TopMost = False
        End If
    End Sub
    ''' <summary>
    ''' Applies always-on-top to every form and keeps the Current item's check mark and the other
    ''' forms' own menu check marks in step.
    ''' </summary>
    Private Sub AllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllToolStripMenuItem.Click
        If AllToolStripMenuItem.CheckState = CheckState.Unchecked Then
            AllToolStripMenuItem.Checked = True
            CurrentToolStripMenuItem.Checked = True
            Me.TopMost = True
            Form2.TopMost = True
            Form3.AlwaysOnTopToolStripMenuItem.Checked = True
            Form3.TopMost = True
            Form4.TopMost = True
            Form5.AlwaysOnTopToolStripMenuItem.Checked = True
            Form5.TopMost = True
            Form6.TopMost = True
            Form7.AlwaysOnTopToolStripMenuItem.Checked = True
            Form7.TopMost = True
            Form8.TopMost = True
            Form9.AlwaysOnTopToolStripMenuItem.Checked = True
            Form9.TopMost = True
        Else
            AllToolStripMenuItem.Checked = False
            CurrentToolStripMenuItem.Checked = False
            Me.TopMost = False
            Form2.TopMost = False
            Form3.AlwaysOnTopToolStripMenuItem.Checked = False
            Form3.TopMost = False
            Form4.TopMost = False
            Form5.AlwaysOnTopToolStripMenuItem.Checked = False
            Form5.TopMost = False
            Form6.TopMost = False
            Form7.AlwaysOnTopToolStripMenuItem.Checked = False
            Form7.TopMost = False
            Form8.TopMost = False
            Form9.AlwaysOnTopToolStripMenuItem.Checked = False
            Form9.TopMost = False
        End If

    End Sub

    ''' <summary>
    ''' Disabled after the first click, so Form10 is opened from here only once.
    ''' </summary>
    Private Sub LevelsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LevelsToolStripMenuItem.Click
        LevelsToolStripMenuItem.Enabled = False
        Form10.Show()
    End Sub
End Class
