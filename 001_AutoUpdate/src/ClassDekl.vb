''' <summary>
''' Holds the updater's shared constants and process-wide settings: file names, lowercase folder
''' keys, message texts, date formats, contact and web-client login strings, and the local and
''' remote path fields. Nastav_CestyWeb fills every WebPath field and both FTP fields from one base
''' address, picking the test or live folder by GlobalParams.Tupd. Until it runs, those fields hold
''' empty strings. All fields are Public Shared, so every part of the program reads and overwrites
''' the same values, with no locking.
''' </summary>
Public Class ClassDekl

    ''' <summary>
    ''' The only constant with an explicit type; the untyped constants below take their type from
    ''' their literal, String in each case.
    ''' </summary>
    Public Const GcTimeWait500 As Long = 500
    Public Const GFileErrorTxt = "AutoUpdateErr.txt"

    Public Const CFileAutoUpdateRestrictionXml = "AutoUpdateRestriction.xml"
    Public Const CFileAutoUpdateAnswerXml = "AutoUpdateAnswer.xml"

    ''' <summary>
    ''' Lowercase folder keys; each has a field of the same suffix with a WebPath prefix, which
    ''' holds that folder's address once Nastav_CestyWeb has run.
    ''' </summary>
    Public Const CAppPrg = "appprg"
    Public Const CAppCise = "appcise"
    Public Const CAppData = "appdata"
    Public Const CAppDataDavky = "appdatadavky"
    Public Const CAppDataErrRec = "appdataerrrec"
    Public Const CAppDataSave = "appdatasave"
    Public Const CAppDataUpd = "appdataupd"
    Public Const CAppDataVzor = "appdatavzor"
    Public Const CAppDataVzorPruvodka = "appdatavzorpruvodka"
    Public Const CAppDataVzorFormsy = "appdatavzorformsy"
    Public Const CAppDataXml = "appdataxml"
    Public Const CAppDataXmlChyby = "appdataxmlchyby"
    Public Const CAppDataXmlVysledky = "appdataxmlvysledky"
    Public Const CAppDataXmlZdroje = "appdataxmlzdroje"
    Public Const CAppDoku = "appdoku"
    Public Const CAppInfo = "appinfo"
    Public Const CAppMedia = "appmedia"
    Public Const CAppMediaGraf = "appmediagraf"
    Public Const CAppMediaIkony = "appmediaikony"
    Public Const CAppMediaKalendar = "appmediakalendar"
    Public Const CAppMediaMenu = "appmediamenu"
    Public Const CAppMediaMenu12 = "appmediamenu12"
    Public Const CAppMediaMenu16 = "appmediamenu16"
    Public Const CAppMediaMenu20 = "appmediamenu20"
    Public Const CAppMediaMenu24 = "appmediamenu24"
    Public Const CAppMediaMenu28 = "appmediamenu28"
    Public Const CAppMediaMenu32 = "appmediamenu32"
    Public Const CAppMediaMenu36 = "appmediamenu36"
    Public Const CAppMediaMenu40 = "appmediamenu40"
    Public Const CAppMediaMenu44 = "appmediamenu44"
    Public Const CAppMediaMenu48 = "appmediamenu48"
    Public Const CAppMediaPozadi = "appmediapozadi"
    Public Const CAppMediaTisk = "appmediatisk"
    Public Const CAppPomIns = "apppomins"
    Public Const CAppTemp = "apptemp"
    Public Const CAppZArchiv = "appzarchiv"
    Public Const CAppZArchivExe = "appzarchivexe"
    Public Const CAppZArchivMdb = "appzarchivmdb"

    Public Const GcTextNelzeSpustit = "Nelze spustit automatickou aktualizaci programu,"
    Public Const GcLblCaptionStartText = " Chyba spuštění AutoUpdate ..."
    Public Const GcLblCaptionRunText = " Chyba aktualizace ..."
    Public Const GcLblCaptionWarning = " Upozornění ..."

    Public Const GcFileAnswerTmp = "Answer.tmp"
    ''' <summary>
    ''' The T is not a custom format specifier, so DateTime.ToString copies it literally, giving a
    ''' 24-hour timestamp with no fractions or time zone.
    ''' </summary>
    Public Const GcMyLongFormat = "yyyy-MM-ddTHH:mm:ss"
    ''' <summary>
    ''' Two-digit day and month and a four-digit year, separated by dots.
    ''' </summary>
    Public Const GcFullCzDateFormat = "dd.MM.yyyy"
    Public Const GcTelVs = "555 000 100"
    Public Const GcTelEda = "555 000 101"
    Public Const GcTelOndra = "555 000 102"
    Public Const GcolejFirmu = "olejte firmu Example Systems s.r.o., tel: 555 000 100,  555 000 102,  555 000 101"
    Public Const GcUserNameWebClient = "examplesystems"
    Public Const GcHesloWebClient = "PASSWORD_PLACEHOLDER"

    ''' <summary>
    ''' These settings start with these values; nothing in this class changes them.
    ''' </summary>
    Public Shared GNoveCiseGz As Boolean = False
    Public Shared GCestaProg As String = ""
    Public Shared GCestaTemp As String = ""
    Public Shared GCestaData As String = ""
    Public Shared GCestaCise As String = ""
    ''' <summary>
    ''' Unlike the other local paths, this one starts as a fixed absolute path that already ends in
    ''' a backslash.
    ''' </summary>
    Public Shared GCestaNoveCise As String = "D:\Instalace\Instalace.Medical\Cise\"

    ''' <summary>
    ''' Filled only by Nastav_CestyWeb; the data/update FTP path is derived from FtpWebPath.
    ''' </summary>
    Public Shared FtpWebPath As String = ""
    Public Shared FtpWebPathDataUpd As String = ""

    Public Shared WebPath As String = ""
    Public Shared WebPathCise As String = ""
    Public Shared WebPathData As String = ""
    Public Shared WebPathDataDavky As String = ""
    Public Shared WebPathDataErrRec As String = ""
    Public Shared WebPathDataSave As String = ""
    Public Shared WebPathDataUpd As String = ""
    Public Shared WebPathDataVzor As String = ""
    Public Shared WebPathDataVzorPruvodka As String = ""
    Public Shared WebPathDataVzorFormsy As String = ""
    Public Shared WebPathDataXml As String = ""
    Public Shared WebPathDataXmlChyby As String = ""
    Public Shared WebPathDataXmlVysledky As String = ""
    Public Shared WebPathDataXmlZdroje As String = ""
    Public Shared WebPathDoku As String = ""
    Public Shared WebPathInfo As String = ""
    Public Shared WebPathMedia As String = ""
    Public Shared WebPathMediaGraf As String = ""
    Public Shared WebPathMediaIkony As String = ""
    Public Shared WebPathMediaKalendar As String = ""
    Public Shared WebPathMediaMenu As String = ""
    Public Shared WebPathMediaMenu12 As String = ""
    Public Shared WebPathMediaMenu16 As String = ""
    Public Shared WebPathMediaMenu20 As String = ""
    Public Shared WebPathMediaMenu24 As String = ""
    Public Shared WebPathMediaMenu28 As String = ""
    Public Shared WebPathMediaMenu32 As String = ""
    Public Shared WebPathMediaMenu36 As String = ""
    Public Shared WebPathMediaMenu40 As String = ""
    Public Shared WebPathMediaMenu44 As String = ""
    Public Shared WebPathMediaMenu48 As String = ""
    Public Shared WebPathMediaPozadi As String = ""
    Public Shared WebPathMediaTisk As String = ""
    Public Shared WebPathPomIns As String = ""
    Public Shared WebPathTemp As String = ""
    Public Shared WebPathZArchiv As String = ""
    Public Shared WebPathZArchivExe As String = ""
    Public Shared WebPathZArchivMdb As String = ""

    ''' <summary>
    ''' Starts empty, and Nastav_CestyWeb does not set it.
    ''' </summary>
    Public Shared GFileAutoUpdateWebXml As String = ""

    ''' <summary>
    ''' Rebuilds every remote path from scratch, so calling it again after GlobalParams.Tupd changes
    ''' switches all paths at once. The base address must end in "/", because each segment is
    ''' appended with plain concatenation and no separator is added.
    ''' </summary>
    Public Shared Sub Nastav_CestyWeb()

        ' The host comes from the appSetting UpdateWeb (App.config), else the live web server.
        Dim web As String = If(System.Configuration.ConfigurationManager.AppSettings("UpdateWeb"), "https://www.examplesystems.example/")
        ' The flag picks the test folder or the live folder for the web root and the FTP root
        ' together. The FTP root is written out in full here, so it does not follow the UpdateWeb
        ' setting.
        If GlobalParams.Tupd = True Then
            WebPath = web & "_update_file_test/"
            FtpWebPath = "ftp://www.examplesystems.example/web/_update_file_test/"
        Else
            WebPath = web & "_update_file/"
            FtpWebPath = "ftp://www.examplesystems.example/web/_update_file/"
        End If
        ' Built after the If, so it takes whichever FTP root was just chosen.
        FtpWebPathDataUpd = FtpWebPath & "data/update/"

        ' Every path ends in "/", so callers can append a file name directly. For example, with
        ' web = "X/" and Tupd false, WebPathDataXmlChyby becomes "X/_update_file/data/xml/chyby/".
        WebPathCise = WebPath & "cise/"
        WebPathData = WebPath & "data/"
        WebPathDataDavky = WebPath & "data/davky/"
        WebPathDataErrRec = WebPath & "data/errrec/"
        WebPathDataSave = WebPath & "data/save/"
        WebPathDataUpd = WebPath & "data/update/"
        WebPathDataVzor = WebPath & "data/vzor/"
        ' The "$$" prefix is a literal part of the folder name; VB string literals do not
        ' interpret it.
        WebPathDataVzorPruvodka = WebPath & "data/vzor/$$vs_epruvodka_soubory/"
        WebPathDataVzorFormsy = WebPath & "data/vzor/formsy/"
        WebPathDataXml = WebPath & "data/xml/"
        WebPathDataXmlChyby = WebPath & "data/xml/chyby/"
        WebPathDataXmlVysledky = WebPath & "data/xml/vysledky/"
        WebPathDataXmlZdroje = WebPath & "data/xml/zdroje/"
        WebPathDoku = WebPath & "doku/"
        WebPathInfo = WebPath & "info/"
        WebPathMedia = WebPath & "media/"
        ' These are built from WebPathMedia, so the order matters: moved above its assignment,
        ' they would pick up the previous call's value or an empty string.
        WebPathMediaGraf = WebPathMedia & "graf/"
        WebPathMediaIkony = WebPathMedia & "ikony/"
        WebPathMediaKalendar = WebPathMedia & "kalendar/"
        WebPathMediaMenu = WebPathMedia & "menu/"
        ' Likewise, these depend on WebPathMediaMenu being assigned first.
        WebPathMediaMenu12 = WebPathMediaMenu & "12/"

        WebPathMediaMenu16 = WebPathMediaMenu & "16/"
        WebPathMediaMenu20 = WebPathMediaMenu & "20/"
        WebPathMediaMenu24 = WebPathMediaMenu & "24/"
        WebPathMediaMenu28 = WebPathMediaMenu & "28/"
        WebPathMediaMenu32 = WebPathMediaMenu & "32/"
        WebPathMediaMenu36 = WebPathMediaMenu & "36/"
        WebPathMediaMenu40 = WebPathMediaMenu & "40/"
        WebPathMediaMenu44 = WebPathMediaMenu & "44/"
        WebPathMediaMenu48 = WebPathMediaMenu & "48/"

        WebPathMediaPozadi = WebPathMedia & "pozadi/"
        WebPathMediaTisk = WebPathMedia & "tisk/"
        WebPathPomIns = WebPath & "pomins/"
        WebPathTemp = WebPath & "temp/"
        ' The archive subfolders are joined from WebPath directly rather than from WebPathZArchiv,
        ' so they do not depend on the order of these lines.
        WebPathZArchiv = WebPath & "zarchiv/"
        WebPathZArchivExe = WebPath & "zarchiv/exe/"
        WebPathZArchivMdb = WebPath & "zarchiv/mdb/"

    End Sub



End Class
