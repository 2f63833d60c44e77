' Prepares an eOčkování vaccination record from a line-based input file in the temp folder and
' hands it to Send_PripravitZaznamOckovani. PripravitZaznamOckovani runs the steps in order: it
' checks the internet connection, deletes Answer.tmp, generates and reads the input file,
' validates it and confirms both database files exist. It then loads the patient and the access
' data from the card-file database and overrides the password and interface version with the input
' values. Every failure writes a message through Zapis_Chyby_do_Answer_TMP and stops, so callers
' learn the outcome from Answer.tmp rather than from a return value. The private helpers fill
' their ByRef parameter and return Boolean to say whether the next step may run.
Imports System.IO
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.ClassDbs
Imports MelvoVan.Common.ClassDekl

Namespace eOckovani
    Partial Public Class ClasseOckovani

        Private Shared Function Nacteni_PripravitZaznamOckovaniVstup_Tmp(ByRef pripravitZaznamOckovaniVstup As TypPripravitZaznamOckovaniVstup) As Boolean
            Try
                ' The path is built by concatenation, so GCestaTemp must already end with a
                ' separator. Encoding.Default must match the encoding the file was written in, or
                ' accented characters in paths and names are misread. Using disposes the reader
                ' even when ReadLine throws.
                Using sr As New StreamReader(GCestaTemp & "PripravitZaznamOckovani.tmp", System.Text.Encoding.Default)
                    'Cesta k databázovému souboru kartotéky
                    If Not sr.Peek = -1 Then pripravitZaznamOckovaniVstup.CestaData = sr.ReadLine()
                    'Název databázového souboru kartotéky
                    If Not sr.Peek = -1 Then pripravitZaznamOckovaniVstup.KartotekaMdb = sr.ReadLine()
                    'Cesta k databázovému souboru číselníků
                    If Not sr.Peek = -1 Then pripravitZaznamOckovaniVstup.CestaCise = sr.ReadLine()
                    'Název databázového souboru číselníků
                    If Not sr.Peek = -1 Then pripravitZaznamOckovaniVstup.CiselnikyMdb = sr.ReadLine()
                    'ID Pacienta
                    If Not sr.Peek = -1 Then pripravitZaznamOckovaniVstup.IdPacKar = sr.ReadLine()
                    'Sériové číslo kvalifikovaného certifikátu (kvalifikovaný certifikát musí být umístěn v osobním úložišti certifikátů na počítači)
                    If Not sr.Peek = -1 Then pripravitZaznamOckovaniVstup.QCertSn = sr.ReadLine()
                    'Heslo, přístupové údaje do SÚKL
                    If Not sr.Peek = -1 Then pripravitZaznamOckovaniVstup.PassWord = sr.ReadLine()
                    'Verze datového rozhraní eOčkování
                    If Not sr.Peek = -1 Then pripravitZaznamOckovaniVstup.VerzeDr = sr.ReadLine()
                    'ID dokladu o provedeném očkování, nebo o vystavení CPR, celkem max. 15 znaků
                    If Not sr.Peek = -1 Then pripravitZaznamOckovaniVstup.CisloDokladu = sr.ReadLine()
                    'Druh dokladu, 1 = CPR; 2 = Doklad očkování; 99 = Poza
                    If Not sr.Peek = -1 Then pripravitZaznamOckovaniVstup.DruhDokladu = sr.ReadLine()
                    'Kód očkovací látky dle sklcode dopl. číselníku vakcín k eOčkování
                    If Not sr.Peek = -1 Then pripravitZaznamOckovaniVstup.Kod = sr.ReadLine()
                    'Číslo šarže očkovací vakcíny
                    If Not sr.Peek = -1 Then pripravitZaznamOckovaniVstup.Sarze = sr.ReadLine()
                    'Rezerva 1
                    If Not sr.Peek = -1 Then pripravitZaznamOckovaniVstup.Rez1 = sr.ReadLine()
                    'Rezerva 2
                    If Not sr.Peek = -1 Then pripravitZaznamOckovaniVstup.Rez2 = sr.ReadLine()
                    'Rezerva 3
                    If Not sr.Peek = -1 Then pripravitZaznamOckovaniVstup.Rez3 = sr.ReadLine()
                    'Rezerva 4
                    If Not sr.Peek = -1 Then pripravitZaznamOckovaniVstup.Rez4 = sr.ReadLine()
                    'Rezerva 5
                    If Not sr.Peek = -1 Then pripravitZaznamOckovaniVstup.Rez5 = sr.ReadLine()
                    sr.Close()
                End Using
                ' True means only that the file was read, even when it was empty; missing values
                ' are caught by the separate check.
                Return True
            Catch ex As Exception
                Logger.Error(ex)
                ' The exception text goes to Answer.tmp, which is where PripravitZaznamOckovani's
                ' caller looks for the reason it stopped.
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_PripravitZaznamOckovaniVstup_Tmp")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Checks the required fields in a fixed order and stops at the first one that is missing,
        ''' so Answer.tmp gets one message naming that field. CisloDokladu, DruhDokladu and the Rez
        ''' fields are not checked here.
        ''' </summary>
        Private Shared Function Kontrola_Naplneni_PripravitZaznamOckovaniVstup(ByRef pripravitZaznamOckovaniVstup As TypPripravitZaznamOckovaniVstup) As Boolean
            Dim msg As String = ""
            Try
                If Not Je_Text(pripravitZaznamOckovaniVstup.CestaData) Then
                    msg = "Schází cesta k databázovému souboru kartotéky !"
                    Return False
                End If
                If Not Je_Text(pripravitZaznamOckovaniVstup.KartotekaMdb) Then
                    msg = "Schází název databázového souboru kartotéky !"
                    Return False
                End If
                If Not Je_Text(pripravitZaznamOckovaniVstup.CestaCise) Then
                    msg = "Schází cesta k databázovému souboru číselníků !"
                    Return False
                End If
                If Not Je_Text(pripravitZaznamOckovaniVstup.CiselnikyMdb) Then
                    msg = "Schází název databázového souboru číselníků !"
                    Return False
                End If
                If Not Je_Text(pripravitZaznamOckovaniVstup.IdPacKar) Then
                    msg = "Schází ID pacienta !"
                    Return False
                End If
                If Not Je_Text(pripravitZaznamOckovaniVstup.QCertSn) Then
                    msg = "Schází sériové číslo kvalifikovaného certifikátu !"
                    Return False
                End If
                If Not Je_Text(pripravitZaznamOckovaniVstup.PassWord) Then
                    msg = "Schází přístupové heslo do SÚKL !"
                    Return False
                End If
                If Not Je_Text(pripravitZaznamOckovaniVstup.VerzeDr) Then
                    msg = "Schází číslo verze datového rozhraní eOčkování !"
                    Return False
                End If
                If Not Je_Text(pripravitZaznamOckovaniVstup.Kod) Then
                    msg = "Schází kód očkovací látky !"
                    Return False
                End If
                If Not Je_Text(pripravitZaznamOckovaniVstup.Sarze) Then
                    msg = "Schází číslo šarže očkovací vakcíny !"
                    Return False
                End If
                Return True
            Catch ex As Exception
                ' An unexpected exception also ends up in msg, so the Finally block reports it the
                ' same way as a missing field.
                msg = ex.Message
                Logger.Error(ex)
                Return False
            Finally
                ' Finally runs after every Return, so each failure branch only sets msg and the
                ' message is written in this one place; the success path leaves msg as it started.
                If Je_Text(msg) Then Zapis_Chyby_do_Answer_TMP(msg, "Kontrola_Naplneni_PripravitZaznamOckovaniVstup")
            End Try
        End Function

        ''' <summary>
        ''' Resets every access-data field so that a failed or partial lookup in
        ''' Nacteni_Pristupovych_Udaju cannot leave values from an earlier load. Heslo is never read
        ''' from the database, so after this reset it stays empty until PripravitZaznamOckovani
        ''' copies in the password from the input.
        ''' </summary>
        Private Shared Sub Vynulovani_PristupoveUdaje(ByRef pristupoveUdaje As TypPristupoveUdaje)
            pristupoveUdaje.CertSn = ""
            pristupoveUdaje.CertSubj = ""
            pristupoveUdaje.SuklSn = ""
            pristupoveUdaje.SuklSubj = ""
            pristupoveUdaje.IdLekar = ""
            pristupoveUdaje.Pzs = ""
            pristupoveUdaje.Heslo = ""
            pristupoveUdaje.Telefon = ""
            pristupoveUdaje.Email = ""
            pristupoveUdaje.Oddeleni = ""
            pristupoveUdaje.Odbornost = ""
            pristupoveUdaje.Kraj = ""
            pristupoveUdaje.Icz = ""
            pristupoveUdaje.Icp = ""
            pristupoveUdaje.Verze = ""
            pristupoveUdaje.SwKlienta = ""
            pristupoveUdaje.PodpisPu = ""
        End Sub

        ''' <summary>
        ''' Loads one patient by PACIENT_ID from the PACIENT table and copies the first returned row
        ''' into pacient. Text fields are cleared first, so a lookup that fails leaves them empty.
        ''' Dna and Dum are not cleared, so they keep their previous values when the lookup fails or
        ''' the stored date is not valid. Both a Nothing result and an empty table return False.
        ''' </summary>
        Private Shared Function Nacteni_Pacienta_Mdb(ByVal cestaKart As String, ByVal nazevKart As String, ByVal idPacient As String, ByRef pacient As TypPacientEOckovani) As Boolean
            Dim cizdem As String
            Try
                Dim dt As DataTable
                pacient.Rc = ""
                pacient.Cp = ""
                pacient.Pri = ""
                pacient.Jme = ""
                pacient.Tit = ""
                pacient.Uli = ""
                pacient.CisPop = ""
                pacient.Mis = ""
                pacient.Psc = ""
                pacient.TelM = ""
                pacient.TelP = ""
                pacient.Email = ""
                pacient.Poj = ""
                pacient.Poh = ""
                ' The query uses a parameter, so the input ID is never spliced into the SQL. OleDb
                ' binds parameters by position, which is harmless here because there is only one.
                cizdem = "SELECT RC,CPO,PRI,JME,TIT,ULI,CISPOP,MIS,PSC,TEM,TED,EMA,DNA,DUM,POJ,POH FROM PACIENT WHERE PACIENT_ID=@idPacient"
                dt = _
                    MakeDataTable _
                        (
                            CombineConnStr(cestaKart, nazevKart),
                            cizdem,
                            New OleDb.OleDbParameter() {New OleDb.OleDbParameter("@idPacient", idPacient)}
                            )
                If IsNothing(dt) Then Return False
                If dt.Rows.Count <= 0 Then Return False

                pacient.Rc = dt.Rows(0)("RC").ToString
                pacient.Cp = dt.Rows(0)("CPO").ToString
                pacient.Pri = dt.Rows(0)("PRI").ToString
                pacient.Jme = dt.Rows(0)("JME").ToString
                pacient.Tit = dt.Rows(0)("TIT").ToString
                pacient.Uli = dt.Rows(0)("ULI").ToString
                pacient.CisPop = dt.Rows(0)("CISPOP").ToString
                pacient.Mis = dt.Rows(0)("MIS").ToString
                pacient.Psc = dt.Rows(0)("PSC").ToString
                pacient.TelM = dt.Rows(0)("TEM").ToString
                pacient.TelP = dt.Rows(0)("TED").ToString
                pacient.Email = dt.Rows(0)("EMA").ToString

                ' Dates pass through Platne_Datum before CDate, so an empty or unparsable DNA or
                ' DUM skips the assignment instead of throwing and aborting the whole load.
                If Platne_Datum(dt.Rows(0)("DNA").ToString, False, "") Then pacient.Dna = CDate(dt.Rows(0)("DNA"))
                If Platne_Datum(dt.Rows(0)("DUM").ToString, False, "") Then pacient.Dum = CDate(dt.Rows(0)("DUM"))

                pacient.Poj = dt.Rows(0)("POJ").ToString
                pacient.Poh = dt.Rows(0)("POH").ToString

                Return True
            Catch ex As Exception
                Logger.Error(ex)
                ' The message box appears only when GlobalParams.HlaAll is set. The caller then
                ' writes a generic "patient not found" text, so the exception detail stays in the
                ' log.
                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Nacteni_Pacienta_Mdb")
                Return False
            Finally
            End Try
        End Function

        ''' <summary>
        ''' Looks up an EOCKOVANI row by document ID and fills only Pri and Jme from it. Every other
        ''' text field of pacient is cleared, so after a successful call only the name is available.
        ''' </summary>
        Private Shared Function Nacteni_Pacienta_dle_ID_Dokladu(ByVal cestaKart As String, ByVal nazevKart As String, ByVal idDokladu As String, ByRef pacient As TypPacientEOckovani) As Boolean
            Dim cizdem As String
            Dim dt As DataTable
            Try
                pacient.Rc = ""
                pacient.Cp = ""
                pacient.Pri = ""
                pacient.Jme = ""
                pacient.Tit = ""
                pacient.Uli = ""
                pacient.CisPop = ""
                pacient.Mis = ""
                pacient.Psc = ""
                pacient.TelM = ""
                pacient.TelP = ""
                pacient.Email = ""
                pacient.Poj = ""
                pacient.Poh = ""
                cizdem = "SELECT PRI,JME FROM EOCKOVANI WHERE ID_DOKLADU=@id_dokladu"
                dt = _
                    MakeDataTable _
                        (
                            CombineConnStr(cestaKart, nazevKart),
                            cizdem,
                            New OleDb.OleDbParameter() {New OleDb.OleDbParameter("@id_dokladu", idDokladu)}
                            )
                ' Both a missing table and a document ID with no rows count as failure; when
                ' several rows match, the first one is used.
                If IsNothing(dt) Then Return False
                If dt.Rows.Count <= 0 Then Return False

                pacient.Pri = dt.Rows(0)("PRI").ToString
                pacient.Jme = dt.Rows(0)("JME").ToString
                Return True
            Catch ex As Exception
                Logger.Error(ex)
                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Nacteni_Pacienta_dle_ID_Dokladu")
                Return False
            Finally
            End Try
        End Function

        ''' <summary>
        ''' Loads the access data for one certificate serial number from the ERCPLOGIN table in the
        ''' card-file database. CertSn is copied from the argument rather than the row, and Icz is
        ''' always set to empty. Because the query uses SELECT *, a missing column raises an
        ''' exception and the method returns False.
        ''' </summary>
        Private Shared Function Nacteni_Pristupovych_Udaju(ByVal cestaKart As String, ByVal nazevKart As String, ByVal qCertSn As String, ByRef pristupoveUdaje As TypPristupoveUdaje) As Boolean
            Dim cizdem As String

            Try
                Dim dt As DataTable

                Vynulovani_PristupoveUdaje(pristupoveUdaje)

                cizdem = "SELECT * FROM ERCPLOGIN WHERE CERTSN=@qCertSn"
                dt = MakeDataTable(CombineConnStr(cestaKart, nazevKart),
                                                   cizdem,
                                                   New OleDb.OleDbParameter() {New OleDb.OleDbParameter("@qCertSn", qCertSn)})
                If IsNothing(dt) Then Return False
                ' Returning here leaves pristupoveUdaje in the reset state from
                ' Vynulovani_PristupoveUdaje.
                If dt.Rows.Count <= 0 Then Return False

                '// Certifikát
                pristupoveUdaje.CertSn = qCertSn
                ' Every column goes through MyStr(..., True) before being stored, so all fields
                ' receive the same treatment.
                pristupoveUdaje.CertSubj = MyStr(dt.Rows(0)("CERTSUBJ").ToString, True)

                '// SÚKL
                pristupoveUdaje.SuklSn = MyStr(dt.Rows(0)("SUKLSN").ToString, True)
                ' IdLekar is built from five columns joined with hyphens, keeping empty parts in
                ' place. Parts 1, 2, empty, 4, 5 give "1-2--4-5".
                pristupoveUdaje.SuklSubj = MyStr(dt.Rows(0)("SUKLSUBJ").ToString, True)

                '// Lékař
                pristupoveUdaje.IdLekar = MyStr(dt.Rows(0)("IDLEK0").ToString, True) & "-" &
                                          MyStr(dt.Rows(0)("IDLEK1").ToString, True) & "-" &
                                          MyStr(dt.Rows(0)("IDLEK2").ToString, True) & "-" &
                                          MyStr(dt.Rows(0)("IDLEK3").ToString, True) & "-" &
                                          MyStr(dt.Rows(0)("IDLEK4").ToString, True)
                pristupoveUdaje.Pzs = MyStr(dt.Rows(0)("PZS").ToString, True)
                pristupoveUdaje.Telefon = MyStr(dt.Rows(0)("TEL").ToString, True)
                pristupoveUdaje.Email = MyStr(dt.Rows(0)("EMAIL").ToString, True)
                pristupoveUdaje.Oddeleni = MyStr(dt.Rows(0)("ODDEL").ToString, True)
                pristupoveUdaje.Odbornost = MyStr(dt.Rows(0)("ODB").ToString, True)
                pristupoveUdaje.Kraj = MyStr(dt.Rows(0)("KRAJ").ToString, True)
                pristupoveUdaje.Icz = ""
                pristupoveUdaje.Icp = MyStr(dt.Rows(0)("ICP").ToString, True)
                pristupoveUdaje.Verze = MyStr(dt.Rows(0)("VERZE").ToString, True)
                pristupoveUdaje.SwKlienta = MyStr(dt.Rows(0)("SW_KLIENTA").ToString, True)
                ' Verze is read here but always replaced by the input's VerzeDr in
                ' PripravitZaznamOckovani.
                pristupoveUdaje.PodpisPu = MyStr(dt.Rows(0)("PODPIS").ToString, True)

                Return True
            Catch ex As Exception
                Logger.Error(ex)
                If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Nacteni_Pacienta_Mdb")
                Return False
            Finally
            End Try
        End Function

        ''' <summary>
        ''' Public entry point, which reports only through Answer.tmp. Each step runs only if the
        ''' previous one succeeded, and the order matters: the input must be generated before it is
        ''' read and validated before its paths are used. Both database files must exist before any
        ''' query runs. The access data is read from the card-file database (CestaData and
        ''' KartotekaMdb), not from the code-list database.
        ''' </summary>
        Public Shared Sub PripravitZaznamOckovani()
            Try
                Dim pacient As New TypPacientEOckovani
                Dim pristupoveUdaje As New TypPristupoveUdaje
                Dim pripravitZaznamOckovaniVstup As New TypPripravitZaznamOckovaniVstup

                'Kontrola připojení k internetu
                If Not IsConnectionAvailable() Then
                    ' Exits before Answer.tmp is deleted, so this message is written without the
                    ' file being cleared first.
                    Zapis_Chyby_do_Answer_TMP("Není připojení k Internetu!", "PripravitZaznamOckovani")
                    Exit Sub
                End If

                'vymazání answer.tmp
                File_Kill(GCestaTemp & "Answer.tmp")

                'tvorba a kontrola vstupního souboru
                If Not Generace_PripravitZaznamOckovaniVstup_Tmp() Then Exit Sub
                ' The existence check runs even after successful generation, so a file that is
                ' still absent gets a specific message instead of a read exception.
                If Not File_Exists((GCestaTemp & "PripravitZaznamOckovani.tmp")) Then
                    Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'PripravitZaznamOckovani.tmp' !", "PripravitZaznamOckovani")
                    Exit Sub
                End If

                'načtení vstupu a kontrola parametrů
                If Not Nacteni_PripravitZaznamOckovaniVstup_Tmp(pripravitZaznamOckovaniVstup) Then Exit Sub
                ' Both helpers write their own message to Answer.tmp, so here the code only exits.
                If Not Kontrola_Naplneni_PripravitZaznamOckovaniVstup(pripravitZaznamOckovaniVstup) Then Exit Sub

                'kontrola databázových souborů
                If Not File_Exists((Path.Combine(pripravitZaznamOckovaniVstup.CestaData, pripravitZaznamOckovaniVstup.KartotekaMdb))) Then
                    ' ToUpperInvariant affects only how the file name appears in the message; the
                    ' existence check uses the name as entered.
                    Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor kartotéky:  '" & pripravitZaznamOckovaniVstup.KartotekaMdb.ToUpperInvariant & "' !", "PripravitZaznamOckovani")
                    Exit Sub
                End If
                If Not File_Exists((Path.Combine(pripravitZaznamOckovaniVstup.CestaCise, pripravitZaznamOckovaniVstup.CiselnikyMdb))) Then
                    Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor číselníků:  '" & pripravitZaznamOckovaniVstup.CiselnikyMdb.ToUpperInvariant & "' !", "PripravitZaznamOckovani")
                    Exit Sub
                End If

                'načtení dat z kartotéky
                If Not Nacteni_Pacienta_Mdb(pripravitZaznamOckovaniVstup.CestaData, pripravitZaznamOckovaniVstup.KartotekaMdb, pripravitZaznamOckovaniVstup.IdPacKar, pacient) Then
                    ' Any False result, including a database error, is reported as the patient not
                    ' being in the card file.
                    Zapis_Chyby_do_Answer_TMP("Pacient nebyl nalezen ve Vaší kartotéce !", "PripravitZaznamOckovani")
                    Exit Sub
                End If

                'načtení přístupových údajů
                If Not Nacteni_Pristupovych_Udaju(pripravitZaznamOckovaniVstup.CestaData, pripravitZaznamOckovaniVstup.KartotekaMdb, pripravitZaznamOckovaniVstup.QCertSn, pristupoveUdaje) Then
                    ' This single message covers a missing ERCPLOGIN row for the certificate and
                    ' any read error alike.
                    Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně načíst přístupové údaje !", "PripravitZaznamOckovani")
                    Exit Sub
                End If

                ' The password comes only from the input file, because it is never stored in
                ' ERCPLOGIN. The interface version from the input replaces the one stored in the
                ' table.
                pristupoveUdaje.Heslo = pripravitZaznamOckovaniVstup.PassWord
                pristupoveUdaje.Verze = pripravitZaznamOckovaniVstup.VerzeDr

                ' Send_PripravitZaznamOckovani receives all three filled objects; what happens
                ' with Answer.tmp after this point is up to that method.
                Send_PripravitZaznamOckovani(pripravitZaznamOckovaniVstup, pacient, pristupoveUdaje)
            Catch ex As Exception
                ' Any exception not handled inside a helper is logged and written to Answer.tmp,
                ' so the caller always finds either the result or an error message there.
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "PripravitZaznamOckovani")
            End Try
        End Sub

    End Class
End Namespace
