Imports System.Data.OleDb

''' <summary>
''' Makes an Access database for a test through the Jet stand-in (stubs/OleDb): an empty file at the
''' path, then each statement of the part's schema file. Other test projects link this file.
''' </summary>
Public Module Databaze
    Public Function Zaloz_Databazi(ByVal soubor As String, ByVal schema As String) As OleDbConnection
        Directory.CreateDirectory(Path.GetDirectoryName(soubor))
        File.Create(soubor).Close()
        Dim cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & soubor)
        cn.Open()
        For Each prikaz In File.ReadAllText(schema).Split(";"c).Where(Function(s) s.Trim() <> "")
            Using cmd As New OleDbCommand(prikaz, cn)
                cmd.ExecuteNonQuery()
            End Using
        Next
        Return cn
    End Function
End Module
