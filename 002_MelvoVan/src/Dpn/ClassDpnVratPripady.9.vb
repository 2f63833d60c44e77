' Queries the ČSSZ SOAP service for a foreign DPN case by decision number and turns the reply into
' the text file Answer.tmp in the temp folder. The public entry
' DpnVratCiziPripadDleCislaRozhodnuti deletes the old Answer.tmp, lets Generace_ and Nacteni_ fill
' a TypDpnVratPripadDleCislaRozhodnuti from DpnVratPripadDleCr.tmp, then passes it to the private
' _CSSZ method. That method selects the client certificate by the SuklSn serial number, builds the
' request with Fill_IkreDpnVratCiziPripadDleCislaRozhodnuti, calls the WCF client and writes
' either NOERRORS, a case count and the case fields, or error records. When
' Common.GlobalParams.HlaAll is set it also builds a readable listing of sent and returned values
' and shows it in a form. The request structures for the IČPE and RČ queries and the shared paging
' structures are declared here as well.
Imports System.ServiceModel

Namespace Dpn
Partial Public Class ClassDpnVratPripady

    'Třída pro práci s dotazy na návraty případů DPN z ČSSZ.
    'Jde o SOAP služby.
    'SOAP WCF služba s klientským certifikátem.
    'RozhraniPortTypeIkreRDPN_PripadDpnService_2.


    'Podle verze 1.1.3 WSDL. = SVR_RDPN_PripadDpn_Service_2_v1.wsdl
    'od 01.03.2024 

#Region "Deklarace proměnných, konstant, enum, ..."


    '###########################################################

    'Struktury pro jednotlivé služby.
    'OKRUH VSTUPNÍCH A VÝSTUPNÍCH ELEMENTŮ PRO JEDNOTLIVÉ SLUŽBY.


    'Služba : "vrať cizí případ dle čísla rozhodnutí".
    'DpnVratCiziPripadDleCislaRozhodnuti
    Public Structure TypDpnVratPripadDleCislaRozhodnuti
        '--------------------------------------------
        'KLIENT
        'Certifikát.
        Public CertSn As String
        ''' <summary>
        ''' Serial number that the _CSSZ method uses to look up the client certificate in the
        ''' current user's personal store; CertSn, by contrast, is only echoed in the diagnostic
        ''' listing in this file.
        ''' </summary>
        Public SuklSn As String
        'Verze konkrétní služby.
        '1 - první dostupná verze
        Public VerzeSluzby As String
        '--------------------------------------------
        'DATA
        Public DuvodUcel As String
        ''' <summary>
        ''' In this file these DATA fields reach the service only through
        ''' Fill_IkreDpnVratCiziPripadDleCislaRozhodnuti; otherwise they are read back only to print
        ''' the sent values when HlaAll is on.
        ''' </summary>
        Public Popis As String
        Public IcpE As String
        Public CisloRozh As String
        Public PriJmeLek As String
        Public NazOrd As String
        Public Ico As String
        Public VarSym As String
        Public CisCer As String
        Public IdDatSchr As String
        '--------------------------------------------
        '4.3.1. Podání podkladu pro rozhodnutí
        'Doplněno v 1.5.1 na žádost CSSZ.
        'Krom toho bych chtěl udělat jedno drobné rozšíření do této služby.
        '       Při vytvoření dotazu může být ve vzácných případech třeba upozornit na to, že Q chystá dotaz, 
        '       na podání podkladu pro rozhodnutí, který ale nebude automaticky načten, protože nebylo SÚKLem 
        '       zahájeno podání celého RDPN. Proto jsem do požadavků doplnil podobnou legraci, jakou již máme pro xml pro KVO, 
        '       jde o dvě varianty, které budou v csv filled op poslední poloze požadavku.
        'BEZ vazby na a bez zahájeného 1.PP (jde o klasické userinterakční podání podkladů, pro které není implicitně zahájeno v ReM v neprobíhající periodě RDPN), 
        'BEZ vazby na a bez zahájeného 1.PP  - pokud se jedná o podání, které CSSZ posílá nezávisle na zahájení nějaké RDPN.
        Public BezPodani As String
        '--------------------------------------------

    End Structure

    'Služba : "vrať cizí případy pro vaše pzs" ....
    'Doplněna dokumentace kvůli stránkování

    Public Structure TypDpnVratPripadyDleIcpe
        '--------------------------------------------
        'KLIENT
        'Certifikát.
        Public CertSn As String
        Public SuklSn As String
        'Verze konkrétní služby.
        '1 - první dostupná verze
        Public VerzeSluzby As String
        '--------------------------------------------
        'DATA
        Public DuvodUcel As String
        Public Popis As String
        Public IcpE As String
        Public PriJmeLek As String
        Public NazOrd As String
        Public Ico As String
        Public VarSym As String
        Public CisCer As String
        Public IdDatSchr As String
        '--------------------------------------------
        Public BezPodani As String
        '--------------------------------------------
        'STRÁNKOVÁNÍ

        Public Strankovani As TypStrankovani


    End Structure

    'Služba : "vrať cizí případy pro vaše pzs s RČ" ....
    'Doplněna dokumentace kvůli stránkování

    Public Structure TypDpnVratPripadyDleRc
        '--------------------------------------------
        'KLIENT
        'Certifikát.
        Public CertSn As String
        Public SuklSn As String
        'Verze konkrétní služby.
        '1 - první dostupná verze
        Public VerzeSluzby As String
        '--------------------------------------------
        'DATA
        Public DuvodUcel As String
        Public Popis As String
        Public IcpE As String
        Public PriJmeLek As String
        Public NazOrd As String
        Public Ico As String
        Public VarSym As String
        Public CisCer As String
        Public IdDatSchr As String
        '--------------------------------------------
        Public BezPodani As String
        '4.3.2.1. IKRE_DPN.Vrat_pripady_dle_rc
        Public Rc As String 'Přidáno v 1.4.2
        '--------------------------------------------
        'STRÁNKOVÁNÍ

        Public Strankovani As TypStrankovani
        '--------------------------------------------

    End Structure

    'STRÁNKOVÁNÍ
    'Nutné pouze pro služby s výstupem ve vícenásobném poli = služby 'cizích případů pro vaše pzs'.
    'Příklad 
    '     <Strankovani>
    '        <Start>?</Start>
    '        <Pocet>?</Pocet>
    '        <Trideni>
    '            <Atribut>?</Atribut> DivokyZnak
    '            <Vzestupne>?</Vzestupne>
    '        </Trideni>
    '    </Strankovani>


    Public Structure TypStrankovani
        ''' <summary>
        ''' Because TypStrankovani is a structure, every request that embeds it always carries one;
        ''' until they are set, Start and Pocet stay Nothing, as string fields of a new structure
        ''' do.
        ''' </summary>
        Dim Start As String       'Nenulový neporsaný celočíselný nezáporný údaj
        Dim Pocet As String       'Nenulový neporsaný celočíselný nezáporný údaj
        ''' <summary>
        ''' Nested structure, so it always exists too; its Atribut and Vzestupne start as Nothing.
        ''' </summary>
        Dim Trideni As TypTrideni
    End Structure

    ''' <summary>
    ''' Mirrors the &lt;Trideni&gt; element in the sample above. Both values are held as strings
    ''' rather than as typed values.
    ''' </summary>
    Public Structure TypTrideni
        Dim Atribut As String
        Dim Vzestupne As String
    End Structure
#End Region

    ' ###########################################################

#Region "METODY pro dotazy 'Vrat_pripady' na ADR"

    'Služba : "vrať cizí případ dle čísla rozhodnutí".
    'DpnVratCiziPripadDleCislaRozhodnuti
    Private Shared Sub DpnVratCiziPripadDleCislaRozhodnuti_CSSZ(ByRef outDpnVratCiziPripadDleCislaRozhodnuti As TypDpnVratPripadDleCislaRozhodnuti)

        'Služba : "vrať cizí případ dle čísla rozhodnutí".

        'Pomocné proměnné.
        Dim nacitano As Long = 0
        ' Background colour of the diagnostic form. It stays MistyRose for every failure path and
        ' becomes White only after both statuses are OK and the case data has been written.
        Dim ColorAnswerTmp As Color = Color.MistyRose
        ' Receives SuklSn below; the certificate lookup matches on this value.
        Dim serialNumber As String = Nothing

        'Definice datových proměnných.
        Dim inVratCiziPripadDleCislaRozhodnuti As DpnVratPripady.IkreDpnVratCiziPripadDleCislaRozhodnutiType = Nothing
        ' Created before the Try so the Finally can always close or abort it. If the constructor
        ' itself throws, the exception reaches the Try in the public caller.
        Dim IkreDpnVratPripadyPortTypev1Client1 As New DpnVratPripady.IkreDpnVratPripadyPortTypev1Client
        Dim outVratCiziPripadDleCislaRozhodnuti As DpnVratPripady.IkreDpnVratPripadyOdpovedType = Nothing


        'Zajištění použití protokolu TLS 1.2. API SF protokol TLS 1.2. nebo vyšší.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

        Try

            ' Reading the certificate serial from SuklSn is the only place the input structure
            ' chooses which certificate authenticates the call.
            serialNumber = outDpnVratCiziPripadDleCislaRozhodnuti.SuklSn
            'Certifikát.
#Disable Warning BC40000 ' Typ nebo člen je zastaralý(á).
            ' Searches CurrentUser\My for the certificate by serial number. SetCertificate throws
            ' if nothing matches, and the Catch below turns that into an error record in
            ' Answer.tmp.
            IkreDpnVratPripadyPortTypev1Client1.ClientCredentials.ClientCertificate.SetCertificate(System.Security.Cryptography.X509Certificates.StoreLocation.CurrentUser,
                                                                                               System.Security.Cryptography.X509Certificates.StoreName.My,
                                                                                               System.Security.Cryptography.X509Certificates.X509FindType.FindBySerialNumber,
                                                                                               serialNumber)
#Enable Warning BC40000 ' Typ nebo člen je zastaralý(á).


            ' A Nothing result means the request could not be built; the Else near the end of the
            ' Try then records that error and the service is never called.
            inVratCiziPripadDleCislaRozhodnuti = Fill_IkreDpnVratCiziPripadDleCislaRozhodnuti(outDpnVratCiziPripadDleCislaRozhodnuti)


            ' Only a filled request goes to the web service; each null check below leads to its
            ' own error record instead of a NullReferenceException.
            If (Not (IsNothing(inVratCiziPripadDleCislaRozhodnuti))) Then

                'CALL Webové služby.
                outVratCiziPripadDleCislaRozhodnuti = IkreDpnVratPripadyPortTypev1Client1.IkreDpnVratCiziPripadDleCislaRozhodnuti(inVratCiziPripadDleCislaRozhodnuti)

                ' A Nothing reply is recorded as "no answer from ČSSZ", the same text used when
                ' the header parts are missing.
                If (Not (IsNothing(outVratCiziPripadDleCislaRozhodnuti))) Then

                    ' All member accesses inside refer to the response object until the matching
                    ' End With.
                    With outVratCiziPripadDleCislaRozhodnuti

                        ' AndAlso short-circuits, so OdpovedInfo.Status is read only once
                        ' OdpovedHlavicka and OdpovedInfo are known to exist. If any of the four
                        ' is missing, Answer.tmp is not opened here and the Else records the error
                        ' instead.
                        If (Not (IsNothing(.OdpovedHlavicka)) AndAlso
                            Not (IsNothing(.AplikacniStatus)) AndAlso
                            Not (IsNothing(.OdpovedHlavicka.OdpovedInfo)) AndAlso
                            Not (IsNothing(.OdpovedHlavicka.OdpovedInfo.Status))) Then

                            ' Append is False, so the file is recreated on every call and written
                            ' in the system default encoding. GCestaTemp is used as a plain
                            ' prefix, so it must end with a path separator for the file to land
                            ' inside that folder.
                            Using swAnswerTmp As New IO.StreamWriter(Common.ClassDekl.GCestaTemp & "Answer.tmp", False, System.Text.Encoding.Default)

                                ' Success needs both the transport status in the header and the
                                ' application status to be OK; if either is not OK, the error
                                ' branch writes to the same file instead.
                                If (.OdpovedHlavicka.OdpovedInfo.Status.VysledekKod = DpnVratPripady.StatusKodType.OK And
                                    .AplikacniStatus.VysledekKod = DpnVratPripady.AplikacniStatusKodType.OK) Then 'Přidáno v 02.10.2024 z důvodu HDPN-884

                                    ' On success the file layout is NOERRORS, then the case count,
                                    ' then one block per case. For example, two returned cases
                                    ' give NOERRORS, 2, then 11 values for each case: 24 records
                                    ' in all.
                                    Common.ClassFce.Pis_Answer(swAnswerTmp, "NOERRORS")


                                    ' When no data section comes back, the count is written as 0
                                    ' and no case blocks follow.
                                    If (Not (IsNothing(.OdpovedData))) Then

                                        ' From here on, member access refers to OdpovedData, which
                                        ' holds the total count and the case array.
                                        With .OdpovedData

                                            'Načtený počet případů.
                                            nacitano = Convert.ToInt64(.CelkovyPocetZaznamu)
                                            ' Capped at the number of cases returned.
                                            If (IsNothing(.PripadDpn)) Then
                                                ' A missing case array forces the count to 0
                                                ' whatever CelkovyPocetZaznamu says, so the loop
                                                ' below never indexes a Nothing array. If the total
                                                ' cannot be converted to Int64, the exception goes
                                                ' to the Catch.
                                                nacitano = 0
                                            ElseIf (nacitano > .PripadDpn.Length) Then
                                                ' Example: the service reports 25 records but
                                                ' returns 10 cases, so nacitano becomes 10 and the
                                                ' loop reads indexes 0 to 9. The HlaAll listing
                                                ' reuses this capped value.
                                                nacitano = .PripadDpn.Length
                                            End If
                                            ' This count is written before the loop runs, so if an
                                            ' element is Nothing and gets skipped, fewer blocks
                                            ' follow than the count states.
                                            Common.ClassFce.Pis_Answer(swAnswerTmp, Common.ClassFce.MyStr(nacitano, True))


                                            'Načtení jednotlivých případů.
                                            If (nacitano > 0) Then

                                                ' Runs 0 to nacitano−1, which the cap above keeps
                                                ' inside the array bounds.
                                                For i As Long = 0 To (nacitano - 1)
                                                    ' A Nothing element writes nothing at all, not an
                                                    ' empty block.
                                                    If (Not (IsNothing(.PripadDpn(i)))) Then
                                                        ' Inside this With, the dotted names are the members
                                                        ' of the current case.
                                                        With .PripadDpn(i)
                                                            ' Field order is fixed and is the contract for
                                                            ' whoever reads Answer.tmp: decision number, IČPE,
                                                            ' PZS name, doctor, birth number, first name,
                                                            ' surname, then three dates and the state code.
                                                            Common.ClassFce.Pis_Answer(swAnswerTmp, .CisloRozhodnuti)
                                                            Common.ClassFce.Pis_Answer(swAnswerTmp, .Icpe)
                                                            Common.ClassFce.Pis_Answer(swAnswerTmp, .NazevPzs)
                                                            Common.ClassFce.Pis_Answer(swAnswerTmp, .JmenoLekare)
                                                            Common.ClassFce.Pis_Answer(swAnswerTmp, .RodneCislo)
                                                            Common.ClassFce.Pis_Answer(swAnswerTmp, .Jmeno)
                                                            Common.ClassFce.Pis_Answer(swAnswerTmp, .Prijmeni)
                                                            ' Issue date is always written; dd.MM.yyyy turns 5
                                                            ' March 2024 into 05.03.2024.
                                                            Common.ClassFce.Pis_Answer(swAnswerTmp, .DatumVystaveni.ToString("dd.MM.yyyy"))


                                                            ' The Specified flag follows the XmlSerializer
                                                            ' convention for optional value-type elements: when
                                                            ' it is False, the DateTime holds only its default,
                                                            ' so an empty string is written to keep the field
                                                            ' positions aligned.
                                                            If .DatumPotvrzeniTrvaniSpecified Then
                                                                ' Written only when the service actually sent a
                                                                ' confirmation date.
                                                                Common.ClassFce.Pis_Answer(swAnswerTmp, .DatumPotvrzeniTrvani.ToString("dd.MM.yyyy"))
                                                            Else
                                                                Common.ClassFce.Pis_Answer(swAnswerTmp, "") 'Může být prázdný element
                                                            End If

                                                            ' Same Specified pattern for the end date; a case
                                                            ' that has not ended yields an empty field.
                                                            If .DatumUkonceniSpecified Then
                                                                ' Written only when the service actually sent an end
                                                                ' date.
                                                                Common.ClassFce.Pis_Answer(swAnswerTmp, .DatumUkonceni.ToString("dd.MM.yyyy"))
                                                            Else
                                                                Common.ClassFce.Pis_Answer(swAnswerTmp, "") 'Může být prázdný element
                                                            End If

                                                            ' The raw state code (e.g. OTV, UKC) is written
                                                            ' unchanged; only the diagnostic listing translates
                                                            ' it into text.
                                                            Common.ClassFce.Pis_Answer(swAnswerTmp, .StavPripadu)

                                                        End With
                                                    End If
                                                Next

                                            End If


                                        End With

                                    Else
                                        ' Keeps the layout NOERRORS followed by a count, even when
                                        ' there is no data section.
                                        Common.ClassFce.Pis_Answer(swAnswerTmp, "0")
                                    End If

                                    ' Set only in the success branch, so the form colour tells the
                                    ' user at a glance whether ČSSZ accepted the query.
                                    ColorAnswerTmp = Color.White

                                Else

                                    ' On a non-OK status the error details go into the same writer
                                    ' instead of NOERRORS; nacitano stays 0 because it is assigned
                                    ' only in the success branch.
                                    Pis_Chyba_Answer("DpnVratCiziPripadDleCislaRozhodnuti_CSSZ", outVratCiziPripadDleCislaRozhodnuti, swAnswerTmp)

                                End If

                                ' The file is complete before the diagnostic block below runs, so
                                ' the listing never affects what Answer.tmp contains.
                                swAnswerTmp.Close()

                            End Using


                            ' The listing is built on success and on a service error alike; only
                            ' the colour differs between the two.
                            If (Common.GlobalParams.HlaAll) Then

                                'Výpis proměnných.
                                Dim hlaska As String = ""
                                ' Starts the listing from the response before the sent-value and
                                ' returned-value sections are appended.
                                Pis_Vysledky_FrmRtb(hlaska, outVratCiziPripadDleCislaRozhodnuti)

                                '-------------------------------------------------------------------
                                hlaska &= "  ---------------------  ODESLANÉ HODNOTY ------------------------" & vbNewLine
                                ' OdpovedHlavicka is safe to read here because the check above
                                ' required it. Header parts such as PozadavekInfo and KlientInfo
                                ' are optional, hence their separate guards.
                                hlaska = Common.ClassFce.RtbStr(hlaska, "Kód služby ADR", outVratCiziPripadDleCislaRozhodnuti.OdpovedHlavicka.KodSluzby)
                                If Not IsNothing(outVratCiziPripadDleCislaRozhodnuti.OdpovedHlavicka.PozadavekInfo) Then
                                    hlaska = Common.ClassFce.RtbStr(hlaska, "Čas odeslání ADR", outVratCiziPripadDleCislaRozhodnuti.OdpovedHlavicka.PozadavekInfo.Cas)
                                    hlaska = Common.ClassFce.RtbStr(hlaska, "Vstup.kanál(6=B2B)", outVratCiziPripadDleCislaRozhodnuti.OdpovedHlavicka.PozadavekInfo.VstupniKanalId)
                                    hlaska = Common.ClassFce.RtbStr(hlaska, "Výstup.kanál(6=B2B)", outVratCiziPripadDleCislaRozhodnuti.OdpovedHlavicka.PozadavekInfo.PozadovanyVystupniKanalId)
                                End If
                                ' Typ klienta is printed in this section only when KlientInfo came
                                ' back.
                                If Not IsNothing(outVratCiziPripadDleCislaRozhodnuti.OdpovedHlavicka.KlientInfo) Then hlaska = Common.ClassFce.RtbStr(hlaska, "Typ klienta(4=PZS)", outVratCiziPripadDleCislaRozhodnuti.OdpovedHlavicka.KlientInfo.TypKlienta)
                                'CIZI PRIPADY a STORNO
                                hlaska = Common.ClassFce.RtbStr(hlaska, "Číslo Q cert", outDpnVratCiziPripadDleCislaRozhodnuti.CertSn)
                                ' From here, the sent values are taken from the input structure,
                                ' not from the reply.
                                hlaska = Common.ClassFce.RtbStr(hlaska, "Číslo SÚKL cert", outDpnVratCiziPripadDleCislaRozhodnuti.SuklSn)
                                hlaska = Common.ClassFce.RtbStr(hlaska, "Verze služby", outDpnVratCiziPripadDleCislaRozhodnuti.VerzeSluzby)
                                hlaska = Common.ClassFce.RtbStr(hlaska, "Důvod/účel", outDpnVratCiziPripadDleCislaRozhodnuti.DuvodUcel)
                                hlaska = Common.ClassFce.RtbStr(hlaska, "Popis", outDpnVratCiziPripadDleCislaRozhodnuti.Popis)
                                hlaska = Common.ClassFce.RtbStr(hlaska, "IČPE", outDpnVratCiziPripadDleCislaRozhodnuti.IcpE)
                                hlaska = Common.ClassFce.RtbStr(hlaska, "Číslo rozhodnutí", outDpnVratCiziPripadDleCislaRozhodnuti.CisloRozh)
                                hlaska = Common.ClassFce.RtbStr(hlaska, "Příjmení lékaře", outDpnVratCiziPripadDleCislaRozhodnuti.PriJmeLek)
                                hlaska = Common.ClassFce.RtbStr(hlaska, "Název ordinace", outDpnVratCiziPripadDleCislaRozhodnuti.NazOrd)
                                hlaska = Common.ClassFce.RtbStr(hlaska, "IČO", outDpnVratCiziPripadDleCislaRozhodnuti.Ico)
                                hlaska = Common.ClassFce.RtbStr(hlaska, "Var. symbol", outDpnVratCiziPripadDleCislaRozhodnuti.VarSym)
                                hlaska = Common.ClassFce.RtbStr(hlaska, "Číslo certifikátu", outDpnVratCiziPripadDleCislaRozhodnuti.CisCer)
                                hlaska = Common.ClassFce.RtbStr(hlaska, "ID datové schránky", outDpnVratCiziPripadDleCislaRozhodnuti.IdDatSchr)


                                '-------------------------------------------------------------------
                                hlaska &= "  ---------------------  VRÁCENÉ HODNOTY ----------------------------" & vbNewLine

                                'Položky OdpovedData.
                                If (Not (IsNothing(.OdpovedData))) Then
                                    With .OdpovedData
                                        'Počet načtených vět.
                                        hlaska = Common.ClassFce.RtbStr(hlaska, "Celkový počet záznamů", .CelkovyPocetZaznamu)
                                        ' The second line is the count written to Answer.tmp,
                                        ' capped at the number of cases returned.
                                        hlaska = Common.ClassFce.RtbStr(hlaska, "Načtený počet záznamů", Common.ClassFce.MyStr(nacitano, True))

                                        '-------------------------------------------------------------------

                                        hlaska &= "  -------------------------------------------------------------------" & vbNewLine

                                        ' After a service error nacitano is still 0, so no cases
                                        ' are listed even if OdpovedData carries a nonzero total.
                                        If (nacitano > 0) Then

                                            For i As Long = 0 To (nacitano - 1)
                                                ' Skips Nothing elements exactly as the writing loop
                                                ' does, so the listing and the file show the same
                                                ' cases.
                                                If (Not (IsNothing(.PripadDpn(i)))) Then
                                                    With .PripadDpn(i)
                                                        hlaska = Common.ClassFce.RtbStr(hlaska, "Číslo rozhodnutí", .CisloRozhodnuti)
                                                        hlaska = Common.ClassFce.RtbStr(hlaska, "IČPE u rozhodnutí", .Icpe)
                                                        hlaska = Common.ClassFce.RtbStr(hlaska, "Název PZS", .NazevPzs)
                                                        hlaska = Common.ClassFce.RtbStr(hlaska, "Jméno lékaře", .JmenoLekare)
                                                        hlaska = Common.ClassFce.RtbStr(hlaska, "Rodné číslo", .RodneCislo)
                                                        hlaska = Common.ClassFce.RtbStr(hlaska, "Jméno pacienta", .Jmeno)
                                                        hlaska = Common.ClassFce.RtbStr(hlaska, "Příjmení pacienta", .Prijmeni)
                                                        ' Same dd.MM.yyyy format as in Answer.tmp, so the
                                                        ' two can be compared directly.
                                                        hlaska = Common.ClassFce.RtbStr(hlaska, "Datum vystavení", .DatumVystaveni.ToString("dd.MM.yyyy"))

                                                        ' Empty when the date was not sent, as in the file.
                                                        If .DatumPotvrzeniTrvaniSpecified Then
                                                            hlaska = Common.ClassFce.RtbStr(hlaska, "Datum potv. trvání", .DatumPotvrzeniTrvani.ToString("dd.MM.yyyy"))
                                                        Else
                                                            hlaska = Common.ClassFce.RtbStr(hlaska, "Datum potv. trvání", "")
                                                        End If

                                                        If .DatumUkonceniSpecified Then
                                                            hlaska = Common.ClassFce.RtbStr(hlaska, "Datum ukončení", .DatumUkonceni.ToString("dd.MM.yyyy"))
                                                        Else
                                                            hlaska = Common.ClassFce.RtbStr(hlaska, "Datum ukončení", "")
                                                        End If

                                                        ' Translates the four known state codes; any other
                                                        ' value, including Nothing, falls to Case Else and
                                                        ' shows as "neznámý".
                                                        Select Case .StavPripadu
                                                            Case "OTV"
                                                                hlaska = Common.ClassFce.RtbStr(hlaska, "Stav případu", "OTV - otevřený – případ není ukončený (nedošel 3. díl RDPN)")
                                                            Case "RZP"
                                                                'zatím nefunguje v PV, dle vysvětlení z ČSSZ
                                                                hlaska = Common.ClassFce.RtbStr(hlaska, "Stav případu", "RZP - rozpracovaný - případ není ukončený a existuje k němu alespoň jedno ještě nezpracované podání")
                                                            Case "UKC"
                                                                '1. porovnání dle uvedeného ID = ESDN_DKA
                                                                '    OTV-> 7 nebo 8 rozpracovaný
                                                                '    UKC -> 9 nebo23 - ukončený
                                                                ' 2. porovnání dle uvedeného kódu ADR

                                                                hlaska = Common.ClassFce.RtbStr(hlaska, "Stav případu", "UKC - ukončený – případ je ukončený (došel 3. díl RDPN)")

                                                            Case "STR"
                                                                hlaska = Common.ClassFce.RtbStr(hlaska, "Stav případu", "STR - stornovaný – případ byl v agendovém systému ČSSZ stornován")
                                                            Case Else
                                                                hlaska = Common.ClassFce.RtbStr(hlaska, "Stav případu", "neznámý")
                                                        End Select

                                                        hlaska &= "  -------------------------------------------------------------------" & vbNewLine

                                                    End With
                                                End If
                                            Next

                                        End If


                                    End With
                                Else
                                    hlaska = Common.ClassFce.RtbStr(hlaska, "Celkový počet záznamů", "0")
                                    hlaska &= "  -------------------------------------------------------------------" & vbNewLine
                                End If

                                ' Položky OdpovedHlavicka . 
                                'Verze libovolné služby.
                                hlaska = Common.ClassFce.RtbStr(hlaska, "Verze služby", .verzeSluzby)

                                ' Header fields echoed back by the service: the JEČ, the service
                                ' code, client identity and timing.
                                With .OdpovedHlavicka
                                    hlaska = Common.ClassFce.RtbStr(hlaska, "JEČ", .JednotneEvidencniCislo)
                                    hlaska = Common.ClassFce.RtbStr(hlaska, "Kód služby", .KodSluzby)

                                    ' KlientInfo is optional, so the whole identity block,
                                    ' including the client type, is skipped when it is missing.
                                    If Not IsNothing(.KlientInfo) Then
                                        With .KlientInfo

                                            hlaska = Common.ClassFce.RtbStr(hlaska, "Iden. dat.schránky", .IdentifikatorDatoveSchranky)
                                            hlaska = Common.ClassFce.RtbStr(hlaska, "Jméno uživatele", .JmenoUzivatele)
                                            hlaska = Common.ClassFce.RtbStr(hlaska, "Klient ID", .KlientId)

                                            With .OrganizaceInfo
                                                hlaska = Common.ClassFce.RtbStr(hlaska, "Číslo certifikátu", .CisloCertifikatu)
                                                hlaska = Common.ClassFce.RtbStr(hlaska, "IČO", .ICO)
                                                hlaska = Common.ClassFce.RtbStr(hlaska, "Název organizace", .NazevOrganizace)
                                                hlaska = Common.ClassFce.RtbStr(hlaska, "Variabilní symbol", .VariabilniSymbol)
                                            End With

                                            ' Maps the five known client-type enum values to their
                                            ' names; any other value is shown as "???".
                                            If .TypKlienta = DpnVratPripady.TypKlientaType.FO Then
                                                hlaska = Common.ClassFce.RtbStr(hlaska, "Typ klienta", "FO")
                                            ElseIf .TypKlienta = DpnVratPripady.TypKlientaType.OSVC Then
                                                hlaska = Common.ClassFce.RtbStr(hlaska, "Typ klienta", "OSVC")
                                            ElseIf .TypKlienta = DpnVratPripady.TypKlientaType.OVM Then
                                                hlaska = Common.ClassFce.RtbStr(hlaska, "Typ klienta", "OVM")
                                            ElseIf .TypKlienta = DpnVratPripady.TypKlientaType.PO Then
                                                hlaska = Common.ClassFce.RtbStr(hlaska, "Typ klienta", "PO")
                                            ElseIf .TypKlienta = DpnVratPripady.TypKlientaType.PZS Then
                                                hlaska = Common.ClassFce.RtbStr(hlaska, "Typ klienta", "PZS")
                                            Else
                                                hlaska = Common.ClassFce.RtbStr(hlaska, "Typ klienta", "???")
                                            End If

                                        End With
                                    End If

                                    With .OdpovedInfo
                                        ' 24-hour time, e.g. 14:05:09, so the response time reads
                                        ' unambiguously.
                                        hlaska = Common.ClassFce.RtbStr(hlaska, "Čas", .Cas.ToString("dd.MM.yyyy HH:mm:ss"))
                                        hlaska = Common.ClassFce.RtbStr(hlaska, "Odpověd ID", .OdpovedId)
                                        hlaska = Common.ClassFce.RtbStr(hlaska, "Požadavek ID", .PozadavekId)

                                    End With
                                End With

                                ' Shows the collected text under the service title, using the
                                ' colour chosen above: White on success, MistyRose otherwise.
                                Common.ClassFce.ShowFormRtbTest("vrať cizí případ dle čísla rozhodnutí ...", hlaska, ColorAnswerTmp)


                            End If

                        Else
                            'Odpovedi Q Info sekce - byla prazdná, nepodarilo se zpracovat
                            Common.ClassFce.Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVratCiziPripadDleCislaRozhodnuti_CSSZ")
                        End If

                    End With

                Else
                    'zadna odpoved z Q
                    Common.ClassFce.Zapis_Chyby_do_Answer_TMP("Z ČSSZ nedošla žádná odpověď.", "DpnVratCiziPripadDleCislaRozhodnuti_CSSZ")
                End If


            Else
                Common.ClassFce.Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně naplnit data ve Fill_IkreDpnVratCiziPripadDleCislaRozhodnuti.", "DpnVratCiziPripadDleCislaRozhodnuti_CSSZ")
            End If

        Catch ex As Exception
            ' Any exception, including a failed certificate lookup or a SOAP fault, is both logged
            ' and recorded as an error in Answer.tmp.
            Logger.Error(ex)
            Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "DpnVratCiziPripadDleCislaRozhodnuti_CSSZ")
        Finally
            ' A faulted WCF channel cannot be closed cleanly; Close would throw, so it is aborted
            ' to release its resources.
            If IkreDpnVratPripadyPortTypev1Client1.State = CommunicationState.Faulted Then
                IkreDpnVratPripadyPortTypev1Client1.Abort()
            Else
                Try
                    ' Close shuts the channel down gracefully and can itself throw, e.g. on a
                    ' timeout.
                    IkreDpnVratPripadyPortTypev1Client1.Close()
                Catch
                    ' Abort is the fallback that frees the channel whenever the graceful Close
                    ' fails.
                    IkreDpnVratPripadyPortTypev1Client1.Abort()
                End Try
            End If
        End Try

    End Sub

    '#####################################################################################
    '#####################################################################################

    'Služba : "vrať cizí případ dle čísla rozhodnutí" ......
    Public Shared Sub DpnVratCiziPripadDleCislaRozhodnuti()

        ' Steps must run in this order: delete the old Answer.tmp, have Generace_ fill the
        ' structure, confirm that DpnVratPripadDleCr.tmp exists, let Nacteni_ load it, and only
        ' then call the service. A failure at any step stops the chain there.
        Try

            'Načtení hodnot ze vstupního souboru a následné naplnění pomocné datové struktury.
            Dim myDpnVratPripadDleCislaRozhodnuti As New TypDpnVratPripadDleCislaRozhodnuti

            'Vymazání výstupního souboru.
            If Common.ClassFce.File_Kill(Common.ClassDekl.GCestaTemp & "Answer.tmp") Then

                'Načtení vstupního souboru.
                If (Generace_DpnVratPripadDleCislaRozhodnuti(myDpnVratPripadDleCislaRozhodnuti)) Then

                    'Kontrola existence vstupního souboru.
                    If Common.ClassFce.File_Exists(Common.ClassDekl.GCestaTemp & "DpnVratPripadDleCr.tmp") Then

                        ' If loading returns False, the service is not called and no further
                        ' record is written here.
                        If (Nacteni_DpnVratPripadDleCislaRozhodnuti(myDpnVratPripadDleCislaRozhodnuti)) Then

                            ' Although the parameter is ByRef, the _CSSZ method only reads the
                            ' structure, so its values are unchanged after the call.
                            DpnVratCiziPripadDleCislaRozhodnuti_CSSZ(myDpnVratPripadDleCislaRozhodnuti)

                        End If

                    Else
                        ' The input file is checked only after Generace_ succeeds, so this error
                        ' means Generace_ returned True but the file is still missing.
                        Common.ClassFce.Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'DpnVratPripadDleCr.tmp' !", "DpnVratCiziPripadDleCislaRozhodnuti")
                    End If

                End If

            Else
                ' If the old answer cannot be deleted, nothing else runs and this message is all
                ' that gets recorded.
                Common.ClassFce.Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat soubor:  'Answer.tmp' !", "DpnVratCiziPripadDleCislaRozhodnuti")
            End If

        Catch ex As Exception
            ' Unlike the service method, this Catch records the message without calling Logger.
            Common.ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "DpnVratCiziPripadDleCislaRozhodnuti")
        End Try

    End Sub

#End Region

End Class
End Namespace
