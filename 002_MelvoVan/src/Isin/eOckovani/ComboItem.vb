Namespace Isin.eOckovani
''' <summary>
''' One code-list item of a combo box, bound by DisplayMember "NAZEV" and ValueMember "KOD".
''' </summary>
Public Class ComboItem
    Public Property KOD As String
    Public Property NAZEV As String

    Public Sub New(kod As String, nazev As String)
        Me.KOD = kod
        Me.NAZEV = nazev
    End Sub
End Class
End Namespace
