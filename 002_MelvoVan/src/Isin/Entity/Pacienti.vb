Option Strict On
Imports Newtonsoft.Json
Imports MelvoVan.Isin.Entity.Pacienti

Namespace Isin.Entity

''' <summary>
''' Container for the patient-interface DTOs. The nested types are named Pacienti.X elsewhere. The
''' Imports at the top lets this file use them without that prefix.
''' </summary>
Public Class Pacienti
    ''' <summary>
    ''' Patient record returned by the v1 lookups. The DateTime, Integer and Boolean members cannot
    ''' be Nothing, so a key the JSON omits reads as its default. An omitted datumUmrti reads as
    ''' DateTime.MinValue, the RUIAN ids read as 0, and jeCizinec reads as False. Treat those
    ''' defaults as "not sent" rather than as real values. The RUIAN ids here are Integer, while the
    ''' create and update responses use Long. Under Option Strict On, copying from those needs an
    ''' explicit CInt, and that conversion fails above 2,147,483,647.
    ''' </summary>
    Public Class PacientResponseV1
        Inherits ResponseErrors

        ''' <summary>
        ''' Explicit parameterless constructor. Keep it if a constructor with parameters is ever
        ''' added, so Newtonsoft's default construction path stays available.
        ''' </summary>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Identifikátor (PCZ, BSV, CIP) pacienta v systému iSIN
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("id")>
        Public Property Id As String

        ''' <summary>
        ''' Datum úmrtí
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("datumUmrti")>
        Public Property DatumUmrti As DateTime

        ''' <summary>
        ''' Pohlaví (M, F, U)
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pohlavi")>
        Public Property Pohlavi As String

        ''' <summary>
        ''' Kód země narození (ISO 3166-1)
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zemeNarozeniKod")>
        Public Property ZemeNarozeniKod As String

        ''' <summary>
        ''' Název místa narození
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("mistoNarozeniNazev")>
        Public Property MistoNarozeniNazev As String

        ''' <summary>
        ''' Identifikace RÚIAN obce narození
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("obecNarozeniRuianId")>
        Public Property ObecNarozeniRuianId As Integer

        ''' <summary>
        ''' Identifikace RÚIAN obvodu narození
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("obvodNarozeniRuianId")>
        Public Property ObvodNarozeniRuianId As Integer

        ''' <summary>
        ''' Jméno pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("jmeno")>
        Public Property Jmeno As String

        ''' <summary>
        ''' Příjmení pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("prijmeni")>
        Public Property Prijmeni As String

        ''' <summary>
        ''' Datum narození
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("datumNarozeni")>
        Public Property DatumNarozeni As DateTime

        ''' <summary>
        ''' Číslo pojištění pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("cisloPojistence")>
        Public Property CisloPojistence As String

        ''' <summary>
        ''' Kód země občanství pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zemeObcanstviKod")>
        Public Property ZemeObcanstviKod As String

        ''' <summary>
        ''' Kód zdravotní pojišťovny (MZCR)
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zdravotniPojistovnaKod")>
        Public Property ZdravotniPojistovnaKod As String

        ''' <summary>
        ''' Kontaktní mobilní telefon
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("kontaktniMobilniTelefon")>
        Public Property KontaktniMobilniTelefon As String

        ''' <summary>
        ''' Kontaktní e-mail
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("kontaktniEmail")>
        Public Property KontaktniEmail As String

        ''' <summary>
        ''' Kontaktní pevná linka
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("kontaktniPevnaLinka")>
        Public Property KontaktniPevnaLinka As String

        ''' <summary>
        ''' Místo pobytu
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pobytMesto")>
        Public Property PobytMesto As String

        ''' <summary>
        ''' PSČ pobytu
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pobytPsc")>
        Public Property PobytPsc As String

        ''' <summary>
        ''' Notifikovat pacienta e-mailem
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("notifikovatEmail")>
        Public Property NotifikovatEmail As Boolean

        ''' <summary>
        ''' Notifikovat pacienta SMS
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("notifikovatSms")>
        Public Property NotifikovatSms As Boolean

        ''' <summary>
        ''' Poznámky
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("poznamka")>
        Public Property Poznamka As String

        ''' <summary>
        ''' Číslo občanského průkazu, vyplňuje se v případě, že jde o občana ČR
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("cisloObcanskehoPrukazu")>
        Public Property CisloObcanskehoPrukazu As String

        ''' <summary>
        ''' Číslo cestovního dokladu, vyplňuje se v případě, že jde o cizince
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("cisloPasu")>
        Public Property CisloPasu As String

        ''' <summary>
        ''' Určení, zda je pacient cizinec
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("jeCizinec")>
        Public Property JeCizinec As Boolean

    End Class

    ''' <summary>
    ''' v1 lookup by patient id. Id has no JsonProperty, so with default serializer settings the key
    ''' goes out as "Id", not "id". Inheriting Pracovnik puts that base class's public properties in
    ''' the same flat object as Id. The create and update requests instead nest a Pracovnik2 under
    ''' "pracovnik".
    ''' </summary>
    Public Class VyhledatPacientaDleIdRequest1
        Inherits Pracovnik

        ''' <summary>
        ''' PCZ nebo PID pacienta
        ''' </summary>
        ''' <returns></returns>
        Public Property Id As String

    End Class

    ''' <summary>
    ''' v1 lookup by first name, surname and birth number. None of the three members has a
    ''' JsonProperty, so under default settings they serialize as "Jmeno", "Prijmeni" and
    ''' "RodneCislo". The worker fields come flat from Pracovnik, as in the id lookup.
    ''' </summary>
    Public Class VyhledatPacientaDleJmenoPrijmeniRcRequest1
        Inherits Pracovnik

        ''' <summary>
        ''' Jméno pacienta
        ''' </summary>
        ''' <returns></returns>
        Public Property Jmeno As String

        ''' <summary>
        ''' Příjmení pacienta
        ''' </summary>
        ''' <returns></returns>
        Public Property Prijmeni As String

        ''' <summary>
        ''' Rodné číslo pacienta
        ''' </summary>
        ''' <returns></returns>
        Public Property RodneCislo As String

    End Class

    ''' <summary>
    ''' v1 lookup of a foreigner by insurance number. The key is "CisloPojistence" under default
    ''' settings, beside the inherited Pracovnik members.
    ''' </summary>
    Public Class VyhledatCizinceDleCislaPojistenceRequest1
        Inherits Pracovnik

        ''' <summary>
        ''' Číslo pojištění pacienta
        ''' </summary>
        ''' <returns></returns>
        Public Property CisloPojistence As String

    End Class

    ''' <summary>
    ''' v1 search result. Per its own doc, Pacient may be left unfilled unless Vysledek is
    ''' "NALEZEN". Read Vysledek first and test Pacient for Nothing before using it. Vysledek is a
    ''' plain string, and VB's default Option Compare Binary makes "=" case-sensitive, so compare
    ''' against the exact upper-case values.
    ''' </summary>
    Public Class VyhledaniPacientaResponse1
        Inherits ResponseErrors

        ''' <summary>
        ''' NALEZEN, NENALEZEN, NEURCITY
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("vysledek")>
        Public Property Vysledek As String

        ''' <summary>
        ''' Zpráva k výsledku vyhledání
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("vysledekZprava")>
        Public Property VysledekZprava As String

        ''' <summary>
        ''' Objekt obsahující základní informace o pacientovi (nemusí být vyplněn, pokud vysledek !== NALEZEN)
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pacient")>
        Public Property Pacient As PacientResponseV1
    End Class

    ''' <summary>
    ''' v1 request to create a foreign patient. It carries the worker nested under "pracovnik"
    ''' rather than inheriting Pracovnik. Default settings serialize every member even when unset:
    ''' strings as null, Booleans as false, and an unassigned DatumNarozeni as
    ''' "0001-01-01T00:00:00". DatumNarozeni's Kind changes its text. Unspecified gets no offset and
    ''' Utc ends in "Z". Local gets the machine offset, so local midnight in UTC+01:00 goes out as
    ''' "...T00:00:00+01:00".
    ''' </summary>
    Public Class VytvorPacientaCizinceRequest1


        ''' <summary>
        ''' Explicit parameterless constructor for Newtonsoft. Keep it if constructors with
        ''' parameters are added.
        ''' </summary>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Objekt pracovníka vytvářejícího požadavek (pracoviště + pracovník)
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pracovnik")>
        Public Property Pracovnik As Pracovnik2

        ''' <summary>
        ''' Jméno pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("jmeno")>
        Public Property Jmeno As String

        ''' <summary>
        ''' Příjmení pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("prijmeni")>
        Public Property Prijmeni As String

        ''' <summary>
        ''' Datum narození
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("datumNarozeni")>
        Public Property DatumNarozeni As DateTime

        ''' <summary>
        ''' Číslo pojištění pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("cisloPojistence")>
        Public Property CisloPojistence As String

        ''' <summary>
        ''' Kód země občanství pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zemeObcanstviKod")>
        Public Property ZemeObcanstviKod As String

        ''' <summary>
        ''' Kód zdravotní pojišťovny (MZCR)
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zdravotniPojistovnaKod")>
        Public Property ZdravotniPojistovnaKod As String

        ''' <summary>
        ''' Kontaktní mobilní telefon
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("kontaktniMobilniTelefon")>
        Public Property KontaktniMobilniTelefon As String

        ''' <summary>
        ''' Kontaktní e-mail
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("kontaktniEmail")>
        Public Property KontaktniEmail As String

        ''' <summary>
        ''' Kontaktní pevná linka
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("kontaktniPevnaLinka")>
        Public Property KontaktniPevnaLinka As String

        ''' <summary>
        ''' Místo pobytu
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pobytMesto")>
        Public Property PobytMesto As String

        ''' <summary>
        ''' PSČ pobytu
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pobytPsc")>
        Public Property PobytPsc As String

        ''' <summary>
        ''' Notifikovat pacienta e-mailem
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("notifikovatEmail")>
        Public Property NotifikovatEmail As Boolean

        ''' <summary>
        ''' Notifikovat pacienta SMS
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("notifikovatSms")>
        Public Property NotifikovatSms As Boolean

        ''' <summary>
        ''' Poznámky
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("poznamka")>
        Public Property Poznamka As String
    End Class

    ''' <summary>
    ''' v1 create response. It has the same keys as PacientResponseV1 except cisloObcanskehoPrukazu,
    ''' cisloPasu and jeCizinec. Its RUIAN ids are Long, so values moved into PacientResponseV1 need
    ''' an explicit narrowing conversion under Option Strict On. Omitted value-type keys read as
    ''' their defaults (MinValue, 0, False), as in PacientResponseV1.
    ''' </summary>
    Public Class VytvorPacientaCizinceResponse1
        Inherits ResponseErrors

        ''' <summary>
        ''' Identifikátor (PCZ, BSV, CIP) pacienta v systému iSIN
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("id")>
        Public Property Id As String

        ''' <summary>
        ''' Datum úmrtí
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("datumUmrti")>
        Public Property DatumUmrti As DateTime

        ''' <summary>
        ''' Pohlaví (M, F, U)
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pohlavi")>
        Public Property Pohlavi As String

        ''' <summary>
        ''' Kód země narození (ISO 3166-1)
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zemeNarozeniKod")>
        Public Property ZemeNarozeniKod As String

        ''' <summary>
        ''' Název místa narození
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("mistoNarozeniNazev")>
        Public Property MistoNarozeniNazev As String

        ''' <summary>
        ''' Identifikace RÚIAN obce narození
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("obecNarozeniRuianId")>
        Public Property ObecNarozeniRuianId As Long

        ''' <summary>
        ''' Identifikace RÚIAN obvodu narození
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("obvodNarozeniRuianId")>
        Public Property ObvodNarozeniRuianId As Long

        ''' <summary>
        ''' Jméno pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("jmeno")>
        Public Property Jmeno As String

        ''' <summary>
        ''' Příjmení pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("prijmeni")>
        Public Property Prijmeni As String

        ''' <summary>
        ''' Datum narození
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("datumNarozeni")>
        Public Property DatumNarozeni As DateTime

        ''' <summary>
        ''' Číslo pojištění pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("cisloPojistence")>
        Public Property CisloPojistence As String

        ''' <summary>
        ''' Kód země občanství pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zemeObcanstviKod")>
        Public Property ZemeObcanstviKod As String

        ''' <summary>
        ''' Kód zdravotní pojišťovny (MZCR)
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zdravotniPojistovnaKod")>
        Public Property ZdravotniPojistovnaKod As String

        ''' <summary>
        ''' Kontaktní mobilní telefon
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("kontaktniMobilniTelefon")>
        Public Property KontaktniMobilniTelefon As String

        ''' <summary>
        ''' Kontaktní e-mail
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("kontaktniEmail")>
        Public Property KontaktniEmail As String

        ''' <summary>
        ''' Kontaktní pevná linka
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("kontaktniPevnaLinka")>
        Public Property KontaktniPevnaLinka As String

        ''' <summary>
        ''' Místo pobytu
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pobytMesto")>
        Public Property PobytMesto As String

        ''' <summary>
        ''' PSČ pobytu
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pobytPsc")>
        Public Property PobytPsc As String

        ''' <summary>
        ''' Notifikovat pacienta e-mailem
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("notifikovatEmail")>
        Public Property NotifikovatEmail As Boolean

        ''' <summary>
        ''' Notifikovat pacienta SMS
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("notifikovatSms")>
        Public Property NotifikovatSms As Boolean

        ''' <summary>
        ''' Poznámky
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("poznamka")>
        Public Property Poznamka As String
    End Class

    ''' <summary>
    ''' v1 contact-detail update. Id selects the patient, and the remaining members are the values
    ''' sent. Under default settings every key is written. Unset strings go out as null, and
    ''' NotifikovatEmail and NotifikovatSms go out as false. A request filled with only the changed
    ''' fields therefore still sends explicit null and false for all the others.
    ''' </summary>
    Public Class AktualizujKontaktniUdajePacientaRequest
        ''' <summary>
        ''' Explicit parameterless constructor for Newtonsoft. Keep it if constructors with
        ''' parameters are added.
        ''' </summary>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Objekt pracovníka vytvářejícího požadavek (pracoviště + pracovník)
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pracovnik")>
        Public Property Pracovnik As Pracovnik2

        ''' <summary>
        ''' PCZ, BSN či CIP pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("id")>
        Public Property Id As String

        ''' <summary>
        ''' Kód zdravotní pojišťovny (MZCR)
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zdravotniPojistovnaKod")>
        Public Property ZdravotniPojistovnaKod As String

        ''' <summary>
        ''' Kontaktní mobilní telefon
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("kontaktniMobilniTelefon")>
        Public Property KontaktniMobilniTelefon As String

        ''' <summary>
        ''' Kontaktní e-mail
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("kontaktniEmail")>
        Public Property KontaktniEmail As String

        ''' <summary>
        ''' Kontaktní pevná linka
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("kontaktniPevnaLinka")>
        Public Property KontaktniPevnaLinka As String

        ''' <summary>
        ''' Místo pobytu
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pobytMesto")>
        Public Property PobytMesto As String

        ''' <summary>
        ''' PSČ pobytu
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pobytPsc")>
        Public Property PobytPsc As String

        ''' <summary>
        ''' Notifikovat pacienta e-mailem
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("notifikovatEmail")>
        Public Property NotifikovatEmail As Boolean

        ''' <summary>
        ''' Notifikovat pacienta SMS
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("notifikovatSms")>
        Public Property NotifikovatSms As Boolean

        ''' <summary>
        ''' Poznámky
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("poznamka")>
        Public Property Poznamka As String
    End Class

    ''' <summary>
    ''' v1 update response. It has the same keys and types as VytvorPacientaCizinceResponse1,
    ''' including Long RUIAN ids, so the two can be mapped member for member without conversion.
    ''' </summary>
    Public Class AktualizujKontaktniUdajePacientaResponse
        Inherits ResponseErrors

        ''' <summary>
        ''' Identifikátor (PCZ, BSV, CIP) pacienta v systému iSIN
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("id")>
        Public Property Id As String

        ''' <summary>
        ''' Datum úmrtí
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("datumUmrti")>
        Public Property DatumUmrti As DateTime

        ''' <summary>
        ''' Pohlaví (M, F, U)
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pohlavi")>
        Public Property Pohlavi As String

        ''' <summary>
        ''' Kód země narození (ISO 3166-1)
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zemeNarozeniKod")>
        Public Property ZemeNarozeniKod As String

        ''' <summary>
        ''' Název místa narození
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("mistoNarozeniNazev")>
        Public Property MistoNarozeniNazev As String

        ''' <summary>
        ''' Identifikace RÚIAN obce narození
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("obecNarozeniRuianId")>
        Public Property ObecNarozeniRuianId As Long

        ''' <summary>
        ''' Identifikace RÚIAN obvodu narození
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("obvodNarozeniRuianId")>
        Public Property ObvodNarozeniRuianId As Long

        ''' <summary>
        ''' Jméno pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("jmeno")>
        Public Property Jmeno As String

        ''' <summary>
        ''' Příjmení pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("prijmeni")>
        Public Property Prijmeni As String

        ''' <summary>
        ''' Datum narození
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("datumNarozeni")>
        Public Property DatumNarozeni As DateTime

        ''' <summary>
        ''' Číslo pojištění pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("cisloPojistence")>
        Public Property CisloPojistence As String

        ''' <summary>
        ''' Kód země občanství pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zemeObcanstviKod")>
        Public Property ZemeObcanstviKod As String

        ''' <summary>
        ''' Kód zdravotní pojišťovny (MZCR)
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zdravotniPojistovnaKod")>
        Public Property ZdravotniPojistovnaKod As String

        ''' <summary>
        ''' Kontaktní mobilní telefon
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("kontaktniMobilniTelefon")>
        Public Property KontaktniMobilniTelefon As String

        ''' <summary>
        ''' Kontaktní e-mail
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("kontaktniEmail")>
        Public Property KontaktniEmail As String

        ''' <summary>
        ''' Kontaktní pevná linka
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("kontaktniPevnaLinka")>
        Public Property KontaktniPevnaLinka As String

        ''' <summary>
        ''' Místo pobytu
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pobytMesto")>
        Public Property PobytMesto As String

        ''' <summary>
        ''' PSČ pobytu
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pobytPsc")>
        Public Property PobytPsc As String

        ''' <summary>
        ''' Notifikovat pacienta e-mailem
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("notifikovatEmail")>
        Public Property NotifikovatEmail As Boolean

        ''' <summary>
        ''' Notifikovat pacienta SMS
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("notifikovatSms")>
        Public Property NotifikovatSms As Boolean

        ''' <summary>
        ''' Poznámky
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("poznamka")>
        Public Property Poznamka As String

    End Class

    ''' <summary>
    ''' v2 patient record. The birth RUIAN ids are Integer?, so an omitted or null value stays
    ''' Nothing instead of becoming 0; test HasValue before reading Value. Residence uses
    ''' "pobytObec" where v1 uses "pobytMesto", and its RUIAN id is a String, unlike the numeric
    ''' birth ids. There are no contact or notification members, so mapping this into a v1 type
    ''' leaves those at Nothing or False. DatumUmrti is still non-nullable and reads
    ''' DateTime.MinValue when omitted.
    ''' </summary>
    Public Class PacientResponseV2
        Inherits ResponseErrors

        ''' <summary>
        ''' Jméno pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("jmeno")>
        Public Property Jmeno As String

        ''' <summary>
        ''' Příjmení pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("prijmeni")>
        Public Property Prijmeni As String

        ''' <summary>
        ''' Datum narození pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("datumNarozeni")>
        Public Property DatumNarozeni As DateTime

        ''' <summary>
        ''' Kód země občanství pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zemeObcanstviKod")>
        Public Property ZemeObcanstviKod As String

        ''' <summary>
        ''' Pohlaví pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pohlavi")>
        Public Property Pohlavi As String

        ''' <summary>
        ''' Číslo pojištění pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("cisloPojistence")>
        Public Property CisloPojistence As String

        ''' <summary>
        ''' Identifikátor pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("id")>
        Public Property Id As String

        ''' <summary>
        ''' Datum úmrtí pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("datumUmrti")>
        Public Property DatumUmrti As DateTime

        ''' <summary>
        ''' Kód země narození (ISO 3166-1)
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zemeNarozeniKod")>
        Public Property ZemeNarozeniKod As String

        ''' <summary>
        ''' Název místa narození
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("mistoNarozeniNazev")>
        Public Property MistoNarozeniNazev As String

        ''' <summary>
        ''' Identifikace RÚIAN obce narození
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("obecNarozeniRuianId")>
        Public Property ObecNarozeniRuianId As Integer?

        ''' <summary>
        ''' Identifikace RÚIAN obvodu narození
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("obvodNarozeniRuianId")>
        Public Property ObvodNarozeniRuianId As Integer?

        ''' <summary>
        ''' Pacient je cizinec
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("jeCizinec")>
        Public Property JeCizinec As Boolean

        ''' <summary>
        ''' Kód zdravotní pojišťovny pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zdravotniPojistovnaKod")>
        Public Property ZdravotniPojistovnaKod As String

        ''' <summary>
        ''' Identifikace RÚIAN místa pobytu pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pobytObecRuianId")>
        Public Property PobytObecRuianId As String

        ''' <summary>
        ''' Název místa pobytu pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pobytObec")>
        Public Property PobytObec As String

        ''' <summary>
        ''' PSČ místa pobytu pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pobytPsc")>
        Public Property PobytPsc As String

        ''' <summary>
        ''' Poznámka k pacientovi
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("poznamka")>
        Public Property Poznamka As String

    End Class

    ''' <summary>
    ''' v2 lookup by id. The searching workplace is sent as the "pcz" string instead of the
    ''' inherited Pracovnik members of v1. Id has no JsonProperty, so under default settings the
    ''' body holds "Id" next to the lower-case "pcz".
    ''' </summary>
    Public Class VyhledatPacientaDleIdRequest2
        ''' <summary>
        ''' Identifikátor pacienta (PCZ, PID, BSN/BSV, CIP)
        ''' </summary>
        ''' <returns></returns>
        Public Property Id As String

        ''' <summary>
        ''' PCZ pracoviště, které vyhledává
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pcz")>
        Public Property Pcz As String
    End Class

    ''' <summary>
    ''' v2 lookup by first name, surname and birth number. Only Pcz has a JsonProperty. Under
    ''' default settings the other three keys keep their PascalCase names, while the workplace key
    ''' is "pcz".
    ''' </summary>
    Public Class VyhledatPacientaDleJmenoPrijmeniRcRequest2

        ''' <summary>
        ''' Jméno pacienta
        ''' </summary>
        ''' <returns></returns>
        Public Property Jmeno As String

        ''' <summary>
        ''' Příjmení pacienta
        ''' </summary>
        ''' <returns></returns>
        Public Property Prijmeni As String

        ''' <summary>
        ''' Rodné číslo pacienta
        ''' </summary>
        ''' <returns></returns>
        Public Property RodneCislo As String
        ''' <summary>
        ''' PCZ pracoviště, které vyhledává
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pcz")>
        Public Property Pcz As String
    End Class

    ''' <summary>
    ''' v2 lookup by first name, surname, date of birth and citizenship. DatumNarozeni has no
    ''' JsonProperty and is non-nullable. An unassigned date goes out as "0001-01-01T00:00:00". Its
    ''' Kind decides the suffix: none for Unspecified, "Z" for Utc, and the machine offset for
    ''' Local. Match it to how the date was built.
    ''' </summary>
    Public Class VyhledatPacientaDleJmenoPrijmeniDatumNarozeniRequest2
        ''' <summary>
        ''' Jméno pacienta
        ''' </summary>
        ''' <returns></returns>
        Public Property Jmeno As String

        ''' <summary>
        ''' Příjmení pacienta
        ''' </summary>
        ''' <returns></returns>
        Public Property Prijmeni As String

        ''' <summary>
        ''' Datum narození pacienta
        ''' </summary>
        ''' <returns></returns>
        Public Property DatumNarozeni As DateTime

        ''' <summary>
        ''' Kód země občanství pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zemeObcanstviKod")>
        Public Property ZemeObcanstviKod As String

        ''' <summary>
        ''' PCZ pracoviště, které vyhledává
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pcz")>
        Public Property Pcz As String
    End Class

    ''' <summary>
    ''' v2 lookup of a foreigner by insurance number. The number goes out as "CisloPojistence" under
    ''' default settings, and the workplace as "pcz".
    ''' </summary>
    Public Class VyhledatCizinceDleCislaPojistenceRequest2
        ''' <summary>
        ''' Číslo pojištění pacienta
        ''' </summary>
        ''' <returns></returns>
        Public Property CisloPojistence As String

        ''' <summary>
        ''' PCZ pracoviště, které vyhledává
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pcz")>
        Public Property Pcz As String
    End Class

    ''' <summary>
    ''' v2 lookup by ID-card number. JenCizince is typed String, so it goes out as a JSON string,
    ''' for example "true" in quotes rather than the literal true. Leaving it Nothing sends null
    ''' under default settings.
    ''' </summary>
    Public Class VyhledatDleCislaObcanskehoPrukazuRequest2
        ''' <summary>
        ''' Číslo občanského průkazu pacienta
        ''' </summary>
        ''' <returns></returns>
        Public Property CisloObcanskehoPrukazu As String

        ''' <summary>
        ''' Hledání pouze mezi cizinci
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("jenCizince")>
        Public Property JenCizince As String

        ''' <summary>
        ''' PCZ pracoviště, které vyhledává
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pcz")>
        Public Property Pcz As String
    End Class

    ''' <summary>
    ''' v2 lookup by passport number. The number goes out as "CisloPasu" under default settings, and
    ''' the workplace as "pcz".
    ''' </summary>
    Public Class VyhledatDleCislaPasuRequest2
        ''' <summary>
        ''' Číslo cestovního dokladu pacienta
        ''' </summary>
        ''' <returns></returns>
        Public Property CisloPasu As String

        ''' <summary>
        ''' PCZ pracoviště, které vyhledává
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pcz")>
        Public Property Pcz As String
    End Class

    ''' <summary>
    ''' v2 search result. Pacient is a reference type, so it is Nothing whenever the JSON omits the
    ''' key or sends null. Check Vysledek and test Pacient before reading its members. Vysledek is
    ''' compared case-sensitively under VB's default Option Compare Binary.
    ''' </summary>
    Public Class VyhledaniPacientaResponse2
        Inherits ResponseErrors

        ''' <summary>
        ''' Výsledek vyhledání (např. NALEZEN, NENALEZEN)
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("vysledek")>
        Public Property Vysledek As String

        ''' <summary>
        ''' Zpráva k výsledku vyhledání
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("vysledekZprava")>
        Public Property VysledekZprava As String

        ''' <summary>
        ''' Objekt obsahující informace o nalezeném pacientovi
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pacient")>
        Public Property Pacient As PacientResponseV2
    End Class

    ''' <summary>
    ''' v2 request to create a foreign patient. The workplace goes nested under "pracoviste" as a
    ''' Pracoviste1, unlike v1's "pracovnik". StatVydaniOp serializes as "statVydaniOP" with
    ''' upper-case OP, because the attribute, not the property name, sets the key; keep that casing.
    ''' DatumNarozeni follows the same Kind and MinValue rules as the v2 lookup by date of birth.
    ''' </summary>
    Public Class VytvorPacientaCizinceRequest2
        ''' <summary>
        ''' Pracoviště, které vkládá záznam o pacientovi
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pracoviste")>
        Public Property Pracoviste As Pracoviste1
        ''' <summary>
        ''' Stát vydání občanského průkazu
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("statVydaniOP")>
        Public Property StatVydaniOp As String

        ''' <summary>
        ''' Číslo cestovního dokladu
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("cisloPasu")>
        Public Property CisloPasu As String

        ''' <summary>
        ''' Stát vydání cestovního dokladu
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("statVydaniPasu")>
        Public Property StatVydaniPasu As String

        ''' <summary>
        ''' Číslo občanského průkazu
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("cisloObcanskehoPrukazu")>
        Public Property CisloObcanskehoPrukazu As String

        ''' <summary>
        ''' Číslo pojištěnce
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("cisloPojistence")>
        Public Property CisloPojistence As String

        ''' <summary>
        ''' Jméno pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("jmeno")>
        Public Property Jmeno As String

        ''' <summary>
        ''' Příjmení pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("prijmeni")>
        Public Property Prijmeni As String

        ''' <summary>
        ''' Datum narození pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("datumNarozeni")>
        Public Property DatumNarozeni As DateTime

        ''' <summary>
        ''' Kód země občanství pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zemeObcanstviKod")>
        Public Property ZemeObcanstviKod As String

        ''' <summary>
        ''' Pohlaví pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pohlavi")>
        Public Property Pohlavi As String

    End Class

    ''' <summary>
    ''' v2 request to create a newborn. It carries only the workplace, name, date of birth,
    ''' citizenship and sex, with no document or insurance number keys. An unassigned DatumNarozeni
    ''' goes out as "0001-01-01T00:00:00", and its Kind sets the offset suffix as in the other v2
    ''' requests.
    ''' </summary>
    Public Class VytvorNovorozenceRequest2

        ''' <summary>
        ''' Pracoviště, ke kterému je vkládaný pacient přiřazen
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pracoviste")>
        Public Property Pracoviste As Pracoviste1

        ''' <summary>
        ''' Jméno pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("jmeno")>
        Public Property Jmeno As String

        ''' <summary>
        ''' Příjmení pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("prijmeni")>
        Public Property Prijmeni As String

        ''' <summary>
        ''' Datum narození pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("datumNarozeni")>
        Public Property DatumNarozeni As DateTime

        ''' <summary>
        ''' Kód země občanství pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("zemeObcanstviKod")>
        Public Property ZemeObcanstviKod As String

        ''' <summary>
        ''' Pohlaví pacienta
        ''' </summary>
        ''' <returns></returns>
        <JsonProperty("pohlavi")>
        Public Property Pohlavi As String

    End Class

End Class

End Namespace
