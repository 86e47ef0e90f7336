' Stand-in (stubs/) for Windows' own name and version, compiled into the program when it is not
' built on Windows: My.Computer.Info.OSFullName and OSVersion come from the variables WINDOWS_NAME
' and WINDOWS_VERSION, or from the running system when a variable is unset. Everything else is the
' real ComputerInfo's.
Namespace My

    Partial Friend Class MyComputer
        Private ReadOnly windowsInfo As New WindowsComputerInfo

        Public Shadows ReadOnly Property Info As WindowsComputerInfo
            Get
                Return windowsInfo
            End Get
        End Property
    End Class

    Friend Class WindowsComputerInfo
        Inherits Global.Microsoft.VisualBasic.Devices.ComputerInfo

        Public Shadows ReadOnly Property OSFullName As String
            Get
                Return If(System.Environment.GetEnvironmentVariable("WINDOWS_NAME"), MyBase.OSFullName)
            End Get
        End Property

        Public Shadows ReadOnly Property OSVersion As String
            Get
                Return If(System.Environment.GetEnvironmentVariable("WINDOWS_VERSION"), MyBase.OSVersion)
            End Get
        End Property
    End Class

End Namespace
