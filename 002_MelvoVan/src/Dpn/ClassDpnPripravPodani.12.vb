' Declares value-type records that hold one submission's fields as strings, nested as header,
' insured-person, doctor, address and attachment records, plus a shared entry point that runs one
' submission. Dpn_PripravPodaniZol builds an empty TypDpnPripravPodaniZol and allocates its
' attachment array. It then deletes the answer file in the temp folder and calls
' Generace_DpnPripravPodaniZol, Nacteni_DpnPripravPodaniZol and Send_Dpn_PripravPodaniZol in that
' order, each step running only if the one before succeeded. A failed delete, a missing input file
' or an exception is reported through Zapis_Chyby_do_Answer_TMP, while a False from the generate
' or read step ends the run with nothing written here.
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.ClassFce

Namespace Dpn
Partial Public Class ClassDpnPripravPodani

    ''' <summary>
    ''' This record is filled by the read step and passed to the send step; as a Structure it is
    ''' copied on assignment, so changes made to a copy do not reach the original.
    ''' </summary>
    Structure TypDpnPripravPodaniZol
        Dim HlavickaDpn As TypHlavickaDpn
        Dim Pojistenec As TypPojistenec
        Dim VstupDataZol As TypDpnPripravPodaniVstupDataZol
    End Structure

    Structure TypDpnPripravPodaniVstupDataZol
        Dim LekarZazadal As TypLekar
        Dim DatumVystaveni As String
        Dim DuvodZadosti As String
        Dim PocetPriloh As String
        ''' <summary>
        ''' Priloha stays Nothing until Initialize runs, and indexing it before then throws a
        ''' NullReferenceException.
        ''' </summary>
        Dim Priloha() As TypPrilohaZadosti
        Dim DatumVystaveniKeDni As String
        Dim DatumVychazekOd As String
        Dim DatumVychazekDo As String
        Dim DatumPobytuOd As String
        Dim DatumPobytuDo As String
        Dim Adresa As TypAdresa

        ''' <summary>
        ''' ReDim without Preserve allocates a new array with every slot at its default, so calling
        ''' this again drops any attachments already stored.
        ''' </summary>
        Public Sub Initialize()
            ReDim Priloha(9) '0..9 ("1..10")
        End Sub

    End Structure

    Structure TypDpnPripravPodani
        Dim HlavickaDpn As TypHlavickaDpn
        Dim Pojistenec As TypPojistenec
        Dim AdresaMistaPobytu As TypAdresa
        Dim Zamestnani As TypIdentifikaceZamestnani
        Dim PracovniNeschopnostZacatek As TypPracovniNeschopnostZacatek
        Dim PracovniNeschopnostUkonceni As TypPracovniNeschopnostUkonceni
        Dim PracovniNeschopnostTrvani As TypPracovniNeschopnostTrvani
        Dim HlaOseLek As TypHlaOseLek
        Dim Param As TypParam

    End Structure

    ''' <summary>
    ''' Like the other string fields in these records, each starts as Nothing rather than an empty
    ''' string until it is assigned.
    ''' </summary>
    Structure TypHlavickaDpn
        Dim DilDpn As String
        Dim CertSn As String
        Dim CertSubj As String
        Dim SuklSn As String
        Dim SuklSubj As String
        Dim VerzeSluzby As String
        Dim DuvodUcel As String
        Dim Popis As String
        Dim IcpE As String
        Dim PriJmeLek As String
        Dim NazOrd As String
        Dim Ico As String
        Dim Icz As String
        Dim Icp As String
        Dim VarSym As String
        Dim CisCer As String
        Dim IdDatSchr As String
        Dim KodSsz As String
        Dim SpravcePoj As String
        Dim CisloRozh As String
        Dim OprPod As String
    End Structure

    Structure TypPojistenec
        Dim Jme As String
        Dim Pri As String
        Dim Tit As String
        Dim Rc As String
        Dim DatNar As String
        Dim Tel As String
    End Structure

    Structure TypLekar
        Dim NazevPzs As String
        Dim IcoPzs As String
        Dim IczPzs As String
        Dim Icpe As String
        Dim JmeLek As String
    End Structure

    Structure TypAdresa
        Dim Uli As String
        Dim CisPop As String
        Dim CisOri As String
        Dim NazObce As String
        Dim Dodat As String
        Dim Psc As String
        Dim KodStatu As String
    End Structure

    Structure TypUpresneniNeschopnosti
        Dim NemUrz As String
        Dim PracUraz As String
        Dim UrazJOs As String
        Dim AlkOma As String
    End Structure

    Structure TypPracovniNeschopnostZacatek
        Dim DatVys As String
        Dim DatNesOd As String
        Dim Dg As String
        Dim LekarVystavil As TypLekar ' TypLekarV4SDil
        Dim UpresneniNeschopnosti As TypUpresneniNeschopnosti
        Dim Vychazky As TypVychazky
    End Structure

    Structure TypVychazky
        Dim DatVychOd As String
        Dim DatVychDo As String
        Dim VychDen As TypVychDen
    End Structure

    ''' <summary>
    ''' Both arrays are Nothing until Initialize runs.
    ''' </summary>
    Structure TypVychDen
        Dim Od_() As String
        Dim Do_() As String

        ''' <summary>
        ''' Gives Od_ and Do_ five slots each (indices 0 to 4), so any index valid in one is valid
        ''' in the other.
        ''' </summary>
        Public Sub Initialize()
            ReDim Od_(4)
            ReDim Do_(4)
        End Sub

    End Structure

    Structure TypIdentifikaceZamestnani
        Dim IdZam As String
        Dim Nazev As String
        Dim VarSym As String
        Dim Profese As String
        Dim Adresa As TypAdresa
    End Structure

    Structure TypPracovniNeschopnostUkonceni
        Dim DatVys As String
        Dim DatNesOd As String
        Dim Dg As String
        Dim LekarVystavil As TypLekar ' TypLekarV4SDil
        Dim UpresneniNeschopnosti As TypUpresneniNeschopnosti
        Dim DatVysUkon As String
        Dim DatNesDo As String
        Dim DgKonec As String
        Dim LekarRozhodl As TypLekar ' TypLekarV4SDil
    End Structure

    Structure TypPracovniNeschopnostTrvani
        Dim DatVysPtdpn As String
        Dim DatVysKeDni As String
        Dim LekarPotvrdil As TypLekar ' TypLekarV4SDil
        Dim DatPravTrvDo As String
    End Structure

    Structure TypHlaOseLek
        Dim LekarVystavil As TypLekar ' TypLekarV4SDil
        Dim ZmenaMistaPobytu As TypZmenaMistaPobytu
        Dim ZmenaDiagnozy As TypZmenaDiagnozy
        Dim PoruseniLecebnehoRezimu As TypPoruseniLecebnehoRezimu
        Dim PredaniDoPece As TypPredaniDoPece
        Dim PrevzetiDoPece As TypPrevzetiDoPece
        Dim ZmenaVychazek As TypZmenaVychazek
        Dim ZmenaHospitalizace As TypZmenaHospitalizace
    End Structure

    Structure TypZmenaMistaPobytu
        Dim Uli As String
        Dim CisPop As String
        Dim CisOri As String
        Dim NazObce As String
        Dim Dodat As String
        Dim Psc As String
        Dim KodStatu As String
        Dim PlatOd As String
        Dim PlatDo As String
    End Structure

    Structure TypZmenaDiagnozy
        Dim DatZme As String
        Dim Dg As String
    End Structure

    Structure TypPoruseniLecebnehoRezimu
        Dim PorusLecRez As String
        Dim PoznPorRez As String
    End Structure

    Structure TypPredaniDoPece
        Dim PredDoPece As String
        Dim DatZme As String
    End Structure

    Structure TypPrevzetiDoPece
        Dim PrevDoPece As String
        Dim DatZme As String
        Dim LekarPredal As TypLekar ' TypLekarV4SDil
    End Structure

    Structure TypZmenaVychazek
        Dim Vychazky As TypVychazky
        Dim PovolVych As String
        Dim ZrusVych As String
        Dim IndVych As String
    End Structure

    Structure TypZmenaHospitalizace
        Dim ZmenaHosp As String
        Dim HospOd As String
        Dim HospDo As String
    End Structure

    Structure TypParam
        Dim DatKon() As String
        Dim TrvDpn() As String
        Dim DatPris() As String
        Dim OseLek() As String
        Dim CoTiskDokl As String
        Dim TiskS As String
        Dim PrintName As String
        Dim Eu As String
        Dim TypViewer As String

        ''' <summary>
        ''' Allocates ten slots (indices 0 to 9) in each of the four arrays and leaves the scalar
        ''' string fields untouched; like the other Initialize methods, it discards any earlier
        ''' contents.
        ''' </summary>
        Sub Initialize()
            ReDim DatKon(9)
            ReDim TrvDpn(9)
            ReDim DatPris(9)
            ReDim OseLek(9)
        End Sub
    End Structure

    Structure TypPrilohaZadosti
        Dim DruhPrilohy As String
        Dim NazevPrilohy As String
        Dim CestaSouboru As String
        Dim MimeTyp As String
        Dim NazevSouboru As String
        ''' <summary>
        ''' This array is not sized by the attachment array's allocation, so it remains Nothing
        ''' until something fills it.
        ''' </summary>
        Dim ValueSouboru() As Byte
    End Structure

    ''' <summary>
    ''' dilDpn is passed unchanged to the generate step only.
    ''' </summary>
    Public Shared Sub Dpn_PripravPodaniZol(ByVal dilDpn As Integer)

        Try
            ' New on a Structure only yields default field values, so the nested arrays are still
            ' Nothing at this point.
            Dim DpnZadost As New TypDpnPripravPodaniZol

            ' This call must come before the next line, because Priloha does not exist until the
            ' structure's own Initialize has allocated it.
            DpnZadost.VstupDataZol.Initialize()
            DpnZadost.VstupDataZol.Priloha.Initialize()

            ' The run goes on only if File_Kill reports True. GCestaTemp is joined to the file
            ' name without a separator, so it must already end with one.
            If File_Kill(GCestaTemp + "Answer.tmp") Then

                If Generace_DpnPripravPodaniZol(DpnZadost, dilDpn) Then

                    ' The name checked here is the same path handed to the read step, so the
                    ' generate step has to leave this file in GCestaTemp for the run to continue.
                    If File_Exists(GCestaTemp + "DpnPripravPodani.tmp") Then

                        If Nacteni_DpnPripravPodaniZol(DpnZadost, GCestaTemp + "DpnPripravPodani.tmp") Then

                            ' Sending happens only after a successful read, and its own outcome is
                            ' not checked here.
                            Send_Dpn_PripravPodaniZol(DpnZadost)

                        End If
                    Else
                        Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'DpnPripravPodani.tmp' !", "Dpn_PripravPodaniZol")
                    End If
                End If
            Else
                Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat soubor:  'Answer.tmp' !", "Dpn_PripravPodaniZol")
            End If
        Catch ex As Exception
            ' An exception from any step ends the run here with only its message recorded; nothing
            ' is rethrown, so the caller sees no failure.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Dpn_PripravPodaniZol")
        End Try
    End Sub

End Class
End Namespace
