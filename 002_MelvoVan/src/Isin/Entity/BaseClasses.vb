' Plain data classes with no logic, which Newtonsoft.Json maps to and from JSON objects. Each
' property is bound by its JsonProperty attribute to a camelCase key, so renaming a VB property
' leaves the JSON format unchanged, while editing an attribute string changes it. Davka holds a
' nested Subjekt object that the serializer fills from the "subjekt" key. No class keeps shared
' state or needs its members set in any order.
Imports Newtonsoft.Json

Namespace Isin.Entity

    ''' <summary>
    ''' Holds the same fields as Pracovnik2 but binds them to keys carrying the "pracovnik" prefix.
    ''' With default serializer settings, keys written in the other naming are ignored and the
    ''' properties stay Nothing, so the class must match the key set of the JSON being read.
    ''' </summary>
    Public Class Pracovnik
        <JsonProperty("pracovnikNrzpCislo")>
        Public Property PracovnikNrzpCislo As String
        <JsonProperty("pracovnikRodneCislo")>
        Public Property PracovnikRodneCislo As String
        <JsonProperty("pracovnikJmeno")>
        Public Property PracovnikJmeno As String
        <JsonProperty("pracovnikPrijmeni")>
        Public Property PracovnikPrijmeni As String
        <JsonProperty("pracovnikTitulPred")>
        Public Property PracovnikTitulPred As String
        <JsonProperty("pracovnikTitulZa")>
        Public Property PracovnikTitulZa As String
        <JsonProperty("pcz")>
        Public Property Pcz As String
    End Class

    Public Class Pracovnik2
        <JsonProperty("nrzpCislo")>
        Public Property NrzpCislo As String
        <JsonProperty("rodneCislo")>
        Public Property RodneCislo As String
        <JsonProperty("jmeno")>
        Public Property Jmeno As String
        <JsonProperty("prijmeni")>
        Public Property Prijmeni As String
        <JsonProperty("titulPred")>
        Public Property TitulPred As String
        <JsonProperty("titulZa")>
        Public Property TitulZa As String
        <JsonProperty("pcz")>
        Public Property Pcz As String
    End Class

    ''' <summary>
    ''' Pracoviste1 carries only the pcz key; this class adds icp.
    ''' </summary>
    Public Class Pracoviste
        <JsonProperty("pcz")>
        Public Property Pcz As String
        <JsonProperty("icp")>
        Public Property Icp As String
    End Class

    Public Class Pracoviste1
        <JsonProperty("pcz")>
        Public Property Pcz As String
    End Class

    Public Class Davka
        <JsonProperty("ockovaciLatkaNazev")>
        Public Property OckovaciLatkaNazev As String
        <JsonProperty("typVykonuNazev")>
        Public Property TypVykonuNazev As String
        <JsonProperty("aplikacniCestaNazev")>
        Public Property AplikacniCestaNazev As String
        <JsonProperty("mistoAplikaceNazev")>
        Public Property MistoAplikaceNazev As String
        ''' <summary>
        ''' Filled as a nested object, so a JSON null or a missing key leaves this property Nothing,
        ''' and callers reading SubjektIco through it must check for that.
        ''' </summary>
        <JsonProperty("subjekt")>
        Public Property Subjekt As Subjekt
        <JsonProperty("id")>
        Public Property Id As String
        <JsonProperty("vakcinaceId")>
        Public Property VakcinaceId As String
        <JsonProperty("ockovaciLatkaKod")>
        Public Property OckovaciLatkaKod As String
        ''' <summary>
        ''' As a non-nullable DateTime, a missing key leaves DateTime.MinValue and a JSON null makes
        ''' deserialization throw; Expirace behaves the same way.
        ''' </summary>
        <JsonProperty("datumVakcinace")>
        Public Property DatumVakcinace As DateTime
        <JsonProperty("typVykonuKod")>
        Public Property TypVykonuKod As String
        <JsonProperty("sarze")>
        Public Property Sarze As String
        <JsonProperty("aplikacniCestaKod")>
        Public Property AplikacniCestaKod As String
        <JsonProperty("mistoAplikaceKod")>
        Public Property MistoAplikaceKod As String
        <JsonProperty("expirace")>
        Public Property Expirace As DateTime
        <JsonProperty("poznamka")>
        Public Property Poznamka As String
        ''' <summary>
        ''' Non-nullable Boolean flags like this one read False when their key is absent, so an
        ''' absent flag cannot be told apart from an explicit false.
        ''' </summary>
        <JsonProperty("uznatJinouZemi")>
        Public Property UznatJinouZemi As Boolean
        <JsonProperty("uznanaZemeKod")>
        Public Property UznanaZemeKod As String
        <JsonProperty("zdravotniPojistovnaKod")>
        Public Property ZdravotniPojistovnaKod As String
        <JsonProperty("bezObjednani")>
        Public Property BezObjednani As Boolean
        <JsonProperty("polovicniDavka")>
        Public Property PolovicniDavka As Boolean

    End Class

    Public Class Subjekt
        <JsonProperty("subjektIco")>
        Public Property SubjektIco As Integer
        <JsonProperty("nazevPracoviste")>
        Public Property NazevPracoviste As String
        <JsonProperty("jmenoAPrijmeniUzivatele")>
        Public Property JmenoAPrijmeniUzivatele As String
    End Class

    Public Class PacientyOckovaniBase
        <JsonProperty("pacientId")>
        Public Property PacientId As String
        <JsonProperty("jmeno")>
        Public Property Jmeno As String
        <JsonProperty("prijmeni")>
        Public Property Prijmeni As String
        <JsonProperty("cisloPojistence")>
        Public Property CisloPojistence As String
        ''' <summary>
        ''' Date is the VB alias for DateTime, so this field follows the same missing-key and null
        ''' rules as the Davka dates.
        ''' </summary>
        <JsonProperty("datumNarozeni")>
        Public Property DatumNarozeni As Date
        <JsonProperty("zemeObcanstviKod")>
        Public Property ZemeObcanstviKod As String
    End Class

End Namespace
