' Builds an electronic prescription request, signs it as XML and sends it to the CUER prescription
' service, then records the outcome in a text answer file and in an OLE DB database. Send_eRecept
' drives one run. Nacteni_geReceptu reads a line-per-field input file (eRecept.tmp) into the
' shared Lok_eRecept record, and Kontrola_Naplneni_eReceptu checks and normalises it. Fill_Xml
' maps the record onto the generated request types, SerializeToXml and doXmlSign produce the
' signed document, and SendXML posts it and copies the reply into Lok_Answer through
' Naplneni_Answer. Zapis_Answer_TMP and Zapis_do_MDB then read both shared records, so they run
' only after the reply has been copied. Every failing step writes its message to Answer.tmp
' through Zapis_Chyby_do_Answer_TMP, and a later write replaces an earlier one.
Imports System.IO
Imports System.Resources
Imports System.Xml.Serialization
Imports System.Xml
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography.Pkcs
Imports System.Text
Imports System.Runtime.InteropServices

Imports System.Data.OleDb
Imports System.Xml.Serialization.XmlSerializer
Imports System.Net
Imports Microsoft.VisualBasic

''' <summary>
''' The working members are Shared and keep one prescription and one reply in the Shared fields
''' below, so two sends at the same moment would share that state. The three instance methods
''' doXmlVerify, CreateExternalSignature and VerifySignedMessage are the only members that need an
''' object of this class.
''' </summary>
Public Class eRecept

    ''' <summary>
    ''' Caller label handed to Open_Dbs and Close_Dbs together with the routine name "Send_Recept".
    ''' This class only passes the text on and never reads it.
    ''' </summary>
    Private Const Nazev_FMC As String = "Cls2_eRecept"


    ''' <summary>
    ''' Win32 certificate picker from cryptui.dll. It receives a store handle and shows that store's
    ''' certificates. The return value is a pointer to the chosen certificate context, or
    ''' IntPtr.Zero when the user cancels, which doSelectCertificate checks before wrapping it. Auto
    ''' lets the runtime choose the Unicode entry point for the two prompt strings.
    ''' </summary>
    Private Declare Auto Function CryptUIDlgSelectCertificateFromStore Lib "cryptui.dll" _
                                  (ByVal hCertStore As IntPtr,
                                  ByVal hwnd As IntPtr,
                                  ByVal pwszTitle As String,
                                  ByVal pwszDisplayString As String,
                                  ByVal dwDontUseColumn As Integer,
                                  ByVal dwFlags As Integer, ByVal pvReserved As IntPtr) As IntPtr

    ''' <summary>
    ''' The prescription being sent. Nacteni_geReceptu or Naplneni_eReceptu fill it,
    ''' Kontrola_Naplneni_eReceptu shortens and normalises it in place, and Fill_Xml,
    ''' Zapis_Answer_TMP and Zapis_do_MDB read it. The reset and the readers index PLP_(0) and
    ''' PLP_(1) directly, so Send_eRecept prepares Doklad_ before anything else runs.
    ''' </summary>
    Private Shared Lok_eRecept As Mod2_Dekl.gTyp_eRecept = Nothing
    ''' <summary>
    ''' The service reply as copied by Naplneni_Answer. Its LP_ slots line up index by index with
    ''' the medicine slots of Lok_eRecept. Zapis_Answer_TMP and Zapis_do_MDB read slot 1 only for a
    ''' ready-made (type "0") prescription.
    ''' </summary>
    Private Shared Lok_Answer As Mod2_Dekl.gTyp_Answer = Nothing

    ''' <summary>
    ''' The request element of ZalozitPredpis, named as CUERLekar writes it on the wire.
    ''' </summary>
    Private Shared ReadOnly Koren_ZalozeniPredpisuDotaz As New XmlRootAttribute("ZalozeniPredpisuDotaz") With {.Namespace = "http://www.sukl.cz/erp/201704"}

    ''' <summary>
    ''' Entry point for one complete send. Each step is nested under the success of the one before,
    ''' so the first failure ends the run. Failures of the file and folder steps get a specific
    ''' message here, while the inner calls (Generace_eReceptu, Nacteni_geReceptu, doCUERLekar)
    ''' write their own. Nothing is returned: the outcome is in Answer.tmp, in the ERECEPTY table
    ''' and, outside gzVB6 mode, in a message box.
    ''' </summary>
    Public Shared Sub Send_eRecept()
        Dim Prom_Str As String
        Dim Prom_Ok As Boolean
        ' Initialize runs on both shared records before any code indexes PLP_, LP_ or Chyba_.
        ' Vynulovani_eReceptu, Vynulovani_Answ and the readers all address those arrays by fixed
        ' index.
        Lok_eRecept.Doklad_.Initialize()
        Lok_Answer.Doklad_.Initialize()

        ' The reply record is prepared on every run, even though it is filled only after a
        ' successful send, so a failed run never sees a reply left from an earlier one.
        Lok_Answer.Initialize()

        ' Generace_eReceptu builds a sample prescription of type "0" and writes it to the temp
        ' eRecept.tmp. Under gzVB6 it returns True at once without writing anything, so in that
        ' mode the caller must have placed the file there beforehand.
        If Generace_eReceptu("0") Then
            ' The existence check is needed because Generace_eReceptu can return True under gzVB6
            ' without creating the file.
            If File_Exists(gCestaTemp & "eRecept.tmp") Then
                ' The eRecepty folder is created on first use. The input file is then copied into
                ' it, and the copy is the one this run actually reads.
                If Vytvoreni_Adresare_ERP(gCestaeRecepty) Then
                    ' The copy overwrites any eRecept.tmp already in the folder (third argument
                    ' True), so a rerun does not fail on a leftover file.
                    If File_Copy(gCestaTemp & "eRecept.tmp", gCestaeRecepty & "eRecept.tmp", True) Then
                        ' Old XML output is removed before doXmlSign saves the new signed document
                        ' under its timestamped name.
                        If File_Delete_Ext(gCestaeRecepty, "*.xml") Then
                            ' The copy in the eRecepty folder is read, not the temp original.
                            ' Nacteni_geReceptu also validates and, on success, sets gCestaCise,
                            ' gCestaData and gNazevMDB, which both Open_Dbs calls below depend on.
                            ' A False here already has its message written, so there is no Else.
                            If Nacteni_geReceptu(gCestaeRecepty & "eRecept.tmp") Then
                                ' otevření databáze kartotéky
                                Prom_Ok = Open_Dbs(gDbsKart, gCestaData & gNazevMDB, Nazev_FMC, "Send_Recept", False)
                                ' gDbsKart has to be open before doCUERLekar, because Zapis_do_MDB
                                ' inserts through that connection at the end of the send.
                                If Prom_Ok Then
                                    ' otevření databáze číselníků
                                    Prom_Ok = Open_Dbs(gDbsCise, gCestaCise & "Ciselniky.mdb", Nazev_FMC, "Send_Recept", False)
                                    ' The catalogue database is opened only after the card file.
                                    ' When both are open they are closed in reverse order once the
                                    ' send has finished.
                                    If Prom_Ok Then
                                        ' File name for the signed XML: "eRecept", then 14 digits
                                        ' for year, month, day, hour, minute and second, then
                                        ' ".xml". doXmlSign saves under this global, so it must be
                                        ' set before doCUERLekar. Two runs within the same second
                                        ' produce the same name.
                                        gNazSoubERP = "eRecept" & Now().ToString("yyyyMMddHHmmss") & ".xml"

                                        ' Fills, signs, sends and records. The result is True only
                                        ' when Zapis_do_MDB has written the ERECEPTY rows.
                                        Prom_Ok = doCUERLekar()

                                        ' On False the reason is already in Answer.tmp, and
                                        ' nothing more is shown here.
                                        If Prom_Ok Then
                                            ' The success box is shown only outside gzVB6 mode.
                                            ' Errors still reach Answer.tmp in either mode.
                                            If Not gzVB6 Then
                                                Prom_Str = "PriroFen - eRecept byl úspěšně vytvořen !"

                                                ' vytvoření okna s hlášenim
                                                MessageBox.Show(Prom_Str, "  Vytvoření eReceptu ...",
                                                                MessageBoxButtons.OK,
                                                                MessageBoxIcon.Information,
                                                                MessageBoxDefaultButton.Button1)
                                            End If
                                        End If

                                        ' zavření databáze číselníků
                                        Call Close_Dbs(gDbsCise, Nazev_FMC, "Send_Recept", False)

                                        ' zavření databáze kartotéky pacientů
                                        Call Close_Dbs(gDbsKart, Nazev_FMC, "Send_Recept", False)

                                    Else
                                        ' Reached only when the card file opened but the catalogue
                                        ' database did not.
                                        Call Zapis_Chyby_do_Answer_TMP("Nepodařila se otevřít databáze číselníků !")
                                    End If

                                Else
                                    ' Reached when the card file, whose path comes from the input
                                    ' file through gCestaData and gNazevMDB, cannot be opened.
                                    Call Zapis_Chyby_do_Answer_TMP("Nepodařila se otevřít kartotéka pacientů !")
                                End If
                            End If
                        Else
                            ' Reached when File_Delete_Ext reports that the old XML files could
                            ' not be removed.
                            Call Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat staré soubory eRecept*.XML !")
                        End If
                    Else
                        ' Reached when the input file exists in the temp folder but cannot be
                        ' copied into the eRecepty folder.
                        Call Zapis_Chyby_do_Answer_TMP("Nepodařilo se zkopírovat vstupní soubor:  'eRecept.tmp' !")
                    End If
                Else
                    ' Reached when the eRecepty folder neither exists nor can be created.
                    Call Zapis_Chyby_do_Answer_TMP("Nepodařilo se vytvořit složku eRecepty !")
                End If
            Else
                ' Reached when Generace_eReceptu succeeded but the temp input file is missing,
                ' which can happen under gzVB6.
                Call Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'eRecept.tmp' !")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns Lok_eRecept into a signed request and hands it to SendXML. The certificate comes from
    ''' the Windows picker when gAnoCert is set, and otherwise from the current user's store by the
    ''' serial number given in the input file. If signing fails, control leaves the Try without a
    ''' Return and the function yields its default value, False; doXmlSign has already written the
    ''' reason.
    ''' </summary>
    Private Shared Function doCUERLekar() As Boolean
        Dim eReceptXml As String = Nothing
        Dim Certificate As X509Certificate2 = Nothing
        Dim CertificateSign As X509Certificate2 = Nothing
        Dim xmlDoc As New XmlDocument

        ' Fill_Xml copies the checked fields into the generated request types. The shared field is
        ' passed ByRef, so Fill_Xml works on the same record.
        Dim zalozeni As zalozeni_predpisu_erp_dotaz_type = Fill_Xml(Lok_eRecept)

        ' SerializeToXml produces indented UTF-8 text whose root is ZalozeniPredpisuDotaz in the
        ' schema namespace, with no XML declaration.
        eReceptXml = SerializeToXml(zalozeni)

        Try
            ' The text is loaded into a DOM because SignedXml works on an XmlDocument and the
            ' signature is appended to its root element.
            xmlDoc.LoadXml(eReceptXml)

            ' The serializer output has no declaration, so one is inserted before the root.
            ' Canonical XML leaves the declaration out, so inserting it does not change the
            ' digest.
            Dim decl As XmlDeclaration = xmlDoc.CreateXmlDeclaration("1.0", "UTF-8", Nothing)
            Dim root As XmlElement = xmlDoc.DocumentElement
            xmlDoc.InsertBefore(decl, root)


            ' gAnoCert chooses interactive selection. The other branch needs no user action and
            ' relies on CertSN_, which Kontrola_Naplneni_eReceptu already required and checked
            ' against the store.
            If gAnoCert Then
                ' Returns Nothing when the user cancels the dialog, and then the Else branch
                ' writes a message.
                Certificate = doSelectCertificate()
                If Not IsNothing(Certificate) Then
                    ' Signing saves the document to disk first, so the eRecepty folder holds the
                    ' signed XML even if the send that follows fails.
                    If doXmlSign(Certificate, xmlDoc) Then

                        ' Send the XML document
                        Return SendXML(xmlDoc)
                    End If
                Else
                    ' A cancelled dialog leaves doSelectCertificate silent, so this is the message
                    ' that reaches Answer.tmp.
                    Call Zapis_Chyby_do_Answer_TMP("Nebyl vybrán žádný certifikát,  eRecept nemohl být vytvořen ...")
                    Return False
                End If
            Else

                ' Find certificate by serial number
                CertificateSign = FindCertificateBySerialNumber(Lok_eRecept.CertSN_)
                ' FindCertificateBySerialNumber has already written its own message when it
                ' returns Nothing. The message below then replaces it, because each write
                ' overwrites Answer.tmp.
                If Not IsNothing(CertificateSign) Then

                    ' Sign the XML document
                    If doXmlSign(CertificateSign, xmlDoc) Then
                        ' Send the XML document
                        Return SendXML(xmlDoc)
                    End If
                Else
                    Call Zapis_Chyby_do_Answer_TMP("Nebyl vybrán žádný certifikát, eRecept nemohl být vytvořen ...")
                    Return False

                End If
            End If

        Catch ex As Exception
            ' Covers DOM loading, certificate lookup and anything SendXML or doXmlSign let
            ' through. The routine name is prefixed so the source can be told apart in Answer.tmp.
            Call Zapis_Chyby_do_Answer_TMP("doCUERLekar:  " & vbCrLf & ex.Message.ToString)
            Return False

        End Try


    End Function


    ''' <summary>
    ''' Records the sent prescription and the service reply in the ERECEPTY table through gDbsKart,
    ''' one row per medicine. There is always a row for slot 0, and a second row for slot 1 when the
    ''' type is "0" and a second medicine name is present. Each row repeats the certificate, doctor,
    ''' patient and message data and adds that slot's medicine and reply identifiers. The two
    ''' inserts are separate commands with no transaction, so a failure on the second leaves the
    ''' first row in place.
    ''' </summary>
    Private Shared Function Zapis_do_MDB() As Boolean
        Dim MyOLECmd As New OleDbCommand
        Dim PomStr As String

        ' The connection must already be open; Send_eRecept opens it before doCUERLekar and closes
        ' it afterwards.
        MyOLECmd.Connection = gDbsKart

        Try
            ' vložení 1.dokladu
            PomStr = "INSERT INTO ERECEPTY (CERTSN" 'sériové číslo použitého certifikátu
            PomStr = PomStr & ",CERTSUBJ" 'vlastník použitého certifikátu
            PomStr = PomStr & ",ID_LEKARE" ' odpovědný ošetřující lékař připisující LP
            PomStr = PomStr & ",ID_ZPRAVY" ' globálně unikátní UUID
            PomStr = PomStr & ",KOD_PRACOVISTE" ' kód pracoviště lékaře
            PomStr = PomStr & ",DAT_ODE" ' datum odeslaní eReceptu
            PomStr = PomStr & ",ICZ" ' ičz lékaře
            PomStr = PomStr & ",ICP" ' ičp lékaře
            PomStr = PomStr & ",RC" ' rodné číslo pacienta
            PomStr = PomStr & ",PRI" ' příjmení pacienta
            PomStr = PomStr & ",JME" ' jméno pacienta
            PomStr = PomStr & ",ID_LP_ZDROJ" ' ID_LP_ZDROJ   ''1.LP
            PomStr = PomStr & ",DAT_VYS" ' datum vystavení LP
            PomStr = PomStr & ",DAT_PLA" ' datum platnosti LP
            PomStr = PomStr & ",KOD" ' kód
            PomStr = PomStr & ",NAZEV" ' název
            PomStr = PomStr & ",MNOZ" ' množství
            PomStr = PomStr & ",ANSW_DO_ID_DOKLADU" ' ID_DOKLADU   ''Param.přijmutý dokladu 
            PomStr = PomStr & ",ANSW_DO_ID_LP_ZDROJ" ' ID_LP_ZDROJ   ''Param.přijmutý LP
            PomStr = PomStr & ",ANSW_DO_ID_LP" ' ID_LP   ''Param.přijmutý ID LP
            PomStr = PomStr & ",ANSW_CH_KOD" ' chybový kód
            PomStr = PomStr & ",ANSW_ZP_ID_ZPRAVY" ' globální id zprávy této odpovědi
            PomStr = PomStr & ",ANSW_ZP_ID_PODANI" ' globální id zprávy, které se odpověď týká
            PomStr = PomStr & ",ANSW_ZP_PRIJATO" ' datum přijetí eReceptu
            PomStr = PomStr & ",TYPRCP" ' typ receptu
            PomStr = PomStr & ",POMTYP" ' pomocný typ zdali je dočítáno hotový nebo míchaný
            PomStr = PomStr & ",REZ1" ' rezerva
            PomStr = PomStr & ",REZ2" ' rezerva
            PomStr = PomStr & ",REZ3" ' rezerva
            PomStr = PomStr & ",REZ4" ' rezerva
            PomStr = PomStr & ") VALUES ("
            ' Text values are wrapped in single quotes around MyStr(..., True). Dates and numbers
            ' go through DateNull_DoTbl and NumNull_DoTbl, which supply their own literal text, so
            ' they get no quotes here.
            PomStr = PomStr & "'" & MyStr(Lok_eRecept.CertSN_, True) & "',"

            PomStr = PomStr & "'" & MyStr(Lok_eRecept.CertSubj_, True) & "',"

            PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.Predepisujici_.Lekar_, True) & "',"

            PomStr = PomStr & "'" & MyStr(Lok_eRecept.Zprava_.ID_Zpravy_, True) & "',"

            PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.Predepisujici_.PZS_, True) & "',"

            ' DAT_ODE is the time of recording on this machine. The reply's reception date goes
            ' into ANSW_ZP_PRIJATO further on.
            PomStr = PomStr & DateNull_DoTbl(Now.ToString("dd.MM.yyyy")) & ","

            PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.Predepisujici_.ICZ_, True) & "',"

            PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.Predepisujici_.ICP_, True) & "',"

            ' RC receives the insured-person number as read from the input file. Only the request
            ' sent to the service has it passed through Bez_Lomitka.
            PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.Pacient_.CP_, True) & "',"

            PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.Pacient_.Prijmeni_, True) & "',"

            PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.Pacient_.Jmena_, True) & "',"

            ' hotový nebo míchaný
            PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.PLP_(0).ID_LP_Zdroj_, True) & "',"

            ' DatumVystaveni_ holds yyyy-MM-dd text after Nacteni_geReceptu. CDate parses it back,
            ' and it is reformatted as dd.MM.yyyy before DateNull_DoTbl.
            PomStr = PomStr & DateNull_DoTbl(CDate(Lok_eRecept.Doklad_.DatumVystaveni_).ToString("dd.MM.yyyy")) & ","

            PomStr = PomStr & DateNull_DoTbl(CDate(Lok_eRecept.Doklad_.PlatnostDo_).ToString("dd.MM.yyyy")) & ","

            ' Type "0" stores the registered product's code, name and numeric quantity. Any other
            ' type stores the compounded product's component code, its name and the quantity as
            ' quoted text.
            If Lok_eRecept.TypRCP_ = "0" Then

                PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.PLP_(0).HVLPReg_.Kod_, True) & "',"

                PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.PLP_(0).HVLPReg_.Nazev_, True) & "',"

                PomStr = PomStr & NumNull_DoTbl(Lok_eRecept.Doklad_.PLP_(0).Mnozstvi_) & ","
            Else
                PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.PLP_(0).IPLP_.Slozka_HVLPReg_, True) & "',"

                PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.PLP_(0).IPLP_.Nazev_, True) & "',"

                PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.PLP_(0).Mnozstvi_, True) & "',"
            End If

            ' 1.LP
            PomStr = PomStr & "'" & MyStr(Lok_Answer.Doklad_.ID_Dokladu_, True) & "',"

            ' The reply's LP_(0) is the first LP entry the service returned. Its source id can be
            ' compared with the ID_LP_ZDROJ written a few values earlier.
            PomStr = PomStr & "'" & MyStr(Lok_Answer.Doklad_.LP_(0).ID_LP_Zdroj_, True) & "',"

            PomStr = PomStr & "'" & MyStr(Lok_Answer.Doklad_.LP_(0).ID_LP_, True) & "',"

            ' Chyba_(0) is the first error in the reply, not an error tied to this medicine. It is
            ' empty when the reply had none, because Vynulovani_Answ cleared it.
            PomStr = PomStr & "'" & MyStr(Lok_Answer.Chyba_(0).Kod_, True) & "',"

            PomStr = PomStr & "'" & MyStr(Lok_Answer.Zprava_.ID_Zpravy_, True) & "',"

            PomStr = PomStr & "'" & MyStr(Lok_Answer.Zprava_.ID_Podani_, True) & "',"

            ' Prijato_ was stored as dd.MM.yyyy text, so CDate and the same format give the same
            ' day back for DateNull_DoTbl.
            PomStr = PomStr & DateNull_DoTbl(CDate(Lok_Answer.Zprava_.Prijato_).ToString("dd.MM.yyyy")) & ","

            ' TYPRCP goes in through NumNull_DoTbl, so the column receives the type as a number
            ' rather than as quoted text.
            PomStr = PomStr & NumNull_DoTbl(Lok_eRecept.TypRCP_) & ","

            PomStr = PomStr & NumNull_DoTbl("") & ","

            ' The four reserve columns always receive empty text.
            PomStr = PomStr & "'','','','')"

            ' zapsání do tabulky
            MyOLECmd.CommandText = PomStr
            ' ExecuteNonQuery throws on any SQL or connection error. The Catch then ends the
            ' function before the second row is attempted.
            MyOLECmd.ExecuteNonQuery()


            ' vložení 2.dokladu
            If Lok_eRecept.TypRCP_ = "0" And Je_Text(Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.Nazev_) Then

                ' Same 30-column list as the first insert. The values differ only in the medicine
                ' slot and in the use of LP_(1) and Chyba_(1).
                PomStr = "INSERT INTO ERECEPTY (CERTSN" 'sériové číslo použitého certifikátu
                PomStr = PomStr & ",CERTSUBJ" 'vlastník použitého certifikátu
                PomStr = PomStr & ",ID_LEKARE" ' odpovědný ošetřující lékař připisující LP
                PomStr = PomStr & ",ID_ZPRAVY" ' globálně unikátní UUID
                PomStr = PomStr & ",KOD_PRACOVISTE" ' kód pracoviště lékaře
                PomStr = PomStr & ",DAT_ODE" ' datum odeslaní eReceptu
                PomStr = PomStr & ",ICZ" ' ičz lékaře
                PomStr = PomStr & ",ICP" ' ičp lékaře
                PomStr = PomStr & ",RC" ' rodné číslo pacienta
                PomStr = PomStr & ",PRI" ' příjmení pacienta
                PomStr = PomStr & ",JME" ' jméno pacienta
                PomStr = PomStr & ",ID_LP_ZDROJ" ' ID_LP_ZDROJ   ''2.LP
                PomStr = PomStr & ",DAT_VYS" ' datum vystavení LP
                PomStr = PomStr & ",DAT_PLA" ' datum platnosti LP
                PomStr = PomStr & ",KOD" ' kód
                PomStr = PomStr & ",NAZEV" ' název
                PomStr = PomStr & ",MNOZ" ' množství
                PomStr = PomStr & ",ANSW_DO_ID_DOKLADU" ' ID_DOKLADU   ''Param.přijmutý dokladu 
                PomStr = PomStr & ",ANSW_DO_ID_LP_ZDROJ" ' ID_LP_ZDROJ   ''Param.přijmutý LP
                PomStr = PomStr & ",ANSW_DO_ID_LP" ' ID_LP   ''Param.přijmutý ID LP
                PomStr = PomStr & ",ANSW_CH_KOD" ' chybový kód
                PomStr = PomStr & ",ANSW_ZP_ID_ZPRAVY" ' globální id zprávy této odpovědi
                PomStr = PomStr & ",ANSW_ZP_ID_PODANI" ' globální id zprávy, které se odpověď týká
                PomStr = PomStr & ",ANSW_ZP_PRIJATO" ' datum přijetí eReceptu
                PomStr = PomStr & ",TYPRCP" ' typ receptu
                PomStr = PomStr & ",POMTYP" ' pomocný typ zdali je dočítáno hotový nebo míchaný
                PomStr = PomStr & ",REZ1" ' rezerva
                PomStr = PomStr & ",REZ2" ' rezerva
                PomStr = PomStr & ",REZ3" ' rezerva
                PomStr = PomStr & ",REZ4" ' rezerva
                PomStr = PomStr & ") VALUES ("
                ' Certificate, doctor, message and patient values are repeated unchanged, so both
                ' rows of one prescription share ID_ZPRAVY.
                PomStr = PomStr & "'" & MyStr(Lok_eRecept.CertSN_, True) & "',"

                PomStr = PomStr & "'" & MyStr(Lok_eRecept.CertSubj_, True) & "',"

                PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.Predepisujici_.Lekar_, True) & "',"

                PomStr = PomStr & "'" & MyStr(Lok_eRecept.Zprava_.ID_Zpravy_, True) & "',"

                PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.Predepisujici_.PZS_, True) & "',"

                PomStr = PomStr & DateNull_DoTbl(Now.ToString("dd.MM.yyyy")) & ","

                PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.Predepisujici_.ICZ_, True) & "',"

                PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.Predepisujici_.ICP_, True) & "',"

                PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.Pacient_.CP_, True) & "',"

                PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.Pacient_.Prijmeni_, True) & "',"

                PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.Pacient_.Jmena_, True) & "',"

                ' hotový nebo míchaný
                PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.PLP_(1).ID_LP_Zdroj_, True) & "',"

                ' The issue and validity dates are the same for both rows, because they belong to
                ' the whole document.
                PomStr = PomStr & DateNull_DoTbl(CDate(Lok_eRecept.Doklad_.DatumVystaveni_).ToString("dd.MM.yyyy")) & ","

                PomStr = PomStr & DateNull_DoTbl(CDate(Lok_eRecept.Doklad_.PlatnostDo_).ToString("dd.MM.yyyy")) & ","

                PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.Kod_, True) & "',"

                PomStr = PomStr & "'" & MyStr(Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.Nazev_, True) & "',"

                ' This second row is only built for type "0", so the quantity here always goes
                ' through NumNull_DoTbl.
                PomStr = PomStr & NumNull_DoTbl(Lok_eRecept.Doklad_.PLP_(1).Mnozstvi_) & ","

                ' 2.LP
                PomStr = PomStr & "'" & MyStr(Lok_Answer.Doklad_.ID_Dokladu_, True) & "',"

                PomStr = PomStr & "'" & MyStr(Lok_Answer.Doklad_.LP_(1).ID_LP_Zdroj_, True) & "',"

                PomStr = PomStr & "'" & MyStr(Lok_Answer.Doklad_.LP_(1).ID_LP_, True) & "',"

                ' Chyba_(1) is the reply's second error, so the two rows carry the first and
                ' second errors respectively.
                PomStr = PomStr & "'" & MyStr(Lok_Answer.Chyba_(1).Kod_, True) & "',"

                PomStr = PomStr & "'" & MyStr(Lok_Answer.Zprava_.ID_Zpravy_, True) & "',"

                PomStr = PomStr & "'" & MyStr(Lok_Answer.Zprava_.ID_Podani_, True) & "',"

                PomStr = PomStr & DateNull_DoTbl(CDate(Lok_Answer.Zprava_.Prijato_).ToString("dd.MM.yyyy")) & ","

                PomStr = PomStr & NumNull_DoTbl(Lok_eRecept.TypRCP_) & ","

                PomStr = PomStr & NumNull_DoTbl("") & ","

                PomStr = PomStr & "'','','','')"

                ' zapsání do tabulky
                MyOLECmd.CommandText = PomStr
                MyOLECmd.ExecuteNonQuery()


            End If


            ' True means every intended row was inserted.
            Return True
        Catch ex As Exception
            Call Zapis_Chyby_do_Answer_TMP("Zapis_do_MDB:  " & vbCrLf & ex.Message.ToString)
            Return False
        Finally
            ' The command is disposed on every path. The connection itself stays open for
            ' Send_eRecept to close.
            MyOLECmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Replaces Answer.tmp with a two-line error record: "-1" in the place where a success record
    ''' has the prescription type, then the message. The file is opened with append False, so each
    ''' call overwrites the previous message, and after a chain of failures the file holds the last
    ''' one written. It uses the same system default encoding that the eRecept.tmp reader uses.
    ''' Returns False only if the file itself could not be written.
    ''' </summary>
    Private Shared Function Zapis_Chyby_do_Answer_TMP(ByVal InErrStr As String) As Boolean
        Try
            ' inicializace, nastavení a otvření toku zápisu do souboru Answer
            Using TextWriteStream As New StreamWriter(gCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)
                ' -1 pro nedefinovaný typ receptu
                TextWriteStream.WriteLine(-1)

                ' chybové hlášení
                TextWriteStream.WriteLine(InErrStr)

                ' uzavření toku
                TextWriteStream.Close()
            End Using

            ' zobrazení chyby v případě povolení zobrazení chyby
            If gHlaAll Then
                ' gHlaAll controls only the message box. The file record has already been written
                ' by the time the box appears.
                MsgBox("PriroFen - " & InErrStr, vbCritical, " Chyba ...")

            End If


            Return True

        Catch ex As Exception
            ' When even the error file cannot be written, this box is the only trace left, and it
            ' appears only when gHlaAll is set.
            If gHlaAll Then
                MsgBox("PriroFen - Zapis_Chyby_do_Answer_TMP:  " & vbCrLf & ex.Message.ToString, vbOKOnly)
            End If

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the success record to Answer.tmp, one value per line. The lines are the prescription
    ''' type and the request message id, then for slot 0 the source id sent, the reply's document
    ''' id, LP source id, LP id, first error code, reply message id, submission id and reception
    ''' date. A type "0" prescription adds eight lines for slot 1, giving 18 lines against 10 for
    ''' type "1". A reader tells success from failure by the first line, which is "-1" only in an
    ''' error record.
    ''' </summary>
    Private Shared Function Zapis_Answer_TMP() As Boolean
        Try
            ' inicializace, nastavení a otvření toku zápisu do souboru Answer
            Using TextWriteStream As New StreamWriter(gCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)

                ' The first line carries the validated type "0" or "1", which separates this
                ' record from the "-1" error record.
                TextWriteStream.WriteLine(Lok_eRecept.TypRCP_)

                ' 1.LP
                TextWriteStream.WriteLine(Lok_eRecept.Zprava_.ID_Zpravy_)

                ' The source id that was generated and sent for slot 0. It comes from Lok_eRecept,
                ' not from the reply.
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(0).ID_LP_Zdroj_)

                TextWriteStream.WriteLine(Lok_Answer.Doklad_.ID_Dokladu_)
                TextWriteStream.WriteLine(Lok_Answer.Doklad_.LP_(0).ID_LP_Zdroj_)
                TextWriteStream.WriteLine(Lok_Answer.Doklad_.LP_(0).ID_LP_)

                TextWriteStream.WriteLine(Lok_Answer.Chyba_(0).Kod_)

                TextWriteStream.WriteLine(Lok_Answer.Zprava_.ID_Zpravy_)
                TextWriteStream.WriteLine(Lok_Answer.Zprava_.ID_Podani_)
                ' Prijato_ was stored as dd.MM.yyyy by Naplneni_Answer, so CDate and the same
                ' format write the same day again.
                TextWriteStream.WriteLine(CDate(Lok_Answer.Zprava_.Prijato_).ToString("dd.MM.yyyy"))

                ' Tests for TypRCP_ exactly "0", the value Kontrola_Naplneni_eReceptu enforced.
                ' The block is written for every type "0" prescription, even without a second
                ' medicine; its reply fields are then empty after Vynulovani_Answ.
                If Lok_eRecept.TypRCP_ = "0" Then

                    ' 2.LP
                    TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(1).ID_LP_Zdroj_)

                    TextWriteStream.WriteLine(Lok_Answer.Doklad_.ID_Dokladu_)
                    TextWriteStream.WriteLine(Lok_Answer.Doklad_.LP_(1).ID_LP_Zdroj_)
                    TextWriteStream.WriteLine(Lok_Answer.Doklad_.LP_(1).ID_LP_)

                    TextWriteStream.WriteLine(Lok_Answer.Chyba_(1).Kod_)

                    TextWriteStream.WriteLine(Lok_Answer.Zprava_.ID_Zpravy_)
                    TextWriteStream.WriteLine(Lok_Answer.Zprava_.ID_Podani_)
                    TextWriteStream.WriteLine(CDate(Lok_Answer.Zprava_.Prijato_).ToString("dd.MM.yyyy"))
                End If

                ' uzavření toku
                TextWriteStream.Close()
            End Using

            Return True
        Catch ex As Exception
            Call Zapis_Chyby_do_Answer_TMP("Zapis_Answer_TMP:  " & vbCrLf & ex.Message.ToString)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Returns True when there is nothing to delete or the delete succeeds, and False only when
    ''' File_Delete reports a failure. SendXML stops in that case, before the success record and the
    ''' database rows are written.
    ''' </summary>
    Private Shared Function Vymazani_Answer_TMP() As Boolean
        Try
            ' kontrola existence dočasného přenosového souboru ANSWER
            If File_Exists(gCestaTemp & "Answer.tmp") Then
                ' vymazání dočasného přenosového souboru 
                If File_Delete(gCestaTemp & "Answer.tmp") Then
                    Return True
                Else
                    Return False
                End If
            End If

            Return True
        Catch ex As Exception
            Call Zapis_Chyby_do_Answer_TMP("Vymazani_Answer_TMP:  " & vbCrLf & ex.Message.ToString)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Sends the signed document to CUER (ZalozitPredpis), fills Lok_Answer from its response
    ''' through Naplneni_Answer, removes any old Answer.tmp, writes the success record and then the
    ''' ERECEPTY rows (Zapis_do_MDB); a rejected prescription brings its error codes in Chyba. A
    ''' failed call (no connection, SOAP fault) leaves its text in Answer.tmp. The order matters,
    ''' because Zapis_Answer_TMP and Zapis_do_MDB read Lok_Answer. Each failing step has already
    ''' written its own message before False is returned.
    ''' </summary>
    Private Shared Function SendXML(ByVal xmlDoc As XmlDocument) As Boolean

        Try
            ' The request object is read back from the signed document, signature included.
            Dim zalozeni As zalozeni_predpisu_erp_dotaz_type
            ' XmlNodeReader reads the signed DOM directly, so no text round trip is needed. The
            ' root attribute must be the same one SerializeToXml used, or Deserialize rejects the
            ' root element.
            Using ctenar As New XmlNodeReader(xmlDoc.DocumentElement)
                zalozeni = CType(New XmlSerializer(GetType(zalozeni_predpisu_erp_dotaz_type), Koren_ZalozeniPredpisuDotaz).Deserialize(ctenar), zalozeni_predpisu_erp_dotaz_type)
            End Using
            ' The proxy call blocks until the reply arrives. A transport failure raises
            ' WebException and reaches the Catch blocks below.
            Dim odpoved As ulozeni_dokladu_odpoved_type = New CUERLekar().ZalozitPredpis(zalozeni)

            ' Each helper writes its own message on failure, so the chain only stops. The result
            ' of Zapis_do_MDB becomes the function's result.
            If Naplneni_Answer(odpoved) Then
                If Vymazani_Answer_TMP() Then
                    If Zapis_Answer_TMP() Then
                        Return Zapis_do_MDB()
                    End If
                End If
            End If
            ' Reached when Naplneni_Answer, Vymazani_Answer_TMP or Zapis_Answer_TMP returned
            ' False.
            Return False
        Catch webex As WebException

            Call Zapis_Chyby_do_Answer_TMP("SendXML:  " & vbCrLf & webex.Message.ToString)

            ' The WebException branch writes the same kind of record as the general one; only the
            ' exception type differs.
            Return False
        Catch ex As Exception
            Call Zapis_Chyby_do_Answer_TMP("SendXML:  " & vbCrLf & ex.Message.ToString)

            Return False
        End Try
    End Function


    ''' <summary>
    ''' Builds the request object from the validated record. Optional text fields are copied only
    ''' when Je_Text accepts them, so empty input leaves the request property at its default. Codes
    ''' are mapped to enums by value, and an unknown code leaves the property untouched. The
    ''' parameter has the name of the shared field and hides it; doCUERLekar passes that very field
    ''' ByRef, so both names refer to the same record.
    ''' </summary>
    Private Shared Function Fill_Xml(ByRef Lok_eRecept As Mod2_Dekl.gTyp_eRecept) As zalozeni_predpisu_erp_dotaz_type

        Dim zalozeni As New zalozeni_predpisu_erp_dotaz_type

        ' Doklad
        zalozeni.Doklad = New zalozeni_predpisu_erp_doklad_dotaz_type

        ' CDate parses the yyyy-MM-dd text that Nacteni_geReceptu stored after validation.
        zalozeni.Doklad.DatumVystaveni = CDate(Lok_eRecept.Doklad_.DatumVystaveni_)

        zalozeni.Doklad.PlatnostDo = CDate(Lok_eRecept.Doklad_.PlatnostDo_)

        ' Opakovani_ is numeric text by this point: Kontrola_Naplneni_eReceptu replaced an empty
        ' value with "0" and passed any other value through MyCInt and MyStr.
        zalozeni.Doklad.Opakovani = CInt(Lok_eRecept.Doklad_.Opakovani_)
        ' With XmlSerializer, a value-type member paired with a ...Specified flag is written only
        ' when the flag is True. Setting it here means the repeat count is always sent, even when
        ' it is 0.
        zalozeni.Doklad.OpakovaniSpecified = True

        ' The identity, name and address objects are created unconditionally, so their elements
        ' exist even when every optional part below is empty.
        zalozeni.Doklad.Pacient = New ulozeni_pacient_type
        zalozeni.Doklad.Pacient.Totoznost = New totoznost_type
        zalozeni.Doklad.Pacient.Totoznost.Jmeno = New jmeno_osoby_type
        zalozeni.Doklad.Pacient.Totoznost.Adresa = New adresa_type


        ' Pohlavi is reset here and set further down only for M or F.
        zalozeni.Doklad.Pacient.Pohlavi = Nothing

        If Je_Text(Lok_eRecept.Doklad_.Pacient_.Prijmeni_) Then _
            zalozeni.Doklad.Pacient.Totoznost.Jmeno.Prijmeni = Lok_eRecept.Doklad_.Pacient_.Prijmeni_
        If Je_Text(Lok_eRecept.Doklad_.Pacient_.Jmena_) Then _
            zalozeni.Doklad.Pacient.Totoznost.Jmeno.Jmena = Lok_eRecept.Doklad_.Pacient_.Jmena_
        If Je_Text(Lok_eRecept.Doklad_.Pacient_.DatumNarozeni_) Then _
            zalozeni.Doklad.Pacient.Totoznost.DatumNarozeni = CDate(Lok_eRecept.Doklad_.Pacient_.DatumNarozeni_)
        If Je_Text(Lok_eRecept.Doklad_.Pacient_.NazevUlice_) Then _
            zalozeni.Doklad.Pacient.Totoznost.Adresa.NazevUlice = Lok_eRecept.Doklad_.Pacient_.NazevUlice_
        If Je_Text(Lok_eRecept.Doklad_.Pacient_.NazevObce_) Then _
            zalozeni.Doklad.Pacient.Totoznost.Adresa.NazevObce = Lok_eRecept.Doklad_.Pacient_.NazevObce_
        If Je_Text(Lok_eRecept.Doklad_.Pacient_.NazevCastiObce_) Then _
            zalozeni.Doklad.Pacient.Totoznost.Adresa.NazevCastiObce = Lok_eRecept.Doklad_.Pacient_.NazevCastiObce_
        If Je_Text(Lok_eRecept.Doklad_.Pacient_.NazevOkresu_) Then _
            zalozeni.Doklad.Pacient.Totoznost.Adresa.NazevOkresu = Lok_eRecept.Doklad_.Pacient_.NazevOkresu_
        If Je_Text(Lok_eRecept.Doklad_.Pacient_.PSC_) Then _
            zalozeni.Doklad.Pacient.Totoznost.Adresa.PSC = Lok_eRecept.Doklad_.Pacient_.PSC_
        ' The insured-person number goes through Bez_Lomitka before sending, while Zapis_do_MDB
        ' stores the text as it was read.
        If Je_Text(Lok_eRecept.Doklad_.Pacient_.CP_) Then _
            zalozeni.Doklad.Pacient.CP = Bez_Lomitka(Lok_eRecept.Doklad_.Pacient_.CP_)
        If Je_Text(Lok_eRecept.Doklad_.Pacient_.ZP_) Then _
            zalozeni.Doklad.Pacient.ZP = Lok_eRecept.Doklad_.Pacient_.ZP_
        If Je_Text(Lok_eRecept.Doklad_.Pacient_.Telefon_) Then _
            zalozeni.Doklad.Pacient.Telefon = Lok_eRecept.Doklad_.Pacient_.Telefon_
        If Je_Text(Lok_eRecept.Doklad_.Pacient_.Email_) Then _
            zalozeni.Doklad.Pacient.Email = Lok_eRecept.Doklad_.Pacient_.Email_

        ' Trim and ToUpper make this match forgiving, so " sms" maps to SMS. Validation compares
        ' with UCase only and no Trim, so surrounding spaces would already have been rejected
        ' there.
        If Je_Text(Lok_eRecept.Doklad_.Pacient_.Notifikace_) Then
            If Trim(Lok_eRecept.Doklad_.Pacient_.Notifikace_).ToUpper = "SMS" Then _
                zalozeni.Doklad.Pacient.Notifikace = notifikace.SMS

            If Trim(Lok_eRecept.Doklad_.Pacient_.Notifikace_).ToUpper = "EMAIL" Then _
                zalozeni.Doklad.Pacient.Notifikace = notifikace.EMAIL
        End If

        If Je_Text(Lok_eRecept.Doklad_.Pacient_.Veznice_) Then _
            zalozeni.Doklad.Pacient.Veznice = Lok_eRecept.Doklad_.Pacient_.Veznice_

        ' CDec parses with the current culture. A weight written with a decimal comma, such as
        ' "128,50", becomes 128.5 only under a culture that uses the comma.
        If Je_Text(Lok_eRecept.Doklad_.Pacient_.Hmotnost_) Then _
            zalozeni.Doklad.Pacient.Hmotnost = CDec(Lok_eRecept.Doklad_.Pacient_.Hmotnost_)

        ' Sex was required to be M or F in validation, so one of the two branches below always
        ' matches.
        If Je_Text(Lok_eRecept.Doklad_.Pacient_.Pohlavi_) Then
            If Trim(Lok_eRecept.Doklad_.Pacient_.Pohlavi_).ToUpper = "M" Then _
                zalozeni.Doklad.Pacient.Pohlavi = pohlavi.M

            If Trim(Lok_eRecept.Doklad_.Pacient_.Pohlavi_).ToUpper = "F" Then _
                zalozeni.Doklad.Pacient.Pohlavi = pohlavi.F
        End If

        ' Predepisujici is always created, and each of its fields is sent only when present.
        zalozeni.Doklad.Predepisujici = New ulozeni_predepisujici_type
        If Je_Text(Lok_eRecept.Doklad_.Predepisujici_.Lekar_) Then _
            zalozeni.Doklad.Predepisujici.Lekar = Lok_eRecept.Doklad_.Predepisujici_.Lekar_
        If Je_Text(Lok_eRecept.Doklad_.Predepisujici_.Oddeleni_) Then _
            zalozeni.Doklad.Predepisujici.Oddeleni = Lok_eRecept.Doklad_.Predepisujici_.Oddeleni_
        If Je_Text(Lok_eRecept.Doklad_.Predepisujici_.ICZ_) Then _
            zalozeni.Doklad.Predepisujici.ICZ = Lok_eRecept.Doklad_.Predepisujici_.ICZ_
        If Je_Text(Lok_eRecept.Doklad_.Predepisujici_.ICP_) Then _
            zalozeni.Doklad.Predepisujici.ICP = Lok_eRecept.Doklad_.Predepisujici_.ICP_
        If Je_Text(Lok_eRecept.Doklad_.Predepisujici_.PZS_) Then _
            zalozeni.Doklad.Predepisujici.PZS = Lok_eRecept.Doklad_.Predepisujici_.PZS_
        If Je_Text(Lok_eRecept.Doklad_.Predepisujici_.Telefon_) Then _
            zalozeni.Doklad.Predepisujici.Telefon = Lok_eRecept.Doklad_.Predepisujici_.Telefon_
        If Je_Text(Lok_eRecept.Doklad_.Predepisujici_.Email_) Then _
            zalozeni.Doklad.Predepisujici.Email = Lok_eRecept.Doklad_.Predepisujici_.Email_
        If Je_Text(Lok_eRecept.Doklad_.Predepisujici_.Odbornost_) Then _
            zalozeni.Doklad.Predepisujici.Odbornost = Lok_eRecept.Doklad_.Predepisujici_.Odbornost_

        ' doporučující lékař
        If Je_Text(Lok_eRecept.Doklad_.Doporucujici_.Prijmeni_) Then
            ' The whole referring-doctor block exists only when a surname is given. Without one,
            ' Kontrola_Naplneni_eReceptu cleared the other referring fields, so nothing is lost by
            ' skipping them.
            zalozeni.Doklad.Doporucujici = New ulozeni_doporucujici_type
            zalozeni.Doklad.Doporucujici.Jmeno = New jmeno_osoby_type
            ' The provider object is created together with the block, so its element appears even
            ' when all its fields are empty.
            zalozeni.Doklad.Doporucujici.PZS = New doporucujici_poskytovatel_type

            zalozeni.Doklad.Doporucujici.Jmeno.Prijmeni = Lok_eRecept.Doklad_.Doporucujici_.Prijmeni_

            If Je_Text(Lok_eRecept.Doklad_.Doporucujici_.Jmena_) Then _
                zalozeni.Doklad.Doporucujici.Jmeno.Jmena = Lok_eRecept.Doklad_.Doporucujici_.Jmena_
            If Je_Text(Lok_eRecept.Doklad_.Doporucujici_.Nazev_) Then _
                zalozeni.Doklad.Doporucujici.PZS.Nazev = Lok_eRecept.Doklad_.Doporucujici_.Nazev_
            If Je_Text(Lok_eRecept.Doklad_.Doporucujici_.ICZ_) Then _
                zalozeni.Doklad.Doporucujici.PZS.ICZ = Lok_eRecept.Doklad_.Doporucujici_.ICZ_
            If Je_Text(Lok_eRecept.Doklad_.Doporucujici_.ICP_) Then _
                zalozeni.Doklad.Doporucujici.PZS.ICP = Lok_eRecept.Doklad_.Doporucujici_.ICP_
            If Je_Text(Lok_eRecept.Doklad_.Doporucujici_.IC_) Then _
                zalozeni.Doklad.Doporucujici.PZS.IC = Lok_eRecept.Doklad_.Doporucujici_.IC_
            If Je_Text(Lok_eRecept.Doklad_.Doporucujici_.DIC_) Then _
                zalozeni.Doklad.Doporucujici.PZS.DIC = Lok_eRecept.Doklad_.Doporucujici_.DIC_
            If Je_Text(Lok_eRecept.Doklad_.Doporucujici_.Telefon_) Then _
                zalozeni.Doklad.Doporucujici.PZS.Telefon = Lok_eRecept.Doklad_.Doporucujici_.Telefon_

            If Je_Text(Lok_eRecept.Doklad_.Doporucujici_.Odbornost_) Then _
                zalozeni.Doklad.Doporucujici.Odbornost = Lok_eRecept.Doklad_.Doporucujici_.Odbornost_
        End If

        ' předepsaná léčiva

        If gJeHotovy Then
            ' New T(1) {} makes a two-slot array with indexes 0 and 1. Slot 1 stays Nothing unless
            ' a second medicine name is present.
            zalozeni.Doklad.PLP = New ulozeni_predepsany_lp_erp_type(1) {}
            zalozeni.Doklad.PLP(0) = New ulozeni_predepsany_lp_erp_type
            zalozeni.Doklad.PLP(0).HVLPReg = New hvlp_type

            ' CInt rounds to the nearest integer, with halves going to the even number, so 2.5
            ' becomes 2 and 3.5 becomes 4. Validation only required IsNumeric.
            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).Mnozstvi_) Then zalozeni.Doklad.PLP(0).Mnozstvi = CInt(Lok_eRecept.Doklad_.PLP_(0).Mnozstvi_)

            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).Navod_) Then zalozeni.Doklad.PLP(0).Navod = Lok_eRecept.Doklad_.PLP_(0).Navod_

            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).Diagnoza_) Then zalozeni.Doklad.PLP(0).Diagnoza = Lok_eRecept.Doklad_.PLP_(0).Diagnoza_

            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).PridruzenaDiagnoza_) Then _
                zalozeni.Doklad.PLP(0).PridruzenaDiagnoza = Lok_eRecept.Doklad_.PLP_(0).PridruzenaDiagnoza_

            ' Uhrada_ codes map one to one: 0 PACIENT, 1 ZAKLADNI, 2 ZVYSENA, 3 PACIENT_ZAM, 4
            ' ZAKLADNI_ZAM, 5 ZVYSENA_ZAM. For example "2" gives ZVYSENA. Each If is tested
            ' separately, and at most one can match.
            Dim PomUh As String = Lok_eRecept.Doklad_.PLP_(0).Uhrada_

            If Je_Text(PomUh) Then
                If MyCInt(PomUh) = 0 Then _
                    zalozeni.Doklad.PLP(0).Uhrada = uhrada.PACIENT

                If MyCInt(PomUh) = 1 Then _
                    zalozeni.Doklad.PLP(0).Uhrada = uhrada.ZAKLADNI

                If MyCInt(PomUh) = 2 Then _
                    zalozeni.Doklad.PLP(0).Uhrada = uhrada.ZVYSENA

                If MyCInt(PomUh) = 3 Then _
                    zalozeni.Doklad.PLP(0).Uhrada = uhrada.PACIENT_ZAM

                If MyCInt(PomUh) = 4 Then _
                    zalozeni.Doklad.PLP(0).Uhrada = uhrada.ZAKLADNI_ZAM

                If MyCInt(PomUh) = 5 Then _
                    zalozeni.Doklad.PLP(0).Uhrada = uhrada.ZVYSENA_ZAM
            End If

            ' The registered product fields were already cut to their limits by validation, for
            ' example the name to 146 characters and the ATC code to 7.
            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).HVLPReg_.Kod_) Then _
                zalozeni.Doklad.PLP(0).HVLPReg.Kod = Lok_eRecept.Doklad_.PLP_(0).HVLPReg_.Kod_

            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).HVLPReg_.ATC_) Then _
                zalozeni.Doklad.PLP(0).HVLPReg.ATC = Lok_eRecept.Doklad_.PLP_(0).HVLPReg_.ATC_

            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).HVLPReg_.Nazev_) Then _
                zalozeni.Doklad.PLP(0).HVLPReg.Nazev = Lok_eRecept.Doklad_.PLP_(0).HVLPReg_.Nazev_

            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).HVLPReg_.Forma_) Then _
                zalozeni.Doklad.PLP(0).HVLPReg.Forma = Lok_eRecept.Doklad_.PLP_(0).HVLPReg_.Forma_

            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).HVLPReg_.Sila_) Then _
                zalozeni.Doklad.PLP(0).HVLPReg.Sila = Lok_eRecept.Doklad_.PLP_(0).HVLPReg_.Sila_

            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).HVLPReg_.CestaPodani_) Then _
                zalozeni.Doklad.PLP(0).HVLPReg.CestaPodani = Lok_eRecept.Doklad_.PLP_(0).HVLPReg_.CestaPodani_

            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).HVLPReg_.Baleni_) Then _
                zalozeni.Doklad.PLP(0).HVLPReg.Baleni = Lok_eRecept.Doklad_.PLP_(0).HVLPReg_.Baleni_

            ' ID_LP_Zdroj is the source id that Nacteni_geReceptu generated for this slot. The
            ' reply's LP entries carry an ID_LP_Zdroj field as well, and Zapis_do_MDB stores both
            ' side by side.
            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).ID_LP_Zdroj_) Then _
                zalozeni.Doklad.PLP(0).ID_LP_Zdroj = Lok_eRecept.Doklad_.PLP_(0).ID_LP_Zdroj_


            ' Slot 1 is built only when a second name is present, and then by the same rules as
            ' slot 0. Its source id was generated in any case.
            If Je_Text(Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.Nazev_) Then
                zalozeni.Doklad.PLP(1) = New ulozeni_predepsany_lp_erp_type
                zalozeni.Doklad.PLP(1).HVLPReg = New hvlp_type

                If Je_Text(Lok_eRecept.Doklad_.PLP_(1).Mnozstvi_) Then zalozeni.Doklad.PLP(1).Mnozstvi = CInt(Lok_eRecept.Doklad_.PLP_(1).Mnozstvi_)

                If Je_Text(Lok_eRecept.Doklad_.PLP_(1).Navod_) Then zalozeni.Doklad.PLP(1).Navod = Lok_eRecept.Doklad_.PLP_(1).Navod_

                If Je_Text(Lok_eRecept.Doklad_.PLP_(1).Diagnoza_) Then zalozeni.Doklad.PLP(1).Diagnoza = Lok_eRecept.Doklad_.PLP_(1).Diagnoza_

                If Je_Text(Lok_eRecept.Doklad_.PLP_(1).PridruzenaDiagnoza_) Then _
                    zalozeni.Doklad.PLP(1).PridruzenaDiagnoza = Lok_eRecept.Doklad_.PLP_(1).PridruzenaDiagnoza_

                ' PomUh is reused for slot 1 with the same 0 to 5 mapping.
                PomUh = Lok_eRecept.Doklad_.PLP_(1).Uhrada_

                If Je_Text(PomUh) Then
                    If MyCInt(PomUh) = 0 Then _
                        zalozeni.Doklad.PLP(1).Uhrada = uhrada.PACIENT

                    If MyCInt(PomUh) = 1 Then _
                        zalozeni.Doklad.PLP(1).Uhrada = uhrada.ZAKLADNI

                    If MyCInt(PomUh) = 2 Then _
                        zalozeni.Doklad.PLP(1).Uhrada = uhrada.ZVYSENA

                    If MyCInt(PomUh) = 3 Then _
                        zalozeni.Doklad.PLP(1).Uhrada = uhrada.PACIENT_ZAM

                    If MyCInt(PomUh) = 4 Then _
                        zalozeni.Doklad.PLP(1).Uhrada = uhrada.ZAKLADNI_ZAM

                    If MyCInt(PomUh) = 5 Then _
                        zalozeni.Doklad.PLP(1).Uhrada = uhrada.ZVYSENA_ZAM
                End If


                If Je_Text(Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.Kod_) Then _
                    zalozeni.Doklad.PLP(1).HVLPReg.Kod = Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.Kod_

                If Je_Text(Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.ATC_) Then _
                    zalozeni.Doklad.PLP(1).HVLPReg.ATC = Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.ATC_

                If Je_Text(Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.Nazev_) Then _
                    zalozeni.Doklad.PLP(1).HVLPReg.Nazev = Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.Nazev_

                If Je_Text(Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.Forma_) Then _
                    zalozeni.Doklad.PLP(1).HVLPReg.Forma = Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.Forma_

                If Je_Text(Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.Sila_) Then _
                    zalozeni.Doklad.PLP(1).HVLPReg.Sila = Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.Sila_

                If Je_Text(Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.CestaPodani_) Then _
                    zalozeni.Doklad.PLP(1).HVLPReg.CestaPodani = Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.CestaPodani_

                If Je_Text(Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.Baleni_) Then _
                    zalozeni.Doklad.PLP(1).HVLPReg.Baleni = Lok_eRecept.Doklad_.PLP_(1).HVLPReg_.Baleni_

                If Je_Text(Lok_eRecept.Doklad_.PLP_(1).ID_LP_Zdroj_) Then _
                    zalozeni.Doklad.PLP(1).ID_LP_Zdroj = Lok_eRecept.Doklad_.PLP_(1).ID_LP_Zdroj_

            End If
        Else
            ' A compounded product uses a single medicine slot carrying an IPLP, whose component
            ' array has two slots of which only component 0 is filled.
            zalozeni.Doklad.PLP = New ulozeni_predepsany_lp_erp_type(1) {}
            zalozeni.Doklad.PLP(0) = New ulozeni_predepsany_lp_erp_type
            zalozeni.Doklad.PLP(0).IPLP = New iplp_predpis_type
            zalozeni.Doklad.PLP(0).IPLP.Slozka = New slozka_iplp_predpis_type(1) {}
            zalozeni.Doklad.PLP(0).IPLP.Slozka(0) = New slozka_iplp_predpis_type

            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).Mnozstvi_) Then zalozeni.Doklad.PLP(0).Mnozstvi = CInt(Lok_eRecept.Doklad_.PLP_(0).Mnozstvi_)

            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).Navod_) Then zalozeni.Doklad.PLP(0).Navod = Lok_eRecept.Doklad_.PLP_(0).Navod_

            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).Diagnoza_) Then zalozeni.Doklad.PLP(0).Diagnoza = Lok_eRecept.Doklad_.PLP_(0).Diagnoza_

            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).PridruzenaDiagnoza_) Then _
                zalozeni.Doklad.PLP(0).PridruzenaDiagnoza = Lok_eRecept.Doklad_.PLP_(0).PridruzenaDiagnoza_

            Dim PomUh As String = Lok_eRecept.Doklad_.PLP_(0).Uhrada_

            If Je_Text(PomUh) Then
                If MyCInt(PomUh) = 0 Then _
                    zalozeni.Doklad.PLP(0).Uhrada = uhrada.PACIENT

                If MyCInt(PomUh) = 1 Then _
                    zalozeni.Doklad.PLP(0).Uhrada = uhrada.ZAKLADNI

                If MyCInt(PomUh) = 2 Then _
                    zalozeni.Doklad.PLP(0).Uhrada = uhrada.ZVYSENA

                If MyCInt(PomUh) = 3 Then _
                    zalozeni.Doklad.PLP(0).Uhrada = uhrada.PACIENT_ZAM

                If MyCInt(PomUh) = 4 Then _
                    zalozeni.Doklad.PLP(0).Uhrada = uhrada.ZAKLADNI_ZAM

                If MyCInt(PomUh) = 5 Then _
                    zalozeni.Doklad.PLP(0).Uhrada = uhrada.ZVYSENA_ZAM
            End If

            ' The preparation procedure was required and cut to 4000 characters in validation.
            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).IPLP_.PostupPripravy_) Then _
                zalozeni.Doklad.PLP(0).IPLP.PostupPripravy = Lok_eRecept.Doklad_.PLP_(0).IPLP_.PostupPripravy_

            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).IPLP_.Nazev_) Then zalozeni.Doklad.PLP(0).IPLP.Nazev = Lok_eRecept.Doklad_.PLP_(0).IPLP_.Nazev_

            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).IPLP_.CestaPodani_) Then zalozeni.Doklad.PLP(0).IPLP.CestaPodani = Lok_eRecept.Doklad_.PLP_(0).IPLP_.CestaPodani_

            ' CDec converts the component quantity to Decimal with the current culture, so "25,5"
            ' becomes 25.5 under a comma culture.
            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).IPLP_.Slozka_Mnozstvi_) Then _
                zalozeni.Doklad.PLP(0).IPLP.Slozka(0).Mnozstvi = CDec(Lok_eRecept.Doklad_.PLP_(0).IPLP_.Slozka_Mnozstvi_)

            ' The unit text is upper-cased without trimming, so "g" maps to jednotka.g and "ks" to
            ' jednotka.ks.
            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).IPLP_.Slozka_Jednotka_) Then
                If Lok_eRecept.Doklad_.PLP_(0).IPLP_.Slozka_Jednotka_.ToUpper = "G" Then _
                    zalozeni.Doklad.PLP(0).IPLP.Slozka(0).Jednotka = jednotka.g

                If Lok_eRecept.Doklad_.PLP_(0).IPLP_.Slozka_Jednotka_.ToUpper = "KS" Then _
                    zalozeni.Doklad.PLP(0).IPLP.Slozka(0).Jednotka = jednotka.ks
            End If

            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).IPLP_.Slozka_Nazev_) Then _
                zalozeni.Doklad.PLP(0).IPLP.Slozka(0).Nazev = Lok_eRecept.Doklad_.PLP_(0).IPLP_.Slozka_Nazev_

            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).IPLP_.Slozka_Surovina_) Then _
                zalozeni.Doklad.PLP(0).IPLP.Slozka(0).Surovina = Lok_eRecept.Doklad_.PLP_(0).IPLP_.Slozka_Surovina_

            ' The component's product code was either empty or checked to be 7 numeric characters.
            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).IPLP_.Slozka_HVLPReg_) Then _
                zalozeni.Doklad.PLP(0).IPLP.Slozka(0).HVLPReg = Lok_eRecept.Doklad_.PLP_(0).IPLP_.Slozka_HVLPReg_


            If Je_Text(Lok_eRecept.Doklad_.PLP_(0).ID_LP_Zdroj_) Then _
                zalozeni.Doklad.PLP(0).ID_LP_Zdroj = Lok_eRecept.Doklad_.PLP_(0).ID_LP_Zdroj_
        End If

        ' The note is copied as given. The 1000-character cut is applied only in the type "1"
        ' branch of validation.
        If Je_Text(Lok_eRecept.Doklad_.Pozn_) Then zalozeni.Doklad.Pozn = Lok_eRecept.Doklad_.Pozn_

        ' UpozornitLekare_ 0 gives PRISTI_NAVSTEVA and 1 gives BEZODKLADNE. The Specified flag is
        ' raised only together with a match, so any other value leaves the element out.
        Dim PomUL As String = Lok_eRecept.Doklad_.UpozornitLekare_
        If Je_Text(PomUL) Then
            If MyCInt(PomUL) = 0 Then zalozeni.Doklad.UpozornitLekare = upozornit_lekare.PRISTI_NAVSTEVA : zalozeni.Doklad.UpozornitLekareSpecified = True

            If MyCInt(PomUL) = 1 Then zalozeni.Doklad.UpozornitLekare = upozornit_lekare.BEZODKLADNE : zalozeni.Doklad.UpozornitLekareSpecified = True
        End If

        ' Stav_ 0 to 7 maps in order to KE_SCHVALENI, ZAMITNUTY, PREDEPSANY, PRIPRAVOVANY,
        ' CASTECNE_VYDANY, PLNE_VYDANY, NEDOKONCENY_VYDEJ and UZAVRENY. For example "2" gives
        ' PREDEPSANY.
        Dim PomSt As String = Lok_eRecept.Doklad_.Stav_
        If Je_Text(PomSt) Then
            If MyCInt(PomSt) = 0 Then zalozeni.Doklad.Stav = stav_elektronickeho_receptu.KE_SCHVALENI

            If MyCInt(PomSt) = 1 Then zalozeni.Doklad.Stav = stav_elektronickeho_receptu.ZAMITNUTY

            If MyCInt(PomSt) = 2 Then zalozeni.Doklad.Stav = stav_elektronickeho_receptu.PREDEPSANY

            If MyCInt(PomSt) = 3 Then zalozeni.Doklad.Stav = stav_elektronickeho_receptu.PRIPRAVOVANY

            If MyCInt(PomSt) = 4 Then zalozeni.Doklad.Stav = stav_elektronickeho_receptu.CASTECNE_VYDANY

            If MyCInt(PomSt) = 5 Then zalozeni.Doklad.Stav = stav_elektronickeho_receptu.PLNE_VYDANY

            If MyCInt(PomSt) = 6 Then zalozeni.Doklad.Stav = stav_elektronickeho_receptu.NEDOKONCENY_VYDEJ

            If MyCInt(PomSt) = 7 Then zalozeni.Doklad.Stav = stav_elektronickeho_receptu.UZAVRENY
        End If

        ' Zprava
        zalozeni.Zprava = New zprava_dotaz_type
        ' The header values come from Nacteni_geReceptu after validation: a fresh GUID, a fixed
        ' version text, the local send time in round-trip format and the client name.
        zalozeni.Zprava.ID_Zpravy = Lok_eRecept.Zprava_.ID_Zpravy_
        zalozeni.Zprava.Verze = Lok_eRecept.Zprava_.Verze_
        zalozeni.Zprava.Odeslano = CDate(Lok_eRecept.Zprava_.Odeslano_)
        zalozeni.Zprava.SW_Klienta = Lok_eRecept.Zprava_.SW_Klienta_

        Return zalozeni

    End Function

    ''' <summary>
    ''' Signs the whole document with an enveloped XML-DSig signature and saves the result in the
    ''' eRecepty folder under gNazSoubERP. The reference with an empty URI covers the entire
    ''' document, and the enveloped transform leaves the Signature element out of the digest, so
    ''' appending it afterwards does not change what was signed. Digest and signature use SHA-256
    ''' with RSA over inclusive C14N without comments. Errors from the key, chain, signing or save
    ''' are written to Answer.tmp and return False.
    ''' </summary>
    Private Shared Function doXmlSign(ByVal certificate As X509Certificate2, ByVal xmlDoc As XmlDocument) As Boolean

        Dim dsigKey As New CspParameters
        dsigKey.KeyContainerName = "XML_DSIG_RSA_KEY"
        Dim rsaKey As New RSACryptoServiceProvider(dsigKey)

        Dim signer As New System.Security.Cryptography.Xml.SignedXml(xmlDoc)

        Try
            ' The certificate's own private key does the signing. A certificate without an
            ' accessible private key makes signing fail, and the failure lands in one of the Catch
            ' blocks.
            signer.SigningKey = certificate.PrivateKey

            Dim reference As New System.Security.Cryptography.Xml.Reference
            ' An empty URI selects the whole containing document as the signed content.
            reference.Uri = ""

            Dim env As New System.Security.Cryptography.Xml.XmlDsigEnvelopedSignatureTransform
            ' Without the enveloped transform, the Signature element appended later would become
            ' part of the signed content, and the digest would no longer match.
            reference.AddTransform(env)

            ' SHA-256 is the digest of the referenced content, and it matches the rsa-sha256
            ' signature method set below.
            reference.DigestMethod = "http://www.w3.org/2001/04/xmlenc#sha256"
            signer.AddReference(reference)
            ' Inclusive C14N without comments defines the byte form that is digested. The receiver
            ' has to canonicalise the same way for the signature to verify.
            signer.SignedInfo.CanonicalizationMethod = "http://www.w3.org/TR/2001/REC-xml-c14n-20010315"

            signer.SignedInfo.SignatureMethod = "http://www.w3.org/2001/04/xmldsig-more#rsa-sha256"


            Dim keyInfo As New KeyInfo
            Dim chain As New X509Chain()
            Dim dnName As String

            ' Element 0 of a built chain is the end-entity certificate itself, so KeyInfo carries
            ' the signing certificate and its subject name but not the issuers.
            chain.Build(certificate)
            Dim x509chainElement As X509ChainElement = chain.ChainElements(0)
            Dim keyInfoData As New KeyInfoX509Data(x509chainElement.Certificate)
            dnName = x509chainElement.Certificate.SubjectName.Name
            keyInfoData.AddSubjectName(dnName)

            keyInfo.AddClause(keyInfoData)
            ' KeyInfo has to be set before ComputeSignature so that it is part of the generated
            ' Signature element.
            signer.KeyInfo = keyInfo

            ' ComputeSignature canonicalises, digests and signs. It must run after the reference
            ' and key info are set and before GetXml.
            signer.ComputeSignature()

            Dim xmlDigitalSignature As XmlElement = signer.GetXml()
            ' ImportNode copies the signature into this document's ownership. Appended as the last
            ' child of the root, it is what SendXML later reads back along with the rest.
            xmlDoc.DocumentElement.AppendChild(xmlDoc.ImportNode(xmlDigitalSignature, True))

            ' The saved file is exactly the signed DOM that SendXML sends, including the
            ' declaration inserted earlier.
            xmlDoc.Save(gCestaeRecepty & gNazSoubERP)

            Return True
        Catch cryptoEx As CryptographicException
            Call Zapis_Chyby_do_Answer_TMP("doXmlSign:  " & vbCrLf & cryptoEx.Message.ToString)
            Return False
        Catch ex As Exception
            Call Zapis_Chyby_do_Answer_TMP("doXmlSign:  " & vbCrLf & ex.Message.ToString)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Checks an XML-DSig signature in the given text against a known certificate. The signature
    ''' element is looked up by the qualified tag name "DS:Signature", and only the first match is
    ''' used. CheckSignature with True checks the signature value only, not the certificate's
    ''' validity or chain.
    ''' </summary>
    Private Function doXmlVerify(ByVal certificate As X509Certificate2, ByVal xml As String) As Boolean
        Dim xmlDoc As New XmlDocument
        xmlDoc.LoadXml(xml)
        Dim signer As New SignedXml(xmlDoc)
        Dim sigNode As XmlNodeList = xmlDoc.GetElementsByTagName("DS:Signature")
        Dim sigElement As XmlElement = DirectCast(sigNode(0), XmlElement)

        signer.LoadXml(sigElement)

        Return signer.CheckSignature(certificate, True)
    End Function

    ''' <summary>
    ''' Makes a detached CMS (PKCS #7) signature over msg. The content is not embedded; the result
    ''' holds its SHA-256 digest, a signing-time attribute and the signer information. Passing
    ''' silent False lets the platform prompt for the key if it needs to. Failures are rethrown as a
    ''' plain Exception that carries only the message.
    ''' </summary>
    Private Function CreateExternalSignature(ByVal msg As Byte(), ByVal signerCert As X509Certificate2) As Byte()
        Try

            Dim contentInfo As New ContentInfo(msg)
            ' The second argument True makes the signature detached, so a verifier has to supply
            ' msg again.
            Dim signed As New SignedCms(contentInfo, True)
            Dim cmSigner As New CmsSigner(signerCert)
            Dim signingTime As New Pkcs9SigningTime


            ' Pkcs9SigningTime with no argument records the current time as a signed attribute, so
            ' the time is covered by the signature.
            cmSigner.SignedAttributes.Add(signingTime)
            ' Oid("sha256") resolves the friendly name to the SHA-256 algorithm identifier.
            cmSigner.DigestAlgorithm = New Oid("sha256")
            signed.ComputeSignature(cmSigner, False)
            ' Encode returns the DER bytes of the whole CMS structure, ready to be stored beside
            ' the original message.
            Return signed.Encode()
        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Verifies a detached CMS signature. The original content must be supplied again in
    ''' ContentInfo because the encoded signature does not contain it. CheckSignature(True) checks
    ''' the signature values only and does not evaluate certificate trust. A failed check throws,
    ''' and the exception is rethrown with its message.
    ''' </summary>
    Private Sub VerifySignedMessage(ByVal msg As Byte(), ByVal signature As Byte())
        Try
            Dim signedCms As New SignedCms(New ContentInfo(msg), True)

            ' Decode the pkcs7 message.
            signedCms.Decode(signature)
            ' Verify the hash signature in the message, and also
            ' verify the signer's certificate.
            signedCms.CheckSignature(True)


            Dim maxSigningTime As DateTime = DateTime.MinValue

            ' Print information about the signer's certificate.
            For Each signerInfo As SignerInfo In signedCms.SignerInfos
                ' The certificate details are written once for each unsigned attribute of a
                ' signer, so a signer without unsigned attributes prints nothing.
                For Each attribute As CryptographicAttributeObject In signerInfo.UnsignedAttributes
                    Console.WriteLine(signerInfo.Certificate.SubjectName.Name)
                    Console.WriteLine(signerInfo.Certificate.NotBefore)
                    Console.WriteLine(signerInfo.Certificate.NotAfter)
                    Console.WriteLine(signerInfo.Certificate.SerialNumber)
                    Console.WriteLine(signerInfo.Certificate.IssuerName.Name)

                Next
            Next
        Catch ex As Exception
            Throw New Exception(ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the current user's personal store read-only and lets the user pick a certificate in
    ''' the Windows dialog. A cancelled dialog returns Nothing without writing a message. A chosen
    ''' certificate is wrapped from its native context and returned. The CN parts of the subject and
    ''' issuer names are extracted into local strings before returning.
    ''' </summary>
    Private Shared Function doSelectCertificate() As X509Certificate2
        Dim pCertHandle As IntPtr
        Dim Promx509 As X509Certificate2
        Dim PomStr1 As String = ""
        Dim PomStr2 As String = ""
        Dim PomStr3 As String = ""
        ' An X509Store made without arguments refers to the current user's personal (My) store.
        Dim Store As New X509Store

        Try

            Store.Open(OpenFlags.ReadOnly)

            ' IntPtr.Zero as the owner window leaves the dialog without a parent window. Zero
            ' column and flag masks keep the dialog's default columns and behaviour.
            pCertHandle = CryptUIDlgSelectCertificateFromStore(Store.StoreHandle,
                                                               IntPtr.Zero,
                                                               "Osobní úložiště certifikátů",
                                                               "Vyberte vhodný certifikát:",
                                                               0,
                                                               0,
                                                               IntPtr.Zero)

            ' IntPtr.Zero means the dialog was cancelled or no certificate was chosen.
            If pCertHandle <> IntPtr.Zero Then

                ' The handle constructor creates a managed certificate from the native context
                ' that the dialog returned.
                Promx509 = New X509Certificate2(pCertHandle)

                Promx509.Verify()

                Try
                    ' výpis celého vlastníka certifikátu
                    PomStr1 = UCase(Promx509.SubjectName.Name.ToString)
                    ' The CN extraction finds "CN=" case-insensitively and takes everything after
                    ' it. For "C=CZ, CN=X" InStr gives 7, so Mid from 10 returns "X", and anything
                    ' that follows the CN, such as ", O=Y", stays attached. Without a CN= part the
                    ' whole name is kept.
                    If InStr(1, PomStr1, "CN=", vbTextCompare) > 0 Then
                        PomStr1 = Mid(Promx509.SubjectName.Name.ToString, InStr(1, UCase(Promx509.SubjectName.Name.ToString), "CN=", vbBinaryCompare) + 3)
                    Else
                        PomStr1 = Promx509.SubjectName.Name.ToString
                    End If


                    ' výpis celého vydavatele certifikátu
                    PomStr2 = UCase(Promx509.IssuerName.Name.ToString)
                    ' The issuer name goes through the same CN extraction as the subject.
                    If InStr(1, PomStr2, "CN=", vbTextCompare) > 0 Then
                        PomStr2 = Mid(Promx509.IssuerName.Name.ToString, InStr(1, UCase(Promx509.IssuerName.Name.ToString), "CN=", vbBinaryCompare) + 3)
                    Else
                        PomStr2 = Promx509.IssuerName.Name.ToString
                    End If

                    ' výpis celého vlastníka certifikátu
                    PomStr3 = UCase(Promx509.Subject.ToString)
                    If InStr(1, PomStr3, "CN=", vbTextCompare) > 0 Then
                        PomStr3 = Mid(Promx509.Subject.ToString, InStr(1, UCase(Promx509.Subject.ToString), "CN=", vbBinaryCompare) + 3)
                    Else
                        PomStr3 = Promx509.Subject.ToString
                    End If

                    Return Promx509

                Catch ex As Exception
                    ' An error while reading the names is reported, and no certificate is
                    ' returned, even though one was chosen.
                    Call Zapis_Chyby_do_Answer_TMP("doSelectCertificate:  " & vbCrLf & ex.Message.ToString)
                    Return Nothing
                End Try
            End If

            ' Reached when the dialog was cancelled or closed.
            Return Nothing
        Catch ex As Exception
            Call Zapis_Chyby_do_Answer_TMP("doSelectCertificate:  " & vbCrLf & ex.Message.ToString)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Builds a namespace set that binds the two prefixes v230 and v2301 to the same schema
    ''' namespace. In each XmlQualifiedName the Name becomes the prefix and the Namespace becomes
    ''' the URI.
    ''' </summary>
    Private Shared Function CreateFromQNames() As XmlSerializerNamespaces
        Dim q1 As New XmlQualifiedName("v230", "http://www.sukl.cz/erp/201704")
        Dim q2 As New XmlQualifiedName("v2301", "http://www.sukl.cz/erp/201704")

        ' Array to store the XmlQualifiedName objects.
        Dim qNameArray(1) As XmlQualifiedName
        qNameArray(0) = q1
        qNameArray(1) = q2

        Return New XmlSerializerNamespaces(qNameArray)
    End Function

    ''' <summary>
    ''' Serialises an object to indented UTF-8 XML text without a declaration. Although the method
    ''' is generic, it always applies the ZalozeniPredpisuDotaz root, so for any T the root element
    ''' gets that name and namespace.
    ''' </summary>
    Private Shared Function SerializeToXml(Of T)(ByVal BodyXml As T) As String

        Dim oXmlSerializerNamespaces As New XmlSerializerNamespaces()
        ' The root attribute is shared with SendXML's deserializer, so the signed document and the
        ' object read back from it use the same root.
        Dim oXmlSerializer As New XmlSerializer(GetType(T), Koren_ZalozeniPredpisuDotaz)

        ' The schema namespace is the default one, as CUERLekar writes the request on the wire,
        ' so the signed document and the sent one canonicalise alike and the signature verifies.
        oXmlSerializerNamespaces.Add("", "http://www.sukl.cz/erp/201704")


        Dim settings As New XmlWriterSettings()
        ' The declaration is left out here and added by doCUERLekar after the text is loaded into
        ' a DOM.
        settings.OmitXmlDeclaration = True
        settings.Encoding = System.Text.Encoding.UTF8
        settings.Indent = True

        ' The writer targets an in-memory stream that is then rewound and read back as text
        ' through the StreamReader created on the same stream.
        Dim baseStream As New MemoryStream
        Dim xmlWriter As XmlWriter = System.Xml.XmlWriter.Create(baseStream, settings)
        Dim sr As StreamReader = New StreamReader(baseStream)

        oXmlSerializer.Serialize(xmlWriter, BodyXml, oXmlSerializerNamespaces)
        ' Rewinding to position 0 makes the reader start at the first byte the serializer wrote.
        baseStream.Position = 0
        Dim xmlRead As String = sr.ReadToEnd()

        Return xmlRead.ToString
    End Function

    ''' <summary>
    ''' Looks up a certificate in the current user's personal store by serial number. validOnly
    ''' False means that expired or untrusted certificates are found as well. An empty result makes
    ''' fcollection(0) throw ArgumentOutOfRangeException, which becomes a not-found message in
    ''' Answer.tmp. Any other error, such as a missing store under OpenExistingOnly, writes its own
    ''' message. Either way Nothing is returned.
    ''' </summary>
    Private Shared Function FindCertificateBySerialNumber(CertificateSerialNumber As String) As X509Certificate2
        Try
            '   Open the Windows user certificate store.

            Dim store As New X509Store(StoreName.My, StoreLocation.CurrentUser)
            ' OpenExistingOnly opens the store without creating it, so a missing store throws and
            ' goes to the general Catch.
            store.Open(OpenFlags.OpenExistingOnly)

            '   Find the certificate by its serial number.

            Dim fcollection As X509Certificate2Collection = store.Certificates.Find(X509FindType.FindBySerialNumber, CertificateSerialNumber, False)
            ' The store is closed before returning; the certificate objects already found in the
            ' collection remain usable.
            store.Close()
            ' With several matches the first one is returned.
            Return fcollection(0)
        Catch ArgumentOutOfRangeException As ArgumentOutOfRangeException
            Call Zapis_Chyby_do_Answer_TMP("FindCertificateBySerialNumber:  " & vbCrLf & "Nebyl nalezen certifikát s příslušným sériovým číslem !")
            Return Nothing
        Catch ex As Exception
            Call Zapis_Chyby_do_Answer_TMP("FindCertificateBySerialNumber:  " & vbCrLf & ex.Message.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Lookup that scans the store and compares SerialNumber as an exact string. Case and spacing
    ''' must therefore match the form the property returns, which is upper-case hex without
    ''' separators. When nothing matches, a CryptographicException is thrown to the caller; the
    ''' store is closed in Finally either way.
    ''' </summary>
    Private Shared Function GetCertificateBySerialNumber(ByVal CertificateSerialNumber As String) As X509Certificate2
        Dim MyRet As X509Certificate2 = Nothing
        ' Open the store.
        Dim certStore As New X509Store("My", StoreLocation.CurrentUser)
        Try
            certStore.Open(OpenFlags.OpenExistingOnly)

            For Each certificate As X509Certificate2 In certStore.Certificates
                If certificate.SerialNumber = CertificateSerialNumber Then
                    ' Return first certificate found
                    MyRet = certificate
                    Exit For
                End If
            Next
            ' Verify the certificate has been found.
            If MyRet Is Nothing Then Throw New CryptographicException("The certificate could not be found.")

        Finally
            ' Close the store even if an exception was thrown.
            certStore.Close()
        End Try
        Return MyRet
    End Function

    ''' <summary>
    ''' Same scan as the serial-number lookup, but Subject must equal the whole distinguished-name
    ''' string exactly, for example "CN=X, O=Y" with the same order and spacing.
    ''' </summary>
    Private Shared Function GetCertificateBySubject(ByVal CertificateSubject As String) As X509Certificate2
        Dim MyRet As X509Certificate2 = Nothing
        Dim certStore As New X509Store("My", StoreLocation.CurrentUser)
        Try
            certStore.Open(OpenFlags.OpenExistingOnly)
            For Each certificate As X509Certificate2 In certStore.Certificates
                If certificate.Subject = CertificateSubject Then
                    ' Return first certificate found
                    MyRet = certificate
                    Exit For
                End If
            Next
            ' Verify the certificate has been found.
            If MyRet Is Nothing Then Throw New CryptographicException("The certificate could not be found.")
        Finally
            ' Close the store even if an exception was thrown.
            certStore.Close()
        End Try
        Return MyRet
    End Function

    ''' <summary>
    ''' Returns True when the folder already exists or Directory_Create succeeds.
    ''' </summary>
    Private Shared Function Vytvoreni_Adresare_ERP(ByVal InCelaCesta As String) As Boolean

        If Directory_Exists(InCelaCesta) Then
            Return True
        Else
            If Directory_Create(InCelaCesta) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Quiet version of FindCertificateBySerialNumber: same store and same search, but failures
    ''' return Nothing without writing Answer.tmp. Kontrola_Naplneni_eReceptu uses it and writes its
    ''' own, more specific message.
    ''' </summary>
    Private Shared Function LokFindCerts(ByVal serialNumber As String) As X509Certificate2
        Try
            Dim store As New X509Store(StoreName.My, StoreLocation.CurrentUser)
            store.Open(OpenFlags.OpenExistingOnly)
            Dim fcollection As X509Certificate2Collection = store.Certificates.Find(X509FindType.FindBySerialNumber, serialNumber, False)
            store.Close()
            Return fcollection(0)
        Catch ArgumentOutOfRangeException As ArgumentOutOfRangeException
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Validates Lok_eRecept and normalises it in place. Mandatory fields are checked, codes are
    ''' limited to their allowed values, and over-long texts are cut with Mid to the field limits.
    ''' Each failing rule sets s100 and returns False at once, and Finally writes that one message
    ''' to Answer.tmp; an exception is written by the Catch instead. Both certificates, the doctor's
    ''' and SUKL's, must be in the current user's store. Returns True only when every rule passes.
    ''' </summary>
    Private Shared Function Kontrola_Naplneni_eReceptu() As Boolean
        Dim Promx509 As X509Certificate2
        ' s100 carries the rejection message from the failing rule to the Finally block. It stays
        ' empty on success and on exceptions.
        Dim s100 As String = ""

        Try
            ' kontrola vyplnění eReceptu
            '****************************************************************
            ' kontrola naplnění vlastní
            If Not Je_Text(Lok_eRecept.CertSN_) Then

                s100 = "Není zadáno sériové číslo kvalifikovaného certifikátu !"
                Return False
            End If

            If Not Je_Text(Lok_eRecept.CertSubj_) Then

                s100 = "Není zadán vlastník kvalifikovaného certifikátu !"
                Return False
            End If

            ' Only the presence of a certificate with this serial number is checked. The subject
            ' text is required but never compared with the certificate.
            Promx509 = LokFindCerts(Lok_eRecept.CertSN_)

            If IsNothing(Promx509) Then
                s100 = "Nebyl nalezen kvalifikovaný certifikát s příslušným sériovým číslem !"
                Return False
            End If

            If Not Je_Text(Lok_eRecept.SuklSN_) Then

                s100 = "Není zadáno sériové číslo certifikátu SUKL !"
                Return False
            End If

            If Not Je_Text(Lok_eRecept.SuklSubj_) Then

                s100 = "Není zadán vlastník certifikátu SUKL !"
                Return False
            End If

            ' The SUKL certificate is looked up the same way, by serial number only.
            Promx509 = LokFindCerts(Lok_eRecept.SuklSN_)

            If IsNothing(Promx509) Then
                s100 = "Nebyl nalezen certifikát SUKL s příslušným sériovým číslem !"
                Return False
            End If


            If Not Je_Text(Lok_eRecept.CestaCise_) Then
                s100 = "Schází zadání cesty k číselníkům !"
                Return False
            End If
            If Not Je_Text(Lok_eRecept.CestaData_) Then
                s100 = "Schází zadání cesty k datům !"
                Return False
            End If
            If Not Je_Text(Lok_eRecept.NazevMdb_) Then
                s100 = "Schází zadání názvu databáze !"
                Return False
            End If

            ' TypRCP_ must be exactly "0" or "1". No Trim is applied here, so " 0" is rejected
            ' even though Nacteni_geReceptu trims it when choosing the layout.
            If Not Lok_eRecept.TypRCP_ = "0" And Not Lok_eRecept.TypRCP_ = "1" Then
                s100 = "Chybný typ receptu (hotový=0, míchaný=1) !"
                Return False
            End If


            ' dokladova cast
            '---------------------------------------------------------------------------------------------------
            If Not Platne_Datum(Lok_eRecept.Doklad_.DatumVystaveni_, False) Then
                s100 = "Schází nebo neplatné datum vystavení receptu !"
                Return False
            End If
            If Not Platne_Datum(Lok_eRecept.Doklad_.PlatnostDo_, False) Then
                s100 = "Schází nebo neplatné datum platnosti receptu !"
                Return False
            End If
            ' An empty repeat count becomes "0". Any other value is normalised through MyCInt and
            ' MyStr so that Fill_Xml's CInt gets plain numeric text.
            If Not Je_Text(Lok_eRecept.Doklad_.Opakovani_) Then
                Lok_eRecept.Doklad_.Opakovani_ = "0"
            Else
                Lok_eRecept.Doklad_.Opakovani_ = MyStr(MyCInt(Lok_eRecept.Doklad_.Opakovani_), True)
            End If

            ' pacientova cast
            '---------------------------------------------------------------------------------------------------
            If Not Je_Text(Lok_eRecept.Doklad_.Pacient_.Prijmeni_) Then
                s100 = "Schází příjmení pacienta !"
                Return False
            End If

            If Not Je_Text(Lok_eRecept.Doklad_.Pacient_.Jmena_) Then
                s100 = "Schází jméno pacienta !"
                Return False
            End If

            ' The birth date is mandatory. After validation Nacteni_geReceptu rewrites it,
            ' together with the two document dates, as yyyy-MM-dd.
            If Not Platne_Datum(Lok_eRecept.Doklad_.Pacient_.DatumNarozeni_, False) Then
                s100 = "Schází nebo neplatné datum narození pacienta !"
                Return False
            End If

            If Not Je_Text(Lok_eRecept.Doklad_.Pacient_.NazevUlice_) Then
                s100 = "Schází název ulice pacienta !"
                Return False
            End If

            If Not Je_Text(Lok_eRecept.Doklad_.Pacient_.NazevObce_) Then
                s100 = "Schází název obce pacienta !"
                Return False
            End If

            ' The postcode must be 5 characters and numeric. "10000" passes, while "100 00" fails
            ' on its length.
            If Not Je_Text(Lok_eRecept.Doklad_.Pacient_.PSC_) Or Not Len(Lok_eRecept.Doklad_.Pacient_.PSC_) = 5 Or Not IsNumeric(Lok_eRecept.Doklad_.Pacient_.PSC_) Then
                s100 = "Schází PSČ, chybná délka nebo chybný znak PSČ pacienta (5 číslic bez mezery) !"
                Return False
            End If

            ' The insured-person number is accepted at 10 or 11 characters; "700101/0000", for
            ' example, is 11. Its characters are not checked here.
            If Not Je_Text(Lok_eRecept.Doklad_.Pacient_.CP_) Or (Not Len(Lok_eRecept.Doklad_.Pacient_.CP_) = 10 And Not Len(Lok_eRecept.Doklad_.Pacient_.CP_) = 11) Then
                s100 = "Schází, chybná délka nebo chybný znak čísla pojištěnce (9-10 číslic bez lomitka) !"
                Return False
            End If

            ' The insurer code must be exactly 3 numeric characters.
            If Not Je_Text(Lok_eRecept.Doklad_.Pacient_.ZP_) Or Not Len(Lok_eRecept.Doklad_.Pacient_.ZP_) = 3 Or Not IsNumeric(Lok_eRecept.Doklad_.Pacient_.ZP_) Then
                s100 = "Schází, chybná délka nebo chybný znak pojišťovny pacienta (3 číslice) !"
                Return False
            End If


            ' An e-mail address is optional, but a given one must have at least 3 characters; its
            ' form is not checked further.
            If Je_Text(Lok_eRecept.Doklad_.Pacient_.Email_) Then
                If Len(Lok_eRecept.Doklad_.Pacient_.Email_) < 3 Then
                    s100 = "Chybné zadání emailu pacienta !"
                    Return False
                End If
            End If

            ' Notification must be SMS or EMAIL in any letter case. Empty is allowed and leaves
            ' the element unset in Fill_Xml.
            If Je_Text(Lok_eRecept.Doklad_.Pacient_.Notifikace_) Then
                If Not (UCase(Lok_eRecept.Doklad_.Pacient_.Notifikace_) = "SMS" Or UCase(Lok_eRecept.Doklad_.Pacient_.Notifikace_) = "EMAIL") Then
                    s100 = "Chybně zadaná notifikace (SMS x EMAIL) !"
                    Return False
                End If
            End If

            ' Mid to 200 characters cuts an over-long prison name. Shorter text, including empty,
            ' comes back unchanged.
            Lok_eRecept.Doklad_.Pacient_.Veznice_ = Mid(Lok_eRecept.Doklad_.Pacient_.Veznice_, 1, 200)

            ' Weight is optional, but a given value must satisfy IsNumeric, which applies the
            ' current culture's decimal separator.
            If Je_Text(Lok_eRecept.Doklad_.Pacient_.Hmotnost_) Then
                If Not IsNumeric(Lok_eRecept.Doklad_.Pacient_.Hmotnost_) Then
                    s100 = "Chybné zadání hmotnosti pacienta !"
                    Return False
                End If
            End If

            ' Sex is mandatory: anything other than M or F in either case, including empty, is
            ' rejected.
            If Not (UCase(Lok_eRecept.Doklad_.Pacient_.Pohlavi_) = "M" Or UCase(Lok_eRecept.Doklad_.Pacient_.Pohlavi_) = "F") Then
                s100 = "Chybný typ pohlaví pacienta (M,F) !"
                Return False
            End If

            ' predepisujici cast
            '---------------------------------------------------------------------------------------------------
            If Not Je_Text(Lok_eRecept.Doklad_.Predepisujici_.Lekar_) Or Not Len(Lok_eRecept.Doklad_.Predepisujici_.Lekar_) = 36 Then
                ' The doctor id must be 36 characters, the length of a hyphenated GUID (32 hex
                ' digits and 4 hyphens). Its characters are not checked.
                s100 = "Schází nebo chybná délka GUID lékaře !"
                Return False
            End If

            ' Text longer than 200 characters is cut; shorter values stay as they are.
            If Len(Lok_eRecept.Doklad_.Predepisujici_.Oddeleni_) > 200 Then _
                Lok_eRecept.Doklad_.Predepisujici_.Oddeleni_ = Mid(Lok_eRecept.Doklad_.Predepisujici_.Oddeleni_, 1, 200)

            ' ICZ is optional, but when present it must be 8 numeric characters. ICP and PZS below
            ' are mandatory, at 8 and 11 characters.
            If Je_Text(Lok_eRecept.Doklad_.Predepisujici_.ICZ_) Then
                If Not Len(Lok_eRecept.Doklad_.Predepisujici_.ICZ_) = 8 Or Not IsNumeric(Lok_eRecept.Doklad_.Predepisujici_.ICZ_) Then
                    s100 = "Schází, chybná délka nebo chybný znak IČZ předepisujícího lékaře (8 číslic) !"
                    Return False
                End If
            End If

            If Not Je_Text(Lok_eRecept.Doklad_.Predepisujici_.ICP_) Or Not Len(Lok_eRecept.Doklad_.Predepisujici_.ICP_) = 8 Or Not IsNumeric(Lok_eRecept.Doklad_.Predepisujici_.ICP_) Then
                s100 = "Schází, chybná délka nebo chybný znak IČP předepisujícího lékaře (8 číslic) !"
                Return False
            End If

            If Not Je_Text(Lok_eRecept.Doklad_.Predepisujici_.PZS_) Or Not Len(Lok_eRecept.Doklad_.Predepisujici_.PZS_) = 11 Or Not IsNumeric(Lok_eRecept.Doklad_.Predepisujici_.PZS_) Then
                s100 = "Schází, chybná délka nebo chybný znak kódu pracoviště předepisujícího lékaře (11 číslic) !"
                Return False
            End If


            ' The prescribing doctor's phone is mandatory but only checked for presence.
            If Not Je_Text(Lok_eRecept.Doklad_.Predepisujici_.Telefon_) Then
                s100 = "Schází telefon předepisujícího lékaře (pouze číslice bez mezer) !"
                Return False
            End If

            If Je_Text(Lok_eRecept.Doklad_.Predepisujici_.Email_) Then
                If Len(Lok_eRecept.Doklad_.Predepisujici_.Email_) < 3 Then
                    s100 = "Chybné zadání emailu předepisujícího lékaře !"
                    Return False
                End If
            End If

            ' A given specialty must have at least 3 characters. Longer text is accepted here,
            ' unlike for the referring doctor.
            If Je_Text(Lok_eRecept.Doklad_.Predepisujici_.Odbornost_) Then
                If Len(Lok_eRecept.Doklad_.Predepisujici_.Odbornost_) < 3 Then
                    s100 = "Schází nebo chybná délka odbornosti předepisujícího lékaře (3 znaky) !"
                    Return False
                End If
            End If

            ' The ambulance password is only required to be present.
            If Not Je_Text(Lok_eRecept.Doklad_.Predepisujici_.HesloAmb_) Then
                s100 = "Není zadáno přístupové heslo ambulance !"
                Return False
            End If

            ' doporucujici cast
            '---------------------------------------------------------------------------------------------------
            If Je_Text(Lok_eRecept.Doklad_.Doporucujici_.Prijmeni_) Then
                ' The referring block is validated only when its surname is given. The surname is
                ' then cut to 35 characters, first names to 24, the clinic name to 200 and the
                ' phone to 20.
                Lok_eRecept.Doklad_.Doporucujici_.Prijmeni_ = Mid(Lok_eRecept.Doklad_.Doporucujici_.Prijmeni_, 1, 35)

                If Not Je_Text(Lok_eRecept.Doklad_.Doporucujici_.Jmena_) Then
                    s100 = "Schází jméno doporučujícího lékaře !"
                    Return False
                End If
                Lok_eRecept.Doklad_.Doporucujici_.Jmena_ = Mid(Lok_eRecept.Doklad_.Doporucujici_.Jmena_, 1, 24)


                If Not Je_Text(Lok_eRecept.Doklad_.Doporucujici_.Nazev_) Then
                    s100 = "Schází název ordinace doporučujícího lékaře !"
                    Return False
                End If
                Lok_eRecept.Doklad_.Doporucujici_.Nazev_ = Mid(Lok_eRecept.Doklad_.Doporucujici_.Nazev_, 1, 200)


                If Je_Text(Lok_eRecept.Doklad_.Doporucujici_.ICZ_) Then
                    If Not Len(Lok_eRecept.Doklad_.Doporucujici_.ICZ_) = 8 Or Not IsNumeric(Lok_eRecept.Doklad_.Doporucujici_.ICZ_) Then
                        s100 = "Chybný počet číslic nebo chybný znak IČZ doporučujícího lékaře (8 číslic bez mezery) !"
                        Return False
                    End If
                End If

                ' For a referring doctor ICP is mandatory at 8 digits, while ICZ is optional.
                If Not Je_Text(Lok_eRecept.Doklad_.Doporucujici_.ICP_) Or Not Len(Lok_eRecept.Doklad_.Doporucujici_.ICP_) = 8 Or Not IsNumeric(Lok_eRecept.Doklad_.Doporucujici_.ICP_) Then
                    s100 = "Schází, chybný počet číslic nebo chybný znak IČP doporučujícího lékaře (8 číslic bez mezery) !"
                    Return False
                End If

                If Not Je_Text(Lok_eRecept.Doklad_.Doporucujici_.Telefon_) Then
                    s100 = "Schází telefon doporučujícího lékaře (pouze číslice bez mezer) !"
                    Return False
                End If
                Lok_eRecept.Doklad_.Doporucujici_.Telefon_ = Mid(Lok_eRecept.Doklad_.Doporucujici_.Telefon_, 1, 20)


                ' The referring doctor's specialty must be exactly 3 characters.
                If Not Je_Text(Lok_eRecept.Doklad_.Doporucujici_.Odbornost_) Or Not Len(Lok_eRecept.Doklad_.Doporucujici_.Odbornost_) = 3 Then
                    s100 = "Schází nebo chybná délka odbornosti předepisujícího lékaře (3 znaky) !"
                    Return False
                End If

            Else
                ' Without a surname every other referring field is cleared, so a partial block
                ' from the input cannot reach Fill_Xml or the temp file.
                Lok_eRecept.Doklad_.Doporucujici_.Jmena_ = ""
                Lok_eRecept.Doklad_.Doporucujici_.Nazev_ = ""
                Lok_eRecept.Doklad_.Doporucujici_.ICZ_ = ""
                Lok_eRecept.Doklad_.Doporucujici_.ICP_ = ""
                Lok_eRecept.Doklad_.Doporucujici_.IC_ = ""
                Lok_eRecept.Doklad_.Doporucujici_.DIC_ = ""
                Lok_eRecept.Doklad_.Doporucujici_.Telefon_ = ""
                Lok_eRecept.Doklad_.Doporucujici_.Odbornost_ = ""
            End If

            ' predepisovana lecivo
            '---------------------------------------------------------------------------------------------------

            If Lok_eRecept.TypRCP_ = "0" Then
                ' Type "0": slot 0 is mandatory and slot 1 is optional, and both follow the same
                ' rules. A missing first name fails, while a missing second name simply skips that
                ' slot's checks.
                Dim iPom As Integer = 0
                ' 1. lék z hotového receptu
                '--------------------------------------------------------------------------------------
                If Je_Text(Lok_eRecept.Doklad_.PLP_(iPom).HVLPReg_.Nazev_) Then
                    ' Limits for each ready-made medicine: name 146, instructions 80, diagnosis
                    ' codes 5, ATC 7, form 27, strength 24, route 15 and package 22 characters.
                    Lok_eRecept.Doklad_.PLP_(iPom).HVLPReg_.Nazev_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom).HVLPReg_.Nazev_, 1, 146)

                    ' The quantity must be numeric. Fill_Xml later rounds it with CInt.
                    If Not Je_Text(Lok_eRecept.Doklad_.PLP_(iPom).Mnozstvi_) Or Not IsNumeric(Lok_eRecept.Doklad_.PLP_(iPom).Mnozstvi_) Then
                        s100 = "Schází nebo chybný znak množství  1. HVLP (integer) !"
                        Return False
                    End If

                    If Not Je_Text(Lok_eRecept.Doklad_.PLP_(iPom).Navod_) Then
                        s100 = "Schází dávkování 1. HVLP !"
                        Return False
                    End If
                    Lok_eRecept.Doklad_.PLP_(iPom).Navod_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom).Navod_, 1, 80)

                    Lok_eRecept.Doklad_.PLP_(iPom).Diagnoza_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom).Diagnoza_, 1, 5)

                    Lok_eRecept.Doklad_.PLP_(iPom).PridruzenaDiagnoza_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom).PridruzenaDiagnoza_, 1, 5)

                    ' The payment type must be one of the six strings "0" to "5"; "6" or " 1" is
                    ' rejected.
                    If Not Lok_eRecept.Doklad_.PLP_(iPom).Uhrada_ = "0" And Not Lok_eRecept.Doklad_.PLP_(iPom).Uhrada_ = "1" And Not Lok_eRecept.Doklad_.PLP_(iPom).Uhrada_ = "2" And Not Lok_eRecept.Doklad_.PLP_(iPom).Uhrada_ = "3" And Not Lok_eRecept.Doklad_.PLP_(iPom).Uhrada_ = "4" And Not Lok_eRecept.Doklad_.PLP_(iPom).Uhrada_ = "5" Then
                        s100 = "Chybný typ úhrady  1. HVLP (0,1,2) !"
                        Return False
                    End If

                    ' The product code is optional but, when given, must be 7 numeric characters.
                    If Je_Text(Lok_eRecept.Doklad_.PLP_(iPom).HVLPReg_.Kod_) Then
                        If Not Len(Lok_eRecept.Doklad_.PLP_(iPom).HVLPReg_.Kod_) = 7 Or Not IsNumeric(Lok_eRecept.Doklad_.PLP_(iPom).HVLPReg_.Kod_) Then
                            s100 = "Schází, chybný počet číslic nebo chybný znak  1.kódu HVLP léku (7 číslic bez mezery) !"
                            Return False
                        End If
                    End If

                    Lok_eRecept.Doklad_.PLP_(iPom).HVLPReg_.ATC_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom).HVLPReg_.ATC_, 1, 7)

                    Lok_eRecept.Doklad_.PLP_(iPom).HVLPReg_.Forma_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom).HVLPReg_.Forma_, 1, 27)

                    Lok_eRecept.Doklad_.PLP_(iPom).HVLPReg_.Sila_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom).HVLPReg_.Sila_, 1, 24)

                    Lok_eRecept.Doklad_.PLP_(iPom).HVLPReg_.CestaPodani_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom).HVLPReg_.CestaPodani_, 1, 15)

                    Lok_eRecept.Doklad_.PLP_(iPom).HVLPReg_.Baleni_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom).HVLPReg_.Baleni_, 1, 22)

                Else
                    s100 = "Schází název  1. HVLP !"
                    Return False
                End If


                ' 2. lék z hotového receptu
                '--------------------------------------------------------------------------------------
                Dim iPom2 As Integer = 1
                ' The second medicine is checked only when it has a name. Without one, its other
                ' fields stay as read, and Fill_Xml does not send that slot.
                If Je_Text(Lok_eRecept.Doklad_.PLP_(iPom2).HVLPReg_.Nazev_) Then
                    Lok_eRecept.Doklad_.PLP_(iPom2).HVLPReg_.Nazev_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom2).HVLPReg_.Nazev_, 1, 146)

                    If Not Je_Text(Lok_eRecept.Doklad_.PLP_(iPom2).Mnozstvi_) Or Not IsNumeric(Lok_eRecept.Doklad_.PLP_(iPom2).Mnozstvi_) Then
                        s100 = "Schází nebo chybný znak množství  2. HVLP (integer) !"
                        Return False
                    End If

                    If Not Je_Text(Lok_eRecept.Doklad_.PLP_(iPom2).Navod_) Then
                        s100 = "Schází dávkování  2. HVLP !"
                        Return False
                    End If
                    Lok_eRecept.Doklad_.PLP_(iPom2).Navod_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom2).Navod_, 1, 80)

                    Lok_eRecept.Doklad_.PLP_(iPom2).Diagnoza_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom2).Diagnoza_, 1, 5)

                    Lok_eRecept.Doklad_.PLP_(iPom2).PridruzenaDiagnoza_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom2).PridruzenaDiagnoza_, 1, 5)

                    If Not Lok_eRecept.Doklad_.PLP_(iPom2).Uhrada_ = "0" And Not Lok_eRecept.Doklad_.PLP_(iPom2).Uhrada_ = "1" And Not Lok_eRecept.Doklad_.PLP_(iPom2).Uhrada_ = "2" And Not Lok_eRecept.Doklad_.PLP_(iPom2).Uhrada_ = "3" And Not Lok_eRecept.Doklad_.PLP_(iPom2).Uhrada_ = "4" And Not Lok_eRecept.Doklad_.PLP_(iPom2).Uhrada_ = "5" Then
                        s100 = "Chybný typ úhrady  2. HVLP (0,1,2) !"
                        Return False
                    End If

                    If Je_Text(Lok_eRecept.Doklad_.PLP_(iPom2).HVLPReg_.Kod_) Then
                        If Not Len(Lok_eRecept.Doklad_.PLP_(iPom2).HVLPReg_.Kod_) = 7 Or Not IsNumeric(Lok_eRecept.Doklad_.PLP_(iPom2).HVLPReg_.Kod_) Then
                            s100 = "Schází, chybný počet číslic nebo chybný znak  2.kódu HVLP léku (7 číslic bez mezery) !"
                            Return False
                        End If
                    End If

                    Lok_eRecept.Doklad_.PLP_(iPom2).HVLPReg_.ATC_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom2).HVLPReg_.ATC_, 1, 7)

                    Lok_eRecept.Doklad_.PLP_(iPom2).HVLPReg_.Forma_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom2).HVLPReg_.Forma_, 1, 27)

                    Lok_eRecept.Doklad_.PLP_(iPom2).HVLPReg_.Sila_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom2).HVLPReg_.Sila_, 1, 24)

                    Lok_eRecept.Doklad_.PLP_(iPom2).HVLPReg_.CestaPodani_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom2).HVLPReg_.CestaPodani_, 1, 15)

                    Lok_eRecept.Doklad_.PLP_(iPom2).HVLPReg_.Baleni_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom2).HVLPReg_.Baleni_, 1, 22)

                End If
            Else
                ' Type "1" holds one compounded product in slot 0. It needs a name, a preparation
                ' procedure (cut to 4000), a numeric component quantity, the unit G or KS and a
                ' component name (cut to 200). Raw material and product code are optional 7-digit
                ' values.
                Dim iPom As Integer = 0

                ' 1. lék z ivlp
                '--------------------------------------------------------------------------------------
                If Je_Text(Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.Nazev_) Then
                    Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.Nazev_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.Nazev_, 1, 146)

                    If Not Je_Text(Lok_eRecept.Doklad_.PLP_(iPom).Mnozstvi_) Or Not IsNumeric(Lok_eRecept.Doklad_.PLP_(iPom).Mnozstvi_) Then
                        s100 = "Schází nebo chybný znak množství  IVLP (integer) !"
                        Return False
                    End If

                    If Not Je_Text(Lok_eRecept.Doklad_.PLP_(iPom).Navod_) Then
                        s100 = "Schází dávkování  IVLP !"
                        Return False
                    End If
                    Lok_eRecept.Doklad_.PLP_(iPom).Navod_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom).Navod_, 1, 80)

                    Lok_eRecept.Doklad_.PLP_(iPom).Diagnoza_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom).Diagnoza_, 1, 5)

                    Lok_eRecept.Doklad_.PLP_(iPom).PridruzenaDiagnoza_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom).PridruzenaDiagnoza_, 1, 5)

                    If Not Lok_eRecept.Doklad_.PLP_(iPom).Uhrada_ = "0" And Not Lok_eRecept.Doklad_.PLP_(iPom).Uhrada_ = "1" And Not Lok_eRecept.Doklad_.PLP_(iPom).Uhrada_ = "2" And Not Lok_eRecept.Doklad_.PLP_(iPom).Uhrada_ = "3" And Not Lok_eRecept.Doklad_.PLP_(iPom).Uhrada_ = "4" And Not Lok_eRecept.Doklad_.PLP_(iPom).Uhrada_ = "5" Then
                        s100 = "Chybný typ úhrady  IVLP (0,1,2) !"
                        Return False
                    End If

                    If Not Je_Text(Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.PostupPripravy_) Then
                        s100 = "Schází postup přípravy  IVLP !"
                        Return False
                    End If
                    Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.PostupPripravy_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.PostupPripravy_, 1, 4000)

                    Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.CestaPodani_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.CestaPodani_, 1, 15)

                    If Not Je_Text(Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.Slozka_Mnozstvi_) Or Not IsNumeric(Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.Slozka_Mnozstvi_) Then
                        s100 = "Schází nebo nesprávně zadané množství IVLP (double) !"
                        Return False
                    End If

                    ' The unit is upper-cased with UCase, so "g" and "ks" pass and empty fails.
                    If Not UCase(Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.Slozka_Jednotka_) = "G" And Not UCase(Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.Slozka_Jednotka_) = "KS" Then
                        s100 = "Chybný typ jednotek  IVLP ('G','KS') !"
                        Return False
                    End If

                    If Not Je_Text(Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.Slozka_Nazev_) Then
                        s100 = "Schází textový název složky !"
                        Return False
                    End If
                    Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.Slozka_Nazev_ = Mid(Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.Slozka_Nazev_, 1, 200)

                    If Je_Text(Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.Slozka_Surovina_) Then
                        If Not Len(Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.Slozka_Surovina_) = 7 Or Not IsNumeric(Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.Slozka_Surovina_) Then
                            s100 = "Schází, chybný počet číslic nebo chybný znak suroviny IVLP (7 číslic bez mezery) !"
                            Return False
                        End If
                    End If

                    If Je_Text(Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.Slozka_HVLPReg_) Then
                        If Not Len(Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.Slozka_HVLPReg_) = 7 Or Not IsNumeric(Lok_eRecept.Doklad_.PLP_(iPom).IPLP_.Slozka_HVLPReg_) Then
                            s100 = "Schází, chybný počet číslic nebo chybný znak kódu HVLP použitého pro IVLP (7 číslic bez mezery) !"
                            Return False
                        End If
                    End If

                Else
                    s100 = "Schází název IVLP !"
                    Return False
                End If

                ' dalsi cast
                '---------------------------------------------------------------------------------------------------
                Lok_eRecept.Doklad_.Pozn_ = Mid(Lok_eRecept.Doklad_.Pozn_, 1, 1000)

                ' The note cut just above and the checks on doctor notification (0 or 1) and state
                ' (0 to 7) are inside the type "1" branch. For type "0" these values reach
                ' Fill_Xml unchecked, and an unknown code leaves its element unset there.
                If Je_Text(Lok_eRecept.Doklad_.UpozornitLekare_) Then
                    If Not Lok_eRecept.Doklad_.UpozornitLekare_ = "0" And Not Lok_eRecept.Doklad_.UpozornitLekare_ = "1" Then
                        s100 = "Chybně zadané upozornění lékkaře (0,1) !"
                        Return False
                    End If
                End If

                If Je_Text(Lok_eRecept.Doklad_.Stav_) Then
                    If Not Lok_eRecept.Doklad_.Stav_ = "0" And Not Lok_eRecept.Doklad_.Stav_ = "1" And Not Lok_eRecept.Doklad_.Stav_ = "2" And Not Lok_eRecept.Doklad_.Stav_ = "3" And Not Lok_eRecept.Doklad_.Stav_ = "4" And Not Lok_eRecept.Doklad_.Stav_ = "5" And Not Lok_eRecept.Doklad_.Stav_ = "6" And Not Lok_eRecept.Doklad_.Stav_ = "7" Then
                        s100 = "Chybně zadaný stav receptu  (0-7) !"
                        Return False
                    End If
                End If
            End If


            Return True
        Catch ex As Exception
            ' An unexpected exception is written with the routine name. s100 is still empty then,
            ' so Finally adds nothing.
            Call Zapis_Chyby_do_Answer_TMP("Kontrola_NaplNení_geReceptu: " & ex.Message.ToString)
            Return False
        Finally
            ' Writing the message here, once, lets each rule limit itself to setting s100 and
            ' returning.
            If Je_Text(s100) Then Call Zapis_Chyby_do_Answer_TMP("Kontrola_NaplNení_geReceptu: " & s100)
        End Try
    End Function


    ''' <summary>
    ''' Clears every field of Lok_eRecept that the reader, writer, checks and mapping use, so fields
    ''' missing from a short input file are empty strings and never values from an earlier run.
    ''' Medicine slots 0 and 1 are both cleared in every variant (registered, unregistered,
    ''' compounded, INN), whatever the type.
    ''' </summary>
    Private Shared Sub Vynulovani_eReceptu()
        Lok_eRecept.CertSN_ = ""
        Lok_eRecept.CertSubj_ = ""
        Lok_eRecept.SuklSN_ = ""
        Lok_eRecept.SuklSubj_ = ""

        Lok_eRecept.CestaCise_ = ""
        Lok_eRecept.CestaData_ = ""
        Lok_eRecept.NazevMdb_ = ""
        Lok_eRecept.TypRCP_ = ""

        Lok_eRecept.Doklad_.DatumVystaveni_ = ""
        Lok_eRecept.Doklad_.PlatnostDo_ = ""
        Lok_eRecept.Doklad_.Akutni_ = ""
        Lok_eRecept.Doklad_.Rodina_ = ""
        Lok_eRecept.Doklad_.Preshranicni_ = ""
        Lok_eRecept.Doklad_.Opakovani_ = ""

        Lok_eRecept.Doklad_.Pacient_.Prijmeni_ = ""
        Lok_eRecept.Doklad_.Pacient_.Jmena_ = ""
        Lok_eRecept.Doklad_.Pacient_.DatumNarozeni_ = ""
        Lok_eRecept.Doklad_.Pacient_.NazevUlice_ = ""
        Lok_eRecept.Doklad_.Pacient_.CisloPopisne_ = ""
        Lok_eRecept.Doklad_.Pacient_.CisloEvidencni_ = ""
        Lok_eRecept.Doklad_.Pacient_.CisloOrientacni_ = ""
        Lok_eRecept.Doklad_.Pacient_.NazevObce_ = ""
        Lok_eRecept.Doklad_.Pacient_.NazevCastiObce_ = ""
        Lok_eRecept.Doklad_.Pacient_.NazevOkresu_ = ""
        Lok_eRecept.Doklad_.Pacient_.PSC_ = ""

        Lok_eRecept.Doklad_.Pacient_.DruhDokladu_ = ""
        Lok_eRecept.Doklad_.Pacient_.CisloDokladu_ = ""
        Lok_eRecept.Doklad_.Pacient_.ROB_ = ""
        Lok_eRecept.Doklad_.Pacient_.CP_ = ""
        Lok_eRecept.Doklad_.Pacient_.ZP_ = ""
        Lok_eRecept.Doklad_.Pacient_.Telefon_ = ""
        Lok_eRecept.Doklad_.Pacient_.Email_ = ""
        Lok_eRecept.Doklad_.Pacient_.Notifikace_ = ""
        Lok_eRecept.Doklad_.Pacient_.Veznice_ = ""
        Lok_eRecept.Doklad_.Pacient_.Hmotnost_ = ""
        Lok_eRecept.Doklad_.Pacient_.Pohlavi_ = ""

        Lok_eRecept.Doklad_.Predepisujici_.Lekar_ = ""
        Lok_eRecept.Doklad_.Predepisujici_.Oddeleni_ = ""
        Lok_eRecept.Doklad_.Predepisujici_.ICZ_ = ""
        Lok_eRecept.Doklad_.Predepisujici_.ICP_ = ""
        Lok_eRecept.Doklad_.Predepisujici_.PZS_ = ""
        Lok_eRecept.Doklad_.Predepisujici_.Telefon_ = ""
        Lok_eRecept.Doklad_.Predepisujici_.Email_ = ""
        Lok_eRecept.Doklad_.Predepisujici_.Odbornost_ = ""
        Lok_eRecept.Doklad_.Predepisujici_.HesloAmb_ = ""

        Lok_eRecept.Doklad_.Doporucujici_.Prijmeni_ = ""
        Lok_eRecept.Doklad_.Doporucujici_.Jmena_ = ""
        Lok_eRecept.Doklad_.Doporucujici_.Nazev_ = ""
        Lok_eRecept.Doklad_.Doporucujici_.ICZ_ = ""
        Lok_eRecept.Doklad_.Doporucujici_.ICP_ = ""
        Lok_eRecept.Doklad_.Doporucujici_.IC_ = ""
        Lok_eRecept.Doklad_.Doporucujici_.DIC_ = ""
        Lok_eRecept.Doklad_.Doporucujici_.Telefon_ = ""
        Lok_eRecept.Doklad_.Doporucujici_.Odbornost_ = ""


        ' Slot 0 and slot 1 are cleared with the same list, which requires the array to have at
        ' least these two entries.
        Dim iPo_TP As Integer = 0

        Lok_eRecept.Doklad_.PLP_(iPo_TP).Mnozstvi_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).Navod_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).Diagnoza_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).PridruzenaDiagnoza_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).Uhrada_ = ""
        '------- HVLP -registrovane
        Lok_eRecept.Doklad_.PLP_(iPo_TP).HVLPReg_.Kod_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).HVLPReg_.ATC_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).HVLPReg_.Nazev_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).HVLPReg_.Forma_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).HVLPReg_.Sila_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).HVLPReg_.CestaPodani_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).HVLPReg_.Baleni_ = ""
        '------- HVLP - neregistrovane
        Lok_eRecept.Doklad_.PLP_(iPo_TP).HVLPNereg_.Kod_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).HVLPNereg_.ATC_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).HVLPNereg_.Nazev_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).HVLPNereg_.Forma_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).HVLPNereg_.Sila_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).HVLPNereg_.CestaPodani_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).HVLPNereg_.Baleni_ = ""
        '------- IPLP
        Lok_eRecept.Doklad_.PLP_(iPo_TP).IPLP_.PostupPripravy_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).IPLP_.Nazev_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).IPLP_.CestaPodani_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).IPLP_.Slozka_Mnozstvi_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).IPLP_.Slozka_Jednotka_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).IPLP_.Slozka_Nazev_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).IPLP_.Slozka_Surovina_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).IPLP_.Slozka_HVLPReg_ = ""
        '------- INN
        Lok_eRecept.Doklad_.PLP_(iPo_TP).INN_.Nazev_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).INN_.Forma_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).INN_.Sila_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).INN_.CestaPodani_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).INN_.Baleni_ = ""

        Lok_eRecept.Doklad_.PLP_(iPo_TP).Nezamenovat_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).Prekroceni_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).ZadankaZP_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TP).ID_LP_Zdroj_ = ""

        Dim iPo_TV As Integer = 1

        Lok_eRecept.Doklad_.PLP_(iPo_TV).Mnozstvi_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).Navod_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).Diagnoza_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).PridruzenaDiagnoza_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).Uhrada_ = ""
        '------- HVLP
        Lok_eRecept.Doklad_.PLP_(iPo_TV).HVLPReg_.Kod_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).HVLPReg_.ATC_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).HVLPReg_.Nazev_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).HVLPReg_.Forma_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).HVLPReg_.Sila_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).HVLPReg_.CestaPodani_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).HVLPReg_.Baleni_ = ""
        '------- HVLP - neregistrovane
        Lok_eRecept.Doklad_.PLP_(iPo_TV).HVLPNereg_.Kod_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).HVLPNereg_.ATC_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).HVLPNereg_.Nazev_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).HVLPNereg_.Forma_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).HVLPNereg_.Sila_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).HVLPNereg_.CestaPodani_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).HVLPNereg_.Baleni_ = ""
        '------- IPLP
        Lok_eRecept.Doklad_.PLP_(iPo_TV).IPLP_.PostupPripravy_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).IPLP_.Nazev_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).IPLP_.CestaPodani_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).IPLP_.Slozka_Mnozstvi_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).IPLP_.Slozka_Jednotka_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).IPLP_.Slozka_Nazev_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).IPLP_.Slozka_Surovina_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).IPLP_.Slozka_HVLPReg_ = ""
        '------- INN
        Lok_eRecept.Doklad_.PLP_(iPo_TV).INN_.Nazev_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).INN_.Forma_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).INN_.Sila_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).INN_.CestaPodani_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).INN_.Baleni_ = ""

        Lok_eRecept.Doklad_.PLP_(iPo_TV).Nezamenovat_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).Prekroceni_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).ZadankaZP_ = ""
        Lok_eRecept.Doklad_.PLP_(iPo_TV).ID_LP_Zdroj_ = ""

        Lok_eRecept.Doklad_.Pozn_ = ""
        Lok_eRecept.Doklad_.UpozornitLekare_ = ""
        Lok_eRecept.Doklad_.Stav_ = ""

        Lok_eRecept.Zprava_.ID_Zpravy_ = ""
        Lok_eRecept.Zprava_.Verze_ = ""
        Lok_eRecept.Zprava_.Odeslano_ = ""
        Lok_eRecept.Zprava_.SW_Klienta_ = ""
    End Sub


    ''' <summary>
    ''' Reads eRecept.tmp, one field per line in a fixed order, into Lok_eRecept, validates it and
    ''' completes the data the request needs. The layout is the one Zapis_eReceptu_TMP writes: 54
    ''' header lines, then 24 medicine lines for type "0" (two slots of 12) or 13 for type "1", then
    ''' the note, doctor notification and state. That makes 81 or 70 lines in all. On success it
    ''' also sets the database paths and generates ids; on failure the checks have written the
    ''' reason.
    ''' </summary>
    Private Shared Function Nacteni_geReceptu(ByVal InCelaCesta As String) As Boolean
        Dim iP As Integer = -1

        Try
            ' vynulování eReceptu
            Call Vynulovani_eReceptu()

            ' otevření toku čtení vstupního souboru eReceptu
            Using TextReadStream As New StreamReader(InCelaCesta, System.Text.Encoding.Default)
                ' Peek returns -1 at the end of the stream. Each later field is then skipped and
                ' keeps the empty value from the reset, which leaves a short file to be rejected
                ' by the checks.
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.CertSN_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.CertSubj_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.SuklSN_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.SuklSubj_ = TextReadStream.ReadLine()

                If TextReadStream.Peek() >= 0 Then Lok_eRecept.CestaCise_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.CestaData_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.NazevMdb_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.TypRCP_ = TextReadStream.ReadLine()

                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.DatumVystaveni_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PlatnostDo_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Akutni_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Rodina_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Preshranicni_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Opakovani_ = TextReadStream.ReadLine()

                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.Prijmeni_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.Jmena_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.DatumNarozeni_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.NazevUlice_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.CisloPopisne_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.CisloEvidencni_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.CisloOrientacni_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.NazevObce_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.NazevCastiObce_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.NazevOkresu_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.PSC_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.DruhDokladu_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.CisloDokladu_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.ROB_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.CP_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.ZP_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.Telefon_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.Email_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.Notifikace_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.Veznice_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.Hmotnost_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pacient_.Pohlavi_ = TextReadStream.ReadLine()

                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Predepisujici_.Lekar_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Predepisujici_.Oddeleni_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Predepisujici_.ICZ_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Predepisujici_.ICP_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Predepisujici_.PZS_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Predepisujici_.Telefon_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Predepisujici_.Email_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Predepisujici_.Odbornost_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Predepisujici_.HesloAmb_ = TextReadStream.ReadLine()

                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Doporucujici_.Prijmeni_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Doporucujici_.Jmena_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Doporucujici_.Nazev_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Doporucujici_.ICZ_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Doporucujici_.ICP_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Doporucujici_.IC_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Doporucujici_.DIC_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Doporucujici_.Telefon_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Doporucujici_.Odbornost_ = TextReadStream.ReadLine()

                ' The type is trimmed here, but Kontrola_Naplneni_eReceptu later requires exactly
                ' "0" or "1". The layout of the medicine block is therefore chosen before the type
                ' is validated. Fill_Xml branches on gJeHotovy rather than on TypRCP_.
                gJeHotovy = Trim(Lok_eRecept.TypRCP_) = "0"

                If gJeHotovy Then
                    ' Both slots are read for type "0" even when only one medicine is prescribed,
                    ' so the file must contain 12 lines per slot, blank where a slot is unused.
                    For iP = 0 To 1
                        If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP).Mnozstvi_ = TextReadStream.ReadLine()
                        If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP).Navod_ = TextReadStream.ReadLine()
                        If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP).Diagnoza_ = TextReadStream.ReadLine()
                        If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP).PridruzenaDiagnoza_ = TextReadStream.ReadLine()
                        If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP).Uhrada_ = TextReadStream.ReadLine()
                        ' hvlp reg
                        If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.Kod_ = TextReadStream.ReadLine()
                        If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.ATC_ = TextReadStream.ReadLine()
                        If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.Nazev_ = TextReadStream.ReadLine()
                        If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.Forma_ = TextReadStream.ReadLine()
                        If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.Sila_ = TextReadStream.ReadLine()
                        If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.CestaPodani_ = TextReadStream.ReadLine()
                        If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.Baleni_ = TextReadStream.ReadLine()
                    Next
                Else
                    ' The compounded layout has only slot 0, with 13 lines.
                    Dim iP_Tm As Integer = 0
                    If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP_Tm).Mnozstvi_ = TextReadStream.ReadLine()
                    If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP_Tm).Navod_ = TextReadStream.ReadLine()
                    If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP_Tm).Diagnoza_ = TextReadStream.ReadLine()
                    If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP_Tm).PridruzenaDiagnoza_ = TextReadStream.ReadLine()
                    If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP_Tm).Uhrada_ = TextReadStream.ReadLine()
                    ' iplp
                    If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP_Tm).IPLP_.PostupPripravy_ = TextReadStream.ReadLine()
                    If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP_Tm).IPLP_.Nazev_ = TextReadStream.ReadLine()
                    If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP_Tm).IPLP_.CestaPodani_ = TextReadStream.ReadLine()
                    If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP_Tm).IPLP_.Slozka_Mnozstvi_ = TextReadStream.ReadLine()
                    If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP_Tm).IPLP_.Slozka_Jednotka_ = TextReadStream.ReadLine()
                    If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP_Tm).IPLP_.Slozka_Nazev_ = TextReadStream.ReadLine()
                    If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP_Tm).IPLP_.Slozka_Surovina_ = TextReadStream.ReadLine()
                    If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.PLP_(iP_Tm).IPLP_.Slozka_HVLPReg_ = TextReadStream.ReadLine()
                End If

                ' dalsi cast
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Pozn_ = TextReadStream.ReadLine()
                ' The last three lines follow the medicine block, so their position depends on the
                ' chosen layout.
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.UpozornitLekare_ = TextReadStream.ReadLine()
                If TextReadStream.Peek() >= 0 Then Lok_eRecept.Doklad_.Stav_ = TextReadStream.ReadLine()

                ' kontrola naplnění eReceptu
                If Kontrola_Naplneni_eReceptu() Then

                    ' inicializace cest a jména mdb kartotéky
                    gCestaCise = Lok_eRecept.CestaCise_
                    ' These globals drive the Open_Dbs calls in Send_eRecept, and they are set
                    ' only after validation has passed.
                    gCestaData = Lok_eRecept.CestaData_
                    gNazevMDB = Lok_eRecept.NazevMdb_

                    ' The dates are rewritten as yyyy-MM-dd text after validation. The later CDate
                    ' calls in Fill_Xml, Zapis_do_MDB and Zapis_Answer_TMP parse this form.
                    Lok_eRecept.Doklad_.DatumVystaveni_ = CDate(Lok_eRecept.Doklad_.DatumVystaveni_).ToString("yyyy-MM-dd")
                    Lok_eRecept.Doklad_.PlatnostDo_ = CDate(Lok_eRecept.Doklad_.PlatnostDo_).ToString("yyyy-MM-dd")
                    Lok_eRecept.Doklad_.Pacient_.DatumNarozeni_ = CDate(Lok_eRecept.Doklad_.Pacient_.DatumNarozeni_).ToString("yyyy-MM-dd")

                    ' Generace ID_LP
                    If gJeHotovy Then
                        ' Both source ids are generated for type "0" even when slot 1 is empty.
                        ' Only slots with a name are sent, but Zapis_Answer_TMP writes the id of
                        ' slot 1 anyway.
                        Lok_eRecept.Doklad_.PLP_(0).ID_LP_Zdroj_ = Generace_ID.Generace_ID_LP_Zdroj()
                        Lok_eRecept.Doklad_.PLP_(1).ID_LP_Zdroj_ = Generace_ID.Generace_ID_LP_Zdroj()
                    Else
                        Lok_eRecept.Doklad_.PLP_(0).ID_LP_Zdroj_ = Generace_ID.Generace_ID_LP_Zdroj()
                    End If

                    ' vyplnění údajů zprávy
                    Lok_eRecept.Zprava_.ID_Zpravy_ = Guid.NewGuid.ToString()

                    ' The version text is fixed. The message id just above is a new GUID for every
                    ' successful read, so sending the same file again produces a new message.
                    Lok_eRecept.Zprava_.Verze_ = "201704A"
                    Dim LocalNow As DateTime = Now()
                    Dim docOffset As New DateTimeOffset(LocalNow, TimeZoneInfo.Local.GetUtcOffset(LocalNow))
                    ' Format "o" is the round-trip form. For a Local DateTime it includes the UTC
                    ' offset, for example "T10:15:00.0000000+01:00" at the end.
                    Lok_eRecept.Zprava_.Odeslano_ = LocalNow.ToString("o")
                    Lok_eRecept.Zprava_.SW_Klienta_ = "QuadeDexsro"

                    Return True
                End If
            End Using

            ' Reached only when validation failed, and its message is already in Answer.tmp.
            Return False
        Catch ex As Exception
            Call Zapis_Chyby_do_Answer_TMP("Nacteni_geReceptu:  " & vbCrLf & ex.Message.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills Lok_eRecept with a fixed sample prescription for exercising the chain. It contains set
    ''' certificate serials and password, sample patient and doctors, an issue date of today, a
    ''' validity ending 14 days later, and either two ready-made medicines (type "0") or one
    ''' compounded product. The paths point at Cise\ and Data\ under gCestaProgr. Dates are written
    ''' as dd.MM.yyyy text, the form the checks read.
    ''' </summary>
    Private Shared Sub Naplneni_eReceptu(ByVal InTypRCP As String)
        ' vynulování eReceptu
        Call Vynulovani_eReceptu()

        Lok_eRecept.CertSN_ = "<CERT_SERIAL_NUMBER>"
        Lok_eRecept.CertSubj_ = "MUDr. Jana Testová"
        Lok_eRecept.SuklSN_ = "<SUKL_CERT_SERIAL_NUMBER>"
        Lok_eRecept.SuklSubj_ = "QuadeDex s.r.o."
        Lok_eRecept.CestaCise_ = gCestaProgr & "Cise\"
        Lok_eRecept.CestaData_ = gCestaProgr & "Data\"
        Lok_eRecept.NazevMdb_ = "KartotekaD.mdb"
        Lok_eRecept.TypRCP_ = InTypRCP

        Lok_eRecept.Doklad_.DatumVystaveni_ = Now().ToString("dd.MM.yyyy")
        ' DateAdd adds 14 days to now. A prescription issued on day 20 of a 30-day month is
        ' therefore valid until day 4 of the next month.
        Lok_eRecept.Doklad_.PlatnostDo_ = DateAdd(DateInterval.Day, 14, Now()).ToString("dd.MM.yyyy")
        Lok_eRecept.Doklad_.Opakovani_ = "0"

        Lok_eRecept.Doklad_.Pacient_.Prijmeni_ = "Zkušební"
        Lok_eRecept.Doklad_.Pacient_.Jmena_ = "Pavel"
        Lok_eRecept.Doklad_.Pacient_.DatumNarozeni_ = "1.1.1970"
        Lok_eRecept.Doklad_.Pacient_.NazevUlice_ = "Testovací 1"
        Lok_eRecept.Doklad_.Pacient_.NazevObce_ = "TESTOV"
        Lok_eRecept.Doklad_.Pacient_.PSC_ = "10000"
        ' With the slash the value is 11 characters long, within the 10 or 11 that validation
        ' allows.
        Lok_eRecept.Doklad_.Pacient_.CP_ = "700101/0000"
        Lok_eRecept.Doklad_.Pacient_.ZP_ = "111"
        Lok_eRecept.Doklad_.Pacient_.Telefon_ = "700000000"
        Lok_eRecept.Doklad_.Pacient_.Email_ = "pacient@mail.example"
        Lok_eRecept.Doklad_.Pacient_.Notifikace_ = "SMS"
        Lok_eRecept.Doklad_.Pacient_.Veznice_ = "Ruzyně"
        ' The weight uses a decimal comma, the form Fill_Xml's CDec reads under a comma culture.
        Lok_eRecept.Doklad_.Pacient_.Hmotnost_ = "128,50"
        Lok_eRecept.Doklad_.Pacient_.Pohlavi_ = "F"

        Lok_eRecept.Doklad_.Predepisujici_.Lekar_ = "00000000-0000-0000-0000-000000000000"
        Lok_eRecept.Doklad_.Predepisujici_.Oddeleni_ = "Ordinace prakt. lékaře"
        Lok_eRecept.Doklad_.Predepisujici_.ICZ_ = "99999000"
        Lok_eRecept.Doklad_.Predepisujici_.ICP_ = "99999001"
        Lok_eRecept.Doklad_.Predepisujici_.PZS_ = "00000000001"
        Lok_eRecept.Doklad_.Predepisujici_.Telefon_ = "400000000"
        Lok_eRecept.Doklad_.Predepisujici_.Email_ = "lekar@ordinace.example"
        Lok_eRecept.Doklad_.Predepisujici_.Odbornost_ = "001"
        Lok_eRecept.Doklad_.Predepisujici_.HesloAmb_ = "<AMBULANCE_PASSWORD>"

        Lok_eRecept.Doklad_.Doporucujici_.Prijmeni_ = "Testovací"
        Lok_eRecept.Doklad_.Doporucujici_.Jmena_ = "Karel"
        Lok_eRecept.Doklad_.Doporucujici_.Nazev_ = "Ortopedie"
        Lok_eRecept.Doklad_.Doporucujici_.ICZ_ = "99998000"
        Lok_eRecept.Doklad_.Doporucujici_.ICP_ = "99998001"
        Lok_eRecept.Doklad_.Doporucujici_.IC_ = "12345678"
        Lok_eRecept.Doklad_.Doporucujici_.DIC_ = "CZ12345678"
        Lok_eRecept.Doklad_.Doporucujici_.Telefon_ = "400000001"
        Lok_eRecept.Doklad_.Doporucujici_.Odbornost_ = "606"

        ' Only "0" fills the ready-made slots; any other type gets the compounded product.
        If InTypRCP = "0" Then
            Dim iP As Integer = 0
            ' 1.LP
            Lok_eRecept.Doklad_.PLP_(iP).Mnozstvi_ = "1"
            Lok_eRecept.Doklad_.PLP_(iP).Navod_ = "1-0-1"
            Lok_eRecept.Doklad_.PLP_(iP).Diagnoza_ = "J111"
            Lok_eRecept.Doklad_.PLP_(iP).PridruzenaDiagnoza_ = ""
            Lok_eRecept.Doklad_.PLP_(iP).Uhrada_ = "0"
            ' hvlp reg
            Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.Kod_ = "0178592"
            Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.ATC_ = "G03AA16"
            Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.Nazev_ = "VEREZANA"
            Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.Forma_ = "TBL FLM"
            Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.Sila_ = "0,03MG/2MG"
            Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.CestaPodani_ = "POR"
            Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.Baleni_ = "3X21"

            ' 2.LP
            Dim iP1 As Integer = 1
            Lok_eRecept.Doklad_.PLP_(iP1).Mnozstvi_ = "1"
            Lok_eRecept.Doklad_.PLP_(iP1).Navod_ = "0-0-1"
            Lok_eRecept.Doklad_.PLP_(iP1).Diagnoza_ = "A000"
            Lok_eRecept.Doklad_.PLP_(iP1).PridruzenaDiagnoza_ = ""
            Lok_eRecept.Doklad_.PLP_(iP1).Uhrada_ = "1"
            ' hvlp reg
            Lok_eRecept.Doklad_.PLP_(iP1).HVLPReg_.Kod_ = "0132751"
            Lok_eRecept.Doklad_.PLP_(iP1).HVLPReg_.ATC_ = "G03AA15"
            Lok_eRecept.Doklad_.PLP_(iP1).HVLPReg_.Nazev_ = "BELARA"
            Lok_eRecept.Doklad_.PLP_(iP1).HVLPReg_.Forma_ = "TBL FLM"
            Lok_eRecept.Doklad_.PLP_(iP1).HVLPReg_.Sila_ = "0,03MG/2MG"
            Lok_eRecept.Doklad_.PLP_(iP1).HVLPReg_.CestaPodani_ = "POR"
            Lok_eRecept.Doklad_.PLP_(iP1).HVLPReg_.Baleni_ = "100x100"
        Else
            Dim iP As Integer = 0
            ' 1.LP
            Lok_eRecept.Doklad_.PLP_(iP).Mnozstvi_ = "1"
            Lok_eRecept.Doklad_.PLP_(iP).Navod_ = "jedenkrát denně"
            Lok_eRecept.Doklad_.PLP_(iP).Diagnoza_ = "I10"
            Lok_eRecept.Doklad_.PLP_(iP).PridruzenaDiagnoza_ = ""
            Lok_eRecept.Doklad_.PLP_(iP).Uhrada_ = "2"

            Lok_eRecept.Doklad_.PLP_(iP).IPLP_.PostupPripravy_ = "aaaaaaaaaa bbbbbbbbbbbb cccccccccc"
            Lok_eRecept.Doklad_.PLP_(iP).IPLP_.Nazev_ = "Můj vlastí IVLP"
            Lok_eRecept.Doklad_.PLP_(iP).IPLP_.CestaPodani_ = "INJ"
            Lok_eRecept.Doklad_.PLP_(iP).IPLP_.Slozka_Mnozstvi_ = "25,5"
            Lok_eRecept.Doklad_.PLP_(iP).IPLP_.Slozka_Jednotka_ = "KS"
            Lok_eRecept.Doklad_.PLP_(iP).IPLP_.Slozka_Nazev_ = "186Re-koloidní rhenium sulfid in"
            Lok_eRecept.Doklad_.PLP_(iP).IPLP_.Slozka_Surovina_ = "1234567"
            Lok_eRecept.Doklad_.PLP_(iP).IPLP_.Slozka_HVLPReg_ = "1234567"
        End If

        ' dalsi cast
        Lok_eRecept.Doklad_.Pozn_ = "poznámka"
        Lok_eRecept.Doklad_.UpozornitLekare_ = "0"
        Lok_eRecept.Doklad_.Stav_ = "2"
    End Sub


    ''' <summary>
    ''' Writes Lok_eRecept to the temp eRecept.tmp in exactly the line order that Nacteni_geReceptu
    ''' reads, so a change on one side without the other shifts every later field. The medicine
    ''' block requires TypRCP_ to be exactly "0" here, while the reader uses the trimmed value; the
    ''' two agree for the sample data. The file is replaced on each call.
    ''' </summary>
    Private Shared Function Zapis_eReceptu_TMP() As Boolean
        Dim iP As Integer

        Try
            ' inicializace, nastavení a otvření toku zápisu do souboru eRecept
            Using TextWriteStream As New StreamWriter(gCestaTemp & "eRecept.tmp", False, System.Text.Encoding.Default)

                TextWriteStream.WriteLine(Lok_eRecept.CertSN_)
                TextWriteStream.WriteLine(Lok_eRecept.CertSubj_)
                TextWriteStream.WriteLine(Lok_eRecept.SuklSN_)
                TextWriteStream.WriteLine(Lok_eRecept.SuklSubj_)
                TextWriteStream.WriteLine(Lok_eRecept.CestaCise_)
                TextWriteStream.WriteLine(Lok_eRecept.CestaData_)
                TextWriteStream.WriteLine(Lok_eRecept.NazevMdb_)
                TextWriteStream.WriteLine(Lok_eRecept.TypRCP_)

                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.DatumVystaveni_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PlatnostDo_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Akutni_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Rodina_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Preshranicni_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Opakovani_)

                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.Prijmeni_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.Jmena_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.DatumNarozeni_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.NazevUlice_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.CisloPopisne_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.CisloEvidencni_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.CisloOrientacni_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.NazevObce_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.NazevCastiObce_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.NazevOkresu_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.PSC_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.DruhDokladu_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.CisloDokladu_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.ROB_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.CP_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.ZP_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.Telefon_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.Email_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.Notifikace_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.Veznice_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.Hmotnost_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pacient_.Pohlavi_)

                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Predepisujici_.Lekar_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Predepisujici_.Oddeleni_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Predepisujici_.ICZ_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Predepisujici_.ICP_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Predepisujici_.PZS_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Predepisujici_.Telefon_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Predepisujici_.Email_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Predepisujici_.Odbornost_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Predepisujici_.HesloAmb_)

                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Doporucujici_.Prijmeni_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Doporucujici_.Jmena_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Doporucujici_.Nazev_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Doporucujici_.ICZ_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Doporucujici_.ICP_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Doporucujici_.IC_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Doporucujici_.DIC_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Doporucujici_.Telefon_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Doporucujici_.Odbornost_)

                ' Type "0" writes both slots, 12 lines each, even if slot 1 is empty, matching the
                ' reader's loop.
                If Lok_eRecept.TypRCP_ = "0" Then
                    For iP = 0 To 1
                        TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP).Mnozstvi_)
                        TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP).Navod_)
                        TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP).Diagnoza_)
                        TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP).PridruzenaDiagnoza_)
                        TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP).Uhrada_)
                        ' hvlp reg
                        TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.Kod_)
                        TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.ATC_)
                        TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.Nazev_)
                        TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.Forma_)
                        TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.Sila_)
                        TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.CestaPodani_)
                        TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP).HVLPReg_.Baleni_)
                    Next
                Else
                    Dim iP_Tm As Integer = 0
                    TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP_Tm).Mnozstvi_)
                    TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP_Tm).Navod_)
                    TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP_Tm).Diagnoza_)
                    TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP_Tm).PridruzenaDiagnoza_)
                    TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP_Tm).Uhrada_)
                    ' iplp
                    TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP_Tm).IPLP_.PostupPripravy_)
                    TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP_Tm).IPLP_.Nazev_)
                    TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP_Tm).IPLP_.CestaPodani_)
                    TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP_Tm).IPLP_.Slozka_Mnozstvi_)
                    TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP_Tm).IPLP_.Slozka_Jednotka_)
                    TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP_Tm).IPLP_.Slozka_Nazev_)
                    TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP_Tm).IPLP_.Slozka_Surovina_)
                    TextWriteStream.WriteLine(Lok_eRecept.Doklad_.PLP_(iP_Tm).IPLP_.Slozka_HVLPReg_)
                End If

                ' dalsi cast
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Pozn_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.UpozornitLekare_)
                TextWriteStream.WriteLine(Lok_eRecept.Doklad_.Stav_)

                ' uzavření toku
                TextWriteStream.Close()
            End Using

            Return True
        Catch ex As Exception
            Call Zapis_Chyby_do_Answer_TMP("Zapis_eReceptu_TMP:  " & vbCrLf & ex.Message.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Treats the network as available when a stream to a well-known public web page can be opened.
    ''' The stream is closed at once and nothing is read. Any failure, such as no network, no name
    ''' resolution, a proxy problem or a timeout, returns False with the message in Answer.tmp.
    ''' </summary>
    Private Shared Function IsInternetConnection() As Boolean
        Try
            Using client As WebClient = New WebClient()
                Using stream As IO.Stream = client.OpenRead("http://www.google.com")
                    ' Returning from inside both Using blocks still disposes the stream and the
                    ' client.
                    Return True
                End Using
            End Using
        Catch ex As Exception
            Call Zapis_Chyby_do_Answer_TMP("IsInternetConnection:  " & vbCrLf & ex.Message.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Empties every reply field. The loops cover however many LP_ and Chyba_ slots exist, so a
    ''' reply with fewer entries than slots leaves the rest empty rather than stale.
    ''' </summary>
    Private Shared Sub Vynulovani_Answ()
        Lok_Answer.Doklad_.ID_Dokladu_ = ""

        Dim iP As Integer
        For iP = 0 To Lok_Answer.Doklad_.LP_.Count - 1
            Lok_Answer.Doklad_.LP_(iP).ID_LP_Zdroj_ = ""
            Lok_Answer.Doklad_.LP_(iP).ID_LP_ = ""
        Next

        For iP = 0 To Lok_Answer.Chyba_.Count - 1
            Lok_Answer.Chyba_(iP).Kod_ = ""
            Lok_Answer.Chyba_(iP).Skupina_ = ""
            Lok_Answer.Chyba_(iP).Popis_ = ""
            Lok_Answer.Chyba_(iP).Doporuceni_ = ""
        Next

        Lok_Answer.Zprava_.ID_Zpravy_ = ""
        Lok_Answer.Zprava_.Verze_ = ""
        Lok_Answer.Zprava_.Odeslano_ = ""
        Lok_Answer.Zprava_.ID_Podani_ = ""
        Lok_Answer.Zprava_.Prijato_ = ""
    End Sub

    ''' <summary>
    ''' Copies the CUER response field by field into Lok_Answer. Lok_Answer.Doklad_.LP_ and
    ''' Lok_Answer.Chyba_ have two entries each, so only the first two errors are kept; a response
    ''' without errors leaves Chyba_ empty.
    ''' </summary>
    Private Shared Function Naplneni_Answer(ByVal zalozeni As ulozeni_dokladu_odpoved_type, Optional ByVal AnoPrint As Boolean = False) As Boolean

        ' Clearing happens before the copy, so any slot the reply does not fill reads as empty in
        ' Zapis_Answer_TMP and Zapis_do_MDB.
        Call Vynulovani_Answ()
        Try

            ' A rejected prescription comes back without Doklad, with its errors in Chyba.
            Lok_Answer.Doklad_.ID_Dokladu_ = zalozeni.Doklad?.ID_Dokladu
            If AnoPrint Then Debug.Print(Lok_Answer.Doklad_.ID_Dokladu_)
            Dim iP As Integer = 0
            ' When Doklad is missing, the null-conditional gives Nothing and If substitutes an
            ' empty array, so the loop does not run. Each LP in the reply goes into the next slot.
            For Each LP As ulozeni_lp_odpoved_type In If(zalozeni.Doklad?.LP, New ulozeni_lp_odpoved_type() {})
                Lok_Answer.Doklad_.LP_(iP).ID_LP_Zdroj_ = LP.ID_LP_Zdroj
                Lok_Answer.Doklad_.LP_(iP).ID_LP_ = LP.ID_LP

                If AnoPrint Then Debug.Print(Lok_Answer.Doklad_.LP_(iP).ID_LP_Zdroj_)
                If AnoPrint Then Debug.Print(Lok_Answer.Doklad_.LP_(iP).ID_LP_)

                iP = iP + 1
            Next

            iP = 0

            For Each Err As chyba_type In If(zalozeni.Chyba, New chyba_type() {})
                ' Errors past the last slot are dropped, so a reply with three errors keeps the
                ' first two.
                If iP > UBound(Lok_Answer.Chyba_) Then Exit For
                Lok_Answer.Chyba_(iP).Kod_ = Err.Kod
                Lok_Answer.Chyba_(iP).Skupina_ = Err.Skupina
                Lok_Answer.Chyba_(iP).Popis_ = Err.Popis
                Lok_Answer.Chyba_(iP).Doporuceni_ = Err.Doporuceni

                If AnoPrint Then Debug.Print(Lok_Answer.Chyba_(iP).Kod_)
                If AnoPrint Then Debug.Print(Lok_Answer.Chyba_(iP).Skupina_)
                If AnoPrint Then Debug.Print(Lok_Answer.Chyba_(iP).Popis_)
                If AnoPrint Then Debug.Print(Lok_Answer.Chyba_(iP).Doporuceni_)
                iP = iP + 1
            Next

            ' Zprava is read without a null check. The reply's dates are stored as dd.MM.yyyy
            ' text, so their time of day is dropped.
            With zalozeni.Zprava
                Lok_Answer.Zprava_.ID_Zpravy_ = .ID_Zpravy
                Lok_Answer.Zprava_.Verze_ = .Verze
                ' Odeslano_ holds only the date in this record and is not written to Answer.tmp or
                ' the table.
                Lok_Answer.Zprava_.Odeslano_ = .Odeslano.ToString("dd.MM.yyyy")
                Lok_Answer.Zprava_.ID_Podani_ = .ID_Podani
                Lok_Answer.Zprava_.Prijato_ = .Prijato.ToString("dd.MM.yyyy")

                If AnoPrint Then Debug.Print(Lok_Answer.Zprava_.ID_Zpravy_)
                If AnoPrint Then Debug.Print(Lok_Answer.Zprava_.Verze_)
                If AnoPrint Then Debug.Print(Lok_Answer.Zprava_.Odeslano_)
                If AnoPrint Then Debug.Print(Lok_Answer.Zprava_.ID_Podani_)
                If AnoPrint Then Debug.Print(Lok_Answer.Zprava_.Prijato_)
            End With

            Return True

        Catch ex As Exception
            Call Zapis_Chyby_do_Answer_TMP("Naplneni_Answer:  " & vbCrLf & ex.Message.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Produces the temp input file for Send_eRecept from the sample data. With gzVB6 set it
    ''' returns True at once, without checking the network or writing the file, so eRecept.tmp must
    ''' then come from the caller. Otherwise it needs a network connection, fills the sample,
    ''' validates it and writes it; every False has its message in Answer.tmp.
    ''' </summary>
    Private Shared Function Generace_eReceptu(ByVal InTypRCP As String) As Boolean
        Try
            ' přeskok kontroly internetu v jazyku VB6
            If gzVB6 Then Return True

            If IsInternetConnection() Then
                ' naplnění eReceptu
                Call Naplneni_eReceptu(InTypRCP)

                ' kontrola naplnění eReceptu
                If Kontrola_Naplneni_eReceptu() Then
                    ' zápis eReceptu do dočasného souboru
                    If Zapis_eReceptu_TMP() Then Return True
                End If
            End If

            Return False
        Catch ex As Exception
            Call Zapis_Chyby_do_Answer_TMP("Generace_eReceptu:  " & vbCrLf & ex.Message.ToString)
            Return False
        End Try
    End Function


End Class
