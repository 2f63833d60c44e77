' Stand-in services: the 127.0.0.1 port of each service family, in one place.
Public Module Ports
    Public Const Host As String = "127.0.0.1"
    ''' <summary>AutoUpdate's update web folder and connectivity check (HTTP).</summary>
    Public Const UpdateServer As Integer = 18080
End Module
