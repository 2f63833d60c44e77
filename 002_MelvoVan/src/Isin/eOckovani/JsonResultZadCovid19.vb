' Property holders for a JSON result: status, message, number and a list of TypChyba code-name
' error pairs.
Namespace Isin.eOckovani
Public Class JsonResultZadCovid19
    Public Property Status As Boolean
    Public Property Zprava As String
    Public Property Cislo As String
    Public Property Chyby As List(Of TypChyba)
End Class


Public Class TypChyba
    Public Property Kod As String
    Public Property Nazev As String
End Class
End Namespace
