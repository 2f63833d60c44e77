Imports Newtonsoft.Json

Namespace Isin.Entity
''' <summary>
''' Vakcinace has no members of its own and only groups the nested types, which are referred to as
''' Vakcinace.Name.
''' </summary>
Public Class Vakcinace
    
    ''' <summary>
    ''' Adds nothing to VakcinacePacienta, so the create-or-change reply deserializes into the same
    ''' shape as a loaded vaccination record.
    ''' </summary>
    Public Class VytvorNeboZmenVakcinaciResponse : Inherits VakcinacePacienta
    End Class
    ''' <summary>
    ''' Holds the worker as a nested Pracovnik2 under the "pracovnik" key instead of inheriting
    ''' Pracovnik, so the worker data appears as a sub-object rather than as top-level fields.
    ''' </summary>
    Public Class VytvorNeboZmenVakcinaciRequest
        <JsonProperty("pracovnik")>
        Public Property Pracovnik As Pracovnik2
        <JsonProperty("id")>
        Public Property Id As String
        <JsonProperty("pacientId")>
        Public Property PacientId As String
        <JsonProperty("typOckovaniKod")>
        Public Property TypOckovaniKod As String
        ''' <summary>
        ''' A Nothing list is written as JSON null under default settings, while an empty list is
        ''' written as [], so the two produce different payloads.
        ''' </summary>
        <JsonProperty("indikace")>
        Public Property Indikace As List(Of String)
        <JsonProperty("indikaceJina")>
        Public Property IndikaceJina As String
    End Class
    ''' <summary>
    ''' Id has neither JsonProperty nor JsonIgnore, so with default settings it is written as "Id"
    ''' beside the inherited Pracovnik fields, unlike the later requests that hide their Id.
    ''' </summary>
    Public Class NacistVakcinaciDleIdRequest : Inherits Pracovnik
        Public Property Id As String
    End Class
    ''' <summary>
    ''' Like the create-or-change response, this reply has exactly the VakcinacePacienta shape.
    ''' </summary>
    Public Class NacistVakcinaciDleIdResponse : Inherits VakcinacePacienta
    End Class
    ''' <summary>
    ''' PacientId carries no attribute, so it is written under its VB name next to the inherited
    ''' worker fields.
    ''' </summary>
    Public Class NacistVakcinacePacientaRequest : Inherits Pracovnik
        Public Property PacientId As String
    End Class
    ''' <summary>
    ''' Each item of the returned list is a full VakcinacePacienta record.
    ''' </summary>
    Public Class NacistVakcinacePacientaResponse : Inherits ResponseList(Of VakcinacePacienta)
        
    End Class
    ''' <summary>
    ''' Dose payload keyed by vakcinaceId; with Id it matches the shape the response below echoes
    ''' back, except for stav.
    ''' </summary>
    Public Class VytvorNeboZmenDavkuRequest
        <JsonProperty("pracovnik")>
        Public Property Pracovnik As Pracovnik2
        <JsonProperty("stav")>
        Public Property Stav As String
        <JsonProperty("id")>
        Public Property Id As String
        <JsonProperty("vakcinaceId")>
        Public Property VakcinaceId As String
        <JsonProperty("ockovaciLatkaKod")>
        Public Property OckovaciLatkaKod As String
        ''' <summary>
        ''' Non-nullable Booleans are always written and default to false, so "not given" cannot be
        ''' told apart from false.
        ''' </summary>
        <JsonProperty("uznatJinouZemi")>
        Public Property UznatJinouZemi As Boolean
        <JsonProperty("uznanaZemeKod")>
        Public Property UznanaZemeKod As String
        ''' <summary>
        ''' DatumVakcinace is a plain DateTime, so a request built without setting it sends
        ''' DateTime.MinValue (0001-01-01T00:00:00) rather than omitting the field; Expirace behaves
        ''' the same way.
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
        <JsonProperty("zdravotniPojistovnaKod")>
        Public Property ZdravotniPojistovnaKod As String
        <JsonProperty("expirace")>
        Public Property Expirace As Date
        <JsonProperty("poznamka")>
        Public Property Poznamka As String
        <JsonProperty("bezObjednani")>
        Public Property BezObjednani As Boolean
        <JsonProperty("polovicniDavka")>
        Public Property PolovicniDavka As Boolean
    End Class
    ''' <summary>
    ''' Echoes the dose fields and adds the resolved ...Nazev text for each code plus a Subjekt;
    ''' since there is no stav property, a "stav" key in the reply is dropped by default
    ''' deserialization.
    ''' </summary>
    Public Class VytvorNeboZmenDavkuResponse : Inherits ResponseErrors
        <JsonProperty("ockovaciLatkaNazev")>
        Public Property OckovaciLatkaNazev As String
        <JsonProperty("typVykonuNazev")>
        Public Property TypVykonuNazev As String
        <JsonProperty("aplikacniCestaNazev")>
        Public Property AplikacniCestaNazev As String
        <JsonProperty("mistoAplikaceNazev")>
        Public Property MistoAplikaceNazev As String
        <JsonProperty("subjekt")>
        Public Property Subjekt As Subjekt
        <JsonProperty("id")>
        Public Property Id As String
        <JsonProperty("vakcinaceId")>
        Public Property VakcinaceId As String
        <JsonProperty("ockovaciLatkaKod")>
        Public Property OckovaciLatkaKod As String
        <JsonProperty("datumVakcinace")>
        Public Property DatumVakcinace As Date
        <JsonProperty("typVykonuKod")>
        Public Property TypVykonuKod As String
        <JsonProperty("sarze")>
        Public Property Sarze As String
        <JsonProperty("aplikacniCestaKod")>
        Public Property AplikacniCestaKod As String
        <JsonProperty("mistoAplikaceKod")>
        Public Property MistoAplikaceKod As String
        <JsonProperty("expirace")>
        Public Property Expirace As Date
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
        <JsonProperty("poznamka")>
        Public Property Poznamka As String
    End Class

    ''' <summary>
    ''' Because Id is JsonIgnore, Newtonsoft neither writes nor reads it, so the body holds only the
    ''' Pracovnik fields and the dose Id has to travel by other means.
    ''' </summary>
    Public Class SmazatDavkuRequest1 : Inherits Pracovnik
        <Newtonsoft.Json.JsonIgnore()> Public Property Id As String
    End Class
    ''' <summary>
    ''' Adds nothing to ResponseErrors, so the delete reply carries only what that base class
    ''' defines.
    ''' </summary>
    Public Class SmazatDavkuResponse1 : Inherits ResponseErrors

    End Class
    ''' <summary>
    ''' Both Id and StavVakcinace are ignored, so the serialized body is just the inherited worker
    ''' fields.
    ''' </summary>
    Public Class ZmenStavVakcinaceRequest : Inherits Pracovnik
        <Newtonsoft.Json.JsonIgnore()> Public Property Id As String
        <Newtonsoft.Json.JsonIgnore()> Public Property StavVakcinace As String
    End Class
    ''' <summary>
    ''' Returns the vaccination with its Davky list; "stav" and "stavVakcinaceString" are separate
    ''' keys and fill separate properties.
    ''' </summary>
    Public Class ZmenStavVakcinaceResponse : Inherits ResponseErrors

        <JsonProperty("stav")>
        Public Property Stav As String
        <JsonProperty("typOckovaniNazev")>
        Public Property TypOckovaniNazev As String
        <JsonProperty("stavVakcinaceString")>
        Public Property StavVakcinaceString As String
        <JsonProperty("subjekt")>
        Public Property Subjekt As Subjekt
        <JsonProperty("davky")>
        Public Property Davky As List(Of Davka)
        <JsonProperty("id")>
        Public Property Id As String
        <JsonProperty("pacientId")>
        Public Property PacientId As String
        <JsonProperty("typOckovaniKod")>
        Public Property TypOckovaniKod As String
        <JsonProperty("indikace")>
        Public Property Indikace As List(Of String)
        <JsonProperty("indikaceJina")>
        Public Property IndikaceJina As String
    End Class
    ''' <summary>
    ''' Both dates are hidden from JSON and are non-nullable, so an unset one stays
    ''' DateTime.MinValue in memory.
    ''' </summary>
    Public Class NacistMojeOckovaniRequest : Inherits Pracovnik
        <Newtonsoft.Json.JsonIgnore()> Public Property DatumOd As Date
        <Newtonsoft.Json.JsonIgnore()> Public Property DatumDo As Date
    End Class
    ''' <summary>
    ''' Each item of the list is a NacistMojeOckovani row.
    ''' </summary>
    Public Class NacistMojeOckovaniResponse
        Inherits ResponseList(Of NacistMojeOckovani)
    End Class
    ''' <summary>
    ''' A flattened row that combines patient identity and contacts with one dose's data; it holds
    ''' both VakcinaceId and DavkaId, so a row links back to its vaccination and to its dose.
    ''' </summary>
    Public Class NacistMojeOckovani
        <JsonProperty("pacientId")>
        Public Property PacientId As String
        <JsonProperty("jmeno")>
        Public Property Jmeno As String
        <JsonProperty("prijmeni")>
        Public Property Prijmeni As String
        <JsonProperty("cisloPojistence")>
        Public Property CisloPojistence As String
        <JsonProperty("datumNarozeni")>
        Public Property DatumNarozeni As Date
        <JsonProperty("zemeObcanstviKod")>
        Public Property ZemeObcanstviKod As String
        <JsonProperty("kontaktniEmail")>
        Public Property KontaktniEmail As String
        <JsonProperty("kontaktniMobilniTelefon")>
        Public Property KontaktniMobilniTelefon As String

        <JsonProperty("ockovaciLatkaKod")>
        Public Property OckovaciLatkaKod As String
        <JsonProperty("ockovaciLatkaNazev")>
        Public Property OckovaciLatkaNazev As String
        <JsonProperty("typOckovaniKod")>
        Public Property TypOckovaniKod As String
        <JsonProperty("typOckovaniNazev")>
        Public Property TypOckovaniNazev As String
        <JsonProperty("datumVakcinace")>
        Public Property DatumVakcinace As Date
        <JsonProperty("sarze")>
        Public Property Sarze As String
        <JsonProperty("expirace")>
        Public Property Expirace As Date
        <JsonProperty("vakcinaceId")>
        Public Property VakcinaceId As String
        <JsonProperty("davkaId")>
        Public Property DavkaId As String
        <JsonProperty("typVykonuKod")>
        Public Property TypVykonuKod As String
        <JsonProperty("stavVakcinace")>
        Public Property StavVakcinace As String
        <JsonProperty("zdravotniPojistovnaKod")>
        Public Property ZdravotniPojistovnaKod As String
        <JsonProperty("jmenoAPrijmeniUzivatele")>
        Public Property JmenoAPrijmeniUzivatele As String
    End Class

    ''' <summary>
    ''' The Id is hidden from JSON like the other hidden-Id requests, leaving only the worker fields
    ''' in the body.
    ''' </summary>
    Public Class NacistVakcinaceCertifikatPdfRequest : Inherits Pracovnik
        <Newtonsoft.Json.JsonIgnore()> Public Property Id As String
    End Class
    ''' <summary>
    ''' File has no attribute, so Newtonsoft maps it to a "File" key holding a base64 string, and it
    ''' stays Nothing if that key is absent.
    ''' </summary>
    Public Class FileResponse : Inherits ResponseErrors
        Public Property File As Byte()
    End Class
    ''' <summary>
    ''' Each nullable filter is written as null when unset under default null handling, so the
    ''' request can leave any of them open.
    ''' </summary>
    Public Class NacistMojePacientyOckovaniCovid19Request : Inherits Pracovnik
        <JsonProperty("maxPocetZaznamu")>
        Public Property MaxPocetZaznamu As Integer?
        <JsonProperty("vynechPocetZaznamu")>
        Public Property VynechPocetZaznamu As Integer?
        <JsonProperty("registraceOckovani")>
        Public Property RegistraceOckovani As Boolean?
        ''' <summary>
        ''' RezervaceOckovani and Ockovani are strings here, while RegistraceOckovani and
        ''' NaOckovacimSeznamu are Boolean?, so two of these filters take text values rather than
        ''' true or false.
        ''' </summary>
        <JsonProperty("rezervaceOckovani")>
        Public Property RezervaceOckovani As String
        <JsonProperty("ockovani")>
        Public Property Ockovani As String
        <JsonProperty("naOckovacimSeznamu")>
        Public Property NaOckovacimSeznamu As Boolean?
        <JsonProperty("datumNarozeniOd")>
        Public Property DatumNarozeniOd As Date?
        <JsonProperty("datumNarozeniDo")>
        Public Property DatumNarozeniDo As Date?
    End Class
    Public Class NacistMojePacientyOckovaniCovid19Response : Inherits ResponseList(Of NacistMojePacientyOckovaniCovid19Item)
    End Class
        ''' <summary>
        ''' The four flags are plain Booleans and read as false when their key is missing from the
        ''' reply.
        ''' </summary>
        Public Class NacistMojePacientyOckovaniCovid19Item
        Inherits PacientyOckovaniBase

        <JsonProperty("rezervaceOckovani")>
        Public Property RezervaceOckovani As Boolean
        <JsonProperty("registraceOckovani")>
        Public Property RegistraceOckovani As Boolean
        <JsonProperty("ockovani")>
        Public Property Ockovani As Boolean
        <JsonProperty("naOckovacimSeznamu")>
        Public Property NaOckovacimSeznamu As Boolean
    End Class
    ''' <summary>
    ''' Shares PacientyOckovaniBase with the COVID-19 item and adds the planned date and the Platny
    ''' flag.
    ''' </summary>
    Public Class NacistPacientyNaOckovacimSeznamuItem
        Inherits PacientyOckovaniBase

        <JsonProperty("datumPlanovanehoOckovani")>
        Public Property DatumPlanovanehoOckovani As Date
        <JsonProperty("platny")>
        Public Property Platny As Boolean
    End Class
    Public Class NacistPacientyNaOckovacimSeznamuResponse
        Inherits ResponseList(Of NacistPacientyNaOckovacimSeznamuItem)
    End Class
    ''' <summary>
    ''' VcetneOdebranych is non-nullable and always sent, false by default, while the date bounds
    ''' can be null.
    ''' </summary>
    Public Class NacistPacientyNaOckovacimSeznamuRequest
        Inherits Pracovnik

        <JsonProperty("vcetneOdebranych")>
        Public Property VcetneOdebranych As Boolean
        <JsonProperty("datumOd")>
        Public Property DatumOd As Date?
        <JsonProperty("datumDo")>
        Public Property DatumDo As Date?

    End Class
    ''' <summary>
    ''' PacientId is hidden from JSON, and the planned date is nullable, so adding a patient can
    ''' send null for it.
    ''' </summary>
    Public Class PridatNaOckovaciSeznamRequest
        Inherits Pracovnik

        <JsonIgnore()>
        Public Property PacientId As String
        <JsonProperty("datumPlanovanehoOckovani")>
        Public Property DatumPlanovanehoOckovani As Date?
    End Class
    ''' <summary>
    ''' The central registration result arrives as raw text in centralniRegistraceResult.
    ''' </summary>
    Public Class PridatNaOckovaciSeznamResponse
        Inherits ResponseErrors

        <JsonProperty("centralniRegistraceResult")>
        Public Property CentralniRegistraceResult As String
    End Class
    ''' <summary>
    ''' Only the worker fields are serialized, because PacientId is hidden.
    ''' </summary>
    Public Class JeMoznePridatPacientaNaOckovaciSeznamRequest
        Inherits Pracovnik
        <JsonIgnore()>
        Public Property PacientId As String
    End Class
    Public Class JeMoznePridatPacientaNaOckovaciSeznamResponse
        Inherits ResponseErrors

        <JsonProperty("centralniRegistraceResult")>
        Public Property CentralniRegistraceResult As String
        ''' <summary>
        ''' A missing pacientValidaceResult key leaves this false, the same as an explicit negative
        ''' result.
        ''' </summary>
        <JsonProperty("pacientValidaceResult")>
        Public Property PacientValidaceResult As Boolean
        ''' <summary>
        ''' If there is warning to show
        ''' </summary>
        <JsonProperty("warningMessage")>
        Public Property WarningMessage As String
        ''' <summary>
        ''' If there is an error at not possible to process 
        ''' </summary>
        <JsonProperty("errorMessage")>
        Public Property ErrorMessage As String
    End Class
    ''' <summary>
    ''' As with the other list requests, the hidden PacientId keeps the body to the worker fields
    ''' alone.
    ''' </summary>
    Public Class OdebratPacientaZOckovacihoSeznamuRequest
        Inherits Pracovnik
        <JsonIgnore()>
        Public Property PacientId As String
    End Class
    ''' <summary>
    ''' The outcome is returned as free text in vysledek.
    ''' </summary>
    Public Class OdebratPacientaZOckovacihoSeznamuResponse
        Inherits ResponseErrors

        <JsonProperty("vysledek")>
        Public Property Vysledek As String
    End Class
    ''' <summary>
    ''' Unlike the add request, this planned date is non-nullable, so an unset value goes out as
    ''' DateTime.MinValue.
    ''' </summary>
    Public Class ZmenitDatumPlanovanehoOckovaniRequest
        Inherits Pracovnik

        <JsonIgnore()>
        Public Property PacientId As String
        <JsonProperty("datumPlanovanehoOckovani")>
        Public Property DatumPlanovanehoOckovani As Date

    End Class
    ''' <summary>
    ''' Mirrors the removal response: one vysledek string on top of ResponseErrors.
    ''' </summary>
    Public Class ZmenitDatumPlanovanehoOckovaniResponse
        Inherits ResponseErrors

        <JsonProperty("vysledek")>
        Public Property Vysledek As String

    End Class
    ''' <summary>
    ''' PacientId is hidden, so the body holds only the worker fields.
    ''' </summary>
    Public Class SeznamRegistraciARezervaciRequest
        Inherits Pracovnik
        <JsonIgnore()>
        Public Property PacientId As String
    End Class
    ''' <summary>
    ''' Returns two lists and one OckovaciSeznam object, which stays Nothing when the reply has no
    ''' ockovaciSeznam.
    ''' </summary>
    Public Class SeznamRegistraciARezervaciResponse
        Inherits ResponseErrors

        <JsonProperty("rezervace")>
        Public Property Rezervace As List(Of Rezervace)
        <JsonProperty("registrace")>
        Public Property Registrace As List(Of Registrace)
        <JsonProperty("ockovaciSeznam")>
        Public Property OckovaciSeznam As OckovaciSeznam
    End Class
    ''' <summary>
    ''' Does not inherit Pracovnik; the workplace goes in zarizeniBase, and because every scalar is
    ''' nullable an unset field is written as null.
    ''' </summary>
    Public Class VysetreniDgAriRequest

        ''' <summary>
        ''' PacientRid is Long? and is written as null when no number is known.
        ''' </summary>
        <JsonProperty("pacientRID")>
        Public Property PacientRid As Long?

        ''' <summary>
        ''' Datum narození pacienta
        ''' </summary>
        ''' <remarks></remarks>
        <JsonProperty("datumNarozeni")>
        Public Property DatumNarozeni As Date?

        ''' <summary>
        ''' Datum Vysetreni zaznamenane v ISIN
        ''' </summary>
        ''' <remarks></remarks>
        <JsonProperty("datumVysetreni")>
        Public Property DatumVysetreni As Date?

        ''' <summary>
        ''' Kod hlavni diagnozy
        ''' </summary>
        ''' <remarks></remarks>
        <JsonProperty("hlavniDg")>
        Public Property HlavniDg As String


        ''' <summary>
        ''' Ili is Boolean?, so it has three states: true, false, or null when unset.
        ''' </summary>
        <JsonProperty("ili")>
        Public Property Ili As Boolean?

        ''' <summary>
        ''' Kod vedlejsi diagnozy
        ''' </summary>
        ''' <remarks></remarks>
        <JsonProperty("vedlejsiDg")>
        Public Property VedlejsiDg As List(Of String)

        ''' <summary>
        ''' Parametry pracoviste
        ''' </summary>
        ''' <remarks>
        ''' Jedná se o objekt, který v sobě obsahuje data o pracovišti. ICP kód povinný, PCZ nepovinný
        ''' </remarks>
        <JsonProperty("zarizeniBase")>
        Public Property ZarizeniBase As Pracoviste

    End Class

    ''' <summary>
    ''' Neither property has a JsonProperty attribute, so they are written as "Icp" and "Pcz" under
    ''' default settings.
    ''' </summary>
    Public Class SeznamDgAriRequest
        Public Property Icp As String
        Public Property Pcz As String
    End Class

    ''' <summary>
    ''' Inherits Icp and Pcz, so a delete sends the same workplace keys plus Idvysetreni under its
    ''' VB name.
    ''' </summary>
    Public Class DeleteDgAriRequest
        Inherits SeznamDgAriRequest

        ''' <summary>
        ''' ID vysetreni v ARI
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Idvysetreni As String
    End Class

    ''' <summary>
    ''' CisloPacienta has no attribute and keeps its VB casing, while Pcz is renamed to "pcz", so
    ''' the two keys in one object differ in case.
    ''' </summary>
    Public Class NacistDavkyPacientaRequest

        ''' <summary>
        ''' Cislo pacienta vedené v ISIN
        ''' </summary>
        ''' <remarks></remarks>
        Public Property CisloPacienta As String

        ''' <summary>
        ''' PCZ kód pracoviště v ISIN
        ''' </summary>
        ''' <remarks></remarks>
        <JsonProperty("pcz")>
        Public Property Pcz As String

    End Class

    ''' <summary>
    ''' Id keeps its VB name as its key, while Pcz is written as "pcz".
    ''' </summary>
    Public Class NacistDavkuRequest

        ''' <summary>
        ''' ID davky,
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Id As String

        ''' <summary>
        ''' PCZ kód pracoviště v ISIN
        ''' </summary>
        ''' <remarks></remarks>
        <JsonProperty("pcz")>
        Public Property Pcz As String

    End Class

    ''' <summary>
    ''' A standalone dose payload that names the workplace through Pracoviste rather than through a
    ''' Pracovnik2 worker, and uses cisloPacienta and cisloDavky in place of vakcinaceId and id.
    ''' </summary>
    Public Class VytvoritNeboZmenitDavkuRequest

        ''' <summary>
        ''' Cislo davky
        ''' </summary>
        <JsonProperty("cisloDavky")>
        Public Property CisloDavky As String

        ''' <summary>
        ''' Číslo pacienta z ISIN
        ''' </summary>
        <JsonProperty("cisloPacienta")>
        Public Property CisloPacienta As String


        ''' <summary>
        ''' E-mail pacienta
        ''' </summary>
        <JsonProperty("email")>
        Public Property Email As String


        ''' <summary>
        ''' Telefon pacienta
        ''' </summary>
        <JsonProperty("telefon")>
        Public Property Telefon As String

        ''' <summary>
        ''' CME Kód očkovací látky
        ''' </summary>
        <JsonProperty("ockovaciLatkaKod")>
        Public Property OckovaciLatkaKod As String

        ''' <summary>
        ''' SUKL kód očkovací látky
        ''' </summary>
        <JsonProperty("ockovaciLatkaSUKLKod")>
        Public Property OckovaciLatkaSuklKod As String


        ''' <summary>
        ''' Datum očkování
        ''' </summary>
        <JsonProperty("datumVakcinace")>
        Public Property DatumVakcinace As Date


        ''' <summary>
        ''' Typ vakcinace
        ''' </summary>
        <JsonProperty("typVakcinaceKod")>
        Public Property TypVakcinaceKod As String


        ''' <summary>
        ''' Šarže vakcíny
        ''' </summary>
        <JsonProperty("sarze")>
        Public Property Sarze As String


        ''' <summary>
        ''' Kód aplikační cesty
        ''' </summary>
        <JsonProperty("aplikacniCestaKod")>
        Public Property AplikacniCestaKod As String


        ''' <summary>
        ''' Kód místa aplikace
        ''' </summary>
        <JsonProperty("mistoAplikaceKod")>
        Public Property MistoAplikaceKod As String


        ''' <summary>
        ''' Kod zdravotní pojišťovny
        ''' </summary>
        <JsonProperty("zdravotniPojistovnaKod")>
        Public Property ZdravotniPojistovnaKod As String


        ''' <summary>
        ''' Datum expirace
        ''' </summary>
        <JsonProperty("expirace")>
        Public Property Expirace As Date


        ''' <summary>
        ''' Poradi podane davky
        ''' </summary>
        <JsonProperty("poradiPodaneDavky")>
        Public Property PoradiPodaneDavky As Integer?


        ''' <summary>
        ''' Poznamka
        ''' </summary>
        <JsonProperty("poznamka")>
        Public Property Poznamka As String

        ''' <summary>
        ''' Serialized as the nested "pracoviste" object; with default settings a Nothing value is
        ''' written as null.
        ''' </summary>
        <JsonProperty("pracoviste")>
        Public Property Pracoviste As Pracoviste
    End Class

    ''' <summary>
    ''' Unlike SmazatDavkuRequest1, this one does not inherit Pracovnik and serializes its Id in the
    ''' body as "Id" next to "pcz".
    ''' </summary>
    Public Class SmazatDavkuRequest2

        ''' <summary>
        ''' Interni ID davky
        ''' </summary>
        Public Property Id As String

        ''' <summary>
        ''' PCZ pracoviste
        ''' </summary>
        <JsonProperty("pcz")>
        Public Property Pcz As String

    End Class


    ''' <summary>
    ''' Each list item is a VakcinacniDavkaResponse, one per dose.
    ''' </summary>
    Public Class NacistDavkyPacientaResponse : Inherits ResponseList(Of VakcinacniDavkaResponse)
        
    End Class
End Class
End Namespace
