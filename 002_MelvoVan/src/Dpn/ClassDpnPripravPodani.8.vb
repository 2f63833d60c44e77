' Prepares one submission record by writing a TypDpnPripravPodani to a plain text file, reading it
' back and then handing it to the sender. Dpn_PripravPodani drives the flow. It clears Answer.tmp
' and PrintState.tmp, then has Generace_DpnPripravPodani fill the record and write it with
' Zapis_DpnPripravPodani_do_TMP to DpnPripravPodani.tmp under GCestaTemp. It reads that file with
' Nacteni_DpnPripravPodani and only then calls Send_Dpn_PripravPodani. The file holds one value
' per line in a fixed order, so the writer and the reader must list the fields in exactly the same
' sequence.
Option Strict Off
Option Explicit On

Imports System.IO
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.ClassXml

Namespace Dpn
Partial Public Class ClassDpnPripravPodani
	''' <summary>
	''' Writes the whole record to DpnPripravPodani.tmp, one WriteLine per field, in the order
	''' Nacteni_DpnPripravPodani reads back: HlavickaDpn, Pojistenec, AdresaMistaPobytu, Zamestnani,
	''' the Zacatek, Ukonceni and Trvani blocks, HlaOseLek, then Param. A full record is 187 lines,
	''' for example 21 for the header, 24 for PracovniNeschopnostZacatek, 45 for HlaOseLek and 45
	''' for Param. Each value must stay on one line, because a value containing a line break would
	''' shift every later field by one when read back.
	''' </summary>
	Private Shared Function Zapis_DpnPripravPodani_do_TMP(ByRef dpnPripravPodani As TypDpnPripravPodani) As Boolean
		Try
			' Passing False as the second argument truncates any existing file instead of
			' appending, so stale trailing lines from an earlier run cannot reach the reader.
			' Encoding.Default matches the reader, so text written here decodes the same way on
			' the same machine.
			Using sw As New StreamWriter(GCestaTemp & "DpnPripravPodani.tmp", False, System.Text.Encoding.Default)
				With dpnPripravPodani.HlavickaDpn
					sw.WriteLine(.DilDpn)
					sw.WriteLine(.CertSn)
					sw.WriteLine(.CertSubj)
					sw.WriteLine(.SuklSn)
					sw.WriteLine(.SuklSubj)
					sw.WriteLine(.VerzeSluzby)
					sw.WriteLine(.DuvodUcel)
					sw.WriteLine(.Popis)
					sw.WriteLine(.IcpE)
					sw.WriteLine(.PriJmeLek)
					sw.WriteLine(.NazOrd)
					sw.WriteLine(.Ico)
					sw.WriteLine(.Icz)
					sw.WriteLine(.Icp)
					sw.WriteLine(.VarSym)
					sw.WriteLine(.CisCer)
					sw.WriteLine(.IdDatSchr)
					sw.WriteLine(.KodSsz)
					sw.WriteLine(.SpravcePoj)
					sw.WriteLine(.CisloRozh)
					sw.WriteLine(.OprPod)
				End With
				With dpnPripravPodani.Pojistenec
					sw.WriteLine(.Jme)
					sw.WriteLine(.Pri)
					sw.WriteLine(.Tit)
					sw.WriteLine(.Rc)
					sw.WriteLine(.DatNar)
					sw.WriteLine(.Tel)
				End With
				With dpnPripravPodani.AdresaMistaPobytu
					sw.WriteLine(.Uli)
					sw.WriteLine(.CisPop)
					sw.WriteLine(.CisOri)
					sw.WriteLine(.NazObce)
					sw.WriteLine(.Dodat)
					sw.WriteLine(.Psc)
					sw.WriteLine(.KodStatu)
				End With
				With dpnPripravPodani.Zamestnani
					sw.WriteLine(.IdZam)
					sw.WriteLine(.Nazev)
					sw.WriteLine(.VarSym)
					sw.WriteLine(.Profese)
					With .Adresa
						sw.WriteLine(.Uli)
						sw.WriteLine(.CisPop)
						sw.WriteLine(.CisOri)
						sw.WriteLine(.NazObce)
						sw.WriteLine(.Dodat)
						sw.WriteLine(.Psc)
						sw.WriteLine(.KodStatu)
					End With
				End With
				With dpnPripravPodani.PracovniNeschopnostZacatek
					sw.WriteLine(.DatVys)
					sw.WriteLine(.DatNesOd)
					sw.WriteLine(.Dg)
					With .LekarVystavil
						sw.WriteLine(.NazevPzs)
						sw.WriteLine(.IcoPzs)
						sw.WriteLine(.IczPzs)
						sw.WriteLine(.Icpe)
						sw.WriteLine(.JmeLek)
					End With
					With .UpresneniNeschopnosti
						sw.WriteLine(.NemUrz)
						sw.WriteLine(.PracUraz)
						sw.WriteLine(.UrazJOs)
						sw.WriteLine(.AlkOma)
					End With
					With .Vychazky
						sw.WriteLine(.DatVychOd)
						sw.WriteLine(.DatVychDo)
						With .VychDen
							' Five day slots, each written as an Od_ then Do_ pair, give 10 lines
							' in the order Od_(0), Do_(0), Od_(1) … Do_(4), and the reader loops
							' the same way.
							For i As Integer = 0 To 4
								sw.WriteLine(.Od_(i))
								sw.WriteLine(.Do_(i))
							Next
						End With
					End With
				End With
				With dpnPripravPodani.PracovniNeschopnostUkonceni
					sw.WriteLine(.DatVys)
					sw.WriteLine(.DatNesOd)
					sw.WriteLine(.Dg)
					With .LekarVystavil
						sw.WriteLine(.NazevPzs)
						sw.WriteLine(.IcoPzs)
						sw.WriteLine(.IczPzs)
						sw.WriteLine(.Icpe)
						sw.WriteLine(.JmeLek)
					End With
					With .UpresneniNeschopnosti
						sw.WriteLine(.NemUrz)
						sw.WriteLine(.PracUraz)
						sw.WriteLine(.UrazJOs)
						sw.WriteLine(.AlkOma)
					End With
					' After the same Dg, LekarVystavil and UpresneniNeschopnosti layout as the
					' start block, the Ukonceni block adds three end fields and a second five-line
					' doctor group.
					sw.WriteLine(.DatVysUkon)
					sw.WriteLine(.DatNesDo)
					sw.WriteLine(.DgKonec)
					With .LekarRozhodl
						sw.WriteLine(.NazevPzs)
						sw.WriteLine(.IcoPzs)
						sw.WriteLine(.IczPzs)
						sw.WriteLine(.Icpe)
						sw.WriteLine(.JmeLek)
					End With
				End With
				With dpnPripravPodani.PracovniNeschopnostTrvani
					sw.WriteLine(.DatVysPtdpn)
					sw.WriteLine(.DatVysKeDni)
					With .LekarPotvrdil
						sw.WriteLine(.NazevPzs)
						sw.WriteLine(.IcoPzs)
						sw.WriteLine(.IczPzs)
						sw.WriteLine(.Icpe)
						sw.WriteLine(.JmeLek)
					End With
					sw.WriteLine(.DatPravTrvDo)
				End With
				' The HlaOseLek change blocks follow in a fixed order. ZmenaVychazek repeats the
				' Vychazky layout of the start block (2 date lines and 10 day lines) and then adds
				' three more fields.
				With dpnPripravPodani.HlaOseLek
					With .LekarVystavil
						sw.WriteLine(.NazevPzs)
						sw.WriteLine(.IcoPzs)
						sw.WriteLine(.IczPzs)
						sw.WriteLine(.Icpe)
						sw.WriteLine(.JmeLek)
					End With
					With .ZmenaMistaPobytu
						sw.WriteLine(.Uli)
						sw.WriteLine(.CisPop)
						sw.WriteLine(.CisOri)
						sw.WriteLine(.NazObce)
						sw.WriteLine(.Dodat)
						sw.WriteLine(.Psc)
						sw.WriteLine(.KodStatu)
						sw.WriteLine(.PlatOd)
						sw.WriteLine(.PlatDo)
					End With
					With .ZmenaDiagnozy
						sw.WriteLine(.DatZme)
						sw.WriteLine(.Dg)
					End With
					With .PoruseniLecebnehoRezimu
						sw.WriteLine(.PorusLecRez)
						sw.WriteLine(.PoznPorRez)
					End With
					With .PredaniDoPece
						sw.WriteLine(.PredDoPece)
						sw.WriteLine(.DatZme)
					End With
					With .PrevzetiDoPece
						sw.WriteLine(.PrevDoPece)
						sw.WriteLine(.DatZme)
						With .LekarPredal
							sw.WriteLine(.NazevPzs)
							sw.WriteLine(.IcoPzs)
							sw.WriteLine(.IczPzs)
							sw.WriteLine(.Icpe)
							sw.WriteLine(.JmeLek)
						End With
					End With
					With .ZmenaVychazek
						sw.WriteLine(.Vychazky.DatVychOd)
						sw.WriteLine(.Vychazky.DatVychDo)
						With .Vychazky.VychDen
							For i As Integer = 0 To 4
								sw.WriteLine(.Od_(i))
								sw.WriteLine(.Do_(i))
							Next
						End With
						sw.WriteLine(.PovolVych)
						sw.WriteLine(.ZrusVych)
						sw.WriteLine(.IndVych)
					End With
					With .ZmenaHospitalizace
						sw.WriteLine(.ZmenaHosp)
						sw.WriteLine(.HospOd)
						sw.WriteLine(.HospDo)
					End With
				End With
				' The four 10-element arrays are written one whole array after another (all
				' DatKon, then TrvDpn, DatPris, OseLek) rather than interleaved, so they fill 40
				' consecutive lines before the five single settings.
				With dpnPripravPodani.Param
					For i As Integer = 0 To 9
						sw.WriteLine(.DatKon(i))
					Next
					For i As Integer = 0 To 9
						sw.WriteLine(.TrvDpn(i))
					Next
					For i As Integer = 0 To 9
						sw.WriteLine(.DatPris(i))
					Next
					For i As Integer = 0 To 9
						sw.WriteLine(.OseLek(i))
					Next
					sw.WriteLine(.CoTiskDokl)
					sw.WriteLine(.TiskS)
					sw.WriteLine(.PrintName)
					sw.WriteLine(.Eu)
					sw.WriteLine(.TypViewer)
				End With
				' Close flushes the buffered text before True is returned, and the Using block
				' disposes the writer as well.
				sw.Close()
			End Using
			Return True
		Catch ex As Exception
			' The exception is logged under this method's name and reduced to False, so callers
			' only see success or failure.
			ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Zapis_DpnPripravPodani_do_TMP")
			Return False
		End Try
	End Function

	''' <summary>
	''' Reads the file at inCelaCesta into the record in the same field order as
	''' Zapis_DpnPripravPodani_do_TMP, then lets Kontrola_Naplneni_DpnPripravPodani decide the
	''' result. Each field is guarded by Peek, which is negative only at end of file, so a short
	''' file leaves the remaining fields as the caller passed them instead of failing. For example,
	''' a 100-line file fills the 97 lines up to the end of PracovniNeschopnostTrvani plus NazevPzs,
	''' IcoPzs and IczPzs of HlaOseLek.LekarVystavil, leaving the other 87 fields unchanged. An
	''' empty line is not end of file and overwrites its field with an empty string.
	''' </summary>
	Private Shared Function Nacteni_DpnPripravPodani(ByRef dpnPripravPodani As TypDpnPripravPodani, ByVal inCelaCesta As String) As Boolean
		Try
			Using sr As New StreamReader(inCelaCesta, System.Text.Encoding.Default)
				With dpnPripravPodani.HlavickaDpn
					' The header block comes first, and reordering any line here without the same
					' change in the writer misassigns every field after it.
					If Not sr.Peek() < 0 Then .DilDpn = sr.ReadLine()
					If Not sr.Peek() < 0 Then .CertSn = sr.ReadLine()
					If Not sr.Peek() < 0 Then .CertSubj = sr.ReadLine()
					If Not sr.Peek() < 0 Then .SuklSn = sr.ReadLine()
					If Not sr.Peek() < 0 Then .SuklSubj = sr.ReadLine()
					If Not sr.Peek() < 0 Then .VerzeSluzby = sr.ReadLine()
					If Not sr.Peek() < 0 Then .DuvodUcel = sr.ReadLine()
					If Not sr.Peek() < 0 Then .Popis = sr.ReadLine()
					If Not sr.Peek() < 0 Then .IcpE = sr.ReadLine()
					If Not sr.Peek() < 0 Then .PriJmeLek = sr.ReadLine()
					If Not sr.Peek() < 0 Then .NazOrd = sr.ReadLine()
					If Not sr.Peek() < 0 Then .Ico = sr.ReadLine()
					If Not sr.Peek() < 0 Then .Icz = sr.ReadLine()
					If Not sr.Peek() < 0 Then .Icp = sr.ReadLine()
					If Not sr.Peek() < 0 Then .VarSym = sr.ReadLine()
					If Not sr.Peek() < 0 Then .CisCer = sr.ReadLine()
					If Not sr.Peek() < 0 Then .IdDatSchr = sr.ReadLine()
					If Not sr.Peek() < 0 Then .KodSsz = sr.ReadLine()
					If Not sr.Peek() < 0 Then .SpravcePoj = sr.ReadLine()
					If Not sr.Peek() < 0 Then .CisloRozh = sr.ReadLine()
					If Not sr.Peek() < 0 Then .OprPod = sr.ReadLine()
				End With
				With dpnPripravPodani.Pojistenec
					If Not sr.Peek() < 0 Then .Jme = sr.ReadLine()
					If Not sr.Peek() < 0 Then .Pri = sr.ReadLine()
					If Not sr.Peek() < 0 Then .Tit = sr.ReadLine()
					If Not sr.Peek() < 0 Then .Rc = sr.ReadLine()
					If Not sr.Peek() < 0 Then .DatNar = sr.ReadLine()
					If Not sr.Peek() < 0 Then .Tel = sr.ReadLine()
				End With
				With dpnPripravPodani.AdresaMistaPobytu
					If Not sr.Peek() < 0 Then .Uli = sr.ReadLine()
					If Not sr.Peek() < 0 Then .CisPop = sr.ReadLine()
					If Not sr.Peek() < 0 Then .CisOri = sr.ReadLine()
					If Not sr.Peek() < 0 Then .NazObce = sr.ReadLine()
					If Not sr.Peek() < 0 Then .Dodat = sr.ReadLine()
					If Not sr.Peek() < 0 Then .Psc = sr.ReadLine()
					If Not sr.Peek() < 0 Then .KodStatu = sr.ReadLine()
				End With
				With dpnPripravPodani.Zamestnani
					If Not sr.Peek() < 0 Then .IdZam = sr.ReadLine()
					If Not sr.Peek() < 0 Then .Nazev = sr.ReadLine()
					If Not sr.Peek() < 0 Then .VarSym = sr.ReadLine()
					If Not sr.Peek() < 0 Then .Profese = sr.ReadLine()
					With .Adresa
						If Not sr.Peek() < 0 Then .Uli = sr.ReadLine()
						If Not sr.Peek() < 0 Then .CisPop = sr.ReadLine()
						If Not sr.Peek() < 0 Then .CisOri = sr.ReadLine()
						If Not sr.Peek() < 0 Then .NazObce = sr.ReadLine()
						If Not sr.Peek() < 0 Then .Dodat = sr.ReadLine()
						If Not sr.Peek() < 0 Then .Psc = sr.ReadLine()
						If Not sr.Peek() < 0 Then .KodStatu = sr.ReadLine()
					End With
				End With
				With dpnPripravPodani.PracovniNeschopnostZacatek
					If Not sr.Peek() < 0 Then .DatVys = sr.ReadLine()
					If Not sr.Peek() < 0 Then .DatNesOd = sr.ReadLine()
					If Not sr.Peek() < 0 Then .Dg = sr.ReadLine()
					With .LekarVystavil
						If Not sr.Peek() < 0 Then .NazevPzs = sr.ReadLine()
						If Not sr.Peek() < 0 Then .IcoPzs = sr.ReadLine()
						If Not sr.Peek() < 0 Then .IczPzs = sr.ReadLine()
						If Not sr.Peek() < 0 Then .Icpe = sr.ReadLine()
						If Not sr.Peek() < 0 Then .JmeLek = sr.ReadLine()
					End With
					With .UpresneniNeschopnosti
						If Not sr.Peek() < 0 Then .NemUrz = sr.ReadLine()
						If Not sr.Peek() < 0 Then .PracUraz = sr.ReadLine()
						If Not sr.Peek() < 0 Then .UrazJOs = sr.ReadLine()
						If Not sr.Peek() < 0 Then .AlkOma = sr.ReadLine()
					End With
					With .Vychazky
						If Not sr.Peek() < 0 Then .DatVychOd = sr.ReadLine()
						If Not sr.Peek() < 0 Then .DatVychDo = sr.ReadLine()
						With .VychDen
							For i As Integer = 0 To 4
								' This uses the writer's Od_/Do_ interleaving: 10 lines for the 5
								' day slots.
								If Not sr.Peek() < 0 Then .Od_(i) = sr.ReadLine()
								If Not sr.Peek() < 0 Then .Do_(i) = sr.ReadLine()
							Next
						End With
					End With
				End With
				With dpnPripravPodani.PracovniNeschopnostUkonceni
					If Not sr.Peek() < 0 Then .DatVys = sr.ReadLine()
					If Not sr.Peek() < 0 Then .DatNesOd = sr.ReadLine()
					If Not sr.Peek() < 0 Then .Dg = sr.ReadLine()
					With .LekarVystavil
						If Not sr.Peek() < 0 Then .NazevPzs = sr.ReadLine()
						If Not sr.Peek() < 0 Then .IcoPzs = sr.ReadLine()
						If Not sr.Peek() < 0 Then .IczPzs = sr.ReadLine()
						If Not sr.Peek() < 0 Then .Icpe = sr.ReadLine()
						If Not sr.Peek() < 0 Then .JmeLek = sr.ReadLine()
					End With
					With .UpresneniNeschopnosti
						If Not sr.Peek() < 0 Then .NemUrz = sr.ReadLine()
						If Not sr.Peek() < 0 Then .PracUraz = sr.ReadLine()
						If Not sr.Peek() < 0 Then .UrazJOs = sr.ReadLine()
						If Not sr.Peek() < 0 Then .AlkOma = sr.ReadLine()
					End With
					If Not sr.Peek() < 0 Then .DatVysUkon = sr.ReadLine()
					If Not sr.Peek() < 0 Then .DatNesDo = sr.ReadLine()
					If Not sr.Peek() < 0 Then .DgKonec = sr.ReadLine()
					With .LekarRozhodl
						If Not sr.Peek() < 0 Then .NazevPzs = sr.ReadLine()
						If Not sr.Peek() < 0 Then .IcoPzs = sr.ReadLine()
						If Not sr.Peek() < 0 Then .IczPzs = sr.ReadLine()
						If Not sr.Peek() < 0 Then .Icpe = sr.ReadLine()
						If Not sr.Peek() < 0 Then .JmeLek = sr.ReadLine()
					End With
				End With
				With dpnPripravPodani.PracovniNeschopnostTrvani
					If Not sr.Peek() < 0 Then .DatVysPtdpn = sr.ReadLine()
					If Not sr.Peek() < 0 Then .DatVysKeDni = sr.ReadLine()
					With .LekarPotvrdil
						If Not sr.Peek() < 0 Then .NazevPzs = sr.ReadLine()
						If Not sr.Peek() < 0 Then .IcoPzs = sr.ReadLine()
						If Not sr.Peek() < 0 Then .IczPzs = sr.ReadLine()
						If Not sr.Peek() < 0 Then .Icpe = sr.ReadLine()
						If Not sr.Peek() < 0 Then .JmeLek = sr.ReadLine()
					End With
					If Not sr.Peek() < 0 Then .DatPravTrvDo = sr.ReadLine()
				End With
				With dpnPripravPodani.HlaOseLek
					With .LekarVystavil
						If Not sr.Peek() < 0 Then .NazevPzs = sr.ReadLine()
						If Not sr.Peek() < 0 Then .IcoPzs = sr.ReadLine()
						If Not sr.Peek() < 0 Then .IczPzs = sr.ReadLine()
						If Not sr.Peek() < 0 Then .Icpe = sr.ReadLine()
						If Not sr.Peek() < 0 Then .JmeLek = sr.ReadLine()
					End With
					With .ZmenaMistaPobytu
						If Not sr.Peek() < 0 Then .Uli = sr.ReadLine()
						If Not sr.Peek() < 0 Then .CisPop = sr.ReadLine()
						If Not sr.Peek() < 0 Then .CisOri = sr.ReadLine()
						If Not sr.Peek() < 0 Then .NazObce = sr.ReadLine()
						If Not sr.Peek() < 0 Then .Dodat = sr.ReadLine()
						If Not sr.Peek() < 0 Then .Psc = sr.ReadLine()
						If Not sr.Peek() < 0 Then .KodStatu = sr.ReadLine()
						If Not sr.Peek() < 0 Then .PlatOd = sr.ReadLine()
						If Not sr.Peek() < 0 Then .PlatDo = sr.ReadLine()
					End With
					With .ZmenaDiagnozy
						If Not sr.Peek() < 0 Then .DatZme = sr.ReadLine()
						If Not sr.Peek() < 0 Then .Dg = sr.ReadLine()
					End With
					With .PoruseniLecebnehoRezimu
						If Not sr.Peek() < 0 Then .PorusLecRez = sr.ReadLine()
						If Not sr.Peek() < 0 Then .PoznPorRez = sr.ReadLine()
					End With
					With .PredaniDoPece
						If Not sr.Peek() < 0 Then .PredDoPece = sr.ReadLine()
						If Not sr.Peek() < 0 Then .DatZme = sr.ReadLine()
					End With
					With .PrevzetiDoPece
						If Not sr.Peek() < 0 Then .PrevDoPece = sr.ReadLine()
						If Not sr.Peek() < 0 Then .DatZme = sr.ReadLine()
						With .LekarPredal
							If Not sr.Peek() < 0 Then .NazevPzs = sr.ReadLine()
							If Not sr.Peek() < 0 Then .IcoPzs = sr.ReadLine()
							If Not sr.Peek() < 0 Then .IczPzs = sr.ReadLine()
							If Not sr.Peek() < 0 Then .Icpe = sr.ReadLine()
							If Not sr.Peek() < 0 Then .JmeLek = sr.ReadLine()
						End With
					End With
					With .ZmenaVychazek
						If Not sr.Peek() < 0 Then .Vychazky.DatVychOd = sr.ReadLine()
						If Not sr.Peek() < 0 Then .Vychazky.DatVychDo = sr.ReadLine()
						With .Vychazky.VychDen
							For i As Integer = 0 To 4
								If Not sr.Peek() < 0 Then .Od_(i) = sr.ReadLine()
								If Not sr.Peek() < 0 Then .Do_(i) = sr.ReadLine()
							Next
						End With
						If Not sr.Peek() < 0 Then .PovolVych = sr.ReadLine()
						If Not sr.Peek() < 0 Then .ZrusVych = sr.ReadLine()
						If Not sr.Peek() < 0 Then .IndVych = sr.ReadLine()
					End With
					With .ZmenaHospitalizace
						If Not sr.Peek() < 0 Then .ZmenaHosp = sr.ReadLine()
						If Not sr.Peek() < 0 Then .HospOd = sr.ReadLine()
						If Not sr.Peek() < 0 Then .HospDo = sr.ReadLine()
					End With
				End With
				' The Param arrays are read one whole array at a time, matching the writer's 4 ×
				' 10 layout.
				With dpnPripravPodani.Param
					For i As Integer = 0 To 9
						If Not sr.Peek() < 0 Then .DatKon(i) = sr.ReadLine()
					Next
					For i As Integer = 0 To 9
						If Not sr.Peek() < 0 Then .TrvDpn(i) = sr.ReadLine()
					Next
					For i As Integer = 0 To 9
						If Not sr.Peek() < 0 Then .DatPris(i) = sr.ReadLine()
					Next
					For i As Integer = 0 To 9
						If Not sr.Peek() < 0 Then .OseLek(i) = sr.ReadLine()
					Next
					If Not sr.Peek() < 0 Then .CoTiskDokl = sr.ReadLine()
					If Not sr.Peek() < 0 Then .TiskS = sr.ReadLine()
					If Not sr.Peek() < 0 Then .PrintName = sr.ReadLine()
					If Not sr.Peek() < 0 Then .Eu = sr.ReadLine()
					If Not sr.Peek() < 0 Then .TypViewer = sr.ReadLine()
					' TypViewer always ends up as "1" after a load, whatever the last line of the
					' file held.
					.TypViewer = "1"
				End With
				sr.Close()
			End Using
			' The load succeeds only if the filled record passes
			' Kontrola_Naplneni_DpnPripravPodani, and this method logs nothing of its own when
			' that check returns False.
			If Kontrola_Naplneni_DpnPripravPodani(dpnPripravPodani) Then
				Return True
			End If
			Return False
		Catch ex As Exception
			ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_DpnPripravPodani")
			Return False
		End Try
	End Function

	''' <summary>
	''' Produces the input file for the read step. Vzorove_Naplneni_DpnPripravPodani fills the
	''' record for the given dilDpn and Zapis_DpnPripravPodani_do_TMP writes it, and True needs both
	''' to succeed. If either returns False, this method returns False without logging anything
	''' itself.
	''' </summary>
	Private Shared Function Generace_DpnPripravPodani(ByRef dpnPripravPodani As TypDpnPripravPodani, ByVal dilDpn As Integer) As Boolean
		Try
			' When GlobalParams.ZVb6 is set, nothing is filled or written and True is returned, so
			' Dpn_PripravPodani goes on to check for and read whatever DpnPripravPodani.tmp
			' already exists under GCestaTemp.
			If GlobalParams.ZVb6 Then
				Return True
			End If
			If Vzorove_Naplneni_DpnPripravPodani(dpnPripravPodani, dilDpn) Then
				If Zapis_DpnPripravPodani_do_TMP(dpnPripravPodani) Then
					Return True
				End If
			End If
			Return False
		Catch ex As Exception
			ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_DpnPripravPodani")
			Return False
		End Try
	End Function

	''' <summary>
	''' Runs the whole sequence: clear old result files, generate, write, read back and check, then
	''' send. Each failed step writes to Answer.tmp and stops before the send.
	''' </summary>
	Public Shared Sub Dpn_PripravPodani(ByVal dilDpn As Integer)
		Try
			Dim dpnPripravPodani As TypDpnPripravPodani = Nothing
			' The write and read loops index both VychDen members at 0 to 4 and the Param arrays
			' at 0 to 9, and these Initialize calls run on the fresh record before either of those
			' methods touches it.
			dpnPripravPodani.PracovniNeschopnostZacatek.Vychazky.VychDen.Initialize()
			dpnPripravPodani.HlaOseLek.ZmenaVychazek.Vychazky.VychDen.Initialize()
			dpnPripravPodani.Param.Initialize()
			' Answer.tmp is removed first so that a message found there afterwards belongs to this
			' run. If the delete fails, the failure is reported through Answer.tmp and the run
			' stops.
			If Not ClassFce.File_Kill(GCestaTemp & "Answer.tmp") Then
				ClassFce.Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat soubor:  'Answer.tmp' !", "Dpn_PripravPodani")
				Return
			End If
			' PrintState.tmp is cleared as well, and a failed delete stops the run before anything
			' is generated.
			If Not ClassFce.File_Kill(GCestaTemp & "PrintState.tmp") Then
				ClassFce.Zapis_Chyby_do_Answer_TMP("Nepodařilo se vymazat soubor:  'PrintState.tmp' !", "Dpn_PripravPodani")
				Return
			End If
			' A False from generation ends the run, and any logged detail comes from
			' Generace_DpnPripravPodani or the methods it calls.
			If Not Generace_DpnPripravPodani(dpnPripravPodani, dilDpn) Then Return
			' This check matters most when generation was skipped under GlobalParams.ZVb6, since
			' then no file was written in this run.
			If Not ClassFce.File_Exists(GCestaTemp & "DpnPripravPodani.tmp") Then
				ClassFce.Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  'DpnPripravPodani.tmp' !", "Dpn_PripravPodani")
				Return
			End If
			' This reads from the same path the writer uses, filling the record built above, and
			' only a record that loads and passes the check reaches Send_Dpn_PripravPodani.
			If Not Nacteni_DpnPripravPodani(dpnPripravPodani, GCestaTemp & "DpnPripravPodani.tmp") Then Return
			Send_Dpn_PripravPodani(dpnPripravPodani)
		Catch ex As Exception
			' Any exception not handled inside the called methods is logged here under this
			' method's name, and nothing is sent.
			ClassFce.Zapis_Chyby_do_Answer_TMP(ex.Message, "Dpn_PripravPodani")
		End Try
	End Sub
End Class
End Namespace
