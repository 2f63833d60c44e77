' Declares the program's shared data shapes and global state: nested structures of string fields
' that describe a request document and its reply, file-name constants, path and flag variables,
' and two OleDb connections. The three Initialize methods only size their arrays. Open_Dbs builds
' connections from gCns, and the error handlers in Mod2_Dbs and Generace_ID show messages only
' when gHlaAll is True.
Imports System.Data.OleDb
Module Mod2_Dekl


#Region "Globalky Datoveho Modulu"
    ''' <summary>
    ''' Reply shape: one document, an error list and message metadata. Chyba_ stays Nothing until
    ''' Initialize runs, and because a structure is a value type, copying it shares the same array
    ''' instead of duplicating it.
    ''' </summary>
    Public Structure gTyp_Answer
        Dim Doklad_ As gTyp_Answer_Doklad
        Dim Chyba_() As gTyp_Answer_Chyba
        Dim Zprava_ As gTyp_Answer_Zprava
        Public Sub Initialize()
            ' ReDim with upper bound 1 gives two empty slots, 0 and 1, and discards any earlier
            ' contents, so call it before filling the array, not after.
            ReDim Chyba_(1)
        End Sub

    End Structure

    Public Structure gTyp_Answer_Chyba
        Dim Kod_ As String
        Dim Skupina_ As String
        Dim Popis_ As String
        Dim Doporuceni_ As String
    End Structure

    Public Structure gTyp_Answer_Doklad
        Dim ID_Dokladu_ As String
        Dim LP_() As gTyp_Answer_LP
        Public Sub Initialize()
            ' Likewise yields two slots, LP_(0) and LP_(1).
            ReDim LP_(1)
        End Sub
    End Structure

    Public Structure gTyp_Answer_LP
        Dim ID_LP_Zdroj_ As String
        Dim ID_LP_ As String
    End Structure

    Public Structure gTyp_Answer_Zprava
        Dim ID_Zpravy_ As String
        Dim Verze_ As String
        Dim Odeslano_ As String
        Dim ID_Podani_ As String
        Dim Prijato_ As String
    End Structure

    ''' <summary>
    ''' Request document: dates, flags, the people involved and the items in PLP_. Size PLP_ with
    ''' Initialize before assigning items, or indexing it throws NullReferenceException.
    ''' </summary>
    Public Structure gTyp_Doklad
        Dim DatumVystaveni_ As String
        Dim PlatnostDo_ As String
        Dim Akutni_ As String
        Dim Rodina_ As String
        Dim Preshranicni_ As String
        Dim Opakovani_ As String
        Dim Pacient_ As gTyp_Pacient_eRecept
        Dim Predepisujici_ As gTyp_Predepisujici
        Dim Doporucujici_ As gTyp_Doporucujici
        Dim PLP_() As gTyp_PLP
        Dim Pozn_ As String
        Dim UpozornitLekare_ As String
        Dim Stav_ As String
        Public Sub Initialize()
            ReDim PLP_(1)
        End Sub

    End Structure

    Public Structure gTyp_Doporucujici
        Dim Prijmeni_ As String
        Dim Jmena_ As String
        Dim Nazev_ As String
        Dim ICZ_ As String
        Dim ICP_ As String
        Dim IC_ As String
        Dim DIC_ As String
        Dim Telefon_ As String
        Dim Odbornost_ As String
    End Structure

    Public Structure gTyp_HVLP
        Dim Kod_ As String
        Dim ATC_ As String
        Dim Nazev_ As String
        Dim Forma_ As String
        Dim Sila_ As String
        Dim CestaPodani_ As String
        Dim Baleni_ As String
    End Structure

    Public Structure gTyp_INN
        Dim Nazev_ As String
        Dim Forma_ As String
        Dim Sila_ As String
        Dim CestaPodani_ As String
        Dim Baleni_ As String
    End Structure

    Public Structure gTyp_IPLP
        Dim PostupPripravy_ As String
        Dim Nazev_ As String
        Dim CestaPodani_ As String
        Dim Slozka_Mnozstvi_ As String
        Dim Slozka_Jednotka_ As String
        Dim Slozka_Nazev_ As String
        Dim Slozka_Surovina_ As String
        Dim Slozka_HVLPReg_ As String
    End Structure

    Public Structure gTyp_PLP
        Dim Mnozstvi_ As String
        Dim Navod_ As String
        Dim Diagnoza_ As String
        Dim PridruzenaDiagnoza_ As String
        Dim Uhrada_ As String
        ''' <summary>
        ''' Each item holds slots for every kind of product description at once; nothing in the
        ''' structure enforces which of them is filled.
        ''' </summary>
        Dim HVLPReg_ As gTyp_HVLP
        Dim HVLPNereg_ As gTyp_HVLP
        Dim IPLP_ As gTyp_IPLP
        Dim INN_ As gTyp_INN
        Dim Nezamenovat_ As String
        Dim Prekroceni_ As String
        Dim ZadankaZP_ As String
        Dim ID_LP_Zdroj_ As String
    End Structure

    Public Structure gTyp_Pacient_eRecept
        Dim Prijmeni_ As String
        Dim Jmena_ As String
        Dim DatumNarozeni_ As String
        Dim NazevUlice_ As String
        Dim CisloPopisne_ As String
        Dim CisloEvidencni_ As String
        Dim CisloOrientacni_ As String
        Dim NazevObce_ As String
        Dim NazevCastiObce_ As String
        Dim NazevOkresu_ As String
        Dim PSC_ As String
        Dim DruhDokladu_ As String
        Dim CisloDokladu_ As String
        Dim ROB_ As String
        Dim CP_ As String
        Dim ZP_ As String
        Dim Telefon_ As String
        Dim Email_ As String
        Dim Notifikace_ As String
        Dim Veznice_ As String
        Dim Hmotnost_ As String
        Dim Pohlavi_ As String
    End Structure

    Public Structure gTyp_Predepisujici

        Dim Lekar_ As String
        Dim Oddeleni_ As String
        Dim ICZ_ As String
        Dim ICP_ As String
        Dim PZS_ As String
        Dim Telefon_ As String
        Dim Email_ As String
        Dim Odbornost_ As String
        Dim HesloAmb_ As String
    End Structure

    Public Structure gTyp_Zprava
        Dim ID_Zpravy_ As String
        Dim Verze_ As String
        Dim Odeslano_ As String
        Dim SW_Klienta_ As String
    End Structure

    ''' <summary>
    ''' Root record that joins certificate fields, data paths and the database name to one document
    ''' and its message header.
    ''' </summary>
    Public Structure gTyp_eRecept
        Dim CertSN_ As String
        Dim CertSubj_ As String
        Dim SuklSN_ As String
        Dim SuklSubj_ As String
        Dim CestaCise_ As String
        Dim CestaData_ As String
        Dim NazevMdb_ As String
        Dim TypRCP_ As String
        Dim Doklad_ As gTyp_Doklad
        Dim Zprava_ As gTyp_Zprava
    End Structure


    ' Globalni konstanty
    Public Const gcSoub_eReceptTmp As String = "eRecept.tmp"
    Public Const gcSoub_EP_SerNum As String = "EP_SerNum.sn"
    Public Const gcSoub_EP_Test As String = "EP_Test.xml"
    Public Const gcSoub_EP_Dekurs As String = "EP_Dekurs.txt"
    Public Const gcSoub_EP_Xml As String = "EP_Xml.xml"
    Public Const gcSoub_EP_Cfg As String = "EP_Cfg.cfg"
    Public Const gcSoub_AnswerTmp As String = "Answer.tmp"

    ' Globalni promenne
    Public gCestaProgr As String = ""
    Public gCestaCise As String = ""
    Public gCestaData As String = ""
    Public gCestaTemp As String = ""
    Public gCestaERecepty As String = ""

    Public gNazSoubERP As String = ""
    ''' <summary>
    ''' Seven configuration strings, indices 0 through 6.
    ''' </summary>
    Public gCfg(6) As String
    Public gAnoCert As Boolean = False
    Public gJsouCise As Boolean = False
    ''' <summary>
    ''' When True, error handlers pop up a MsgBox with the exception text; when False, failures are
    ''' silent and only return values show them.
    ''' </summary>
    Public gHlaAll As Boolean = False
    Public gJeHotovy As Boolean = False

    ''' <summary>
    ''' Open_Dbs appends the database file path directly to this prefix, so it must end exactly
    ''' where the path begins.
    ''' </summary>
    Public gCns As String = ""
    Public gNazevMDB As String = ""

    Public gSelCrtPar As Boolean = False
    Public gWrtSgnPar As Boolean = False
    Public geReceptPar As Boolean = False

    Public gStr_EP_SerNum As String = ""
    Public gStr_EP_Dekurs As String = ""

    ''' <summary>
    ''' Both start as Nothing; passed ByRef to Open_Dbs, either can be created and opened in place,
    ''' and Close_Dbs resets it to Nothing after closing.
    ''' </summary>
    Public gDbsCise As OleDbConnection
    Public gDbsKart As OleDbConnection

    Public gzVB6 As Boolean = True

#End Region
End Module
