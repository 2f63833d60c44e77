Namespace eRecept
''' <summary>
''' Záznam průvodky eReceptu (ClassPdfPruv.RecEReceptXmlPdfPruv): volající jej zapíše jako
''' Pruvodka.xml (XmlSerializer, prvek na každé pole), Zalozit_Predpis jej plní z odeslaného
''' receptu. Příznaky Ano*, ModryPruh a RezBool* jsou Boolean, odsazení a RezDouble* Double, ostatní
''' text.
''' </summary>
Public Class EReceptXmlPdfPruv
    ' pacient
    Public Rc As String
    ''' <summary>
    ''' XmlSerializer writes these public fields as elements named after them, in declaration order.
    ''' Renaming or reordering fields therefore changes Pruvodka.xml and how existing files are read
    ''' back.
    ''' </summary>
    Public Prijmeni As String
    Public Jmeno As String
    Public ZdrPoj As String
    Public DatumNarozeni As String
    Public DatumVystaveni As String
    Public PlatnostDo As String
    Public TelPac As String
    Public EmailPac As String
    Public UliPac As String
    Public CPPac As String
    Public MistoPac As String
    ''' <summary>
    ''' A string field left as Nothing produces no element at all, while an empty string gives an
    ''' empty element.
    ''' </summary>
    Public PscPac As String
    ' pomocne poznamky
    Public Akutni As String
    Public Rodina As String
    Public Preshranicni As String
    Public Opakovani As String
    Public UpozornitLekare As String
    Public Stav As String
    Public DruhPojisteni As String
    ' lekar
    Public Lekar As String
    Public Telef As String
    Public IdDokladu As String
    ' dva leky
    Public Lek1 As String
    Public Uhr1 As String
    Public Mno1 As String
    Public Dav1 As String
    Public Nezam1 As String
    Public Lek2 As String
    Public Uhr2 As String
    Public Mno2 As String
    Public Dav2 As String
    Public Nezam2 As String
    ' slozeni
    Public Slozeni1 As String
    Public Slozeni2 As String
    Public Slozeni3 As String
    Public Slozeni4 As String
    Public Slozeni5 As String
    Public PomPop1 As String
    Public PomPop2 As String
    Public PomPop3 As String
    Public PassWord As String
    Public OutErrStr As String
    Public CestaKam As String
    ' tiskove
    Public SpecifikaceZz As String
    ''' <summary>
    ''' Boolean fields are always written, as true or false, even when they were never set.
    ''' </summary>
    Public AnoPozn As Boolean
    Public AnoSloz As Boolean
    Public AnoPdf As Boolean
    Public AnoQrCode As Boolean
    Public AnoPass As Boolean
    ''' <summary>
    ''' Double fields are always written, 0 when unset, and XmlSerializer formats them independently
    ''' of the current culture.
    ''' </summary>
    Public OdLeva As Double
    Public OdShora As Double
    ' specifky
    Public ModryPruh As Boolean
    Public Kraj As String
    Public RezStr3 As String
    Public RezStr4 As String
    Public RezStr5 As String
    Public RezBool1 As Boolean
    Public RezBool2 As Boolean
    Public RezBool3 As Boolean
    ''' <summary>
    ''' The RezDate fields are strings, so they are written exactly as the caller formatted them,
    ''' with no date conversion.
    ''' </summary>
    Public RezDate1 As String
    Public RezDate2 As String
    Public RezDate3 As String
    Public RezDouble1 As Double
    Public RezDouble2 As Double
    Public RezDouble3 As Double
End Class
End Namespace
