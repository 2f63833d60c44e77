Namespace Common
''' <summary>
''' Start switches: an argument equal to a field name, ignoring case, sets the field True.
''' </summary>
Public Class GlobalParams
    ''' <summary>
    ''' When True, errors and reports are also shown in windows.
    ''' </summary>
    Public Shared HlaAll As Boolean = False
    ''' <summary>
    ''' True: the caller wrote the job's .tmp input; False: the job writes its own sample input.
    ''' </summary>
    Public Shared ZVb6 As Boolean = False
    Public Shared TestIsin As Boolean = False
    ''' <summary>
    ''' The HTML viewer waits for its load button instead of loading the page at once.
    ''' </summary>
    Public Shared NactiHtml As Boolean = False
    Public Shared TvcOld As Boolean = False
    ''' <summary>
    ''' Shows the certificate details while signing SOAP messages.
    ''' </summary>
    Public Shared Inspec As Boolean = False
End Class
End Namespace
