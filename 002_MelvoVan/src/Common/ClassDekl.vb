Namespace Common
''' <summary>
''' Shared folders, file names and record types of the part. The folder fields end with a
''' backslash and are set by the start from the exe folder.
''' </summary>
Public Class ClassDekl

    Public Shared GCestaProg As String = ""
    Public Shared GCestaTemp As String = ""
    Public Shared GCestaData As String = ""
    Public Shared GCestaCise As String = ""
    Public Shared GCestaDoku As String = ""
    Public Shared GCestaSave As String = ""
    ''' <summary>
    ''' Name of the settings file in GCestaData (window positions, GSet).
    ''' </summary>
    Public Shared GIniSoubor As String = "MelvoVan.ini"
    Public Shared GKartotekaMdb As String = ""
    Public Shared GCiselnikyMdb As String = ""
    ''' <summary>
    ''' Product of the caller 1..6; chooses Kartoteka{D,I,S,G,P,P}.mdb in the sample inputs.
    ''' </summary>
    Public Shared Medical As Integer = 0
    Public Shared GIdDokladu As String = ""
    Public Shared GInIdZpravy As String = ""
    Public Shared GSet As New TypNastaveni

    Public Structure TypPoziceOkna
        Dim Left As Integer
        Dim Top As Integer
        Dim Width As Integer
        Dim Height As Integer
    End Structure

    ''' <summary>
    ''' Access data of the doctor, read from Kartoteka table ERCPLOGIN.
    ''' </summary>
    Public Structure TypPristupoveUdaje
        Dim CertSn As String
        Dim CertSubj As String
        Dim SuklSn As String
        Dim SuklSubj As String
        Dim IdLekar As String
        Dim Pzs As String
        Dim Heslo As String
        Dim Telefon As String
        Dim Email As String
        Dim Oddeleni As String
        Dim Odbornost As String
        Dim Kraj As String
        Dim Icz As String
        Dim Icp As String
        Dim Verze As String
        Dim SwKlienta As String
        Dim PodpisPu As String
    End Structure

    ''' <summary>
    ''' Patient read from Kartoteka table PACIENT.
    ''' </summary>
    Public Structure TypPacientEOckovani
        Dim Rc As String
        Dim Cp As String
        Dim Pri As String
        Dim Jme As String
        Dim Tit As String
        Dim Uli As String
        Dim CisPop As String
        Dim Mis As String
        Dim Psc As String
        Dim TelM As String
        Dim TelP As String
        Dim Email As String
        Dim Poj As String
        Dim Poh As String
        Dim Dna As Date
        Dim Dum As Date
    End Structure

    ''' <summary>
    ''' One ISIN vaccine dose as kept in the Kartoteka.
    ''' </summary>
    Public Structure TypDavkaMdb
        Dim IdDav As String
        Dim IdVak As String
        Dim IdPacIsin As String
        Dim Nrzp As String
        Dim Pcz As String
        Dim Jme As String
        Dim Pri As String
        Dim Rc As String
        Dim DatNar As Date
        Dim Mis As String
        Dim Psc As String
        Dim TelM As String
        Dim TelP As String
        Dim Email As String
        Dim ZemObcan As String
        Dim Poj As String
        Dim Stav As String
        Dim AplCestaKod As String
        Dim AplCestaNaz As String
        Dim MisAplKod As String
        Dim MisAplNaz As String
        Dim OckLatKod As String
        Dim OckLatNaz As String
        Dim TypOckKod As String
        Dim TypOckNaz As String
        Dim TypVykKod As String
        Dim TypVykNaz As String
        Dim Sarze As String
        Dim DatVak As Date
        Dim DatExp As Date
        Dim UznatJinouZemi As Boolean
        Dim JinaZemeKod As String
        Dim BezObjednani As Boolean
        Dim PolovicniDavka As Boolean
        Dim Pozn As String
        Dim SubIco As String
        Dim SubNaz As String
        Dim SubJmePri As String
    End Structure

    ''' <summary>
    ''' Settings of the ISIN windows, kept in the settings file by Pis_Ini and read by Cti_Ini.
    ''' Dates are texts "dd.MM.yyyy"; the Dgv arrays are indexed by report type 1..5.
    ''' </summary>
    Public Class TypNastaveni
        Public Sarze As String = ""
        Public BezObjednani As Boolean
        Public PolovicniDavka As Boolean
        Public UkazVsechnyVakciny As Boolean
        Public SortColDgv(5) As Integer
        Public ColSortDirectionDgv(5) As Integer
        Public DatPrehOckOd As String = ""
        Public DatPrehOckDo As String = ""
        Public DatPlanOckOd As String = ""
        Public DatPlanOckDo As String = ""
        Public DatNarOd As String = ""
        Public DatNarDo As String = ""
        Public PlanOckVyrazeni As Boolean
        Public PlanOckBezDatumu As Boolean
        Public RezRegOckBezDatumu As Boolean
        Public SeznamCovidTesty As Integer
        Public MaxPocZaz As Integer = 100
        Public VynechPocZaz As Integer
        Public JeRegistrovan As Integer = 2
        Public JeRezervovan As Integer = 2
        Public JeNaOckovacimSeznamu As Integer = 2
        Public DleStavuOckovani As Integer
    End Class

End Class
End Namespace
