' Stand-in for System.IO.Ports.SerialPort, compiled into the program in its place. Mono's class
' fails here on what Form1 needs: the ReceivedBytesThreshold setter throws NotImplementedException,
' DataReceived is never raised on Linux, and Open fails on a pseudo-terminal. This one opens the
' port as a file (line settings are kept, not applied: the port is expected to be raw already, as
' socat makes it), reads it on a background thread and raises DataReceived once
' ReceivedBytesThreshold bytes wait. It has only the members that Form1 calls.
Public Class SerialPort
    Inherits System.ComponentModel.Component

    Public Property PortName As String
    Public Property BaudRate As Integer
    Public Property Parity As IO.Ports.Parity
    Public Property DataBits As Integer
    Public Property StopBits As IO.Ports.StopBits
    Public Property Handshake As IO.Ports.Handshake
    Public Property DtrEnable As Boolean
    Public Property RtsEnable As Boolean
    Public Property ReadBufferSize As Integer
    Public Property ReadTimeout As Integer
    Public Property ReceivedBytesThreshold As Integer = 1
    Public Property NewLine As String

    ''' <summary>Raised on the reader thread; the event arguments are Nothing.</summary>
    Public Event DataReceived As IO.Ports.SerialDataReceivedEventHandler

    Private input, output As IO.FileStream
    Private ReadOnly waiting As New List(Of Byte)

    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        container.Add(Me)
    End Sub

    Public ReadOnly Property IsOpen As Boolean
        Get
            Return output IsNot Nothing
        End Get
    End Property

    Public Sub Open()
        input = New IO.FileStream(PortName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite, 1)
        output = New IO.FileStream(PortName, IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite, 1)
        Dim reader As New Threading.Thread(AddressOf ReadLoop)
        reader.IsBackground = True
        reader.Start(input)
    End Sub

    Private Sub ReadLoop(ByVal stream As Object)
        Dim chunk(255) As Byte
        Try
            Do
                Dim n As Integer = CType(stream, IO.FileStream).Read(chunk, 0, chunk.Length)
                If n <= 0 OrElse stream IsNot input Then Exit Do
                Dim ready As Boolean
                SyncLock waiting
                    waiting.AddRange(chunk.Take(n))
                    ready = waiting.Count >= ReceivedBytesThreshold
                End SyncLock
                If ready Then RaiseEvent DataReceived(Me, Nothing)
            Loop
        Catch ex As IO.IOException
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Public Sub Write(ByVal value As String)
        Dim bytes As Byte() = Text.Encoding.ASCII.GetBytes(value)
        output.Write(bytes, 0, bytes.Length)
        output.Flush()
    End Sub

    Public ReadOnly Property BytesToRead As Integer
        Get
            SyncLock waiting
                Return waiting.Count
            End SyncLock
        End Get
    End Property

    Public Function Read(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer) As Integer
        SyncLock waiting
            count = Math.Min(count, waiting.Count)
            waiting.CopyTo(0, buffer, offset, count)
            waiting.RemoveRange(0, count)
        End SyncLock
        Return count
    End Function

    Public Sub DiscardInBuffer()
        SyncLock waiting
            waiting.Clear()
        End SyncLock
    End Sub

    Public Sub Close()
        output.Close()
        input.Close()
        output = Nothing
        input = Nothing
        DiscardInBuffer()
    End Sub

End Class
