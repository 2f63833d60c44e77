' Builds the XML files an updater reads: one file-list manifest for each of six program variants,
' and one restriction file built from a row of an Access user table. Each public routine first
' sets the shared output subfolder from GlobalParams.Tupd, creates that folder under
' ClassDekl.GCestaProg if needed, and deletes the old file. It then fills a generated
' serialization object held in a shared field and writes it with XmlSerializer. Neither routine
' throws to its caller: any exception is logged through ClassFce.ErrorWriteFileTxt, and work not
' yet done is abandoned.
Imports System.Data.OleDb
Imports System.IO
Imports System.Xml.Serialization

Public Class ClassAUpdCreateXml

  ''' <summary>
  ''' Output subfolder relative to ClassDekl.GCestaProg, reassigned at the start of both public
  ''' routines. It ends with a backslash so a file name can be appended straight to it, for example
  ''' GCestaProg &amp; "!!NewXml\" &amp; "AutoUpdateKardioWeb.xml".
  ''' </summary>
  Private Shared _slozkaNewXml As String = ""

  ''' <summary>
  ''' Manifest currently being built. Each pass of the variant loop replaces it with a fresh object,
  ''' and nothing clears it afterwards, so after a run it still holds the last variant written.
  ''' </summary>
  Private Shared _recXmlAutoUpdateWeb As XmlAutoUpdate = Nothing
  ''' <summary>
  ''' Restriction document being built. The Finally block of AutoUpdateCreateXmlRestriction sets it
  ''' back to Nothing whether or not the write succeeded.
  ''' </summary>
  Private Shared _recXmlAutoUpdateRestriction As XmlAutoUpdateRestriction = Nothing

  ''' <summary>
  ''' Writes six manifests, one per variant, into the output folder. Each manifest has the same
  ''' flags, version, code-list entry and shared file entries, and differs only in its file name and
  ''' main executable. An exception on any variant stops the loop: files already written stay, and
  ''' later variants are not produced.
  ''' </summary>
  Public Shared Sub AutoUpdateCreateXml()
    ' 20.11.2021 New vytvoření XML pro AutoUpdate
    Dim StrDatVys As String = ""
    ' Name of the main executable for the current variant. It goes into the first file entry,
    ' which is the only one typed "main".
    Dim StrExe As String = ""

    ' Název souboru AutoUpdate
    Const NazevSouboru_Doctor As String = "AutoUpdateDoctorWeb.xml"
    ' The six manifest names, used in the same order as the Select Case inside the loop.
    Const NazevSouboru_Inter As String = "AutoUpdateInterWeb.xml"
    Const NazevSouboru_Stomat As String = "AutoUpdateStomatWeb.xml"
    Const NazevSouboru_Gynekol As String = "AutoUpdateGynekolWeb.xml"
    Const NazevSouboru_Pedia As String = "AutoUpdatePediaWeb.xml"
    Const NazevSouboru_Kardio As String = "AutoUpdateKardioWeb.xml"

    ' Systémové soubory Exe
    Dim my_list_SystEXE() As String = New String(2) {"MelvoVan.exe", "MelvoVanBez.exe", "QuickUpd.exe"}
    ' The config files of the two launchers. Their entries get attr1 "TEXT", unlike the
    ' executables.
    Dim my_list_SystEXE_SBACK() As String = New String(1) {"MelvoVan.exe.config", "MelvoVanBez.exe.config"}

    ' DLL Systémové knihovny
    Dim my_list_SystDLL() As String = New String(17) {"7z.dll", "7z_32.dll", "7z_64.dll", "AxInterop.AcroPDFLib.dll", "EASendMailObj.dll",
       "Interop.AcroPDFLib.dll", "Interop.SHDocVw.dll", "libeay32.dll", "Newtonsoft.Json.dll", "NLog.dll", "nunit.framework.dll",
       "OnBarcode.Barcode.WinForms.dll", "openeet-lite.dll", "OSVersionInfo.dll", "PdfFileWriter.dll", "RestSharp.dll",
       "RestSharp.Serializers.NewtonsoftJson.dll", "ssleay32.dll"}

    ' Systémové textové soubory
    Dim my_list_SystTXT() As String = New String(4) {"gCsszParam.txt", "gLekZazParam.txt", "gSuklParam.txt", "VykOckoC19.txt", "SablNVVS01Upg.imp"}

    ' Systémové soubory Vzory Dat
    Dim my_list_SystVZOR() As String = New String(5) {"$$VS_ePruvodka.htm", "$$VS_ePruvodkaQ.htm", "VzorDlUp1.htm", "VzorDlUp2.htm", "VzorDlUp3.htm", "VzorDlUp4.htm"}

    ' Systémové soubory Access - formuláře
    Dim my_list_SystACC() As String = New String(0) {"ImportDpn.mdb"}

    ' Systémové ikony
    Dim my_list_SystICON() As String = New String(4) {"Compress.png", "Cross.ico", "HourGlass.ico", "HourGlass.png", "PassEye.ico"}

    ' Systémové soubory Html - formuláře
    Dim my_list_SystHtm() As String = New String(14) {"GDPR_P.htm", "GDPR_P_Cely.htm", "GDPR_P_Cely_Zaloha.htm", "GDPR_P_Popis.htm",
       "GDPR_P_Popis.txt", "KHS_P.htm", "KHS_P_Cely.htm", "KHS_P_Cely_Zaloha.htm", "KHS_P_Popis.htm", "KHS_P_Popis.txt", "Ridic_P_A41.htm",
       "Ridic_P_A51.htm", "Ridic_P_A52.htm", "Ridic_P_A61.htm", "Ridic_P_A62.htm"}

    ' Systémové soubory Media - obrázky
    Dim my_list_SystMedTisk() As String = New String(6) {"P_Ortop.jpg", "P_Ortop1.jpg", "RL1.jpg", "RL2.jpg", "Zadost_UPT1.jpg", "Zadost_UPT2.jpg",
       "Zdrav_Dokum.jpg"}

    ' Systémové ikony Article
    Dim my_list_SystIconArt() As String = New String(1) {"TV_VS.ico", "VS_VP.exe"}

    ' Systémový informační soubor
    Dim my_list_SystRTF() As String = New String(0) {"Info_10_05.rtf"}

    ' Everything below runs inside one Try. A failure while building or writing one variant skips
    ' the remaining variants, but the folder and the files already written stay.
    Try
      ' Runs before the loop reads ClassDekl.WebPath, WebPathData, WebPathDataVzor,
      ' WebPathMediaTisk and WebPathCise into the file entries.
      ClassDekl.Nastav_CestyWeb()

      ' Only outside test mode, and only when the installation update folder exists, seven .upd
      ' files are rewritten with the same timestamp text used for the manifests. There is one per
      ' variant plus one for the code list. WriteAllText creates each file or replaces its whole
      ' content, in the system's default ANSI encoding.
      If GlobalParams.Tupd = False Then
        If ClassFce.Directory_Exists("D:\Instalace\Instalace.Medical\Data\Update\") = True Then
          ' Jednorázově vytvořím soubory s datem výroby po dlouhé době !!!
          System.IO.File.WriteAllText("D:\Instalace\Instalace.Medical\Data\Update\DoctorWeb.upd",
            "2022-01-01T00:00:00",
            System.Text.Encoding.Default)
          ' Same write for the internal-medicine variant; every .upd file gets the identical text.
          System.IO.File.WriteAllText("D:\Instalace\Instalace.Medical\Data\Update\InterWeb.upd",
            "2022-01-01T00:00:00",
            System.Text.Encoding.Default)
          System.IO.File.WriteAllText("D:\Instalace\Instalace.Medical\Data\Update\StomatWeb.upd",
            "2022-01-01T00:00:00",
            System.Text.Encoding.Default)
          System.IO.File.WriteAllText("D:\Instalace\Instalace.Medical\Data\Update\GynekolWeb.upd",
            "2022-01-01T00:00:00",
            System.Text.Encoding.Default)
          System.IO.File.WriteAllText("D:\Instalace\Instalace.Medical\Data\Update\PediaWeb.upd",
            "2022-01-01T00:00:00",
            System.Text.Encoding.Default)
          System.IO.File.WriteAllText("D:\Instalace\Instalace.Medical\Data\Update\KardioWeb.upd",
            "2022-01-01T00:00:00",
            System.Text.Encoding.Default)
          System.IO.File.WriteAllText("D:\Instalace\Instalace.Medical\Data\Update\NoveCiseWeb.upd",
            "2022-01-01T00:00:00",
            System.Text.Encoding.Default)
        End If
      End If

      ' The test flag sends output to a separate folder, so a test run never overwrites the normal
      ' manifests.
      If GlobalParams.Tupd = True Then
        _slozkaNewXml = "!!NewXml_Test\"
      Else
        _slozkaNewXml = "!!NewXml\"
      End If

      'Kontrola existence složky odkud...
      If ClassFce.Directory_Exists(ClassDekl.GCestaProg & _slozkaNewXml) = False Then
        ClassFce.Directory_Create(ClassDekl.GCestaProg & _slozkaNewXml)
      End If

      ' Six fixed passes. Each pass picks the manifest name, the timestamp text and the main
      ' executable, then builds and writes one complete file. ClassDekl.GFileAutoUpdateWebXml is
      ' shared, so after the loop it still holds the last name chosen.
      For i As Integer = 1 To 6
        Select Case i
          Case 1
            ClassDekl.GFileAutoUpdateWebXml = NazevSouboru_Doctor
            ' Every case sets the same timestamp text. It is later read both by ParseExact with an
            ' explicit pattern and by Convert.ToDateTime, and both accept this ISO-style form.
            StrDatVys = "2022-01-01T00:00:00"
            StrExe = "Doctor.exe"
          Case 2
            ClassDekl.GFileAutoUpdateWebXml = NazevSouboru_Inter
            StrDatVys = "2022-01-01T00:00:00"
            StrExe = "Inter.exe"
          Case 3
            ClassDekl.GFileAutoUpdateWebXml = NazevSouboru_Stomat
            StrDatVys = "2022-01-01T00:00:00"
            StrExe = "Stomat.exe"
          Case 4
            ClassDekl.GFileAutoUpdateWebXml = NazevSouboru_Gynekol
            StrDatVys = "2022-01-01T00:00:00"
            StrExe = "Gynekol.exe"
          Case 5
            ClassDekl.GFileAutoUpdateWebXml = NazevSouboru_Pedia
            StrDatVys = "2022-01-01T00:00:00"
            StrExe = "Pedia.exe"
          Case 6
            ClassDekl.GFileAutoUpdateWebXml = NazevSouboru_Kardio
            StrDatVys = "2022-01-01T00:00:00"
            StrExe = "Kardio.exe"
        End Select

        'Kontrola existence souboru...
        ClassFce.File_Kill(ClassDekl.GCestaProg & _slozkaNewXml & ClassDekl.GFileAutoUpdateWebXml)

        Dim serNewIni As XmlSerializer
        Dim srw As StreamWriter

        ' A new object on every pass keeps entries from the previous variant from leaking into
        ' this one.
        Dim recXmlAutoUpdateWeb = New XmlAutoUpdate

        ' 18.09.2021 New
        recXmlAutoUpdateWeb.setAction = New setActionType
        recXmlAutoUpdateWeb.verzePrg = New verzePrgType
        recXmlAutoUpdateWeb.novecise = New noveciseType
        ' The array has 101 slots, index 0 to 100. The lists below fill 2 + 3 + 18 + 2 + 5 + 6 + 7
        ' = 43 of them (indices 0 to 42), and the remaining slots stay Nothing. Growing the lists
        ' past 101 entries in total would throw IndexOutOfRangeException, and the Catch would then
        ' abandon this and every later variant.
        recXmlAutoUpdateWeb.soubor = New souborType(100) {}

        ' The shared field and the local variable now refer to the same object, so filling the
        ' field fills what is serialized below.
        _recXmlAutoUpdateWeb = recXmlAutoUpdateWeb

        With _recXmlAutoUpdateWeb
          With .setAction
            ' Flags telling the updater to fetch the code list, fetch the files and restart. Every
            ' manifest gets the same values.
            .download_novecise = True
            .download_soubory = True
            .restart = True
            .pol1 = ""
            .pol2 = ""
            .pol3 = ""
          End With

          ' The same version numbers and date go into all six manifests.
          With .verzePrg
            .major = 10
            .minor = 12
            .revision = 2022
            ' ParseExact with a fixed pattern reads the ISO-style text; the "T" is not a format
            ' specifier and matches itself literally.
            .datum = DateTime.ParseExact(StrDatVys, "yyyy-MM-ddTHH:mm:ss", System.Globalization.CultureInfo.CurrentUICulture)
          End With

          ' A single code-list archive entry, copied from ClassDekl.WebPathCise into the "appcise"
          ' target.
          With .novecise
            .attr1 = "- únor 2022"
            .download = True
            .nazevSoubouru = "NoveCise.mdb.gz"
            .copyOdkud = ClassDekl.WebPathCise
            .copyKam = "appcise"
            .datum = DateTime.ParseExact("2022-01-01T00:00:00", "yyyy-MM-ddTHH:mm:ss", System.Globalization.CultureInfo.CurrentUICulture)
          End With

          ' j starts at -1 and is raised before every use, so the first entry lands at index 0 and
          ' j always points at the last filled slot. Int16 is ample for a 101-slot array.
          Dim j As Int16 = -1

          ' ------------------------------------------------------------------------------------------------------
          ' Exe soubory
          j += 1
          ' The variant's own executable is the only entry typed "main". Like AutoUpdate.exe, it
          ' has attr3 False, while every list-driven entry below has attr3 True.
          .soubor(j) = New souborType
          With .soubor(j)
            .download = True
            .typSouboru = "main"
            .attr1 = ""
            .attr3 = False
            ' XmlSerializer writes a value-type member that has a matching ...Specified Boolean
            ' only when that Boolean is True. Without this, attr3 would be left out of the XML.
            .attr3Specified = True
            .nazevSoubouru = StrExe
            .copyOdkud = ClassDekl.WebPath
            .copyKam = "appprg"
            ' Convert.ToDateTime uses the current culture, which accepts this ISO-style text. The
            ' result equals the ParseExact value used for the version date.
            .datum = Convert.ToDateTime(StrDatVys)
            .elem1 = ""
            .elem2 = 0
            .elem3 = False
            .elem4 = Convert.ToDateTime(StrDatVys)
          End With

          ' The updater's own executable is always the second entry, copied to the same "appprg"
          ' target as the main program.
          j += 1
          .soubor(j) = New souborType
          With .soubor(j)
            .download = True
            .attr1 = ""
            .attr3 = False
            .attr3Specified = True
            .typSouboru = ""
            .nazevSoubouru = "AutoUpdate.exe"
            .copyOdkud = ClassDekl.WebPath
            .copyKam = "appprg"
            .datum = Convert.ToDateTime(StrDatVys)
            .elem1 = ""
            .elem2 = 0
            .elem3 = False
            .elem4 = Convert.ToDateTime(StrDatVys)
          End With

          '--------------------------------------------------------------------------------------------------------
          ' Systémové soubory Exe
          For Each SystEXE As String In my_list_SystEXE
            ' Shared executables from my_list_SystEXE. They go from ClassDekl.WebPath to "appprg"
            ' with attr3 True and no type.
            j += 1
            .soubor(j) = New souborType
            With .soubor(j)
              .download = True
              .attr1 = ""
              .attr3 = True
              .attr3Specified = True
              .typSouboru = ""
              .nazevSoubouru = SystEXE
              .copyOdkud = ClassDekl.WebPath
              .copyKam = "appprg"
              .datum = Convert.ToDateTime(StrDatVys)
              .elem1 = ""
              .elem2 = 0
              .elem3 = False
              .elem4 = Convert.ToDateTime(StrDatVys)
            End With
          Next

          ' Systémové soubory DLL
          For Each SystDLL As String In my_list_SystDLL
            ' One entry per library name in my_list_SystDLL, with the same source, target and
            ' flags as the shared executables.
            j += 1
            .soubor(j) = New souborType
            With .soubor(j)
              .download = True
              .attr1 = ""
              .attr3 = True
              .attr3Specified = True
              .typSouboru = ""
              .nazevSoubouru = SystDLL
              .copyOdkud = ClassDekl.WebPath
              .copyKam = "appprg"
              .datum = Convert.ToDateTime(StrDatVys)
              .elem1 = ""
              .elem2 = 0
              .elem3 = False
              .elem4 = Convert.ToDateTime(StrDatVys)
            End With
          Next

          For Each SystEXE_SBACK As String In my_list_SystEXE_SBACK
            ' Config files also go from WebPath to "appprg", but with attr1 "TEXT". That is the
            ' only way they differ from the executable and library entries.
            j += 1
            .soubor(j) = New souborType
            With .soubor(j)
              .download = True
              .attr1 = "TEXT"
              .attr3 = True
              .attr3Specified = True
              .typSouboru = ""
              .nazevSoubouru = SystEXE_SBACK
              .copyOdkud = ClassDekl.WebPath
              .copyKam = "appprg"
              .datum = Convert.ToDateTime(StrDatVys)
              .elem1 = ""
              .elem2 = 0
              .elem3 = False
              .elem4 = Convert.ToDateTime(StrDatVys)
            End With
          Next


          '-------------------------------------------------------------------------------------------------
          ' Systémové textové soubory
          For Each SystTXT As String In my_list_SystTXT
            ' Text and parameter files come from ClassDekl.WebPathData and go to the "appdata"
            ' target, marked "TEXT".
            j += 1
            .soubor(j) = New souborType
            With .soubor(j)
              .download = True
              .attr1 = "TEXT"
              .attr3 = True
              .attr3Specified = True
              .typSouboru = ""
              .nazevSoubouru = SystTXT
              .copyOdkud = ClassDekl.WebPathData
              .copyKam = "appdata"
              .datum = Convert.ToDateTime(StrDatVys)
              .elem1 = ""
              .elem2 = 0
              .elem3 = False
              .elem4 = Convert.ToDateTime(StrDatVys)
            End With
          Next

          '-------------------------------------------------------------------------------------------------
          ' Systémové soubory Vzory Dat
          For Each SystVZOR As String In my_list_SystVZOR
            ' Template files come from ClassDekl.WebPathDataVzor and go to "appdatavzor", also
            ' marked "TEXT".
            j += 1
            .soubor(j) = New souborType
            With .soubor(j)
              .download = True
              .attr1 = "TEXT"
              .attr3 = True
              .attr3Specified = True
              .typSouboru = ""
              .nazevSoubouru = SystVZOR
              .copyOdkud = ClassDekl.WebPathDataVzor
              .copyKam = "appdatavzor"
              .datum = Convert.ToDateTime(StrDatVys)
              .elem1 = ""
              .elem2 = 0
              .elem3 = False
              .elem4 = Convert.ToDateTime(StrDatVys)
            End With
          Next

          '-------------------------------------------------------------------------------------------------
          ' Systémové soubory Media Tisk
          For Each SystMedTisk As String In my_list_SystMedTisk
            ' Print images come from ClassDekl.WebPathMediaTisk and go to "appmediatisk". They
            ' have an empty attr1, like the binaries.
            j += 1
            .soubor(j) = New souborType
            With .soubor(j)
              .download = True
              .attr1 = ""
              .attr3 = True
              .attr3Specified = True
              .typSouboru = ""
              .nazevSoubouru = SystMedTisk
              .copyOdkud = ClassDekl.WebPathMediaTisk
              .copyKam = "appmediatisk"
              .datum = Convert.ToDateTime(StrDatVys)
              .elem1 = ""
              .elem2 = 0
              .elem3 = False
              .elem4 = Convert.ToDateTime(StrDatVys)
            End With
          Next
        End With
        ' 18.09.2021

        serNewIni = New XmlSerializer(GetType(XmlAutoUpdate))
        ' The manifest is written as UTF-8, replacing any existing file. Close flushes the writer
        ' so the file is complete before the next variant starts.
        srw = New StreamWriter(ClassDekl.GCestaProg & _slozkaNewXml & ClassDekl.GFileAutoUpdateWebXml, False, System.Text.Encoding.UTF8)
        serNewIni.Serialize(srw, _recXmlAutoUpdateWeb)
        srw.Close()
      Next i

    Catch ex As Exception
      ' Logged under the tag "Do_CreateAutoUpdateXml"; the exception goes no further.
      ClassFce.ErrorWriteFileTxt(ex.Message, "Do_CreateAutoUpdateXml", "", "", "")
    End Try
  End Sub

  ''' <summary>
  ''' Reads every row of table SEZNAM from an Access database and maps only the row with ID 5 into
  ''' the restriction document. It then writes AutoUpdateRestriction.xml into the same output folder
  ''' the manifests use. Text columns are copied only when ClassFce.Je_Text accepts them, dates that
  ''' fail to parse get a fixed fallback date, and Boolean or numeric columns are converted
  ''' directly.
  ''' </summary>
  Public Shared Sub AutoUpdateCreateXmlRestriction()
    Dim OleDbConListN As OleDbConnection = Nothing
    Dim SqlDotazN As String = ""
    Dim Ident As String = ""
    ' Scratch value reused for both time columns, CASGEN and CAS, so that only their time of day
    ' is kept.
    Dim CasPom As DateTime = Nothing
    ' 08.06.2022 New
    Dim CisloHes As Int16 = -1

    Try
      ' Same folder choice as in AutoUpdateCreateXml, so both outputs always end up side by side.
      If GlobalParams.Tupd = True Then
        _slozkaNewXml = "!!NewXml_Test\"
      Else
        _slozkaNewXml = "!!NewXml\"
      End If

      'Kontrola existence složky odkud...
      If ClassFce.Directory_Exists(ClassDekl.GCestaProg & _slozkaNewXml) = False Then
        ClassFce.Directory_Create(ClassDekl.GCestaProg & _slozkaNewXml)
      End If

      'Kontrola existence souboru...
      ClassFce.File_Kill(ClassDekl.GCestaProg & _slozkaNewXml & "AutoUpdateRestriction.xml")

      'Napojení na DB...
      If OleDbConListN Is Nothing Then     ' Uzivatele.mdb Generace
        ' The variable is always Nothing at this point, so each call builds a new Jet 4.0 OLE DB
        ' connection to the user database. That provider is available only to 32-bit processes.
        OleDbConListN = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=D:\#Firma_Data\Generace\Uzivatele.mdb")
      End If

      ' A freshly built connection is always Closed, so Open always runs here. Failure to open
      ' lands in the OleDbException handler, and no file is written.
      If OleDbConListN.State = ConnectionState.Closed Then
        OleDbConListN.Open()
      End If

      ' All columns, in ID order. The mapping below reads many columns by name, so a renamed or
      ' missing column makes the reader throw, and the whole document is abandoned.
      SqlDotazN = "SELECT * FROM SEZNAM ORDER BY ID"

      Using command As New OleDbCommand(SqlDotazN, OleDbConListN)
        command.CommandType = CommandType.Text

        ' A forward-only reader; each Read moves to the next row.
        Dim reader As OleDbDataReader = command.ExecuteReader()

        Dim serNewIni As XmlSerializer
        Dim srw As StreamWriter

        Dim recXmlAutoUpdateRestriction = New XmlAutoUpdateRestriction
        ' Room for 501 entries. Only one row passes the filter below, so at most slot 0 is filled
        ' and the rest stay Nothing.
        recXmlAutoUpdateRestriction.uzivatel = New uzivatelType(500) {}
        _recXmlAutoUpdateRestriction = recXmlAutoUpdateRestriction

        While reader.Read()
          ' Only the row whose ID is 5 is mapped; other rows are read and skipped. If no such row
          ' exists, the document is still written with an array of empty slots.
          If Convert.ToInt64(reader("ID")) = 5 Then     ' Kvůli Restrické smlouvě Medical
            '------------------------------------------------------------
            ' pokračování programu dle interval
            With _recXmlAutoUpdateRestriction
              CisloHes += 1
              ' Every nested object is created before its members are set, so the address, phone,
              ' e-mail and module assignments below cannot hit Nothing.
              .uzivatel(CisloHes) = New uzivatelType
              With .uzivatel(CisloHes)
                .moduly = New moduly_Type
                .post_adresa = New adresa_Type
                .fakt_adresa = New adresa_Type
                .telefony = New telefony_Type
                .emaily = New email_Type
                .textfaktury = New textfaktury_Type

                Ident = reader("ID").ToString
                .id = Convert.ToInt64(reader("ID"))

                ' For text columns, DBNull.ToString gives an empty string. The property is set
                ' only when ClassFce.Je_Text accepts the text; otherwise it keeps its default.
                If ClassFce.Je_Text(reader("IDENTIFIKACE").ToString) Then .identifikace = reader("IDENTIFIKACE").ToString

                If ClassFce.Je_Text(reader("JMENO").ToString) Then .post_adresa.jmeno = reader("JMENO").ToString
                If ClassFce.Je_Text(reader("ZARIZENI").ToString) Then .post_adresa.zarizeni = reader("ZARIZENI").ToString
                If ClassFce.Je_Text(reader("ULICE_CP").ToString) Then .post_adresa.ulice_cp = reader("ULICE_CP").ToString
                If ClassFce.Je_Text(reader("MESTO").ToString) Then .post_adresa.mesto = reader("MESTO").ToString
                If ClassFce.Je_Text(reader("PSC").ToString) Then .post_adresa.psc = reader("PSC").ToString

                If ClassFce.Je_Text(reader("FAK_JMENO").ToString) Then .fakt_adresa.jmeno = reader("FAK_JMENO").ToString
                If ClassFce.Je_Text(reader("FAK_ZARIZENI").ToString) Then .fakt_adresa.zarizeni = reader("FAK_ZARIZENI").ToString
                If ClassFce.Je_Text(reader("FAK_ULICE_CP").ToString) Then .fakt_adresa.ulice_cp = reader("FAK_ULICE_CP").ToString
                If ClassFce.Je_Text(reader("FAK_MESTO").ToString) Then .fakt_adresa.mesto = reader("FAK_MESTO").ToString
                If ClassFce.Je_Text(reader("FAK_PSC").ToString) Then .fakt_adresa.psc = reader("FAK_PSC").ToString

                If ClassFce.Je_Text(reader("TELO").ToString) Then .telefony.telo = reader("TELO").ToString
                If ClassFce.Je_Text(reader("TELD").ToString) Then .telefony.teld = reader("TELD").ToString
                If ClassFce.Je_Text(reader("TELM").ToString) Then .telefony.telm = reader("TELM").ToString

                If ClassFce.Je_Text(reader("E_MAIL").ToString) Then .emaily.E_MAIL = reader("E_MAIL").ToString
                If ClassFce.Je_Text(reader("E_MAIL2").ToString) Then .emaily.E_MAIL2 = reader("E_MAIL2").ToString
                If ClassFce.Je_Text(reader("E_MAIL3").ToString) Then .emaily.E_MAIL3 = reader("E_MAIL3").ToString
                If ClassFce.Je_Text(reader("E_MAIL4").ToString) Then .emaily.E_MAIL4 = reader("E_MAIL4").ToString
                If ClassFce.Je_Text(reader("E_MAIL5").ToString) Then .emaily.E_MAIL5 = reader("E_MAIL5").ToString

                If ClassFce.Je_Text(reader("BANK_SPOJ").ToString) Then .bank_spoj = reader("BANK_SPOJ").ToString
                If ClassFce.Je_Text(reader("ICO").ToString) Then .ico = reader("ICO").ToString
                If ClassFce.Je_Text(reader("DIC").ToString) Then .dic = reader("DIC").ToString
                If ClassFce.Je_Text(reader("ICZ").ToString) Then .icz = reader("ICZ").ToString
                If ClassFce.Je_Text(reader("ICP").ToString) Then .icp = reader("ICP").ToString

                ' The specialty is matched case-insensitively through ToUpper, so "pedia" becomes
                ' PEDIA. Empty, DBNull or unknown text falls to JINE.
                Select Case reader("ODBORNOST").ToString.ToUpper
                  Case "DOCTOR" : .odbornost = odbornost_Type.DOCTOR
                  Case "INTER" : .odbornost = odbornost_Type.INTER
                  Case "STOMAT" : .odbornost = odbornost_Type.STOMAT
                  Case "GYNEKOL" : .odbornost = odbornost_Type.GYNEKOL
                  Case "PEDIA" : .odbornost = odbornost_Type.PEDIA
                  Case "KARDIO" : .odbornost = odbornost_Type.KARDIO
                  Case Else
                    .odbornost = odbornost_Type.JINE
                End Select
                If ClassFce.Je_Text(reader("LEKODB").ToString) Then .lekodb = reader("LEKODB").ToString

                ' Convert.ToBoolean throws InvalidCastException on DBNull. A null in any Boolean
                ' column therefore aborts the whole document through the general Catch, and no
                ' file is written.
                .karta = Convert.ToBoolean(reader("KARTA"))
                .uzivsml = Convert.ToBoolean(reader("UZIVSML"))
                .servissml = Convert.ToBoolean(reader("SERVISSML"))

                If ClassFce.Je_Text(reader("DISTRIBUTOR").ToString) Then .distributor = reader("DISTRIBUTOR").ToString

                If ClassFce.Je_Text(reader("EXPEDIENT").ToString) Then .expedient = reader("EXPEDIENT").ToString
                If ClassFce.Je_Text(reader("INSTALOVAL").ToString) Then .instaloval = reader("INSTALOVAL").ToString

                ' Each date column is checked with TryParse under the UI culture and, when it
                ' passes, parsed again with DateTime.Parse. Text that fails the check, including
                ' an empty field, stores the fixed fallback date instead.
                If DateTime.TryParse(ClassFce.MyStr(reader("DATOBJE").ToString, True), System.Globalization.CultureInfo.CurrentUICulture, 0, Now) = True Then
                  .datobje = DateTime.Parse(ClassFce.MyStr(reader("DATOBJE").ToString, True))
                Else
                  .datobje = DateTime.ParseExact("28.10.1918", "dd.MM.yyyy", System.Globalization.CultureInfo.CurrentUICulture)
                End If
                If DateTime.TryParse(ClassFce.MyStr(reader("DATEXPE").ToString, True), System.Globalization.CultureInfo.CurrentUICulture, 0, Now) = True Then
                  .datexpe = DateTime.Parse(ClassFce.MyStr(reader("DATEXPE").ToString, True))
                Else
                  .datexpe = DateTime.ParseExact("28.10.1918", "dd.MM.yyyy", System.Globalization.CultureInfo.CurrentUICulture)
                End If

                If DateTime.TryParse(ClassFce.MyStr(reader("ZARUKADO").ToString, True), System.Globalization.CultureInfo.CurrentUICulture, 0, Now) = True Then
                  .zarukado = DateTime.Parse(ClassFce.MyStr(reader("ZARUKADO").ToString, True))
                Else
                  .zarukado = DateTime.ParseExact("28.10.1918", "dd.MM.yyyy", System.Globalization.CultureInfo.CurrentUICulture)
                End If
                If DateTime.TryParse(ClassFce.MyStr(reader("SPLACENO").ToString, True), System.Globalization.CultureInfo.CurrentUICulture, 0, Now) = True Then
                  .splaceno = DateTime.Parse(ClassFce.MyStr(reader("SPLACENO").ToString, True))
                Else
                  .splaceno = DateTime.ParseExact("28.10.1918", "dd.MM.yyyy", System.Globalization.CultureInfo.CurrentUICulture)
                End If
                ' Money columns are set only when not DBNull; otherwise the property keeps its
                ' default value.
                If TypeOf reader.Item("CENAKC") IsNot DBNull Then
                  .cenakc = Convert.ToDecimal(reader("CENAKC"))
                End If
                If ClassFce.Je_Text(reader("SLEVA").ToString) Then .sleva = reader("SLEVA").ToString

                If ClassFce.Je_Text(reader("PROKOD").ToString) Then .prokod = reader("PROKOD").ToString
                If ClassFce.Je_Text(reader("VERZE").ToString) Then .verze = reader("VERZE").ToString
                .sit = Convert.ToBoolean(reader("SIT"))
                ' Convert.ToInt32 throws on DBNull, which aborts the document just like the
                ' Boolean columns do.
                .poclic = Convert.ToInt32(reader("POCLIC"))
                If ClassFce.Je_Text(reader("MEDIUM").ToString) Then .medium = reader("MEDIUM").ToString
                If ClassFce.Je_Text(reader("POZN").ToString) Then .pozn = reader("POZN").ToString

                If TypeOf reader.Item("CENASERVIS") IsNot DBNull Then
                  .cenaservis = Convert.ToDecimal(reader("CENASERVIS"))
                End If
                .macd = Convert.ToBoolean(reader("MACD"))
                .nacd = Convert.ToBoolean(reader("NACD"))
                .pom = Convert.ToBoolean(reader("POM"))
                If ClassFce.Je_Text(reader("CFAKSERVIS").ToString) Then .cfakservis = reader("CFAKSERVIS").ToString
                .adresa = Convert.ToBoolean(reader("ADRESA"))
                If TypeOf reader.Item("CENAF") IsNot DBNull Then
                  .cenaf = Convert.ToDecimal(reader("CENAF"))
                End If
                If ClassFce.Je_Text(reader("CISLOF").ToString) Then .cislof = reader("CISLOF").ToString

                If DateTime.TryParse(ClassFce.MyStr(reader("SPLATF").ToString, True), System.Globalization.CultureInfo.CurrentUICulture, 0, Now) = True Then
                  .splatf = DateTime.Parse(ClassFce.MyStr(reader("SPLATF").ToString, True))
                Else
                  .splatf = DateTime.ParseExact("28.10.1918", "dd.MM.yyyy", System.Globalization.CultureInfo.CurrentUICulture)
                End If
                .zalcdrw = Convert.ToBoolean(reader("ZALCDRW"))

                .mawin = Convert.ToBoolean(reader("MAWIN"))
                .poslatcise = Convert.ToBoolean(reader("POSLATCISE"))

                If DateTime.TryParse(ClassFce.MyStr(reader("DATGEN").ToString, True), System.Globalization.CultureInfo.CurrentUICulture, 0, Now) = True Then
                  .datgen = DateTime.Parse(ClassFce.MyStr(reader("DATGEN").ToString, True))
                Else
                  .datgen = DateTime.ParseExact("28.10.1918", "dd.MM.yyyy", System.Globalization.CultureInfo.CurrentUICulture)
                End If
                If TypeOf reader.Item("CASGEN") IsNot DBNull Then
                  ' Only the time of day is kept, as text. A stored value carrying 14:05:09
                  ' becomes "14:05:09". Text that does not parse leaves casgen unset.
                  If DateTime.TryParse(reader("CASGEN").ToString, System.Globalization.CultureInfo.CurrentCulture, 0, Now) = True Then
                    CasPom = CDate(reader("CASGEN"))
                    .casgen = CasPom.ToString("HH:mm:ss")
                  End If
                End If

                If DateTime.TryParse(ClassFce.MyStr(reader("DATZMRAZ").ToString, True), System.Globalization.CultureInfo.CurrentUICulture, 0, Now) = True Then
                  .datzmraz = DateTime.Parse(ClassFce.MyStr(reader("DATZMRAZ").ToString, True))
                Else
                  .datzmraz = DateTime.ParseExact("28.10.1918", "dd.MM.yyyy", System.Globalization.CultureInfo.CurrentUICulture)
                End If

                .ma2db = Convert.ToBoolean(reader("MA2DB"))
                ' The version type is matched case-insensitively, with anything unrecognised
                ' mapped to JINE, the same way as the specialty.
                Select Case reader("TYPVER").ToString.ToUpper
                  Case "FULL" : .typver = typver_Type.FULL
                  Case "ORTP" : .typver = typver_Type.ORTP
                  Case "OPTP" : .typver = typver_Type.OPTP
                  Case "FONI" : .typver = typver_Type.FONI
                  Case "TAKE" : .typver = typver_Type.TAKE
                  Case Else
                    .typver = typver_Type.JINE
                End Select
                ' Each module column is cast straight to nulajedna_Type. No range check happens
                ' here, so the stored integer is taken as the enum value unchanged.
                .moduly.MOD01 = CType(Convert.ToInt32(reader("MOD01")), nulajedna_Type)
                .moduly.MOD02 = CType(Convert.ToInt32(reader("MOD02")), nulajedna_Type)
                .moduly.MOD03 = CType(Convert.ToInt32(reader("MOD03")), nulajedna_Type)
                .moduly.MOD04 = CType(Convert.ToInt32(reader("MOD04")), nulajedna_Type)
                .moduly.MOD05 = CType(Convert.ToInt32(reader("MOD05")), nulajedna_Type)
                .moduly.MOD06 = CType(Convert.ToInt32(reader("MOD06")), nulajedna_Type)
                .moduly.MOD07 = CType(Convert.ToInt32(reader("MOD07")), nulajedna_Type)
                .moduly.MOD08 = CType(Convert.ToInt32(reader("MOD08")), nulajedna_Type)
                .moduly.MOD09 = CType(Convert.ToInt32(reader("MOD09")), nulajedna_Type)
                .moduly.MOD10 = CType(Convert.ToInt32(reader("MOD10")), nulajedna_Type)

                If TypeOf reader.Item("KM") IsNot DBNull Then
                  ' The kilometre value is rounded to two decimals through a text round trip in
                  ' the current culture. For example, 12.3456 is formatted as "12.35" and read
                  ' back as 12.35.
                  .km = CDec(Format(Convert.ToDecimal(reader("KM")), "0.00"))
                End If

                ' Same time-only handling as CASGEN, written to cas.
                If TypeOf reader.Item("CAS") IsNot DBNull Then
                  If DateTime.TryParse(reader("CAS").ToString, System.Globalization.CultureInfo.CurrentCulture, 0, Now) = True Then
                    CasPom = CDate(reader("CAS"))
                    .cas = CasPom.ToString("HH:mm:ss")
                  End If
                End If

                If ClassFce.Je_Text(reader("SPEC").ToString) Then .spec = reader("SPEC").ToString

                .gdpr = Convert.ToBoolean(reader("GDPR"))
                .novytss = Convert.ToBoolean(reader("NOVYTSS"))
                .smlovaozou = Convert.ToBoolean(reader("SMLOVAOZOU"))

                ' A fixed date, not read from the row.
                .datvys = DateTime.ParseExact("20.07.2018", "dd.MM.yyyy", System.Globalization.CultureInfo.CurrentUICulture)

                .elem1 = ""
                .elem2 = 0
                .elem3 = False
                ' The second assignment replaces the first, so elem4 ends up as today's date with
                ' a midnight time.
                .elem4 = CDate(Format(Now, "dd.MM.yyyy HH:mm:ss"))
                .elem4 = DateTime.ParseExact(Now.ToString("dd.MM.yyyy"), "dd.MM.yyyy", System.Globalization.CultureInfo.CurrentUICulture)

                ' 03.06.2022
                .povol_aupd = Convert.ToBoolean(reader("POVOL_AUPD"))
                .povol_aupdSpecified = True
                .povol_hlaposplat = Convert.ToBoolean(reader("POVOL_HLAPOSPLAT"))
                .povol_hlaposplatSpecified = True
                .povol_prog = Convert.ToBoolean(reader("POVOL_PROG"))
                .povol_progSpecified = True
                .povol_sms = Convert.ToBoolean(reader("POVOL_SMS"))
                .povol_smsSpecified = True
                .povol_email = Convert.ToBoolean(reader("POVOL_EMAIL"))
                .povol_emailSpecified = True
                ' 03.06.2022

                .attr1 = ""
                .attr3 = True
                .attr3Specified = True
                ' attr4 records when this entry was generated.
                .attr4 = Now
              End With
            End With
          End If
        End While

        'Vytvoření xml dokumentu ze zadaných xmlUzivatel a uložení
        serNewIni = New XmlSerializer(GetType(XmlAutoUpdateRestriction))
        ' Unlike the manifests, this file is written in the system's default ANSI encoding, and
        ' the XML declaration states the writer's encoding. The same output path is used with
        ' append False, so any existing file is replaced.
        srw = New StreamWriter(ClassDekl.GCestaProg & _slozkaNewXml & "AutoUpdateRestriction.xml", False, System.Text.Encoding.Default)
        serNewIni.Serialize(srw, _recXmlAutoUpdateRestriction)
        srw.Close()
      End Using

    Catch ex As OleDbException
      ' Database errors and all other errors are logged under the same tag and go no further.
      ClassFce.ErrorWriteFileTxt(ex.Message, "Do_CreateRestriction", "", "", "")
    Catch ex As Exception
      ClassFce.ErrorWriteFileTxt(ex.Message, "Do_CreateRestriction", "", "", "")
    Finally
      ' The shared document is dropped on every exit path, so no entries survive between calls.
      If _recXmlAutoUpdateRestriction IsNot Nothing Then
        _recXmlAutoUpdateRestriction = Nothing
      End If
      ' The connection is closed and disposed only when it is in the Open state, and the variable
      ' is then reset to Nothing.
      If OleDbConListN IsNot Nothing Then
        If OleDbConListN.State = ConnectionState.Open Then
          OleDbConListN.Close()
          If OleDbConListN IsNot Nothing Then OleDbConListN.Dispose()
          OleDbConListN = Nothing
        End If
      End If
    End Try

  End Sub

End Class
