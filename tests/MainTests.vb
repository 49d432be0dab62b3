''' <summary>frmMain's About, Help and Exit buttons.</summary>
Public Class MainTests
    Inherits FormTest

    ''' <summary>
    ''' The expected text is built as frmAbout_Load formats it, from the version of the assembly
    ''' that holds frmAbout. Single fails unless exactly one frmAbout is open after the click.
    ''' </summary>
    <Fact>
    Public Sub About_OpensFrmAboutShowingTheVersion()
        ShowMain().btnAbout.PerformClick()

        Dim about = Application.OpenForms.OfType(Of ComSwitcherII.frmAbout)().Single()
        Assert.Equal("Version " & GetType(ComSwitcherII.frmAbout).Assembly.GetName().Version.ToString(), about.lblVersion.Text)
    End Sub

    <Fact>
    Public Sub Help_RunsTheViewerWithTheChmBesideTheProgram()
        ' The viewer is a shell script in a fresh temporary folder. It writes its first argument
        ' to "shown.new" and then renames that file to "shown", so the wait loop below never reads
        ' a half-written file.
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Dim viewer = IO.Path.Combine(folder, "viewer")
        Dim shown = IO.Path.Combine(folder, "shown")
        IO.File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$1"" > " & shown & ".new && mv " & shown & ".new " & shown & vbLf)
        Process.Start("chmod", "+x " & viewer).WaitForExit()
        ' The test expects the Help button to run the program named in MONO_HELP_VIEWER, passing
        ' the help file's path.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)

        ShowMain().btnHelp.PerformClick()

        ' The viewer runs as a separate process, so the test polls every 100 ms for up to 10
        ' seconds. If the file never appears, ReadAllText throws and the test fails.
        Dim waited = Stopwatch.StartNew()
        While Not IO.File.Exists(shown) AndAlso waited.Elapsed.TotalSeconds < 10
            Threading.Thread.Sleep(100)
        End While
        Dim chm = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(ComSwitcherII.frmMain).Assembly.Location), "ComSwitcherII.chm")
        ' TrimEnd strips the newline that echo adds.
        Assert.Equal(chm, IO.File.ReadAllText(shown).TrimEnd())
        ' The first four bytes of the help file, read as ASCII, must be "ITSF". A file shorter
        ' than four bytes makes GetString throw.
        Assert.Equal("ITSF", Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(chm), 0, 4))
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheWindowAndBothPortsAndSavesTheSettings()
        Dim f = ShowMain()
        f.cboComPortA.SelectedItem = "COM1"
        f.cboComPortB.SelectedItem = "COM2"
        f.rdoOpenPortA.PerformClick()
        f.rdoOpenPortB.PerformClick()
        ' The ports are kept in an array so they can still be checked after Exit disposes the
        ' form.
        Dim ports = {f.sPortA, f.sPortB}
        Assert.All(ports, Sub(s) Assert.True(s.IsOpen))
        ' This value changes only in memory. The Reload below gets it back only if Exit saved the
        ' settings.
        Settings.MyDtrHighA = "Set elsewhere"

        f.btnExit.PerformClick()

        Assert.True(f.IsDisposed)
        Assert.All(ports, Sub(s) Assert.False(s.IsOpen))
        Settings.Reload()
        Assert.Equal("Set elsewhere", Settings.MyDtrHighA)
    End Sub

End Class
