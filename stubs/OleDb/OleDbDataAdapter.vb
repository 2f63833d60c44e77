' Stand-in for System.Data.OleDb.OleDbDataAdapter with the Jet provider (see OleDbConnection.vb):
' Fill loads the rows of the select command into a DataTable.
Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        ''' <summary>Adds the rows to the table, and the columns it lacks; returns the row count.</summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Dim pocet = 0
            Using reader = SelectCommand.ExecuteReader()
                For i = 0 To reader.FieldCount - 1
                    If Not dataTable.Columns.Contains(reader.GetName(i)) Then dataTable.Columns.Add(reader.GetName(i), reader.GetFieldType(i))
                Next
                Dim hodnoty(reader.FieldCount - 1) As Object
                While reader.Read()
                    For i = 0 To reader.FieldCount - 1
                        hodnoty(i) = reader.GetValue(i)
                    Next
                    dataTable.Rows.Add(hodnoty)
                    pocet += 1
                End While
            End Using
            Return pocet
        End Function
    End Class

End Namespace
