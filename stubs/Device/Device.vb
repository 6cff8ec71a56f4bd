' Stand-in for the measuring device, which this machine lacks: it plays the device's side of the
' serial protocol, as Form1 writes and reads it, on the port path given first on its command line.
' Usage: Device PORT [CODE=VOLTS ...], e.g. Device /tmp/device 1=12.3 2=5.0 4=7.5 8=0.4; lines of
' the same words on standard input change the voltages while it runs.
' It reads "2" (start), "A" (10 bit), "8" (8 bit) and "1" (stop). Once started it sends "okk" and
' then one 3-byte frame for each meter that has a value, each message alone, 40 ms apart.
Module Device

    Private ReadOnly volts As New Dictionary(Of Integer, Double)
    Private running As Boolean
    Private eightBit As Boolean

    Sub Main(ByVal args As String())
        SetVolts(args.Skip(1))
        Dim input As New IO.FileStream(args(0), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite, 1)
        Dim output As New IO.FileStream(args(0), IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite, 1)
        Dim listener As New Threading.Thread(Sub() Listen(input))
        listener.IsBackground = True
        listener.Start()
        Dim talker As New Threading.Thread(Sub() Talk(output))
        talker.IsBackground = True
        talker.Start()
        Dim line As String = Console.ReadLine()
        Do While line IsNot Nothing
            SetVolts(line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries))
            line = Console.ReadLine()
        Loop
        talker.Join()
    End Sub

    Private Sub SetVolts(ByVal words As IEnumerable(Of String))
        For Each word In words
            Dim pair As String() = word.Split("="c)
            SyncLock volts
                volts(Integer.Parse(pair(0))) = Double.Parse(pair(1), Globalization.CultureInfo.InvariantCulture)
            End SyncLock
        Next
    End Sub

    Private Sub Listen(ByVal input As IO.FileStream)
        Dim command As Integer = input.ReadByte()
        Do While command >= 0
            Select Case ChrW(command)
                Case "2"c : running = True
                Case "1"c : running = False
                Case "A"c : eightBit = False
                Case "8"c : eightBit = True
            End Select
            command = input.ReadByte()
        Loop
    End Sub

    Private Sub Talk(ByVal output As IO.FileStream)
        Do
            If running Then
                Send(output, New Byte() {AscW("o"c), AscW("k"c), AscW("k"c)})
                Dim meters As KeyValuePair(Of Integer, Double)()
                SyncLock volts
                    meters = volts.OrderBy(Function(m) m.Key).ToArray()
                End SyncLock
                For Each meter In meters
                    If running Then Send(output, Frame(meter.Key, meter.Value))
                Next
            End If
            Threading.Thread.Sleep(40)
        Loop
    End Sub

    ''' <summary>
    ''' Byte 0 is the meter's code; in 10 bit, bytes 1 and 2 carry the tenths of a volt \ 256 and
    ''' Mod 256 (at most 1023); in 8 bit, byte 1 carries the tenths (at most 255) and byte 2 is 0.
    ''' </summary>
    Private Function Frame(ByVal code As Integer, ByVal value As Double) As Byte()
        Dim tenths As Integer = CInt(Math.Round(value * 10))
        If eightBit Then
            tenths = Math.Max(0, Math.Min(tenths, 255))
            Return New Byte() {CByte(code), CByte(tenths), 0}
        End If
        tenths = Math.Max(0, Math.Min(tenths, 1023))
        Return New Byte() {CByte(code), CByte(tenths \ 256), CByte(tenths Mod 256)}
    End Function

    Private Sub Send(ByVal output As IO.FileStream, ByVal message As Byte())
        output.Write(message, 0, message.Length)
        output.Flush()
        Threading.Thread.Sleep(40)
    End Sub

End Module
