''' <summary>The jobs that talk to the device, played by the test on the socat pair.</summary>
Public Class DeviceTests
    Inherits Meter

    <Fact>
    Public Sub ConnectPollsUntilOkkThenTurnsGreenAndPinkWithoutIt()
        ' The second meter is opened first so the test can check that the connection colour
        ' reaches Form3 as well as Form1.
        Run(Sub(forms) forms.Form3.Show())
        Connect()
        ' Before any answer, the caption reads connecting and the port box is disabled.
        Assert.Equal("Voltmeter . . . connecting . . .", Read(Function(forms) forms.Form1.Text))
        Assert.False(Read(Function(forms) forms.Form1.ToolStripComboBox1.Enabled))
        ' The program polls by writing start then 10 bit, "2A", over and over; seeing it twice
        ' shows it keeps polling until the device answers.
        Assert.True(Threading.SpinWait.SpinUntil(Function() Written.StartsWith("2A2A"), 5000))
        SendOkk()
        Assert.True(Eventually(Function(forms) forms.Form1.Text = "Voltmeter . . . connected"))
        Assert.Equal({Color.GreenYellow, Color.GreenYellow}, Read(Function(forms) {forms.Form1.BackColor, forms.Form3.BackColor}))
        ' Nothing is written from here until the drop to disconnected, which shows polling does
        ' not restart once connected.
        Dim polls As Integer = Written.Length
        ' With no further okk, the program marks the link lost within five seconds and turns both
        ' windows pink.
        Assert.True(Eventually(Function(forms) forms.Form1.Text = "Voltmeter . . . disconnected"))
        Assert.Equal({Color.Pink, Color.Pink}, Read(Function(forms) {forms.Form1.BackColor, forms.Form3.BackColor}))
        Assert.Equal(polls, Written.Length)
    End Sub

    <Fact>
    Public Sub TenBitReadingsShowWithMaxMinSpreadAndTheLog()
        Answer()
        ' A 10 bit frame is code, high byte, low byte: 0*256+123 = 123 tenths, shown as 12.3v.
        Send(1, 0, 123)
        Assert.True(Eventually(Function(forms) forms.Form1.Controls("Label1").Text = "12.3v"))
        ' Each round of frames follows an okk, as the device stub sends them.
        SendOkk()
        ' 3*256+255 = 1023 tenths, the 10 bit maximum, so 102.3v.
        Send(1, 3, 255)
        Assert.True(Eventually(Function(forms) forms.Form1.Controls("Label1").Text = "102.3v"))
        ' Label2 holds the maximum, Label3 the minimum and Label8 their spread: 102.3 - 12.3 = 90.
        Assert.Equal({"102.3v", "12.3v", "90v"}, Read(Function(forms) {forms.Form1.Label2.Text, forms.Form1.Label3.Text, forms.Form1.Label8.Text}))
        Dim log As String = Read(Function(forms) forms.Form1.strList)
        ' The log lists the readings newest first, each as a stamp with no spaces, "  -  " and the
        ' value, and ends with the 10 bit marker; listCount counts the two readings.
        Assert.Matches("^\S+  -  102\.3 \S+  -  12\.3 --------- 10 bit ---------$", log)
        Assert.Equal(2, Read(Function(forms) forms.Form1.listCount))
    End Sub

    <Fact>
    Public Sub EightBitSwitchWritesEightMarksEveryMeterAndReadsByteOne()
        ' All three extra meters are open so the switch to 8 bit can be checked on each of them.
        Run(Sub(forms)
                forms.Form3.Show()
                forms.Form5.Show()
                forms.Form7.Show()
            End Sub)
        Answer()
        Send(1, 0, 200)
        Assert.True(Eventually(Function(forms) forms.Form1.Controls("Label1").Text = "20v"))
        SendOkk()
        Send(1, 0, 100)
        Assert.True(Eventually(Function(forms) forms.Form1.Controls("Label1").Text = "10v"))
        ' The 8 bit item writes "8" to the device and marks every open meter's label and log with
        ' the 8 bit marker.
        Click(Function(forms) forms.Form1.ADC8bitToolStripMenuItem)
        Assert.True(Threading.SpinWait.SpinUntil(Function() Written.EndsWith("8"), 2000))
        Assert.Equal({"  8 bit", "  8 bit", "  8 bit", "  8 bit"}, Read(Function(forms) {forms.Form1.Label6.Text, forms.Form3.Label6.Text, forms.Form5.Label6.Text, forms.Form7.Label6.Text}))
        Assert.All(Read(Function(forms) {forms.Form1.strList, forms.Form3.strList2, forms.Form5.strList3, forms.Form7.strList4}), Sub(log) Assert.StartsWith("--------- 8 bit --------- ", log))
        ' The switch resets both max and min to the current 10v, dropping the earlier 20v maximum.
        Assert.Equal({"10v", "10v"}, Read(Function(forms) {forms.Form1.Label2.Text, forms.Form1.Label3.Text}))
        SendOkk()
        ' In 8 bit, byte 1 alone carries the tenths, 55, so 5.5v; byte 2 is 0 as the device sends
        ' it.
        Send(1, 55, 0)
        Assert.True(Eventually(Function(forms) forms.Form1.Controls("Label1").Text = "5.5v"))
    End Sub

    <Fact>
    Public Sub ResetMinMaxTakesTheCurrentReading()
        Answer()
        Send(1, 0, 50)
        Assert.True(Eventually(Function(forms) forms.Form1.Controls("Label1").Text = "5v"))
        SendOkk()
        Send(1, 0, 80)
        Assert.True(Eventually(Function(forms) forms.Form1.Controls("Label1").Text = "8v"))
        ' Reset sets both max and min to the latest 8v, so the earlier 5v minimum is gone.
        Click(Function(forms) forms.Form1.ResetMinmaxToolStripMenuItem)
        Assert.Equal({"8v", "8v"}, Read(Function(forms) {forms.Form1.Label2.Text, forms.Form1.Label3.Text}))
    End Sub

    <Fact>
    Public Sub ExtraMetersShowTheirFramesOnlyWhileOpen()
        Answer()
        ' A frame for meter code 2 while its window is closed leaves Form3 hidden and its G at 0.
        Send(2, 0, 77)
        Threading.Thread.Sleep(200)
        Assert.False(Read(Function(forms) forms.Form3.Visible))
        Assert.Equal(0.0, Read(Function(forms) forms.Form3.G))
        Click(Function(forms) forms.Form1.Voltmeter2ToolStripMenuItem)
        Click(Function(forms) forms.Form1.Voltmeter3ToolStripMenuItem)
        Click(Function(forms) forms.Form1.Voltmeter4ToolStripMenuItem)
        SendOkk()
        ' Codes 2, 4 and 8 go to the second, third and fourth meters: 1*256+4 = 260 tenths is 26v,
        ' 75 tenths is 7.5v, 2*256+10 = 522 tenths is 52.2v.
        Send(2, 1, 4)
        Send(4, 0, 75)
        Send(8, 2, 10)
        ' The fourth meter's frame is sent last, so once it shows, the other two have been
        ' handled.
        Assert.True(Eventually(Function(forms) forms.Form7.Controls("Label1").Text = "52.2v"))
        Assert.Equal({"26v", "7.5v"}, Read(Function(forms) {forms.Form3.Controls("Label1").Text, forms.Form5.Controls("Label1").Text}))
    End Sub

    <Fact>
    Public Sub OperationsShowsDifferenceAndSumOfOpenMeters()
        Run(Sub(forms) forms.Form3.Show())
        Answer()
        ' Operations stays disabled until its window closes, when Form9's closed handler enables
        ' it again.
        Click(Function(forms) forms.Form1.OperationsToolStripMenuItem)
        Assert.False(Read(Function(forms) forms.Form1.OperationsToolStripMenuItem.Enabled))
        Send(2, 0, 40)
        Assert.True(Eventually(Function(forms) forms.Form3.Controls("Label1").Text = "4v"))
        SendOkk()
        Send(1, 0, 123)
        ' Label7 shows meter 1 minus meter 2, 12.3 - 4 = 8.3, and Label20 their sum, 16.3; pairs
        ' involving the closed meters show "- - -".
        Assert.True(Eventually(Function(forms) forms.Form9.Label7.Text = "8.3"))
        Assert.Equal({"16.3", "- - -", "- - -"}, Read(Function(forms) {forms.Form9.Label20.Text, forms.Form9.Label8.Text, forms.Form9.Label21.Text}))
        Run(Sub(forms) forms.Form9.Close())
        Assert.True(Read(Function(forms) forms.Form1.OperationsToolStripMenuItem.Enabled))
    End Sub

    <Fact>
    Public Sub ExitWritesOneThenClosesThePortAndTheWindow()
        Answer()
        ' The window itself is kept, because after disposal the default instance would hand back a
        ' new Form1.
        Dim meter As Form = Read(Function(forms) forms.Form1)
        ' A frame read while the windows' thread is busy must not hold the port's thread, or the
        ' port's Close on the windows' thread would wait for it forever.
        Dim passed As New Threading.ManualResetEvent(False)
        AddHandler CType(meter, Form1).SerialPort1.DataReceived, Sub(s, e) passed.Set()
        ' The send runs inside Read, on the windows' thread, so the frame arrives while that
        ' thread is busy, and DataReceived must still fire within two seconds.
        Assert.True(Read(Function(forms)
                             Send(1, 0, 50)
                             Return passed.WaitOne(2000)
                         End Function))
        Run(Sub(forms) forms.Form1.Close())
        ' Closing first writes the stop command "1" while the port and window stay open; only
        ' afterwards is the window disposed and the port closed.
        Assert.True(Threading.SpinWait.SpinUntil(Function() Written.EndsWith("1"), 2000))
        Assert.True(Read(Function(forms) forms.Form1.SerialPort1.IsOpen AndAlso meter.Visible))
        Assert.True(Eventually(Function(forms) meter.IsDisposed))
        Assert.False(Read(Function(forms) CType(meter, Form1).SerialPort1.IsOpen))
    End Sub

End Class
