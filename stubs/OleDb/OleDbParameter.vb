' Stand-in for System.Data.OleDb.OleDbParameter and OleDbParameterCollection (Jet under Mono, see
' OleDbConnection.vb). As with Jet, the name is only a label: parameters bind by position, in the
' order of the placeholders in the SQL.
Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbParameter
        Public Property ParameterName As String = ""
        Public Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String, ByVal value As Object)
            ParameterName = name
            Me.Value = value
        End Sub
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits Global.System.Collections.Generic.List(Of OleDbParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim p As New OleDbParameter(parameterName, value)
            Add(p)
            Return p
        End Function
    End Class

End Namespace
