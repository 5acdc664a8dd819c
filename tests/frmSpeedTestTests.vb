''' <summary>
''' Drives the speed-test form through its buttons and boxes and checks the text it shows, against
''' an instrument on COM1 that answers each CR-ended text with that text padded to 14 characters and
''' a running count. Most tests open COM1 through OpenCom1 first. They then click controls and pump
''' messages until the awaited text appears, because readings arrive through BackgroundWorker events
''' that run on the form's thread. Each form is disposed by its Using block.
''' </summary>
Public Class frmSpeedTestTests
    Private Shared Function Find(ByVal form As Form, ByVal name As String) As Object
        ' Only the form's direct controls are searched by name, and the Object result lets the
        ' tests late-bind Text, Checked, Enabled and PerformClick.
        Return form.Controls(name)
    End Function

    ' Pumps the form's messages, as Application.Run would, until done() or five seconds pass.
    Private Shared Sub Pump(ByVal done As Func(Of Boolean))
        Dim limit As DateTime = DateTime.Now.AddSeconds(5)
        ' On timeout the loop just ends without error, so the caller's next assertion is what
        ' fails.
        Do Until done() OrElse DateTime.Now > limit
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    Private Shared Function OpenCom1() As frmSpeedTest
        ' The program's message loop runs its BackgroundWorker events on the form's thread.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim form As New frmSpeedTest
        form.Show()
        Find(form, "cmbPorts").Text = "COM1"
        Find(form, "cmdOpen").PerformClick()
        Return form
    End Function

    <Fact>
    Public Sub OpenPort()
        Using form = OpenCom1()
            Assert.Equal("Port opened", Find(form, "lblMessage").Text)
            Assert.True(Find(form, "cmdStart").Enabled)
            Assert.False(Find(form, "cmdOpen").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StartReadingWithRepeatSendsTheCommandOnEveryReply()
        Using form = OpenCom1()
            ' The instrument answers "5;" and the count of texts answered: each reading is 5.
            Find(form, "txtCommand").Text = "5;"
            Find(form, "chkRepeat").Checked = True
            Find(form, "cmdStart").PerformClick()
            Pump(Function() Find(form, "txtRate").Text <> "")
            Assert.Matches("^5; +\d+$", Find(form, "txtW").Text)
            Assert.True(CInt(Find(form, "txtRate").Text) > 1)
            ' Identical readings leave the variance at zero.
            Assert.Equal("0", Find(form, "txtVar").Text)
        End Using
    End Sub

    <Fact>
    Public Sub NoLineFeedReadsUpToCR()
        Using form = OpenCom1()
            Find(form, "chkVBCROnly").Checked = True
            Find(form, "cmdStart").PerformClick()
            Pump(Function() Find(form, "txtW").Text <> "")
            ' The count is 1 because opening the port resets the instrument's count, and reading
            ' only up to CR leaves the trailing LF out of the box.
            Assert.Equal("o0s1          1", Find(form, "txtW").Text)
        End Using
    End Sub

    <Fact>
    Public Sub StopThenClosePort()
        Using form = OpenCom1()
            Find(form, "cmdStart").PerformClick()
            Find(form, "cmdStop").PerformClick()
            Assert.False(Find(form, "cmdStop").Enabled)
            Assert.True(Find(form, "cmdStart").Enabled)
            Assert.Equal("", Find(form, "txtRate").Text)
            Find(form, "cmdClose").PerformClick()
            Assert.Equal("Port closed", Find(form, "lblMessage").Text)
            Assert.True(Find(form, "cmdOpen").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Form1StartBeforeOpenLeavesThePortAlone()
        Using form As New Form1
            form.Show()
            ' Record.Exception returns Nothing when the action throws nothing, so the test passes
            ' only if clicking Start on an unopened port raises no exception.
            Assert.Null(Record.Exception(Sub() Find(form, "cmdStart").PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub EditingTheCommandUnticksRepeat()
        Using form As New frmSpeedTest
            form.Show()
            Find(form, "chkRepeat").Checked = True
            Find(form, "txtCommand").Text = "o0s2"
            ' The check follows the assignment directly, with no message pumping in between.
            Assert.False(Find(form, "chkRepeat").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub WriteShowsTheAnswerToTheString()
        Using form = OpenCom1()
            Find(form, "cmdStart").PerformClick()
            Pump(Function() Find(form, "txtW").Text <> "")
            Find(form, "txtWrite").Text = "abc"
            Find(form, "cmdWrite").PerformClick()
            Pump(Function() Find(form, "txtW").Text.StartsWith("abc"))
            ' The count is 2 because the text sent by cmdStart was answered first, and "abc " is
            ' padded to 14 characters before the count is added.
            Assert.Equal("abc           2", Find(form, "txtW").Text)
        End Using
    End Sub
End Class
