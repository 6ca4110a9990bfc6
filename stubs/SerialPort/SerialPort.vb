' STAND-IN: replaces System.IO.Ports.SerialPort for mDACS when it is built off Windows. Under Mono
' the real class cannot open a pseudo-terminal, never raises DataReceived and rejects
' ReceivedBytesThreshold. This one works over the port's device file (e.g. /dev/ttyUSB0) and has
' only the members CommSupport.vb uses. It is compiled into mDACS (root namespace), so no
' Namespace statement here.
Imports System.IO
Imports System.IO.Ports
Imports System.Reflection
Imports System.Threading

Public Class SerialPort

    ' Line settings have no meaning on a device file; they are kept only so callers can set them.
    Public Property PortName As String
    Public Property BaudRate As Integer = 9600
    Public Property DataBits As Integer = 8
    Public Property StopBits As StopBits = StopBits.One
    Public Property Parity As Parity = Parity.None
    Public Property ReadBufferSize As Integer = 4096
    ''' <summary>Milliseconds Read/ReadByte wait for a byte; -1 waits forever.</summary>
    Public Property ReadTimeout As Integer = -1
    Public Property ReceivedBytesThreshold As Integer = 1

    ''' <summary>Raised on the reader thread when at least ReceivedBytesThreshold bytes wait.</summary>
    Public Event DataReceived As SerialDataReceivedEventHandler

    ' Reading and writing need separate streams: one shared FileStream on a tty corrupts data.
    Private InStream As FileStream
    Private OutStream As FileStream
    Private Reader As Thread
    Private ReadOnly RxQueue As New Queue(Of Byte)

    Public ReadOnly Property IsOpen As Boolean
        Get
            Return OutStream IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property BytesToRead As Integer
        Get
            CheckOpen()
            SyncLock RxQueue
                Return RxQueue.Count
            End SyncLock
        End Get
    End Property

    Public Sub Open()
        If IsOpen Then Throw New InvalidOperationException("The port is already open.")
        If String.IsNullOrEmpty(PortName) OrElse Not File.Exists(PortName) Then
            Throw New IOException("The port '" & PortName & "' does not exist.")
        End If
        InStream = New FileStream(PortName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        Try
            OutStream = New FileStream(PortName, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Catch
            InStream.Dispose()
            InStream = Nothing
            Throw
        End Try
        SyncLock RxQueue
            RxQueue.Clear()
        End SyncLock
        Dim s As FileStream = InStream
        Reader = New Thread(Sub() ReadLoop(s)) With {.IsBackground = True, .Name = "SerialPort " & PortName}
        Reader.Start()
    End Sub

    Public Sub Close()
        If Not IsOpen Then Exit Sub
        Dim t As Thread = Reader
        InStream.Dispose()
        OutStream.Dispose()
        InStream = Nothing
        OutStream = Nothing
        Reader = Nothing
        ' Closing a tty does not wake a read blocked on it, so the reader is stopped here; otherwise
        ' it would take the first bytes meant for the next Open.
        If t IsNot Nothing AndAlso t IsNot Thread.CurrentThread AndAlso Not t.Join(100) Then t.Abort()
        SyncLock RxQueue
            RxQueue.Clear()
            Monitor.PulseAll(RxQueue)
        End SyncLock
    End Sub

    Private Sub ReadLoop(ByVal s As FileStream)
        Dim chunk(4095) As Byte
        Dim n As Integer, enough As Boolean
        Try
            Do
                n = s.Read(chunk, 0, chunk.Length)
                If n <= 0 OrElse s IsNot InStream Then Exit Do
                SyncLock RxQueue
                    For i As Integer = 0 To n - 1
                        RxQueue.Enqueue(chunk(i))
                    Next
                    enough = RxQueue.Count >= ReceivedBytesThreshold
                    Monitor.PulseAll(RxQueue)
                End SyncLock
                If enough Then RaiseEvent DataReceived(Me, NewReceivedArgs())
            Loop
        Catch ex As ThreadAbortException
            Thread.ResetAbort()
        Catch ex As Exception
            ' The stream was closed under the reader.
        End Try
    End Sub

    ' SerialDataReceivedEventArgs has only an internal constructor.
    Private Shared Function NewReceivedArgs() As SerialDataReceivedEventArgs
        Try
            Return CType(Activator.CreateInstance(GetType(SerialDataReceivedEventArgs), BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public,
                                                  Nothing, New Object() {SerialData.Chars}, Nothing), SerialDataReceivedEventArgs)
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>Waits up to ReadTimeout for at least one byte, then takes up to count bytes.</summary>
    Public Function Read(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer) As Integer
        CheckOpen()
        Dim deadline As DateTime = DateTime.UtcNow.AddMilliseconds(If(ReadTimeout < 0, 0, ReadTimeout))
        SyncLock RxQueue
            Do While RxQueue.Count = 0
                CheckOpen()
                If ReadTimeout < 0 Then
                    Monitor.Wait(RxQueue)
                Else
                    Dim left As Integer = CInt((deadline - DateTime.UtcNow).TotalMilliseconds)
                    If left <= 0 Then Throw New TimeoutException("The operation has timed out.")
                    Monitor.Wait(RxQueue, left)
                End If
            Loop
            Dim n As Integer = Math.Min(count, RxQueue.Count)
            For i As Integer = 0 To n - 1
                buffer(offset + i) = RxQueue.Dequeue()
            Next
            Return n
        End SyncLock
    End Function

    Public Function ReadByte() As Integer
        Dim b(0) As Byte
        Read(b, 0, 1)
        Return b(0)
    End Function

    Public Sub Write(ByVal buffer As Byte(), ByVal offset As Integer, ByVal count As Integer)
        CheckOpen()
        OutStream.Write(buffer, offset, count)
        OutStream.Flush()
    End Sub

    Public Sub Write(ByVal text As String)
        Dim b As Byte() = System.Text.Encoding.ASCII.GetBytes(text)
        Write(b, 0, b.Length)
    End Sub

    Public Sub DiscardInBuffer()
        CheckOpen()
        SyncLock RxQueue
            RxQueue.Clear()
        End SyncLock
    End Sub

    ''' <summary>Writes are flushed at once, so nothing waits to be sent.</summary>
    Public Sub DiscardOutBuffer()
        CheckOpen()
    End Sub

    Private Sub CheckOpen()
        If Not IsOpen Then Throw New InvalidOperationException("The port is closed.")
    End Sub

End Class
