' Stand-in for System.Data.OleDb.OleDbCommand with the Jet provider (see OleDbConnection.vb). The
' SQL runs on SQLite as the code gives it. Only what Jet reads otherwise is turned here: each
' placeholder (? or @name, outside quotes and brackets) becomes a SQLite parameter and takes the
' parameters in order, a name used twice being one parameter; in CREATE/ALTER TABLE, COUNTER is
' SQLite's auto-numbered INTEGER key and text columns compare without regard to case, as in Jet.
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String = ""
        Public Property Connection As OleDbConnection
        ''' <summary>
        ''' This stub never reads the command type, so the text always runs as SQL. The real command
        ''' treats StoredProcedure text as the name of a query and TableDirect text as the name of a
        ''' table.
        ''' </summary>
        Public Property CommandType As CommandType = CommandType.Text
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Using cmd = Priprav()
                Try
                    Return cmd.ExecuteNonQuery()
                Catch ex As SqliteException
                    Throw New OleDbException(ex.Message, ex)
                End Try
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Dim cmd = Priprav()
            Try
                Return New OleDbDataReader(cmd, cmd.ExecuteReader())
            Catch ex As SqliteException
                cmd.Dispose()
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        ''' <summary>
        ''' The body is empty in this stub, while the real command releases its provider resources
        ''' here. Each execution creates its own SQLite command: ExecuteNonQuery disposes it, and
        ''' ExecuteReader hands it to the reader.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ''' <summary>The SQLite command: the translated text with the parameters bound in order.</summary>
        Private Function Priprav() As SqliteCommand
            If Connection Is Nothing Then Throw New InvalidOperationException("Connection property has not been initialized.")
            Dim poradi As New Collections.Generic.List(Of String)
            Dim cmd As New SqliteCommand(PrevedSql(CommandText, poradi), Connection.Sqlite)
            If poradi.Count > Parameters.Count Then
                cmd.Dispose()
                Throw New OleDbException("No value given for one or more required parameters.", Nothing)
            End If
            For k = 0 To poradi.Count - 1
                Dim hodnota = Parameters(k).Value
                cmd.Parameters.Add(New SqliteParameter("@p" & k, If(hodnota, DBNull.Value)))
            Next
            Return cmd
        End Function

        Private Shared Function PrevedSql(ByVal sql As String, ByVal poradi As Collections.Generic.List(Of String)) As String
            Dim sb As New StringBuilder()
            Dim i = 0
            While i < sql.Length
                Dim c = sql(i)
                If c = "'"c OrElse c = """"c OrElse c = "["c Then
                    Dim j = sql.IndexOf(If(c = "["c, "]"c, c), i + 1)
                    If j < 0 Then j = sql.Length - 1
                    sb.Append(sql, i, j - i + 1)
                    i = j + 1
                ElseIf c = "?"c Then
                    poradi.Add("?" & poradi.Count)
                    sb.Append("@p" & (poradi.Count - 1))
                    i += 1
                ElseIf c = "@"c AndAlso i + 1 < sql.Length AndAlso (Char.IsLetter(sql(i + 1)) OrElse sql(i + 1) = "_"c) Then
                    Dim j = i + 1
                    While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                        j += 1
                    End While
                    Dim jmeno = sql.Substring(i, j - i).ToLowerInvariant()
                    If Not poradi.Contains(jmeno) Then poradi.Add(jmeno)
                    sb.Append("@p" & poradi.IndexOf(jmeno))
                    i = j
                Else
                    sb.Append(c)
                    i += 1
                End If
            End While
            Dim vysledek = sb.ToString()
            If Regex.IsMatch(vysledek, "^\s*(--[^\n]*\n\s*)*(CREATE|ALTER)\s+TABLE\b", RegexOptions.IgnoreCase) Then
                vysledek = Regex.Replace(vysledek, "\b(COUNTER|AUTOINCREMENT)\b(\s*\(\s*\d+\s*,\s*\d+\s*\))?", "INTEGER", RegexOptions.IgnoreCase)
                vysledek = Regex.Replace(vysledek, "\b(TEXT|MEMO|CHAR|VARCHAR)\b(\s*\(\s*\d+\s*\))?", "$0 COLLATE NOCASE", RegexOptions.IgnoreCase)
            End If
            Return vysledek
        End Function
    End Class

End Namespace
