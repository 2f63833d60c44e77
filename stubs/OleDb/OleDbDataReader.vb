' Stand-in for System.Data.OleDb.OleDbDataReader with the Jet provider (see OleDbConnection.vb): a
' forward-only reader over the SQLite rows. A Date/Time column holds what Jet would have stored:
' text that Jet turns into a date on writing (e.g. "15.12.2026") is read back as a date here,
' in the current culture.
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly _cmd As SqliteCommand
        Private ReadOnly _reader As SqliteDataReader

        Friend Sub New(ByVal cmd As SqliteCommand, ByVal reader As SqliteDataReader)
            _cmd = cmd
            _reader = reader
        End Sub

        Public Function Read() As Boolean
            Return _reader.Read()
        End Function

        Public ReadOnly Property FieldCount As Integer
            Get
                Return _reader.FieldCount
            End Get
        End Property

        Public Function GetName(ByVal i As Integer) As String
            Return _reader.GetName(i)
        End Function

        ''' <summary>The .NET type of column i as its declared type gives it.</summary>
        Friend Function GetFieldType(ByVal i As Integer) As Type
            Return _reader.GetFieldType(i)
        End Function

        Public Function GetValue(ByVal i As Integer) As Object
            Try
                Return _reader.GetValue(i)
            Catch ex As FormatException When _reader.GetFieldType(i) Is GetType(DateTime)
                Return DateTime.Parse(_reader.GetString(i), CultureInfo.CurrentCulture)
            End Try
        End Function

        Default Public ReadOnly Property Item(ByVal i As Integer) As Object
            Get
                Return GetValue(i)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return GetValue(_reader.GetOrdinal(name))
            End Get
        End Property

        Public Sub Close()
            _reader.Close()
            _cmd.Dispose()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

End Namespace
