Option Compare Text

Imports System.Threading
Imports System.IO.Ports
Imports System.ComponentModel

Public Class frmSpeedTest
    Dim _port As SerialPort
    Dim _noOfReadings As Integer = 0
    Dim _sw As String
    Dim _command As String
    Dim _isReading As Boolean = False
    Private WithEvents _bg As New BackgroundWorker
    Dim _var As New ExpWMV(50, 1000000)

    Private Sub frmSpeedTest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set proces priority to High (note that REALTIME can crash badly, do not use it)
        Diagnostics.Process.GetCurrentProcess.PriorityClass = ProcessPriorityClass.High
        'set combobox selected index
        cmbBaud.SelectedIndex = 2
        ' This overrides the designer's 1000 ms. TimerRate_Tick divides by 2 to match, so both
        ' values must change together.
        TimerRate.Interval = 2000
        lblVer.Text = Application.ProductVersion

        'populate port combobox
        cmbPorts.Items.Clear()
        For Each portName As String In System.IO.Ports.SerialPort.GetPortNames()
            Me.cmbPorts.Items.Add(portName)
        Next portName
        'background worker settings
        _bg.WorkerSupportsCancellation = True
        _bg.WorkerReportsProgress = True
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        Try
            'set port name and BaudRate
            _port = New SerialPort(cmbPorts.Text, Val(cmbBaud.Text), Parity.None, 8, StopBits.One)
            _port.Handshake = Handshake.None
            _port.ReadBufferSize = 1024000
            _port.DiscardNull = True
            _port.ReceivedBytesThreshold = 1
            'open port
            _port.Open()
            lblMessage.Text = "Port opened"
            'set control states
            SetControlStates()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        'send command
        _command = txtCommand.Text.Trim
        txtCommand.Text = _command
        If _command.Length <> 0 Then
            ' The stored command keeps this carriage return, so each repeat in _bg_ProgressChanged
            ' is terminated the same way as the first send.
            _command &= vbCr
            _port.Write(_command)
        Else
            MsgBox("Missing command")
            Return
        End If
        'set reading number to 0
        _noOfReadings = 0
        'start timer to calculate rate
        TimerRate.Enabled = True
        'indicate reading is true
        _isReading = True
        'update control states
        SetControlStates()
        'start backgroundworker
        If Not _bg.IsBusy Then _bg.RunWorkerAsync()
    End Sub

    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        'stop worker
        _bg.CancelAsync()
        _isReading = False
        TimerRate.Enabled = False
        SetControlStates()
        txtRate.Clear()
        'deactivate repeat
        _port.Write(vbCr)
        _port.Write(vbCr)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            'stop reader
            _bg.CancelAsync()
            'give time to the worker to stop
            Thread.Sleep(1000)
            'discard remaining data on port
            _port.DiscardInBuffer()
            'close port
            _port.Close()
            lblMessage.Text = "Port closed"
            'set control states
            SetControlStates()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWrite.Click
        Try
            _port.Write(txtWrite.Text & vbCr)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TimerRate_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerRate.Tick
        ' TimerRate is set to 2000 ms in Load, so the count covers two seconds and is halved to
        ' give readings per second. For example, 121 readings give 60.5, shown as "61". The
        ' counter then restarts for the next interval.
        txtRate.Text = (Interlocked.Exchange(_noOfReadings, 0) / 2).ToString("0")
    End Sub

    Private Sub TimerDisplay_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerDisplay.Tick
        txtW.Text = _sw
        txtVar.Text = _var.Variance
    End Sub

    Private Sub txtCommand_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCommand.TextChanged
        ' Editing the command always unticks repeat.
        chkRepeat.Checked = False
    End Sub

    Private Sub SetControlStates()
        'disable some control if reading is ongoing
        cmdStart.Enabled = (_port.IsOpen And Not _isReading)
        cmdStop.Enabled = (_port.IsOpen AndAlso _isReading)
        ' This reads cmdStart.Enabled, so it must stay after that line. Close is offered only
        ' while the port is open and not reading.
        cmdClose.Enabled = (_port.IsOpen AndAlso cmdStart.Enabled)
        cmdOpen.Enabled = Not _port.IsOpen
    End Sub

    Private Sub _bg_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _bg.DoWork
        ' CancellationPending is checked only after a read returns, so the loop ends after the
        ' next reply.
        Do
            'repeat loop until cancellationpending setby host thread
            If chkVBCROnly.Checked Then
                _sw = _port.ReadTo(vbCr).Trim
            Else
                _sw = _port.ReadLine().Trim
            End If
            _var.NewValue(Val(_sw))
            Interlocked.Increment(_noOfReadings)
            If chkRepeat.Checked Then
                _bg.ReportProgress(0)
            End If
        Loop While Not _bg.CancellationPending
    End Sub

    Private Sub _bg_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles _bg.ProgressChanged
        ' This runs on the UI thread through ReportProgress. When repeat is ticked, the command is
        ' written once for each reply received.
        _port.Write(_command)
    End Sub
End Class
