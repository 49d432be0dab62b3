Imports System.IO.Ports

''' <summary>Ports A and B: each has its own handlers, so each case runs for both.</summary>
Public Class PortTests
    Inherits FormTest

    ''' <summary>
    ''' Each case runs for port A and port B. Controls are found by name, such as "cboComPort" &amp;
    ''' "A".
    ''' </summary>
    <Theory, InlineData("A"), InlineData("B")>
    Public Sub PickingAPort_ShowsItEnablesSwitchingAndSavesIt(p As String)
        Dim f = ShowMain()

        Ctl(Of ComboBox)(f, "cboComPort" & p).SelectedItem = "COM3"

        ' The status label spaces the name out ("COM 3"), while PortName keeps "COM3".
        Assert.Equal("COM 3", Ctl(Of ToolStripStatusLabel)(f, "stalblActivePort" & p).Text)
        Assert.True(Ctl(Of GroupBox)(f, "grpEnable" & p).Enabled)
        Assert.Equal("COM3", Ctl(Of SerialPort)(f, "sPort" & p).PortName)
        ' Reload reads the stored settings, so this shows the choice was saved and not only held
        ' in memory.
        Settings.Reload()
        Assert.Equal("COM3", Settings("MyComPort" & p))
    End Sub

    <Theory, InlineData("A"), InlineData("B")>
    Public Sub PickingANameAboveCom24_ShowsTheMessageAndSavesNothing(p As String)
        ' The file is created before ShowMain because the port list is filled when the form
        ' starts. Finally deletes it so that later tests see only COM1..COM3.
        IO.File.WriteAllText("COM25", "")
        Try
            Dim f = ShowMain()

            ' Answering closes the message box and returns its text. Single requires exactly one
            ' message.
            Assert.StartsWith("Only COM 1 though COM 24 is supported", Assert.Single(Answering(Sub() Ctl(Of ComboBox)(f, "cboComPort" & p).SelectedItem = "COM25")))
            Assert.False(Ctl(Of GroupBox)(f, "grpEnable" & p).Enabled)
            Settings.Reload()
            ' After Reset the stored port name is "", so finding "" again shows that nothing was
            ' saved.
            Assert.Equal("", Settings("MyComPort" & p))
        Finally
            IO.File.Delete("COM25")
        End Try
    End Sub

    <Theory, InlineData("A"), InlineData("B")>
    Public Sub SwitchOnAndOff_OpensAndClosesThePortAndLocksTheList(p As String)
        Dim f = ShowMain()
        Dim list = Ctl(Of ComboBox)(f, "cboComPort" & p)
        Dim port = Ctl(Of SerialPort)(f, "sPort" & p)
        list.SelectedItem = "COM2"

        ' PerformClick on the radio button switches the port on, and the list must then be locked.
        Ctl(Of RadioButton)(f, "rdoOpenPort" & p).PerformClick()
        Assert.True(port.IsOpen)
        Assert.Equal("Enabled", Ctl(Of ToolStripStatusLabel)(f, "stalblPortStatus" & p).Text)
        Assert.False(list.Enabled)

        Ctl(Of RadioButton)(f, "rdoClosePort" & p).PerformClick()
        Assert.False(port.IsOpen)
        Assert.Equal("Disabled", Ctl(Of ToolStripStatusLabel)(f, "stalblPortStatus" & p).Text)
        Assert.True(list.Enabled)
    End Sub

    <Theory, InlineData("A"), InlineData("B")>
    Public Sub APortThatCannotOpen_ShowsTheMessageAndSwitchesOffAgain(p As String)
        ' COM4 is a plain empty file, unlike the virtual ports. The test expects switching it on
        ' to fail with the in-use message.
        IO.File.WriteAllText("COM4", "")
        Try
            Dim f = ShowMain()
            Ctl(Of ComboBox)(f, "cboComPort" & p).SelectedItem = "COM4"

            Assert.Contains("The COM port is already in use!", Assert.Single(Answering(Sub() Ctl(Of RadioButton)(f, "rdoOpenPort" & p).PerformClick())))
            Assert.False(Ctl(Of SerialPort)(f, "sPort" & p).IsOpen)
            ' After the failure the form must fall back to the closed state, with the list usable
            ' again.
            Assert.True(Ctl(Of RadioButton)(f, "rdoClosePort" & p).Checked)
            Assert.True(Ctl(Of ComboBox)(f, "cboComPort" & p).Enabled)
        Finally
            IO.File.Delete("COM4")
        End Try
    End Sub

    ''' <summary>
    ''' There are four cases, one for each line on each port. Setting names are built from the
    ''' parts; for example, "My" &amp; "Dtr" &amp; "High" &amp; "A" gives MyDtrHighA.
    ''' </summary>
    <Theory, InlineData("A", "Dtr"), InlineData("A", "Rts"), InlineData("B", "Dtr"), InlineData("B", "Rts")>
    Public Sub LineBox_SetsTheLineShowsTheCustomTextAndSavesTheState(p As String, line As String)
        ' These texts are set in memory before ShowMain, so the form picks them up when it starts.
        Settings("My" & line & "High" & p) = "Relay on"
        Settings("My" & line & "Low" & p) = "Relay off"
        Dim f = ShowMain()
        Dim port = Ctl(Of SerialPort)(f, "sPort" & p)
        Dim box = Ctl(Of CheckBox)(f, "chk" & line & p)
        Dim label = Ctl(Of Label)(f, "lbl" & line & "Status" & p)
        Ctl(Of ComboBox)(f, "cboComPort" & p).SelectedItem = "COM1"
        Ctl(Of RadioButton)(f, "rdoOpenPort" & p).PerformClick()

        ' A CheckBox has no PerformClick, so Click calls OnClick, which toggles the box and then
        ' raises Click.
        Click(box)
        ' CallByName reads DtrEnable or RtsEnable, whichever matches the line.
        Assert.True(CBool(CallByName(port, line & "Enable", CallType.Get)))
        Assert.Equal("Relay on", label.Text)
        Assert.True(label.Font.Bold)
        Assert.Equal(Color.Red, label.ForeColor)
        Settings.Reload()
        ' For example, for A with Dtr this reads MyDtrStateA after Reload, proving the checked
        ' state was stored.
        Assert.True(CBool(Settings("My" & line & "State" & p)))

        Click(box)
        Assert.False(CBool(CallByName(port, line & "Enable", CallType.Get)))
        Assert.Equal("Relay off", label.Text)
        Assert.False(label.Font.Bold)
        Assert.Equal(Color.Black, label.ForeColor)
        Settings.Reload()
        Assert.False(CBool(Settings("My" & line & "State" & p)))
    End Sub

End Class
