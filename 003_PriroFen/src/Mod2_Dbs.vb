' Opens and closes OleDb connections kept in the caller's ByRef variable, which each call may
' create or clear; an exception makes the function return False and shows a message only when
' gHlaAll is True.
Imports System.Data.OleDb
Module Mod2_Dbs
    Public Function Open_Dbs(ByRef InDbs As OleDbConnection, _
                              ByVal InCelaCesta As String, _
                              ByVal InVolano_z_FMC As String, _
                              ByVal InVolano_z_SubFce As String, _
                              Optional ByVal InSHlaskou As Boolean = False) As Boolean
        Open_Dbs = False

        Try
            If InDbs Is Nothing Then
                ' A missing connection is built from the global gCns prefix with the file path
                ' appended; an existing one is reused and only reopened if it is closed.
                InDbs = New OleDbConnection(gCns & InCelaCesta)
            End If
            If InDbs.State = ConnectionState.Closed Then InDbs.Open()
            Open_Dbs = True
        Catch ex As Exception
            If gHlaAll Then MsgBox(ex.Message)
            ' On failure the caller's reference is cleared, so the next call builds a fresh
            ' connection.
            If InDbs IsNot Nothing Then InDbs = Nothing
        End Try
    End Function


    Public Function Close_Dbs(ByRef InDbs As OleDbConnection, _
                              ByVal InVolano_z_FMC As String, _
                              ByVal InVolano_z_SubFce As String, _
                              Optional ByVal InSHlaskou As Boolean = False) As Boolean
        Close_Dbs = False
        Try
            If InDbs IsNot Nothing Then
                ' Only an open connection is closed and cleared; a closed one keeps its reference,
                ' and Nothing input still returns True.
                If InDbs.State = ConnectionState.Open Then
                    InDbs.Close()
                    InDbs = Nothing
                End If
            End If
            Close_Dbs = True
        Catch ex As Exception
            If gHlaAll Then MsgBox(ex.Message)
        End Try
    End Function
End Module
