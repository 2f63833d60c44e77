' Reads a vaccination record from the eOčkování service, shows a patient's list of performed
' vaccinations in a grid dialog, and builds the query that asks for that list.
' NacistZaznamOckovani drives the record request: it generates and loads NacistZaznamOckovani.tmp
' from the temp folder, validates the input, checks that both database files exist, loads access
' data and then hands everything to Send_NacistZaznamOckovani. Every failure ends the run early
' and is reported through Zapis_Chyby_do_Answer_TMP, so Answer.tmp is the shared channel for
' errors. The display and query-building routines take the same input, patient and access-data
' structures and do not call each other here.
Imports AxAcroPDFLib
Imports NLog
Imports PdfFileWriter
Imports RestSharp.Serializers
Imports System.IO
Imports System.ServiceModel
Imports System.Windows.Forms
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.CUZOService
Imports MelvoVan.Extensions.Extension
Imports MelvoVan.Isin.eOckovani
Imports MelvoVan.Isin.eOckovani.ClassIsin
Imports MelvoVan.Isin.Entity.Vakcinace

Namespace eOckovani
    Partial Public Class ClasseOckovani

        ''' <summary>
        ''' Stops at the first missing field in a fixed order (data path, card-index file, code-list
        ''' path, code-list file, certificate serial, password, interface version, document ID), so
        ''' only that one message is reported. Each branch only sets chyba and returns, and the
        ''' Finally block writes whichever message is set, including an exception message from the
        ''' Catch, to Answer.tmp.
        ''' </summary>
        Private Shared Function Kontrola_Naplneni_NacistZaznamOckovaniVstup(ByRef nacistZaznamOckovaniVstup As TypNacistZaznamOckovaniVstup) As Boolean

            ' Must start empty because the Finally block writes it whenever Je_Text is true, so a
            ' passing check writes nothing.
            Dim chyba As String = ""

            Try

                If Not nacistZaznamOckovaniVstup.CestaData.Je_Text Then
                    chyba = "Schází cesta k databázovému souboru kartotéky !"
                    Return False
                End If

                If Not nacistZaznamOckovaniVstup.KartotekaMdb.Je_Text Then
                    chyba = "Schází název databázového souboru kartotéky !"
                    Return False
                End If

                If Not nacistZaznamOckovaniVstup.CestaCise.Je_Text Then
                    chyba = "Schází cesta k databázovému souboru číselníků !"
                    Return False
                End If

                If Not nacistZaznamOckovaniVstup.CiselnikyMdb.Je_Text Then
                    chyba = "Schází název databázového souboru číselníků !"
                    Return False
                End If

                If Not nacistZaznamOckovaniVstup.QCertSn.Je_Text Then
                    chyba = "Schází sériové číslo kvalifikovaného certifikátu !"
                    Return False
                End If

                If Not nacistZaznamOckovaniVstup.PassWord.Je_Text Then
                    chyba = "Schází přístupové heslo do SÚKL !"
                    Return False
                End If

                If Not nacistZaznamOckovaniVstup.VerzeDr.Je_Text Then
                    chyba = "Schází číslo verze datového rozhraní eOčkování !"
                    Return False
                End If

                If Not nacistZaznamOckovaniVstup.IdDokladu.Je_Text Then
                    chyba = "Schází ID dokladu očkování !"
                    Return False
                End If

                Return True

            Catch ex As Exception

                chyba = ex.Message
                Logger.Error(ex)
                Return False

            Finally

                'pokud nastala chyba, zapíšu ji do Answer.tmp
                If chyba.Je_Text Then Zapis_Chyby_do_Answer_TMP(chyba, "Kontrola_Naplneni_NacistZaznamOckovaniVstup")

            End Try

        End Function 'Kontrola_Naplneni_NacistZaznamOckovaniVstup

        ''' <summary>
        ''' The steps run in a fixed order, and each depends on the previous one: connectivity,
        ''' generate the input file, load it, validate it, check both database files, read access
        ''' data, override password and version, then send. Any failed step writes its message to
        ''' Answer.tmp and ends the run, and exceptions are logged and written there as well.
        ''' </summary>
        Public Shared Sub NacistZaznamOckovani()

            Try

                'nutná deklarace
                Dim pristupoveUdaje As New TypPristupoveUdaje
                ' Created empty here and filled in place by the loader through its ByRef
                ' parameter, so it must exist before that call.
                Dim nacistZaznamOckovaniVstup As New TypNacistZaznamOckovaniVstup

                ' test dostupnosti internetu
                If Not IsConnectionAvailable() Then
                    ' This check runs before the old Answer.tmp is deleted below.
                    Zapis_Chyby_do_Answer_TMP("Není připojení k Internetu!", "NacistZaznamOckovani")
                    Exit Sub
                End If

                'smazu soubor Answer.tmp
                File_Kill(GCestaTemp & "Answer.tmp")

                'Generace NacistZaznamOckovani.tmp
                If Not Generace_NacistZaznamOckovaniVstup_Tmp() Then Exit Sub

                'kontrola existence souboru NacistZaznamOckovani.tmp
                If Not File_Exists(GCestaTemp & "NacistZaznamOckovani.tmp") Then
                    ' A missing file after a successful generation step is treated as a separate
                    ' error, so a generator that returns True without writing the file still ends
                    ' the run here.
                    Zapis_Chyby_do_Answer_TMP("Nebyl nalezen vstupní soubor:  '" & "NacistZaznamOckovani.tmp" & "' !", "NacistZaznamOckovani")
                    Exit Sub
                End If

                'Načtení NacistZaznamOckovani.tmp
                If Not Nacteni_NacistZaznamOckovaniVstup_Tmp(nacistZaznamOckovaniVstup) Then Exit Sub

                'kontrola naplnění
                If Not Kontrola_Naplneni_NacistZaznamOckovaniVstup(nacistZaznamOckovaniVstup) Then Exit Sub

                ' cesta k souboru
                If Not File_Exists(IO.Path.Combine(nacistZaznamOckovaniVstup.CestaData, nacistZaznamOckovaniVstup.KartotekaMdb)) Then
                    ' Only the file name, in upper case, goes into the message, not the full
                    ' combined path.
                    Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor kartotéky:  '" & nacistZaznamOckovaniVstup.KartotekaMdb.ToUpperInvariant & "' !", "NacistZaznamOckovani")
                    Exit Sub
                End If

                ' cesta k číselníkům
                If Not File_Exists(IO.Path.Combine(nacistZaznamOckovaniVstup.CestaCise, nacistZaznamOckovaniVstup.CiselnikyMdb)) Then
                    Zapis_Chyby_do_Answer_TMP("Nebyl nalezen databázový soubor číselníků:  '" & nacistZaznamOckovaniVstup.CiselnikyMdb.ToUpperInvariant & "' !", "NacistZaznamOckovani")
                    Exit Sub
                End If

                'Načtení nutných přístupových údajů do eOčkování 
                If Not Nacteni_Pristupovych_Udaju(nacistZaznamOckovaniVstup.CestaData, nacistZaznamOckovaniVstup.KartotekaMdb, nacistZaznamOckovaniVstup.QCertSn, pristupoveUdaje) Then
                    Zapis_Chyby_do_Answer_TMP("Nepodařilo se správně načíst přístupové údaje !", "NacistZaznamOckovani")
                    Exit Sub
                End If

                ' nastavím heslo a verzi dle dodaného vstupu
                pristupoveUdaje.Heslo = nacistZaznamOckovaniVstup.PassWord
                pristupoveUdaje.Verze = nacistZaznamOckovaniVstup.VerzeDr

                'Send do zpráva do eOčkování
                Send_NacistZaznamOckovani(nacistZaznamOckovaniVstup, pristupoveUdaje)

            Catch ex As Exception

                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "NacistZaznamOckovani")

            End Try

        End Sub 'NacistZaznamOckovani

        ''' <summary>
        ''' Flattens the service response into a temporary DataTable and opens it modally in
        ''' FormIsinDgv (mode 4). A wait form is shown while the table is built and is closed on
        ''' both the normal and the error path, so no code path leaves it open.
        ''' </summary>
        Private Shared Sub Zobraz_VypisProvedenehoOckovani(ByRef nacistVypisProvedenehoOckovaniVstup As TypNacistVypisProvedenehoOckovaniVstup,
                                                           ByRef vypisProvedenehoOckovaniOdpoved As vypis_provedeneho_ockovani_odpoved_type,
                                                           ByRef pacient As TypPacientEOckovani,
                                                           ByRef pristupoveUdaje As TypPristupoveUdaje)
            Try

                'chvíli strpení ...
                GFormCekej_Show("Strpení, probíhá načítání přehledu ...")

                'dočasná datová tabulka
                Dim dt As New DataTable

                'definovaní sloupců tabulky
                dt.Columns.AddRange({New DataColumn("Id", GetType(Integer)),
                                     New DataColumn("RČ", GetType(String)),
                                     New DataColumn("Datum nar", GetType(Date)),
                                     New DataColumn("Příjmení", GetType(String)),
                                     New DataColumn("Jméno", GetType(String)),
                                     New DataColumn("Datum apl", GetType(Date)),
                                     New DataColumn("Kód", GetType(String)),
                                     New DataColumn("Název", GetType(String)),
                                     New DataColumn("Šarže", GetType(String)),
                                     New DataColumn("ID dokladu", GetType(String))})

                'nastavení auto-increment pro sloupec Id
                dt.Columns(0).AutoIncrement = True
                ' Rows pass Nothing for Id, so the table numbers them 1, 2, 3 … in insertion
                ' order.
                dt.Columns(0).AutoIncrementSeed = 1
                dt.Columns(0).AutoIncrementStep = 1

                'naplním DataGridView
                If Not IsNothing(vypisProvedenehoOckovaniOdpoved.Doklad.OckovaniSeznam) Then
                    ' One row is added for each non-null dose entry, but every value comes from
                    ' the enclosing document and the response's patient. A document with two doses
                    ' therefore gives two rows with the same data and different Ids.
                    For Each ockovanidoklad As lz_nacteni_ockovani_doklad_odpoved_type In vypisProvedenehoOckovaniOdpoved.Doklad.OckovaniSeznam
                        If Not IsNothing(ockovanidoklad) Then
                            With ockovanidoklad
                                ' Documents without doses add no rows, so the dialog can open with
                                ' an empty grid.
                                If Not IsNothing(.Davka) Then
                                    For Each typ As ockovani_davka_doklad_type In .Davka
                                        If Not IsNothing(typ) Then
                                            With typ
                                                'přiřazení hodnot do datové table
                                                dt.Rows.Add(Nothing,
                                                            pacient.Rc.DoplnLomitko,
                                                            IIf(Platne_Datum(vypisProvedenehoOckovaniOdpoved.Doklad.Pacient.DatumNarozeni.ToString("dd.MM.yyyy"), False, "01.01.1900"),
                                                                vypisProvedenehoOckovaniOdpoved.Doklad.Pacient.DatumNarozeni, Nothing),
                                                            vypisProvedenehoOckovaniOdpoved.Doklad.Pacient.Jmeno.Prijmeni.ToUpperInvariant,
                                                            vypisProvedenehoOckovaniOdpoved.Doklad.Pacient.Jmeno.Jmena.PrvniVelke,
                                                            IIf(Platne_Datum(ockovanidoklad.DatumAplikace.ToString("dd.MM.yyyy"), False, "01.01.1900"),
                                                                ockovanidoklad.DatumAplikace, Nothing),
                                                            ockovanidoklad.Kod.ToString,
                                                            ockovanidoklad.Nazev.ToString,
                                                            ockovanidoklad.Sarze.ToString,
                                                            ockovanidoklad.ID_Dokladu.ToString)
                                            End With
                                        End If
                                    Next typ
                                End If
                            End With
                        End If
                    Next ockovanidoklad
                End If

                ' nastavení edit formu
                Dim editFormIsin As New FormIsinDgv(Nothing, nacistVypisProvedenehoOckovaniVstup, New ClassIsin.TypNacistDavkyPacientaVstup, pristupoveUdaje, pacient, "", "", 4)
                ' Columns 2 and 5 are Datum nar and Datum apl in the order they are added above.
                ' Reordering the columns would move the dd.MM.yyyy format onto other columns.
                With editFormIsin
                    ' Only the caption prefix is set here, and the count is not appended in this
                    ' method.
                    .Text = "ISIN - přehled provedených očkování - počet: "
                    .Dgv.DataSource = dt.DefaultView ' nactu data do DataGridView
                    .Dgv.Columns(2).DefaultCellStyle.Format = "dd.MM.yyyy" ' nastavení formátu data narození
                    .Dgv.Columns(5).DefaultCellStyle.Format = "dd.MM.yyyy" ' nastavení data aplikace očokvání
                End With
                ' Called after DataSource and formats are set.
                editFormIsin.FormInit()

                ' ukážu formulář
                GFormCekej_Close()
                ' Lets the closing wait form repaint before the modal dialog blocks the UI thread.
                Application.DoEvents()
                editFormIsin.ShowDialog()

            Catch ex As Exception

                ' Closing the wait form first keeps it from staying on screen after a failure
                ' while the table is built.
                GFormCekej_Close()
                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Zobraz_VypisProvedenehoOckovani")

            End Try
        End Sub

        ''' <summary>
        ''' Builds the request for a statement of performed vaccinations from the accessing user,
        ''' the patient identity and an optional filter. It returns Nothing if an exception occurs,
        ''' so callers must check the result before sending.
        ''' </summary>
        Private Shared Function Fill_VypisProvedenehoOckovaniDotaz(ByRef nacistVypisProvedenehoOckovaniVstup As TypNacistVypisProvedenehoOckovaniVstup,
                                                                   ByRef pacient As TypPacientEOckovani, ByRef pristupoveUdaje As TypPristupoveUdaje) As vypis_provedeneho_ockovani_dotaz_type

            Dim vypisProvedenehoOckovaniDotaz As New vypis_provedeneho_ockovani_dotaz_type

            Try

                'Naplnění objektu dotazu
                With vypisProvedenehoOckovaniDotaz

                    .Doklad = New vypis_provedeneho_ockovani_doklad_dotaz_type
                    With .Doklad

                        ' identifikace přístupujícího
                        .Pristupujici = New identifikace_pristupujiciho_type
                        With .Pristupujici
                            .Uzivatel = pristupoveUdaje.IdLekar
                            .Pracoviste = pristupoveUdaje.Pzs
                        End With

                        ' identifikace pacienta
                        .Pacient = New priprava_ztotozneni_pacient_type
                        With .Pacient

                            'totožnost pacienta
                            .Totoznost = New totoznost_type
                            With .Totoznost
                                .Jmeno = New jmeno_osoby_type
                                With .Jmeno

                                    ' jméno
                                    .Jmena = pacient.Jme
                                    ' příjmení pacienta
                                    .Prijmeni = pacient.Pri

                                End With
                                ' datum narození pacienta
                                .DatumNarozeni = CDate(Format(pacient.Dna, "yyyy-MM-dd"))
                                .DatumNarozeniSpecified = True

                                ' adresa pacienta
                                .Adresa = New adresa_type
                                With .Adresa
                                    .CisloPopisne = pacient.CisPop
                                    .NazevObce = pacient.Mis
                                    .NazevUlice = pacient.Uli
                                    .PSC = pacient.Psc
                                End With

                                ' ROB (identifikace dokladem) / IDZ (identifikace dle rob)
                                If nacistVypisProvedenehoOckovaniVstup.CisloDokladu.Je_Text Then
                                    .CisloDokladu = nacistVypisProvedenehoOckovaniVstup.CisloDokladu
                                    .DruhDokladu = nacistVypisProvedenehoOckovaniVstup.DruhDokladu
                                    .ROB = rob_ztotozneni.ECD
                                    .ROBSpecified = True
                                Else
                                    .ROB = rob_ztotozneni.JPDN
                                    .ROBSpecified = True
                                End If

                            End With

                        End With

                        ' filtr
                        .Filtr = New vypis_provedeneho_ockovani_doklad_filtr_type
                        With .Filtr

                            ' ID dokladu
                            If nacistVypisProvedenehoOckovaniVstup.IdDokladu.Je_Text Then .ID_Dokladu = nacistVypisProvedenehoOckovaniVstup.IdDokladu

                            ' datum od
                            If Platne_Datum(nacistVypisProvedenehoOckovaniVstup.DatumOd.ToString("dd.MM.yyyy"), True, "01.01.1900") Then
                                .DatumOd = CDate(Format(nacistVypisProvedenehoOckovaniVstup.DatumOd, "yyyy-MM-dd"))
                                .DatumOdSpecified = True
                            Else
                                .DatumOdSpecified = False
                            End If

                            ' datum do
                            ' pokud není nastaveno datum DO, doplním aktuální datum (Now)
                            If Platne_Datum(nacistVypisProvedenehoOckovaniVstup.DatumDo.ToString("dd.MM.yyyy"), True, Format(Now, "dd.MM.yyyy")) Then
                                ' Same time-stripping round trip as DatumOd.
                                .DatumDo = CDate(Format(nacistVypisProvedenehoOckovaniVstup.DatumDo, "yyyy-MM-dd"))
                                .DatumDoSpecified = True
                            Else
                                .DatumDoSpecified = False
                            End If

                            ' nemoc kód
                            If nacistVypisProvedenehoOckovaniVstup.NemocKod.Je_Text Then .NemocKod = nacistVypisProvedenehoOckovaniVstup.NemocKod

                        End With

                    End With

                    ' message (zpráva do eOčkování)
                    .Zprava = New zprava_dotaz_type
                    With .Zprava
                        ' Each call creates a new GUID, so two requests built from the same input
                        ' still get different message IDs.
                        .ID_Zpravy = Guid.NewGuid.ToString
                        ' Now is formatted in round-trip ("o") form and parsed back, keeping the
                        ' full local time stamp of when the request is built.
                        .Odeslano = CDate(Now.ToString("o"))
                        .Verze = pristupoveUdaje.Verze
                        .SW_Klienta = pristupoveUdaje.SwKlienta
                    End With

                End With

                Return vypisProvedenehoOckovaniDotaz

            Catch ex As Exception

                Logger.Error(ex)
                Zapis_Chyby_do_Answer_TMP(ex.Message, "Fill_PripravaOckovaniDotaz")
                ' The log entry and Answer.tmp record this failure under the name
                ' Fill_PripravaOckovaniDotaz.
                Return Nothing

            End Try

        End Function

    End Class
End Namespace
