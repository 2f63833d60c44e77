' Stand-in for System.Data.OleDb.OleDbException (Jet under Mono, see OleDbConnection.vb): the error
' of a database that cannot be opened or of SQL that the database refuses.
Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbException
        Inherits Common.DbException

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

End Namespace
