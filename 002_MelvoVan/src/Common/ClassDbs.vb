Imports System.Data.OleDb
Imports NLog

Namespace Common
''' <summary>
''' Access databases of the part (Jet): the Kartoteka (GCestaData + GKartotekaMdb) and the
''' Ciselniky (GCestaCise + GCiselnikyMdb). A Module, so that files importing MelvoVan.Common call
''' the helpers unqualified. The *Bez helpers work on a connection the caller has opened; the others
''' open their own. Values always go in as OleDb parameters, which Jet binds by position.
''' </summary>
Public Module ClassDbs
    Private ReadOnly Logger As Logger = LogManager.GetCurrentClassLogger()

    Private Const Provider As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source="

#Region "Připojení"
    Public Function CombineConnStr(ByVal cesta As String, ByVal soubor As String) As String
        Return Provider & IO.Path.Combine(cesta, soubor)
    End Function

    Public Function ConnStrKart() As String
        Return CombineConnStr(ClassDekl.GCestaData, ClassDekl.GKartotekaMdb)
    End Function

    Public Function ConnStrCise() As String
        Return CombineConnStr(ClassDekl.GCestaCise, ClassDekl.GCiselnikyMdb)
    End Function
#End Region

#Region "Obecné dotazy"
    ''' <summary>
    ''' Rows of the query in a new connection, or Nothing on error.
    ''' </summary>
    Public Function MakeDataTable(ByVal connStr As String, ByVal sql As String, ParamArray prm As OleDbParameter()) As DataTable
        Try
            Using conn As New OleDbConnection(connStr)
                conn.Open()
                Return MakeDataTableBez(conn, sql, prm)
            End Using
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "MakeDataTable")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Rows of the query on an open connection, or Nothing on error.
    ''' </summary>
    Public Function MakeDataTableBez(ByVal conn As OleDbConnection, ByVal sql As String, ParamArray prm As OleDbParameter()) As DataTable
        Try
            Dim dt As New DataTable
            Using cmd As New OleDbCommand(sql, conn)
                If prm IsNot Nothing Then cmd.Parameters.AddRange(prm)
                Dim da As New OleDbDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "MakeDataTableBez")
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the command on an open connection; the number of rows it touched, -1 on error.
    ''' </summary>
    Public Function Execute_SqlBez(ByVal conn As OleDbConnection, ByVal sql As String, ParamArray prm As OleDbParameter()) As Integer
        Try
            Using cmd As New OleDbCommand(sql, conn)
                If prm IsNot Nothing Then cmd.Parameters.AddRange(prm)
                Return cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Execute_SqlBez")
            Return -1
        End Try
    End Function

    Public Function Insert_SqlBez(ByVal conn As OleDbConnection, ByVal sql As String, ParamArray prm As OleDbParameter()) As Boolean
        Return Execute_SqlBez(conn, sql, prm) > 0
    End Function
#End Region

#Region "Tabulky"
    Public Function Existence_TABULKY(ByVal connStr As String, ByVal tabulka As String) As Boolean
        Try
            Using conn As New OleDbConnection(connStr)
                conn.Open()
                Dim dt As DataTable = conn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, tabulka, "TABLE"})
                Return dt.Rows.Count > 0
            End Using
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Existence_TABULKY")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Drops the table; a table that is not there counts as dropped.
    ''' </summary>
    Public Function Drop_Tbl_SQL(ByVal connStr As String, ByVal tabulka As String) As Boolean
        Try
            If Not Existence_TABULKY(connStr, tabulka) Then Return True
            Using conn As New OleDbConnection(connStr)
                conn.Open()
                Using cmd As New OleDbCommand("DROP TABLE " & tabulka, conn)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Return True
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Drop_Tbl_SQL")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' NAZEV of the code in an ISIN code list of the Ciselniky (open connection); "" when the code
    ''' is not there. sHlaskou shows a failed lookup in a message box.
    ''' </summary>
    Public Function Nazev_IsinCiseBez(ByVal conn As OleDbConnection, ByVal tabulka As String, ByVal kod As String, ByVal sHlaskou As Boolean) As String
        Try
            Dim dt As DataTable = MakeDataTableBez(conn, "SELECT NAZEV FROM " & tabulka & " WHERE KOD=@kod", New OleDbParameter("@kod", If(kod, "")))
            If dt?.Rows.Count > 0 Then Return MyStr(dt.Rows(0)("NAZEV").ToString, True)
            Return ""
        Catch ex As Exception
            Logger.Error(ex)
            If sHlaskou OrElse GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Nazev_IsinCiseBez")
            Return ""
        End Try
    End Function
#End Region

#Region "ISIN dávky a eOčkování"
    Public Sub Vynulovani_Davka(ByRef davka As ClassDekl.TypDavkaMdb)
        davka = New ClassDekl.TypDavkaMdb
        With davka
            .IdDav = "" : .IdVak = "" : .IdPacIsin = "" : .Nrzp = "" : .Pcz = ""
            .Jme = "" : .Pri = "" : .Rc = "" : .Mis = "" : .Psc = "" : .TelM = "" : .TelP = "" : .Email = ""
            .ZemObcan = "" : .Poj = "" : .Stav = ""
            .AplCestaKod = "" : .AplCestaNaz = "" : .MisAplKod = "" : .MisAplNaz = ""
            .OckLatKod = "" : .OckLatNaz = "" : .TypOckKod = "" : .TypOckNaz = "" : .TypVykKod = "" : .TypVykNaz = ""
            .Sarze = "" : .JinaZemeKod = "" : .Pozn = "" : .SubIco = "" : .SubNaz = "" : .SubJmePri = ""
        End With
    End Sub

    ''' <summary>
    ''' Writes the dose into ISINDAVKY of the Kartoteka (open connection): updates the row with its
    ''' ID_DAV, else adds one. Errors go to the caller.
    ''' </summary>
    Public Sub AddUpd_IsinDavky_Mdb(ByVal conn As OleDbConnection, ByRef davka As ClassDekl.TypDavkaMdb)
        Dim sloupce As String() = {"ID_DAV", "ID_VAK", "ID_PAC_ISIN", "NRZP", "PCZ", "JME", "PRI", "RC", "DATNAR", "MIS", "PSC",
                                   "TELM", "TELP", "EMAIL", "ZEMOBCAN", "POJ", "STAV", "TYPOCKKOD", "TYPOCKNAZ", "OCKLATKOD", "OCKLATNAZ",
                                   "DATVAK", "TYPVYKKOD", "TYPVYKNAZ", "SARZE", "APLCESTAKOD", "APLCESTANAZ", "MISAPLKOD", "MISAPLNAZ",
                                   "DATEXP", "UZNATJINOUZEMI", "JINAZEMEKOD", "BEZOBJEDNANI", "POLOVICNIDAVKA", "POZN", "SUBICO", "SUBNAZ", "SUBJMEPRI"}
        Dim prm As New List(Of OleDbParameter)
        With davka
            For Each hodnota As Object In New Object() {.IdDav, .IdVak, .IdPacIsin, .Nrzp, .Pcz, .Jme, .Pri, .Rc, DatumDoTbl(.DatNar), .Mis, .Psc,
                                                         .TelM, .TelP, .Email, .ZemObcan, .Poj, .Stav, .TypOckKod, .TypOckNaz, .OckLatKod, .OckLatNaz,
                                                         DatumDoTbl(.DatVak), .TypVykKod, .TypVykNaz, .Sarze, .AplCestaKod, .AplCestaNaz, .MisAplKod, .MisAplNaz,
                                                         DatumDoTbl(.DatExp), .UznatJinouZemi, .JinaZemeKod, .BezObjednani, .PolovicniDavka, .Pozn, .SubIco, .SubNaz, .SubJmePri}
                prm.Add(New OleDbParameter("@" & sloupce(prm.Count).ToLower, If(hodnota, "")))
            Next
        End With

        Dim dt As DataTable = MakeDataTableBez(conn, "SELECT ISINDAVKY_ID FROM ISINDAVKY WHERE ID_DAV=@id_dav", New OleDbParameter("@id_dav", If(davka.IdDav, "")))
        Dim sql As String
        If dt?.Rows.Count > 0 Then
            ' oprava: parametry v pořadí SET, pak ISINDAVKY_ID
            sql = "UPDATE ISINDAVKY SET " & String.Join(",", sloupce.Select(Function(s) s & "=@" & s.ToLower)) & " WHERE ISINDAVKY_ID=@isindavky_id"
            prm.Add(New OleDbParameter("@isindavky_id", dt.Rows(0)(0)))
        Else
            sql = "INSERT INTO ISINDAVKY (" & String.Join(",", sloupce) & ") VALUES (" & String.Join(",", sloupce.Select(Function(s) "@" & s.ToLower)) & ")"
        End If
        Using cmd As New OleDbCommand(sql, conn)
            cmd.Parameters.AddRange(prm.ToArray())
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Deletes the vaccination record with the document ID from EOCKOVANI of the given Kartoteka.
    ''' </summary>
    Public Sub DeleteZaznamOckovaniMdb(ByVal cestaData As String, ByVal kartotekaMdb As String, ByVal idDokladu As String)
        Try
            Using conn As New OleDbConnection(CombineConnStr(cestaData, kartotekaMdb))
                conn.Open()
                Execute_SqlBez(conn, "DELETE FROM EOCKOVANI WHERE ID_DOKLADU=@id_dokladu", New OleDbParameter("@id_dokladu", idDokladu))
            End Using
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "DeleteZaznamOckovaniMdb")
        End Try
    End Sub

    ''' <summary>
    ''' An unset date (Nothing) is stored as NULL.
    ''' </summary>
    Private Function DatumDoTbl(ByVal datum As Date) As Object
        If datum = Nothing Then Return DBNull.Value
        Return datum
    End Function
#End Region

End Module
End Namespace
