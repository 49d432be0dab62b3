Imports System.Reflection

''' <summary>
''' Base of the tests: each starts in the folder of the virtual ports COM1..COM3 (tests/run makes
''' them) with the settings at their defaults, and closes every form it leaves open.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected Shared ReadOnly PortsFolder As String = Environment.GetEnvironmentVariable("COMSWITCHER_PORTS")

    Protected Sub New()
        Environment.CurrentDirectory = PortsFolder
        Settings.Reset()
    End Sub

    Friend Shared ReadOnly Property Settings As ComSwitcherII.My.MySettings
        Get
            Return ComSwitcherII.My.MySettings.Default
        End Get
    End Property

    ''' <summary>Shows frmMain's default instance, as the program starts it.</summary>
    Protected Shared Function ShowMain() As ComSwitcherII.frmMain
        Dim f = ComSwitcherII.My.MyProject.Forms.frmMain
        f.Show()
        Return f
    End Function

    ''' <summary>A control of frmMain by name, such as "chkDtr" &amp; "A".</summary>
    Protected Shared Function Ctl(Of T)(f As Form, name As String) As T
        Return DirectCast(f.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), T)
    End Function

    ''' <summary>Clicks a control as the mouse does: a check box toggles, then raises Click.</summary>
    Protected Shared Sub Click(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs the action, closing each message box that it shows; returns their texts (Mono's message box keeps its text in msgbox_text).</summary>
    Protected Shared Function Answering(action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.GetType().Name = "MessageBoxForm").ToList()
                                       texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
                                       box.Close()
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
        Return texts
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
    End Sub

End Class
