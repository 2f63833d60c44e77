' Builds an e-prescription voucher record of type TypZalozitPoukaz, saves it as the line-based
' text file ZalozitPoukaz.tmp in GCestaTemp, then reads that file back into the record and passes
' it to Zalozit_Poukaz. Send_Zalozit_Poukaz drives the flow: Generace_ZalozitPoukaz fills,
' completes and checks the record and calls Zapis_ZalozitPoukaz_do_TMP, then Nacteni_ZalozitPoukaz
' reloads the record. The writer and the reader share one implicit format in which fields are
' matched only by their position, so both must keep the same field order and the same count-driven
' loops. Errors are logged and written to Answer.tmp through Zapis_Chyby_do_Answer_TMP, and each
' step stops the chain by returning False.
Imports System.IO
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.Common.GlobalParams

Namespace ePoukazy
Partial Public Class ClassEPoukazy

    ' Zapis ePoukazu do souboru ZalozitPoukaz.tmp
    Private Shared Function Zapis_ZalozitPoukaz_do_TMP(ByRef ePoukaz As TypZalozitPoukaz) As Boolean

        Try

            ' Append is False, so each call replaces any earlier ZalozitPoukaz.tmp completely. The
            ' reader opens the file with the same System.Text.Encoding.Default, which keeps Czech
            ' diacritics in names and addresses intact across the round trip.
            Using SW As StreamWriter = New StreamWriter(GCestaTemp & "ZalozitPoukaz." & "tmp", False, System.Text.Encoding.Default)

                ' Each value takes exactly one line, in the order that Nacteni_ZalozitPoukaz reads
                ' them. No value may contain a line break, because the extra line would shift
                ' every later field in the reader by one position.
                With ePoukaz
                    'Sekce ZalozitPoukaz
                    SW.WriteLine(.TypPoukazu)

                    ' The header takes 8 lines: TypPoukazu first, then these seven certificate and
                    ' path values. The reader relies on TypPoukazu being first, because its value
                    ' decides which type-specific section is expected later.
                    SW.WriteLine(.QCertSn)
                    SW.WriteLine(.QCertSubj)
                    SW.WriteLine(.SuklSn)
                    SW.WriteLine(.SuklSubj)
                    SW.WriteLine(.CestaCise)
                    SW.WriteLine(.CestaData)
                    SW.WriteLine(.NazevMdb)

                    ' Doklad
                    With .Doklad
                        ' The Doklad block follows the header: 3 lines here, then 22 patient
                        ' lines, 10 prescriber lines and 5 revision lines. That makes PocZpl the
                        ' 49th line of the file.
                        SW.WriteLine(.DatumVystaveni)
                        SW.WriteLine(.PlatnostDo)
                        SW.WriteLine(.Rodina)

                        'Pacient
                        With .Pacient
                            ' The 22 patient fields must stay in exactly this order, because
                            ' Nacteni_ZalozitPoukaz assigns them in the same sequence.
                            SW.WriteLine(.Prijmeni)
                            SW.WriteLine(.Jmena)
                            SW.WriteLine(.DatumNarozeni)
                            SW.WriteLine(.NazevUlice)
                            SW.WriteLine(.CisloPopisne)
                            SW.WriteLine(.CisloEvidencni)
                            SW.WriteLine(.CisloOrientacni)
                            SW.WriteLine(.NazevObce)
                            SW.WriteLine(.NazevCastiObce)
                            SW.WriteLine(.NazevOkresu)
                            SW.WriteLine(.Psc)
                            SW.WriteLine(.DruhDokladu)
                            SW.WriteLine(.CisloDokladu)
                            SW.WriteLine(.Rob)
                            SW.WriteLine(.Cp)
                            SW.WriteLine(.Zp)
                            SW.WriteLine(.Telefon)
                            SW.WriteLine(.Email)
                            SW.WriteLine(.Notifikace)
                            SW.WriteLine(.Veznice)
                            SW.WriteLine(.Hmotnost)
                            SW.WriteLine(.Pohlavi)
                        End With ' End Pacient

                        ' Predepisujici
                        With .Predepisujici
                            ' The 10 prescriber values, in the same order the reader expects.
                            SW.WriteLine(.Uzivatel)
                            SW.WriteLine(.Password)
                            SW.WriteLine(.Oddeleni)
                            SW.WriteLine(.Icz)
                            SW.WriteLine(.Icp)
                            SW.WriteLine(.Pzs)
                            SW.WriteLine(.Telefon)
                            SW.WriteLine(.Email)
                            SW.WriteLine(.Odbornost)
                            SW.WriteLine(.Podpis)
                        End With ' End Predepisujici

                        'Revize
                        With .Revize
                            ' The 5 revision values come before PocZpl in both the writer and the
                            ' reader.
                            SW.WriteLine(.SpecifikacePozadavku)
                            SW.WriteLine(.Zduvodneni)
                            SW.WriteLine(.ZadankaPzs)
                            SW.WriteLine(.DatumSignalniKod)
                            SW.WriteLine(.DatumPodani)
                        End With ' End Revize

                        ' PocZpl is written for every type, but its items are written only inside
                        ' the matching Case below. For a TypPoukazu other than 1, 2 or 3, no item
                        ' lines follow it, and the reader skips the same section, so the two stay
                        ' aligned.
                        SW.WriteLine(.PocZpl)

                        ' Only the section for the chosen type is written, so the file holds one
                        ' of three possible layouts. The reader makes the same choice from the
                        ' TypPoukazu value it read from the first line.
                        Select Case MyCInt(ePoukaz.TypPoukazu)
                            Case 1 'Foniatricka
                                With .Foniatricka
                                    ' Each Zpl item takes 8 lines, so PocZpl = 3 writes 24 lines
                                    ' here. The loop bound comes from ePoukaz.Doklad.PocZpl and
                                    ' not from the size of the Zpl array, so PocZpl must not
                                    ' exceed the array; otherwise an exception goes to the Catch
                                    ' and the method returns False.
                                    For i As Integer = 0 To MyCInt(ePoukaz.Doklad.PocZpl) - 1
                                        With .Zpl(i)
                                            SW.WriteLine(.Kod)
                                            SW.WriteLine(.Nazev)
                                            SW.WriteLine(.Skupina)
                                            SW.WriteLine(.Mnozstvi)
                                            SW.WriteLine(.Mj)
                                            SW.WriteLine(.Uhrada)
                                            SW.WriteLine(.Nezamenovat)
                                            SW.WriteLine(.IdZpZdroj)
                                        End With ' End Foniatricka.Zpl(i)
                                    Next i

                                    ' The foniatric section ends with one IndikacniSkupina line
                                    ' after the items.
                                    SW.WriteLine(.IndikacniSkupina)
                                End With
                            ' Worked example: PocZpl = 2 and PocSkel = 1 give 16 item lines, 4 aid
                            ' lines, 10 right-eye lines, 10 left-eye lines, the PocSkel line and 1
                            ' lens line. That is 42 lines for this section.
                            Case 2 ' Opticka
                                With .Opticka
                                    For i As Integer = 0 To MyCInt(ePoukaz.Doklad.PocZpl) - 1
                                        With .Zpl(i)
                                            SW.WriteLine(.Kod)
                                            SW.WriteLine(.Nazev)
                                            SW.WriteLine(.Skupina)
                                            SW.WriteLine(.Mnozstvi)
                                            SW.WriteLine(.Mj)
                                            SW.WriteLine(.Uhrada)
                                            SW.WriteLine(.Nezamenovat)
                                            SW.WriteLine(.IdZpZdroj)
                                        End With ' End Opticka.Zpl(i)
                                    Next i

                                    ' These four values sit between the items and the two eye
                                    ' blocks, and the reader reads them in the same place.
                                    SW.WriteLine(.TypPomucky)
                                    SW.WriteLine(.Vzdalenost)
                                    SW.WriteLine(.BifokalniTyp)
                                    SW.WriteLine(.AbsorpcniVrstva)

                                    ' Both eye blocks use the same 10 fields in the same order,
                                    ' right eye first. Swapping the two blocks here or in the
                                    ' reader would silently exchange the two eyes' values.
                                    With .PraveOko
                                        SW.WriteLine(.SferaDioptrie)
                                        SW.WriteLine(.CylindrDp)
                                        SW.WriteLine(.CylindrOsa)
                                        SW.WriteLine(.Addice)
                                        SW.WriteLine(.OdchylkaVertikalni)
                                        SW.WriteLine(.OdchylkaVertikalniPrisma)
                                        SW.WriteLine(.OdchylkaHorizontalni)
                                        SW.WriteLine(.OdchylkaHorizontalniPrisma)
                                        SW.WriteLine(.PrismaDp)
                                        SW.WriteLine(.PrismaBasis)
                                    End With ' End Opticka.PraveOko

                                    With .LeveOko
                                        SW.WriteLine(.SferaDioptrie)
                                        SW.WriteLine(.CylindrDp)
                                        SW.WriteLine(.CylindrOsa)
                                        SW.WriteLine(.Addice)
                                        SW.WriteLine(.OdchylkaVertikalni)
                                        SW.WriteLine(.OdchylkaVertikalniPrisma)
                                        SW.WriteLine(.OdchylkaHorizontalni)
                                        SW.WriteLine(.OdchylkaHorizontalniPrisma)
                                        SW.WriteLine(.PrismaDp)
                                        SW.WriteLine(.PrismaBasis)
                                    End With ' End Opticka.LeveOko

                                    ' The count is written before the lens items so the reader
                                    ' knows how many lines to read. The same loop bound rule as
                                    ' for PocZpl applies to the ProvedeniSkel array.
                                    SW.WriteLine(.PocSkel)
                                    For i As Integer = 0 To MyCInt(.PocSkel) - 1
                                        SW.WriteLine(.ProvedeniSkel(i))
                                    Next i

                                End With
                            ' The items are followed by six values specific to this voucher type.
                            Case 3 ' Lécebna 
                                With .Lecebna
                                    For i As Integer = 0 To MyCInt(ePoukaz.Doklad.PocZpl) - 1
                                        With .Zpl(i)
                                            SW.WriteLine(.Kod)
                                            SW.WriteLine(.Nazev)
                                            SW.WriteLine(.Skupina)
                                            SW.WriteLine(.Mnozstvi)
                                            SW.WriteLine(.Mj)
                                            SW.WriteLine(.Uhrada)
                                            SW.WriteLine(.Nezamenovat)
                                            SW.WriteLine(.IdZpZdroj)
                                        End With ' End Lecebna.Zpl(i)
                                    Next i

                                    ' These six lines end the type-specific part. The reader reads
                                    ' them in the same order.
                                    SW.WriteLine(.StupenInkontinence)
                                    SW.WriteLine(.Docasna)
                                    SW.WriteLine(.DocasnaPocetMesicu)
                                    SW.WriteLine(.VlastnikZp)
                                    SW.WriteLine(.Repasovana)
                                    SW.WriteLine(.IcpDelegujicihoOl)
                                End With
                        End Select

                        ' Diagnoses follow the same pattern as the other lists: the count on one
                        ' line, then one line per Dg entry. PocDg = 0 writes only the count line.
                        SW.WriteLine(.PocDg)
                        For i As Integer = 0 To MyCInt(.PocDg) - 1
                            SW.WriteLine(.Dg(i))
                        Next i

                        ' Five closing Doklad values follow the diagnoses in the same order in
                        ' both the writer and the reader.
                        SW.WriteLine(.Pozn)
                        SW.WriteLine(.PoznamkaPredepisujiciProZp)
                        SW.WriteLine(.DruhPojisteni)
                        SW.WriteLine(.StavPoukazu)
                        SW.WriteLine(.StavSchvalovani)
                    End With ' End .Doklad

                    'Zprava
                    With .Zprava
                        ' The two Zprava values come after the whole Doklad block. IdZpravy is not
                        ' written, because the reader creates a new one.
                        SW.WriteLine(.VerzeDr)
                        SW.WriteLine(.SwKlienta)
                    End With

                    ' AnoPdf is the last line of the file.
                    SW.WriteLine(.AnoPdf)
                End With 'Ukonceni ePoukaz

                SW.Close()
            End Using

            ' True is set only after the Using block has completed, so a failure while writing
            ' returns False.
            Zapis_ZalozitPoukaz_do_TMP = True

        Catch ex As Exception
            ' Unlike the other methods, this one shows errors in a message box as well as logging
            ' them and writing them to Answer.tmp.
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Zapis_ZalozitPoukaz_do_TMP")
            MsgBox(ex.Message)
            Zapis_ZalozitPoukaz_do_TMP = False
        End Try

    End Function

    ' Jde o načtení Vzorových Vstupních Dat 
    Private Shared Function Generace_ZalozitPoukaz(
        typPoukazu As Integer,
        ByRef ePoukaz As TypZalozitPoukaz,
        test As Boolean) As Boolean

        Try
            ' When ZVb6 is set, nothing is generated and ZalozitPoukaz.tmp is not rewritten.
            ' Send_Zalozit_Poukaz then reads whatever file already exists, and typPoukazu and test
            ' are not used here.
            If ZVb6 Then Return True

            ' Each step must succeed before the next one runs, and the first failure returns False
            ' without writing the file.
            If Vzorove_Naplneni_ZalozitPoukaz(typPoukazu, ePoukaz) = False Then Return False

            ' The test flag is used only in this step of the generation.
            If Doplneni_PU_do_ePoukazu(ePoukaz, test) = False Then Return False

            ' The check runs before writing, so a record that fails it never reaches
            ' ZalozitPoukaz.tmp.
            If Kontrola_Naplneni_ZalozitPoukaz(ePoukaz) = False Then Return False

            ' A False return here means the file may be missing or left over from an earlier run.
            ' The caller still checks that the file exists before reading it.
            If Zapis_ZalozitPoukaz_do_TMP(ePoukaz) = False Then Return False

            Return True

        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Generace_ZalozitPoukaz")
            Return False
        End Try

    End Function

    ' Ziskani VSTUPNICH Dat ze souboru do ePoukaz
    Private Shared Function Nacteni_ZalozitPoukaz(celaCesta As String, ByRef ePoukaz As TypZalozitPoukaz) As Boolean

        Try
            Dim i As Integer

            ' The record is reset first because the caller passes the same instance that was just
            ' written. Any field the file does not supply, such as a section of another voucher
            ' type or lines after a short file's end, then holds its reset value instead of
            ' leftover data.
            Vynulovani_ZalozitPoukaz(ePoukaz)

            ' The file must be read with the same encoding it was written with.
            Dim SR = New StreamReader(celaCesta, System.Text.Encoding.Default)
            Using SR

                'Sekce ZalozitPoukaz
                If SR.Peek >= 0 Then ePoukaz.TypPoukazu = SR.ReadLine() '  TypPoukazu ( 1 = Foniatricka , 2 = Oční optika, 3 = Lécebna )
                If SR.Peek >= 0 Then ePoukaz.QCertSn = SR.ReadLine() ' Sériové číslo certifikátu 
                If SR.Peek >= 0 Then ePoukaz.QCertSubj = SR.ReadLine() '  Subjekt certifikátu 
                If SR.Peek >= 0 Then ePoukaz.SuklSn = SR.ReadLine() ' Sériové číslo platného certifikátu SÚKL ze kterého bude později sestaven řetězec certifikátů
                If SR.Peek >= 0 Then ePoukaz.SuklSubj = SR.ReadLine() ' Subjekt platného certifikátu SÚKL
                If SR.Peek >= 0 Then ePoukaz.CestaCise = SR.ReadLine() ' Cesta soubor s číselníky
                If SR.Peek >= 0 Then ePoukaz.CestaData = SR.ReadLine() ' Cesta k adresáři pro data
                If SR.Peek >= 0 Then ePoukaz.NazevMdb = SR.ReadLine() ' Název databáze poukazu (musí existovat v CestaData)

                'Doklad
                With ePoukaz.Doklad
                    If SR.Peek >= 0 Then .DatumVystaveni = SR.ReadLine() ' Datum vystavení
                    If SR.Peek >= 0 Then .PlatnostDo = SR.ReadLine() ' Datum platnosti do
                    If SR.Peek >= 0 Then .Rodina = SR.ReadLine() ' Identifikace rodiny pro rozlišení dospělého a dítěte

                    'Pacient
                    With .Pacient
                        If SR.Peek >= 0 Then .Prijmeni = SR.ReadLine()
                        If SR.Peek >= 0 Then .Jmena = SR.ReadLine()
                        If SR.Peek >= 0 Then .DatumNarozeni = SR.ReadLine()
                        If SR.Peek >= 0 Then .NazevUlice = SR.ReadLine()
                        If SR.Peek >= 0 Then .CisloPopisne = SR.ReadLine()
                        If SR.Peek >= 0 Then .CisloEvidencni = SR.ReadLine()
                        If SR.Peek >= 0 Then .CisloOrientacni = SR.ReadLine()
                        If SR.Peek >= 0 Then .NazevObce = SR.ReadLine()
                        If SR.Peek >= 0 Then .NazevCastiObce = SR.ReadLine()
                        If SR.Peek >= 0 Then .NazevOkresu = SR.ReadLine()
                        If SR.Peek >= 0 Then .Psc = SR.ReadLine()
                        If SR.Peek >= 0 Then .DruhDokladu = SR.ReadLine()
                        If SR.Peek >= 0 Then .CisloDokladu = SR.ReadLine()
                        If SR.Peek >= 0 Then .Rob = SR.ReadLine() ' Rodné číslo pojištěnce
                        If SR.Peek >= 0 Then .Cp = SR.ReadLine() ' Číslo průkazu pojištěnce
                        If SR.Peek >= 0 Then .Zp = SR.ReadLine() ' Zdravotní pojišťovna
                        If SR.Peek >= 0 Then .Telefon = SR.ReadLine() ' Telefonní kontakt
                        If SR.Peek >= 0 Then .Email = SR.ReadLine() ' Email 
                        If SR.Peek >= 0 Then .Notifikace = SR.ReadLine()
                        If SR.Peek >= 0 Then .Veznice = SR.ReadLine() ' Vězeňské zařízení
                        If SR.Peek >= 0 Then .Hmotnost = SR.ReadLine() ' Hmotnost v kilogramech
                        If SR.Peek >= 0 Then .Pohlavi = SR.ReadLine() ' 0 – neznámé, 1 – muž, 2 – žena, 9 – neuvedeno
                    End With

                    'Předepisující
                    With .Predepisujici
                        If SR.Peek >= 0 Then .Uzivatel = SR.ReadLine()
                        If SR.Peek >= 0 Then .Password = SR.ReadLine()
                        If SR.Peek >= 0 Then .Oddeleni = SR.ReadLine()
                        If SR.Peek >= 0 Then .Icz = SR.ReadLine() ' Identifikátor zdravotníka
                        If SR.Peek >= 0 Then .Icp = SR.ReadLine() ' Identifikátor pracoviště
                        If SR.Peek >= 0 Then .Pzs = SR.ReadLine() ' Identifikátor PZS
                        If SR.Peek >= 0 Then .Telefon = SR.ReadLine() ' Telefonní kontakt
                        If SR.Peek >= 0 Then .Email = SR.ReadLine() ' Email
                        If SR.Peek >= 0 Then .Odbornost = SR.ReadLine() '  Kód odbornosti
                        If SR.Peek >= 0 Then .Podpis = SR.ReadLine() ' Podpis
                    End With

                    'Revize
                    With .Revize
                        If SR.Peek >= 0 Then .SpecifikacePozadavku = SR.ReadLine()
                        If SR.Peek >= 0 Then .Zduvodneni = SR.ReadLine()
                        If SR.Peek >= 0 Then .ZadankaPzs = SR.ReadLine()
                        If SR.Peek >= 0 Then .DatumSignalniKod = SR.ReadLine()
                        If SR.Peek >= 0 Then .DatumPodani = SR.ReadLine()
                    End With

                    ' PocZpl is read before the type switch and then drives the item loops. A
                    ' count larger than the Zpl array raises an exception, which the Catch turns
                    ' into False.
                    If SR.Peek >= 0 Then .PocZpl = SR.ReadLine()

                    ' The type comes from the file's first line and not from the typPoukazu
                    ' argument. When ZVb6 skipped generation, this value alone decides the layout.
                    Select Case MyCInt(ePoukaz.TypPoukazu) ' Podle Typu Poukazu
                        Case 1 'Foniatricka
                            With .Foniatricka
                                ' Every item reads 8 lines, which matches the writer's 8 WriteLine
                                ' calls per item.
                                For i = 0 To MyCInt(ePoukaz.Doklad.PocZpl) - 1
                                    If SR.Peek >= 0 Then .Zpl(i).Kod = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Nazev = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Skupina = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Mnozstvi = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Mj = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Uhrada = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Nezamenovat = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).IdZpZdroj = SR.ReadLine
                                Next i

                                If SR.Peek >= 0 Then .IndikacniSkupina = SR.ReadLine
                            End With
                        Case 2 'Opticka
                            With .Opticka
                                For i = 0 To MyCInt(ePoukaz.Doklad.PocZpl) - 1
                                    If SR.Peek >= 0 Then .Zpl(i).Kod = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Nazev = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Skupina = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Mnozstvi = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Mj = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Uhrada = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Nezamenovat = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).IdZpZdroj = SR.ReadLine
                                Next i

                                If SR.Peek >= 0 Then .TypPomucky = SR.ReadLine
                                If SR.Peek >= 0 Then .Vzdalenost = SR.ReadLine
                                If SR.Peek >= 0 Then .BifokalniTyp = SR.ReadLine
                                If SR.Peek >= 0 Then .AbsorpcniVrstva = SR.ReadLine

                                With .PraveOko
                                    If SR.Peek >= 0 Then .SferaDioptrie = SR.ReadLine
                                    If SR.Peek >= 0 Then .CylindrDp = SR.ReadLine
                                    If SR.Peek >= 0 Then .CylindrOsa = SR.ReadLine
                                    If SR.Peek >= 0 Then .Addice = SR.ReadLine
                                    If SR.Peek >= 0 Then .OdchylkaVertikalni = SR.ReadLine
                                    If SR.Peek >= 0 Then .OdchylkaVertikalniPrisma = SR.ReadLine
                                    If SR.Peek >= 0 Then .OdchylkaHorizontalni = SR.ReadLine
                                    If SR.Peek >= 0 Then .OdchylkaHorizontalniPrisma = SR.ReadLine
                                    If SR.Peek >= 0 Then .PrismaDp = SR.ReadLine
                                    If SR.Peek >= 0 Then .PrismaBasis = SR.ReadLine
                                End With

                                With .LeveOko
                                    If SR.Peek >= 0 Then .SferaDioptrie = SR.ReadLine
                                    If SR.Peek >= 0 Then .CylindrDp = SR.ReadLine
                                    If SR.Peek >= 0 Then .CylindrOsa = SR.ReadLine
                                    If SR.Peek >= 0 Then .Addice = SR.ReadLine
                                    If SR.Peek >= 0 Then .OdchylkaVertikalni = SR.ReadLine
                                    If SR.Peek >= 0 Then .OdchylkaVertikalniPrisma = SR.ReadLine
                                    If SR.Peek >= 0 Then .OdchylkaHorizontalni = SR.ReadLine
                                    If SR.Peek >= 0 Then .OdchylkaHorizontalniPrisma = SR.ReadLine
                                    If SR.Peek >= 0 Then .PrismaDp = SR.ReadLine
                                    If SR.Peek >= 0 Then .PrismaBasis = SR.ReadLine
                                End With

                                ' PocSkel has to be read before the loop below, because the loop
                                ' uses it as its bound.
                                If SR.Peek >= 0 Then .PocSkel = SR.ReadLine

                                ' PocSkel = 0 or a missing line leaves ProvedeniSkel untouched
                                ' after the reset.
                                For i = 0 To MyCInt(.PocSkel) - 1
                                    If SR.Peek >= 0 Then .ProvedeniSkel(i) = SR.ReadLine
                                Next i

                            End With

                        Case 3 'Lecebna
                            With .Lecebna
                                For i = 0 To MyCInt(ePoukaz.Doklad.PocZpl) - 1
                                    If SR.Peek >= 0 Then .Zpl(i).Kod = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Nazev = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Skupina = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Mnozstvi = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Mj = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Uhrada = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).Nezamenovat = SR.ReadLine
                                    If SR.Peek >= 0 Then .Zpl(i).IdZpZdroj = SR.ReadLine
                                Next i

                                If SR.Peek >= 0 Then .StupenInkontinence = SR.ReadLine
                                If SR.Peek >= 0 Then .Docasna = SR.ReadLine
                                If SR.Peek >= 0 Then .DocasnaPocetMesicu = SR.ReadLine
                                If SR.Peek >= 0 Then .VlastnikZp = SR.ReadLine
                                If SR.Peek >= 0 Then .Repasovana = SR.ReadLine
                                If SR.Peek >= 0 Then .IcpDelegujicihoOl = SR.ReadLine

                            End With 'Lecebna

                    End Select 'TypPoukazu

                    ' The diagnosis count is read right after the type section, matching the
                    ' writer.
                    If SR.Peek >= 0 Then .PocDg = SR.ReadLine

                    ' One Dg line is read per counted diagnosis.
                    For i = 0 To MyCInt(.PocDg) - 1
                        If SR.Peek >= 0 Then .Dg(i) = SR.ReadLine
                    Next i

                    ' The five closing Doklad fields are read in the writer's order.
                    If SR.Peek >= 0 Then .Pozn = SR.ReadLine
                    If SR.Peek >= 0 Then .PoznamkaPredepisujiciProZp = SR.ReadLine
                    If SR.Peek >= 0 Then .DruhPojisteni = SR.ReadLine
                    If SR.Peek >= 0 Then .StavPoukazu = SR.ReadLine
                    If SR.Peek >= 0 Then .StavSchvalovani = SR.ReadLine


                End With 'END doklad

                'Vraceni Dat ePoukaz.Zprava
                With ePoukaz.Zprava
                    ' The two Zprava fields come after the Doklad block, as in the writer.
                    If SR.Peek >= 0 Then .VerzeDr = SR.ReadLine()
                    If SR.Peek >= 0 Then .SwKlienta = SR.ReadLine()
                End With

                ' AnoPdf is the final line. Anything after it is ignored.
                If SR.Peek >= 0 Then ePoukaz.AnoPdf = SR.ReadLine() ' Ano PDF ( A = Ano PDF , N = Ne PDF )

                'Kontrola Naplneni není opět nutná ale ponechána
                If Kontrola_Naplneni_ZalozitPoukaz(ePoukaz) Then
                    ' The global paths are replaced only when the loaded record passes the check.
                    ' A rejected file leaves the previous GCestaCise and GCestaData in place.
                    GCestaCise = ePoukaz.CestaCise
                    GCestaData = ePoukaz.CestaData

                    ' The three dates are converted to the yyyy-MM-dd form. CDate parses according
                    ' to the current culture, so a value it cannot convert raises an exception,
                    ' and the Catch returns False.
                    ePoukaz.Doklad.DatumVystaveni = CDate(ePoukaz.Doklad.DatumVystaveni).ToString("yyyy-MM-dd")
                    ePoukaz.Doklad.PlatnostDo = CDate(ePoukaz.Doklad.PlatnostDo).ToString("yyyy-MM-dd")
                    ePoukaz.Doklad.Pacient.DatumNarozeni = CDate(ePoukaz.Doklad.Pacient.DatumNarozeni).ToString("yyyy-MM-dd")

                    ' A new GUID is created on every load, so each time a voucher is sent it gets
                    ' its own message identifier even when the file is unchanged.
                    ePoukaz.Zprava.IdZpravy = Guid.NewGuid().ToString()

                    ' Returning inside Using still disposes the reader.
                    Return True
                End If

            End Using  'ukonceni StreamReader

            ' This line is reached only when Kontrola_Naplneni_ZalozitPoukaz rejects the loaded
            ' record. In that case the globals and dates are left unchanged.
            Return False

        Catch ex As Exception
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Nacteni_ZalozitPoukaz")
            Return False
        End Try


    End Function


    ''' <summary>
    ''' This public entry runs the whole chain: prepare the record, generate and write the file,
    ''' reload it and call Zalozit_Poukaz. Because it is a Sub, failures are reported only through
    ''' the log and Answer.tmp, and each failing step simply exits.
    ''' </summary>
    Public Shared Sub Send_Zalozit_Poukaz(typPoukazu As Integer, Optional test As Boolean = False)
        Try

            Dim i As Integer
            ' A fresh record is created on each call, so nothing carries over between sends.
            Dim ePoukaz As TypZalozitPoukaz = New TypZalozitPoukaz

            ' Initialize is called on each nested type structure and on its arrays before any
            ' field is filled. The loops repeat the same call, and their counter is not used
            ' inside them.
            ePoukaz.Doklad.Foniatricka.Initialize()
            For i = 0 To 10
                ePoukaz.Doklad.Foniatricka.Zpl.Initialize()
            Next

            ' The optical section also has the lens array, which is initialized together with its
            ' Zpl array.
            ePoukaz.Doklad.Opticka.Initialize()
            For i = 0 To 10
                ePoukaz.Doklad.Opticka.Zpl.Initialize()
                ePoukaz.Doklad.Opticka.ProvedeniSkel.Initialize()

            Next

            ' The third type's structure and its item array are prepared the same way.
            ePoukaz.Doklad.Lecebna.Initialize()
            For i = 0 To 10
                ePoukaz.Doklad.Lecebna.Zpl.Initialize()
            Next

            ' Doklad and its diagnosis array are prepared last.
            ePoukaz.Doklad.Initialize()
            For i = 0 To 10
                ePoukaz.Doklad.Dg.Initialize()
            Next

            ' Outputs of an earlier run are deleted first, so any Answer.tmp, BarCode.jpg or
            ' QRCode.jpg found afterwards belongs to this call.
            File_Kill(GCestaTemp & "Answer." & "tmp")
            File_Kill(GCestaTemp & "BarCode.jpg")
            File_Kill(GCestaTemp & "QRCode.jpg")

            ' Generation writes ZalozitPoukaz.tmp. When ZVb6 is set, it returns True without
            ' writing anything.
            If Generace_ZalozitPoukaz(typPoukazu, ePoukaz, test) = False Then Exit Sub

            'Pokud se vygeneruje úspěšně soubor ZalozitPoukaz.tmp,
            'pak pokračuje dalším krokem ( nemusí se stisknout žádná další tlačítko )
            If File_Exists(GCestaTemp & "ZalozitPoukaz." & "tmp") = False Then
                ' Chr(39) is an apostrophe, so the file name appears in quotes in the error text.
                Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  " & Chr(39) & "ZalozitPoukaz." & "tmp" & Chr(39) & " !",
                                          "Send_Zalozit_Poukaz")
                Exit Sub
            End If

            ' The same ePoukaz instance is reset and refilled from the file. What Zalozit_Poukaz
            ' receives is therefore exactly the file's content, plus the normalized dates and the
            ' new IdZpravy.
            If Nacteni_ZalozitPoukaz(GCestaTemp & "ZalozitPoukaz." & "tmp", ePoukaz) = False Then Exit Sub

            ' Zalozit_Poukaz is reached only when every earlier step succeeded, and it gets the
            ' same test flag that was given to generation.
            Zalozit_Poukaz(ePoukaz, test)

        Catch ex As Exception
            ' Exceptions are not rethrown here. They are logged and written to Answer.tmp for
            ' whatever reads that file.
            Logger.Error(ex)
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Send_Zalozit_Poukaz")
        End Try
    End Sub


End Class
End Namespace
