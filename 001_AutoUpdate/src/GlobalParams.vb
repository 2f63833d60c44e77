''' <summary>
''' Shared switches for the whole program; HlaAll decides whether ClassFce shows error dialogs.
''' </summary>
Public Class GlobalParams
    Public Shared Tupd As Boolean = False
    Public Shared HlaAll As Boolean = False
    Public Shared CreXml As Boolean = False
    Public Shared CreRes As Boolean = False
    Public Shared Compress As Boolean = False
End Class
