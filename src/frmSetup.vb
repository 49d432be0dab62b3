Public Class frmSetup

    ''' <summary>
    ''' FormClosed runs however the form closes and refreshes the main window's labels from the
    ''' globals. Only Save and Exit changes those globals, so a close without saving shows the old
    ''' texts again.
    ''' </summary>
    Private Sub frmSetup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Update the main form dtr and rts status if user changed settings

        ' Port A
        If frmMain.chkDtrA.Checked = True Then frmMain.lblDtrStatusA.Text = gstrUserDtrHighA
        If frmMain.chkDtrA.Checked = False Then frmMain.lblDtrStatusA.Text = gstrUserDtrLowA

        If frmMain.chkRtsA.Checked = True Then frmMain.lblRtsStatusA.Text = gstrUserRtsHighA
        If frmMain.chkRtsA.Checked = False Then frmMain.lblRtsStatusA.Text = gstrUserRtsLowA

        ' Port B
        If frmMain.chkDtrB.Checked = True Then frmMain.lblDtrStatusB.Text = gstrUserDtrHighB
        If frmMain.chkDtrB.Checked = False Then frmMain.lblDtrStatusB.Text = gstrUserDtrLowB

        If frmMain.chkRtsB.Checked = True Then frmMain.lblRtsStatusB.Text = gstrUserRtsHighB
        If frmMain.chkRtsB.Checked = False Then frmMain.lblRtsStatusB.Text = gstrUserRtsLowB


    End Sub

    ''' <summary>
    ''' Boxes start from the global texts, so an unsaved edit is gone when the dialog next opens.
    ''' </summary>
    Private Sub frmSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Port A
        txtDtrHighA.Text = gstrUserDtrHighA
        txtDtrLowA.Text = gstrUserDtrLowA
        txtRtsHighA.Text = gstrUserRtsHighA
        txtRtsLowA.Text = gstrUserRtsLowA

        ' Port B
        txtDtrHighB.Text = gstrUserDtrHighB
        txtDtrLowB.Text = gstrUserDtrLowB
        txtRtsHighB.Text = gstrUserRtsHighB
        txtRtsLowB.Text = gstrUserRtsLowB

    End Sub

    Private Sub btnSet_Click(sender As Object, e As EventArgs) Handles btnSet.Click

        ' Port A -> save the changes and write to the settings file
        '-------
        ' Checks user entries in text boxes.  If blank, then set to default.  If not blank, then set to entered text.
        If txtDtrHighA.Text = "" Then gstrUserDtrHighA = "DTR Set Active High" Else gstrUserDtrHighA = txtDtrHighA.Text
        ' Only an empty box gets the default; a text of spaces is not "" and is stored as typed.
        If txtDtrLowA.Text = "" Then gstrUserDtrLowA = "DTR Set Active Low" Else gstrUserDtrLowA = txtDtrLowA.Text
        If txtRtsHighA.Text = "" Then gstrUserRtsHighA = "RTS Set Active High" Else gstrUserRtsHighA = txtRtsHighA.Text
        If txtRtsLowA.Text = "" Then gstrUserRtsLowA = "RTS Set Active Low" Else gstrUserRtsLowA = txtRtsLowA.Text

        ' Update Settings
        My.Settings.MyDtrHighA = gstrUserDtrHighA
        My.Settings.MyDtrLowA = gstrUserDtrLowA
        My.Settings.MyRtsHighA = gstrUserRtsHighA
        My.Settings.MyRtsLowA = gstrUserRtsLowA

        ' Port B -> save the changes and write to the settings file
        '-------
        ' Checks user entries in text boxes.  If blank, then set to default.  If not blank, then set to entered text.
        If txtDtrHighB.Text = "" Then gstrUserDtrHighB = "DTR Set Active High" Else gstrUserDtrHighB = txtDtrHighB.Text
        If txtDtrLowB.Text = "" Then gstrUserDtrLowB = "DTR Set Active Low" Else gstrUserDtrLowB = txtDtrLowB.Text
        If txtRtsHighB.Text = "" Then gstrUserRtsHighB = "RTS Set Active High" Else gstrUserRtsHighB = txtRtsHighB.Text
        If txtRtsLowB.Text = "" Then gstrUserRtsLowB = "RTS Set Active Low" Else gstrUserRtsLowB = txtRtsLowB.Text

        ' Update Settings
        My.Settings.MyDtrHighB = gstrUserDtrHighB
        My.Settings.MyDtrLowB = gstrUserDtrLowB
        My.Settings.MyRtsHighB = gstrUserRtsHighB
        My.Settings.MyRtsLowB = gstrUserRtsLowB

        ' The globals must be set before Close, because Close raises FormClosed, which reads them.
        ' Save writes all eight settings at once.
        My.Settings.Save()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Defaults only fill the boxes; nothing is stored until Save and Exit. These texts must match
    ''' the fallbacks in btnSet_Click.
    ''' </summary>
    Private Sub btnDefaultsA_Click(sender As Object, e As EventArgs) Handles btnDefaultsA.Click
        ' Port A
        txtDtrHighA.Text = "DTR Set Active High"
        txtDtrLowA.Text = "DTR Set Active Low"
        txtRtsHighA.Text = "RTS Set Active High"
        txtRtsLowA.Text = "RTS Set Active Low"

    End Sub

    Private Sub btnDefaultsB_Click(sender As Object, e As EventArgs) Handles btnDefaultsB.Click
        ' Port B
        txtDtrHighB.Text = "DTR Set Active High"
        txtDtrLowB.Text = "DTR Set Active Low"
        txtRtsHighB.Text = "RTS Set Active High"
        txtRtsLowB.Text = "RTS Set Active Low"

    End Sub
End Class
