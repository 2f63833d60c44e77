' Declares the JSON shapes exchanged for test requests, patient details and lab results, with
' every type nested inside CovidTesty. Request classes inherit Pracovnik and response classes
' inherit ResponseErrors, so each call pairs one of each: ZapsatZadanku to write a request,
' VyhledatZadanku to look one up, and NacistDetailyPacienta to load a patient's history. All
' mapping is driven by Newtonsoft attributes: JsonProperty fixes each camelCase key, JsonIgnore
' keeps some members out of the body, and StringEnumConverter sends the enums as text. Several
' result and site shapes repeat with different nullability or value types, so they must be edited
' together.
Imports Newtonsoft.Json
Imports System.Runtime.Serialization

Namespace Isin.Entity

	''' <summary>
	''' Only a container: it holds no members of its own, so every type below is reached as
	''' CovidTesty.Name, for example CovidTesty.ZapsatZadankuRequest.
	''' </summary>
	Public Class CovidTesty
		''' <summary>
		''' Putting the converter on the enum type makes every property of this type read and write
		''' text, with no attribute needed on the property. Numbering starts at 1, so a property
		''' left unset holds 0, which matches no member.
		''' </summary>
		<JsonConverter(GetType(Newtonsoft.Json.Converters.StringEnumConverter))>
		Public Enum EnumZadankaIndikace
			''' <summary>
			''' StringEnumConverter takes the wire text from EnumMember, so renaming a member in
			''' code leaves the JSON unchanged; the Value string must be edited to change what is
			''' sent or accepted.
			''' </summary>
			<EnumMember(Value:="Diagnosticka")> Diagnosticka = 1
			<EnumMember(Value:="Kontrolni")> Kontrolni = 2
			<EnumMember(Value:="Preventivni")> Preventivni = 3
			<EnumMember(Value:="Epidemiologicka")> Epidemiologicka = 4
		End Enum

		''' <summary>
		''' Only VyhledatZadankuResponse reads this as an enum; SeznamZadanek keeps stav as a plain
		''' string, so a state missing from this list breaks only the former's deserialization.
		''' </summary>
		<JsonConverter(GetType(Newtonsoft.Json.Converters.StringEnumConverter))>
		Public Enum EnumZadankaStav
			<EnumMember(Value:="Aktivni")> Aktivni = 1
			<EnumMember(Value:="Potvrzeno")> Potvrzeno = 2
			<EnumMember(Value:="Stornovano")> Stornovano = 3
			<EnumMember(Value:="JenVysledek")> JenVysledek = 4
			<EnumMember(Value:="PotvrzenoPozitivni")> PotvrzenoPozitivni = 5
			<EnumMember(Value:="PotvrzenoNegativni")> PotvrzenoNegativni = 6
			<EnumMember(Value:="PotvrzenoHranicni")> PotvrzenoHranicni = 7
			<EnumMember(Value:="PoPlatnosti")> PoPlatnosti = 8
		End Enum

		''' <summary>
		''' Used as a non-nullable property by both the write request and the lookup response, so it
		''' must always be set before sending; the default 0 is not one of these members.
		''' </summary>
		<JsonConverter(GetType(Newtonsoft.Json.Converters.StringEnumConverter))>
		Public Enum EnumZadankaTypPoctTestu
			<EnumMember(Value:="Zadny")> Zadny = 1
			<EnumMember(Value:="AnoBezDalsihoTestovani")> AnoBezDalsihoTestovani = 2
			<EnumMember(Value:="AnoSDalsimTestovanim")> AnoSDalsimTestovanim = 3
		End Enum

		''' <summary>
		''' Only ZapsatZadankuRequest sends this as an enum; on the read side only the display text
		''' prioritizaceOdberuText comes back.
		''' </summary>
		<JsonConverter(GetType(Newtonsoft.Json.Converters.StringEnumConverter))>
		Public Enum EnumPrioritizaceOdberu
			<EnumMember(Value:="Zadna")> Zadna = 1
			<EnumMember(Value:="MinisterstvoObrany")> MinisterstvoObrany = 2
			<EnumMember(Value:="MinisterstvoVnitra")> MinisterstvoVnitra = 3
			<EnumMember(Value:="ZachranneSlozky")> ZachranneSlozky = 4
			<EnumMember(Value:="Zdravotnik")> Zdravotnik = 5
		End Enum

		''' <summary>
		''' Same four keys as Odbery and Laboratore; VyhledatZadankuResponse uses this one for both
		''' its collection site list and its lab list.
		''' </summary>
		Public Class OdberModel
			<JsonProperty("datumPotvrzeniText")>
			Public Property DatumPotvrzeniText As String

			<JsonProperty("ico")>
			Public Property Ico As String

			<JsonProperty("pcz")>
			Public Property Pcz As String

			<JsonProperty("nazev")>
			Public Property Nazev As String
		End Class

		''' <summary>
		''' One lab result inside VyhledatZadankuResponse. Vysledky and SeznamLaboratornichVysledku
		''' have the same keys, but here the flags are Boolean?, so a JSON null or a missing key
		''' leaves Nothing rather than failing or defaulting to False.
		''' </summary>
		Public Class VysledekView

			<JsonProperty("laborator")>
			Public Property Laborator As String

			<JsonProperty("laboratorJina")>
			Public Property LaboratorJina As String

			<JsonProperty("datumOdberu")>
			Public Property DatumOdberu As DateTime?

			''' <summary>
			''' Backing field for DatumOdberuText; the only writer is the private setter below.
			''' </summary>
			Private _DatumOdberuText As String
			''' <summary>
			''' Json.NET uses a non-public setter when the property carries JsonProperty, so
			''' deserialization fills this text while other code can only read it. It travels beside
			''' DatumOdberu and is not derived from it.
			''' </summary>
			<JsonProperty("datumOdberuText")>
			Public Property DatumOdberuText As String
				Get
					Return _DatumOdberuText
				End Get
				Private Set(value As String)
					_DatumOdberuText = value
				End Set
			End Property

			<JsonProperty("datumVysledku")>
			Public Property DatumVysledku As DateTime?

			''' <summary>
			''' Backing field for DatumVysledkuText, filled the same way as _DatumOdberuText.
			''' </summary>
			Private _DatumVysledkuText As String
			<JsonProperty("datumVysledkuText")>
			Public Property DatumVysledkuText As String
				Get
					Return _DatumVysledkuText
				End Get
				Private Set(value As String)
					_DatumVysledkuText = value
				End Set
			End Property

			<JsonProperty("metodaNazev")>
			Public Property MetodaNazev As String

			<JsonProperty("metodaJina")>
			Public Property MetodaJina As String

			<JsonProperty("metodaUpresneniNazev")>
			Public Property MetodaUpresneniNazev As String

			<JsonProperty("materialNazev")>
			Public Property MaterialNazev As String

			<JsonProperty("materialJiny")>
			Public Property MaterialJiny As String

			<JsonProperty("vysledekInterNazev")>
			Public Property VysledekInterNazev As String

			<JsonProperty("vysledek")>
			Public Property Vysledek As String

			<JsonProperty("agensNazev")>
			Public Property AgensNazev As String

			<JsonProperty("agensJine")>
			Public Property AgensJine As String

			<JsonProperty("typizace")>
			Public Property Typizace As String

			<JsonProperty("dalsiUpresneni")>
			Public Property DalsiUpresneni As String

			<JsonProperty("sekvenace")>
			Public Property Sekvenace As String

			''' <summary>
			''' Nullable, unlike Vysledky.Kontrolni, so the absence of the key stays distinguishable
			''' from an explicit false.
			''' </summary>
			<JsonProperty("kontrolni")>
			Public Property Kontrolni As Boolean?

			<JsonProperty("igANazev")>
			Public Property IgANazev As String

			<JsonProperty("igGNazev")>
			Public Property IgGNazev As String

			<JsonProperty("igMNazev")>
			Public Property IgMNazev As String

			''' <summary>
			''' Nullable for the same reason as Kontrolni; konfirmaceRPT below is separate text and
			''' is not tied to this flag in code.
			''' </summary>
			<JsonProperty("konfirmace")>
			Public Property Konfirmace As Boolean?

			<JsonProperty("konfirmaceRPT")>
			Public Property KonfirmaceRPT As String

		End Class

		''' <summary>
		''' Result of looking up one request. The fields it adds to ResponseErrors are read from
		''' JSON, and it carries display names (…Nazev, stavText) where ZapsatZadankuRequest sends
		''' codes.
		''' </summary>
		Public Class VyhledatZadankuResponse
			Inherits ResponseErrors

			<JsonProperty("ordinaceIcp")>
			Public Property OrdinaceIcp As String

			<JsonProperty("ordinaceEmail")>
			Public Property OrdinaceEmail As String

			<JsonProperty("ordinaceTelefon")>
			Public Property OrdinaceTelefon As String

			<JsonProperty("provestOdberNejdrive")>
			Public Property ProvestOdberNejdrive As DateTime?

			''' <summary>
			''' Non-nullable enum: a text value outside EnumZadankaIndikace makes deserialization
			''' throw instead of being skipped.
			''' </summary>
			<JsonProperty("indikace")>
			Public Property Indikace As EnumZadankaIndikace

			<JsonProperty("klinickyZavaznyStav")>
			Public Property KlinickyZavaznyStav As Boolean?

			<JsonProperty("testovanyJmeno")>
			Public Property TestovanyJmeno As String

			<JsonProperty("testovanyPrijmeni")>
			Public Property TestovanyPrijmeni As String

			<JsonProperty("testovanyCisloPojistence")>
			Public Property TestovanyCisloPojistence As String

			<JsonProperty("testovanyDatumNarozeni")>
			Public Property TestovanyDatumNarozeni As DateTime?

			<JsonProperty("testovanyPsc")>
			Public Property TestovanyPsc As String

			<JsonProperty("testovanyMesto")>
			Public Property TestovanyMesto As String

			<JsonProperty("testovanyUlice")>
			Public Property TestovanyUlice As String

			<JsonProperty("testovanyTelefon")>
			Public Property TestovanyTelefon As String

			<JsonProperty("testovanyEmail")>
			Public Property TestovanyEmail As String

			<JsonProperty("symptomKasel")>
			Public Property SymptomKasel As Boolean?

			<JsonProperty("symptomBolestSvaluKloubuZimnice")>
			Public Property SymptomBolestSvaluKloubuZimnice As Boolean?

			<JsonProperty("symptomPrujemZvraceni")>
			Public Property SymptomPrujemZvraceni As Boolean?

			<JsonProperty("symptomTeplota")>
			Public Property SymptomTeplota As Boolean?

			<JsonProperty("symptomZtrataChutiCichu")>
			Public Property SymptomZtrataChutiCichu As Boolean?

			<JsonProperty("symptomJine")>
			Public Property SymptomJine As Boolean?

			<JsonProperty("nejvyssiNamerenaTeplota")>
			Public Property NejvyssiNamerenaTeplota As Double?

			<JsonProperty("jineSymptomyPopis")>
			Public Property JineSymptomyPopis As String

			<JsonProperty("cisloKartyPasazera")>
			Public Property CisloKartyPasazera As String

			<JsonProperty("prvniSymptomyDatum")>
			Public Property PrvniSymptomyDatum As DateTime?

			<JsonProperty("testovanyNarodnostKod")>
			Public Property TestovanyNarodnostKod As String

			<JsonProperty("testovanyZdravotniPojistovnaKod")>
			Public Property TestovanyZdravotniPojistovnaKod As String


			<JsonProperty("cislo")>
			Public Property Cislo As String

			''' <summary>
			''' Names of test types, while the write request sends typyTestu; the two lists are
			''' different keys and are not mapped to each other here.
			''' </summary>
			<JsonProperty("typyTestuNazvy")>
			Public Property TypyTestuNazvy As List(Of String)

			<JsonProperty("hradiKhs")>
			Public Property HradiKhs As Boolean?

			<JsonProperty("rizikovePovolaniNazev")>
			Public Property RizikovePovolaniNazev As String

			<JsonProperty("vyrobceTestuNazev")>
			Public Property VyrobceTestuNazev As String

			''' <summary>
			''' Parsed through EnumZadankaStav, so a new state from the server fails here, while
			''' SeznamZadanek.Stav, a string, would accept it.
			''' </summary>
			<JsonProperty("stav")>
			Public Property Stav As EnumZadankaStav

			<JsonProperty("stavText")>
			Public Property StavText As String

			<JsonProperty("testovanyNarodnostNazev")>
			Public Property TestovanyNarodnostNazev As String

			<JsonProperty("testovanyZdravotniPojistovnaNazev")>
			Public Property TestovanyZdravotniPojistovnaNazev As String

			<JsonProperty("preferovaneZadankyOdberneMistoNazev")>
			Public Property PreferovaneZadankyOdberneMistoNazev As String

			''' <summary>
			''' Typed by OdberModel; a missing key leaves Nothing, not an empty list, so callers
			''' must check before looping.
			''' </summary>
			<JsonProperty("odbery")>
			Public Property Odbery As List(Of OdberModel)

			''' <summary>
			''' Also typed by OdberModel, because a lab entry uses the same four keys as a
			''' collection site.
			''' </summary>
			<JsonProperty("laboratore")>
			Public Property Laboratore As List(Of OdberModel)

			''' <summary>
			''' Missing key leaves Nothing, as with Odbery.
			''' </summary>
			<JsonProperty("vysledky")>
			Public Property Vysledky As List(Of VysledekView)

			''' <summary>
			''' Non-nullable: a JSON null here fails deserialization, and a missing key leaves 0,
			''' which is no member.
			''' </summary>
			<JsonProperty("typPoctTestu")>
			Public Property TypPoctTestu As EnumZadankaTypPoctTestu

			<JsonProperty("testovanyRobVysledek")>
			Public Property TestovanyRobVysledek As String

			<JsonProperty("vysledekPoctText")>
			Public Property VysledekPoctText As String

			<JsonProperty("prioritizaceOdberuText")>
			Public Property PrioritizaceOdberuText As String

			<JsonProperty("symptomZadne")>
			Public Property SymptomZadne As Boolean?

		End Class

		''' <summary>
		''' Carries the number of the request to look up. Only what Pracovnik contributes is
		''' serialized, as the one added member is ignored.
		''' </summary>
		Public Class VyhledatZadankuRequest
			Inherits Pracovnik

			''' <summary>
			''' JsonIgnore keeps this out of the serialized body, so it reaches the service only
			''' through code that reads the property directly.
			''' </summary>
			<JsonIgnore>
			Public Property CisloZadanky As String

		End Class

		''' <summary>
		''' One request entry in NacistDetailyPacientaResponse. Keys match VyhledatZadankuResponse,
		''' but enums are strings and most flags and dates are non-nullable, so a JSON null in those
		''' fails deserialization and a missing key gives False or DateTime.MinValue.
		''' </summary>
		Public Class SeznamZadanek
			<JsonProperty("ordinaceIcp")>
			Public Property OrdinaceIcp As String

			<JsonProperty("ordinaceEmail")>
			Public Property OrdinaceEmail As String

			<JsonProperty("ordinaceTelefon")>
			Public Property OrdinaceTelefon As String

			<JsonProperty("provestOdberNejdrive")>
			Public Property ProvestOdberNejdrive As DateTime?

			''' <summary>
			''' Plain string, so any indication text is accepted without checking against
			''' EnumZadankaIndikace.
			''' </summary>
			<JsonProperty("indikace")>
			Public Property Indikace As String

			''' <summary>
			''' Non-nullable Boolean: absent means False, and a JSON null throws during
			''' deserialization.
			''' </summary>
			<JsonProperty("klinickyZavaznyStav")>
			Public Property KlinickyZavaznyStav As Boolean

			<JsonProperty("testovanyJmeno")>
			Public Property TestovanyJmeno As String

			<JsonProperty("testovanyPrijmeni")>
			Public Property TestovanyPrijmeni As String

			<JsonProperty("testovanyCisloPojistence")>
			Public Property TestovanyCisloPojistence As String

			<JsonProperty("testovanyDatumNarozeni")>
			Public Property TestovanyDatumNarozeni As DateTime?

			<JsonProperty("testovanyPsc")>
			Public Property TestovanyPsc As String

			<JsonProperty("testovanyMesto")>
			Public Property TestovanyMesto As String

			<JsonProperty("testovanyUlice")>
			Public Property TestovanyUlice As String

			<JsonProperty("testovanyTelefon")>
			Public Property TestovanyTelefon As String

			<JsonProperty("testovanyEmail")>
			Public Property TestovanyEmail As String

			<JsonProperty("symptomKasel")>
			Public Property SymptomKasel As Boolean

			<JsonProperty("symptomBolestSvaluKloubuZimnice")>
			Public Property SymptomBolestSvaluKloubuZimnice As Boolean

			<JsonProperty("symptomPrujemZvraceni")>
			Public Property SymptomPrujemZvraceni As Boolean

			<JsonProperty("symptomTeplota")>
			Public Property SymptomTeplota As Boolean

			<JsonProperty("symptomZtrataChutiCichu")>
			Public Property SymptomZtrataChutiCichu As Boolean

			<JsonProperty("symptomJine")>
			Public Property SymptomJine As Boolean

			''' <summary>
			''' Decimal? here but Double? in the lookup response and write request, so copying
			''' between them needs an explicit conversion.
			''' </summary>
			<JsonProperty("nejvyssiNamerenaTeplota")>
			Public Property NejvyssiNamerenaTeplota As Decimal?

			<JsonProperty("jineSymptomyPopis")>
			Public Property JineSymptomyPopis As String

			<JsonProperty("cisloKartyPasazera")>
			Public Property CisloKartyPasazera As String

			''' <summary>
			''' Non-nullable, unlike the other dates in this class; with no first symptoms sent this
			''' stays DateTime.MinValue, which callers must treat as no date.
			''' </summary>
			<JsonProperty("prvniSymptomyDatum")>
			Public Property PrvniSymptomyDatum As DateTime

			<JsonProperty("testovanyNarodnostKod")>
			Public Property TestovanyNarodnostKod As String

			<JsonProperty("testovanyZdravotniPojistovnaKod")>
			Public Property TestovanyZdravotniPojistovnaKod As String


			<JsonProperty("cislo")>
			Public Property Cislo As String

			<JsonProperty("typyTestuNazvy")>
			Public Property TypyTestuNazvy As List(Of String)

			<JsonProperty("hradiKhs")>
			Public Property HradiKhs As Boolean

			<JsonProperty("rizikovePovolaniNazev")>
			Public Property RizikovePovolaniNazev As String

			<JsonProperty("vyrobceTestuNazev")>
			Public Property VyrobceTestuNazev As String

			''' <summary>
			''' String rather than EnumZadankaStav, so values are compared as text, for example
			''' "Aktivni", and unknown states pass through.
			''' </summary>
			<JsonProperty("stav")>
			Public Property Stav As String

			<JsonProperty("stavText")>
			Public Property StavText As String

			<JsonProperty("testovanyNarodnostNazev")>
			Public Property TestovanyNarodnostNazev As String

			<JsonProperty("testovanyZdravotniPojistovnaNazev")>
			Public Property TestovanyZdravotniPojistovnaNazev As String

			<JsonProperty("preferovaneZadankyOdberneMistoNazev")>
			Public Property PreferovaneZadankyOdberneMistoNazev As String

			''' <summary>
			''' Typed by the nested class Odbery, not OdberModel, though the keys are the same; the
			''' name is both this property and its item type.
			''' </summary>
			<JsonProperty("odbery")>
			Public Property Odbery As List(Of Odbery)

			''' <summary>
			''' Same pattern with Laboratore, whose keys also match OdberModel.
			''' </summary>
			<JsonProperty("laboratore")>
			Public Property Laboratore As List(Of Laboratore)

			''' <summary>
			''' Typed by Vysledky, whose kontrolni and konfirmace are non-nullable, unlike
			''' VysledekView.
			''' </summary>
			<JsonProperty("vysledky")>
			Public Property Vysledky As List(Of Vysledky)

			<JsonProperty("typPoctTestu")>
			Public Property TypPoctTestu As String

			<JsonProperty("testovanyRobVysledek")>
			Public Property TestovanyRobVysledek As String

			<JsonProperty("vysledekPoctText")>
			Public Property VysledekPoctText As String

			<JsonProperty("prioritizaceOdberuText")>
			Public Property PrioritizaceOdberuText As String

			<JsonProperty("symptomZadne")>
			Public Property SymptomZadne As Boolean

		End Class

		''' <summary>
		''' Collection site entry for SeznamZadanek; keys and types match OdberModel exactly, so
		''' changes to one usually belong in the other.
		''' </summary>
		Public Class Odbery
			<JsonProperty("datumPotvrzeniText")>
			Public Property DatumPotvrzeniText As String

			<JsonProperty("ico")>
			Public Property Ico As String

			<JsonProperty("pcz")>
			Public Property Pcz As String

			<JsonProperty("nazev")>
			Public Property Nazev As String

		End Class

		''' <summary>
		''' Lab entry for SeznamZadanek, same keys as Odbery and OdberModel.
		''' </summary>
		Public Class Laboratore

			<JsonProperty("datumPotvrzeniText")>
			Public Property DatumPotvrzeniText As String

			<JsonProperty("ico")>
			Public Property Ico As String

			<JsonProperty("pcz")>
			Public Property Pcz As String

			<JsonProperty("nazev")>
			Public Property Nazev As String

		End Class

		''' <summary>
		''' Lab result entry for SeznamZadanek. Unlike VysledekView, its two …Text dates have public
		''' setters and its flags are non-nullable.
		''' </summary>
		Public Class Vysledky

			<JsonProperty("laborator")>
			Public Property Laborator As String

			<JsonProperty("laboratorJina")>
			Public Property LaboratorJina As String

			<JsonProperty("datumOdberu")>
			Public Property DatumOdberu As DateTime?

			<JsonProperty("datumOdberuText")>
			Public Property DatumOdberuText As String

			<JsonProperty("datumVysledku")>
			Public Property DatumVysledku As DateTime?

			<JsonProperty("datumVysledkuText")>
			Public Property DatumVysledkuText As String

			<JsonProperty("metodaNazev")>
			Public Property MetodaNazev As String

			<JsonProperty("metodaJina")>
			Public Property MetodaJina As String

			<JsonProperty("metodaUpresneniNazev")>
			Public Property MetodaUpresneniNazev As String

			<JsonProperty("materialNazev")>
			Public Property MaterialNazev As String

			<JsonProperty("materialJiny")>
			Public Property MaterialJiny As String

			<JsonProperty("vysledekInterNazev")>
			Public Property VysledekInterNazev As String

			<JsonProperty("vysledek")>
			Public Property Vysledek As String

			<JsonProperty("agensNazev")>
			Public Property AgensNazev As String

			<JsonProperty("agensJine")>
			Public Property AgensJine As String

			<JsonProperty("typizace")>
			Public Property Typizace As String

			<JsonProperty("dalsiUpresneni")>
			Public Property DalsiUpresneni As String

			<JsonProperty("sekvenace")>
			Public Property Sekvenace As String

			''' <summary>
			''' Non-nullable: an absent key reads as False, and a JSON null throws.
			''' </summary>
			<JsonProperty("kontrolni")>
			Public Property Kontrolni As Boolean

			<JsonProperty("igANazev")>
			Public Property IgANazev As String

			<JsonProperty("igGNazev")>
			Public Property IgGNazev As String

			<JsonProperty("igMNazev")>
			Public Property IgMNazev As String

			<JsonProperty("konfirmace")>
			Public Property Konfirmace As Boolean

			<JsonProperty("konfirmaceRPT")>
			Public Property KonfirmaceRPT As String

		End Class

		''' <summary>
		''' Reply to writing a request: the fields it adds to ResponseErrors are the number
		''' assigned, cislo, and a flag about an earlier request.
		''' </summary>
		Public Class ZapsatZadankuResponse
			Inherits ResponseErrors

			''' <summary>
			''' Nullable, so Nothing means the key was absent, kept apart from an explicit False.
			''' </summary>
			<JsonProperty("predchoziZadankaPrepsana")>
			Public Property PredchoziZadankaPrepsana As Boolean?

			<JsonProperty("cislo")>
			Public Property Cislo As String


		End Class

		''' <summary>
		''' Body for writing a new request. Every added property is serialized, including nulls,
		''' since no NullValueHandling is set here. It sends codes (…Kod) where the responses return
		''' names.
		''' </summary>
		Public Class ZapsatZadankuRequest
			Inherits Pracovnik

			<JsonProperty("ordinaceIcp")>
			Public Property OrdinaceIcp As String

			<JsonProperty("ordinaceEmail")>
			Public Property OrdinaceEmail As String

			<JsonProperty("ordinaceTelefon")>
			Public Property OrdinaceTelefon As String

			<JsonProperty("provestOdberNejdrive")>
			Public Property ProvestOdberNejdrive As DateTime?

			''' <summary>
			''' Non-nullable enum starting at 1: it must be set, as the default 0 matches no
			''' EnumZadankaIndikace member.
			''' </summary>
			<JsonProperty("indikace")>
			Public Property Indikace As EnumZadankaIndikace

			<JsonProperty("klinickyZavaznyStav")>
			Public Property KlinickyZavaznyStav As Boolean?

			<JsonProperty("testovanyJmeno")>
			Public Property TestovanyJmeno As String

			<JsonProperty("testovanyPrijmeni")>
			Public Property TestovanyPrijmeni As String

			<JsonProperty("testovanyCisloPojistence")>
			Public Property TestovanyCisloPojistence As String

			<JsonProperty("testovanyDatumNarozeni")>
			Public Property TestovanyDatumNarozeni As DateTime?

			<JsonProperty("testovanyPsc")>
			Public Property TestovanyPsc As String

			<JsonProperty("testovanyMesto")>
			Public Property TestovanyMesto As String

			<JsonProperty("testovanyUlice")>
			Public Property TestovanyUlice As String

			<JsonProperty("testovanyTelefon")>
			Public Property TestovanyTelefon As String

			<JsonProperty("testovanyEmail")>
			Public Property TestovanyEmail As String

			<JsonProperty("symptomKasel")>
			Public Property SymptomKasel As Boolean?

			<JsonProperty("symptomBolestSvaluKloubuZimnice")>
			Public Property SymptomBolestSvaluKloubuZimnice As Boolean?

			<JsonProperty("symptomPrujemZvraceni")>
			Public Property SymptomPrujemZvraceni As Boolean?

			<JsonProperty("symptomTeplota")>
			Public Property SymptomTeplota As Boolean?

			<JsonProperty("symptomZtrataChutiCichu")>
			Public Property SymptomZtrataChutiCichu As Boolean?

			<JsonProperty("symptomJine")>
			Public Property SymptomJine As Boolean?

			<JsonProperty("nejvyssiNamerenaTeplota")>
			Public Property NejvyssiNamerenaTeplota As Double?

			<JsonProperty("jineSymptomyPopis")>
			Public Property JineSymptomyPopis As String

			<JsonProperty("cisloKartyPasazera")>
			Public Property CisloKartyPasazera As String

			<JsonProperty("prvniSymptomyDatum")>
			Public Property PrvniSymptomyDatum As DateTime?

			<JsonProperty("ordinaceVystavil")>
			Public Property OrdinaceVystavil As String

			''' <summary>
			''' Sent as typyTestu, while lookups return typyTestuNazvy; the values go into the list
			''' as given, unchecked here.
			''' </summary>
			<JsonProperty("typyTestu")>
			Public Property TypyTestu As List(Of String)

			''' <summary>
			''' Must be set explicitly for the same reason as Indikace; the default 0 is no
			''' EnumZadankaTypPoctTestu member.
			''' </summary>
			<JsonProperty("typPoctTestu")>
			Public Property TypPoctTestu As EnumZadankaTypPoctTestu

			''' <summary>
			''' Also non-nullable and starting at 1, so an unset value holds 0 and not Zadna.
			''' </summary>
			<JsonProperty("prioritizaceOdberu")>
			Public Property PrioritizaceOdberu As EnumPrioritizaceOdberu

			''' <summary>
			''' This date and the three vysledekPoct… strings are sent as is, whatever TypPoctTestu
			''' holds; no check in this class ties them together.
			''' </summary>
			<JsonProperty("vysledekPoctDatum")>
			Public Property VysledekPoctDatum As DateTime?

			<JsonProperty("provedenOdber")>
			Public Property ProvedenOdber As Boolean?

			<JsonProperty("vysledekPoctProtilatky")>
			Public Property VysledekPoctProtilatky As String

			<JsonProperty("vysledekPoctAntigen")>
			Public Property VysledekPoctAntigen As String

			<JsonProperty("vysledekPoctRNA")>
			Public Property VysledekPoctRNA As String

			<JsonProperty("vyrobceTestuKod")>
			Public Property VyrobceTestuKod As String

			<JsonProperty("zdravotniPojistovnaKod")>
			Public Property ZdravotniPojistovnaKod As String

			<JsonProperty("odberneMistoKod")>
			Public Property OdberneMistoKod As String

			<JsonProperty("testovanyNarodnost")>
			Public Property TestovanyNarodnost As String

			<JsonProperty("symptomZadne")>
			Public Property SymptomZadne As Boolean?

			<JsonProperty("datum")>
			Public Property Datum As DateTime?

			<JsonProperty("rizikovePovolaniKod")>
			Public Property RizikovePovolaniKod As String
		End Class

		''' <summary>
		''' One item in NacistDetailyPacientaResponse's lab result list; keys match VysledekView and
		''' Vysledky.
		''' </summary>
		Public Class SeznamLaboratornichVysledku

			<JsonProperty("laborator")>
			Public Property Laborator As String

			<JsonProperty("laboratorJina")>
			Public Property LaboratorJina As String

			<JsonProperty("datumOdberu")>
			Public Property DatumOdberu As DateTime?

			<JsonProperty("datumOdberuText")>
			Public Property DatumOdberuText As String

			<JsonProperty("datumVysledku")>
			Public Property DatumVysledku As DateTime?

			<JsonProperty("datumVysledkuText")>
			Public Property DatumVysledkuText As String

			<JsonProperty("metodaNazev")>
			Public Property MetodaNazev As String

			<JsonProperty("metodaJina")>
			Public Property MetodaJina As String

			<JsonProperty("metodaUpresneniNazev")>
			Public Property MetodaUpresneniNazev As String

			<JsonProperty("materialNazev")>
			Public Property MaterialNazev As String

			<JsonProperty("materialJiny")>
			Public Property MaterialJiny As String

			<JsonProperty("vysledekInterNazev")>
			Public Property VysledekInterNazev As String

			<JsonProperty("vysledek")>
			Public Property Vysledek As String

			<JsonProperty("agensNazev")>
			Public Property AgensNazev As String

			<JsonProperty("agensJine")>
			Public Property AgensJine As String

			<JsonProperty("typizace")>
			Public Property Typizace As String

			<JsonProperty("dalsiUpresneni")>
			Public Property DalsiUpresneni As String

			<JsonProperty("sekvenace")>
			Public Property Sekvenace As String

			''' <summary>
			''' Non-nullable: a missing key reads as False, and a JSON null throws.
			''' </summary>
			<JsonProperty("kontrolni")>
			Public Property Kontrolni As Boolean

			<JsonProperty("igANazev")>
			Public Property IgANazev As String

			<JsonProperty("igGNazev")>
			Public Property IgGNazev As String

			<JsonProperty("igMNazev")>
			Public Property IgMNazev As String

			<JsonProperty("konfirmace")>
			Public Property Konfirmace As Boolean

			''' <summary>
			''' Spelled KonfirmaceRpt here but KonfirmaceRPT elsewhere; JsonProperty binds all of
			''' them to the key konfirmaceRPT.
			''' </summary>
			<JsonProperty("konfirmaceRPT")>
			Public Property KonfirmaceRpt As String

		End Class

		''' <summary>
		''' Quarantine entry in the patient details; all dates are nullable, so open-ended or unset
		''' ranges arrive as Nothing.
		''' </summary>
		Public Class SeznamNarizenychKaranten
			<JsonProperty("jmeno")>
			Public Property Jmeno As String

			<JsonProperty("prijmeni")>
			Public Property Prijmeni As String

			<JsonProperty("datumNarozeni")>
			Public Property DatumNarozeni As DateTime?

			<JsonProperty("rodneCislo")>
			Public Property RodneCislo As String

			<JsonProperty("khsKod")>
			Public Property KhsKod As String

			<JsonProperty("datumKarantenyOd")>
			Public Property DatumKarantenyOd As DateTime?

			<JsonProperty("datumKarantenyDo")>
			Public Property DatumKarantenyDo As DateTime?

			<JsonProperty("karantenaNarizenaKymNazev")>
			Public Property KarantenaNarizenaKymNazev As String

			<JsonProperty("adresaJinehoPobytu")>
			Public Property AdresaJinehoPobytu As String

			<JsonProperty("platnostOd")>
			Public Property PlatnostOd As DateTime?

		End Class

		''' <summary>
		''' Isolation entry in the patient details; it links back to a request through cisloZadanky.
		''' </summary>
		Public Class SeznamIzolaci
			<JsonProperty("khs")>
			Public Property Khs As String

			''' <summary>
			''' The one non-nullable date in this class: a JSON null throws, and a missing key
			''' leaves DateTime.MinValue.
			''' </summary>
			<JsonProperty("datumHlaseni")>
			Public Property DatumHlaseni As DateTime

			<JsonProperty("cisloZadanky")>
			Public Property CisloZadanky As String

			<JsonProperty("rodneCislo")>
			Public Property RodneCislo As String

			<JsonProperty("jmeno")>
			Public Property Jmeno As String

			<JsonProperty("prijmeni")>
			Public Property Prijmeni As String

			<JsonProperty("datumNarozeni")>
			Public Property DatumNarozeni As DateTime?

			<JsonProperty("isolaceDatum")>
			Public Property IsolaceDatum As DateTime?

			<JsonProperty("isolaceDatumDo")>
			Public Property IsolaceDatumDo As DateTime?

			<JsonProperty("isolaceMistoHodnota")>
			Public Property IsolaceMistoHodnota As String

			<JsonProperty("isolacePoznamka")>
			Public Property IsolacePoznamka As String

		End Class

		''' <summary>
		''' Patient history returned in one reply: requests, lab results, quarantines and isolations
		''' as four separate lists. Any list whose key is missing stays Nothing.
		''' </summary>
		Public Class NacistDetailyPacientaResponse
			Inherits ResponseErrors

			<JsonProperty("seznamZadanek")>
			Public Property SeznamZadanek As List(Of SeznamZadanek)

			<JsonProperty("seznamLaboratornichVysledku")>
			Public Property SeznamLaboratornichVysledku As List(Of SeznamLaboratornichVysledku)

			<JsonProperty("seznamNarizenychKaranten")>
			Public Property SeznamNarizenychKaranten As List(Of SeznamNarizenychKaranten)

			<JsonProperty("seznamIzolaci")>
			Public Property SeznamIzolaci As List(Of SeznamIzolaci)

		End Class

		''' <summary>
		''' Asks for a patient's details; as with VyhledatZadankuRequest, only the inherited members
		''' go into the JSON.
		''' </summary>
		Public Class NacistDetailyPacientaRequest
			Inherits Pracovnik

			''' <summary>
			''' Ignored by the serializer, so the patient id must be used by the caller outside the
			''' body, for example when building the call.
			''' </summary>
			<JsonIgnore>
			Public Property PacientId As String
		End Class

	End Class

End Namespace
