' Stand-in for the COM ports that Windows lists. Under Mono, SerialPort.GetPortNames gives Linux
' device paths, never COMn, and Mono's SerialPort opens a port named COM3 as the file COM3 in the
' working folder. This Ports lists the names of the COMn files there (stubs/comports makes them).
' Compiled into the program only where the build is not on Windows (see src/ComSwitcherII.vbproj).
Namespace My

    Partial Friend Class MyComputer

        Public Shadows ReadOnly Property Ports As Ports
            Get
                Return New Ports()
            End Get
        End Property

    End Class

    Friend Class Ports

        Public ReadOnly Property SerialPortNames As ObjectModel.ReadOnlyCollection(Of String)
            Get
                Dim names As New List(Of String)
                For Each path As String In IO.Directory.GetFiles(IO.Directory.GetCurrentDirectory(), "COM*")
                    Dim name As String = IO.Path.GetFileName(path)
                    If Text.RegularExpressions.Regex.IsMatch(name, "^COM[0-9]+$") Then names.Add(name)
                Next
                Return names.AsReadOnly()
            End Get
        End Property

    End Class

End Namespace
