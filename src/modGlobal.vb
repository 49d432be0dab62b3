' Holds shared, publicly writable values: the application's folder path and two matching sets, A
' and B, of DTR and RTS active-high and active-low label strings.
Option Strict Off
Option Explicit On
Module modGlobal

    Public mgstrAppPath As String = My.Application.Info.DirectoryPath

    ''' <summary>
    ''' Each A string starts with the same text as its B counterpart, but they are separate fields,
    ''' so either set can be reassigned without affecting the other.
    ''' </summary>
    Public gstrUserDtrHighA As String = "DTR Set Active High"
    Public gstrUserDtrLowA As String = "DTR Set Active Low"
    Public gstrUserRtsHighA As String = "RTS Set Active High"
    Public gstrUserRtsLowA As String = "RTS Set Active Low"
    Public gstrUserDtrHighB As String = "DTR Set Active High"
    Public gstrUserDtrLowB As String = "DTR Set Active Low"
    Public gstrUserRtsHighB As String = "RTS Set Active High"
    Public gstrUserRtsLowB As String = "RTS Set Active Low"

End Module
