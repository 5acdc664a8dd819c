' Polls a serial device and shows its readings: Open creates the port, Start sends the first
' request and starts the rate timer, and each received reply triggers the next request, so polling
' keeps itself going until Stop clears the flag. The serial event thread writes the latest reply
' and a reading count, and two UI timers read them.
Option Compare Text
Imports System.IO.Ports

Public Class Form1
    Dim noOfReadings_ As Integer = 0
    Dim sW_ As String
    Private WithEvents port As SerialPort
    Private stopped_ As Boolean = True
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmbBaud.SelectedIndex = 0

    End Sub

    Private Sub cmdOpen_Click(sender As Object, e As EventArgs) Handles cmdOpen.Click
        Try
            If port IsNot Nothing Then port.Close()
            ' The port name is "COM" plus the typed number, so "3" gives "COM3".
            port = New SerialPort("COM" & txtPortNo.Text, Val(cmbBaud.Text), Parity.None, 8, StopBits.One)
            port.Handshake = Handshake.None
            port.ReadBufferSize = 128000
            port.Open()
            MsgBox("Port opened")
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub cmdStart_Click(sender As Object, e As EventArgs) Handles cmdStart.Click
        If port Is Nothing OrElse Not port.IsOpen Then Return
        ' The receive event fires only once at least 15 bytes are waiting.
        port.ReceivedBytesThreshold = 15
        port.Write("o0w1" & vbCr)
        TimerRate.Enabled = True
        stopped_ = False
    End Sub

    Private Sub cmdStop_Click(sender As Object, e As EventArgs) Handles cmdStop.Click
        TimerRate.Enabled = False
        stopped_ = True
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Try
            port.Close()
            MsgBox("Port closed")
        Catch ex As Exception
            'do nothing

        End Try
    End Sub

    Private Sub port_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles port.DataReceived

        ' When stopped, no new request is written, which ends the polling loop.
        If Not stopped_ Then
            sW_ = port.ReadTo(vbCr).Trim()
            ' Leftover bytes are dropped so the next read starts on a fresh reply.
            port.DiscardInBuffer()

            Threading.Interlocked.Increment(noOfReadings_)

            port.Write("o0w1" & vbCr)
        End If


    End Sub

    Private Sub TimerRate_Tick(sender As Object, e As EventArgs) Handles TimerRate.Tick
        ' Exchange reads and zeroes the counter in one step, so the display shows readings per
        ' timer interval.
        txtRate.Text = CStr(Threading.Interlocked.Exchange(noOfReadings_, 0))
    End Sub

    Private Sub TimerDisplay_Tick(sender As Object, e As EventArgs) Handles TimerDisplay.Tick
        txtW.Text = sW_
    End Sub

End Class
