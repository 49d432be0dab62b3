''' <summary>
''' The tests start frmMain's default instance and check what it does at start. It titles the window
''' with the assembly version and fills both lists from the COMn files in the current folder. With
''' no ports found, it shows a message and closes. It also restores a port's saved name, DTR state
''' and line texts.
''' </summary>
Public Class StartTests
    Inherits FormTest

    <Fact>
    Public Sub Start_TitlesTheWindowAndListsThePortsInBothLists()
        Dim f = ShowMain()

        Assert.Equal("ComSwitcher II Dual COM Port 64-Bit Version " & GetType(ComSwitcherII.frmMain).Assembly.GetName().Version.ToString(), f.Text)
        Assert.Equal({"COM1", "COM2", "COM3"}, f.cboComPortA.Items.Cast(Of String)())
        Assert.Equal({"COM1", "COM2", "COM3"}, f.cboComPortB.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub Start_WithNoComPorts_ShowsTheMessageAndCloses()
        ' A fresh temporary folder holds no COMn files, so the form finds no ports. Show runs
        ' inside Answering so the message box gets closed.
        Environment.CurrentDirectory = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Dim f = ComSwitcherII.My.MyProject.Forms.frmMain

        Assert.StartsWith("No COM ports have been detected", Assert.Single(Answering(Sub() f.Show())))
        ' The form must end up hidden once the message is dismissed.
        Assert.False(f.Visible)
    End Sub

    <Theory, InlineData("A"), InlineData("B")>
    Public Sub Start_RestoresTheSavedPortLinesAndTexts(p As String)
        Settings("MyComPort" & p) = "COM3"
        Settings("MyDtrState" & p) = True
        Settings("MyDtrHigh" & p) = "Relay on"
        Settings("MyRtsLow" & p) = "Pump off"
        ' Save and then Reload, so the form starts from stored settings as a real start would, not
        ' from values only set in memory.
        Settings.Save()
        Settings.Reload()

        Dim f = ShowMain()

        Assert.Equal("COM3", Ctl(Of ComboBox)(f, "cboComPort" & p).Text)
        Assert.Equal("COM 3", Ctl(Of ToolStripStatusLabel)(f, "stalblActivePort" & p).Text)
        Assert.True(Ctl(Of GroupBox)(f, "grpEnable" & p).Enabled)
        Assert.True(Ctl(Of CheckBox)(f, "chkDtr" & p).Checked)
        Assert.True(Ctl(Of IO.Ports.SerialPort)(f, "sPort" & p).DtrEnable)
        Assert.Equal("Relay on", Ctl(Of Label)(f, "lblDtrStatus" & p).Text)
        ' The RTS state stays at its default and the box is unchecked, so the label shows the
        ' saved Low text, "Pump off".
        Assert.False(Ctl(Of CheckBox)(f, "chkRts" & p).Checked)
        Assert.Equal("Pump off", Ctl(Of Label)(f, "lblRtsStatus" & p).Text)
    End Sub

End Class
