''' <summary>
''' Main window with two independent channels, A and B. Each has its own SerialPort, port list,
''' open/close radio pair, DTR and RTS checkboxes, and saved settings. Code for one channel must not
''' touch the other channel's controls or settings.
''' </summary>
Public Class frmMain

    'Stores the COM port for Port A...
    Dim lstrComPortA As String
    'Stores the DTR state for Port A...
    Dim lblnDtrStateA As Boolean
    'Stores the RTS state for Port A...
    Dim lblnRtsStateA As Boolean

    'Stores the COM port for Port B...
    Dim lstrComPortB As String
    'Stores the DTR state for Port B...
    Dim lblnDtrStateB As Boolean
    'Stores the RTS state for Port B...
    Dim lblnRtsStateB As Boolean

    'Gets the Assembly information data and stores it in lstrVersion...
    Dim lstrVersion As String = String.Format("Version {0}", My.Application.Info.Version.ToString)

    'Stores the file/path for the HELP file...
    Dim strHelpPath As String = System.IO.Path.Combine(Application.StartupPath, "ComSwitcher.chm")

    'Handle the Form Closing procedure events here...
    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Both ports are closed before the settings are written. Every setting was already saved
        ' on change, so this final save only flushes values set elsewhere.
        If sPortA.IsOpen = True Then sPortA.Close()
        If sPortB.IsOpen = True Then sPortB.Close()
        My.Settings.Save()
    End Sub

    'Scan and load the combobox object with the active serial ports on the system...
    Private Sub GetSerialPortNames()
        ' Every detected name goes into both lists, so A and B can both be set to the same port.
        ' Only one of them can be open at a time.
        For Each lstrComName As String In My.Computer.Ports.SerialPortNames
            cboComPortA.Items.Add(lstrComName)
            cboComPortB.Items.Add(lstrComName)
            ' Sorting compares text, so "COM10" is placed before "COM2". Setting Sorted inside the
            ' loop has the same result as setting it once.
            cboComPortA.Sorted = True
            cboComPortB.Sorted = True
        Next

        ' With no ports found, the form is closed. Close does not stop frmMain_Load, so the rest
        ' of the setup still runs on the closing form.
        If My.Computer.Ports.SerialPortNames.Count = 0 Then
            MessageBox.Show("No COM ports have been detected in your system!" & vbCrLf &
                                "Are you using a USB to RS-232 converter? If so, unplug it " &
                                    "and reinsert it into the USB port and try again." & vbCrLf & vbCrLf &
                                        "There must be COM ports listed in Windows Device Manger for this utility to work." & vbCrLf &
                                            "This program will close.", "Port scan error...",
                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Close called during Load still returns here, and Load carries on after
            ' GetSerialPortNames.
            Me.Close()
        End If
    End Sub

    'Handle the Form Loading events here...
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Set the Form's title.....
        Me.Text = "ComSwitcher II Dual COM Port 64-Bit " & lstrVersion

        ' The end of frmMain_Load assigns HelpNamespace again with a different path. That later
        ' value is the one btnHelp_Click uses.
        hlpHelp.HelpNamespace = strHelpPath

        'Clear both COM port listboxes of any previously stored data...
        cboComPortA.Items.Clear()
        ' Both lists are cleared before scanning so a repeated load does not add duplicate names.
        cboComPortB.Items.Clear()

        'Run this procedure to scan the system for active COM ports...
        GetSerialPortNames()

        'See if any COM ports were found based on the below criteria...
        If My.Computer.Ports.ToString = "" Then
            MessageBox.Show("No COM ports have been detected in your system!" & vbCrLf &
                                "Are you using a USB to RS-232 converter? If so, unplug it " &
                                    "and reinsert it into the USB port and try again." & vbCrLf & vbCrLf &
                                        "There must be COM ports listed in Windows Device Manger for this utility to work." & vbCrLf &
                                            "This program will exit.", "Port scan error...",
                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End If

        'Setup standard properties for Port A...
        sPortA.PortName = "COM1"

        ' Fixed 9600 baud, 8 data bits, no parity, 1 stop bit. Only DTR and RTS are switched, so
        ' these values matter only to the device on the other end.
        sPortA.BaudRate = 9600
        sPortA.DataBits = 8
        sPortA.Parity = IO.Ports.Parity.None
        sPortA.StopBits = IO.Ports.StopBits.One
        ' Both lines start low here. The saved states are applied further down through the Click
        ' handlers.
        sPortA.DtrEnable = False
        lblDtrStatusA.Text = "DTR State is Low"
        sPortA.RtsEnable = False
        lblRtsStatusA.Text = "RTS State is Low"

        'Load the Combobox with the COM port data stored in the user preferences (or setting)...
        If My.Settings.MyComPortA = "COM1" Then
            ' Only saved names "COM1" to "COM24" are restored. Any other value falls to the Else
            ' branch: PortName becomes "COM1" and the combobox text stays empty, so grpEnableA
            ' stays disabled. When the name matches a listed item, setting Text selects it, which
            ' runs cboComPortA_SelectedValueChanged.
            sPortA.PortName = "COM1"
            cboComPortA.Text = "COM1"

        ElseIf My.Settings.MyComPortA = "COM2" Then
            sPortA.PortName = "COM2"
            cboComPortA.Text = "COM2"

        ElseIf My.Settings.MyComPortA = "COM3" Then
            sPortA.PortName = "COM3"
            cboComPortA.Text = "COM3"

        ElseIf My.Settings.MyComPortA = "COM4" Then
            sPortA.PortName = "COM4"
            cboComPortA.Text = "COM4"

        ElseIf My.Settings.MyComPortA = "COM5" Then
            sPortA.PortName = "COM5"
            cboComPortA.Text = "COM5"

        ElseIf My.Settings.MyComPortA = "COM6" Then
            sPortA.PortName = "COM6"
            cboComPortA.Text = "COM6"

        ElseIf My.Settings.MyComPortA = "COM7" Then
            sPortA.PortName = "COM7"
            cboComPortA.Text = "COM7"

        ElseIf My.Settings.MyComPortA = "COM8" Then
            sPortA.PortName = "COM8"
            cboComPortA.Text = "COM8"

        ElseIf My.Settings.MyComPortA = "COM9" Then
            sPortA.PortName = "COM9"
            cboComPortA.Text = "COM9"

        ElseIf My.Settings.MyComPortA = "COM10" Then
            sPortA.PortName = "COM10"
            cboComPortA.Text = "COM10"

        ElseIf My.Settings.MyComPortA = "COM11" Then
            sPortA.PortName = "COM11"
            cboComPortA.Text = "COM11"

        ElseIf My.Settings.MyComPortA = "COM12" Then
            sPortA.PortName = "COM12"
            cboComPortA.Text = "COM12"

        ElseIf My.Settings.MyComPortA = "COM13" Then
            sPortA.PortName = "COM13"
            cboComPortA.Text = "COM13"

        ElseIf My.Settings.MyComPortA = "COM14" Then
            sPortA.PortName = "COM14"
            cboComPortA.Text = "COM14"

        ElseIf My.Settings.MyComPortA = "COM15" Then
            sPortA.PortName = "COM15"
            cboComPortA.Text = "COM15"

        ElseIf My.Settings.MyComPortA = "COM16" Then
            sPortA.PortName = "COM16"
            cboComPortA.Text = "COM16"

        ElseIf My.Settings.MyComPortA = "COM17" Then
            sPortA.PortName = "COM17"
            cboComPortA.Text = "COM17"

        ElseIf My.Settings.MyComPortA = "COM18" Then
            sPortA.PortName = "COM18"
            cboComPortA.Text = "COM18"

        ElseIf My.Settings.MyComPortA = "COM19" Then
            sPortA.PortName = "COM19"
            cboComPortA.Text = "COM19"

        ElseIf My.Settings.MyComPortA = "COM20" Then
            sPortA.PortName = "COM20"
            cboComPortA.Text = "COM20"

        ElseIf My.Settings.MyComPortA = "COM21" Then
            sPortA.PortName = "COM21"
            cboComPortA.Text = "COM21"

        ElseIf My.Settings.MyComPortA = "COM22" Then
            sPortA.PortName = "COM22"
            cboComPortA.Text = "COM22"

        ElseIf My.Settings.MyComPortA = "COM23" Then
            sPortA.PortName = "COM23"
            cboComPortA.Text = "COM23"

        ElseIf My.Settings.MyComPortA = "COM24" Then
            sPortA.PortName = "COM24"
            cboComPortA.Text = "COM24"

        Else : sPortA.PortName = "COM1"
        End If

        'Set all of the initial controls for Port A...
        rdoClosePortA.Checked = True
        ' Both ports always start closed on launch. Setting rdoClosePortA.Checked from code does
        ' not raise its Click handler, so the status text is set here directly.
        stalblPortStatusA.Text = "Disabled"

        'Set up the global user defined variables for Port A...
        gstrUserDtrHighA = My.Settings.MyDtrHighA
        ' The stored label texts are copied first, then any blank one is replaced with a default.
        ' A setting that is Nothing also counts as "" in VB, so it gets the default too.
        gstrUserDtrLowA = My.Settings.MyDtrLowA
        gstrUserRtsHighA = My.Settings.MyRtsHighA
        gstrUserRtsLowA = My.Settings.MyRtsLowA

        If My.Settings.MyDtrHighA = "" Then gstrUserDtrHighA = "DTR Set Active High"
        If My.Settings.MyDtrLowA = "" Then gstrUserDtrLowA = "DTR Set Active Low"
        If My.Settings.MyRtsHighA = "" Then gstrUserRtsHighA = "RTS Set Active High"
        If My.Settings.MyRtsLowA = "" Then gstrUserRtsLowA = "RTS Set Active Low"

        If My.Settings.MyDtrStateA = False Then
            chkDtrA.Checked = False
            ' Setting Checked from code does not raise Click, so the handler is called directly.
            ' It pushes the saved DTR state onto sPortA and the label, then writes the same value
            ' back to the settings.
            chkDtrA_Click(sender, e)
        ElseIf My.Settings.MyDtrStateA = True Then
            chkDtrA.Checked = True
            chkDtrA_Click(sender, e)
        End If

        If My.Settings.MyRtsStateA = False Then
            chkRtsA.Checked = False
        ElseIf My.Settings.MyRtsStateA = True Then
            chkRtsA.Checked = True
        End If

        ' Called once after either branch so the saved RTS state reaches sPortA and its label.
        ' Setting Checked alone would leave the label showing the "Low" text set above.
        chkRtsA_Click(sender, e)

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        'Setup standard properties for Port B...
        sPortB.PortName = "COM2"

        ' Port B uses the same fixed 9600-8-N-1 settings and starts with both lines low.
        sPortB.BaudRate = 9600
        sPortB.DataBits = 8
        sPortB.Parity = IO.Ports.Parity.None
        sPortB.StopBits = IO.Ports.StopBits.One
        sPortB.DtrEnable = False
        lblDtrStatusB.Text = "DTR State is Low"
        sPortB.RtsEnable = False
        lblRtsStatusB.Text = "RTS State is Low"

        'Load the Combobox with the COM port data stored in the user preferences (or setting)...
        If My.Settings.MyComPortB = "COM1" Then
            ' Same restore rule as Port A, except the fallback PortName is "COM2".
            sPortB.PortName = "COM1"
            cboComPortB.Text = "COM1"

        ElseIf My.Settings.MyComPortB = "COM2" Then
            sPortB.PortName = "COM2"
            cboComPortB.Text = "COM2"

        ElseIf My.Settings.MyComPortB = "COM3" Then
            sPortB.PortName = "COM3"
            cboComPortB.Text = "COM3"

        ElseIf My.Settings.MyComPortB = "COM4" Then
            sPortB.PortName = "COM4"
            cboComPortB.Text = "COM4"

        ElseIf My.Settings.MyComPortB = "COM5" Then
            sPortB.PortName = "COM5"
            cboComPortB.Text = "COM5"

        ElseIf My.Settings.MyComPortB = "COM6" Then
            sPortB.PortName = "COM6"
            cboComPortB.Text = "COM6"

        ElseIf My.Settings.MyComPortB = "COM7" Then
            sPortB.PortName = "COM7"
            cboComPortB.Text = "COM7"

        ElseIf My.Settings.MyComPortB = "COM8" Then
            sPortB.PortName = "COM8"
            cboComPortB.Text = "COM8"

        ElseIf My.Settings.MyComPortB = "COM9" Then
            sPortB.PortName = "COM9"
            cboComPortB.Text = "COM9"

        ElseIf My.Settings.MyComPortB = "COM10" Then
            sPortB.PortName = "COM10"
            cboComPortB.Text = "COM10"

        ElseIf My.Settings.MyComPortB = "COM11" Then
            sPortB.PortName = "COM11"
            cboComPortB.Text = "COM11"

        ElseIf My.Settings.MyComPortB = "COM12" Then
            sPortB.PortName = "COM12"
            cboComPortB.Text = "COM12"

        ElseIf My.Settings.MyComPortB = "COM13" Then
            sPortB.PortName = "COM13"
            cboComPortB.Text = "COM13"

        ElseIf My.Settings.MyComPortB = "COM14" Then
            sPortB.PortName = "COM14"
            cboComPortB.Text = "COM14"

        ElseIf My.Settings.MyComPortB = "COM15" Then
            sPortB.PortName = "COM15"
            cboComPortB.Text = "COM15"

        ElseIf My.Settings.MyComPortB = "COM16" Then
            sPortB.PortName = "COM16"
            cboComPortB.Text = "COM16"

        ElseIf My.Settings.MyComPortB = "COM17" Then
            sPortB.PortName = "COM17"
            cboComPortB.Text = "COM17"

        ElseIf My.Settings.MyComPortB = "COM18" Then
            sPortB.PortName = "COM18"
            cboComPortB.Text = "COM18"

        ElseIf My.Settings.MyComPortB = "COM19" Then
            sPortB.PortName = "COM19"
            cboComPortB.Text = "COM19"

        ElseIf My.Settings.MyComPortB = "COM20" Then
            sPortB.PortName = "COM20"
            cboComPortB.Text = "COM20"

        ElseIf My.Settings.MyComPortB = "COM21" Then
            sPortB.PortName = "COM21"
            cboComPortB.Text = "COM21"

        ElseIf My.Settings.MyComPortB = "COM22" Then
            sPortB.PortName = "COM22"
            cboComPortB.Text = "COM22"

        ElseIf My.Settings.MyComPortB = "COM23" Then
            sPortB.PortName = "COM23"
            cboComPortB.Text = "COM23"

        ElseIf My.Settings.MyComPortB = "COM24" Then
            sPortB.PortName = "COM24"
            cboComPortB.Text = "COM24"

        Else : sPortB.PortName = "COM2"
        End If

        'Set all of the initial controls for Port B...
        rdoClosePortB.Checked = True
        ' Port B also starts closed on every launch. The status text is set directly because
        ' setting Checked does not raise Click.
        stalblPortStatusB.Text = "Disabled"

        'Set up the global user defined variables for Port B...
        gstrUserDtrHighB = My.Settings.MyDtrHighB
        ' The stored label texts are copied first, and blank ones fall back to the defaults below.
        gstrUserDtrLowB = My.Settings.MyDtrLowB
        gstrUserRtsHighB = My.Settings.MyRtsHighB
        gstrUserRtsLowB = My.Settings.MyRtsLowB

        If My.Settings.MyDtrHighB = "" Then gstrUserDtrHighB = "DTR Set Active High"
        If My.Settings.MyDtrLowB = "" Then gstrUserDtrLowB = "DTR Set Active Low"
        If My.Settings.MyRtsHighB = "" Then gstrUserRtsHighB = "RTS Set Active High"
        If My.Settings.MyRtsLowB = "" Then gstrUserRtsLowB = "RTS Set Active Low"

        If My.Settings.MyDtrStateB = False Then
            chkDtrB.Checked = False
            ' Setting Checked from code does not raise Click, so the handler is called directly.
            ' It applies the saved DTR state to sPortB and its label, then writes the same value
            ' back to the settings.
            chkDtrB_Click(sender, e)
        ElseIf My.Settings.MyDtrStateB = True Then
            chkDtrB.Checked = True
            chkDtrB_Click(sender, e)
        End If

        If My.Settings.MyRtsStateB = False Then
            chkRtsB.Checked = False
        ElseIf My.Settings.MyRtsStateB = True Then
            chkRtsB.Checked = True
        End If

        ' Called once after either branch so the saved RTS state reaches sPortB and its label.
        chkRtsB_Click(sender, e)

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        hlpHelp.HelpNamespace = mgstrAppPath & "\ComSwitcherII.chm"

    End Sub

#Region "COM Port A"

    'Handles program logic as the user changes the COM port setting in the dropdown combobox...
    Private Sub cboComPortA_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboComPortA.SelectedValueChanged

        ' SerialPort will not accept a new PortName while open, so any open port is closed before
        ' the selection is applied.
        If sPortA.IsOpen = True Then sPortA.Close()

        ' Maps the combobox text to a port name and a spaced display name, for example "COM7"
        ' becomes "COM 7". grpEnableA is enabled only for names in this list.
        If cboComPortA.Text = "COM1" Then
            lstrComPortA = "COM1"
            stalblActivePortA.Text = "COM 1"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM2" Then
            lstrComPortA = "COM2"
            stalblActivePortA.Text = "COM 2"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM3" Then
            lstrComPortA = "COM3"
            stalblActivePortA.Text = "COM 3"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM4" Then
            lstrComPortA = "COM4"
            stalblActivePortA.Text = "COM 4"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM5" Then
            lstrComPortA = "COM5"
            stalblActivePortA.Text = "COM 5"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM6" Then
            lstrComPortA = "COM6"
            stalblActivePortA.Text = "COM 6"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM7" Then
            lstrComPortA = "COM7"
            stalblActivePortA.Text = "COM 7"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM8" Then
            lstrComPortA = "COM8"
            stalblActivePortA.Text = "COM 8"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM9" Then
            lstrComPortA = "COM9"
            stalblActivePortA.Text = "COM 9"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM10" Then
            lstrComPortA = "COM10"
            stalblActivePortA.Text = "COM 10"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM11" Then
            lstrComPortA = "COM11"
            stalblActivePortA.Text = "COM 11"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM12" Then
            lstrComPortA = "COM12"
            stalblActivePortA.Text = "COM 12"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM13" Then
            lstrComPortA = "COM13"
            stalblActivePortA.Text = "COM 13"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM14" Then
            lstrComPortA = "COM14"
            stalblActivePortA.Text = "COM 14"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM15" Then
            lstrComPortA = "COM15"
            stalblActivePortA.Text = "COM 15"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM16" Then
            lstrComPortA = "COM16"
            stalblActivePortA.Text = "COM 16"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM17" Then
            lstrComPortA = "COM17"
            stalblActivePortA.Text = "COM 17"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM18" Then
            lstrComPortA = "COM18"
            stalblActivePortA.Text = "COM 18"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM19" Then
            lstrComPortA = "COM19"
            stalblActivePortA.Text = "COM 19"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM20" Then
            lstrComPortA = "COM20"
            stalblActivePortA.Text = "COM 20"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM21" Then
            lstrComPortA = "COM21"
            stalblActivePortA.Text = "COM 21"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM22" Then
            lstrComPortA = "COM22"
            stalblActivePortA.Text = "COM 22"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM23" Then
            lstrComPortA = "COM23"
            stalblActivePortA.Text = "COM 23"
            grpEnableA.Enabled = True

        ElseIf cboComPortA.Text = "COM24" Then
            lstrComPortA = "COM24"
            stalblActivePortA.Text = "COM 24"
            grpEnableA.Enabled = True

        Else
            ' Reached for any text that is not exactly "COM1" to "COM24", for example a typed name
            ' or "COM25". grpEnableA keeps its previous Enabled state and lstrComPortA keeps its
            ' previous value.
            MessageBox.Show("Only COM 1 though COM 24 is supported by this program!",
                                "Supported ports error...", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        ' lstrComPortA is Nothing until a supported name has been picked. In VB, Nothing compares
        ' equal to "", so both tests skip the save in that case. After an unsupported entry the
        ' previous name is still held here and is saved again.
        If lstrComPortA <> "" AndAlso lstrComPortA <> vbNullString Then
            ' The chosen port is stored before PortName is set, and both happen only after the
            ' open port has been closed above.
            My.Settings.MyComPortA = lstrComPortA

            sPortA.PortName = lstrComPortA     'Initialize the sPortA object port with the user selection.

            My.Settings.Save()              'Now save the data to the user hive...
        End If

    End Sub

    'Handles code to disable/close the selected serial port...
    Private Sub rdoClosePortA_Click(sender As Object, e As EventArgs) Handles rdoClosePortA.Click
        ' The labels are reset only when a port was actually open. An exception from Close is
        ' shown to the user, and the labels are reset all the same.
        Try
            If sPortA.IsOpen = True Then
                Try
                    sPortA.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Port close error...")
                End Try

                stalblActivePortA.Font = New Font(stalblActivePortA.Font, FontStyle.Regular)
                stalblActivePortA.BackColor = SystemColors.Control

                stalblPortStatusA.Text = "Disabled"
                stalblPortStatusA.Font = New Font(stalblPortStatusA.Font, FontStyle.Regular)
                stalblPortStatusA.BackColor = SystemColors.Control

                cboComPortA.Enabled = True

            End If
        Catch ex As Exception

        End Try
    End Sub

    'Handles code to enable/open the selected serial port when the "Switch ON" button is pressed...
    Private Sub rdoOpenPortA_Click(sender As Object, e As EventArgs) Handles rdoOpenPortA.Click
        Try
            If sPortA.IsOpen = False Then
                ' Open can throw, for example when another program holds the port or the device
                ' has been removed. The status labels and combobox lock below are updated only
                ' after Open returns.
                sPortA.Open()

                stalblActivePortA.Font = New Font(stalblActivePortA.Font, FontStyle.Bold)
                stalblActivePortA.BackColor = Color.LightGreen

                stalblPortStatusA.Text = "Enabled"
                stalblPortStatusA.Font = New Font(stalblPortStatusA.Font, FontStyle.Bold)
                stalblPortStatusA.BackColor = Color.LightGreen

                ' The combobox is locked while the port is open, so the port name cannot be
                ' changed under an open port. rdoClosePortA_Click unlocks it.
                cboComPortA.Enabled = False

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "The COM port is already in use!" & vbCrLf & "Please select another port.", "Port in use error...")

            ' The port is still closed after a failed Open, so this call changes nothing. Setting
            ' rdoClosePortA.Checked on the next line is what moves the radio pair back to "Switch
            ' OFF".
            rdoClosePortA_Click(sender, e)
            rdoClosePortA.Checked = True
        End Try

    End Sub

    'Logic for the "DTR" check box in the "Switch States" GroupBox...
    Private Sub chkDtrA_Click(sender As Object, e As EventArgs) Handles chkDtrA.Click

        'Change the color and the text label of the button when the user clicks on it...
        If chkDtrA.Checked = True Then
            ' On a closed port, DtrEnable is only stored and takes effect when Open is called.
            ' That lets the state be chosen before "Switch ON", and lets Load apply saved states
            ' to ports that are not open yet.
            sPortA.DtrEnable = True                             '...Set serial line to a HIGH state...
            lblnDtrStateA = True                                '...Let the system know that serial line is now HIGH...
            lblDtrStatusA.Text = gstrUserDtrHighA             '...Change the DTR label to inform the user...
            lblDtrStatusA.Font = New Font(lblDtrStatusA.Font, FontStyle.Bold)
            lblDtrStatusA.ForeColor = Color.Red

        ElseIf chkDtrA.Checked = False Then
            sPortA.DtrEnable = False                            '...Set serial line to a LOW state...
            lblnDtrStateA = False                               '...Let the system know that serial line is now LOW...
            lblDtrStatusA.Text = gstrUserDtrLowA              '...Change the DTR label to inform the user...
            lblDtrStatusA.Font = New Font(lblDtrStatusA.Font, FontStyle.Regular)
            lblDtrStatusA.ForeColor = Color.Black

        End If

        ' The state is saved on every click, not only when the form closes, so it survives an
        ' abnormal exit.
        My.Settings.MyDtrStateA = lblnDtrStateA        'Save DTR state...
        My.Settings.Save()

    End Sub

    'Logic for the "RTS" check box in the "Switch States" GroupBox...
    Private Sub chkRtsA_Click(sender As Object, e As EventArgs) Handles chkRtsA.Click

        'Change the color and the text label of the button when the user clicks on it...
        If chkRtsA.Checked = True Then
            ' Like DtrEnable, RtsEnable set on a closed port is held by SerialPort and applied
            ' when the port opens.
            sPortA.RtsEnable = True                             '...Set serial line to a HIGH state...
            lblnRtsStateA = True                                '...Let the system know that serial line is now HIGH...
            lblRtsStatusA.Text = gstrUserRtsHighA             '...Change the RTS label to inform the user...
            lblRtsStatusA.Font = New Font(lblDtrStatusA.Font, FontStyle.Bold)
            lblRtsStatusA.ForeColor = Color.Red

        ElseIf chkRtsA.Checked = False Then
            sPortA.RtsEnable = False                            '...Set serial line to a LOW state...
            lblnRtsStateA = False                               '...Let the system know that serial line is now LOW...
            lblRtsStatusA.Text = gstrUserRtsLowA              '...Change the RTS label to inform the user...
            lblRtsStatusA.Font = New Font(lblDtrStatusA.Font, FontStyle.Regular)
            lblRtsStatusA.ForeColor = Color.Black

        End If

        ' The RTS state is saved on every click, like DTR.
        My.Settings.MyRtsStateA = lblnRtsStateA        'Save RTS state...
        My.Settings.Save()

    End Sub

#End Region

#Region "COM Port B"

    'Handles program logic as the user changes the COM port setting in the dropdown combobox...
    Private Sub cboComPortB_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboComPortB.SelectedValueChanged

        If sPortB.IsOpen = True Then sPortB.Close()

        ' Same mapping as Port A, for example "COM12" becomes "COM 12". grpEnableB is enabled only
        ' for a matched name.
        If cboComPortB.Text = "COM1" Then
            lstrComPortB = "COM1"
            stalblActivePortB.Text = "COM 1"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM2" Then
            lstrComPortB = "COM2"
            stalblActivePortB.Text = "COM 2"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM3" Then
            lstrComPortB = "COM3"
            stalblActivePortB.Text = "COM 3"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM4" Then
            lstrComPortB = "COM4"
            stalblActivePortB.Text = "COM 4"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM5" Then
            lstrComPortB = "COM5"
            stalblActivePortB.Text = "COM 5"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM6" Then
            lstrComPortB = "COM6"
            stalblActivePortB.Text = "COM 6"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM7" Then
            lstrComPortB = "COM7"
            stalblActivePortB.Text = "COM 7"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM8" Then
            lstrComPortB = "COM8"
            stalblActivePortB.Text = "COM 8"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM9" Then
            lstrComPortB = "COM9"
            stalblActivePortB.Text = "COM 9"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM10" Then
            lstrComPortB = "COM10"
            stalblActivePortB.Text = "COM 10"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM11" Then
            lstrComPortB = "COM11"
            stalblActivePortB.Text = "COM 11"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM12" Then
            lstrComPortB = "COM12"
            stalblActivePortB.Text = "COM 12"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM13" Then
            lstrComPortB = "COM13"
            stalblActivePortB.Text = "COM 13"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM14" Then
            lstrComPortB = "COM14"
            stalblActivePortB.Text = "COM 14"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM15" Then
            lstrComPortB = "COM15"
            stalblActivePortB.Text = "COM 15"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM16" Then
            lstrComPortB = "COM16"
            stalblActivePortB.Text = "COM 16"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM17" Then
            lstrComPortB = "COM17"
            stalblActivePortB.Text = "COM 17"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM18" Then
            lstrComPortB = "COM18"
            stalblActivePortB.Text = "COM 18"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM19" Then
            lstrComPortB = "COM19"
            stalblActivePortB.Text = "COM 19"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM20" Then
            lstrComPortB = "COM20"
            stalblActivePortB.Text = "COM 20"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM21" Then
            lstrComPortB = "COM21"
            stalblActivePortB.Text = "COM 21"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM22" Then
            lstrComPortB = "COM22"
            stalblActivePortB.Text = "COM 22"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM23" Then
            lstrComPortB = "COM23"
            stalblActivePortB.Text = "COM 23"
            grpEnableB.Enabled = True

        ElseIf cboComPortB.Text = "COM24" Then
            lstrComPortB = "COM24"
            stalblActivePortB.Text = "COM 24"
            grpEnableB.Enabled = True

        Else
            ' Same rule as Port A. Any text outside "COM1" to "COM24" leaves grpEnableB and
            ' lstrComPortB unchanged.
            MessageBox.Show("Only COM 1 though COM 24 is supported by this program!",
                                "Supported ports error...", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

        ' lstrComPortB is Nothing until a supported name has been picked. Nothing compares equal
        ' to "", so the save is skipped in that case. After an unsupported entry the previous name
        ' is saved again.
        If lstrComPortB <> "" AndAlso lstrComPortB <> vbNullString Then
            ' The chosen port is stored, then applied to sPortB, which was closed above.
            My.Settings.MyComPortB = lstrComPortB

            sPortB.PortName = lstrComPortB     'Initialize the sPortB object port with the user selection.

            My.Settings.Save()              'Now save the data to the user hive...
        End If

    End Sub

    'Logic for the "DTR" check box in the "Switch States" GroupBox...
    Private Sub chkDtrB_Click(sender As Object, e As EventArgs) Handles chkDtrB.Click

        'Change the color and the text label of the button when the user clicks on it...
        If chkDtrB.Checked = True Then
            sPortB.DtrEnable = True                             '...Set serial line to a HIGH state...
            lblnDtrStateB = True                                '...Let the system know that serial line is now HIGH...
            lblDtrStatusB.Text = gstrUserDtrHighB             '...Change the DTR label to inform the user...
            lblDtrStatusB.Font = New Font(lblDtrStatusB.Font, FontStyle.Bold)
            lblDtrStatusB.ForeColor = Color.Red

        ElseIf chkDtrB.Checked = False Then
            sPortB.DtrEnable = False                            '...Set serial line to a LOW state...
            lblnDtrStateB = False                               '...Let the system know that serial line is now LOW...
            lblDtrStatusB.Text = gstrUserDtrLowB              '...Change the DTR label to inform the user...
            lblDtrStatusB.Font = New Font(lblDtrStatusB.Font, FontStyle.Regular)
            lblDtrStatusB.ForeColor = Color.Black

        End If

        ' The DTR state for Port B is saved on every click.
        My.Settings.MyDtrStateB = lblnDtrStateB        'Save DTR state...
        My.Settings.Save()

    End Sub

    'Logic for the "RTS" check box in the "Switch States" GroupBox...
    Private Sub chkRtsB_Click(sender As Object, e As EventArgs) Handles chkRtsB.Click

        'Change the color and the text label of the button when the user clicks on it...
        If chkRtsB.Checked = True Then
                sPortB.RtsEnable = True                             '...Set serial line to a HIGH state...
                lblnRtsStateB = True                                '...Let the system know that serial line is now HIGH...
                lblRtsStatusB.Text = gstrUserRtsHighB             '...Change the RTS label to inform the user...
            lblRtsStatusB.Font = New Font(lblDtrStatusB.Font, FontStyle.Bold)
            lblRtsStatusB.ForeColor = Color.Red

        ElseIf chkRtsB.Checked = False Then
                sPortB.RtsEnable = False                            '...Set serial line to a LOW state...
            lblnRtsStateB = False                               '...Let the system know that serial line is now LOW...
                lblRtsStatusB.Text = gstrUserRtsLowB              '...Change the RTS label to inform the user...
                lblRtsStatusB.Font = New Font(lblDtrStatusB.Font, FontStyle.Regular)
                lblRtsStatusB.ForeColor = Color.Black

            End If

            ' The RTS state for Port B is saved on every click.
            My.Settings.MyRtsStateB = lblnRtsStateB        'Save RTS state...
            My.Settings.Save()

    End Sub

    'Handles code to disable/close the selected serial port...
    Private Sub rdoClosePortB_Click(sender As Object, e As EventArgs) Handles rdoClosePortB.Click
        ' The labels are reset only when a port was actually open. An exception from Close is
        ' shown to the user, and the labels are reset all the same.
        Try
            If sPortB.IsOpen = True Then
                Try
                    sPortB.Close()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Port close error...")
                End Try

                stalblActivePortB.Font = New Font(stalblActivePortB.Font, FontStyle.Regular)
                stalblActivePortB.BackColor = SystemColors.Control

                stalblPortStatusB.Text = "Disabled"
                stalblPortStatusB.Font = New Font(stalblPortStatusA.Font, FontStyle.Regular)
                stalblPortStatusB.BackColor = SystemColors.Control

                cboComPortB.Enabled = True

            End If
        Catch ex As Exception

        End Try
    End Sub

    'Handles code to enable/open the selected serial port when the "Switch ON" button is pressed...
    Private Sub rdoOpenPortB_Click(sender As Object, e As EventArgs) Handles rdoOpenPortB.Click
        Try
            If sPortB.IsOpen = False Then
                ' Open can throw when the port is held elsewhere or missing. The labels below
                ' change only after a successful Open.
                sPortB.Open()

                stalblActivePortB.Font = New Font(stalblActivePortB.Font, FontStyle.Bold)
                stalblActivePortB.BackColor = Color.LightGreen

                stalblPortStatusB.Text = "Enabled"
                stalblPortStatusB.Font = New Font(stalblPortStatusA.Font, FontStyle.Bold)
                stalblPortStatusB.BackColor = Color.LightGreen

                ' The combobox is locked while the port is open. rdoClosePortB_Click unlocks it.
                cboComPortB.Enabled = False

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "The COM port is already in use!" & vbCrLf & "Please select another port.", "Port in use error...")

            ' The port is still closed after a failed Open, so this call changes nothing. Setting
            ' rdoClosePortB.Checked on the next line is what moves the radio pair back to "Switch
            ' OFF".
            rdoClosePortB_Click(sender, e)
            rdoClosePortB.Checked = True
        End Try

    End Sub

#End Region

#Region "Other Menu Items"

    'Handle the click event for the "About" button...
    Private Sub btnAbout_Click(sender As Object, e As EventArgs) Handles btnAbout.Click
        ' Shows the default instance without blocking, so the main form stays usable while About
        ' is open.
        frmAbout.Show()
    End Sub

    'Handle the click event for the "Customize Labels" button...
    Private Sub tsbtnSetupCustomizeLabels_Click(sender As Object, e As EventArgs) Handles tsbtnSetupCustomizeLabels.Click
        ' frmSetup opens without blocking. The label variables used by the Click handlers were
        ' filled in frmMain_Load.
        frmSetup.Show()
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' Uses whatever HelpNamespace holds, which is the value assigned at the end of
        ' frmMain_Load.
        Help.ShowHelp(Me, hlpHelp.HelpNamespace)
    End Sub

    'Logic for the "Exit button"...
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' Close raises FormClosing, which closes both ports and saves the settings.
        Me.Close()
    End Sub

#End Region

End Class
