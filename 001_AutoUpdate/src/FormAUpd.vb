Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Xml.Serialization
Imports System.Text

''' <summary>
''' Windows Forms dialog that runs one automatic update. FormInit parses the pipe-separated command
''' line, checks it and prepares the folders. The Shown event then calls Do_AutoUpdate, which reads
''' the downloaded description XML and fills a queue of files. MultipleDownloadFile and
''' Client_DownloadCompleted then download that queue one file at a time and finally install and
''' restart the program or report the failure. Most state lives in Shared fields, so it is common to
''' every instance of the form.
''' </summary>
Public Class FormAUpd
    ''' <summary>
    ''' Created in FormInit and used for every download and upload in this class. Its two event
    ''' handlers are attached for each asynchronous download and detached when that download
    ''' completes, before the next one attaches them again.
    ''' </summary>
    Private Shared _webClient As WebClient
    ''' <summary>
    ''' Publication dates read from the update XML for the code-list database and for the program.
    ''' After a part succeeds, its date is written as text into the matching .upd marker file, and
    ''' the next run compares the XML against that marker.
    ''' </summary>
    Private Shared _newVersionDateCise As DateTime, _newVersionDatePrg As DateTime
    ''' <summary>
    ''' Baseline used when a marker file is missing or does not parse in the exact
    ''' yyyy-MM-ddTHH:mm:ss format. Any XML date later than this makes the part count as new.
    ''' </summary>
    Private Const COldVersionDateTime As String = "1990-01-01T00:00:00"
    ''' <summary>
    ''' Marker file in the update folder that holds the date of the last installed code-list
    ''' database. It is deleted whenever that install fails, so the next run downloads the database
    ''' again.
    ''' </summary>
    Private Const CFileNoveCiseUpd As String = "NoveCiseWeb.upd"
    Private Const CFileNoveCiseMdb As String = "NoveCise.mdb"
    Private Const CFileNoveCiseLdb As String = "NoveCise.ldb"
    ''' <summary>
    ''' When the XML names this file as the code-list file, the install takes the compressed path
    ''' and decompresses it into NoveCise.mdb.
    ''' </summary>
    Private Const CFileNoveCiseMdbGz As String = "NoveCise.mdb.gz"
    Private Const CFileAutoUpdateCount As String = "AutoUpdateCount.bin"
    ''' <summary>
    ''' Updater copy that Test_Spusteni_3 and the failure path remove from the update folder.
    ''' </summary>
    Private Const CFileAutoUpdateExe As String = "AutoUpdate.exe"
    ''' <summary>
    ''' Six parallel lists form the download queue. Entry i of each list describes the same file:
    ''' source URL, destination folder, file name, kind (CISE, MAIN or POMS), whether to move it on,
    ''' and the text-conversion flag. Items are added together in Do_AutoUpdate and removed together
    ''' at index 0 in Client_DownloadCompleted, so the six counts must stay equal.
    ''' </summary>
    Private UriPathFile As List(Of String) = New List(Of String)
    Private DestinationPath As List(Of String) = New List(Of String)
    Private FileName As List(Of String) = New List(Of String)
    Private Status As List(Of String) = New List(Of String)
    Private AnoCopy As List(Of Boolean) = New List(Of Boolean)
    Private JeTextSoub As List(Of String) = New List(Of String)
    ''' <summary>
    ''' _pomSec holds the last remaining-time estimate in seconds; _citac holds the whole seconds
    ''' elapsed since the current file started. MultipleDownloadFile resets both for each file.
    ''' </summary>
    Private _pomSec, _citac As Integer
    ''' <summary>
    ''' Start time of the file currently downloading, the base for the speed and remaining-time
    ''' figures.
    ''' </summary>
    Private _startTime As DateTime
    ''' <summary>
    ''' Deserialized update description, set in Do_AutoUpdate and set to Nothing once the queue has
    ''' finished.
    ''' </summary>
    Shared _recXmlAutoUpdateWeb As XmlAutoUpdate = Nothing
    ''' <summary>
    ''' Restriction list read and scanned in Test_Spusteni_4.
    ''' </summary>
    Shared _recXmlAutoUpdateRestriction As XmlAutoUpdateRestriction = Nothing
    ''' <summary>
    ''' Answer document with 101 slots, created in Do_AutoUpdate. Entries are added when certain
    ''' files are installed, and the object is serialized to AutoUpdateAnswer.xml at the end only if
    ''' an entry was added.
    ''' </summary>
    Shared _recXmlAutoUpdateAnswer As XmlAutoUpdateAnswer = Nothing
    ''' <summary>
    ''' Code-list folder taken from the command line. _indexAnswer starts at -1 so the first
    ''' increment fills slot 0 of the answer array.
    ''' </summary>
    Private Shared _gCestaCise As String = "", _indexAnswer As Short = -1
    ''' <summary>
    ''' Folder paths. The thirteen assigned in FormInit come from command-line field 10; the others
    ''' are built in Test_Spusteni_2 by appending a subfolder name with no separator, so each base
    ''' path has to end with a backslash.
    ''' </summary>
    Private Shared _gCestaData As String = "",
                   _gCestaDataDavky As String = "",
                   _gCestaDataErrRec As String = "",
                   _gCestaDataSave As String = "",
                   _gCestaDataUpd As String = "",
                   _gCestaDataVzor As String = "",
                   _gCestaDataVzorPruvodka As String = "",
                    _gCestaDataVzorFormsy As String = "",
                   _gCestaDataXml As String = "",
                   _gCestaDataXmlChyby As String = "",
                   _gCestaDataXmlVysledky As String = "",
                   _gCestaDataXmlZdroje As String = "",
                   _gCestaDoku As String = "",
                   _gCestaInfo As String = "",
                   _gCestaMedia As String = "",
                   _gCestaMediaGraf As String = "",
                   _gCestaMediaIkony As String = "",
                   _gCestaMediaKalendar As String = "",
                   _gCestaMediaMenu As String = "",
                   _gCestaMediaMenu12 As String = "",
                   _gCestaMediaMenu16 As String = "",
                   _gCestaMediaMenu20 As String = "",
                   _gCestaMediaMenu24 As String = "",
                   _gCestaMediaMenu28 As String = "",
                   _gCestaMediaMenu32 As String = "",
                   _gCestaMediaMenu36 As String = "",
                   _gCestaMediaMenu40 As String = "",
                   _gCestaMediaMenu44 As String = "",
                   _gCestaMediaMenu48 As String = "",
                   _gCestaMediaPozadi As String = "",
                   _gCestaMediaTisk As String = "",
                   _gCestaPomIns As String = "",
                   _gCestaTemp As String = "",
                   _gCestaZArchiv As String = "",
                   _gCestaZArchivExe As String = "",
                   _gCestaZArchivMdb As String = ""
    ''' <summary>
    ''' _muzemePokracovat is the shared go/no-go flag: it starts True, each startup check ANDs its
    ''' result into it, and once it is False every later check guarded by it is skipped.
    ''' _bylZapisdoAnswer records that the answer file must be written.
    ''' </summary>
    Private Shared _muzemePokracovat As Boolean = True, _bylZapisdoAnswer As Boolean = False
    ''' <summary>
    ''' Two colour sets for FormAUpdError: a red caption for errors, dark blue text for warnings.
    ''' </summary>
    Private Shared ReadOnly ErrFormBackColor As Color = Color.White,
                      ErrButtonBackColor As Color = SystemColors.Control,
                      ErrLblCaptionForeColor As Color = Color.Red,
                      ErrLblHlaskaForeColor As Color = Color.Black,
                      ErrLblPokynForeColor As Color = Color.Black,
                      WarnFormBackColor As Color = Color.White,
                      WarnButtonBackColor As Color = SystemColors.Control,
                      WarnLblCaptionForeColor As Color = Color.DarkBlue,
                      WarnLblHlaskaForeColor As Color = Color.DarkBlue,
                      WarnLblPokynForeColor As Color = Color.DarkBlue
    ''' <summary>
    ''' _gBylRestart records that the new program was installed and started. _gAnoCise and _gAnoExe
    ''' come from command-line fields 2 and 1, and _cmdToVb6 and _noAkt are handed back to the
    ''' restarted program. _medicalProces is the process and file base name used to build
    ''' _medicalExe and _medicalSetupAUpd, and _fileMedicalWebUpd is the program marker file chosen
    ''' by _medicalVer.
    ''' </summary>
    Private Shared _gBylRestart As Boolean = False, _gAnoCise As Boolean = False, _gAnoExe As Boolean = False,
                   _cmdToVb6 As String = "", _fileMedicalWebUpd As String = "", _medicalProces As String = "", _medicalExe As String = "", _medicalSetupAUpd As String = "",
                   _medicalVer As Integer = 0, _noAkt As String = ""
    ''' <summary>
    ''' For each part, _keStazeni* says the part was queued and _downLoad*Ok says it finished. The
    ''' code-list and program flags start False and are set True only on success. The auxiliary-file
    ''' flag starts True and any failing auxiliary file clears it, since that part can consist of
    ''' many files.
    ''' </summary>
    Private Shared _downLoadCiseOk As Boolean = False, _downLoadPrgOk As Boolean = False, _downLoadPomSoubOk As Boolean = True,
                   _keStazeniCise As Boolean = False, _keStazeniPrg As Boolean = False, _keStazeniPomSoub As Boolean = False

    ''' <summary>
    ''' Shows the modal FormAUpdError with the given caption, two message lines, an instruction line
    ''' and colours, and returns after the user closes it. If the dialog itself fails, the exception
    ''' text is shown only when the all-messages mode is on.
    ''' </summary>
    Private Shared Sub Error_Form(inLblCaption As String, inHlaska1 As String, inHlaska2 As String, inpokyn As String, inFormBackColor As Color, inButtonBackColor As Color, inLblCaptionForeColor As Color,
                           inLblHlaskaForeColor As Color, inLblPokynForeColor As Color)
        Try
            Dim fErr As New FormAUpdError(inLblCaption, inHlaska1, inHlaska2, inpokyn, inFormBackColor, inButtonBackColor, inLblCaptionForeColor, inLblHlaskaForeColor, inLblPokynForeColor)
            fErr.ShowDialog()
            fErr = Nothing
        Catch ex As Exception
            If GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Synchronous download used for the small control files. Any failure is logged with source and
    ''' target and turned into False, so callers can chain the result into their own checks.
    ''' </summary>
    Private Shared Function WebClient_DownloadFile(inPathWebFile As String, inKamUlozit As String, inAnoHlaska As Boolean) As Boolean
        Try
            _webClient.DownloadFile(inPathWebFile, inKamUlozit)
            Return True
        Catch ex As WebException
            ClassFce.ErrorWriteFileTxt(ex.Message, "WebClient_DownloadFile", inPathWebFile, inKamUlozit, "")
            Return False
        Catch ex As Exception
            ClassFce.ErrorWriteFileTxt(ex.Message, "WebClient_DownloadFile", inPathWebFile, inKamUlozit, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Probes Internet access with a single request. Any exception yields False, including HTTP
    ''' error statuses, which GetResponse raises as WebException.
    ''' </summary>
    Private Shared Function IsConnectionAvailable() As Boolean
        ' The appSetting ConnectionCheck (App.config) names the address to try, else www.google.com.
        Dim uriString As Uri = New Uri(If(System.Configuration.ConfigurationManager.AppSettings("ConnectionCheck"), "https://www.google.com"))
        Dim wreq As WebRequest = WebRequest.Create(uriString)
        Try
            Dim wresp As WebResponse = wreq.GetResponse()
            ' Only reachability matters; the response body is never read, and closing the response
            ' releases the connection.
            wresp.Close()
            wreq = Nothing
            Return True
        Catch ex As Exception
            wreq = Nothing
            Return False
        End Try
    End Function

    ''' <summary>
    ''' First startup gate. An empty command line or no Internet access shows an error dialog,
    ''' writes a log entry and clears _muzemePokracovat; otherwise the flag's current value is
    ''' returned unchanged.
    ''' </summary>
    Private Shared Function Test_Spusteni_1(inCmdStr As String) As Boolean
        Try
            If Not ClassFce.Je_Text(inCmdStr) Then
                Error_Form(" Chyba spuštění AutoUpdate ...",
                          "Nelze spustit automatickou aktualizaci programu,",
                          "schází parametry ve spouštěcím řádku.",
                          "Volejte firmu QuadeDex s.r.o., tel: 400 000 001,  700 000 002,  700 000 003", ErrFormBackColor, ErrButtonBackColor, ErrLblCaptionForeColor, ErrLblHlaskaForeColor, ErrLblPokynForeColor)
                ClassFce.ErrorWriteFileTxt("Schází parametry ve spouštěcím řádku.", "Test_Spusteni_1", "", "", "")
                _muzemePokracovat = False
                Return _muzemePokracovat
            End If
            ' The connectivity probe runs only after the command line is known to be present, so a
            ' missing parameter never costs a network round trip.
            If Not IsConnectionAvailable() Then
                Error_Form(" Chyba spuštění AutoUpdate ...",
                          "Nelze spustit automatickou aktualizaci programu,",
                          "není připojení k Internetu.",
                          "Volejte firmu QuadeDex s.r.o., tel: 400 000 001,  700 000 002,  700 000 003", ErrFormBackColor, ErrButtonBackColor, ErrLblCaptionForeColor, ErrLblHlaskaForeColor, ErrLblPokynForeColor)
                ClassFce.ErrorWriteFileTxt("Není připojení k Internetu.", "Test_Spusteni_1", "", "", "")
                _muzemePokracovat = False
                Return _muzemePokracovat
            End If
            Return _muzemePokracovat
        Catch ex As Exception
            ClassFce.ErrorWriteFileTxt(ex.Message, "Test_Spusteni_1", "", "", "")
            _muzemePokracovat = False
            Return _muzemePokracovat
        End Try
    End Function

    ''' <summary>
    ''' Checks that a folder path from the command line is not empty. On failure it shows the error
    ''' dialog with the folder name in upper case and logs the same hint with its first letter
    ''' capitalized, e.g. "schází cesta ke složce: \DATA" is logged as "Schází cesta ke složce:
    ''' \DATA".
    ''' </summary>
    Private Shared Function Je_Text_Slozky(inSlozka As String, inNazevSlozky As String) As Boolean
        Try
            If Not ClassFce.Je_Text(inSlozka) Then
                Dim lHlaska As String = "schází cesta ke složce: " + inNazevSlozky.ToUpper()
                Error_Form(" Chyba spuštění AutoUpdate ...",
                                "Nelze spustit automatickou aktualizaci programu,",
                                lHlaska,
                                "Volejte firmu QuadeDex s.r.o., tel: 400 000 001,  700 000 002,  700 000 003", ErrFormBackColor, ErrButtonBackColor, ErrLblCaptionForeColor, ErrLblHlaskaForeColor, ErrLblPokynForeColor)
                ' The log entry carries the caller's name Test_Spusteni_2 rather than this
                ' function's name.
                ClassFce.ErrorWriteFileTxt(UCase(lHlaska.Chars(0)) + lHlaska.Substring(1), "Test_Spusteni_2", "", "", "")
                Return False
            End If
            Return True
        Catch ex As Exception
            ClassFce.ErrorWriteFileTxt(ex.Message, "Je_Text_Slozky", "", "", "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as Je_Text_Slozky, but it checks that the folder exists on disk. It runs after
    ''' Test_Spusteni_2 has tried to create the folder, so False here means the folder still could
    ''' not be found.
    ''' </summary>
    Private Shared Function Test_Directory_Exists(inSlozka As String, inNazevSlozky As String) As Boolean
        Try
            If Not ClassFce.Directory_Exists(inSlozka) Then
                Dim lHlaska As String = "schází nutná složka: " + inNazevSlozky.ToUpper()
                Error_Form(" Chyba spuštění AutoUpdate ...",
                                "Nelze spustit automatickou aktualizaci programu,",
                                lHlaska,
                                "Volejte firmu QuadeDex s.r.o., tel: 400 000 001,  700 000 002,  700 000 003", ErrFormBackColor, ErrButtonBackColor, ErrLblCaptionForeColor, ErrLblHlaskaForeColor, ErrLblPokynForeColor)
                ClassFce.ErrorWriteFileTxt(UCase(lHlaska.Chars(0)) + lHlaska.Substring(1), "Test_Directory_Exists", "", "", "")
                Return False
            End If
            Return True
        Catch ex As Exception
            ClassFce.ErrorWriteFileTxt(ex.Message, "Test_Directory_Exists", "", "", "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Second startup gate, run from FormInit once the command line is parsed. It checks the update
    ''' switches, the program number and the program name, then the thirteen base folders; it
    ''' creates missing folders and builds and creates the derived subfolders. Each failure shows a
    ''' dialog, writes a log entry and leaves _muzemePokracovat False.
    ''' </summary>
    Private Function Test_Spusteni_2() As Boolean
        Dim lHlaska As String = ""
        Try
            ' At least one of ANOEXE and ANOCISE must be set, otherwise there is nothing to
            ' update. This case is shown with the warning colours rather than the error colours.
            If Not _gAnoCise And Not _gAnoExe Then
                lHlaska = "máte chybně nastavené parametry pro spouštění aktualizací."
                Error_Form(" Upozornění ...",
                            "Nelze spustit automatickou aktualizaci programu,",
                            lHlaska,
                            "Volejte firmu QuadeDex s.r.o., tel: 400 000 001,  700 000 002,  700 000 003", WarnFormBackColor, WarnButtonBackColor, WarnLblCaptionForeColor, WarnLblHlaskaForeColor, WarnLblPokynForeColor)
                ClassFce.ErrorWriteFileTxt(UCase(lHlaska.Chars(0)) + lHlaska.Substring(1), "Test_Spusteni_2", "", "", "")
                _muzemePokracovat = False
                Return _muzemePokracovat
            End If
            ' Only program numbers 1 to 6 pass here; FormInit uses the same value to choose the
            ' marker and XML file names.
            If _medicalVer < 1 Or _medicalVer > 6 Then
                lHlaska = "chybné číslo verze programu (medical = " + _medicalVer.ToString + ")."
                Error_Form(" Chyba spuštění AutoUpdate ...",
                            "Nelze spustit automatickou aktualizaci programu,",
                            lHlaska,
                            "Volejte firmu QuadeDex s.r.o., tel: 400 000 001,  700 000 002,  700 000 003", ErrFormBackColor, ErrButtonBackColor, ErrLblCaptionForeColor, ErrLblHlaskaForeColor, ErrLblPokynForeColor)
                ClassFce.ErrorWriteFileTxt(UCase(lHlaska.Chars(0)) + lHlaska.Substring(1), "Test_Spusteni_2", "", "", "")
                _muzemePokracovat = False
                Return _muzemePokracovat
            End If
            ' The process name is compared case-insensitively with the six allowed names, so
            ' "doctor" passes. The same text is the base of the .exe and setup file names.
            If UCase(_medicalProces) <> "DOCTOR" And UCase(_medicalProces) <> "INTER" And
                UCase(_medicalProces) <> "STOMAT" And UCase(_medicalProces) <> "GYNEKOL" And
                UCase(_medicalProces) <> "PEDIA" And UCase(_medicalProces) <> "KARDIO" Then
                lHlaska = "zjištěn chybný nebo prázdný název verze programu (Verze = " + _medicalProces + ")."
                Error_Form(" Chyba spuštění AutoUpdate ...",
                            "Nelze spustit automatickou aktualizaci programu,",
                            lHlaska,
                            "Volejte firmu QuadeDex s.r.o., tel: 400 000 001,  700 000 002,  700 000 003", ErrFormBackColor, ErrButtonBackColor, ErrLblCaptionForeColor, ErrLblHlaskaForeColor, ErrLblPokynForeColor)
                ClassFce.ErrorWriteFileTxt(UCase(lHlaska.Chars(0)) + lHlaska.Substring(1), "Test_Spusteni_2", "", "", "")
                _muzemePokracovat = False
                Return _muzemePokracovat
            End If

            ' Each check runs only while the flag is still True, so only the first empty path
            ' produces a dialog and the rest are skipped instead of stacking up dialogs.
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Je_Text_Slozky(_gCestaCise, "\Cise")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Je_Text_Slozky(_gCestaData, "\Data")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Je_Text_Slozky(_gCestaDataUpd, "\Data\Update")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Je_Text_Slozky(_gCestaDataSave, "\Data\Save")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Je_Text_Slozky(_gCestaDataVzor, "\Data\Vzor")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Je_Text_Slozky(_gCestaDoku, "\Doku")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Je_Text_Slozky(_gCestaInfo, "\Info")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Je_Text_Slozky(_gCestaMedia, "\Media")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Je_Text_Slozky(_gCestaMediaTisk, "\Media\Tisk")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Je_Text_Slozky(_gCestaMediaMenu, "\Media\Menu")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Je_Text_Slozky(_gCestaPomIns, "\PomIns")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Je_Text_Slozky(_gCestaTemp, "\Temp")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Je_Text_Slozky(_gCestaZArchiv, "\ZArchiv")

            ' Missing base folders are created here. The existence checks below then confirm the
            ' result, so a folder that could not be created stops the update with a dialog.
            If Not ClassFce.Directory_Exists(_gCestaCise) Then ClassFce.Directory_Create(_gCestaCise)
            If Not ClassFce.Directory_Exists(_gCestaData) Then ClassFce.Directory_Create(_gCestaData)
            If Not ClassFce.Directory_Exists(_gCestaDataUpd) Then ClassFce.Directory_Create(_gCestaDataUpd)
            If Not ClassFce.Directory_Exists(_gCestaDataSave) Then ClassFce.Directory_Create(_gCestaDataSave)
            If Not ClassFce.Directory_Exists(_gCestaDataVzor) Then ClassFce.Directory_Create(_gCestaDataVzor)
            If Not ClassFce.Directory_Exists(_gCestaDoku) Then ClassFce.Directory_Create(_gCestaDoku)
            If Not ClassFce.Directory_Exists(_gCestaInfo) Then ClassFce.Directory_Create(_gCestaInfo)
            If Not ClassFce.Directory_Exists(_gCestaMedia) Then ClassFce.Directory_Create(_gCestaMedia)
            If Not ClassFce.Directory_Exists(_gCestaMediaTisk) Then ClassFce.Directory_Create(_gCestaMediaTisk)
            If Not ClassFce.Directory_Exists(_gCestaMediaMenu) Then ClassFce.Directory_Create(_gCestaMediaMenu)
            If Not ClassFce.Directory_Exists(_gCestaPomIns) Then ClassFce.Directory_Create(_gCestaPomIns)
            If Not ClassFce.Directory_Exists(_gCestaTemp) Then ClassFce.Directory_Create(_gCestaTemp)
            If Not ClassFce.Directory_Exists(_gCestaZArchiv) Then ClassFce.Directory_Create(_gCestaZArchiv)

            ' As with the path checks, only the first folder that still does not exist is
            ' reported.
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Test_Directory_Exists(_gCestaCise, "\Cise")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Test_Directory_Exists(_gCestaData, "\Data")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Test_Directory_Exists(_gCestaDataUpd, "\Data\Update")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Test_Directory_Exists(_gCestaDataSave, "\Data\Save")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Test_Directory_Exists(_gCestaDataVzor, "\Data\Vzor")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Test_Directory_Exists(_gCestaDoku, "\Doku")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Test_Directory_Exists(_gCestaInfo, "\Info")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Test_Directory_Exists(_gCestaMedia, "\Media")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Test_Directory_Exists(_gCestaMediaTisk, "\Media\Tisk")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Test_Directory_Exists(_gCestaMediaMenu, "\Media\Menu")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Test_Directory_Exists(_gCestaPomIns, "\PomIns")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Test_Directory_Exists(_gCestaTemp, "\Temp")
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Test_Directory_Exists(_gCestaZArchiv, "\ZArchiv")

            ' Derived folders come from plain concatenation, e.g. a data path C:\App\Data\ gives
            ' C:\App\Data\Xml\Chyby\ for _gCestaDataXmlChyby. They are set only after all base
            ' folders passed; until then they stay empty, and Dej_CestuKam returns them as they
            ' are.
            If _muzemePokracovat Then
                _gCestaDataDavky = _gCestaData + "Davky\"
                _gCestaDataErrRec = _gCestaData + "ErrRec\"
                _gCestaDataVzorPruvodka = _gCestaDataVzor + "$$VS_ePruvodka_soubory\"
                _gCestaDataVzorFormsy = _gCestaDataVzor + "Formsy\"
                _gCestaDataXml = _gCestaData + "Xml\"
                _gCestaDataXmlChyby = _gCestaDataXml + "Chyby\"
                _gCestaDataXmlVysledky = _gCestaDataXml + "Vysledky\"
                _gCestaDataXmlZdroje = _gCestaDataXml + "Zdroje\"
                _gCestaMediaGraf = _gCestaMedia + "Graf\"
                _gCestaMediaIkony = _gCestaMedia + "Ikony\"
                _gCestaMediaKalendar = _gCestaMedia + "Kalendar\"
                _gCestaMediaMenu12 = _gCestaMediaMenu + "12\"
                _gCestaMediaMenu16 = _gCestaMediaMenu + "16\"
                _gCestaMediaMenu20 = _gCestaMediaMenu + "20\"
                _gCestaMediaMenu24 = _gCestaMediaMenu + "24\"
                _gCestaMediaMenu28 = _gCestaMediaMenu + "28\"
                _gCestaMediaMenu32 = _gCestaMediaMenu + "32\"
                _gCestaMediaMenu36 = _gCestaMediaMenu + "36\"
                _gCestaMediaMenu40 = _gCestaMediaMenu + "40\"
                _gCestaMediaMenu44 = _gCestaMediaMenu + "44\"
                _gCestaMediaMenu48 = _gCestaMediaMenu + "48\"
                _gCestaMediaPozadi = _gCestaMedia + "Pozadi\"
                _gCestaZArchivExe = _gCestaZArchiv + "Exe\"
                _gCestaZArchivMdb = _gCestaZArchiv + "Mdb\"

                ' Missing derived folders are created with no further existence check.
                If Not ClassFce.Directory_Exists(_gCestaDataDavky) Then ClassFce.Directory_Create(_gCestaDataDavky)
                If Not ClassFce.Directory_Exists(_gCestaDataErrRec) Then ClassFce.Directory_Create(_gCestaDataErrRec)
                If Not ClassFce.Directory_Exists(_gCestaDataVzorPruvodka) Then ClassFce.Directory_Create(_gCestaDataVzorPruvodka)
                If Not ClassFce.Directory_Exists(_gCestaDataVzorFormsy) Then ClassFce.Directory_Create(_gCestaDataVzorFormsy)
                If Not ClassFce.Directory_Exists(_gCestaDataXml) Then ClassFce.Directory_Create(_gCestaDataXml)
                If Not ClassFce.Directory_Exists(_gCestaDataXmlChyby) Then ClassFce.Directory_Create(_gCestaDataXmlChyby)
                If Not ClassFce.Directory_Exists(_gCestaDataXmlVysledky) Then ClassFce.Directory_Create(_gCestaDataXmlVysledky)
                If Not ClassFce.Directory_Exists(_gCestaDataXmlZdroje) Then ClassFce.Directory_Create(_gCestaDataXmlZdroje)
                If Not ClassFce.Directory_Exists(_gCestaMediaGraf) Then ClassFce.Directory_Create(_gCestaMediaGraf)
                If Not ClassFce.Directory_Exists(_gCestaMediaIkony) Then ClassFce.Directory_Create(_gCestaMediaIkony)
                If Not ClassFce.Directory_Exists(_gCestaMediaKalendar) Then ClassFce.Directory_Create(_gCestaMediaKalendar)
                If Not ClassFce.Directory_Exists(_gCestaMediaMenu12) Then ClassFce.Directory_Create(_gCestaMediaMenu12)
                If Not ClassFce.Directory_Exists(_gCestaMediaMenu16) Then ClassFce.Directory_Create(_gCestaMediaMenu16)
                If Not ClassFce.Directory_Exists(_gCestaMediaMenu20) Then ClassFce.Directory_Create(_gCestaMediaMenu20)
                If Not ClassFce.Directory_Exists(_gCestaMediaMenu24) Then ClassFce.Directory_Create(_gCestaMediaMenu24)
                If Not ClassFce.Directory_Exists(_gCestaMediaMenu28) Then ClassFce.Directory_Create(_gCestaMediaMenu28)
                If Not ClassFce.Directory_Exists(_gCestaMediaMenu32) Then ClassFce.Directory_Create(_gCestaMediaMenu32)
                If Not ClassFce.Directory_Exists(_gCestaMediaMenu36) Then ClassFce.Directory_Create(_gCestaMediaMenu36)
                If Not ClassFce.Directory_Exists(_gCestaMediaMenu40) Then ClassFce.Directory_Create(_gCestaMediaMenu40)
                If Not ClassFce.Directory_Exists(_gCestaMediaMenu44) Then ClassFce.Directory_Create(_gCestaMediaMenu44)
                If Not ClassFce.Directory_Exists(_gCestaMediaMenu48) Then ClassFce.Directory_Create(_gCestaMediaMenu48)
                If Not ClassFce.Directory_Exists(_gCestaMediaPozadi) Then ClassFce.Directory_Create(_gCestaMediaPozadi)
                If Not ClassFce.Directory_Exists(_gCestaZArchivExe) Then ClassFce.Directory_Create(_gCestaZArchivExe)
                If Not ClassFce.Directory_Exists(_gCestaZArchivMdb) Then ClassFce.Directory_Create(_gCestaZArchivMdb)
            End If

            Return _muzemePokracovat
        Catch ex As Exception
            ClassFce.ErrorWriteFileTxt(ex.Message, "Test_Spusteni_2", "", "", "")
            _muzemePokracovat = False
            Return _muzemePokracovat
        End Try
    End Function

    ''' <summary>
    ''' Third startup gate. It removes leftovers of an earlier run from the update folder (the
    ''' downloaded program and the updater copy), then replaces the update description XML with a
    ''' fresh download and requires the file to exist. Do_AutoUpdate reads this file when the form
    ''' is shown.
    ''' </summary>
    Private Shared Function Test_Spusteni_3() As Boolean
        Try
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And ClassFce.File_Kill(_gCestaDataUpd + _medicalExe)
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And ClassFce.File_Kill(_gCestaDataUpd + CFileAutoUpdateExe)

            ' The old XML is deleted first, so the existence check below can only succeed with the
            ' file just downloaded.
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And ClassFce.File_Delete(_gCestaDataUpd + ClassDekl.GFileAutoUpdateWebXml)
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And WebClient_DownloadFile(ClassDekl.WebPathDataUpd + ClassDekl.GFileAutoUpdateWebXml, _gCestaDataUpd + ClassDekl.GFileAutoUpdateWebXml, GlobalParams.HlaAll)
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And ClassFce.File_Exists(_gCestaDataUpd + ClassDekl.GFileAutoUpdateWebXml)

            Return _muzemePokracovat
        Catch ex As Exception
            ClassFce.ErrorWriteFileTxt(ex.Message, "Test_Spusteni_3", "", "", "")
            _muzemePokracovat = False
            Return _muzemePokracovat
        End Try
    End Function


    ''' <summary>
    ''' Fourth startup gate. When the given code is exactly 14 characters, it downloads
    ''' AutoUpdateRestriction.xml and blocks the update if any user entry with the same code
    ''' (compared case-insensitively) has povol_aupd False. A code of another length, a failed
    ''' download or a missing file leaves the flag as it was; an exception is logged and returns
    ''' True.
    ''' </summary>
    Private Shared Function Test_Spusteni_4(inTestprokod As String) As Boolean
        Dim xmSerJmenoSouboru As New XmlSerializer(GetType(XmlAutoUpdateRestriction))
        Try
            If ClassFce.Je_Text(inTestprokod) And inTestprokod.Length = 14 Then
                If ClassFce.File_Delete(_gCestaDataUpd + "AutoUpdateRestriction.xml") Then
                    If WebClient_DownloadFile(ClassDekl.WebPathDataUpd + "AutoUpdateRestriction.xml", _gCestaDataUpd + "AutoUpdateRestriction.xml", GlobalParams.HlaAll) Then
                        If ClassFce.File_Exists(_gCestaDataUpd + "AutoUpdateRestriction.xml") Then
                            Dim reader As New StreamReader(_gCestaDataUpd + "AutoUpdateRestriction.xml")
                            _recXmlAutoUpdateRestriction = xmSerJmenoSouboru.Deserialize(reader)
                            reader.Close()
                            reader.Dispose()
                            With _recXmlAutoUpdateRestriction
                                ' The loop does not stop at the first match. Any blocking entry
                                ' clears the flag, and nothing here sets it back.
                                For iU_A_R = 0 To .uzivatel.Count - 1
                                    With .uzivatel(iU_A_R)
                                        If Not .povol_aupd And UCase(.prokod) = UCase(inTestprokod) Then
                                            _muzemePokracovat = False
                                        End If
                                    End With
                                Next
                            End With
                        End If
                    End If
                End If
            End If
            Return _muzemePokracovat
        Catch ex As Exception
            ClassFce.ErrorWriteFileTxt(ex.Message, "Test_Spusteni_4", "", "", "")
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Writes a status message plus a suffix (default " . . .") into LblHlaska and centres it
    ''' horizontally 22 px below LblCekejte. LblHlaMin is placed 20 px lower and shown or hidden by
    ''' lblMinVisible. Centring example: client width 400 and label width 240 give a left edge of
    ''' (400 - 240) / 2 = 80.
    ''' </summary>
    Private Sub Refresh_Lbl_Hlaska(inLbl As String, Optional lblMinVisible As Boolean = True, Optional tecky As String = " . . .")
        Try
            LblHlaska.Text = inLbl + tecky
            LblHlaska.SetBounds(CInt((ClientSize.Width - LblHlaska.Width) / 2), LblCekejte.Top + 22, LblHlaska.Width, LblHlaska.Height)
            LblHlaska.Refresh()
            ' LblHlaMin is centred the same way, then moved 5 px to the left.
            LblHlaMin.SetBounds(CInt((ClientSize.Width - LblHlaMin.Width) / 2 - 5), LblHlaska.Top + 20, LblHlaMin.Width, LblHlaMin.Height)
            If lblMinVisible Then LblHlaMin.Visible = True Else LblHlaMin.Visible = False
            LblHlaMin.Refresh()
        Catch ex As Exception
            ClassFce.ErrorWriteFileTxt(ex.Message, "Refresh_Lbl_Hlaska", "", "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Writes a whole text file and reports the outcome as a Boolean instead of throwing. It is
    ''' used for the marker files, whose whole content is one date string.
    ''' </summary>
    Private Shared Function File_WriteAllText(inCelaCesta As String, inObsahSouboru As String) As Boolean
        Try
            File.WriteAllText(inCelaCesta, inObsahSouboru)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Starts downloading the head of the queue (index 0). It shows the progress bar and labels,
    ''' resets the timing state, picks the status message from the item's kind, attaches the two
    ''' WebClient handlers and begins an asynchronous download into the update folder. The kind
    ''' string is passed as user state so Client_DownloadCompleted knows how to install the file. It
    ''' is only called when at least one item is queued.
    ''' </summary>
    Private Sub MultipleDownloadFile()
        PBar.Visible = True
        PBar.Value = 0
        PBar.Refresh()

        LblSoub.Visible = True
        LblBytes.Visible = True
        LblHlaCopy.Visible = True
        LblKbCas.Visible = True
        LblProc.Visible = True
        LblSoub.Text = FileName(0)
        LblSoub.Location = New Point(PBar.Left, PBar.Top - LblSoub.Height)
        LblSoub.Refresh()
        _startTime = DateTime.Now
        _pomSec = 0
        _citac = 0

        ' For a code-list item, the message names the month from attr1 when the XML supplies one.
        If UCase(Status(0)) = "CISE" Then
            If ClassFce.Je_Text(_recXmlAutoUpdateWeb.novecise.attr1) Then
                Refresh_Lbl_Hlaska("probíhá stahování nových číselníků pro měsíc " + _recXmlAutoUpdateWeb.novecise.attr1 + " ")
            Else
                Refresh_Lbl_Hlaska("probíhá stahování nových číselníků")
            End If
        ElseIf UCase(Status(0)) = "MAIN" Then
            ' The program message shows the new version as major.minor/revision with the minor
            ' padded to two digits, e.g. 5, 3 and 12 give "5.03/12". It passes an empty suffix
            ' instead of the dots.
            Refresh_Lbl_Hlaska("probíhá aktualizace programu " + _medicalExe.Replace(".exe", "") + " na verzi " + _recXmlAutoUpdateWeb.verzePrg.major.ToString + "." + _recXmlAutoUpdateWeb.verzePrg.minor.ToString("00") + "/" + _recXmlAutoUpdateWeb.verzePrg.revision.ToString, True, "")
        ElseIf UCase(Status(0)) = "POMS" Then
            Refresh_Lbl_Hlaska("probíhá aktualizace pomocných souborů")
        End If

        ' Handlers are attached for each file and removed at the start of
        ' Client_DownloadCompleted, so exactly one pair is attached while a download runs.
        AddHandler _webClient.DownloadProgressChanged, AddressOf Client_ProgressChanged
        AddHandler _webClient.DownloadFileCompleted, AddressOf Client_DownloadCompleted
        ' The file lands in the update folder under its own name; Client_DownloadCompleted moves
        ' or installs it afterwards.
        _webClient.DownloadFileAsync(New Uri(UriPathFile(0)), _gCestaDataUpd + FileName(0), Status(0))
    End Sub

    ''' <summary>
    ''' Progress handler. It computes the percentage from bytes received and total, shows
    ''' received/total kB, the speed in kB/s and an estimated remaining time, and positions each
    ''' label against the progress bar. WebClient raises it through the synchronization context of
    ''' the thread that started the download, here the form's thread, so the controls are updated
    ''' directly.
    ''' </summary>
    Private Sub Client_ProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs)
        Dim sTime As String = ""
        Dim bytesIn = Double.Parse(e.BytesReceived.ToString())
        Dim totalBytes = Double.Parse(e.TotalBytesToReceive.ToString())

        ' e.g. 262,144 of 1,048,576 bytes gives 25, and the bar shows 25.
        Dim percentage = bytesIn / totalBytes * 100
        PBar.Value = Int32.Parse(Math.Truncate(percentage).ToString())
        ' The kB label is not updated when the received amount in kB is an exact multiple of 1024,
        ' e.g. exactly 1,048,576 bytes gives 1024 Mod 1024 = 0.
        If ((bytesIn / 1024) Mod 1024) <> 0 Then
            LblBytes.Text = Math.Truncate(bytesIn / 1024).ToString("N0") + "/" + Math.Truncate(totalBytes / 1024).ToString("N0") + " kB"
            LblBytes.SetBounds(PBar.Left + PBar.Width - LblBytes.Width, PBar.Top + PBar.Height, LblBytes.Width, LblBytes.Height)
            LblBytes.Refresh()
        End If
        LblProc.Text = PBar.Value.ToString("#0") + "%"
        LblProc.Refresh()
        LblProc.SetBounds(PBar.Left + PBar.Width - LblProc.Width, PBar.Top - LblProc.Height, LblProc.Width, LblProc.Height)

        ' CInt rounds the elapsed seconds, so for about the first half second _citac is 0. During
        ' that time speed and remaining time are not shown, which also avoids dividing by zero.
        Dim cas = DateTime.Now - _startTime
        _citac = CInt(cas.TotalSeconds)
        If _citac > 0 Then
            sTime = Math.Truncate(bytesIn / 1024 / _citac).ToString("N0") + " kB/s, "

            If PBar.Value > 0 Then
                ' Remaining time scales the elapsed time by the share still to go, e.g. 20 s
                ' elapsed at 25 % with a maximum of 100 gives 20 / 25 * 75 = 60 s.
                Dim needTime = cas.TotalSeconds / PBar.Value * (PBar.Maximum - PBar.Value)
                ' The label is rewritten only when the whole-second estimate differs from the
                ' value held in _pomSec.
                If _pomSec <> Int32.Parse(CStr(Math.Truncate(needTime))) Then
                    _pomSec = Int32.Parse(CStr(Math.Truncate(needTime)))
                    ' Formatting depends on size. 3725 s gives "1:02 h" (1 hour, then 125 s left,
                    ' i.e. 2 minutes); 90 s gives "1:30 m"; the 60 s of the example above stays
                    ' "60 s".
                    If _pomSec > 3599 Then
                        sTime += Math.Truncate(_pomSec / 3600).ToString("#0") + ":"
                        _pomSec = _pomSec Mod 3600
                        sTime += Math.Truncate(_pomSec / 60).ToString("00") + " h"
                    ElseIf _pomSec > 60 And _pomSec < 3599 Then
                        sTime += Math.Truncate(_pomSec / 60).ToString("#0") + ":"
                        _pomSec = _pomSec Mod 60
                        sTime += Math.Truncate(_pomSec).ToString("00") + " m"
                    Else
                        sTime += _pomSec.ToString() + " s"
                    End If
                    LblKbCas.Text = sTime
                    LblKbCas.Refresh()
                    LblKbCas.SetBounds(LblHlaCopy.Left + LblHlaCopy.Width, PBar.Top + PBar.Height, LblKbCas.Width, LblKbCas.Height)
                End If
            End If
        End If
    End Sub

    Private Shared Sub Uvolni_pro_Ciselniky()
        Dim readText As String = "", readTextXX As String = "", PomCLng As Long = 0, NowStr As String = ""
        Try
            If ClassFce.File_Delete(_gCestaDataUpd + CFileAutoUpdateCount) Then
                If WebClient_DownloadFile(ClassDekl.WebPathDataUpd + CFileAutoUpdateCount, _gCestaDataUpd + CFileAutoUpdateCount, GlobalParams.HlaAll) Then
                    If ClassFce.File_Exists(_gCestaDataUpd + CFileAutoUpdateCount) Then
                        readText = File.ReadAllText(_gCestaDataUpd + CFileAutoUpdateCount)
                        If Len(readText) = 10 + Len("dd.MM.yyyy") Then
                            readTextXX = Mid(readText, 1, 10)
                            PomCLng = ClassFce.MyCLng(ClassFce.MyStr(readTextXX, True))
                            If PomCLng > 0 And PomCLng <= 10 Then
                                PomCLng -= 1
                            Else
                                PomCLng = 0
                            End If
                        Else
                            PomCLng = 0
                        End If
                        readTextXX = ClassFce.MyStr(PomCLng, True)
                        NowStr = Now.ToString("dd.MM.yyyy")
                        readText = readTextXX.PadRight(10) + NowStr
                        If ClassFce.File_Delete(_gCestaDataUpd + CFileAutoUpdateCount) Then
                            If File_WriteAllText(_gCestaDataUpd + CFileAutoUpdateCount, readText) Then
                                'Upload to ftp
                                _webClient.Credentials = New NetworkCredential("<FTP_USER>", "<FTP_PASSWORD>")
                                _webClient.UploadFile(ClassDekl.FtpWebPathDataUpd + CFileAutoUpdateCount, _gCestaDataUpd + CFileAutoUpdateCount)
                            End If
                        End If
                    End If
                End If
            End If
            Return
        Catch ex As Exception
            ClassFce.ErrorWriteFileTxt(ex.Message, "Uvolni_pro_Ciselniky", "", "", "")
            If GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, Nothing)
            Return
        Finally
            ClassFce.File_Kill(_gCestaDataUpd + CFileAutoUpdateCount)
        End Try
    End Sub

    ''' <summary>
    ''' Completion handler for each queued file, always working on index 0 of the queue. It detaches
    ''' the handlers and installs the file according to its kind, taken from the user state. It then
    ''' removes the item from all six lists and either starts the next download or, when the queue
    ''' is empty, decides whether the update succeeded, restarts the program if needed and closes
    ''' the form.
    ''' </summary>
    Private Sub Client_DownloadCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs)
        Dim pomStr As String = ""
        Dim lineText As String = ""
        ' The kind string (CISE, MAIN or POMS) given to DownloadFileAsync comes back as the user
        ' state.
        Dim mystr = e.UserState.ToString
        RemoveHandler _webClient.DownloadProgressChanged, AddressOf Client_ProgressChanged
        RemoveHandler _webClient.DownloadFileCompleted, AddressOf Client_DownloadCompleted
        If e.Error IsNot Nothing Then
            ' A failed download leaves no file behind and its part of the update not OK.
            ClassFce.ErrorWriteFileTxt(e.Error.Message, "Client_DownloadCompleted", UriPathFile(0), _gCestaDataUpd + FileName(0), "")
            ClassFce.File_Kill(_gCestaDataUpd + FileName(0))
            ' Only the auxiliary flag needs clearing here; the code-list and program flags are
            ' still False because they are set only on success.
            If UCase(mystr) = "POMS" Then _downLoadPomSoubOk = False
        ElseIf UCase(mystr) = "CISE" Then
            ' Uncompressed database: the old NoveCise.mdb and its lock file are deleted from the
            ' code-list folder, the new file is moved in, and the marker file is rewritten with
            ' the XML date. _downLoadCiseOk becomes True only when every step of this chain
            ' succeeds.
            If Not ClassDekl.GNoveCiseGz Then
                ' And does not short-circuit, so both deletions are attempted even when the first
                ' one fails.
                If ClassFce.File_Delete(_gCestaCise + CFileNoveCiseMdb) And ClassFce.File_Delete(_gCestaCise + CFileNoveCiseLdb) Then
                    ' The DoEvents calls between the file steps let the form repaint while they
                    ' run.
                    Application.DoEvents()
                    If ClassFce.File_Exists(_gCestaDataUpd + CFileNoveCiseMdb) Then
                        Application.DoEvents()
                        If ClassFce.File_Move(_gCestaDataUpd + CFileNoveCiseMdb, _gCestaCise + CFileNoveCiseMdb) Then
                            Application.DoEvents()
                            If ClassFce.File_Delete(_gCestaDataUpd + CFileNoveCiseUpd) Then
                                Application.DoEvents()
                                ' The marker is written in yyyy-MM-ddTHH:mm:ss, the format
                                ' Lok_Platne_Datum and Do_AutoUpdate expect when reading it back.
                                If File_WriteAllText(_gCestaDataUpd + CFileNoveCiseUpd, Format(_newVersionDateCise, "yyyy-MM-ddTHH:mm:ss")) Then
                                    Application.DoEvents()
                                    _downLoadCiseOk = True
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                ' Compressed database: any old archive is also removed. The downloaded .gz is
                ' moved into the code-list folder and decompressed to NoveCise.mdb, and the
                ' archive is deleted before the marker is written.
                If ClassFce.File_Delete(_gCestaCise + CFileNoveCiseMdbGz) And ClassFce.File_Delete(_gCestaCise + CFileNoveCiseMdb) And ClassFce.File_Delete(_gCestaCise + CFileNoveCiseLdb) Then
                    Application.DoEvents()
                    If ClassFce.File_Exists(_gCestaDataUpd + CFileNoveCiseMdbGz) Then
                        Application.DoEvents()
                        If ClassFce.File_Move(_gCestaDataUpd + CFileNoveCiseMdbGz, _gCestaCise + CFileNoveCiseMdbGz) Then
                            If ClassFce.DeCompress_File(_gCestaCise + CFileNoveCiseMdbGz, _gCestaCise + CFileNoveCiseMdb) Then
                                Application.DoEvents()
                                If ClassFce.File_Delete(_gCestaCise + CFileNoveCiseMdbGz) Then
                                    Application.DoEvents()
                                    If ClassFce.File_Delete(_gCestaDataUpd + CFileNoveCiseUpd) Then
                                        Application.DoEvents()
                                        If File_WriteAllText(_gCestaDataUpd + CFileNoveCiseUpd, Format(_newVersionDateCise, "yyyy-MM-ddTHH:mm:ss")) Then
                                            Application.DoEvents()
                                            _downLoadCiseOk = True
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        ElseIf UCase(mystr) = "MAIN" Then
            _downLoadPrgOk = True
            'ulozeno do Temp adresare - kopirovani probehne po kontrole celeho updatu
        ElseIf UCase(mystr) = "POMS" Then
            'soubory jsou ulozeny do Temp adresare a odtud je kopirujeme do vasich adresaru
            If UCase(JeTextSoub(0)) = "TEXT" Then
                'Čitelné kódování do češtiny
                'https://stackoverflow.com/questions/3197533/c-sharp-creating-a-non-utf8-text-file
                Using inFile As New IO.StreamReader(_gCestaDataUpd + FileName(0), Encoding.Default) 'cteni pomocneho souboru v kodu Default (Windows-1250)
                    ' Text files are re-encoded by copying them line by line into a sibling file
                    ' with New before the extension, e.g. Info.txt is written as InfoNew.txt. The
                    ' original is then deleted and the copy renamed back to Info.txt. Reader and
                    ' writer both use Encoding.Default, the system ANSI code page.
                    Using outFile As New IO.StreamWriter(_gCestaDataUpd + IO.Path.GetFileNameWithoutExtension(_gCestaDataUpd + FileName(0)) + "New" + IO.Path.GetExtension(_gCestaDataUpd + FileName(0)), False, Encoding.Default)
                        ' ReadLine drops each line ending and WriteLine appends the platform
                        ' newline, so line endings come out uniform.
                        While inFile.Peek >= 0
                            lineText = inFile.ReadLine
                            outFile.WriteLine(lineText)
                        End While
                    End Using
                End Using
                Application.DoEvents()
                ' pomStr is the same New-file path the writer above created.
                pomStr = _gCestaDataUpd + IO.Path.GetFileNameWithoutExtension(_gCestaDataUpd + FileName(0)) + "New" + IO.Path.GetExtension(_gCestaDataUpd + FileName(0))
                'mažu původní TXT
                If ClassFce.File_Kill(_gCestaDataUpd + FileName(0)) Then
                    'A přejmenuju novy na STD TXT
                    If ClassFce.File_Rename(pomStr, FileName(0)) Then
                    End If
                End If
                Application.DoEvents()
            End If
            ' Items flagged for copying are moved from the update folder to their destination,
            ' replacing any file already there. A failure at any step marks the auxiliary part
            ' failed. Items not flagged stay in the update folder.
            If AnoCopy(0) Then
                If ClassFce.File_Delete(DestinationPath(0) + FileName(0)) Then
                    Application.DoEvents()
                    If ClassFce.File_Exists(_gCestaDataUpd + FileName(0)) Then
                        Application.DoEvents()
                        If ClassFce.File_Move(_gCestaDataUpd + FileName(0), DestinationPath(0) + FileName(0)) Then
                            Application.DoEvents()
                            ' Installing VZPKONTROL.EXE adds an answer entry with operace
                            ' VZPKONTROL and upozornit True, and marks the answer file for writing
                            ' at the end.
                            If UCase(FileName(0)) = "VZPKONTROL.EXE" Then
                                _indexAnswer += 1
                                ' The answer array has slots 0 to 100; each such install takes the
                                ' next slot.
                                _recXmlAutoUpdateAnswer.answer(_indexAnswer) = New answerType With {
                                    .operace = "VZPKONTROL",
                                    .upozornit = True
                                }
                                _bylZapisdoAnswer = True
                            End If
                        Else
                            _downLoadPomSoubOk = False
                        End If
                    Else
                        _downLoadPomSoubOk = False
                    End If
                Else
                    _downLoadPomSoubOk = False
                End If
            End If
        End If

        ' The head item is removed from all six lists together, whatever its outcome, so the next
        ' item moves to index 0.
        UriPathFile.RemoveAt(0)
        DestinationPath.RemoveAt(0)
        FileName.RemoveAt(0)
        Status.RemoveAt(0)
        AnoCopy.RemoveAt(0)
        JeTextSoub.RemoveAt(0)

        ' The per-file labels are hidden; MultipleDownloadFile shows them again for the next file.
        LblSoub.Visible = False
        LblSoub.Refresh()
        LblBytes.Visible = False
        LblBytes.Refresh()
        LblHlaCopy.Visible = False
        LblHlaCopy.Refresh()
        LblKbCas.Visible = False
        LblKbCas.Refresh()
        LblProc.Visible = False
        LblProc.Refresh()

        ' Items are processed strictly in queue order, one at a time. The next download starts
        ' only here, inside the completion of the previous one.
        If UriPathFile.Count > 0 Then
            MultipleDownloadFile()
        Else
            'Restart spusteneho programu
            PBar.Value = 0
            PBar.Visible = False
            PBar.Refresh()
            ' A part passes when it was not queued, or was queued and succeeded; And binds tighter
            ' than Or. E.g. only the code list queued and installed gives True for all three
            ' terms. A queued program that failed makes the middle term False, and the Else branch
            ' reports it.
            If (_keStazeniCise And _downLoadCiseOk Or Not _keStazeniCise) And
                            (_keStazeniPrg And _downLoadPrgOk Or Not _keStazeniPrg) And
                            (_keStazeniPomSoub And _downLoadPomSoubOk Or Not _keStazeniPomSoub) Then
                ' The program marker is updated when either the program or the auxiliary files
                ' succeeded, so the same program date does not trigger another download next run.
                If (_keStazeniPrg And _downLoadPrgOk) Or (_keStazeniPomSoub And _downLoadPomSoubOk) Then
                    If ClassFce.File_Kill(_gCestaDataUpd + _fileMedicalWebUpd) Then
                        File_WriteAllText(_gCestaDataUpd + _fileMedicalWebUpd, Format(_newVersionDatePrg, "yyyy-MM-ddTHH:mm:ss"))
                    End If
                End If
                If _keStazeniPrg And _downLoadPrgOk Then
                    ' Do_AutoUpdate forces restart to True whenever a downloadable MAIN file
                    ' exists, so a downloaded program always goes through this step.
                    If _recXmlAutoUpdateWeb.setAction.restart Then
                        ' Every running process whose name starts with the program name
                        ' (case-insensitive, current culture) is killed and waited for. Then the
                        ' installed executable is deleted, the archive copy is replaced with the
                        ' new file, the new file is moved into the program folder and started with
                        ' _cmdToVb6 and _noAkt as its arguments.
                        Dim processes() = Process.GetProcesses()
                        For Each programToClose In processes
                            If programToClose.ProcessName.StartsWith(_medicalProces, True, CultureInfo.CurrentCulture) Then
                                ' The form goes back to its compact height to show only the
                                ' restart message, without the minimize hint.
                                Me.Size = New Size(Me.ClientSize.Width, 180)
                                Me.Refresh()
                                LblCekejte.Text = "Strpení,"
                                LblCekejte.Refresh()
                                Refresh_Lbl_Hlaska("bude proveden restart programu", False)
                                programToClose.Kill()
                                Application.DoEvents()
                                ' The executable is touched only after the process has exited, the
                                ' HasExited poll has confirmed it, and one more second has passed.
                                programToClose.WaitForExit()
                                While Not programToClose.HasExited
                                    Thread.Sleep(100)
                                End While
                                Thread.Sleep(1000) 'potrebne pockat
                                If ClassFce.File_Exists(_gCestaDataUpd + _medicalExe) Then
                                    If ClassFce.File_Delete(ClassDekl.GCestaProg + _medicalExe) Then
                                        Application.DoEvents()
                                        If ClassFce.File_Delete(_gCestaZArchivExe + _medicalExe) Then
                                            Application.DoEvents()
                                            If ClassFce.File_Copy(_gCestaDataUpd + _medicalExe, _gCestaZArchivExe + _medicalExe, True) Then
                                                Application.DoEvents()
                                                If ClassFce.File_Move(_gCestaDataUpd + _medicalExe, ClassDekl.GCestaProg + _medicalExe) Then
                                                    Application.DoEvents()
                                                    _gBylRestart = True
                                                    ' _gBylRestart is set and the program started only
                                                    ' after the move into the program folder succeeded.
                                                    Process.Start(ClassDekl.GCestaProg + _medicalExe, _cmdToVb6 + " " + _noAkt)
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
                If Not _gBylRestart Then
                    ' Without a restart, the downloaded program is removed from the update folder.
                    ClassFce.File_Kill(_gCestaDataUpd + _medicalExe)
                    ' The new program was not installed: its version is not marked, so the update is offered again.
                    If _keStazeniPrg And _downLoadPrgOk Then ClassFce.File_Kill(_gCestaDataUpd + _fileMedicalWebUpd)
                End If
                Me.Cursor = Cursors.Default
                ' Success path ends by closing the updater form.
                Me.Close()
            Else
                ' Failure path: downloaded executables are removed, and each failed part loses its
                ' marker so the next run treats it as new again. For a failed code list, the
                ' database files in the code-list folder are deleted as well.
                ClassFce.File_Kill(_gCestaDataUpd + _medicalExe)
                ClassFce.File_Kill(_gCestaDataUpd + CFileAutoUpdateExe)
                If _keStazeniCise And Not _downLoadCiseOk Then
                    ClassFce.File_Kill(_gCestaDataUpd + CFileNoveCiseUpd)
                    ClassFce.File_Kill(_gCestaCise + CFileNoveCiseMdbGz)
                    ClassFce.File_Kill(_gCestaCise + CFileNoveCiseMdb)
                    ClassFce.File_Kill(_gCestaCise + CFileNoveCiseLdb)
                End If
                If _keStazeniPrg And Not _downLoadPrgOk Or _keStazeniPomSoub And Not _downLoadPomSoubOk Then
                    ClassFce.File_Kill(_gCestaDataUpd + _fileMedicalWebUpd)
                End If
                Me.Cursor = Cursors.Default
                Me.Hide()
                Dim lHlaska As String = ""
                ' The message depends on which parts failed. The checks go from the broadest
                ' combination down, e.g. code list and auxiliary files failing while the program
                ' succeeded selects the third text.
                If _keStazeniCise And Not _downLoadCiseOk And
                   _keStazeniPrg And Not _downLoadPrgOk And
                   _keStazeniPomSoub And Not _downLoadPomSoubOk Then
                    lHlaska = "Při aktualizaci číselníků a programu z internetu došlo k chybě,"
                ElseIf _keStazeniCise And Not _downLoadCiseOk And
                    _keStazeniPrg And Not _downLoadPrgOk Then
                    lHlaska = "Při aktualizaci číselníků a programu z internetu došlo k chybě,"
                ElseIf _keStazeniCise And Not _downLoadCiseOk And
                   _keStazeniPomSoub And Not _downLoadPomSoubOk Then
                    lHlaska = "Při aktualizaci číselníků a pom. souborů z internetu došlo k chybě,"
                ElseIf _keStazeniCise And Not _downLoadCiseOk Then
                    lHlaska = "Při aktualizaci číselníků z internetu došlo k chybě,"
                ElseIf _keStazeniPrg And Not _downLoadPrgOk And
                       _keStazeniPomSoub And Not _downLoadPomSoubOk Then
                    lHlaska = "Při aktualizaci programu a pom. souborů z internetu došlo k chybě,"
                ElseIf _keStazeniPrg And Not _downLoadPrgOk Then
                    lHlaska = "Při aktualizaci nové verze programu z internetu došlo k chybě,"
                ElseIf _keStazeniPomSoub And Not _downLoadPomSoubOk Then
                    lHlaska = "Při aktualizaci pomocných souborů z internetu došlo k chybě,"
                End If
                ' The dialog is modal, so Close runs only after the user dismisses it.
                Error_Form(" Chyba aktualizace ...",
                        lHlaska,
                        "doporučujeme program '" + _medicalExe.Replace(".exe", "") + "' ukočit a spustit znovu.",
                        "Při přetrvávajících potížích volejte firmu QuadeDex, s.r.o.", ErrFormBackColor, ErrButtonBackColor, ErrLblCaptionForeColor, ErrLblHlaskaForeColor, ErrLblPokynForeColor)
                Me.Close()
            End If
            'Restart spusteneho programu - END
            If _recXmlAutoUpdateWeb IsNot Nothing Then _recXmlAutoUpdateWeb = Nothing
            ' The answer file goes into the update folder, and only when at least one answer entry
            ' was added.
            If _bylZapisdoAnswer Then
                Dim xmSerAnswer As New XmlSerializer(GetType(XmlAutoUpdateAnswer))
                Dim swAnswerXml As New StreamWriter(_gCestaDataUpd + "AutoUpdateAnswer.xml")
                xmSerAnswer.Serialize(swAnswerXml, _recXmlAutoUpdateAnswer)
                swAnswerXml.Close()
            End If
        End If
    End Sub

    'kontola textu datumz struktury zadany jako yyyy-MM-ddTHH:mm:ss
    Private Shared Function Lok_Platne_Datum(inDateStr As String, inMoznoPrazdnyStr As Boolean) As Boolean
        ' Checks text as a date in exactly yyyy-MM-ddTHH:mm:ss under the invariant culture. An
        ' empty string is valid only when inMoznoPrazdnyStr is True. DateTimeStyles.None allows no
        ' surrounding white space, so a marker with a trailing newline fails, and callers then
        ' fall back to the baseline date.
        Dim format = {"yyyy-MM-ddTHH:mm:ss"}
        Try
            If ClassFce.Je_Text(inDateStr) Then
                Dim dateValue As DateTime
                If DateTime.TryParseExact(inDateStr, format, CultureInfo.InvariantCulture, DateTimeStyles.None, dateValue) Then
                    Return True
                Else
                    Return False
                End If
            Else
                If inMoznoPrazdnyStr Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Decides whether the code-list update may go ahead; its only path returns True, so the
    ''' switches checked in Do_AutoUpdate decide alone.
    ''' </summary>
    Private Shared Function Je_Volno_pro_Ciselniky() As Boolean
        Dim readText As String = "", readTextXX As String = "", NowStr As String = "", PomCLng As Long = 0
        Dim bajt_XX_CisloObodnovano, bajt_XX_CisloFirmy, bajt_XX_okno, bajt_XX_nov_uziv_na_zobr, bajt_XX_registrace,
        bajt_XX_sviazanie_sprac As Boolean
        Dim bajt_XX_DatumZmenyVPruvodce As Date
        Dim bajt_XX_Ciselnik_mozno_zobrazit, bajt_XX_Ciselnik_mozno_zmenit,
            bajt_XX_Kniha_mozno_zobrazit, bajt_XX_Kniha_mozno_zmenit As Boolean
        Try
            Return True
        Catch ex As Exception
            If GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "Je_Volno_pro_Ciselniky")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Maps the destination keys from the XML's copyKam fields to the folder paths set in FormInit
    ''' and Test_Spusteni_2. An unknown or empty key gives the program folder ClassDekl.GCestaProg,
    ''' the same as "appprg".
    ''' </summary>
    Private Shared Function Dej_CestuKam(inCestaKamzVb6 As String) As String
        Select Case inCestaKamzVb6
            Case "appprg"
                Return ClassDekl.GCestaProg
            Case "appcise"
                Return _gCestaCise
            Case "appdata"
                Return _gCestaData
            Case "appdatadavky"
                Return _gCestaDataDavky
            Case "appdataerrrec"
                Return _gCestaDataErrRec
            Case "appdatasave"
                Return _gCestaDataSave
            Case "appdataupd"
                Return _gCestaDataUpd
            Case "appdatavzor"
                Return _gCestaDataVzor
            Case "appdatavzorpruvodka"
                Return _gCestaDataVzorPruvodka
            Case "appdatavzorformsy"
                Return _gCestaDataVzorFormsy
            Case "appdataxml"
                Return _gCestaDataXml
            Case "appdataxmlchyby"
                Return _gCestaDataXmlChyby
            Case "appdataxmlvysledky"
                Return _gCestaDataXmlVysledky
            Case "appdataxmlzdroje"
                Return _gCestaDataXmlZdroje
            Case "appdoku"
                Return _gCestaDoku
            Case "appinfo"
                Return _gCestaInfo
            Case "appmedia"
                Return _gCestaMedia
            Case "appmediagraf"
                Return _gCestaMediaGraf
            Case "appmediaikony"
                Return _gCestaMediaIkony
            Case "appmediakalendar"
                Return _gCestaMediaKalendar
            Case "appmediamenu"
                Return _gCestaMediaMenu
            Case "appmediamenu12"
                Return _gCestaMediaMenu12
            Case "appmediamenu16"
                Return _gCestaMediaMenu16
            Case "appmediamenu20"
                Return _gCestaMediaMenu20
            Case "appmediamenu24"
                Return _gCestaMediaMenu24
            Case "appmediamenu28"
                Return _gCestaMediaMenu28
            Case "appmediamenu32"
                Return _gCestaMediaMenu32
            Case "appmediamenu36"
                Return _gCestaMediaMenu36
            Case "appmediamenu40"
                Return _gCestaMediaMenu40
            Case "appmediamenu44"
                Return _gCestaMediaMenu44
            Case "appmediamenu48"
                Return _gCestaMediaMenu48
            Case "appmediapozadi"
                Return _gCestaMediaPozadi
            Case "appmediatisk"
                Return _gCestaMediaTisk
            Case "apppomins"
                Return _gCestaPomIns
            Case "apptemp"
                Return _gCestaTemp
            Case "appzarchiv"
                Return _gCestaZArchiv
            Case "appzarchivexe"
                Return _gCestaZArchivExe
            Case "appzarchivmdb"
                Return _gCestaZArchivMdb
            Case Else
                Return ClassDekl.GCestaProg
        End Select
    End Function

    ''' <summary>
    ''' Main update step, run once the form is shown. It reads and then deletes the description XML
    ''' downloaded by Test_Spusteni_3 and creates an empty answer document. It shows the new version
    ''' in the caption and queues the code-list database and the program files whose XML dates are
    ''' later than the local markers. With something queued it enlarges the form and starts the
    ''' first download; otherwise, or on any exception, it closes the form.
    ''' </summary>
    Private Sub Do_AutoUpdate()
        Dim xmSerJmenoSouboru As New XmlSerializer(GetType(XmlAutoUpdate))
        Try
            Using reader As New StreamReader(_gCestaDataUpd + ClassDekl.GFileAutoUpdateWebXml)
                ' The answer document is created before deserializing, so the completion handler
                ' can always add entries to it.
                _recXmlAutoUpdateAnswer = New XmlAutoUpdateAnswer() With {
                    .answer = New answerType(100) {}
                }
                _recXmlAutoUpdateWeb = xmSerJmenoSouboru.Deserialize(reader)
            End Using
            ' The XML is deleted as soon as it is read and is not kept between runs; the next run
            ' downloads it again.
            ClassFce.File_Kill(_gCestaDataUpd + ClassDekl.GFileAutoUpdateWebXml)
            LblCaption.Text += " - verze " + _recXmlAutoUpdateWeb.verzePrg.major.ToString + "." + _recXmlAutoUpdateWeb.verzePrg.minor.ToString("00") + "/" + _recXmlAutoUpdateWeb.verzePrg.revision.ToString
            LblCaption.Refresh()

            ' The queue starts empty for this run.
            UriPathFile.Clear() : DestinationPath.Clear() : FileName.Clear() : Status.Clear() : AnoCopy.Clear() : JeTextSoub.Clear()

            ' The code list is considered only when ANOCISE was given on the command line and both
            ' XML switches allow it.
            If _gAnoCise And _recXmlAutoUpdateWeb.setAction.download_novecise And _recXmlAutoUpdateWeb.novecise.download Then
                If Je_Volno_pro_Ciselniky() Then
                    Dim OldVersionDateTime As String = COldVersionDateTime
                    Dim OldVersionDateTimeUPD As DateTime = DateTime.ParseExact(OldVersionDateTime, "yyyy-MM-ddTHH:mm:ss", CultureInfo.CurrentCulture)
                    _newVersionDateCise = _recXmlAutoUpdateWeb.novecise.datum
                    ' The local date is the marker's content when the file exists and parses;
                    ' otherwise it is the baseline. The item is queued only when that date is
                    ' strictly earlier than the XML date, so equal dates queue nothing.
                    If ClassFce.File_Exists(_gCestaDataUpd + CFileNoveCiseUpd) Then
                        OldVersionDateTime = File.ReadAllText(_gCestaDataUpd + CFileNoveCiseUpd)
                    End If
                    If Lok_Platne_Datum(OldVersionDateTime, False) Then
                        OldVersionDateTimeUPD = DateTime.ParseExact(OldVersionDateTime, "yyyy-MM-ddTHH:mm:ss", CultureInfo.CurrentCulture)
                    End If

                    If DateTime.Compare(OldVersionDateTimeUPD, _newVersionDateCise) < 0 Then
                        ' The file name is compared case-insensitively; a match selects the
                        ' decompressing install in the completion handler.
                        If UCase(_recXmlAutoUpdateWeb.novecise.nazevSoubouru) = UCase(CFileNoveCiseMdbGz) Then
                            ClassDekl.GNoveCiseGz = True
                        End If
                        ' Queuing depends on first deleting any stale copy in the update folder.
                        ' If that deletion fails, the code list is not queued and nothing is
                        ' reported.
                        If ClassFce.File_Delete(_gCestaDataUpd + _recXmlAutoUpdateWeb.novecise.nazevSoubouru) Then
                            UriPathFile.Add(ClassDekl.WebPathCise + _recXmlAutoUpdateWeb.novecise.nazevSoubouru)
                            DestinationPath.Add(Dej_CestuKam(_recXmlAutoUpdateWeb.novecise.copyKam))
                            FileName.Add(_recXmlAutoUpdateWeb.novecise.nazevSoubouru)
                            Status.Add("CISE")
                            ' The destination is recorded, but the CISE install always targets the
                            ' code-list folder _gCestaCise.
                            AnoCopy.Add(True)
                            JeTextSoub.Add("")
                            _keStazeniCise = True
                        End If
                    Else
                    End If
                End If
            End If
            ' The program part is considered when ANOEXE was given and the XML enables file
            ' downloads. All listed files are queued only if the XML program date is later than
            ' the program marker, compared the same way as for the code list.
            If _gAnoExe And _recXmlAutoUpdateWeb.setAction.download_soubory Then
                With _recXmlAutoUpdateWeb
                    Dim OldVersionDateTime As String = COldVersionDateTime
                    Dim OldVersionDateTimeUPD As DateTime = DateTime.ParseExact(OldVersionDateTime, "yyyy-MM-ddTHH:mm:ss", CultureInfo.CurrentCulture)
                    _newVersionDatePrg = _recXmlAutoUpdateWeb.verzePrg.datum
                    If ClassFce.File_Exists(_gCestaDataUpd + _fileMedicalWebUpd) Then
                        OldVersionDateTime = File.ReadAllText(_gCestaDataUpd + _fileMedicalWebUpd)
                    End If
                    If Lok_Platne_Datum(OldVersionDateTime, False) Then
                        OldVersionDateTimeUPD = DateTime.ParseExact(OldVersionDateTime, "yyyy-MM-ddTHH:mm:ss", CultureInfo.CurrentCulture)
                    End If
                    If DateTime.Compare(OldVersionDateTimeUPD, _newVersionDatePrg) < 0 Then

                        ' First pass: any downloadable MAIN file sets setAction.restart True.
                        For [iS] = 0 To .soubor.Count - 1
                            With .soubor([iS])
                                If .download Then
                                    If UCase(.typSouboru) = "MAIN" Then
                                        _recXmlAutoUpdateWeb.setAction.restart = True
                                        Exit For
                                    End If
                                End If
                            End With
                        Next

                        ' Second pass queues each downloadable file. MAIN is renamed to the local
                        ' executable name and queued with AnoCopy False, because the restart step
                        ' installs it; it is followed by Setup_<name>AUpd.exe as an auxiliary file
                        ' from the same source, e.g. process Doctor gives Doctor.exe and
                        ' Setup_DoctorAUpd.exe. Other files are queued as auxiliary: attr3 decides
                        ' whether they are moved on, and attr1 = "TEXT" asks for re-encoding.
                        For [iS] = 0 To .soubor.Count - 1
                            With .soubor([iS])
                                If .download Then
                                    If UCase(.typSouboru) = "MAIN" Then
                                        .nazevSoubouru = _medicalExe
                                        If ClassFce.File_Delete(_gCestaDataUpd + .nazevSoubouru) Then
                                            Application.DoEvents()
                                            ' The URL is copyOdkud followed directly by the file
                                            ' name, so copyOdkud has to end with a separator.
                                            UriPathFile.Add(.copyOdkud + .nazevSoubouru)
                                            DestinationPath.Add(Dej_CestuKam(.copyKam))
                                            FileName.Add(.nazevSoubouru)
                                            Status.Add("MAIN")
                                            AnoCopy.Add(False)
                                            JeTextSoub.Add("")
                                            _keStazeniPrg = True
                                            Application.DoEvents()
                                        End If

                                        If ClassFce.File_Delete(_gCestaDataUpd + _medicalSetupAUpd) Then
                                            Application.DoEvents()
                                            UriPathFile.Add(.copyOdkud + _medicalSetupAUpd)
                                            DestinationPath.Add(Dej_CestuKam(.copyKam))
                                            FileName.Add(_medicalSetupAUpd)
                                            Status.Add("POMS")
                                            AnoCopy.Add(True)
                                            JeTextSoub.Add("")
                                            _keStazeniPomSoub = True
                                            Application.DoEvents()
                                        End If
                                    Else
                                        If ClassFce.File_Delete(_gCestaDataUpd + .nazevSoubouru) Then
                                            UriPathFile.Add(.copyOdkud + .nazevSoubouru)
                                            DestinationPath.Add(Dej_CestuKam(.copyKam))
                                            FileName.Add(.nazevSoubouru)
                                            Status.Add("POMS")
                                            ' attr3 and attr1 come from the XML entry: attr3 is
                                            ' the move-on flag, attr1 the text marker checked in
                                            ' the completion handler.
                                            AnoCopy.Add(.attr3)
                                            JeTextSoub.Add(.attr1)
                                            _keStazeniPomSoub = True
                                            Application.DoEvents()
                                        End If
                                    End If
                                End If
                            End With
                        Next

                    End If
                End With
            End If
            If _keStazeniCise Or _keStazeniPrg Or _keStazeniPomSoub Then
                ' Height 215 leaves room for the progress bar (placed at 175) and its labels below
                ' the status text.
                Me.Size = New Size(Me.ClientSize.Width, 215)
                Me.Refresh()
                MultipleDownloadFile()
            Else
                Me.Cursor = Cursors.Default
                Me.Close()
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ClassFce.ErrorWriteFileTxt(ex.Message, "Do_AutoUpdate", "", "", "")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs after the form is first displayed. The DoEvents call and the one-second pause let the
    ''' window paint before Do_AutoUpdate does its synchronous file work on the same thread.
    ''' </summary>
    Private Sub FormAUpd_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Application.DoEvents()
        Thread.Sleep(1000)
        Do_AutoUpdate()
    End Sub

    Private Sub FormAUpd_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub

    ''' <summary>
    ''' Public entry point, to be called before the form is shown. It lays out the controls, parses
    ''' the command line, chooses the marker and XML names from the program number and runs the four
    ''' startup gates in order. It returns the final _muzemePokracovat, or False on any exception.
    ''' The Shown handler and everything after it rely on the fields set here.
    ''' </summary>
    Public Function FormInit() As Boolean
        ' Appends the current year to the label text.
        LblQuadeDex.Text += Format(Now, "yyyy")
        LblCekejte.SetBounds((ClientSize.Width - LblCekejte.Width) / 2, 95, LblCekejte.Width, LblCekejte.Height)
        PBar.SetBounds(20, 175, ClientSize.Width - 40, 10)
        LblSoub.SetBounds(PBar.Left, PBar.Top - LblSoub.Height, LblSoub.Width, LblSoub.Height)
        LblHlaCopy.SetBounds(PBar.Left, PBar.Top + PBar.Height, LblHlaCopy.Width, LblHlaCopy.Height)
        ' Compact height of 180 until downloads start.
        Me.Size = New Size(Me.ClientSize.Width, 180)
        Dim lResPrikaz As String = "NEHLA", hla1 As String = "NEEXE", hla2 As String = "NECISE",
            gTestprokod As String = "", nMedical As Integer = 0, nProces As Integer = 0, nVerze As Integer = 1990,
            PomDateTime As Date
        Dim PomParamList As String() = Nothing
        ' Command-line fields are separated by |: 0 message mode, 1 ANOEXE, 2 ANOCISE, 3 program
        ' number, 4 program name, 5 restriction code, 6 to 8 further numbers, 9 a date, 10 the
        ' folders separated by ?, 11 and 12 the arguments passed to the restarted program, and 13
        ' TUPD for test mode. Missing trailing fields keep their defaults.
        Dim inCmdStr As String = Trim(Command())
        Try
            Cursor = Cursors.WaitCursor
            If Not Test_Spusteni_1(inCmdStr) Then
                Return False
            End If
            ' Selects TLS 1.2 for the connections opened by the web client created next.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
            _webClient = New WebClient
            ' e.g. "HLAALL|ANOEXE|NECISE|1|Doctor" gives all messages on, program update on, code
            ' list off, program number 1 and process Doctor, with every later field left at its
            ' default.
            Dim PomText_X = Split(inCmdStr, "|")
            If PomText_X.Count - 1 >= 0 Then lResPrikaz = UCase(PomText_X(0))
            ' Either of the two values turns on the all-messages mode used by the error handlers.
            If UCase(lResPrikaz) = "ANOHLA" Or UCase(lResPrikaz) = "HLAALL" Then
                GlobalParams.HlaAll = True
            Else
                GlobalParams.HlaAll = False
            End If
            If PomText_X.Count - 1 >= 1 Then hla1 = UCase(PomText_X(1))
            If hla1 = "ANOEXE" Then
                _gAnoExe = True
            End If
            If PomText_X.Count - 1 >= 2 Then hla2 = UCase(PomText_X(2))
            If hla2 = "ANOCISE" Then
                _gAnoCise = True
            End If
            ' A non-numeric value here becomes whatever MyCInt returns, and Test_Spusteni_2
            ' rejects anything outside 1 to 6.
            If PomText_X.Count - 1 >= 3 Then _medicalVer = ClassFce.MyCInt(PomText_X(3))
            If PomText_X.Count - 1 >= 4 Then
                _medicalProces = PomText_X(4)
                ' The program name builds both file names used by the update, e.g. Pedia gives
                ' Pedia.exe and Setup_PediaAUpd.exe.
                _medicalExe = _medicalProces + ".exe"
                _medicalSetupAUpd = "Setup_" + _medicalProces + "AUpd.exe"
            End If

            If PomText_X.Count - 1 >= 5 Then gTestprokod = PomText_X(5)
            If PomText_X.Count - 1 >= 6 Then nMedical = ClassFce.MyCInt(PomText_X(6))
            If PomText_X.Count - 1 >= 7 Then nProces = ClassFce.MyCInt(PomText_X(7))
            If PomText_X.Count - 1 >= 8 Then nVerze = ClassFce.MyCInt(PomText_X(8))
            ' PomDateTime defaults to the current time and is replaced by field 9 only when that
            ' field has the exact date format.
            PomDateTime = Convert.ToDateTime(Now.ToString("yyyy-MM-ddTHH:mm:ss"))
            If PomText_X.Count - 1 >= 9 Then
                If Lok_Platne_Datum(PomText_X(9), False) Then
                    PomDateTime = Convert.ToDateTime(PomText_X(9))
                End If
            End If
            If PomText_X.Count - 1 >= 10 Then
                If ClassFce.Je_Text(PomText_X(10)) Then
                    ' Field 10 holds up to thirteen paths separated by ?, in this order: Cise,
                    ' Data, Data\Update, Data\Save, Data\Vzor, Doku, Info, Media, Media\Tisk,
                    ' Media\Menu, PomIns, Temp, ZArchiv. Missing ones stay empty and fail in
                    ' Test_Spusteni_2.
                    PomParamList = Split(PomText_X(10), "?")
                    If PomParamList.Count - 1 >= 0 Then _gCestaCise = PomParamList(0)
                    If PomParamList.Count - 1 >= 1 Then _gCestaData = PomParamList(1)
                    If PomParamList.Count - 1 >= 2 Then _gCestaDataUpd = PomParamList(2)
                    If PomParamList.Count - 1 >= 3 Then _gCestaDataSave = PomParamList(3)
                    If PomParamList.Count - 1 >= 4 Then _gCestaDataVzor = PomParamList(4)
                    If PomParamList.Count - 1 >= 5 Then _gCestaDoku = PomParamList(5)
                    If PomParamList.Count - 1 >= 6 Then _gCestaInfo = PomParamList(6)
                    If PomParamList.Count - 1 >= 7 Then _gCestaMedia = PomParamList(7)
                    If PomParamList.Count - 1 >= 8 Then _gCestaMediaTisk = PomParamList(8)
                    If PomParamList.Count - 1 >= 9 Then _gCestaMediaMenu = PomParamList(9)
                    If PomParamList.Count - 1 >= 10 Then _gCestaPomIns = PomParamList(10)
                    If PomParamList.Count - 1 >= 11 Then _gCestaTemp = PomParamList(11)
                    If PomParamList.Count - 1 >= 12 Then _gCestaZArchiv = PomParamList(12)
                End If
            End If
            If PomText_X.Count - 1 >= 11 Then _noAkt = PomText_X(11)
            If PomText_X.Count - 1 >= 12 Then _cmdToVb6 = PomText_X(12)
            If PomText_X.Count - 1 >= 13 Then
                ' Only TUPD turns on test mode, which adds a suffix to the title label below.
                If UCase(PomText_X(13)) = "TUPD" Then
                    GlobalParams.Tupd = True
                End If
            End If

            ' The web paths are set before the file names are chosen and before Test_Spusteni_3
            ' downloads from them.
            ClassDekl.Nastav_CestyWeb()
            ' Each program number selects its marker file and its description XML name; a number
            ' with no case leaves both unset, and Test_Spusteni_2 then stops the run.
            Select Case _medicalVer
                Case 1
                    _fileMedicalWebUpd = "DoctorWeb.upd"
                    ClassDekl.GFileAutoUpdateWebXml = "AutoUpdateDoctorWeb.xml"
                Case 2
                    _fileMedicalWebUpd = "InterWeb.upd"
                    ClassDekl.GFileAutoUpdateWebXml = "AutoUpdateInterWeb.xml"
                Case 3
                    _fileMedicalWebUpd = "StomatWeb.upd"
                    ClassDekl.GFileAutoUpdateWebXml = "AutoUpdateStomatWeb.xml"
                Case 4
                    _fileMedicalWebUpd = "GynekolWeb.upd"
                    ClassDekl.GFileAutoUpdateWebXml = "AutoUpdateGynekolWeb.xml"
                Case 5
                    _fileMedicalWebUpd = "PediaWeb.upd"
                    ClassDekl.GFileAutoUpdateWebXml = "AutoUpdatePediaWeb.xml"
                Case 6
                    _fileMedicalWebUpd = "KardioWeb.upd"
                    ClassDekl.GFileAutoUpdateWebXml = "AutoUpdateKardioWeb.xml"
                Case 7
                    _fileMedicalWebUpd = "TestAutoUpdateWeb.upd"
                    ClassDekl.GFileAutoUpdateWebXml = "Test.exe"
            End Select
            LblHlaska.Text = "probíhá kontrola aktualizací číselníků a programu " + _medicalExe.Replace(".exe", "") + " . . ."
            LblHlaska.SetBounds(CInt((ClientSize.Width - LblHlaska.Width) / 2), LblCekejte.Top + 22, LblHlaska.Width, LblHlaska.Height)
            LblHlaska.Refresh()
            Thread.Sleep(500)
            If GlobalParams.Tupd Then
                LblQuadeDex.Text += " - testovací"
                LblQuadeDex.Refresh()
            End If
            ' The gates run in order, each only if the previous ones passed. Test_Spusteni_3 needs
            ' the folders checked by Test_Spusteni_2, and Do_AutoUpdate later needs the XML that
            ' Test_Spusteni_3 downloads.
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Test_Spusteni_2()
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Test_Spusteni_3()
            If _muzemePokracovat Then _muzemePokracovat = _muzemePokracovat And Test_Spusteni_4(gTestprokod)
            ' An answer file left in the Temp folder is removed on every run, whatever the gates
            ' returned.
            ClassFce.File_Kill(_gCestaTemp + "AutoUpdateAnswer.xml")
            Return _muzemePokracovat
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ClassFce.ErrorWriteFileTxt(ex.Message, "FormInit", "", "", "")
            Return False
        Finally
            ' On failure the wait cursor is reset here; on success it stays until Do_AutoUpdate or
            ' the completion handler resets it.
            If Not _muzemePokracovat Then
                Me.Cursor = Cursors.Default
            End If
        End Try
    End Function
End Class
