Imports System.Xml.Serialization

Namespace CUERService

    ' CUER 201704 types (namespace http://www.sukl.cz/erp/201704) that no file of the repository
    ' held, written from the members their callers use in MelvoVan and PriroFen. Where a value type
    ' has a Specified flag, setting the value sets the flag too, so a caller that sets only the
    ' value still sends it; a caller may clear the flag afterwards.

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704"), XmlInclude(GetType(zprava_dotaz_type)), XmlInclude(GetType(zprava_odpoved_type))>
    Partial Public Class zprava_type
        ''' <summary>
        ''' With no Order attributes, XmlSerializer writes members in declaration order and puts
        ''' base-class members before derived ones, so a zprava_dotaz_type goes out as ID_Zpravy,
        ''' Verze, Odeslano, SW_Klienta. A String left Nothing is omitted.
        ''' </summary>
        Public Property ID_Zpravy As String
        Public Property Verze As String
        ''' <summary>
        ''' Date has no Specified flag here, so Odeslano is always written; never assigned, it goes
        ''' out as 0001-01-01T00:00:00.
        ''' </summary>
        Public Property Odeslano As Date
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class zprava_dotaz_type
        Inherits zprava_type
        ''' <summary>
        ''' Written after the three inherited header elements.
        ''' </summary>
        Public Property SW_Klienta As String
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class zprava_odpoved_type
        Inherits zprava_type
        Public Property ID_Podani As String
        ''' <summary>
        ''' Always present in the output like Odeslano; read from a reply that lacks the element, it
        ''' keeps the default date.
        ''' </summary>
        Public Property Prijato As Date
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class chyba_type
        ''' <summary>
        ''' These are plain strings read from a reply; any element the reply lacks stays Nothing, so
        ''' a reader must test each before use.
        ''' </summary>
        Public Property Kod As String
        Public Property Skupina As String
        Public Property Popis As String
        Public Property Doporuceni As String
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class identifikace_pristupujiciho_type
        Public Property Uzivatel As String
        Public Property Pracoviste As String
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704"), XmlInclude(GetType(nacteni_dokladu_doklad_dotaz_type))>
    Partial Public Class pristupujici_doklad_dotaz_type
        ''' <summary>
        ''' The XmlInclude on this class lets a nacteni_dokladu_doklad_dotaz_type stand wherever
        ''' this type is declared, as in zprava_bez_dotaz_type.Doklad, written with an xsi:type
        ''' attribute.
        ''' </summary>
        Public Property Pristupujici As identifikace_pristupujiciho_type
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class nacteni_dokladu_doklad_dotaz_type
        Inherits pristupujici_doklad_dotaz_type
        ''' <summary>
        ''' Written after the inherited Pristupujici element.
        ''' </summary>
        Public Property ID_Dokladu As String
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class zprava_bez_dotaz_type
        ''' <summary>
        ''' Declared as the base type; a nacteni_dokladu_doklad_dotaz_type assigned here also sends
        ''' its ID_Dokladu, tagged with xsi:type.
        ''' </summary>
        Public Property Doklad As pristupujici_doklad_dotaz_type
        Public Property Zprava As zprava_dotaz_type
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class nacteni_dokladu_dotaz_type
        ''' <summary>
        ''' Declared as the derived type itself, so no xsi:type is needed and ID_Dokladu follows
        ''' Pristupujici inside Doklad.
        ''' </summary>
        Public Property Doklad As nacteni_dokladu_doklad_dotaz_type
        Public Property Zprava As zprava_dotaz_type
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class zruseni_dokladu_dotaz_type
        ''' <summary>
        ''' Same members and element order as nacteni_dokladu_dotaz_type; the two differ only in
        ''' type name.
        ''' </summary>
        Public Property Doklad As nacteni_dokladu_doklad_dotaz_type
        Public Property Zprava As zprava_dotaz_type
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class seznam_dokladu_dotaz_type
        Public Property Doklad As seznam_dokladu_pracoviste_doklad_dotaz_type
        Public Property Zprava As zprava_dotaz_type
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class jmeno_osoby_type
        Public Property Prijmeni As String
        Public Property Jmena As String
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class adresa_type
        ''' <summary>
        ''' Each address part is a string omitted when Nothing; the elements follow declaration
        ''' order, from NazevUlice to PSC.
        ''' </summary>
        Public Property NazevUlice As String
        Public Property CisloPopisne As String
        Public Property CisloEvidencni As String
        Public Property CisloOrientacni As String
        Public Property NazevObce As String
        Public Property NazevCastiObce As String
        Public Property NazevOkresu As String
        Public Property PSC As String
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class totoznost_type
        ''' <summary>
        ''' Backing field that lets the DatumNarozeni setter also set DatumNarozeniSpecified.
        ''' </summary>
        Private datumNarozeniField As Date
        Public Property Jmeno As jmeno_osoby_type
        Public Property Adresa As adresa_type
        ''' <summary>
        ''' DataType "date" writes only the date part, so any time of day in the value is dropped on
        ''' the wire.
        ''' </summary>
        <XmlElement(DataType:="date")>
        Public Property DatumNarozeni As Date
            Get
                Return datumNarozeniField
            End Get
            Set(value As Date)
                datumNarozeniField = value
                DatumNarozeniSpecified = True
            End Set
        End Property
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML; XmlSerializer finds it by the Name+"Specified"
        ''' convention and writes DatumNarozeni only while it is True.
        ''' </summary>
        <XmlIgnore> Public Property DatumNarozeniSpecified As Boolean
        Public Property DruhDokladu As String
        Public Property CisloDokladu As String
        ''' <summary>
        ''' Unlike DatumNarozeni, assigning ROB leaves ROBSpecified as it was, so ROB stays out of
        ''' the XML until a caller sets ROBSpecified to True.
        ''' </summary>
        Public Property ROB As rob_ztotozneni
        <XmlIgnore> Public Property ROBSpecified As Boolean
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class ulozeni_pacient_type
        ''' <summary>
        ''' Backing fields for the three properties whose setters also set their Specified flags.
        ''' </summary>
        Private notifikaceField As notifikace
        Private hmotnostField As Decimal
        Private pohlaviField As pohlavi
        Public Property Totoznost As totoznost_type
        Public Property KontaktniAdresa As String
        Public Property CP As String
        Public Property ZP As String
        Public Property Telefon As String
        Public Property Email As String
        Public Property Notifikace As notifikace
            Get
                Return notifikaceField
            End Get
            Set(value As notifikace)
                notifikaceField = value
                NotifikaceSpecified = True
            End Set
        End Property
        <XmlIgnore> Public Property NotifikaceSpecified As Boolean
        Public Property Veznice As String
        ''' <summary>
        ''' XmlSerializer writes the Decimal in invariant form, e.g. 72.5 as "72.5", whatever the
        ''' thread culture.
        ''' </summary>
        Public Property Hmotnost As Decimal
            Get
                Return hmotnostField
            End Get
            Set(value As Decimal)
                hmotnostField = value
                HmotnostSpecified = True
            End Set
        End Property
        ''' <summary>
        ''' Cleared after Hmotnost is set, the element is omitted even though the value stays
        ''' stored.
        ''' </summary>
        <XmlIgnore> Public Property HmotnostSpecified As Boolean
        Public Property Pohlavi As pohlavi
            Get
                Return pohlaviField
            End Get
            Set(value As pohlavi)
                pohlaviField = value
                PohlaviSpecified = True
            End Set
        End Property
        <XmlIgnore> Public Property PohlaviSpecified As Boolean
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class ulozeni_predepisujici_type
        ''' <summary>
        ''' All nine members are strings, each omitted when Nothing and written in declaration
        ''' order.
        ''' </summary>
        Public Property Lekar As String
        Public Property Oddeleni As String
        Public Property ICZ As String
        Public Property ICP As String
        Public Property PZS As String
        Public Property KrajKod As String
        Public Property Telefon As String
        Public Property Email As String
        Public Property Odbornost As String
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class doporucujici_poskytovatel_type
        Public Property Nazev As String
        Public Property ICZ As String
        Public Property ICP As String
        Public Property IC As String
        Public Property DIC As String
        Public Property Telefon As String
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class ulozeni_doporucujici_type
        ''' <summary>
        ''' Reuses jmeno_osoby_type, so Prijmeni and Jmena appear nested inside a Jmeno element.
        ''' </summary>
        Public Property Jmeno As jmeno_osoby_type
        Public Property PZS As doporucujici_poskytovatel_type
        Public Property Odbornost As String
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class ulozeni_predepsany_lp_erp_type
        ''' <summary>
        ''' Integer with no Specified flag: Mnozstvi is always written, as 0 if never set.
        ''' </summary>
        Public Property Mnozstvi As Integer
        Public Property Navod As String
        Public Property Diagnoza As String
        Public Property PridruzenaDiagnoza As String
        Public Property Uhrada As uhrada
        ''' <summary>
        ''' Unlike the flags of ulozeni_pacient_type, NezamenovatSpecified is not set by this
        ''' setter; while it stays False the element is absent whatever Nezamenovat holds.
        ''' </summary>
        Public Property Nezamenovat As Boolean
        <XmlIgnore> Public Property NezamenovatSpecified As Boolean
        Public Property ZadankaZP As String
        Public Property HVLPReg As hvlp_type
        Public Property HVLPNereg As hvlp_type
        Public Property IPLP As iplp_predpis_type
        Public Property INN As inn_predpis_type
        Public Property ID_LP_Zdroj As String
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class zmena_predpisu_erp_doklad_dotaz_type
        Inherits zalozeni_predpisu_erp_doklad_dotaz_type
        ''' <summary>
        ''' As the only member declared in this class it is written after every inherited element;
        ''' its Order value ranks it only against members of this class.
        ''' </summary>
        <XmlElement(Order:=15)> Public Property ID_Dokladu As String
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class ulozeni_lp_odpoved_type
        Public Property ID_LP_Zdroj As String
        Public Property ID_LP As String
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class ulozeni_dokladu_doklad_odpoved_type
        Public Property ID_Dokladu As String
        ''' <summary>
        ''' XmlElement("LP") on an array writes each item as a sibling LP element with no wrapper;
        ''' reading gathers all LP siblings into the array.
        ''' </summary>
        <XmlElement("LP")> Public Property LP As ulozeni_lp_odpoved_type()
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class ulozeni_dokladu_odpoved_type
        Public Property Doklad As ulozeni_dokladu_doklad_odpoved_type
        ''' <summary>
        ''' Likewise unwrapped: several errors arrive as repeated Chyba elements between Doklad and
        ''' Zprava.
        ''' </summary>
        <XmlElement("Chyba")> Public Property Chyba As chyba_type()
        Public Property Zprava As zprava_odpoved_type
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class nacteni_zkraceny_vlp_type
        Inherits nacteni_zkraceny_lp_type
        ''' <summary>
        ''' As with Nezamenovat, setting the value does not set PoradoveCisloVydejeSpecified. When
        ''' reading, XmlSerializer sets the flag True if the element was present, so a reader can
        ''' tell a sent 0 from a missing one.
        ''' </summary>
        Public Property PoradoveCisloVydeje As Integer
        <XmlIgnore> Public Property PoradoveCisloVydejeSpecified As Boolean
        Public Property ID_LP_ERP As String
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class app_info_dotaz_type
        Public Property Zprava As zprava_dotaz_type
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class verze_aplikace_type
        Public Property Verze As String
        Public Property Nazev As String
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class app_info_odpoved_type
        Public Property AktualniVerze As verze_aplikace_type
        ''' <summary>
        ''' With no DataType the value is read as a full xs:dateTime, so the time of day is kept,
        ''' unlike the date-only DatumNarozeni.
        ''' </summary>
        Public Property DatumCasServeru As Date
    End Class

    ' Answers of operations that no job calls: only their message part.

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class seznam_predpisu_erp_odpoved_type
        ''' <summary>
        ''' Only the Zprava header is mapped; by default XmlSerializer skips the other child
        ''' elements of such a reply rather than failing, so the rest of its content is not read.
        ''' </summary>
        Public Property Zprava As zprava_odpoved_type
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class nacteni_predpisu_erp_odpoved_type
        Public Property Zprava As zprava_odpoved_type
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class cis_chyb_verze_odpoved_type
        Public Property Zprava As zprava_odpoved_type
    End Class

    '''<remarks/>
    <XmlType([Namespace]:="http://www.sukl.cz/erp/201704")>
    Partial Public Class nacteni_informace_o_zrusenem_dokladu_odpoved_type
        Public Property Zprava As zprava_odpoved_type
    End Class

    ' The XML signature (http://www.w3.org/2000/09/xmldsig#) that a signed request carries. Its
    ' children (SignedInfo, SignatureValue, KeyInfo) are kept as read, so a signature taken from a
    ' signed document goes out unchanged and still verifies.

    '''<remarks/>
    <XmlType([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>
    Partial Public Class SignatureType
        ''' <summary>
        ''' No other member names an element, so XmlAnyElement receives every child of Signature, in
        ''' document order and with its namespace kept.
        ''' </summary>
        <XmlAnyElement> Public Property Any As System.Xml.XmlElement()
        ''' <summary>
        ''' Written as an Id attribute of xs:ID type; left Nothing, no attribute is written.
        ''' </summary>
        <XmlAttribute(DataType:="ID")> Public Property Id As String
    End Class

End Namespace
