<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's windows on one thread of their own with a message loop, as the program
''' does, and plays the device on a socat pair whose program end is linked as /dev/ttyUSB0. Each
''' test starts with the pair made and every window closed.
''' </summary>
Public MustInherit Class Meter
    Implements IDisposable

    Public Const Port As String = "/dev/ttyUSB0"
    Private Const DeviceEnd As String = "/tmp/voltmeter-test-device"

    Private Shared ReadOnly host As Control = StartHost()
    Private ReadOnly socat As Process
    Private ReadOnly output As IO.FileStream
    Private ReadOnly fromProgram As New Text.StringBuilder()

    Protected Sub New()
        IO.File.Delete(Port)
        IO.File.Delete(DeviceEnd)
        socat = Process.Start("socat", "pty,raw,echo=0,link=" & Port & " pty,raw,echo=0,link=" & DeviceEnd)
        Dim until As Date = Now.AddSeconds(5)
        Do Until IO.File.Exists(Port) AndAlso IO.File.Exists(DeviceEnd) OrElse Now > until
            Threading.Thread.Sleep(20)
        Loop
        Dim input As New IO.FileStream(DeviceEnd, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite, 1)
        output = New IO.FileStream(DeviceEnd, IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite, 1)
        Dim reader As New Threading.Thread(Sub() Listen(input))
        reader.IsBackground = True
        reader.Start()
    End Sub

    Private Shared Function StartHost() As Control
        Dim made As Control = Nothing
        Dim ready As New Threading.ManualResetEvent(False)
        Dim loopThread As New Threading.Thread(
            Sub()
                made = New Control()
                made.CreateControl()
                ready.Set()
                Application.Run()
            End Sub)
        loopThread.IsBackground = True
        loopThread.SetApartmentState(Threading.ApartmentState.STA)
        loopThread.Start()
        ready.WaitOne()
        Return made
    End Function

    ''' <summary>Runs on the windows' thread, where the default instances live.</summary>
    Friend Shared Sub Run(ByVal action As Action(Of MyProject.MyForms))
        host.Invoke(Sub() action(MyProject.Forms))
    End Sub

    Friend Shared Function Read(Of T)(ByVal value As Func(Of MyProject.MyForms, T)) As T
        Return CType(host.Invoke(Function() value(MyProject.Forms)), T)
    End Function

    ''' <summary>Waits up to five seconds for the condition, read on the windows' thread.</summary>
    Friend Shared Function Eventually(ByVal condition As Func(Of MyProject.MyForms, Boolean)) As Boolean
        Dim until As Date = Now.AddSeconds(5)
        Do Until Read(condition)
            If Now > until Then Return False
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    Private Sub Listen(ByVal input As IO.FileStream)
        Try
            Dim b As Integer = input.ReadByte()
            Do While b >= 0
                SyncLock fromProgram
                    fromProgram.Append(ChrW(b))
                End SyncLock
                b = input.ReadByte()
            Loop
        Catch ex As IO.IOException
        End Try
    End Sub

    ''' <summary>What the program has written to the device so far.</summary>
    Friend ReadOnly Property Written As String
        Get
            SyncLock fromProgram
                Return fromProgram.ToString()
            End SyncLock
        End Get
    End Property

    ''' <summary>Sends one message and leaves a gap, as the device does.</summary>
    Friend Sub Send(ByVal ParamArray message As Byte())
        output.Write(message, 0, message.Length)
        output.Flush()
        Threading.Thread.Sleep(60)
    End Sub

    Friend Sub SendOkk()
        Send(AscW("o"c), AscW("k"c), AscW("k"c))
    End Sub

    Friend Shared Sub Click(ByVal item As Func(Of MyProject.MyForms, ToolStripItem))
        Run(Sub(forms) item(forms).PerformClick())
    End Sub

    ''' <summary>Shows the main window, chooses the port and leaves the box.</summary>
    Friend Sub Connect()
        Run(Sub(forms)
                forms.Form1.Show()
                forms.Form1.ToolStripComboBox1.Text = Port
                GetType(ToolStripControlHost).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(forms.Form1.ToolStripComboBox1, {EventArgs.Empty})
            End Sub)
    End Sub

    ''' <summary>Connects and answers the polling, which turns the meters green.</summary>
    Friend Sub Answer()
        Connect()
        Assert.True(Threading.SpinWait.SpinUntil(Function() Written.StartsWith("2A"), 5000))
        SendOkk()
        Assert.True(Eventually(Function(forms) forms.Form1.BackColor = Color.GreenYellow))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        socat.Kill()
        socat.WaitForExit()
        output.Dispose()
        Run(Sub(forms)
                For Each window As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                    window.Dispose()
                Next
                forms.Form1 = Nothing : forms.Form2 = Nothing : forms.Form3 = Nothing : forms.Form4 = Nothing
                forms.Form5 = Nothing : forms.Form6 = Nothing : forms.Form7 = Nothing : forms.Form8 = Nothing
                forms.Form9 = Nothing : forms.Form10 = Nothing : forms.AboutBox1 = Nothing
            End Sub)
    End Sub

End Class
