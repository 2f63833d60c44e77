' Stand-in for System.Data.OleDb.OleDbConnection with the Jet provider (Microsoft.Jet.OLEDB.4.0,
' Access .mdb), which Mono does not have. The database is a SQLite file, through Mono.Data.Sqlite,
' at the path that the connection string's Data Source names (backslashes read as folders, a
' relative path such as D:\x\y.mdb under the current folder). As with Jet, Open fails when that
' file does not exist; an empty file is an empty database.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Implements IDisposable

        Private _sqlite As SqliteConnection

        Public Property ConnectionString As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                If _sqlite Is Nothing Then Return ConnectionState.Closed
                Return _sqlite.State
            End Get
        End Property

        ''' <summary>The SQLite connection behind an open connection.</summary>
        Friend ReadOnly Property Sqlite As SqliteConnection
            Get
                If State <> ConnectionState.Open Then Throw New InvalidOperationException("The connection is not open.")
                Return _sqlite
            End Get
        End Property

        Public Sub Open()
            If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
            Dim csb As New DbConnectionStringBuilder() With {.ConnectionString = ConnectionString}
            Dim zdroj As Object = Nothing
            If Not csb.TryGetValue("Data Source", zdroj) OrElse String.IsNullOrWhiteSpace(CStr(zdroj)) Then
                Throw New OleDbException("No Data Source in the connection string.", Nothing)
            End If
            Dim soubor As String = Path.GetFullPath(CStr(zdroj).Trim().Replace("\"c, "/"c))
            If Not File.Exists(soubor) Then Throw New OleDbException("Could not find file '" & CStr(zdroj) & "'.", Nothing)
            Dim sqlite As New SqliteConnection(New SqliteConnectionStringBuilder() With {.DataSource = soubor}.ConnectionString)
            Try
                sqlite.Open()
                Using cmd As New SqliteCommand("SELECT COUNT(*) FROM sqlite_master", sqlite)
                    cmd.ExecuteScalar()
                End Using
            Catch ex As SqliteException
                sqlite.Dispose()
                Throw New OleDbException("Unrecognized database format '" & CStr(zdroj) & "'.", ex)
            End Try
            _sqlite = sqlite
        End Sub

        Public Sub Close()
            If _sqlite IsNot Nothing Then _sqlite.Dispose()
            _sqlite = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ''' <summary>
        ''' OleDbSchemaGuid.Tables only: the user tables (TABLE_NAME, TABLE_TYPE "TABLE"), restricted
        ''' by the third item of restrictions (the table name, case ignored) when it is given.
        ''' </summary>
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            If schema <> OleDbSchemaGuid.Tables Then Throw New NotSupportedException(schema.ToString())
            Dim dt As New DataTable("Tables")
            dt.Columns.Add("TABLE_NAME", GetType(String))
            dt.Columns.Add("TABLE_TYPE", GetType(String))
            Dim jmeno As Object = If(restrictions IsNot Nothing AndAlso restrictions.Length > 2, restrictions(2), Nothing)
            Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type='table' AND name NOT LIKE 'sqlite\_%' ESCAPE '\' ORDER BY name", Sqlite)
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        If jmeno Is Nothing OrElse String.Equals(r.GetString(0), CStr(jmeno), StringComparison.OrdinalIgnoreCase) Then
                            dt.Rows.Add(r.GetString(0), "TABLE")
                        End If
                    End While
                End Using
            End Using
            Return dt
        End Function
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

End Namespace
