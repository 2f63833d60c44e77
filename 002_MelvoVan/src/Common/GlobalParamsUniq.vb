Namespace Common
''' <summary>
''' Modes of single windows and sample inputs, set by the code that opens them.
''' </summary>
Public Class GlobalParamsUniq
    Public Shared SelCrt As Boolean = False
    Public Shared SelEetCrt As Boolean = False
    Public Shared SelPubCrt As Boolean = False
    Public Shared VratPripadDleCr As Boolean = False
End Class
End Namespace
