' Stand-in for the serial port and the instrument on it, compiled in where the program is not built
' on Windows (Mono has no working serial port here). One instrument, on COM1, answers each text
' written to it and ended by CR with one line, at the pace of the baud rate given. On Windows the
' real System.IO.Ports.SerialPort is used.
Namespace Global.System.IO.Ports
    Public Class SerialPort
        Private Const InstrumentPort As String = "COM1"
        Private ReadOnly _lock As New Object
        Private ReadOnly _portName As String
        Private ReadOnly _baudRate As Integer
        Private _isOpen As Boolean = False
        Private _input As String = ""
        Private _request As String = ""
        Private _answered As Integer = 0

        Public Property Handshake As Handshake
        Public Property ReadBufferSize As Integer
        Public Property DiscardNull As Boolean
        Public Property ReceivedBytesThreshold As Integer = 1

        Public Event DataReceived As SerialDataReceivedEventHandler

        Public Sub New(ByVal portName As String, ByVal baudRate As Integer, ByVal parity As Parity, ByVal dataBits As Integer, ByVal stopBits As StopBits)
            If String.IsNullOrEmpty(portName) Then Throw New ArgumentException("The port name must not be empty.", "portName")
            _portName = portName
            _baudRate = baudRate
        End Sub

        Public Shared Function GetPortNames() As String()
            Return New String() {InstrumentPort}
        End Function

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return _isOpen
            End Get
        End Property

        Public Sub Open()
            If _portName <> InstrumentPort Then Throw New IOException("The port '" & _portName & "' does not exist.")
            SyncLock _lock
                _input = ""
                _request = ""
                _answered = 0
                _isOpen = True
            End SyncLock
        End Sub

        Public Sub Close()
            SyncLock _lock
                _isOpen = False
                ' Ends any read that waits.
                Threading.Monitor.PulseAll(_lock)
            End SyncLock
        End Sub

        Public Sub DiscardInBuffer()
            SyncLock _lock
                _input = ""
            End SyncLock
        End Sub

        Public Sub Write(ByVal text As String)
            Dim answers As String = ""
            SyncLock _lock
                If Not _isOpen Then Throw New InvalidOperationException("The port is closed.")
                _request &= text
                Dim cr As Integer = _request.IndexOf(vbCr, StringComparison.Ordinal)
                Do While cr >= 0
                    If cr > 0 Then
                        _answered += 1
                        answers &= (_request.Substring(0, cr) & " ").PadRight(14) & _answered & vbCrLf
                    End If
                    _request = _request.Substring(cr + 1)
                    cr = _request.IndexOf(vbCr, StringComparison.Ordinal)
                Loop
            End SyncLock
            ' The text and its answer take their time on the line: 10 bits a character.
            Threading.Thread.Sleep(CInt(Math.Ceiling((text.Length + answers.Length) * 10000.0 / _baudRate)))
            If answers.Length = 0 Then Return
            SyncLock _lock
                _input &= answers
                Threading.Monitor.PulseAll(_lock)
                If _input.Length < ReceivedBytesThreshold Then Return
            End SyncLock
            ' System.dll gives SerialDataReceivedEventArgs no public constructor.
            Threading.ThreadPool.QueueUserWorkItem(Sub(state) RaiseEvent DataReceived(Me, Nothing))
        End Sub

        Public Function ReadLine() As String
            Return ReadTo(vbLf)
        End Function

        Public Function ReadTo(ByVal value As String) As String
            SyncLock _lock
                Do
                    If Not _isOpen Then Throw New InvalidOperationException("The port is closed.")
                    Dim at As Integer = _input.IndexOf(value, StringComparison.Ordinal)
                    If at >= 0 Then
                        ReadTo = _input.Substring(0, at)
                        _input = _input.Substring(at + value.Length)
                        Return ReadTo
                    End If
                    Threading.Monitor.Wait(_lock)
                Loop
            End SyncLock
        End Function
    End Class
End Namespace
