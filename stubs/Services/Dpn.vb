' Stand-in of the ČSSZ sick-leave (e-neschopenka, DPN) B2B SOAP services that 002_MelvoVan calls:
' IkreDpnTestService, IkreDpnSpravaIcpe, IkreDpnPripravPodani, IkreDpnVratPodani, IkreDpnVratPripady,
' IkreDpnVratNeukonceneDpn, IkreDpnVratDetailPripadu, IkreDpnVratAdresuPojistence and
' IkreDpnVratZamestnavatelePojistence (DpnNotifikace has no job and is not hosted). One ServiceHost per
' contract on http://127.0.0.1:Ports.Dpn/<service>, BasicHttpBinding without security, implementing
' the contract interfaces of 002_MelvoVan's service folders (linked into this project).
' It keeps in memory the IČPE register, the accepted submissions (numbered: IdPodani, JEČ, request and
' answer ids) and the sick-leave cases they make, and answers the queries from them. The insured
' persons' addresses and employers come from a register file (DpnRegistr.txt, switch DPNREG), one
' record a line, ';' between fields, '#' starts a comment:
'   RČ;P;jméno;příjmení;titul před;titul za;datum narození (dd.MM.yyyy)
'   RČ;A;ulice;č.p.;č.o.;č.domu;část obce;městská část;obec;PSČ;kód státu;stát;typ adresy
'   RČ;Z;začátek;konec;druh činnosti;id zaměstnání;IČO;zaměstnavatel;VS;ulice;č.p.;č.o.;č.domu;část obce;městská část;obec;PSČ;kód státu;stát;typ adresy
' Missing or invalid data is answered with Status/AplikacniStatus CHYBA (ChybaSubKod, Popis).
Imports System.Globalization
Imports System.Reflection
Imports System.ServiceModel
Imports System.Threading.Tasks

''' <summary>
''' Start makes the register path absolute and opens one host per contract through Hostuj. Each
''' service class runs as a single instance taking concurrent calls, and its async methods only wrap
''' the synchronous ones in a finished task. Most operations run KontrolaHlavicky, read or change
''' the shared collections of DpnSluzby under Zamek, and end in Odpoved, which builds the header,
''' statuses and data and moves them into the contract's types through the reflective Kopie. A
''' submission goes through Prijmi, Kontrola and, unless it is a request, Zpracuj, so the case
''' changes before the Podani is stored. Zastav aborts the hosts and empties the collections, but
''' the DalsiCislo counter keeps counting.
''' </summary>
Public Class DpnSluzby
    Private Shared _hosty As New List(Of ServiceHost)
    Friend Shared RegistrSoubor As String = ""
    Friend Shared ReadOnly Zamek As New Object

    ' Stored data.
    Friend Class Podani
        Public IdPodani, Typ, Icpe, CisloRozhodnuti, RodneCislo, Jmeno, Prijmeni As String
        Public DatumVystaveni, DatumPrijeti As Date
        Public Opravne, Zpracovano As Boolean
        Public SpravcePojisteni As String
        Public Data As Object
    End Class

    Friend Class Pripad
        Public CisloRozhodnuti, Icpe, IcpeAktualni, NazevPzs, JmenoLekare, RodneCislo, Jmeno, Prijmeni, Titul As String
        Public KodSSZ, KodDiagnozy As String
        Public DatumVystaveni, DatumNeschopenOd As Date
        Public DatumPotvrzeniTrvani, DatumVystaveniPotvrzeni, DatumUkonceni, DatumVystaveniUkonceni As Date?
        Public Rdpn1 As DpnPripravPodani.PodaniRdpn1Type
        Public Adresa As Object
        Public Vychazky As Object
        Public LekarVystavil, LekarPotvrdil, LekarRozhodl, LekarAktualni As DpnPripravPodani.LekarType
        Public ReadOnly Property Ukonceny As Boolean
            Get
                Return DatumUkonceni.HasValue
            End Get
        End Property
    End Class

    Friend Shared Icpe As New Dictionary(Of String, DpnSpravaIcpe.RegistraceIcpeVystupType)
    Friend Shared Zneplatnene As New HashSet(Of String)
    Friend Shared Podani_ As New List(Of Podani)
    Friend Shared Pripady As New Dictionary(Of String, Pripad)
    Private Shared _cislo As Integer = 0

    ''' <summary>Starter: the register file follows the switch DPNREG, else .\DpnRegistr.txt.</summary>
    Public Shared Sub Start(ByVal args As String())
        Dim i = Array.FindIndex(args, Function(a) a.ToUpperInvariant() = "DPNREG")
        Start(If(i >= 0 AndAlso i + 1 < args.Length, args(i + 1), "DpnRegistr.txt"))
        Console.WriteLine("Dpn: http://" & Host & ":" & Ports.Dpn & "/<service>, register " & RegistrSoubor)
    End Sub

    Public Shared Sub Start(ByVal inRegistr As String)
        RegistrSoubor = Path.GetFullPath(inRegistr)
        Hostuj(GetType(DpnTestSluzba), GetType(DpnTestService.IkreDpnTestServicePortTypev1), "DpnTestService")
        Hostuj(GetType(DpnSpravaIcpeSluzba), GetType(DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1), "DpnSpravaIcpe")
        Hostuj(GetType(DpnPripravPodaniSluzba), GetType(DpnPripravPodani.IkreDpnPripravPodaniPortTypev1), "DpnPripravPodani")
        Hostuj(GetType(DpnVratPodaniSluzba), GetType(DpnVratPodani.IkreDpnVratPodaniPortTypev1), "DpnVratPodani")
        Hostuj(GetType(DpnVratPripadySluzba), GetType(DpnVratPripady.IkreDpnVratPripadyPortTypev1), "DpnVratPripady")
        Hostuj(GetType(DpnVratNeukonceneSluzba), GetType(DpnVratNeukoncene.IkreDpnVratNeukonceneDpnPortTypev1), "DpnVratNeukoncene")
        Hostuj(GetType(DpnVratDetailPripaduSluzba), GetType(DpnVratDetailPripadu.IkreDpnVratDetailPripaduPortTypev1), "DpnVratDetailPripadu")
        Hostuj(GetType(DpnVratAdresuPojistenceSluzba), GetType(DpnVratAdresuPojistence.IkreDpnVratAdresuPojistencePortTypev1), "DpnVratAdresuPojistence")
        Hostuj(GetType(DpnVratZamestnavatelePojistenceSluzba), GetType(DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistencePortTypev1), "DpnVratZamestnavatelePojistence")
    End Sub

    Private Shared Sub Hostuj(ByVal sluzba As Type, ByVal kontrakt As Type, ByVal cesta As String)
        Dim h As New ServiceHost(sluzba, New Uri("http://" & Host & ":" & Ports.Dpn & "/" & cesta))
        Dim binding As New BasicHttpBinding(BasicHttpSecurityMode.None) With {.MaxReceivedMessageSize = 64 * 1024 * 1024,
            .HostNameComparisonMode = HostNameComparisonMode.Exact}
        binding.ReaderQuotas.MaxStringContentLength = Integer.MaxValue
        binding.ReaderQuotas.MaxArrayLength = Integer.MaxValue
        h.AddServiceEndpoint(kontrakt, binding, "")
        SoapPomoc.Otevri_Host(h)
        _hosty.Add(h)
    End Sub

    ''' <summary>Closes the hosts and forgets all stored data.</summary>
    Public Shared Sub Zastav()
        For Each h In _hosty
            h.Abort()
        Next
        _hosty.Clear()
        SyncLock Zamek
            Icpe.Clear() : Zneplatnene.Clear() : Podani_.Clear() : Pripady.Clear()
        End SyncLock
    End Sub

    Friend Shared Function DalsiCislo() As Integer
        SyncLock Zamek
            _cislo += 1
            Return _cislo
        End SyncLock
    End Function

#Region "Copies between the twin types of the service namespaces"
    ''' <summary>
    ''' Copies src into a new object of type cil: the same-named properties, recursively; classes of
    ''' another namespace go to the type of the same name in cil's namespace, enums by member name.
    ''' </summary>
    Friend Shared Function Kopie(ByVal src As Object, ByVal cil As Type) As Object
        If src Is Nothing Then Return Nothing
        Dim t = src.GetType()
        If cil.IsEnum Then Return [Enum].Parse(cil, src.ToString())
        If t.IsPrimitive OrElse t Is GetType(String) OrElse t Is GetType(Date) OrElse t Is GetType(Decimal) OrElse t.IsEnum Then Return src
        If cil.IsArray Then
            Dim a = CType(src, Array)
            Dim r = Array.CreateInstance(cil.GetElementType(), a.Length)
            For i = 0 To a.Length - 1
                r.SetValue(Kopie(a.GetValue(i), cil.GetElementType()), i)
            Next
            Return r
        End If
        If cil Is GetType(Object) Then Return src
        Dim c = cil.Assembly.GetType(cil.Namespace & "." & t.Name)
        If c Is Nothing OrElse Not cil.IsAssignableFrom(c) Then c = cil
        Dim o = Activator.CreateInstance(c)
        For Each p In c.GetProperties()
            Dim q = t.GetProperty(p.Name)
            If p.CanWrite AndAlso q IsNot Nothing AndAlso q.CanRead AndAlso q.GetIndexParameters().Length = 0 Then
                Dim v = q.GetValue(src)
                If v IsNot Nothing Then
                    Try
                        p.SetValue(o, Kopie(v, p.PropertyType))
                    Catch ex As ArgumentException
                    End Try
                End If
            End If
        Next
        Return o
    End Function

    Friend Shared Function Kopie(Of T)(ByVal src As Object) As T
        Return CType(Kopie(src, GetType(T)), T)
    End Function
#End Region

#Region "Answers"
    ''' <summary>
    ''' One error of the answer: ChybaSubKod name (NEVALIDNI_DATA ...), application code, text; a
    ''' warning (Varovani) answers AplikacniStatus VAROVANI and still carries the data.
    ''' </summary>
    Friend Class Chyba
        Public SubKod, Kod, Popis As String
        Public Varovani As Boolean
        Public Sub New(ByVal inSubKod As String, ByVal inKod As String, ByVal inPopis As String, Optional ByVal inVarovani As Boolean = False)
            SubKod = inSubKod : Kod = inKod : Popis = inPopis : Varovani = inVarovani
        End Sub
    End Class

    Friend Shared Function ChybiUdaj(ByVal popis As String) As Chyba
        Return New Chyba("NEVALIDNI_DATA", "CHYBI_UDAJ", popis)
    End Function

    Friend Shared Function Nenalezeno(ByVal popis As String) As Chyba
        Return New Chyba("SPECIFIKACE_V_POPISU", "NENALEZENO", popis, True)
    End Function

    Friend Shared Function Neexistuje(ByVal popis As String) As Chyba
        Return New Chyba("SPECIFIKACE_V_POPISU", "NENALEZENO", popis)
    End Function

    ''' <summary>
    ''' Builds the answer T for the request body pozadavek: header echoing the request with the time,
    ''' request and answer ids and Status, the AplikacniStatus, and data when there is no error.
    ''' Invalid data (NEVALIDNI_DATA) fails Status too; other errors fail only AplikacniStatus.
    ''' </summary>
    Friend Shared Function Odpoved(Of T As New)(ByVal pozadavek As Object, ByVal chyba As Chyba, ByVal data As Object, Optional ByVal jec As String = Nothing) As T
        Dim o As Object = New T
        Dim hl As New DpnVratPripady.IkreDpnOdpovedHlavickaType
        Dim ph As Object = If(pozadavek Is Nothing, Nothing, pozadavek.PozadavekHlavicka)
        If ph IsNot Nothing Then
            hl.KodSluzby = ph.KodSluzby
            hl.PozadavekInfo = Kopie(Of DpnVratPripady.PozadavekInfoType)(ph.PozadavekInfo)
            hl.KlientInfo = Kopie(Of DpnVratPripady.KlientInfoType)(ph.KlientInfo)
        End If
        hl.JednotneEvidencniCislo = jec
        hl.OdpovedInfo = New DpnVratPripady.OdpovedInfoType With {.Cas = Now,
            .PozadavekId = DalsiCislo().ToString("D10"), .OdpovedId = DalsiCislo().ToString("D10"),
            .Status = New DpnVratPripady.StatusType With {.VysledekKod = DpnVratPripady.StatusKodType.OK}}
        Dim ast As New DpnVratPripady.AplikacniStatusType With {.VysledekKod = DpnVratPripady.AplikacniStatusKodType.OK}
        If chyba IsNot Nothing Then
            Console.WriteLine("Dpn: " & hl.KodSluzby & If(chyba.Varovani, " VAROVANI ", " CHYBA ") & chyba.Popis)
            If chyba.SubKod = "NEVALIDNI_DATA" Then
                hl.OdpovedInfo.Status.VysledekKod = DpnVratPripady.StatusKodType.CHYBA
                hl.OdpovedInfo.Status.VysledekDetail = {New DpnVratPripady.StatusTypeVysledekDetail With {
                    .ChybaSubKod = [Enum].Parse(GetType(DpnVratPripady.ChybaSubKodType), chyba.SubKod), .Popis = chyba.Popis}}
            End If
            ast.VysledekKod = If(chyba.Varovani, DpnVratPripady.AplikacniStatusKodType.VAROVANI, DpnVratPripady.AplikacniStatusKodType.CHYBA)
            ast.VysledekDetail = {New DpnVratPripady.VysledekDetailType With {.Item = chyba.Kod, .Popis = chyba.Popis,
                .ItemElementName = If(chyba.Varovani, DpnVratPripady.ItemChoiceType.VarovaniSubKod, DpnVratPripady.ItemChoiceType.ChybaSubKod)}}
        End If
        If pozadavek IsNot Nothing Then o.verzeSluzby = pozadavek.verzeSluzby
        Nastav(o, "OdpovedHlavicka", hl)
        Nastav(o, "AplikacniStatus", ast)
        If (chyba Is Nothing OrElse chyba.Varovani) AndAlso data IsNot Nothing Then Nastav(o, "OdpovedData", data)
        Return CType(o, T)
    End Function

    Private Shared Sub Nastav(ByVal o As Object, ByVal vlastnost As String, ByVal hodnota As Object)
        Dim p = o.GetType().GetProperty(vlastnost)
        p.SetValue(o, Kopie(hodnota, p.PropertyType))
    End Sub

    ''' <summary>Checks the request header: body, header, client (IČPE) and request info present.</summary>
    Friend Shared Function KontrolaHlavicky(ByVal pozadavek As Object) As Chyba
        If pozadavek Is Nothing Then Return ChybiUdaj("Chybí tělo požadavku.")
        If pozadavek.PozadavekHlavicka Is Nothing Then Return ChybiUdaj("Chybí PozadavekHlavicka.")
        If pozadavek.PozadavekHlavicka.KlientInfo Is Nothing OrElse String.IsNullOrEmpty(pozadavek.PozadavekHlavicka.KlientInfo.KlientId) Then Return ChybiUdaj("Chybí KlientInfo.KlientId (IČPE).")
        If pozadavek.PozadavekHlavicka.PozadavekInfo Is Nothing Then Return ChybiUdaj("Chybí PozadavekInfo.")
        If pozadavek.PozadavekData Is Nothing Then Return ChybiUdaj("Chybí PozadavekData.")
        Return Nothing
    End Function

    Friend Shared Function Prazdne(ByVal s As String) As Boolean
        Return String.IsNullOrWhiteSpace(s)
    End Function

    Friend Shared Function Cislice(ByVal s As String, ByVal delka As Integer) As Boolean
        Return s IsNot Nothing AndAlso s.Length = delka AndAlso s.All(AddressOf Char.IsDigit)
    End Function

    ''' <summary>Date of birth from a birth number of 9 or 10 digits; Nothing for any other value.</summary>
    Friend Shared Function DatumNarozeni(ByVal rc As String) As Date?
        If Not (Cislice(rc, 9) OrElse Cislice(rc, 10)) Then Return Nothing
        Dim rr = CInt(rc.Substring(0, 2)), mm = CInt(rc.Substring(2, 2)), dd = CInt(rc.Substring(4, 2))
        If mm > 70 Then mm -= 70 Else If mm > 50 Then mm -= 50 Else If mm > 20 Then mm -= 20
        Dim rok = If(rc.Length = 9 OrElse rr >= 54, 1900 + rr, 2000 + rr)
        If mm < 1 OrElse mm > 12 OrElse dd < 1 OrElse dd > Date.DaysInMonth(rok, mm) Then Return Nothing
        Return New Date(rok, mm, dd)
    End Function

    ''' <summary>Sorting (Trideni: property name, ascending) and paging (Strankovani: 1-based Start, Pocet).</summary>
    Friend Shared Function Stranka(Of T)(ByVal seznam As IEnumerable(Of T), ByVal strankovani As Object) As T()
        Dim r = seznam.ToList()
        If strankovani Is Nothing Then Return r.ToArray()
        If strankovani.Trideni IsNot Nothing AndAlso Not Prazdne(strankovani.Trideni.Atribut) Then
            Dim p = GetType(T).GetProperty(CStr(strankovani.Trideni.Atribut))
            If p IsNot Nothing Then
                r = r.OrderBy(Function(x) p.GetValue(x)).ToList()
                If Not CBool(strankovani.Trideni.Vzestupne) Then r.Reverse()
            End If
        End If
        Dim start, pocet As Integer
        If Not Integer.TryParse(strankovani.Start, start) OrElse start < 1 Then start = 1
        If Not Integer.TryParse(strankovani.Pocet, pocet) OrElse pocet < 0 Then pocet = r.Count
        Return r.Skip(start - 1).Take(pocet).ToArray()
    End Function

    ''' <summary>The IČPE is in the register and not invalidated.</summary>
    Friend Shared Function AktivniIcpe(ByVal cislo As String) As Boolean
        Return cislo IsNot Nothing AndAlso Icpe.ContainsKey(cislo) AndAlso Not Zneplatnene.Contains(cislo)
    End Function

    Friend Shared Function Priznak(Of T)(ByVal ano As Boolean) As T
        Return CType([Enum].Parse(GetType(T), If(ano, "A", "N")), T)
    End Function

    ''' <summary>Loads the insured person's record (P, A, Z lines) for rc from the register file.</summary>
    Friend Shared Function Registr(ByVal rc As String) As List(Of String())
        Dim r As New List(Of String())
        If Not File.Exists(RegistrSoubor) Then Return r
        For Each radek In File.ReadAllLines(RegistrSoubor, Encoding.UTF8)
            If radek.Trim() = "" OrElse radek.TrimStart().StartsWith("#") Then Continue For
            Dim pole = radek.Split(";"c)
            If pole.Length >= 2 AndAlso pole(0).Trim() = rc Then r.Add(pole.Select(Function(x) x.Trim()).ToArray())
        Next
        Return r
    End Function

    Friend Shared Function Datum(ByVal s As String) As Date?
        Dim d As Date
        If Date.TryParseExact(s, "dd.MM.yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
        Return Nothing
    End Function

    Friend Shared Function AdresaZRegistru(ByVal pole As String(), ByVal od As Integer) As DpnVratAdresuPojistence.AdresaUplnaType
        Dim h = Function(i As Integer) If(od + i < pole.Length AndAlso pole(od + i) <> "", pole(od + i), Nothing)
        Return New DpnVratAdresuPojistence.AdresaUplnaType With {.Ulice = h(0), .CisloPopisne = h(1), .CisloOrientacni = h(2),
            .CisloDomu = h(3), .NazevCastiObce = h(4), .NazevMestskeCasti = h(5), .NazevObce = h(6),
            .PostovniSmerovaciCislo = h(7), .KodStatu = h(8), .NazevStatu = h(9), .NazevTypuAdresy = h(10)}
    End Function
#End Region
End Class

''' <summary>Connection test: answers with the time the request came.</summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class DpnTestSluzba
    Implements DpnTestService.IkreDpnTestServicePortTypev1

    Public Function IkreDpnTestService(ByVal request As DpnTestService.IkreDpnTestServiceRequest) As DpnTestService.IkreDpnTestServiceResponse Implements DpnTestService.IkreDpnTestServicePortTypev1.IkreDpnTestService
        Dim prijato = Now
        Dim p = request.IkreDpnTestService
        Dim chyba As DpnSluzby.Chyba = Nothing
        If p Is Nothing OrElse p.PozadavekHlavicka Is Nothing Then chyba = DpnSluzby.ChybiUdaj("Chybí PozadavekHlavicka.")
        Dim data As New DpnTestService.IkrDpnTestServiceVystupDataType With {.Vysledek = "Požadavek přijat " & prijato.ToString("dd.MM.yyyy HH:mm:ss.fff")}
        Return New DpnTestService.IkreDpnTestServiceResponse With {.IkreDpnTestServiceOdpoved = DpnSluzby.Odpoved(Of DpnTestService.IkreDpnTestServiceOdpovedType)(p, chyba, data)}
    End Function

    Public Function IkreDpnTestServiceAsync(ByVal request As DpnTestService.IkreDpnTestServiceRequest) As Task(Of DpnTestService.IkreDpnTestServiceResponse) Implements DpnTestService.IkreDpnTestServicePortTypev1.IkreDpnTestServiceAsync
        Return Task.FromResult(IkreDpnTestService(request))
    End Function
End Class

''' <summary>IČPE register: creates (or updates) IČPE numbers, returns and invalidates them.</summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class DpnSpravaIcpeSluzba
    Implements DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1

    Public Function IkreDpnVytvorIcpe(ByVal request As DpnSpravaIcpe.IkreDpnVytvorIcpeRequest) As DpnSpravaIcpe.IkreDpnVytvorIcpeResponse Implements DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1.IkreDpnVytvorIcpe
        Dim p = request.IkreDpnVytvorIcpe
        Dim chyba = DpnSluzby.KontrolaHlavicky(p)
        Dim data As DpnSpravaIcpe.IkrDpnVytvorIcpeVystupDataType = Nothing
        If chyba Is Nothing Then
            Dim r = p.PozadavekData.RegistraceIcpe
            If r Is Nothing Then
                chyba = DpnSluzby.ChybiUdaj("Chybí RegistraceIcpe.")
            ElseIf Not DpnSluzby.Cislice(r.IcoPzs, 8) Then
                chyba = DpnSluzby.ChybiUdaj("IcoPzs musí mít 8 číslic.")
            ElseIf Not DpnSluzby.Cislice(r.IczPzs, 8) Then
                chyba = DpnSluzby.ChybiUdaj("IczPzs musí mít 8 číslic.")
            ElseIf DpnSluzby.Prazdne(r.NazevRegistrace) OrElse DpnSluzby.Prazdne(r.JmenoLekare) OrElse DpnSluzby.Prazdne(r.KodSSZ) Then
                chyba = DpnSluzby.ChybiUdaj("Chybí NazevRegistrace, JmenoLekare nebo KodSSZ.")
            ElseIf r.Adresa Is Nothing OrElse DpnSluzby.Prazdne(r.Adresa.NazevObce) Then
                chyba = DpnSluzby.ChybiUdaj("Chybí adresa pracoviště (NazevObce).")
            ElseIf Not DpnSluzby.Prazdne(r.Icpe) AndAlso Not DpnSluzby.Cislice(r.Icpe, 8) Then
                chyba = DpnSluzby.ChybiUdaj("Icpe musí mít 8 číslic.")
            Else
                SyncLock DpnSluzby.Zamek
                    Dim cislo = r.Icpe
                    Dim nove = Not DpnSluzby.Icpe.ContainsKey(cislo)
                    Dim z = DpnSluzby.Kopie(Of DpnSpravaIcpe.RegistraceIcpeVystupType)(r)
                    z.Icpe = cislo
                    z.hlavniIcpe = Not DpnSluzby.Icpe.Values.Any(Function(x) x.IcoPzs = r.IcoPzs AndAlso x.Icpe <> cislo)
                    z.hlavniIcpeSpecified = True
                    DpnSluzby.Icpe(cislo) = z
                    DpnSluzby.Zneplatnene.Remove(cislo)
                    data = New DpnSpravaIcpe.IkrDpnVytvorIcpeVystupDataType With {.Icpe = cislo,
                        .Vytvoreno = If(nove, DpnSpravaIcpe.PriznakType.A, DpnSpravaIcpe.PriznakType.N), .VytvorenoSpecified = True,
                        .Modifikovano = If(nove, DpnSpravaIcpe.PriznakType.N, DpnSpravaIcpe.PriznakType.A), .ModifikovanoSpecified = True}
                End SyncLock
            End If
        End If
        Return New DpnSpravaIcpe.IkreDpnVytvorIcpeResponse With {.IkreDpnVytvorIcpeOdpoved = DpnSluzby.Odpoved(Of DpnSpravaIcpe.IkreDpnVytvorIcpeOdpovedType)(p, chyba, data)}
    End Function

    Public Function IkreDpnVratIcpe(ByVal request As DpnSpravaIcpe.IkreDpnVratIcpeRequest) As DpnSpravaIcpe.IkreDpnVratIcpeResponse Implements DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1.IkreDpnVratIcpe
        Dim p = request.IkreDpnVratIcpe
        Dim chyba = DpnSluzby.KontrolaHlavicky(p)
        Dim data As DpnSpravaIcpe.IkrDpnVratIcpeVystupDataType = Nothing
        If chyba Is Nothing Then
            SyncLock DpnSluzby.Zamek
                Dim r = DpnSluzby.Icpe.Values.Where(Function(x) (DpnSluzby.Prazdne(p.PozadavekData.Icpe) OrElse x.Icpe = p.PozadavekData.Icpe) AndAlso
                                                        (DpnSluzby.Prazdne(p.PozadavekData.IcoPzs) OrElse x.IcoPzs = p.PozadavekData.IcoPzs) AndAlso
                                                        Not DpnSluzby.Zneplatnene.Contains(x.Icpe)).ToArray()
                If r.Length = 0 Then chyba = DpnSluzby.Nenalezeno("Zadanému IČPE/IČO neodpovídá žádná registrace.")
                data = New DpnSpravaIcpe.IkrDpnVratIcpeVystupDataType With {.RegistraceIcpe = r}
            End SyncLock
        End If
        Return New DpnSpravaIcpe.IkreDpnVratIcpeResponse With {.IkreDpnVratIcpeOdpoved = DpnSluzby.Odpoved(Of DpnSpravaIcpe.IkreDpnVratIcpeOdpovedType)(p, chyba, data)}
    End Function

    Public Function IkreDpnZneplatniIcpe(ByVal request As DpnSpravaIcpe.IkreDpnZneplatniIcpeRequest) As DpnSpravaIcpe.IkreDpnZneplatniIcpeResponse Implements DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1.IkreDpnZneplatniIcpe
        Dim p = request.IkreDpnZneplatniIcpe
        Dim chyba = DpnSluzby.KontrolaHlavicky(p)
        Dim data As DpnSpravaIcpe.IkrDpnZneplatniIcpeVystupDataType = Nothing
        If chyba Is Nothing Then
            SyncLock DpnSluzby.Zamek
                If Not DpnSluzby.AktivniIcpe(p.PozadavekData.Icpe) Then
                    chyba = DpnSluzby.Neexistuje("IČPE " & p.PozadavekData.Icpe & " není v registru.")
                Else
                    DpnSluzby.Zneplatnene.Add(p.PozadavekData.Icpe)
                    data = New DpnSpravaIcpe.IkrDpnZneplatniIcpeVystupDataType With {.Zneplatneno = DpnSpravaIcpe.PriznakType.A}
                End If
            End SyncLock
        End If
        Return New DpnSpravaIcpe.IkreDpnZneplatniIcpeResponse With {.IkreDpnZneplatniIcpeOdpoved = DpnSluzby.Odpoved(Of DpnSpravaIcpe.IkreDpnZneplatniIcpeOdpovedType)(p, chyba, data)}
    End Function

    Public Function IkreDpnVytvorIcpeAsync(ByVal request As DpnSpravaIcpe.IkreDpnVytvorIcpeRequest) As Task(Of DpnSpravaIcpe.IkreDpnVytvorIcpeResponse) Implements DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1.IkreDpnVytvorIcpeAsync
        Return Task.FromResult(IkreDpnVytvorIcpe(request))
    End Function

    Public Function IkreDpnVratIcpeAsync(ByVal request As DpnSpravaIcpe.IkreDpnVratIcpeRequest) As Task(Of DpnSpravaIcpe.IkreDpnVratIcpeResponse) Implements DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1.IkreDpnVratIcpeAsync
        Return Task.FromResult(IkreDpnVratIcpe(request))
    End Function

    Public Function IkreDpnZneplatniIcpeAsync(ByVal request As DpnSpravaIcpe.IkreDpnZneplatniIcpeRequest) As Task(Of DpnSpravaIcpe.IkreDpnZneplatniIcpeResponse) Implements DpnSpravaIcpe.IkreDpnSpravaIcpePortTypev1.IkreDpnZneplatniIcpeAsync
        Return Task.FromResult(IkreDpnZneplatniIcpe(request))
    End Function
End Class

''' <summary>
''' Submissions: checks the required fields of each part, numbers what it accepts (IdPodani, JEČ) and
''' keeps it; parts 1/3/4/5 (RDPN1, RDPN3, PTDPN, HOL) are processed into the case at once, the
''' patient's requests 11-14 (ZOLUSU, ZOLUSOU, ZUSPVY, ZPNPUS) stay unprocessed.
''' </summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class DpnPripravPodaniSluzba
    Implements DpnPripravPodani.IkreDpnPripravPodaniPortTypev1

    Private Shared Function Nevyplneno(ByVal d As Date) As Boolean
        Return d = Date.MinValue
    End Function

    Private Shared Function KontrolaPojistence(ByVal p As DpnPripravPodani.PojistenecDpnType) As DpnSluzby.Chyba
        If p Is Nothing OrElse DpnSluzby.Prazdne(p.Jmeno) OrElse DpnSluzby.Prazdne(p.Prijmeni) Then Return DpnSluzby.ChybiUdaj("Chybí jméno nebo příjmení pojištěnce.")
        If p.Item Is Nothing Then Return DpnSluzby.ChybiUdaj("Chybí rodné číslo (datum narození) pojištěnce.")
        Return Nothing
    End Function

    Private Shared Function KontrolaLekare(ByVal l As DpnPripravPodani.LekarType, ByVal co As String) As DpnSluzby.Chyba
        If l Is Nothing OrElse DpnSluzby.Prazdne(l.Icpe) OrElse DpnSluzby.Prazdne(l.JmenoLekare) Then Return DpnSluzby.ChybiUdaj("Chybí " & co & " (IČPE, jméno lékaře).")
        Return Nothing
    End Function

    ''' <summary>Checks one part against the stored cases; Nothing when it may be accepted.</summary>
    Private Shared Function Kontrola(ByVal typ As String, ByVal podani As DpnPripravPodani.PodaniAbstractType, ByRef pripad As DpnSluzby.Pripad) As DpnSluzby.Chyba
        If podani Is Nothing Then Return DpnSluzby.ChybiUdaj("Chybí Podani" & typ & ".")
        If DpnSluzby.Prazdne(podani.CisloRozhodnuti) Then Return DpnSluzby.ChybiUdaj("Chybí číslo rozhodnutí.")
        If DpnSluzby.Prazdne(podani.KodSSZ) Then Return DpnSluzby.ChybiUdaj("Chybí kód OSSZ (KodSSZ).")
        DpnSluzby.Pripady.TryGetValue(podani.CisloRozhodnuti, pripad)

        If TypeOf podani Is DpnPripravPodani.PodaniRdpn1Type Then
            Dim d = CType(podani, DpnPripravPodani.PodaniRdpn1Type)
            Dim opravne = d.OpravnePodani = DpnPripravPodani.PriznakType.A
            If pripad IsNot Nothing AndAlso Not opravne Then Return DpnSluzby.ChybiUdaj("Případ " & podani.CisloRozhodnuti & " již existuje.")
            If pripad Is Nothing AndAlso opravne Then Return DpnSluzby.Neexistuje("Opravné podání: případ " & podani.CisloRozhodnuti & " neexistuje.")
            Dim ch = KontrolaPojistence(d.Pojistenec)
            If ch IsNot Nothing Then Return ch
            If d.AdresaMistaPobytu Is Nothing OrElse DpnSluzby.Prazdne(d.AdresaMistaPobytu.NazevObce) Then Return DpnSluzby.ChybiUdaj("Chybí adresa místa pobytu.")
            Dim n = d.PracovniNeschopnost
            If n Is Nothing OrElse Nevyplneno(n.DatumNeschopenOd) OrElse Nevyplneno(n.DatumVystaveni) OrElse DpnSluzby.Prazdne(n.KodDiagnozy) Then Return DpnSluzby.ChybiUdaj("Chybí datum vystavení, začátek neschopnosti nebo diagnóza.")
            Return KontrolaLekare(n.LekarVystavil, "lékař, který vystavil")
        End If

        If pripad Is Nothing Then Return DpnSluzby.Neexistuje("Případ " & podani.CisloRozhodnuti & " neexistuje.")
        If TypeOf podani Is DpnPripravPodani.ZadostAbstractType Then
            Dim z = CType(podani, DpnPripravPodani.ZadostAbstractType)
            Dim ch = KontrolaPojistence(z.Pojistenec)
            If ch IsNot Nothing Then Return ch
            If DpnSluzby.Prazdne(z.DuvodZadosti) OrElse Nevyplneno(z.DatumVystaveni) Then Return DpnSluzby.ChybiUdaj("Chybí důvod nebo datum žádosti.")
            If TypeOf z Is DpnPripravPodani.PodaniZuspvyType AndAlso Nevyplneno(CType(z, DpnPripravPodani.PodaniZuspvyType).DatumVychazekOd) Then Return DpnSluzby.ChybiUdaj("Chybí začátek vycházek.")
            If TypeOf z Is DpnPripravPodani.PodaniZpnpusType AndAlso (Nevyplneno(CType(z, DpnPripravPodani.PodaniZpnpusType).DatumPobytuOd) OrElse CType(z, DpnPripravPodani.PodaniZpnpusType).Adresa Is Nothing) Then Return DpnSluzby.ChybiUdaj("Chybí začátek nebo adresa pobytu.")
            Return KontrolaLekare(z.LekarZazadal, "lékař, který žádá")
        End If

        Select Case typ
            Case "RDPN3"
                Dim d = CType(podani, DpnPripravPodani.PodaniRdpn3Type)
                Dim ch = KontrolaPojistence(d.Pojistenec)
                If ch IsNot Nothing Then Return ch
                If d.PracovniNeschopnost Is Nothing OrElse Nevyplneno(d.PracovniNeschopnost.DatumNeschopenDo) Then Return DpnSluzby.ChybiUdaj("Chybí datum ukončení neschopnosti.")
                Return KontrolaLekare(If(d.PracovniNeschopnost.LekarRozhodl, d.PracovniNeschopnost.LekarVystavil), "lékař, který rozhodl")
            Case "PTDPN"
                Dim d = CType(podani, DpnPripravPodani.PodaniPtdpnType)
                Dim ch = KontrolaPojistence(d.Pojistenec)
                If ch IsNot Nothing Then Return ch
                If d.PracovniNeschopnost Is Nothing OrElse Nevyplneno(d.PracovniNeschopnost.DatumVystaveniKeDni) Then Return DpnSluzby.ChybiUdaj("Chybí den, ke kterému se trvání potvrzuje.")
                Return KontrolaLekare(d.PracovniNeschopnost.LekarPotvrdil, "lékař, který potvrdil")
            Case "HOL"
                Dim d = CType(podani, DpnPripravPodani.PodaniHolType)
                Dim ch = KontrolaPojistence(d.Pojistenec)
                If ch IsNot Nothing Then Return ch
                If d.ZmenaMistaPobytu Is Nothing AndAlso d.ZmenaDiagnozy Is Nothing AndAlso d.PoruseniLecebnehoRezimu Is Nothing AndAlso d.PredaniDoPece Is Nothing AndAlso
                   d.PrevzetiDoPece Is Nothing AndAlso d.ZmenaVychazek Is Nothing AndAlso d.ZmenaHospitalizace Is Nothing Then Return DpnSluzby.ChybiUdaj("Hlášení neobsahuje žádnou změnu.")
                Return KontrolaLekare(d.LekarVystavil, "lékař, který hlásí")
        End Select
        Return Nothing
    End Function

    ''' <summary>Processes an accepted part of the doctor into its case.</summary>
    Private Shared Sub Zpracuj(ByVal icpe As String, ByVal podani As DpnPripravPodani.PodaniAbstractType, ByVal pripad As DpnSluzby.Pripad)
        If TypeOf podani Is DpnPripravPodani.PodaniRdpn1Type Then
            Dim d = CType(podani, DpnPripravPodani.PodaniRdpn1Type)
            Dim n = d.PracovniNeschopnost
            pripad = New DpnSluzby.Pripad With {.CisloRozhodnuti = d.CisloRozhodnuti, .Icpe = n.LekarVystavil.Icpe, .IcpeAktualni = n.LekarVystavil.Icpe,
                .NazevPzs = n.LekarVystavil.NazevPzs, .JmenoLekare = n.LekarVystavil.JmenoLekare, .RodneCislo = TryCast(d.Pojistenec.Item, String),
                .Jmeno = d.Pojistenec.Jmeno, .Prijmeni = d.Pojistenec.Prijmeni, .Titul = d.Pojistenec.Titul, .KodSSZ = d.KodSSZ,
                .KodDiagnozy = n.KodDiagnozy, .DatumVystaveni = n.DatumVystaveni, .DatumNeschopenOd = n.DatumNeschopenOd,
                .Rdpn1 = d, .Adresa = d.AdresaMistaPobytu, .Vychazky = n.Vychazky, .LekarVystavil = n.LekarVystavil, .LekarAktualni = n.LekarVystavil}
            DpnSluzby.Pripady(d.CisloRozhodnuti) = pripad
        ElseIf TypeOf podani Is DpnPripravPodani.PodaniRdpn3Type Then
            Dim n = CType(podani, DpnPripravPodani.PodaniRdpn3Type).PracovniNeschopnost
            pripad.DatumUkonceni = n.DatumNeschopenDo
            pripad.DatumVystaveniUkonceni = If(Nevyplneno(n.DatumVystaveniUkonceni), Today, n.DatumVystaveniUkonceni)
            pripad.LekarRozhodl = If(n.LekarRozhodl, n.LekarVystavil)
            If Not DpnSluzby.Prazdne(n.KodKonecneDiagnozy) Then pripad.KodDiagnozy = n.KodKonecneDiagnozy
        ElseIf TypeOf podani Is DpnPripravPodani.PodaniPtdpnType Then
            Dim n = CType(podani, DpnPripravPodani.PodaniPtdpnType).PracovniNeschopnost
            pripad.DatumPotvrzeniTrvani = n.DatumVystaveniKeDni
            pripad.DatumVystaveniPotvrzeni = If(Nevyplneno(n.DatumVystaveni), Today, n.DatumVystaveni)
            pripad.LekarPotvrdil = n.LekarPotvrdil
        ElseIf TypeOf podani Is DpnPripravPodani.PodaniHolType Then
            Dim d = CType(podani, DpnPripravPodani.PodaniHolType)
            If d.ZmenaDiagnozy IsNot Nothing AndAlso Not DpnSluzby.Prazdne(d.ZmenaDiagnozy.KodDiagnozy) Then pripad.KodDiagnozy = d.ZmenaDiagnozy.KodDiagnozy
            If d.ZmenaMistaPobytu IsNot Nothing Then pripad.Adresa = DpnSluzby.Kopie(Of DpnPripravPodani.AdresaDpnType)(d.ZmenaMistaPobytu)
            If d.ZmenaVychazek IsNot Nothing Then pripad.Vychazky = d.ZmenaVychazek
            If d.PrevzetiDoPece IsNot Nothing AndAlso d.PrevzetiDoPece.PrevzetiDoPece = DpnPripravPodani.PriznakType.A Then
                pripad.LekarAktualni = d.LekarVystavil
                pripad.IcpeAktualni = d.LekarVystavil.Icpe
            End If
        End If
    End Sub

    Private Shared Function Prijmi(ByVal typ As String, ByVal pozadavek As Object, ByVal podani As DpnPripravPodani.PodaniAbstractType) As DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response
        Dim chyba = DpnSluzby.KontrolaHlavicky(pozadavek)
        Dim data As DpnPripravPodani.IkrDpnPripravPodaniVystupDataType = Nothing
        Dim jec As String = Nothing
        If chyba Is Nothing Then
            SyncLock DpnSluzby.Zamek
                Dim icpe As String = pozadavek.PozadavekHlavicka.KlientInfo.KlientId
                Dim pripad As DpnSluzby.Pripad = Nothing
                chyba = Kontrola(typ, podani, pripad)
                If chyba Is Nothing Then
                    Dim zadost = TypeOf podani Is DpnPripravPodani.ZadostAbstractType
                    If Not zadost Then Zpracuj(icpe, podani, pripad)
                    pripad = DpnSluzby.Pripady(podani.CisloRozhodnuti)
                    Dim z As New DpnSluzby.Podani With {.IdPodani = (DpnSluzby.Podani_.Count + 1).ToString(), .Typ = typ, .Icpe = icpe,
                        .CisloRozhodnuti = podani.CisloRozhodnuti, .RodneCislo = pripad.RodneCislo, .Jmeno = pripad.Jmeno, .Prijmeni = pripad.Prijmeni,
                        .DatumVystaveni = Today, .DatumPrijeti = Now, .Zpracovano = Not zadost, .SpravcePojisteni = podani.SpravcePojisteni.ToString(), .Data = podani}
                    Dim opr = podani.GetType().GetProperty("OpravnePodani")
                    z.Opravne = opr IsNot Nothing AndAlso opr.GetValue(podani).ToString() = "A"
                    Dim dv = podani.GetType().GetProperty("DatumVystaveni")
                    If dv IsNot Nothing Then z.DatumVystaveni = CDate(dv.GetValue(podani))
                    If podani.GetType().GetProperty("PracovniNeschopnost") IsNot Nothing Then
                        Dim n = podani.GetType().GetProperty("PracovniNeschopnost").GetValue(podani)
                        If n IsNot Nothing AndAlso n.DatumVystaveni <> Date.MinValue Then z.DatumVystaveni = n.DatumVystaveni
                    End If
                    DpnSluzby.Podani_.Add(z)
                    jec = Now.ToString("yyyyMMdd") & z.IdPodani.PadLeft(8, "0"c)
                    data = New DpnPripravPodani.IkrDpnPripravPodaniVystupDataType With {.IdPodani = z.IdPodani,
                        .OznameniVysledku = "Podání " & typ & " k rozhodnutí " & z.CisloRozhodnuti & " bylo přijato" & If(zadost, " a čeká na zpracování.", " a zpracováno.")}
                    Console.WriteLine("Dpn: " & data.OznameniVysledku)
                End If
            End SyncLock
        End If
        Return New DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response With {.IkreDpnPripravPodaniOdpoved = DpnSluzby.Odpoved(Of DpnPripravPodani.IkreDpnPripravPodaniOdpovedType)(pozadavek, chyba, data, jec)}
    End Function

    Private Shared Function Data(Of T)(ByVal pozadavek As Object, ByVal vlastnost As String) As T
        If pozadavek Is Nothing OrElse pozadavek.PozadavekData Is Nothing Then Return Nothing
        Return CType(CallByName(pozadavek.PozadavekData, vlastnost, CallType.Get), T)
    End Function

    Public Function IkreDpnPripravPodaniRdpn1(ByVal request As DpnPripravPodani.IkreDpnPripravPodaniRdpn1Request) As DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response Implements DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniRdpn1
        Return Prijmi("RDPN1", request.IkreDpnPripravPodaniRdpn1, Data(Of DpnPripravPodani.PodaniAbstractType)(request.IkreDpnPripravPodaniRdpn1, "PodaniRdpn1"))
    End Function

    Public Function IkreDpnPripravPodaniRdpn3(ByVal request As DpnPripravPodani.IkreDpnPripravPodaniRdpn3Request) As DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response Implements DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniRdpn3
        Return Prijmi("RDPN3", request.IkreDpnPripravPodaniRdpn3, Data(Of DpnPripravPodani.PodaniAbstractType)(request.IkreDpnPripravPodaniRdpn3, "PodaniRdpn3"))
    End Function

    Public Function IkreDpnPripravPodaniPtdpn(ByVal request As DpnPripravPodani.IkreDpnPripravPodaniPtdpnRequest) As DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response Implements DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniPtdpn
        Return Prijmi("PTDPN", request.IkreDpnPripravPodaniPtdpn, Data(Of DpnPripravPodani.PodaniAbstractType)(request.IkreDpnPripravPodaniPtdpn, "PodaniPtdpn"))
    End Function

    Public Function IkreDpnPripravPodaniHol(ByVal request As DpnPripravPodani.IkreDpnPripravPodaniHolRequest) As DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response Implements DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniHol
        Return Prijmi("HOL", request.IkreDpnPripravPodaniHol, Data(Of DpnPripravPodani.PodaniAbstractType)(request.IkreDpnPripravPodaniHol, "PodaniHol"))
    End Function

    Public Function IkreDpnPripravPodaniZolusu(ByVal request As DpnPripravPodani.IkreDpnPripravPodaniZolusuRequest) As DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response Implements DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniZolusu
        Return Prijmi("ZOLUSU", request.IkreDpnPripravPodaniZolusu, Data(Of DpnPripravPodani.PodaniAbstractType)(request.IkreDpnPripravPodaniZolusu, "PodaniZolusu"))
    End Function

    Public Function IkreDpnPripravPodaniZolusou(ByVal request As DpnPripravPodani.IkreDpnPripravPodaniZolusouRequest) As DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response Implements DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniZolusou
        Return Prijmi("ZOLUSOU", request.IkreDpnPripravPodaniZolusou, Data(Of DpnPripravPodani.PodaniAbstractType)(request.IkreDpnPripravPodaniZolusou, "PodaniZolusou"))
    End Function

    Public Function IkreDpnPripravPodaniZuspvy(ByVal request As DpnPripravPodani.IkreDpnPripravPodaniZuspvyRequest) As DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response Implements DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniZuspvy
        Return Prijmi("ZUSPVY", request.IkreDpnPripravPodaniZuspvy, Data(Of DpnPripravPodani.PodaniAbstractType)(request.IkreDpnPripravPodaniZuspvy, "PodaniZuspvy"))
    End Function

    Public Function IkreDpnPripravPodaniZpnpus(ByVal request As DpnPripravPodani.IkreDpnPripravPodaniZpnpusRequest) As DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response Implements DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniZpnpus
        Return Prijmi("ZPNPUS", request.IkreDpnPripravPodaniZpnpus, Data(Of DpnPripravPodani.PodaniAbstractType)(request.IkreDpnPripravPodaniZpnpus, "PodaniZpnpus"))
    End Function

    Public Function IkreDpnPripravPodaniRdpn1Async(ByVal request As DpnPripravPodani.IkreDpnPripravPodaniRdpn1Request) As Task(Of DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response) Implements DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniRdpn1Async
        Return Task.FromResult(IkreDpnPripravPodaniRdpn1(request))
    End Function

    Public Function IkreDpnPripravPodaniRdpn3Async(ByVal request As DpnPripravPodani.IkreDpnPripravPodaniRdpn3Request) As Task(Of DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response) Implements DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniRdpn3Async
        Return Task.FromResult(IkreDpnPripravPodaniRdpn3(request))
    End Function

    Public Function IkreDpnPripravPodaniPtdpnAsync(ByVal request As DpnPripravPodani.IkreDpnPripravPodaniPtdpnRequest) As Task(Of DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response) Implements DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniPtdpnAsync
        Return Task.FromResult(IkreDpnPripravPodaniPtdpn(request))
    End Function

    Public Function IkreDpnPripravPodaniHolAsync(ByVal request As DpnPripravPodani.IkreDpnPripravPodaniHolRequest) As Task(Of DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response) Implements DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniHolAsync
        Return Task.FromResult(IkreDpnPripravPodaniHol(request))
    End Function

    Public Function IkreDpnPripravPodaniZolusuAsync(ByVal request As DpnPripravPodani.IkreDpnPripravPodaniZolusuRequest) As Task(Of DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response) Implements DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniZolusuAsync
        Return Task.FromResult(IkreDpnPripravPodaniZolusu(request))
    End Function

    Public Function IkreDpnPripravPodaniZolusouAsync(ByVal request As DpnPripravPodani.IkreDpnPripravPodaniZolusouRequest) As Task(Of DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response) Implements DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniZolusouAsync
        Return Task.FromResult(IkreDpnPripravPodaniZolusou(request))
    End Function

    Public Function IkreDpnPripravPodaniZuspvyAsync(ByVal request As DpnPripravPodani.IkreDpnPripravPodaniZuspvyRequest) As Task(Of DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response) Implements DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniZuspvyAsync
        Return Task.FromResult(IkreDpnPripravPodaniZuspvy(request))
    End Function

    Public Function IkreDpnPripravPodaniZpnpusAsync(ByVal request As DpnPripravPodani.IkreDpnPripravPodaniZpnpusRequest) As Task(Of DpnPripravPodani.IkreDpnPripravPodaniRdpn1Response) Implements DpnPripravPodani.IkreDpnPripravPodaniPortTypev1.IkreDpnPripravPodaniZpnpusAsync
        Return Task.FromResult(IkreDpnPripravPodaniZpnpus(request))
    End Function
End Class

''' <summary>Submissions by IČPE, by birth number, of a case, and the detail of one submission.</summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class DpnVratPodaniSluzba
    Implements DpnVratPodani.IkreDpnVratPodaniPortTypev1

    ''' <summary>The stored submissions that pass filtr and the request's TypPodani, SpravcePojisteni and BezPripadu, as one page.</summary>
    Private Shared Function Seznam(ByVal p As Object, ByVal chyba As DpnSluzby.Chyba, ByVal filtr As Func(Of DpnSluzby.Podani, Boolean)) As DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse
        Dim data As DpnVratPodani.IkrDpnVratPodaniVystupDataType = Nothing
        If chyba Is Nothing Then
            Dim d = p.PozadavekData
            Dim typy = If(d.TypPodani Is Nothing, New List(Of String), CType(d.TypPodani, Array).Cast(Of Object).Select(Function(x) x.ToString()).ToList())
            Dim spravci = If(d.SpravcePojisteni Is Nothing, New List(Of String), CType(d.SpravcePojisteni, Array).Cast(Of Object).Select(Function(x) x.ToString()).ToList())
            Dim bezPripadu = d.GetType().GetProperty("BezPripaduSpecified") IsNot Nothing AndAlso d.BezPripaduSpecified AndAlso d.BezPripadu
            SyncLock DpnSluzby.Zamek
                Dim vyber = DpnSluzby.Podani_.Where(Function(x) filtr(x) AndAlso (typy.Count = 0 OrElse typy.Contains(x.Typ)) AndAlso
                                                         (spravci.Count = 0 OrElse spravci.Contains(x.SpravcePojisteni)) AndAlso (Not bezPripadu OrElse Not x.Zpracovano)).
                    Select(Function(x) New DpnVratPodani.PodaniDpnType With {.IdPodani = x.IdPodani,
                        .TypPodani = [Enum].Parse(GetType(DpnVratPodani.TypPodaniDpnType), x.Typ), .CisloRozhodnuti = x.CisloRozhodnuti,
                        .RodneCislo = x.RodneCislo, .Jmeno = x.Jmeno, .Prijmeni = x.Prijmeni, .StavPodani = If(x.Zpracovano, "ZPRACOVANO", "PRIJATO"),
                        .DatumVystaveni = x.DatumVystaveni, .DatumPrijeti = x.DatumPrijeti, .DatumPrijetiSpecified = True,
                        .OpravnePodani = DpnSluzby.Priznak(Of DpnVratPodani.PriznakType)(x.Opravne), .OpravnePodaniSpecified = True}).ToList()
                data = New DpnVratPodani.IkrDpnVratPodaniVystupDataType With {.CelkovyPocetZaznamu = vyber.Count.ToString(), .PodaniDpn = DpnSluzby.Stranka(vyber, d.Strankovani)}
            End SyncLock
        End If
        Return New DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse With {.IkreDpnVratPodaniOdpoved = DpnSluzby.Odpoved(Of DpnVratPodani.IkreDpnVratPodaniOdpovedType)(p, chyba, data)}
    End Function

    Public Function IkreDpnVratPodaniDleIcpe(ByVal request As DpnVratPodani.IkreDpnVratPodaniDleIcpeRequest) As DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse Implements DpnVratPodani.IkreDpnVratPodaniPortTypev1.IkreDpnVratPodaniDleIcpe
        Dim p = request.IkreDpnVratPodaniDleIcpe
        Dim chyba = DpnSluzby.KontrolaHlavicky(p)
        If chyba Is Nothing AndAlso Not DpnSluzby.Cislice(p.PozadavekData.Icpe, 8) Then chyba = DpnSluzby.ChybiUdaj("Icpe musí mít 8 číslic.")
        Return Seznam(p, chyba, Function(x) x.Icpe = p.PozadavekData.Icpe)
    End Function

    Public Function IkreDpnVratPodaniDleRc(ByVal request As DpnVratPodani.IkreDpnVratPodaniDleRcRequest) As DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse Implements DpnVratPodani.IkreDpnVratPodaniPortTypev1.IkreDpnVratPodaniDleRc
        Dim p = request.IkreDpnVratPodaniDleRc
        Dim chyba = DpnSluzby.KontrolaHlavicky(p)
        If chyba Is Nothing AndAlso DpnSluzby.Prazdne(p.PozadavekData.RodneCislo) Then chyba = DpnSluzby.ChybiUdaj("Chybí rodné číslo.")
        Return Seznam(p, chyba, Function(x) x.RodneCislo = p.PozadavekData.RodneCislo AndAlso (DpnSluzby.Prazdne(p.PozadavekData.Icpe) OrElse x.Icpe = p.PozadavekData.Icpe))
    End Function

    Public Function IkreDpnVratPodaniPripadu(ByVal request As DpnVratPodani.IkreDpnVratPodaniPripaduRequest) As DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse Implements DpnVratPodani.IkreDpnVratPodaniPortTypev1.IkreDpnVratPodaniPripadu
        Dim p = request.IkreDpnVratPodaniPripadu
        Dim chyba = DpnSluzby.KontrolaHlavicky(p)
        If chyba Is Nothing AndAlso DpnSluzby.Prazdne(p.PozadavekData.CisloRozhodnuti) Then chyba = DpnSluzby.ChybiUdaj("Chybí číslo rozhodnutí.")
        If chyba Is Nothing AndAlso Not DpnSluzby.Pripady.ContainsKey(p.PozadavekData.CisloRozhodnuti) Then chyba = DpnSluzby.Nenalezeno("Případ " & p.PozadavekData.CisloRozhodnuti & " neexistuje.")
        Return Seznam(p, chyba, Function(x) x.CisloRozhodnuti = p.PozadavekData.CisloRozhodnuti)
    End Function

    Public Function IkreDpnVratDetailPodani(ByVal request As DpnVratPodani.IkreDpnVratDetailPodaniRequest) As DpnVratPodani.IkreDpnVratDetailPodaniResponse Implements DpnVratPodani.IkreDpnVratPodaniPortTypev1.IkreDpnVratDetailPodani
        Dim p = request.IkreDpnVratDetailPodani
        Dim chyba = DpnSluzby.KontrolaHlavicky(p)
        Dim data As DpnVratPodani.IkrDpnVratDetailPodaniVystupDataType = Nothing
        If chyba Is Nothing AndAlso DpnSluzby.Prazdne(p.PozadavekData.IdPodani) Then chyba = DpnSluzby.ChybiUdaj("Chybí IdPodani.")
        If chyba Is Nothing Then
            SyncLock DpnSluzby.Zamek
                Dim z = DpnSluzby.Podani_.FirstOrDefault(Function(x) x.IdPodani = p.PozadavekData.IdPodani)
                If z Is Nothing Then
                    chyba = DpnSluzby.Nenalezeno("Podání " & p.PozadavekData.IdPodani & " neexistuje.")
                ElseIf Not DpnSluzby.Prazdne(p.PozadavekData.Icpe) AndAlso z.Icpe <> p.PozadavekData.Icpe Then
                    chyba = New DpnSluzby.Chyba("NENI_OPRAVNENI", "CIZI_PODANI", "Podání " & z.IdPodani & " nepodalo IČPE " & p.PozadavekData.Icpe & ".")
                Else
                    data = New DpnVratPodani.IkrDpnVratDetailPodaniVystupDataType With {
                        .Item = DpnSluzby.Kopie(Of DpnVratPodani.PodaniAbstractType)(z.Data),
                        .AktivniIcpe = DpnSluzby.Priznak(Of DpnVratPodani.PriznakType)(DpnSluzby.AktivniIcpe(z.Icpe)), .AktivniIcpeSpecified = True,
                        .DatumPrijeti = z.DatumPrijeti, .DatumPrijetiSpecified = True}
                End If
            End SyncLock
        End If
        Return New DpnVratPodani.IkreDpnVratDetailPodaniResponse With {.IkreDpnVratDetailPodaniOdpoved = DpnSluzby.Odpoved(Of DpnVratPodani.IkreDpnVratDetailPodaniOdpovedType)(p, chyba, data)}
    End Function

    Public Function IkreDpnVratPodaniDleIcpeAsync(ByVal request As DpnVratPodani.IkreDpnVratPodaniDleIcpeRequest) As Task(Of DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse) Implements DpnVratPodani.IkreDpnVratPodaniPortTypev1.IkreDpnVratPodaniDleIcpeAsync
        Return Task.FromResult(IkreDpnVratPodaniDleIcpe(request))
    End Function

    Public Function IkreDpnVratPodaniDleRcAsync(ByVal request As DpnVratPodani.IkreDpnVratPodaniDleRcRequest) As Task(Of DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse) Implements DpnVratPodani.IkreDpnVratPodaniPortTypev1.IkreDpnVratPodaniDleRcAsync
        Return Task.FromResult(IkreDpnVratPodaniDleRc(request))
    End Function

    Public Function IkreDpnVratPodaniPripaduAsync(ByVal request As DpnVratPodani.IkreDpnVratPodaniPripaduRequest) As Task(Of DpnVratPodani.IkreDpnVratPodaniDleIcpeResponse) Implements DpnVratPodani.IkreDpnVratPodaniPortTypev1.IkreDpnVratPodaniPripaduAsync
        Return Task.FromResult(IkreDpnVratPodaniPripadu(request))
    End Function

    Public Function IkreDpnVratDetailPodaniAsync(ByVal request As DpnVratPodani.IkreDpnVratDetailPodaniRequest) As Task(Of DpnVratPodani.IkreDpnVratDetailPodaniResponse) Implements DpnVratPodani.IkreDpnVratPodaniPortTypev1.IkreDpnVratDetailPodaniAsync
        Return Task.FromResult(IkreDpnVratDetailPodani(request))
    End Function
End Class

''' <summary>Cases: own by IČPE or birth number, other doctors' by birth number, one by decision number.</summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class DpnVratPripadySluzba
    Implements DpnVratPripady.IkreDpnVratPripadyPortTypev1

    Friend Shared Function Vlastni(ByVal x As DpnSluzby.Pripad, ByVal icpe As String) As Boolean
        Return x.Icpe = icpe OrElse x.IcpeAktualni = icpe
    End Function

    ''' <summary>
    ''' The cases that pass filtr, as one page. BezPodani True leaves out the cases that have
    ''' unprocessed submissions; NeukoncenyPripad True keeps only the unfinished ones.
    ''' </summary>
    Private Shared Function Seznam(ByVal p As Object, ByVal chyba As DpnSluzby.Chyba, ByVal filtr As Func(Of DpnSluzby.Pripad, Boolean), ByVal jeden As Boolean) As DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse
        Dim data As DpnVratPripady.IkrDpnVratPripadyVystupDataType = Nothing
        If chyba Is Nothing Then
            Dim d = p.PozadavekData
            Dim t = d.GetType()
            Dim bezPodani = t.GetProperty("BezPodaniSpecified") IsNot Nothing AndAlso d.BezPodaniSpecified AndAlso d.BezPodani
            Dim neukonceny = t.GetProperty("NeukoncenyPripadSpecified") IsNot Nothing AndAlso d.NeukoncenyPripadSpecified AndAlso d.NeukoncenyPripad
            SyncLock DpnSluzby.Zamek
                Dim vyber = DpnSluzby.Pripady.Values.Where(Function(x) filtr(x) AndAlso (Not neukonceny OrElse Not x.Ukonceny) AndAlso
                    (Not bezPodani OrElse Not DpnSluzby.Podani_.Any(Function(z) z.CisloRozhodnuti = x.CisloRozhodnuti AndAlso Not z.Zpracovano))).
                    Select(Function(x) New DpnVratPripady.PripadDpnType With {.CisloRozhodnuti = x.CisloRozhodnuti, .Icpe = x.IcpeAktualni,
                        .NazevPzs = x.LekarAktualni.NazevPzs, .JmenoLekare = x.LekarAktualni.JmenoLekare, .RodneCislo = x.RodneCislo,
                        .Jmeno = x.Jmeno, .Prijmeni = x.Prijmeni, .DatumVystaveni = x.DatumVystaveni,
                        .DatumPotvrzeniTrvani = x.DatumPotvrzeniTrvani.GetValueOrDefault(), .DatumPotvrzeniTrvaniSpecified = x.DatumPotvrzeniTrvani.HasValue,
                        .DatumUkonceni = x.DatumUkonceni.GetValueOrDefault(), .DatumUkonceniSpecified = x.DatumUkonceni.HasValue,
                        .StavPripadu = If(x.Ukonceny, "UKONCENY", "AKTIVNI")}).ToList()
                If jeden AndAlso vyber.Count = 0 Then chyba = DpnSluzby.Nenalezeno("Případ " & d.CisloRozhodnuti & " nebyl nalezen.")
                Dim strankovani = If(t.GetProperty("Strankovani") Is Nothing, Nothing, d.Strankovani)
                data = New DpnVratPripady.IkrDpnVratPripadyVystupDataType With {.CelkovyPocetZaznamu = vyber.Count.ToString(), .PripadDpn = DpnSluzby.Stranka(vyber, strankovani)}
            End SyncLock
        End If
        Return New DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse With {.IkreDpnVratPripadyOdpoved = DpnSluzby.Odpoved(Of DpnVratPripady.IkreDpnVratPripadyOdpovedType)(p, chyba, data)}
    End Function

    Private Shared Function Kontrola(ByVal p As Object, ByVal rc As Boolean, ByVal cislo As Boolean) As DpnSluzby.Chyba
        Dim chyba = DpnSluzby.KontrolaHlavicky(p)
        If chyba Is Nothing AndAlso Not DpnSluzby.Cislice(p.PozadavekData.Icpe, 8) Then chyba = DpnSluzby.ChybiUdaj("Icpe musí mít 8 číslic.")
        If chyba Is Nothing AndAlso rc AndAlso DpnSluzby.Prazdne(p.PozadavekData.RodneCislo) Then chyba = DpnSluzby.ChybiUdaj("Chybí rodné číslo.")
        If chyba Is Nothing AndAlso cislo AndAlso DpnSluzby.Prazdne(p.PozadavekData.CisloRozhodnuti) Then chyba = DpnSluzby.ChybiUdaj("Chybí číslo rozhodnutí.")
        Return chyba
    End Function

    Public Function IkreDpnVratPripadyDleIcpe(ByVal request As DpnVratPripady.IkreDpnVratPripadyDleIcpeRequest) As DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse Implements DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratPripadyDleIcpe
        Dim p = request.IkreDpnVratPripadyDleIcpe
        Return Seznam(p, Kontrola(p, False, False), Function(x) Vlastni(x, p.PozadavekData.Icpe), False)
    End Function

    Public Function IkreDpnVratPripadyDleRc(ByVal request As DpnVratPripady.IkreDpnVratPripadyDleRcRequest) As DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse Implements DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratPripadyDleRc
        Dim p = request.IkreDpnVratPripadyDleRc
        Return Seznam(p, Kontrola(p, True, False), Function(x) Vlastni(x, p.PozadavekData.Icpe) AndAlso x.RodneCislo = p.PozadavekData.RodneCislo, False)
    End Function

    Public Function IkreDpnVratCiziPripadyDleRc(ByVal request As DpnVratPripady.IkreDpnVratCiziPripadyDleRcRequest) As DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse Implements DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratCiziPripadyDleRc
        Dim p = request.IkreDpnVratCiziPripadyDleRc
        Return Seznam(p, Kontrola(p, True, False), Function(x) Not Vlastni(x, p.PozadavekData.Icpe) AndAlso x.RodneCislo = p.PozadavekData.RodneCislo, False)
    End Function

    Public Function IkreDpnVratPripadDleCislaRozhodnuti(ByVal request As DpnVratPripady.IkreDpnVratPripadDleCislaRozhodnutiRequest) As DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse Implements DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratPripadDleCislaRozhodnuti
        Dim p = request.IkreDpnVratPripadDleCislaRozhodnuti
        Return Seznam(p, Kontrola(p, False, True), Function(x) Vlastni(x, p.PozadavekData.Icpe) AndAlso x.CisloRozhodnuti = p.PozadavekData.CisloRozhodnuti, True)
    End Function

    Public Function IkreDpnVratCiziPripadDleCislaRozhodnuti(ByVal request As DpnVratPripady.IkreDpnVratCiziPripadDleCislaRozhodnutiRequest) As DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse Implements DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratCiziPripadDleCislaRozhodnuti
        Dim p = request.IkreDpnVratCiziPripadDleCislaRozhodnuti
        Return Seznam(p, Kontrola(p, False, True), Function(x) Not Vlastni(x, p.PozadavekData.Icpe) AndAlso x.CisloRozhodnuti = p.PozadavekData.CisloRozhodnuti, True)
    End Function

    Public Function IkreDpnVratPripadyDleIcpeAsync(ByVal request As DpnVratPripady.IkreDpnVratPripadyDleIcpeRequest) As Task(Of DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse) Implements DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratPripadyDleIcpeAsync
        Return Task.FromResult(IkreDpnVratPripadyDleIcpe(request))
    End Function

    Public Function IkreDpnVratPripadyDleRcAsync(ByVal request As DpnVratPripady.IkreDpnVratPripadyDleRcRequest) As Task(Of DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse) Implements DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratPripadyDleRcAsync
        Return Task.FromResult(IkreDpnVratPripadyDleRc(request))
    End Function

    Public Function IkreDpnVratCiziPripadyDleRcAsync(ByVal request As DpnVratPripady.IkreDpnVratCiziPripadyDleRcRequest) As Task(Of DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse) Implements DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratCiziPripadyDleRcAsync
        Return Task.FromResult(IkreDpnVratCiziPripadyDleRc(request))
    End Function

    Public Function IkreDpnVratPripadDleCislaRozhodnutiAsync(ByVal request As DpnVratPripady.IkreDpnVratPripadDleCislaRozhodnutiRequest) As Task(Of DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse) Implements DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratPripadDleCislaRozhodnutiAsync
        Return Task.FromResult(IkreDpnVratPripadDleCislaRozhodnuti(request))
    End Function

    Public Function IkreDpnVratCiziPripadDleCislaRozhodnutiAsync(ByVal request As DpnVratPripady.IkreDpnVratCiziPripadDleCislaRozhodnutiRequest) As Task(Of DpnVratPripady.IkreDpnVratPripadyDleIcpeResponse) Implements DpnVratPripady.IkreDpnVratPripadyPortTypev1.IkreDpnVratCiziPripadDleCislaRozhodnutiAsync
        Return Task.FromResult(IkreDpnVratCiziPripadDleCislaRozhodnuti(request))
    End Function
End Class

''' <summary>Unfinished sick leaves of an insured person (any doctor), by birth number or decision number.</summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class DpnVratNeukonceneSluzba
    Implements DpnVratNeukoncene.IkreDpnVratNeukonceneDpnPortTypev1

    Private Shared Function Seznam(ByVal p As Object, ByVal chyba As DpnSluzby.Chyba, ByVal filtr As Func(Of DpnSluzby.Pripad, Boolean)) As DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcResponse
        Dim data As DpnVratNeukoncene.IkrDpnVratNeukonceneDpnVystupDataType = Nothing
        If chyba Is Nothing Then
            Dim icpe As String = p.PozadavekData.Icpe
            SyncLock DpnSluzby.Zamek
                Dim vyber = DpnSluzby.Pripady.Values.Where(Function(x) Not x.Ukonceny AndAlso filtr(x)).
                    Select(Function(x) New DpnVratNeukoncene.DpnType With {.CisloRozhodnuti = x.CisloRozhodnuti,
                        .SPripadem = DpnVratNeukoncene.PriznakType.A,
                        .AktivniIcpe = DpnSluzby.Priznak(Of DpnVratNeukoncene.PriznakType)(x.IcpeAktualni = icpe),
                        .PojistenecDpn = DpnSluzby.Kopie(Of DpnVratNeukoncene.PojistenecDpnType)(x.Rdpn1.Pojistenec)}).ToArray()
                If vyber.Length = 0 Then chyba = New DpnSluzby.Chyba("SPECIFIKACE_V_POPISU", If(DpnSluzby.Pripady.Values.Any(filtr), "NEUKONCENA_DPN_NENALEZENA", "DPN_NENALEZENA"), "Nebyla nalezena žádná neukončená DPN.", True)
                data = New DpnVratNeukoncene.IkrDpnVratNeukonceneDpnVystupDataType With {.Dpn = vyber}
            End SyncLock
        End If
        Return New DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcResponse With {.IkreDpnVratNeukonceneDpnOdpoved = DpnSluzby.Odpoved(Of DpnVratNeukoncene.IkreDpnVratNeukonceneDpnOdpovedType)(p, chyba, data)}
    End Function

    Public Function IkreDpnVratNeukonceneDpnDleRc(ByVal request As DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcRequest) As DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcResponse Implements DpnVratNeukoncene.IkreDpnVratNeukonceneDpnPortTypev1.IkreDpnVratNeukonceneDpnDleRc
        Dim p = request.IkreDpnVratNeukonceneDpnDleRc
        Dim chyba = DpnSluzby.KontrolaHlavicky(p)
        If chyba Is Nothing AndAlso DpnSluzby.Prazdne(p.PozadavekData.RodneCislo) Then chyba = DpnSluzby.ChybiUdaj("Chybí rodné číslo.")
        Return Seznam(p, chyba, Function(x) x.RodneCislo = p.PozadavekData.RodneCislo)
    End Function

    Public Function IkreDpnVratNeukonceneDpnDleCislaRozhodnuti(ByVal request As DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleCislaRozhodnutiRequest) As DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcResponse Implements DpnVratNeukoncene.IkreDpnVratNeukonceneDpnPortTypev1.IkreDpnVratNeukonceneDpnDleCislaRozhodnuti
        Dim p = request.IkreDpnVratNeukonceneDpnDleCislaRozhodnuti
        Dim chyba = DpnSluzby.KontrolaHlavicky(p)
        If chyba Is Nothing AndAlso DpnSluzby.Prazdne(p.PozadavekData.CisloRozhodnuti) Then chyba = DpnSluzby.ChybiUdaj("Chybí číslo rozhodnutí.")
        Return Seznam(p, chyba, Function(x) x.CisloRozhodnuti = p.PozadavekData.CisloRozhodnuti)
    End Function

    Public Function IkreDpnVratNeukonceneDpnDleRcAsync(ByVal request As DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcRequest) As Task(Of DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcResponse) Implements DpnVratNeukoncene.IkreDpnVratNeukonceneDpnPortTypev1.IkreDpnVratNeukonceneDpnDleRcAsync
        Return Task.FromResult(IkreDpnVratNeukonceneDpnDleRc(request))
    End Function

    Public Function IkreDpnVratNeukonceneDpnDleCislaRozhodnutiAsync(ByVal request As DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleCislaRozhodnutiRequest) As Task(Of DpnVratNeukoncene.IkreDpnVratNeukonceneDpnDleRcResponse) Implements DpnVratNeukoncene.IkreDpnVratNeukonceneDpnPortTypev1.IkreDpnVratNeukonceneDpnDleCislaRozhodnutiAsync
        Return Task.FromResult(IkreDpnVratNeukonceneDpnDleCislaRozhodnuti(request))
    End Function
End Class

''' <summary>Full detail of one case: insured person, address, employment, the sick leave's state and the unprocessed submissions.</summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class DpnVratDetailPripaduSluzba
    Implements DpnVratDetailPripadu.IkreDpnVratDetailPripaduPortTypev1

    Public Function IkreDpnVratDetailPripadu(ByVal request As DpnVratDetailPripadu.IkreDpnVratDetailPripaduRequest) As DpnVratDetailPripadu.IkreDpnVratDetailPripaduResponse Implements DpnVratDetailPripadu.IkreDpnVratDetailPripaduPortTypev1.IkreDpnVratDetailPripadu
        Dim p = request.IkreDpnVratDetailPripadu
        Dim chyba = DpnSluzby.KontrolaHlavicky(p)
        Dim data As DpnVratDetailPripadu.IkrDpnVratDetailPripaduVystupDataType = Nothing
        If chyba Is Nothing AndAlso DpnSluzby.Prazdne(p.PozadavekData.CisloRozhodnuti) Then chyba = DpnSluzby.ChybiUdaj("Chybí číslo rozhodnutí.")
        If chyba Is Nothing Then
            SyncLock DpnSluzby.Zamek
                Dim x As DpnSluzby.Pripad = Nothing
                If Not DpnSluzby.Pripady.TryGetValue(p.PozadavekData.CisloRozhodnuti, x) Then
                    chyba = DpnSluzby.Nenalezeno("Případ " & p.PozadavekData.CisloRozhodnuti & " neexistuje.")
                Else
                    Dim n = x.Rdpn1.PracovniNeschopnost
                    Dim d As New DpnVratDetailPripadu.DetailPripaduDpnType With {.CisloRozhodnuti = x.CisloRozhodnuti,
                        .Ossz = New DpnVratDetailPripadu.OsszType With {.Kod = x.KodSSZ, .Nazev = "OSSZ " & x.KodSSZ},
                        .Pojistenec = New DpnVratDetailPripadu.InfoOPojistenciDpnType With {.Item = x.RodneCislo,
                            .ItemElementName = DpnVratDetailPripadu.ItemChoiceType1.RodneCislo, .Jmeno = x.Jmeno, .Prijmeni = x.Prijmeni,
                            .TitulPred = x.Titul, .DatumNarozeni = DpnSluzby.DatumNarozeni(x.RodneCislo).GetValueOrDefault()},
                        .AdresaPobytu = DpnSluzby.Kopie(Of DpnVratDetailPripadu.AdresaUplnaType)(x.Adresa),
                        .Kontakt = DpnSluzby.Kopie(Of DpnVratDetailPripadu.KontaktType)(x.Rdpn1.Pojistenec.Kontakt),
                        .Zamestnani = DpnSluzby.Kopie(Of DpnVratDetailPripadu.IdentifikaceZamestnaniDetailPripaduType)(x.Rdpn1.Zamestnani),
                        .StavPripadu = If(x.Ukonceny, "UKONCENY", "AKTIVNI")}
                    d.PracovniNeschopnost = New DpnVratDetailPripadu.PracovniNeschopnostAktualniStavType With {
                        .DatumVystaveni = x.DatumVystaveni, .DatumNeschopenOd = x.DatumNeschopenOd, .KodDiagnozy = x.KodDiagnozy,
                        .DatumVystaveniUkonceni = x.DatumVystaveniUkonceni.GetValueOrDefault(), .DatumVystaveniUkonceniSpecified = x.DatumVystaveniUkonceni.HasValue,
                        .DatumNeschopenDo = x.DatumUkonceni.GetValueOrDefault(), .DatumNeschopenDoSpecified = x.DatumUkonceni.HasValue,
                        .DatumPotvrzeniTrvani = x.DatumPotvrzeniTrvani.GetValueOrDefault(), .DatumPotvrzeniTrvaniSpecified = x.DatumPotvrzeniTrvani.HasValue,
                        .DatumVystaveniPotvrzeni = x.DatumVystaveniPotvrzeni.GetValueOrDefault(), .DatumVystaveniPotvrzeniSpecified = x.DatumVystaveniPotvrzeni.HasValue,
                        .LekarVystavil = DpnSluzby.Kopie(Of DpnVratDetailPripadu.LekarType)(x.LekarVystavil),
                        .LekarPotvrdil = DpnSluzby.Kopie(Of DpnVratDetailPripadu.LekarType)(x.LekarPotvrdil),
                        .LekarRozhodl = DpnSluzby.Kopie(Of DpnVratDetailPripadu.LekarType)(x.LekarRozhodl),
                        .LekarAktualni = DpnSluzby.Kopie(Of DpnVratDetailPripadu.LekarType)(x.LekarAktualni),
                        .UpresneniNeschopnosti = DpnSluzby.Kopie(Of DpnVratDetailPripadu.UpresneniNeschopnostiType)(n.UpresneniNeschopnosti),
                        .Vychazky = DpnSluzby.Kopie(Of DpnVratDetailPripadu.VychazkyType)(x.Vychazky)}
                    ' Unprocessed submissions of the case, each in the list of its type.
                    Dim np As New DpnVratDetailPripadu.NezpracovanaPodaniType
                    For Each v In np.GetType().GetProperties().Where(Function(q) q.PropertyType.IsArray)
                        Dim typ = v.PropertyType.GetElementType()
                        Dim z = DpnSluzby.Podani_.Where(Function(y) y.CisloRozhodnuti = x.CisloRozhodnuti AndAlso Not y.Zpracovano AndAlso y.Data.GetType().Name = typ.Name).Select(Function(y) y.Data).ToArray()
                        If z.Length > 0 Then v.SetValue(np, DpnSluzby.Kopie(z, v.PropertyType))
                    Next
                    data = New DpnVratDetailPripadu.IkrDpnVratDetailPripaduVystupDataType With {.DetailPripaduDpn = d, .NezpracovanaPodani = np,
                        .AktivniIcpe = DpnSluzby.Priznak(Of DpnVratDetailPripadu.PriznakType)(x.IcpeAktualni = p.PozadavekData.Icpe), .AktivniIcpeSpecified = True}
                End If
            End SyncLock
        End If
        Return New DpnVratDetailPripadu.IkreDpnVratDetailPripaduResponse With {.IkreDpnVratDetailPripaduOdpoved = DpnSluzby.Odpoved(Of DpnVratDetailPripadu.IkreDpnVratDetailPripaduOdpovedType)(p, chyba, data)}
    End Function

    Public Function IkreDpnVratDetailPripaduAsync(ByVal request As DpnVratDetailPripadu.IkreDpnVratDetailPripaduRequest) As Task(Of DpnVratDetailPripadu.IkreDpnVratDetailPripaduResponse) Implements DpnVratDetailPripadu.IkreDpnVratDetailPripaduPortTypev1.IkreDpnVratDetailPripaduAsync
        Return Task.FromResult(IkreDpnVratDetailPripadu(request))
    End Function
End Class

''' <summary>The insured person and his addresses, from the register file.</summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class DpnVratAdresuPojistenceSluzba
    Implements DpnVratAdresuPojistence.IkreDpnVratAdresuPojistencePortTypev1

    Public Function IkreDpnVratAdresuPojistence(ByVal request As DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceRequest) As DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceResponse Implements DpnVratAdresuPojistence.IkreDpnVratAdresuPojistencePortTypev1.IkreDpnVratAdresuPojistence
        Dim p = request.IkreDpnVratAdresuPojistence
        Dim chyba = DpnSluzby.KontrolaHlavicky(p)
        Dim data As DpnVratAdresuPojistence.IkrDpnVratAdresuPojistenceVystupDataType = Nothing
        If chyba Is Nothing AndAlso DpnSluzby.Prazdne(p.PozadavekData.RodneCislo) Then chyba = DpnSluzby.ChybiUdaj("Chybí rodné číslo.")
        If chyba Is Nothing Then
            Dim zaznam = DpnSluzby.Registr(p.PozadavekData.RodneCislo)
            Dim osoba = zaznam.FirstOrDefault(Function(x) x(1) = "P" AndAlso x.Length >= 7)
            If osoba Is Nothing Then
                chyba = DpnSluzby.Nenalezeno("Pojištěnec " & p.PozadavekData.RodneCislo & " není v registru.")
            Else
                data = New DpnVratAdresuPojistence.IkrDpnVratAdresuPojistenceVystupDataType With {
                    .Pojistenec = New DpnVratAdresuPojistence.InfoOPojistenciDpnType With {.Item = osoba(0), .ItemElementName = DpnVratAdresuPojistence.ItemChoiceType1.RodneCislo,
                        .Jmeno = osoba(2), .Prijmeni = osoba(3), .TitulPred = If(osoba(4) = "", Nothing, osoba(4)), .TitulZa = If(osoba(5) = "", Nothing, osoba(5)),
                        .DatumNarozeni = If(DpnSluzby.Datum(osoba(6)), DpnSluzby.DatumNarozeni(osoba(0)).GetValueOrDefault())},
                    .Adresa = zaznam.Where(Function(x) x(1) = "A").Select(Function(x) DpnSluzby.AdresaZRegistru(x, 2)).ToArray()}
            End If
        End If
        Return New DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceResponse With {.IkreDpnVratAdresuPojistenceOdpoved = DpnSluzby.Odpoved(Of DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceOdpovedType)(p, chyba, data)}
    End Function

    Public Function IkreDpnVratAdresuPojistenceAsync(ByVal request As DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceRequest) As Task(Of DpnVratAdresuPojistence.IkreDpnVratAdresuPojistenceResponse) Implements DpnVratAdresuPojistence.IkreDpnVratAdresuPojistencePortTypev1.IkreDpnVratAdresuPojistenceAsync
        Return Task.FromResult(IkreDpnVratAdresuPojistence(request))
    End Function
End Class

''' <summary>The insured person's employments and employers, from the register file.</summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class DpnVratZamestnavatelePojistenceSluzba
    Implements DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistencePortTypev1

    Public Function IkreDpnVratZamestnavatelePojistence(ByVal request As DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceRequest) As DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceResponse Implements DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistencePortTypev1.IkreDpnVratZamestnavatelePojistence
        Dim p = request.IkreDpnVratZamestnavatelePojistence
        Dim chyba = DpnSluzby.KontrolaHlavicky(p)
        Dim data As DpnVratZamestnavatelePojistence.IkrDpnVratZamestnavatelePojistenceVystupDataType = Nothing
        If chyba Is Nothing AndAlso DpnSluzby.Prazdne(p.PozadavekData.RodneCislo) Then chyba = DpnSluzby.ChybiUdaj("Chybí rodné číslo.")
        If chyba Is Nothing Then
            Dim zaznam = DpnSluzby.Registr(p.PozadavekData.RodneCislo)
            If Not zaznam.Any(Function(x) x(1) = "P") Then chyba = DpnSluzby.Nenalezeno("Pojištěnec " & p.PozadavekData.RodneCislo & " není v registru.")
            data = New DpnVratZamestnavatelePojistence.IkrDpnVratZamestnavatelePojistenceVystupDataType With {
                .ZamestnaniZamestnavatelem = zaznam.Where(Function(x) x(1) = "Z" AndAlso x.Length >= 9).Select(Function(x) New DpnVratZamestnavatelePojistence.ZamestnaniZamestnavatelemDpnType With {
                    .Zamestnani = New DpnVratZamestnavatelePojistence.ZamestnaniDpnType With {.ZacatekVztahu = DpnSluzby.Datum(x(2)).GetValueOrDefault(),
                        .KonecVztahu = DpnSluzby.Datum(x(3)).GetValueOrDefault(), .KonecVztahuSpecified = DpnSluzby.Datum(x(3)).HasValue, .NazevDruhuCinnosti = x(4), .IdZamestnani = x(5)},
                    .Zamestnavatel = New DpnVratZamestnavatelePojistence.ZamestnavatelDpnType With {.IdentifikacniCisloOrganizace = x(6), .NazevZamestnavatele = x(7), .VariabilniSymbol = x(8)},
                    .AdresaUplna = DpnSluzby.Kopie(Of DpnVratZamestnavatelePojistence.AdresaUplnaType)(DpnSluzby.AdresaZRegistru(x, 9))}).ToArray()}
        End If
        Return New DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceResponse With {.IkreDpnVratZamestnavatelePojistenceOdpoved = DpnSluzby.Odpoved(Of DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceOdpovedType)(p, chyba, data)}
    End Function

    Public Function IkreDpnVratZamestnavatelePojistenceAsync(ByVal request As DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceRequest) As Task(Of DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistenceResponse) Implements DpnVratZamestnavatelePojistence.IkreDpnVratZamestnavatelePojistencePortTypev1.IkreDpnVratZamestnavatelePojistenceAsync
        Return Task.FromResult(IkreDpnVratZamestnavatelePojistence(request))
    End Function
End Class
