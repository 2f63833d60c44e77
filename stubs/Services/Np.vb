' Stand-in of the ČSSZ sickness-insurance (NP) web services that 002_MelvoVan's Np jobs call:
' IkreNpPripravPodani (the eight submission parts), IkreNpVratPodani (submissions, cases and their
' details) and IkreNpVratNeukonceneNp (unfinished cases). WCF ServiceHosts with BasicHttpBinding,
' security None, on http://127.0.0.1:Ports.Np/<service>, implementing the part's own contracts
' (linked from 002_MelvoVan/src). The submission service checks each part's required fields,
' numbers what it accepts and keeps it in memory; the query services answer from what it holds.
Imports System.ServiceModel
Imports System.Threading.Tasks
Imports System.Xml.Serialization
Imports P = Services.NpPripravPodani
Imports V = Services.NpVratPodani
Imports U = Services.NpVratNeukonceneNp

Public Class Np
    ''' <summary>One accepted submission: its number, part (TypPodaniNpType name), benefit kind and body.</summary>
    Friend Class Zaznam
        Public IdPodani As String
        Public Typ As String
        Public Druh As String
        Public Podani As P.PodaniAbstractNpType
        Public Osoba As P.PojistenecNpType
        Public Prijato As Date
    End Class

    ''' <summary>
    ''' Every accepted submission lives only in this process's memory, so all submissions, cases and
    ''' ids are lost when the stub stops. IdPodani is the record's position in this list, counting
    ''' from 1, so numbering restarts with each run and ids repeat across runs. ČSSZ, unlike this
    ''' stub, keeps its records when its services restart.
    ''' </summary>
    Friend Shared ReadOnly Zaznamy As New List(Of Zaznam)
    Private Shared _hosty As New List(Of ServiceHost)

    ''' <summary>Starter: one host per contract.</summary>
    Public Shared Sub Start(ByVal args As String())
        Otevri(GetType(PripravPodaniSluzba), GetType(P.IkreNpPripravPodaniPortTypev1), "NpPripravPodani")
        Otevri(GetType(VratPodaniSluzba), GetType(V.IkreNpVratPodaniPortTypev1), "NpVratPodani")
        Otevri(GetType(VratNeukonceneSluzba), GetType(U.IkreNpVratNeukonceneNpPortTypev1), "NpVratNeukonceneNp")
        Console.WriteLine("Np: http://" & Host & ":" & Ports.Np & "/NpPripravPodani, /NpVratPodani, /NpVratNeukonceneNp")
    End Sub

    Public Shared Sub Zastav()
        For Each h In _hosty
            h.Close()
        Next
        _hosty.Clear()
    End Sub

    Private Shared Sub Otevri(ByVal sluzba As Type, ByVal kontrakt As Type, ByVal cesta As String)
        Dim h As New ServiceHost(sluzba, New Uri("http://" & Host & ":" & Ports.Np & "/" & cesta))
        h.AddServiceEndpoint(kontrakt, New BasicHttpBinding(BasicHttpSecurityMode.None) With {.MaxReceivedMessageSize = 16000000, .HostNameComparisonMode = HostNameComparisonMode.Exact}, "")
        SoapPomoc.Otevri_Host(h)
        _hosty.Add(h)
    End Sub

    ''' <summary>Copies an object into the type of the same XML shape in another contract namespace.</summary>
    Friend Shared Function Prevest(ByVal o As Object, ByVal cil As Type) As Object
        If o Is Nothing Then Return Nothing
        Dim koren As New XmlRootAttribute("Prevod")
        Using ms As New MemoryStream()
            Call New XmlSerializer(o.GetType(), koren).Serialize(ms, o)
            ms.Position = 0
            Return New XmlSerializer(cil, koren).Deserialize(ms)
        End Using
    End Function

    ''' <summary>
    ''' The reply header: the request header echoed, OdpovedInfo with new ids and the transport status.
    ''' A missing header, or a KodSluzby other than the operation, is a CHYBA of the transport status.
    ''' </summary>
    Friend Shared Function Hlavicka(ByVal pozadavek As Object, ByVal operace As String, ByVal cil As Type, ByRef chyba As Boolean) As Object
        Dim h = CType(Prevest(pozadavek, GetType(P.IkreDpnOdpovedHlavickaType)), P.IkreDpnOdpovedHlavickaType)
        Dim popis As String = Nothing
        If h Is Nothing Then
            h = New P.IkreDpnOdpovedHlavickaType()
            popis = "Chybí PozadavekHlavicka."
        ElseIf h.KodSluzby <> operace Then
            popis = "KodSluzby '" & h.KodSluzby & "' neodpovídá operaci " & operace & "."
        End If
        chyba = popis IsNot Nothing
        h.OdpovedInfo = New P.OdpovedInfoType With {.Cas = Now, .PozadavekId = Guid.NewGuid().ToString(), .OdpovedId = Guid.NewGuid().ToString(),
            .Status = New P.StatusType With {.VysledekKod = If(chyba, P.StatusKodType.CHYBA, P.StatusKodType.OK)}}
        If chyba Then h.OdpovedInfo.Status.VysledekDetail = {New P.StatusTypeVysledekDetail With {.ChybaSubKod = P.ChybaSubKodType.NEVALIDNI_DATA, .Popis = popis}}
        Return Prevest(h, cil)
    End Function

    ''' <summary>The application status: OK, or CHYBA with one NEVALIDNI_DATA detail per message.</summary>
    Friend Shared Function Status(ByVal chyby As IEnumerable(Of String), ByVal cil As Type) As Object
        Dim s As New P.AplikacniStatusType With {.VysledekKod = If(chyby.Any(), P.AplikacniStatusKodType.CHYBA, P.AplikacniStatusKodType.OK)}
        If chyby.Any() Then s.VysledekDetail = chyby.Select(Function(c) New P.VysledekDetailType With {
            .ItemElementName = P.ItemChoiceType2.ChybaSubKod, .Item = "NEVALIDNI_DATA", .Popis = c}).ToArray()
        Return Prevest(s, cil)
    End Function

    ''' <summary>Person of a submission: the patient, the mother (PDP) or the child (PHDZD).</summary>
    Friend Shared Function Osoba(ByVal podani As Object) As P.PojistenecNpType
        If TypeOf podani Is P.PodaniPdpType Then Return podani.Pojistenka
        If TypeOf podani Is P.PodaniPhdzdType Then Return podani.Dite
        Return podani.OsetrovanaOsoba
    End Function

    Friend Shared Function RodneCislo(ByVal osoba As Object) As String
        If osoba Is Nothing OrElse TypeOf osoba.Item IsNot String Then Return Nothing
        Return osoba.Item
    End Function

    ''' <summary>The required fields of each part that the request lacks.</summary>
    Friend Shared Function Chybejici(ByVal typ As String, ByVal podani As Object) As List(Of String)
        Dim c As New List(Of String)
        If podani Is Nothing Then
            c.Add("Chybí Podani" & typ & ".")
            Return c
        End If
        If String.IsNullOrEmpty(podani.CisloRozhodnuti) Then c.Add("Chybí CisloRozhodnuti.")
        If podani.DatumVystaveni = Date.MinValue Then c.Add("Chybí DatumVystaveni.")
        If String.IsNullOrEmpty(podani.KodOssz) Then c.Add("Chybí KodOssz.")
        If podani.LekarVystavil Is Nothing OrElse String.IsNullOrEmpty(podani.LekarVystavil.Icpe) Then c.Add("Chybí LekarVystavil/Icpe.")
        Dim o = Osoba(podani)
        If o Is Nothing OrElse String.IsNullOrEmpty(o.Jmeno) OrElse String.IsNullOrEmpty(o.Prijmeni) OrElse o.Item Is Nothing Then
            c.Add("Chybí jméno, příjmení nebo rodné číslo pojištěnce.")
        End If
        Select Case typ
            Case "RPOP1", "RPOP2"
                If podani.UdajeOsetrovaniPece Is Nothing Then c.Add("Chybí UdajeOsetrovaniPece.")
                If podani.DatumOd = Date.MinValue Then c.Add("Chybí DatumOd.")
                If typ = "RPOP2" AndAlso podani.DatumDo = Date.MinValue Then c.Add("Chybí DatumDo.")
            Case "PTNP"
                If podani.DatumKeDni = Date.MinValue Then c.Add("Chybí DatumKeDni.")
            Case "HOLNP"
                If podani.Item Is Nothing AndAlso podani.ZmenaHospitalizace Is Nothing AndAlso podani.ZmenaDiagnozy Is Nothing Then c.Add("Chybí hlášená změna.")
            Case "RPDP1"
                If podani.AdresaOsetrovaneOsoby Is Nothing Then c.Add("Chybí AdresaOsetrovaneOsoby.")
                If podani.Item Is Nothing Then c.Add("Chybí Hospitalizace, InkurabilniStav nebo NavazujiciRozhodnuti.")
            Case "RPDP2"
                If podani.DatumDo = Date.MinValue Then c.Add("Chybí DatumDo.")
                If String.IsNullOrEmpty(podani.KodKonecneDiagnozy) Then c.Add("Chybí KodKonecneDiagnozy.")
            Case "PDP"
                If podani.Item = Date.MinValue Then c.Add("Chybí datum porodu.")
            Case "PHDZD"
                If podani.HospitalizaceDitete Is Nothing OrElse podani.HospitalizaceDitete.Length = 0 Then c.Add("Chybí HospitalizaceDitete.")
        End Select
        Return c
    End Function

    ''' <summary>The submissions of one decision, in the order received.</summary>
    Friend Shared Function Pripad(ByVal cisloRozhodnuti As String) As List(Of Zaznam)
        SyncLock Zaznamy
            Return Zaznamy.Where(Function(z) z.Podani.CisloRozhodnuti = cisloRozhodnuti).ToList()
        End SyncLock
    End Function

    ''' <summary>A case is finished once its RPOP2 or RPDP2 has come.</summary>
    Friend Shared Function Ukonceny(ByVal pripad As List(Of Zaznam)) As Boolean
        Return pripad.Any(Function(z) z.Typ = "RPOP2" OrElse z.Typ = "RPDP2")
    End Function

    ''' <summary>True for the IČPE of the doctor who sent the case's last submission.</summary>
    Friend Shared Function Aktivni(ByVal pripad As List(Of Zaznam), ByVal icpe As String) As Boolean
        Return pripad.Last().Podani.LekarVystavil.Icpe = icpe
    End Function

    ''' <summary>Takes one submission part: checks it, numbers and keeps it when it is complete.</summary>
    Friend Shared Function Prijmi(ByVal operace As String, ByVal telo As P.IkreDpnPozadavekAbstractType, ByVal podani As P.PodaniAbstractNpType) As P.IkreNpPripravPodaniRpdp1Response
        Dim typ = operace.Substring("IkreNpPripravPodani".Length).ToUpperInvariant()
        Dim odp As New P.IkreNpPripravPodaniOdpovedType With {.verzeSluzby = telo?.verzeSluzby}
        Dim chyba As Boolean
        odp.OdpovedHlavicka = Hlavicka(telo?.PozadavekHlavicka, operace, GetType(P.IkreDpnOdpovedHlavickaType), chyba)
        Dim chyby = If(chyba, New List(Of String), Chybejici(typ, podani))
        If chyba Then
            odp.AplikacniStatus = New P.AplikacniStatusType With {.VysledekKod = P.AplikacniStatusKodType.CHYBA}
        Else
            odp.AplikacniStatus = Status(chyby, GetType(P.AplikacniStatusType))
        End If
        If Not chyba AndAlso chyby.Count = 0 Then
            Dim z As New Zaznam With {.Typ = typ, .Podani = podani, .Osoba = Osoba(podani), .Prijato = Now}
            Dim dosud = Pripad(podani.CisloRozhodnuti)
            Select Case typ
                Case "RPOP1" : z.Druh = "N"
                Case "RPDP1" : z.Druh = "L"
                Case "PDP" : z.Druh = "M"
                Case "PHDZD" : z.Druh = "T"
                Case Else : z.Druh = If(dosud.Count > 0, dosud(0).Druh, If(typ = "RPDP2", "L", "N"))
            End Select
            SyncLock Zaznamy
                Zaznamy.Add(z)
                z.IdPodani = CStr(Zaznamy.Count)
            End SyncLock
            odp.OdpovedHlavicka.JednotneEvidencniCislo = Now.ToString("yyyy") & z.IdPodani.PadLeft(8, "0"c)
            odp.OdpovedData = New P.IkreNpPripravPodaniOdpovedDataType With {.IdPodani = z.IdPodani,
                .OznameniVysledku = "Podání " & typ & " č. " & z.IdPodani & " k rozhodnutí " & podani.CisloRozhodnuti & " bylo přijato."}
        End If
        Return New P.IkreNpPripravPodaniRpdp1Response(odp)
    End Function
End Class

''' <summary>IkreNpPripravPodani: every part goes through Np.Prijmi.</summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class PripravPodaniSluzba
    Implements P.IkreNpPripravPodaniPortTypev1

    Public Function Rpop1(ByVal r As P.IkreNpPripravPodaniRpop1Request) As P.IkreNpPripravPodaniRpdp1Response Implements P.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniRpop1
        Return Np.Prijmi("IkreNpPripravPodaniRpop1", r.IkreNpPripravPodaniRpop1, r.IkreNpPripravPodaniRpop1?.PozadavekData?.PodaniRpop1)
    End Function
    Public Function Rpop1Async(ByVal r As P.IkreNpPripravPodaniRpop1Request) As Task(Of P.IkreNpPripravPodaniRpdp1Response) Implements P.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniRpop1Async
        Return Task.FromResult(Rpop1(r))
    End Function
    Public Function Rpop2(ByVal r As P.IkreNpPripravPodaniRpop2Request) As P.IkreNpPripravPodaniRpdp1Response Implements P.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniRpop2
        Return Np.Prijmi("IkreNpPripravPodaniRpop2", r.IkreNpPripravPodaniRpop2, r.IkreNpPripravPodaniRpop2?.PozadavekData?.PodaniRpop2)
    End Function
    Public Function Rpop2Async(ByVal r As P.IkreNpPripravPodaniRpop2Request) As Task(Of P.IkreNpPripravPodaniRpdp1Response) Implements P.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniRpop2Async
        Return Task.FromResult(Rpop2(r))
    End Function
    Public Function PtNp(ByVal r As P.IkreNpPripravPodaniPtNpRequest) As P.IkreNpPripravPodaniRpdp1Response Implements P.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniPtNp
        Return Np.Prijmi("IkreNpPripravPodaniPtNp", r.IkreNpPripravPodaniPtNp, r.IkreNpPripravPodaniPtNp?.PozadavekData?.PodaniPtNp)
    End Function
    Public Function PtNpAsync(ByVal r As P.IkreNpPripravPodaniPtNpRequest) As Task(Of P.IkreNpPripravPodaniRpdp1Response) Implements P.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniPtNpAsync
        Return Task.FromResult(PtNp(r))
    End Function
    Public Function HolNp(ByVal r As P.IkreNpPripravPodaniHolNpRequest) As P.IkreNpPripravPodaniRpdp1Response Implements P.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniHolNp
        Return Np.Prijmi("IkreNpPripravPodaniHolNp", r.IkreNpPripravPodaniHolNp, r.IkreNpPripravPodaniHolNp?.PozadavekData?.PodaniHolNp)
    End Function
    Public Function HolNpAsync(ByVal r As P.IkreNpPripravPodaniHolNpRequest) As Task(Of P.IkreNpPripravPodaniRpdp1Response) Implements P.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniHolNpAsync
        Return Task.FromResult(HolNp(r))
    End Function
    Public Function Rpdp1(ByVal r As P.IkreNpPripravPodaniRpdp1Request) As P.IkreNpPripravPodaniRpdp1Response Implements P.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniRpdp1
        Return Np.Prijmi("IkreNpPripravPodaniRpdp1", r.IkreNpPripravPodaniRpdp1, r.IkreNpPripravPodaniRpdp1?.PozadavekData?.PodaniRpdp1)
    End Function
    Public Function Rpdp1Async(ByVal r As P.IkreNpPripravPodaniRpdp1Request) As Task(Of P.IkreNpPripravPodaniRpdp1Response) Implements P.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniRpdp1Async
        Return Task.FromResult(Rpdp1(r))
    End Function
    Public Function Rpdp2(ByVal r As P.IkreNpPripravPodaniRpdp2Request) As P.IkreNpPripravPodaniRpdp1Response Implements P.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniRpdp2
        Return Np.Prijmi("IkreNpPripravPodaniRpdp2", r.IkreNpPripravPodaniRpdp2, r.IkreNpPripravPodaniRpdp2?.PozadavekData?.PodaniRpdp2)
    End Function
    Public Function Rpdp2Async(ByVal r As P.IkreNpPripravPodaniRpdp2Request) As Task(Of P.IkreNpPripravPodaniRpdp1Response) Implements P.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniRpdp2Async
        Return Task.FromResult(Rpdp2(r))
    End Function
    Public Function Pdp(ByVal r As P.IkreNpPripravPodaniPdpRequest) As P.IkreNpPripravPodaniRpdp1Response Implements P.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniPdp
        Return Np.Prijmi("IkreNpPripravPodaniPdp", r.IkreNpPripravPodaniPdp, r.IkreNpPripravPodaniPdp?.PozadavekData?.PodaniPdp)
    End Function
    Public Function PdpAsync(ByVal r As P.IkreNpPripravPodaniPdpRequest) As Task(Of P.IkreNpPripravPodaniRpdp1Response) Implements P.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniPdpAsync
        Return Task.FromResult(Pdp(r))
    End Function
    Public Function Phdzd(ByVal r As P.IkreNpPripravPodaniPhdzdRequest) As P.IkreNpPripravPodaniRpdp1Response Implements P.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniPhdzd
        Return Np.Prijmi("IkreNpPripravPodaniPhdzd", r.IkreNpPripravPodaniPhdzd, r.IkreNpPripravPodaniPhdzd?.PozadavekData?.PodaniPhdzd)
    End Function
    Public Function PhdzdAsync(ByVal r As P.IkreNpPripravPodaniPhdzdRequest) As Task(Of P.IkreNpPripravPodaniRpdp1Response) Implements P.IkreNpPripravPodaniPortTypev1.IkreNpPripravPodaniPhdzdAsync
        Return Task.FromResult(Phdzd(r))
    End Function
End Class

''' <summary>IkreNpVratPodani: lists of submissions with their cases, and the detail of one of each.</summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class VratPodaniSluzba
    Implements V.IkreNpVratPodaniPortTypev1

    ''' <summary>Header and statuses of a reply; False when the header is wrong or chyby is not empty.</summary>
    Private Shared Function Zahlavi(ByVal odp As V.IkreDpnOdpovedAbstractType, ByVal pozadavek As V.IkreDpnPozadavekAbstractType, ByVal operace As String, ByVal chyby As List(Of String)) As Boolean
        Dim chyba As Boolean
        odp.verzeSluzby = pozadavek?.verzeSluzby
        odp.OdpovedHlavicka = Np.Hlavicka(pozadavek?.PozadavekHlavicka, operace, GetType(V.IkreDpnOdpovedHlavickaType), chyba)
        If chyba Then chyby.Clear() : chyby.Add("Požadavek nebyl zpracován.")
        If Not chyba AndAlso pozadavek?.GetType().GetProperty("PozadavekData").GetValue(pozadavek) Is Nothing Then chyby.Add("Chybí PozadavekData.")
        odp.AplikacniStatus = Np.Status(chyby, GetType(V.AplikacniStatusType))
        Return chyby.Count = 0
    End Function

    ''' <summary>Submissions that pass vyber and the type and kind filters, one page, with their cases.</summary>
    Private Shared Function Seznam(ByVal r As V.IkreDpnPozadavekAbstractType, ByVal operace As String, ByVal vyber As Func(Of Object, Np.Zaznam, Boolean)) As V.IkreNpVratPodaniDleIcpeResponse
        Dim odp As New V.IkreNpVratPodaniOdpovedType
        If Zahlavi(odp, r, operace, New List(Of String)) Then
            Dim d As Object = CObj(r).PozadavekData
            Dim typy As V.TypPodaniNpType() = d.TypPodani
            Dim druhy As V.DruhDavkyNpType() = If(d.GetType().GetProperty("DruhDavkyNp") Is Nothing, Nothing, d.DruhDavkyNp)
            Dim vse As List(Of Np.Zaznam)
            SyncLock Np.Zaznamy
                vse = Np.Zaznamy.Where(Function(z) vyber(d, z) AndAlso
                    (typy Is Nothing OrElse typy.Length = 0 OrElse typy.Any(Function(t) t.ToString() = z.Typ)) AndAlso
                    (druhy Is Nothing OrElse druhy.Length = 0 OrElse druhy.Any(Function(t) t.ToString() = z.Druh))).ToList()
            End SyncLock
            Dim s As V.StrankovaniType = d.Strankovani
            If s?.Trideni IsNot Nothing AndAlso s.Trideni.Atribut = "DATUMVYSTAVENI" Then
                vse = If(s.Trideni.Vzestupne, vse.OrderBy(Function(z) z.Podani.DatumVystaveni), vse.OrderByDescending(Function(z) z.Podani.DatumVystaveni)).ToList()
            End If
            Dim start = If(s Is Nothing OrElse Val(s.Start) < 1, 1, CInt(Val(s.Start)))
            Dim pocet = If(s Is Nothing OrElse Val(s.Pocet) < 1, vse.Count, CInt(Val(s.Pocet)))
            Dim strana = vse.Skip(start - 1).Take(pocet).ToList()
            odp.OdpovedData = New V.IkreNpVratPodaniVystupDataType With {.CelkovyPocetZaznamu = CStr(vse.Count),
                .PodaniNp = strana.Select(Function(z) New V.PodaniNpType With {.IdPodani = z.IdPodani,
                    .TypPodani = [Enum].Parse(GetType(V.TypPodaniNpType), z.Typ), .DruhDavkyNp = [Enum].Parse(GetType(V.DruhDavkyNpType), z.Druh),
                    .CisloRozhodnuti = z.Podani.CisloRozhodnuti, .RodneCislo = Np.RodneCislo(z.Osoba), .Jmeno = z.Osoba.Jmeno, .Prijmeni = z.Osoba.Prijmeni,
                    .StavPodani = "PRIJATO", .DatumVystaveni = z.Podani.DatumVystaveni, .DatumPrijeti = z.Prijato,
                    .OpravnePodani = If(z.Podani.OpravnePodani = P.PriznakType.A, V.PriznakType.A, V.PriznakType.N), .OpravnePodaniSpecified = True}).ToArray(),
                .PripadNp = strana.Select(Function(z) z.Podani.CisloRozhodnuti).Distinct().Select(Function(c) Np.Pripad(c)).Select(Function(pr) New V.PripadNpType With {
                    .DruhDavkyNp = [Enum].Parse(GetType(V.DruhDavkyNpType), pr(0).Druh), .CisloRozhodnuti = pr(0).Podani.CisloRozhodnuti,
                    .RodneCislo = Np.RodneCislo(pr(0).Osoba), .Jmeno = pr(0).Osoba.Jmeno, .Prijmeni = pr(0).Osoba.Prijmeni,
                    .StavPripadu = If(Np.Ukonceny(pr), "UKONCENY", "AKTIVNI")}).ToArray()}
        End If
        Return New V.IkreNpVratPodaniDleIcpeResponse(odp)
    End Function

    Public Function DleIcpe(ByVal r As V.IkreNpVratPodaniDleIcpeRequest) As V.IkreNpVratPodaniDleIcpeResponse Implements V.IkreNpVratPodaniPortTypev1.IkreNpVratPodaniDleIcpe
        Return Seznam(r.IkreNpVratPodaniDleIcpe, "IkreNpVratPodaniDleIcpe", Function(d, z) z.Podani.LekarVystavil.Icpe = d.Icpe)
    End Function
    Public Function DleIcpeAsync(ByVal r As V.IkreNpVratPodaniDleIcpeRequest) As Task(Of V.IkreNpVratPodaniDleIcpeResponse) Implements V.IkreNpVratPodaniPortTypev1.IkreNpVratPodaniDleIcpeAsync
        Return Task.FromResult(DleIcpe(r))
    End Function
    Public Function DleCislaRozhodnuti(ByVal r As V.IkreNpVratPodaniDleCislaRozhodnutiRequest) As V.IkreNpVratPodaniDleIcpeResponse Implements V.IkreNpVratPodaniPortTypev1.IkreNpVratPodaniDleCislaRozhodnuti
        Return Seznam(r.IkreNpVratPodaniDleCislaRozhodnuti, "IkreNpVratPodaniDleCislaRozhodnuti", Function(d, z) z.Podani.CisloRozhodnuti = d.CisloRozhodnuti)
    End Function
    Public Function DleCislaRozhodnutiAsync(ByVal r As V.IkreNpVratPodaniDleCislaRozhodnutiRequest) As Task(Of V.IkreNpVratPodaniDleIcpeResponse) Implements V.IkreNpVratPodaniPortTypev1.IkreNpVratPodaniDleCislaRozhodnutiAsync
        Return Task.FromResult(DleCislaRozhodnuti(r))
    End Function
    Public Function DleRc(ByVal r As V.IkreNpVratPodaniDleRcRequest) As V.IkreNpVratPodaniDleIcpeResponse Implements V.IkreNpVratPodaniPortTypev1.IkreNpVratPodaniDleRc
        Return Seznam(r.IkreNpVratPodaniDleRc, "IkreNpVratPodaniDleRc", Function(d, z) Np.RodneCislo(z.Osoba) = d.RodneCislo)
    End Function
    Public Function DleRcAsync(ByVal r As V.IkreNpVratPodaniDleRcRequest) As Task(Of V.IkreNpVratPodaniDleIcpeResponse) Implements V.IkreNpVratPodaniPortTypev1.IkreNpVratPodaniDleRcAsync
        Return Task.FromResult(DleRc(r))
    End Function

    Public Function DetailPodani(ByVal r As V.IkreNpVratDetailPodaniRequest) As V.IkreNpVratDetailPodaniResponse Implements V.IkreNpVratPodaniPortTypev1.IkreNpVratDetailPodani
        Dim odp As New V.IkreNpVratDetailPodaniOdpovedType
        Dim d = r.IkreNpVratDetailPodani?.PozadavekData
        Dim z As Np.Zaznam
        SyncLock Np.Zaznamy
            z = Np.Zaznamy.FirstOrDefault(Function(x) d IsNot Nothing AndAlso x.IdPodani = d.IdPodani)
        End SyncLock
        Dim chyby As New List(Of String)
        If d IsNot Nothing AndAlso z Is Nothing Then chyby.Add("Podání " & d.IdPodani & " neexistuje.")
        If Zahlavi(odp, r.IkreNpVratDetailPodani, "IkreNpVratDetailPodani", chyby) Then
            odp.OdpovedData = New V.IkreNpVratDetailPodaniVystupDataType With {
                .Item = Np.Prevest(z.Podani, GetType(V.PodaniNpType).Assembly.GetType(GetType(V.PodaniNpType).Namespace & "." & z.Podani.GetType().Name)),
                .AktivniIcpe = If(Np.Aktivni(Np.Pripad(z.Podani.CisloRozhodnuti), d.Icpe), V.PriznakType.A, V.PriznakType.N), .DatumPrijeti = z.Prijato,
                .StavZpracovani = New V.StavZpracovaniNpType With {.CasZmeny = z.Prijato, .StavPodani = "PRIJATO", .Poznamka = "Podání přijato ke zpracování."}}
        End If
        Return New V.IkreNpVratDetailPodaniResponse(odp)
    End Function
    Public Function DetailPodaniAsync(ByVal r As V.IkreNpVratDetailPodaniRequest) As Task(Of V.IkreNpVratDetailPodaniResponse) Implements V.IkreNpVratPodaniPortTypev1.IkreNpVratDetailPodaniAsync
        Return Task.FromResult(DetailPodani(r))
    End Function

    ''' <summary>The case as its opening submission tells it, with DatumDo from its end (RPOP2, RPDP2).</summary>
    Public Function DetailPripadu(ByVal r As V.IkreNpVratDetailPripaduRequest) As V.IkreNpVratDetailPripaduResponse Implements V.IkreNpVratPodaniPortTypev1.IkreNpVratDetailPripadu
        Dim odp As New V.IkreNpVratDetailPripaduOdpovedType
        Dim d = r.IkreNpVratDetailPripadu?.PozadavekData
        Dim pripad = If(d Is Nothing, New List(Of Np.Zaznam), Np.Pripad(d.CisloRozhodnuti))
        Dim chyby As New List(Of String)
        If d IsNot Nothing AndAlso pripad.Count = 0 Then chyby.Add("Případ " & d.CisloRozhodnuti & " neexistuje.")
        If Zahlavi(odp, r.IkreNpVratDetailPripadu, "IkreNpVratDetailPripadu", chyby) Then
            Dim prvni As Object = pripad(0).Podani
            Dim item As Object = Nothing
            If pripad(0).Druh = "N" Then
                item = New V.PripadRpopType With {.UdajeOsetrovaniPece = Np.Prevest(prvni.UdajeOsetrovaniPece, GetType(V.UdajeOsetrovaniPeceType)), .DatumOd = prvni.DatumOd}
            ElseIf pripad(0).Druh = "L" Then
                item = New V.PripadRpdpType With {.AdresaOsetrovaneOsoby = Np.Prevest(prvni.AdresaOsetrovaneOsoby, GetType(V.AdresaNpType))}
            End If
            Dim konec = pripad.FirstOrDefault(Function(z) z.Typ = "RPOP2" OrElse z.Typ = "RPDP2")
            If item IsNot Nothing Then
                item.KodOssz = prvni.KodOssz
                item.CisloRozhodnuti = prvni.CisloRozhodnuti
                item.LekarVystavil = Np.Prevest(prvni.LekarVystavil, GetType(V.LekarType))
                item.OsetrovanaOsoba = Np.Prevest(pripad(0).Osoba, GetType(V.PojistenecNpType))
                If konec IsNot Nothing Then
                    item.DatumDo = CObj(konec.Podani).DatumDo
                    item.DatumDoSpecified = True
                End If
            End If
            odp.OdpovedData = New V.IkreNpVratDetailPripaduVystupDataType With {.Item = item,
                .AktivniIcpe = If(Np.Aktivni(pripad, d.Icpe), V.PriznakType.A, V.PriznakType.N), .StavPripadu = If(Np.Ukonceny(pripad), "UKONCENY", "AKTIVNI")}
        End If
        Return New V.IkreNpVratDetailPripaduResponse(odp)
    End Function
    Public Function DetailPripaduAsync(ByVal r As V.IkreNpVratDetailPripaduRequest) As Task(Of V.IkreNpVratDetailPripaduResponse) Implements V.IkreNpVratPodaniPortTypev1.IkreNpVratDetailPripaduAsync
        Return Task.FromResult(DetailPripadu(r))
    End Function
End Class

''' <summary>IkreNpVratNeukonceneNp: the unfinished cases of one decision number or one birth number.</summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class VratNeukonceneSluzba
    Implements U.IkreNpVratNeukonceneNpPortTypev1

    Private Shared Function Neukoncene(ByVal r As U.IkreDpnPozadavekAbstractType, ByVal operace As String, ByVal vyber As Func(Of Np.Zaznam, Boolean)) As U.IkreNpVratNeukonceneNpDleRcResponse
        Dim odp As New U.IkreNpVratNeukonceneNpOdpovedType With {.verzeSluzby = r?.verzeSluzby}
        Dim chyba As Boolean
        odp.OdpovedHlavicka = Np.Hlavicka(r?.PozadavekHlavicka, operace, GetType(U.IkreDpnOdpovedHlavickaType), chyba)
        Dim chyby As New List(Of String)
        Dim d As Object = If(r Is Nothing, Nothing, CObj(r).PozadavekData)
        If chyba Then chyby.Add("Požadavek nebyl zpracován.") Else If d Is Nothing Then chyby.Add("Chybí PozadavekData.")
        odp.AplikacniStatus = Np.Status(chyby, GetType(U.AplikacniStatusType))
        If chyby.Count = 0 Then
            Dim cisla As List(Of String)
            SyncLock Np.Zaznamy
                cisla = Np.Zaznamy.Where(vyber).Select(Function(z) z.Podani.CisloRozhodnuti).Distinct().ToList()
            End SyncLock
            odp.OdpovedData = New U.IkreNpVratNeukonceneNpOdpovedDataType With {
                .Np = cisla.Select(Function(c) Np.Pripad(c)).Where(Function(pr) Not Np.Ukonceny(pr)).Select(Function(pr) New U.NpType With {
                    .CisloRozhodnuti = pr(0).Podani.CisloRozhodnuti, .AktivniIcpe = If(Np.Aktivni(pr, d.Icpe), U.PriznakType.A, U.PriznakType.N),
                    .OsetrovanaOsoba = Np.Prevest(pr(0).Osoba, GetType(U.PojistenecNpType))}).ToArray()}
        End If
        Return New U.IkreNpVratNeukonceneNpDleRcResponse(odp)
    End Function

    Public Function DleRc(ByVal r As U.IkreNpVratNeukonceneNpDleRcRequest) As U.IkreNpVratNeukonceneNpDleRcResponse Implements U.IkreNpVratNeukonceneNpPortTypev1.IkreNpVratNeukonceneNpDleRc
        Return Neukoncene(r.IkreNpVratNeukonceneNpDleRc, "IkreNpVratNeukonceneNpDleRc", Function(z) Np.RodneCislo(z.Osoba) = r.IkreNpVratNeukonceneNpDleRc.PozadavekData.RodneCislo)
    End Function
    Public Function DleRcAsync(ByVal r As U.IkreNpVratNeukonceneNpDleRcRequest) As Task(Of U.IkreNpVratNeukonceneNpDleRcResponse) Implements U.IkreNpVratNeukonceneNpPortTypev1.IkreNpVratNeukonceneNpDleRcAsync
        Return Task.FromResult(DleRc(r))
    End Function
    Public Function DleCislaRozhodnuti(ByVal r As U.IkreNpVratNeukonceneNpDleCislaRozhodnutiRequest) As U.IkreNpVratNeukonceneNpDleRcResponse Implements U.IkreNpVratNeukonceneNpPortTypev1.IkreNpVratNeukonceneNpDleCislaRozhodnuti
        Return Neukoncene(r.IkreNpVratNeukonceneNpDleCislaRozhodnuti, "IkreNpVratNeukonceneNpDleCislaRozhodnuti", Function(z) z.Podani.CisloRozhodnuti = r.IkreNpVratNeukonceneNpDleCislaRozhodnuti.PozadavekData.CisloRozhodnuti)
    End Function
    Public Function DleCislaRozhodnutiAsync(ByVal r As U.IkreNpVratNeukonceneNpDleCislaRozhodnutiRequest) As Task(Of U.IkreNpVratNeukonceneNpDleRcResponse) Implements U.IkreNpVratNeukonceneNpPortTypev1.IkreNpVratNeukonceneNpDleCislaRozhodnutiAsync
        Return Task.FromResult(DleCislaRozhodnuti(r))
    End Function
End Class
