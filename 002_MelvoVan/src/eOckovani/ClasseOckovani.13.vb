' Supports two eOčkování workflows: loading a patient's list of administered vaccinations, and
' refreshing the local copy of vaccine batches (šarže) from SÚKL. The listing workflow writes its
' input fields to a temp file in GCestaTemp, reads them back, validates them and checks both
' databases. It then loads the patient and the access data and hands everything to
' Send_NacistVypisProvedenehoOckovani. The batch workflow compares the stored date of the last
' refresh in the card database's PARAM table and the local row count with what SÚKL returns, and
' rebuilds EO_SARZE in the code-list database when needed. Results and errors go to Answer.tmp in
' GCestaTemp, through Zapis_Chyby_do_Answer_TMP or an explicit NOERRORS line.
Imports System.IO
Imports System.Data.OleDb
Imports MelvoVan.Common
Imports MelvoVan.Extensions
Imports MelvoVan.eOckovani.eOckovani.Entity
Imports RestSharp
Imports MelvoVan.eOckovani.Engine
Imports MelvoVan.Forms
Imports MelvoVan.eOckovani.SukLgl
Imports System.Web
Imports Formatting = Newtonsoft.Json.Formatting
Imports System.Xml
Imports PdfFileWriter
Imports MelvoVan.eOckovani.UzisJson
Imports System.Data.Common

Namespace eOckovani
Partial Public Class ClasseOckovani

    '*******************************************************************************************************************************************
    '*******************************************************************************************************************************************
    '*******************************************************************************************************************************************
    ' Načtení výpisu provedeného očkování z portálu eOčkování
    '
    ' Cíl: Načtení vybraného pacienta

    '  INPUT pro eOčkování;
    ' "C:\Intel\elnoNor\eOckovani\Data\"		<-  CestaData
    ' "KartotekaI.mdb"		                    <-  KartotekaMdb
    ' "C:\Intel\elnoNor\eOckovani\Cise\"		<-  CestaCise
    ' "Ciselniky.mdb"												      <-  CiselnikyMdb
    ' "5"			                                    <-  IdPacKar
    ' "202201B"																  <-  VerzeDr

    '   OUTPUT pro eOčkování:
    ' 
    '  INPUT pro MZ:

    '   OUTPUT pro MZ:
    ' 
    '*******************************************************************************************************************************************
    '*******************************************************************************************************************************************
    '*******************************************************************************************************************************************
    '*******************************************************************************************************************************************
    '*******************************************************************************************************************************************

    Private Shared Function Generace_NacistVypisProvedenehoOckovaniVstup_Tmp() As Boolean
        ' Builds the input record for the vaccination listing and writes it to
        ' NacistVypisProvedenehoOckovani.tmp, one field per line.
        ' Nacteni_NacistVypisProvedenehoOckovaniVstup_Tmp reads those lines back in exactly this
        ' order, so adding, removing or reordering a field means changing both methods together.
        ' Any exception is logged and reported, and False is returned.
        Try
            ' Pro testování v VB6 - Funkce se nevolá !
            If GlobalParams.ZVb6 Then
                Return True
            End If
            Dim clDta As TypNacistVypisProvedenehoOckovaniVstup
            ' začátek matice předaných údajů
            clDta.CestaData = GCestaData
            ' Medical picks the card database file: 1 gives KartotekaD.mdb, 2 KartotekaI.mdb, 3
            ' KartotekaS.mdb, 4 KartotekaG.mdb, and both 5 and 6 give KartotekaP.mdb. Any other
            ' value leaves the name empty, which the later validation rejects with the missing
            ' card-file message.
            If Medical = 1 Then
                clDta.KartotekaMdb = "KartotekaD.mdb"
            ElseIf Medical = 2 Then
                clDta.KartotekaMdb = "KartotekaI.mdb"
            ElseIf Medical = 3 Then
                clDta.KartotekaMdb = "KartotekaS.mdb"
            ElseIf Medical = 4 Then
                clDta.KartotekaMdb = "KartotekaG.mdb"
            ElseIf Medical = 5 Then
                clDta.KartotekaMdb = "KartotekaP.mdb"
            ElseIf Medical = 6 Then
                clDta.KartotekaMdb = "KartotekaP.mdb"
            Else
                clDta.KartotekaMdb = ""
            End If
            clDta.CestaCise = GCestaCise
            clDta.CiselnikyMdb = "Ciselniky.mdb"
            ' The same field is assigned several times in a row, so only the last value reaches
            ' the file; for IdPacKar that is "3064", and the same holds for QCertSn and PassWord
            ' below.
            clDta.IdPacKar = "3400"
            clDta.IdPacKar = "5974"
            clDta.IdPacKar = "4"
            clDta.IdPacKar = "3064"
            clDta.QCertSn = "<QCERT_SN_1>"
            clDta.QCertSn = "<QCERT_SN_2>"
            clDta.QCertSn = "<QCERT_SN_3>"
            clDta.PassWord = "<PASSWORD_1>"
            clDta.PassWord = "<PASSWORD_2>"
            clDta.PassWord = "<PASSWORD_3>"
            clDta.VerzeDr = "202201B"
            ' The document number and type are set and then cleared right after, so both are
            ' written as empty lines, as is IdDokladu.
            clDta.CisloDokladu = "123456789"
            clDta.DruhDokladu = "ID"
            clDta.CisloDokladu = ""
            clDta.DruhDokladu = ""
            clDta.IdDokladu = ""
            ' The requested period starts at a fixed early date and ends today, with the end date
            ' formatted as day.month.year text.
            clDta.DatumOd = Convert.ToDateTime("1.1.1900")
            clDta.DatumDo = Format(Now(), "dd.MM.yyyy")
            clDta.NemocKod = ""
            clDta.Rez1 = ""
            clDta.Rez2 = ""
            clDta.Rez3 = ""
            clDta.Rez4 = ""
            clDta.Rez5 = ""
            ' konec matice předaných údajů
            Using sw As New StreamWriter(GCestaTemp & "NacistVypisProvedenehoOckovani.tmp", False, System.Text.Encoding.Default)
                sw.WriteLine(clDta.CestaData)
                sw.WriteLine(clDta.KartotekaMdb)
                sw.WriteLine(clDta.CestaCise)
                sw.WriteLine(clDta.CiselnikyMdb)
                sw.WriteLine(clDta.IdPacKar)
                sw.WriteLine(clDta.QCertSn)
                sw.WriteLine(clDta.PassWord)
                sw.WriteLine(clDta.VerzeDr)
                sw.WriteLine(clDta.CisloDokladu)
                sw.WriteLine(clDta.DruhDokladu)
                sw.WriteLine(clDta.IdDokladu)
                sw.WriteLine(clDta.DatumOd)
                sw.WriteLine(clDta.DatumDo)
                sw.WriteLine(clDta.NemocKod)
                sw.WriteLine(clDta.Rez1)
                sw.WriteLine(clDta.Rez2)
                sw.WriteLine(clDta.Rez3)
                sw.WriteLine(clDta.Rez4)
                sw.WriteLine(clDta.Rez5)
                sw.Close()
            End Using

            Return True
        Catch ex As Exception
            Logger.Error(ex)
            Call Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_NacistVypisProvedenehoOckovaniVstup_Tmp")
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Fills the given record from the tmp file, taking one line per field in the writer's order.
    ''' Each Peek check stops reading at end of file. A shorter file then leaves the remaining
    ''' fields at the values they had on entry, which are the defaults of the freshly created record
    ''' in the caller. A missing or unreadable file raises an exception, which is logged and
    ''' reported, and the method returns False.
    ''' </summary>
    Private Shared Function Nacteni_NacistVypisProvedenehoOckovaniVstup_Tmp(ByRef nacistVypisProvedenehoOckovaniVstup As TypNacistVypisProvedenehoOckovaniVstup) As Boolean
        Try
            Using sr As New StreamReader(GCestaTemp & "NacistVypisProvedenehoOckovani.tmp", System.Text.Encoding.Default)
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.CestaData = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.KartotekaMdb = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.CestaCise = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.CiselnikyMdb = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.IdPacKar = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.QCertSn = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.PassWord = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.VerzeDr = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.CisloDokladu = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.DruhDokladu = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.IdDokladu = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.DatumOd = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.DatumDo = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.NemocKod = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.Rez1 = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.Rez2 = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.Rez3 = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.Rez4 = sr.ReadLine
                If sr.Peek >= 0 Then nacistVypisProvedenehoOckovaniVstup.Rez5 = sr.ReadLine
                sr.Close()
            End Using
            Return True
        Catch ex As Exception
            Logger.Error(ex)
            Call Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_NacistVypisProvedenehoOckovaniVstup_Tmp")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Requires eight fields to be non-empty, as judged by Je_Text: both database paths and file
    ''' names, the patient ID, the certificate serial number, the password and the interface
    ''' version. It returns at the first missing one, so each call reports only one message. The
    ''' document, date, disease and reserve fields are not checked.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_NacistVypisProvedenehoOckovaniVstup(ByRef nacistVypisProvedenehoOckovaniVstup As TypNacistVypisProvedenehoOckovaniVstup) As Boolean
        Dim sOut As String = ""
        Try
            If Not Je_Text(nacistVypisProvedenehoOckovaniVstup.CestaData) Then
                sOut = "Schází cesta k databázovému souboru kartotéky !"
                Return False
            End If
            If Not Je_Text(nacistVypisProvedenehoOckovaniVstup.KartotekaMdb) Then
                sOut = "Schází název databázového souboru kartotéky !"
                Return False
            End If
            If Not Je_Text(nacistVypisProvedenehoOckovaniVstup.CestaCise) Then
                sOut = "Schází cesta k databázovému souboru číselníků !"
                Return False
            End If
            If Not Je_Text(nacistVypisProvedenehoOckovaniVstup.CiselnikyMdb) Then
                sOut = "Schází název databázového souboru číselníků !"
                Return False
            End If
            If Not Je_Text(nacistVypisProvedenehoOckovaniVstup.IdPacKar) Then
                sOut = "Schází ID pacienta !"
                Return False
            End If
            If Not Je_Text(nacistVypisProvedenehoOckovaniVstup.QCertSn) Then
                sOut = "Schází sériové číslo kvalifikovaného certifikátu !"
                Return False
            End If
            If Not Je_Text(nacistVypisProvedenehoOckovaniVstup.PassWord) Then
                sOut = "Schází přístupové heslo do SÚKL !"
                Return False
            End If
            If Not Je_Text(nacistVypisProvedenehoOckovaniVstup.VerzeDr) Then
                sOut = "Schází číslo verze datového rozhraní eOčkování !"
                Return False
            End If
            Return True
        Catch ex As Exception
            sOut = ex.Message
            Logger.Error(ex)
            Return False
        Finally
            If Je_Text(sOut) Then
                Call Zapis_Chyby_do_Answer_TMP(sOut, "Kontrola_Naplneni_NacistVypisProvedenehoOckovaniVstup")
            End If
        End Try
    End Function

    ''' <summary>
    ''' Entry point for the listing. It runs the steps in a fixed order, and each step ends the Sub
    ''' on failure after leaving an error report, so the request is sent only when every earlier
    ''' step succeeded.
    ''' </summary>
    Public Shared Sub NacistVypisProvedenehoOckovani()
        Try

            Dim fPacient As New TypPacientEOckovani
            Dim fPristUdaje As New TypPristupoveUdaje
            Dim fVstup As New TypNacistVypisProvedenehoOckovaniVstup

            'kontrola spojení na INTERNET
            If Not IsConnectionAvailable() Then
                Call Zapis_Chyby_do_Answer_TMP("Není připojení k Internetu!", "NacistVypisProvedenehoOckovani")
                Exit Sub
            End If

            ' Deletes the previous Answer.tmp before any step runs, so the answer present
            ' afterwards comes from this call alone.
            File_Kill(GCestaTemp & "Answer.tmp")

            'Generace_NacistVypisProvedenehoOckovaniVstup_Tmp
            If Not Generace_NacistVypisProvedenehoOckovaniVstup_Tmp() Then Exit Sub

            ' The tmp file is checked again after generation because in ZVb6 mode the generator
            ' writes nothing and simply returns True.
            If Not File_Exists(GCestaTemp & "NacistVypisProvedenehoOckovani.tmp") Then
                Call Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'NacistVypisProvedenehoOckovani.tmp' !", "NacistVypisProvedenehoOckovani")
                Exit Sub
            End If

            'Načtení vstupních údajů
            If Not Nacteni_NacistVypisProvedenehoOckovaniVstup_Tmp(fVstup) Then Exit Sub

            'Kontrola správné naplnění objektu pro vstup
            If Not Kontrola_Naplneni_NacistVypisProvedenehoOckovaniVstup(fVstup) Then Exit Sub

            ' The folder and file name are joined with Path.Combine, so the folder may be given
            ' with or without a trailing separator. The missing file's name is shown in upper case
            ' in the message.
            If Not File_Exists(Path.Combine(fVstup.CestaData, fVstup.KartotekaMdb)) = True Then
                Call Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor kartotéky:  '" & fVstup.KartotekaMdb.ToUpperInvariant() & "' !", "NacistVypisProvedenehoOckovani")
                Exit Sub
            End If
            If Not File_Exists(Path.Combine(fVstup.CestaCise, fVstup.CiselnikyMdb)) = True Then
                Call Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor číselníků:  '" & fVstup.CiselnikyMdb.ToUpperInvariant() & "' !", "NacistVypisProvedenehoOckovani")
                Exit Sub
            End If

            'Načtení údajů pacienta
            If Not Nacteni_Pacienta_Mdb(fVstup.CestaData, fVstup.KartotekaMdb, fVstup.IdPacKar, fPacient) Then
                Call Zapis_Chyby_do_Answer_TMP("Pacient nebyl nalezen ve Vaší kartotéce !", "ZalozitZaznamOckovani")
                Exit Sub
            End If

            'Načtení přístupových údajů
            If Not Nacteni_Pristupovych_Udaju(fVstup.CestaData, fVstup.KartotekaMdb, fVstup.QCertSn, fPristUdaje) Then
                Call Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně načíst přístupové údaje !", "NacistVypisProvedenehoOckovani")
                Exit Sub
            End If

            ' The password and interface version from the input file overwrite whatever
            ' Nacteni_Pristupovych_Udaju put into these fields, so the input file's values take
            ' precedence.
            fPristUdaje.Heslo = fVstup.PassWord
            fPristUdaje.Verze = fVstup.VerzeDr

            ' The result of the send is not checked here; anything it reports goes through its own
            ' path.
            Send_NacistVypisProvedenehoOckovani(fVstup, fPacient, fPristUdaje)


        Catch ex As Exception
            Logger.Error(ex)
            Call Zapis_Chyby_do_Answer_TMP(ex.Message, "NacistVypisProvedenehoOckovani")
        End Try
    End Sub

    '*******************************************************************************************************************************************
    '*******************************************************************************************************************************************
    '*******************************************************************************************************************************************
    ' načtení šarží vakcín
    '
    ' Cíl: Načtení šarží vakcín
    '
    '  INPUT pro eOčkování;
    ' "C:\Intel\elnoNor\eOckovani\Data\"		<-  CestaData
    ' "KartotekaI.mdb"		                    <-  KartotekaMdb
    ' "C:\Intel\elnoNor\eOckovani\Cise\"		<-  CestaCise
    ' "Ciselniky.mdb"												      <-  CiselnikyMdb
    ' 
    '   OUTPUT pro eOčkování:
    ' 
    '  INPUT pro MZ:

    '   OUTPUT pro MZ:
    ' 
    '*******************************************************************************************************************************************
    '*******************************************************************************************************************************************
    '*******************************************************************************************************************************************
    '*******************************************************************************************************************************************
    '*******************************************************************************************************************************************
    Private Shared Function Dej_PocetSarzi() As Long

        ' Counts the rows of EO_SARZE in the code-list database. A function typed Long turns
        ' Return Nothing into 0, so a missing table, an empty table and any error all give 0. The
        ' caller then sees any non-empty SÚKL list as larger and refreshes.
        Try
            If Existence_TABULKY(ConnStrCise(), "EO_SARZE") Then
                Using conn As New OleDbConnection(ConnStrCise)
                    conn.Open()
                    ' tabulka existuje
                    Dim Query As String = "SELECT EO_SARZE_ID FROM EO_SARZE"
                    Dim tblTest As DataTable = MakeDataTableBez(conn, Query)
                    ' With the null-conditional operator, a Nothing table makes the comparison
                    ' Nothing, which If treats as False, so that case also ends in 0.
                    If tblTest?.Rows.Count > 0 Then
                        Return tblTest?.Rows.Count
                    Else
                        Return Nothing
                    End If
                End Using
            Else
                ' tabulka neexistuje
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads DAT01 from the PARAM row whose S128_01 equals sitName; this holds the date stored at
    ''' the last batch refresh. A fixed early fallback date is returned when the row is missing, the
    ''' value fails Platne_Datum, or any error occurs. Because the fallback is early, any valid
    ''' later change date from SÚKL is newer and forces a refresh.
    ''' </summary>
    Private Shared Function Dej_DatumParam(sitName As String) As Date
        Try
            Using conn As New OleDbConnection(ConnStrKart)
                conn.Open()
                Dim Query As String = "SELECT DAT01 FROM PARAM WHERE S128_01=@s128_01"
                Dim tblTest As DataTable = MakeDataTableBez(conn, Query, New OleDbParameter() {New OleDbParameter("@s128_01", sitName)})
                If tblTest?.Rows.Count > 0 Then
                    If Platne_Datum(tblTest?.Rows(0)(0).ToString()) Then
                        Return Convert.ToDateTime(tblTest?.Rows(0)(0))
                    Else
                        Return DateSerial(1990, 1, 1)
                    End If
                Else
                    Return DateSerial(1990, 1, 1)
                End If
            End Using

        Catch ex As Exception
            Return DateSerial(1990, 1, 1)
        End Try
    End Function


    ''' <summary>
    ''' Downloads the full batch list from SÚKL, rebuilds EO_SARZE when the list is newer or larger
    ''' than the local copy, stores the refresh date in PARAM, and finally writes NOERRORS to
    ''' Answer.tmp. The input supplies the certificate serial number and the PARAM key under which
    ''' the date is kept.
    ''' </summary>
    Private Shared Sub Get_eOckovani_Sarze(ByRef outeOckovaniSarzeVstup As TypeOckovaniSarzeVstup)

        'Nastavení formátu tisku
        Dim cFont As Color = Color.White
        Dim pocetNovychSarzi As Long = 0
        Dim sSql As String = ""

        Try

            ' Both stored values are read before the download, so they describe the state before
            ' this refresh; they feed the refresh decision and the report.
            Dim posledniZaloha As Date = Dej_DatumParam(outeOckovaniSarzeVstup.ParamName)
            Dim pocetStaryuchSarzi As Long = Dej_PocetSarzi()

            ' The endpoint and certificate serial number are set on the shared Engine before the
            ' API call and stay set for later calls made through Engine.
            Engine.Engine.Prostredi = Engine.Endpoint.Produkce
            Engine.Engine.CertificateSerialNumber = outeOckovaniSarzeVstup.SuklSn
            Dim response As Entity.SarzeVakcin.SarzeResponse = Api.ApiSarzeVakcin.VsechnySarze()

            ' Each of the following checks exits early. On those paths Answer.tmp gets only the
            ' error, NOERRORS is not written and GFormCekej_Close is not called.
            If IsNothing(response) Then
                Call Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádný výsledek (response IsNothing).", "Get_eOckovani_Sarze")
                Exit Sub
            End If
            If Not IsNothing(response.ResponseError) Then
                Call Zapis_Chyby_do_Answer_TMP(response.ResponseError.PopisChyby.ToString(), "Get_eOckovani_Sarze")
                Exit Sub
            End If
            With response
                If IsNothing(.Celkem) Then
                    Call Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádný výsledek (Celkem IsNothing).", "Get_eOckovani_Sarze")
                    Exit Sub
                End If
                If IsNothing(.PosledniZmena) Then
                    Call Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádný výsledek (PosledniZmena IsNothing).", "Get_eOckovani_Sarze")
                    Exit Sub
                End If
                If IsNothing(.Sarze) Then
                    Call Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádný výsledek (šarže IsNothing).", "Get_eOckovani_Sarze")
                    Exit Sub
                End If
                If .Sarze.Count <= 0 Then
                    Call Zapis_Chyby_do_Answer_TMP("SÚKL nevrátil žádný výsledek (počet šarží = 0).", "Get_eOckovani_Sarze")
                    Exit Sub
                End If

                Dim posledniZmena As Date
                ' A change date that fails Platne_Datum is replaced by the current time, which is
                ' later than any earlier stored date and therefore leads to a refresh.
                If Platne_Datum(.PosledniZmena) Then posledniZmena = Convert.ToDateTime(.PosledniZmena) Else posledniZmena = Now()
                ' A refresh happens when SÚKL's change date is newer than the stored one, or when
                ' the local table has fewer rows than SÚKL returned. Example: same dates, 120
                ' local rows and 125 from SÚKL, so the table is rebuilt. With 125 on both sides
                ' and the same date, nothing is rewritten and the code goes straight to NOERRORS.
                If posledniZmena > posledniZaloha Or pocetStaryuchSarzi < .Sarze.Count Then
                    ' mazání
                    Using conn As New OleDbConnection(ConnStrCise)
                        conn.Open()

                        ' mazání
                        If Not Drop_Tbl_SQL(ConnStrCise, "EO_SARZE") Then
                            Call Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat tabulku šarží vakcín EO_SARZE", "Get_eOckovani_Sarze")
                            Exit Sub
                        End If

                        ' vytvoření nové tabulky 
                        sSql = "CREATE TABLE EO_SARZE (EO_SARZE_ID COUNTER CONSTRAINT EO_SARZE_ID PRIMARY KEY,
                              KODSUKL TEXT(7),NAZEV TEXT(128),SARZE TEXT(64),PROPUSTENODNE DATE,EXPIRACE DATE)"

                        ' vytvoření nové tabulky 
                        Using cmdTab As OleDbCommand = New OleDbCommand(sSql, conn)
                            ' Creates the table with an auto-number primary key EO_SARZE_ID and
                            ' text columns of 7, 128 and 64 characters plus two date columns.
                            ' DoEvents lets the UI process messages between the statements.
                            cmdTab.ExecuteNonQuery()
                            Application.DoEvents()
                        End Using

                        ' vytvoření indexů
                        sSql = "CREATE INDEX KODSUKL ON EO_SARZE(KODSUKL)"
                        ' Each data column gets its own index, named after the column; all five
                        ' are created before the first insert.
                        Using cmdInd As OleDbCommand = New OleDbCommand(sSql, conn)
                            cmdInd.ExecuteNonQuery()
                            Application.DoEvents()
                        End Using
                        ' vytvoření indexů
                        sSql = "CREATE INDEX NAZEV ON EO_SARZE(NAZEV)"
                        Using cmdInd As OleDbCommand = New OleDbCommand(sSql, conn)
                            cmdInd.ExecuteNonQuery()
                            Application.DoEvents()
                        End Using
                        ' vytvoření indexů
                        sSql = "CREATE INDEX SARZE ON EO_SARZE(SARZE)"
                        Using cmdInd As OleDbCommand = New OleDbCommand(sSql, conn)
                            cmdInd.ExecuteNonQuery()
                            Application.DoEvents()
                        End Using
                        ' vytvoření indexů
                        sSql = "CREATE INDEX PROPUSTENODNE ON EO_SARZE(PROPUSTENODNE)"
                        Using cmdInd As OleDbCommand = New OleDbCommand(sSql, conn)
                            cmdInd.ExecuteNonQuery()
                            Application.DoEvents()
                        End Using
                        ' vytvoření indexů
                        sSql = "CREATE INDEX EXPIRACE ON EO_SARZE(EXPIRACE)"
                        Using cmdInd As OleDbCommand = New OleDbCommand(sSql, conn)
                            cmdInd.ExecuteNonQuery()
                            Application.DoEvents()
                        End Using

                        ' OleDb binds parameters by position, not by name, so the AddWithValue
                        ' calls must keep the same order as the placeholders in this INSERT.
                        sSql = "INSERT INTO EO_SARZE (KODSUKL,NAZEV,SARZE,PROPUSTENODNE,EXPIRACE) VALUES (@kodsukl,@nazev,@sarze,@propustenodne,@expirace)"
                        For i As Int32 = 0 To .Sarze.Count - 1
                            ' Every batch is inserted with a new command on the one open
                            ' connection, and DoEvents runs after each row so the UI stays
                            ' responsive during long lists.
                            Using cmdIns As OleDbCommand = New OleDbCommand(sSql, conn)
                                cmdIns.Parameters.AddWithValue("@kodsukl", .Sarze(i).KodSukl.ToSql())
                                cmdIns.Parameters.AddWithValue("@nazev", .Sarze(i).Nazev.ToSql())
                                cmdIns.Parameters.AddWithValue("@sarze", .Sarze(i).Sarze.ToSql())
                                cmdIns.Parameters.AddWithValue("@propustenodne", .Sarze(i).PropustenoDne)
                                cmdIns.Parameters.AddWithValue("@expirace", .Sarze(i).Expirace)

                                cmdIns.ExecuteNonQuery()
                                Application.DoEvents()
                            End Using
                        Next
                    End Using

                    ' spočtení nového počtu šarží
                    pocetNovychSarzi = Dej_PocetSarzi()

                    Dim datNovyPosledniZaloha As Date
                    ' uložení nového datumu
                    If posledniZmena > posledniZaloha Then datNovyPosledniZaloha = posledniZmena Else datNovyPosledniZaloha = posledniZaloha
                    Using conn1 As New OleDbConnection(ConnStrKart)
                        conn1.Open()

                        ' The first PARAM row with this S128_01 key is updated; if there is none,
                        ' a new row is inserted. The date is passed as day.month.year text.
                        sSql = "SELECT PARAM_ID FROM PARAM WHERE S128_01=@s128_01"
                        Dim tblTest As DataTable = MakeDataTableBez(conn1, sSql, New OleDbParameter() {New OleDbParameter("@s128_01", outeOckovaniSarzeVstup.ParamName)})
                        If tblTest?.Rows.Count > 0 Then
                            ' update
                            sSql = "UPDATE PARAM SET S128_01=@s128_01,DAT01=@dat01 WHERE PARAM_ID=@param_id"
                            If Execute_SqlBez(conn1, sSql, New OleDbParameter() {New OleDbParameter("@s128_01", outeOckovaniSarzeVstup.ParamName),
                                    New OleDbParameter("@dat01", datNovyPosledniZaloha.ToString("dd.MM.yyyy")),
                                    New OleDbParameter("@param_id", tblTest?.Rows(0)(0))}) <= 0 Then
                                ' A failed update or insert is signalled only by Beep. Processing
                                ' continues and NOERRORS is still written afterwards.
                                Beep()
                            End If
                        Else
                            ' insert
                            sSql = "INSERT INTO PARAM (S128_01,DAT01) VALUES (@s128_01, @dat01)"
                            If Not Insert_SqlBez(conn1, sSql, New OleDbParameter() {New OleDbParameter("@s128_01", outeOckovaniSarzeVstup.ParamName),
                                        New OleDbParameter("@dat01", datNovyPosledniZaloha.ToString("dd.MM.yyyy"))}) Then
                                Beep()
                            End If
                        End If
                    End Using
                    ' -----------------------------------------------------------------------------------------------------------------------------
                    ' HLÁŠENÍ
                    ' -----------------------------------------------------------------------------------------------------------------------------
                    If GlobalParams.HlaAll Then
                        Dim tisk1 As String = "  ---------------------  ODESLÁNO:  ----------------------------" & vbCrLf
                        tisk1 = RtbStr(tisk1, "Cesta data", GCestaData)
                        tisk1 = RtbStr(tisk1, "Kartotéka mdb", GKartotekaMdb)
                        tisk1 = RtbStr(tisk1, "Cesta číselníky", GCestaCise)
                        tisk1 = RtbStr(tisk1, "Číselníky mdb", GCiselnikyMdb)
                        tisk1 = RtbStr(tisk1, "SN SÚKL certifikátu", outeOckovaniSarzeVstup.SuklSn)
                        tisk1 = RtbStr(tisk1, "PARAM S128_01", outeOckovaniSarzeVstup.ParamName)

                        tisk1 = tisk1 & "  ---------------------  PŘIJATO:   ----------------------------" & vbCrLf
                        tisk1 = RtbStr(tisk1, "Datum poslední změny SÚKL", posledniZmena.ToString("dd.MM.yyyy"))
                        tisk1 = RtbStr(tisk1, "Datum z parametrů", posledniZaloha.ToString("dd.MM.yyyy"))
                        tisk1 = RtbStr(tisk1, "Celkem načtených šarží ze SÚKL", .Celkem)
                        tisk1 = RtbStr(tisk1, "Celkem starých šarží", pocetStaryuchSarzi)
                        tisk1 = RtbStr(tisk1, "Celkem nových šarží", pocetNovychSarzi)
                        ShowFormRtbTest("načtení šarží vakcín ...", tisk1, cFont)
                    End If
                End If
            End With
            ' -----------------------------------------------------------------------------------------------------------------------------
            ' Kontrola odeslání
            ' -----------------------------------------------------------------------------------------------------------------------------
            Using TBohranAnswer As New StreamWriter(GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                Call Pis_Answer(TBohranAnswer, "NOERRORS")
                TBohranAnswer.Close()
            End Using
            GFormCekej_Close()
        Catch ex As Exception
            ' An exception at any step is logged and reported. NOERRORS is not written, and a
            ' table that was already dropped may be left empty or partly filled.
            Logger.Error(ex)
            Call Zapis_Chyby_do_Answer_TMP(ex.Message, "Get_eOckovani_Sarze")
        End Try
    End Sub


    ''' <summary>
    ''' Writes the six-line input file eOckovaniSarze.tmp: data path, card database name, code-list
    ''' path and name, certificate serial line, and a message header. The card database name uses
    ''' the same Medical mapping as the listing input, with an empty line for unknown values. In
    ''' ZVb6 mode nothing is written and True is returned; on an exception the error is logged and
    ''' reported, and False is returned.
    ''' </summary>
    Private Shared Function Generace_eOckovani_SarzeVstup_Tmp() As Boolean
        Try
            ' Pro testování v VB6 - Funkce se nevolá !
            If GlobalParams.ZVb6 Then
                Return True
            End If

            Using TBohran As New StreamWriter(GCestaTemp & "eOckovaniSarze.tmp", False, System.Text.Encoding.Default)
                TBohran.WriteLine(GCestaData)                             ' Cesta ke kartotéce z pohledu dodavatele
                If Medical = 1 Then
                    TBohran.WriteLine("KartotekaD.mdb")                   ' Název kartotéky pokud dodavatel, pak D varianta
                ElseIf Medical = 2 Then
                    TBohran.WriteLine("KartotekaI.mdb")                   ' I varianta
                ElseIf Medical = 3 Then
                    TBohran.WriteLine("KartotekaS.mdb")                   ' Název kartotéky dle požadavku
                ElseIf Medical = 4 Then
                    TBohran.WriteLine("KartotekaG.mdb")
                ElseIf Medical = 5 Then
                    TBohran.WriteLine("KartotekaP.mdb")
                ElseIf Medical = 6 Then
                    TBohran.WriteLine("KartotekaP.mdb")
                Else
                    TBohran.WriteLine("")
                End If
                TBohran.WriteLine(GCestaCise)                           ' Cesta ke kartotéce z pohledu dodavatele
                TBohran.WriteLine("Ciselniky.mdb")                      ' Název kartotéky
                TBohran.WriteLine("<SUKL_CERT_SN>")                     ' SN
                ' The header joins the fixed command word GETEOCKOVANISARZE with the machine name
                ' from GetComputerName, so files from different computers carry different headers.
                TBohran.WriteLine("GETEOCKOVANISARZE" & GetComputerName())      ' hlavička zprávy
                TBohran.Close()
            End Using

            Return True
        Catch ex As Exception
            Logger.Error(ex)
            Call Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_eOckovani_SarzeVstup_Tmp")
            Return False
        End Try
    End Function

End Class
End Namespace
