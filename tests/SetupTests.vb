''' <summary>Setup &gt; Customize Labels: frmSetup, opened from frmMain's status bar.</summary>
Public Class SetupTests
    Inherits FormTest

    ''' <summary>
    ''' Single fails unless exactly one frmSetup is open after the status bar button is clicked.
    ''' </summary>
    Private Shared Function OpenSetup(f As ComSwitcherII.frmMain) As ComSwitcherII.frmSetup
        f.tsbtnSetupCustomizeLabels.PerformClick()
        Return Application.OpenForms.OfType(Of ComSwitcherII.frmSetup)().Single()
    End Function

    <Fact>
    Public Sub SaveAndExit_StoresTheTextsAnEmptyOneAsItsDefault_AndTheMainLabelsShowThem()
        ' This value is set only in memory before ShowMain, so the setup box must show it.
        ' txtRtsLowB, left at its default, must show the default text.
        Settings.MyDtrLowA = "Saved low"
        Dim f = ShowMain()
        Dim setup = OpenSetup(f)
        Assert.Equal("Saved low", setup.txtDtrLowA.Text)
        Assert.Equal("RTS Set Active Low", setup.txtRtsLowB.Text)

        setup.txtDtrLowA.Text = "Lamp off"
        setup.txtRtsHighA.Text = "Fan on"
        setup.txtDtrLowB.Text = "Door shut"
        ' An empty box is expected to be saved as its default, "RTS Set Active Low".
        setup.txtRtsLowB.Text = ""
        setup.btnSet.PerformClick()

        Assert.True(setup.IsDisposed)
        Settings.Reload()
        Assert.Equal({"Lamp off", "Fan on", "Door shut", "RTS Set Active Low"},
                     {Settings.MyDtrLowA, Settings.MyRtsHighA, Settings.MyDtrLowB, Settings.MyRtsLowB})
        ' After Reset every line is off, so each status label shows its Low text. Fan on is a High
        ' text and does not appear here.
        Assert.Equal({"Lamp off", "Door shut", "RTS Set Active Low"},
                     {f.lblDtrStatusA.Text, f.lblDtrStatusB.Text, f.lblRtsStatusB.Text})
    End Sub

    <Fact>
    Public Sub DefaultsAAndB_FillTheirOwnPortsBoxesWithTheDefaults()
        Dim setup = OpenSetup(ShowMain())
        Dim boxesA = {setup.txtDtrHighA, setup.txtDtrLowA, setup.txtRtsHighA, setup.txtRtsLowA}
        Dim boxesB = {setup.txtDtrHighB, setup.txtDtrLowB, setup.txtRtsHighB, setup.txtRtsLowB}
        Dim defaults = {"DTR Set Active High", "DTR Set Active Low", "RTS Set Active High", "RTS Set Active Low"}
        ' All eight boxes are filled with "x". The defaults then show where a button wrote, and
        ' B's boxes still holding "x" prove that Defaults A touches only A's boxes.
        For Each box In boxesA.Concat(boxesB)
            box.Text = "x"
        Next

        setup.btnDefaultsA.PerformClick()
        Assert.Equal(defaults, boxesA.Select(Function(b) b.Text))
        Assert.All(boxesB, Sub(b) Assert.Equal("x", b.Text))

        setup.btnDefaultsB.PerformClick()
        Assert.Equal(defaults, boxesB.Select(Function(b) b.Text))
    End Sub

End Class
