Imports System.Reflection
Imports System.Text
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports Newtonsoft.Json.Linq
Imports MelvoVan.Common
Imports MelvoVan.Isin.Engine
Imports MelvoVan.Isin.eOckovani

''' <summary>
''' The ISIN window against the ISIN stand-in (started in-process): the opener job, then the forms
''' built as the window builds them and their own click handlers called; a timer closes every
''' message box and report window that opens and keeps its text.
''' </summary>
Public Class IsinTests
    Implements IDisposable

    ''' <summary>
    ''' A new folder for each test instance (xUnit builds one instance per test), so the databases
    ''' and Temp files of different tests never collide.
    ''' </summary>
    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "isin_" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Entries of the form "caption: text" written by the timer; Klik clears the list so assertions
    ''' see only what the latest click opened.
    ''' </summary>
    Private ReadOnly _okna As New List(Of String)
    ''' <summary>
    ''' A WinForms Timer ticks on the UI thread's message loop, so it fires only while messages are
    ''' pumped: inside a modal dialog's own loop or during Application.DoEvents.
    ''' </summary>
    Private WithEvents _casovac As New Timer With {.Interval = 150}
    ''' <summary>
    ''' An extra form type for the timer to close; Nothing leaves only message boxes and report
    ''' windows.
    ''' </summary>
    Private _zavritTaky As Type
    ''' <summary>
    ''' The _zavritTaky form noticed on an earlier tick; it is closed only when a later tick finds
    ''' it again.
    ''' </summary>
    Private _videno As Form

    Private Shared ReadOnly Lekar As New ClassIsin.TypLekar With {.Nrzp = "123456789", .Pcz = "001", .Jme = "Petr", .Pri = "Lekar"}
    ''' <summary>
    ''' The tests expect the service's data to identify this patient as 1000000001.
    ''' </summary>
    Private Shared ReadOnly Novak As New ClassIsin.TypPacientIsin With {.Rc = "8001011234", .Dna = "01.01.1980", .Jme = "Jan", .Pri = "Novák", .ZemeObcanstviKod = "CZ"}

    Public Sub New()
        ' The window runs in-process, under the culture the program gets from LANG=cs_CZ.UTF-8.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("cs-CZ")
        ' The ClassDekl paths below end in "/" because the code appends file names directly, as in
        ' GCestaTemp & "Answer.tmp".
        For Each d In {"Data", "Cise", "Temp", "Doku"}
            Directory.CreateDirectory(Path.Combine(_dir, d))
        Next
        ClassDekl.GCestaData = Path.Combine(_dir, "Data") & "/" : ClassDekl.GKartotekaMdb = "Kartoteka.mdb"
        ClassDekl.GCestaCise = Path.Combine(_dir, "Cise") & "/" : ClassDekl.GCiselnikyMdb = "Ciselniky.mdb"
        ClassDekl.GCestaTemp = Path.Combine(_dir, "Temp") & "/" : ClassDekl.GCestaDoku = Path.Combine(_dir, "Doku") & "/"
        ' Jobs write and use their own sample input; the first test sets this to True to make the
        ' job read the caller's file.
        GlobalParams.ZVb6 = False
        Databaze(ClassDekl.GCestaData & "Kartoteka.mdb", "Kartoteka.sql", "INSERT INTO PSC (PSC,MES) VALUES ('11000','Praha')")
        ' Code-list rows for the values the tests select: COVID-19, I01, CO01, V1 and LR in the
        ' vaccination and dose combos, CZ and GB as citizenships, 111 as the foreigner's insurer.
        Databaze(ClassDekl.GCestaCise & "Ciselniky.mdb", "Ciselniky.sql",
                 "INSERT INTO ISIN1_TYPYOCKOVANI (KOD,NAZEV) VALUES ('COVID-19','Covid-19')",
                 "INSERT INTO ISIN1_INDIKACE (KOD,NAZEV) VALUES ('I01','Chronické onemocnění')",
                 "INSERT INTO ISIN1_OCKOVACILATKY (KOD,NAZEV) VALUES ('CO01','Comirnaty')",
                 "INSERT INTO ISIN1_TYPYVYKONU (KOD,NAZEV) VALUES ('V1','Očkování')",
                 "INSERT INTO ISIN1_MISTOAPLIKACE (KOD,NAZEV) VALUES ('LR','Levé rameno')",
                 "INSERT INTO ISIN1_ZEME (KOD,NAZEV) VALUES ('CZ','Česko')",
                 "INSERT INTO ISIN1_ZEME (KOD,NAZEV) VALUES ('GB','Spojené království')",
                 "INSERT INTO ISIN1_ZDRAVOTNIPOJISTOVNA (KOD,NAZEV) VALUES ('111','VZP')")
        ' The service loads its data from Isin.json in the build output; the tests read and change
        ' that data live through Services.Isin.Data.
        Services.Isin.Start(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "Isin.json"))
        IsinEngine.Prostredi = IsinEndpoint.PublicTest
        ' Points the PublicTest environment at the local service's port rather than its usual
        ' address.
        IsinEngine.IsinTestUrl = "http://127.0.0.1:" & Services.Ports.Isin & "/api/"
        ' Started last, so no tick runs before the paths and databases exist.
        _casovac.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _casovac.Stop()
        ' HlaAll is static and one test sets it to True; resetting it stops it from leaking into
        ' later tests.
        GlobalParams.HlaAll = False
        Services.Isin.Zastav()
        ' Copied with ToList, because disposing a shown form removes it from OpenForms while the
        ' loop is running.
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub

#Region "Pomocné"
    ''' <summary>Database of the part's schema (beside the build output) with the given rows.</summary>
    Private Shared Sub Databaze(ByVal soubor As String, ByVal schema As String, ParamArray radky As String())
        ' The connection is used without Open, so it comes back from Zaloz_Databazi already open;
        ' each row is a separate INSERT.
        Using cn = Zaloz_Databazi(soubor, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, schema))
            For Each prikaz In radky
                Using cmd As New OleDbCommand(prikaz, cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Private Shared Function Sql(ByVal dotaz As String) As String
        Using cn As New OleDbConnection(ClassDbs.ConnStrKart()), cmd As New OleDbCommand(dotaz, cn)
            cn.Open()
            Using r = cmd.ExecuteReader()
                ' Only the first column of the first row is returned; the result of Read is not
                ' checked.
                r.Read()
                Return Convert.ToString(r.GetValue(0))
            End Using
        End Using
    End Function

    ''' <summary>Closes message boxes, report windows and _zavritTaky, keeping their caption and text.</summary>
    Private Sub Casovac_Tick(sender As Object, e As EventArgs) Handles _casovac.Tick
        ' Copied with ToList, since Close removes the form from OpenForms.
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            Dim text As String = Nothing
            If f.GetType().Name.Contains("MessageBox") Then
                ' A message box is recognised by its type name; its text is every private String
                ' field of the instance joined with spaces, which takes in the caption and the
                ' message.
                text = String.Join(" ", f.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).
                                   Where(Function(p) p.FieldType Is GetType(String)).Select(Function(p) p.GetValue(f)))
            ElseIf TypeOf f Is FormRtb Then
                text = DirectCast(f, FormRtb).Rtb.Text
            ElseIf TypeOf f Is FormIsinDgv Then
                Dim dgv = Ovladac(Of DataGridView)(f, "Dgv")
                ' Rows become "cell;cell" joined by "|", using the formatted values the grid
                ' shows, which is what the overview tests search.
                text = String.Join("|", dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(";", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.FormattedValue))))
            ElseIf _zavritTaky IsNot Nothing AndAlso TypeOf f Is Form AndAlso f.GetType() Is _zavritTaky AndAlso f.Visible Then
                ' Closed a tick after it is first seen, once its Shown handler has finished.
                If _videno Is f Then text = "" Else _videno = f
            End If
            ' A form of type _zavritTaky gets text "" on its second sighting, so its entry is just
            ' "caption: ", enough for a StartsWith("ISIN - ") check.
            If text IsNot Nothing Then
                _okna.Add(f.Text & ": " & text)
                f.Close()
            End If
        Next
    End Sub

    Private Shared Function Ovladac(Of T)(ByVal f As Form, ByVal nazev As String) As T
        ' Controls are found as non-public instance properties by name; a wrong name makes
        ' GetProperty return Nothing and GetValue throw.
        Return CType(f.GetType().GetProperty(nazev, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), T)
    End Function

    ''' <summary>Clicks the form's button, which runs the handler the form joined to it.</summary>
    Private Sub Klik(ByVal f As Form, ByVal tlacitko As String)
        _okna.Clear()
        Dim b = Ovladac(Of Button)(f, tlacitko)
        ' PerformClick does nothing on a hidden or disabled button, so this turns a silent no-op
        ' into a failure that names the button.
        Assert.True(b.Visible AndAlso b.Enabled, tlacitko)
        b.PerformClick()
        ' Pumps messages so the timer can close any non-modal window the handler left open.
        Application.DoEvents()
    End Sub

    Private Shared Function Okno(ByVal pacient As ClassIsin.TypPacientIsin) As FormIsin
        Dim f As New FormIsin(pacient, Lekar, False)
        f.Show()
        ' Lets the Load and Shown handlers run before the test reads the form's controls.
        Application.DoEvents()
        Return f
    End Function

    Private Sub Nova_Vakcinace(ByVal f As FormIsin)
        ' SelectedValue picks the row whose code matches one seeded in the constructor.
        Ovladac(Of ComboBox)(f, "Cmb_TypOckovani").SelectedValue = "COVID-19"
        Ovladac(Of ComboBox)(f, "Cmb_Indikace1").SelectedValue = "I01"
        Klik(f, "ButUlozitNovouVakcinaci")
    End Sub

    Private Sub Nova_Davka(ByVal f As FormIsin, ByVal sarze As String)
        Ovladac(Of ComboBox)(f, "Cmb_OckovaciLatka").SelectedValue = "CO01"
        Ovladac(Of ComboBox)(f, "Cmb_TypVykonu").SelectedValue = "V1"
        Ovladac(Of ComboBox)(f, "Cmb_MistoAplikace").SelectedValue = "LR"
        Ovladac(Of TextBox)(f, "Txt_Sarze").Text = sarze
        Klik(f, "ButUlozitNovouDavku")
    End Sub

    Private Shared Function Pacient(ByVal id As String) As JObject
        ' Single throws if the id is missing or appears twice; the JObject it returns is the
        ' service's own object, so it shows later changes.
        Return CType(CType(Services.Isin.Data("pacienti"), JArray).Single(Function(p) p.Value(Of String)("id") = id), JObject)
    End Function
#End Region

    <Fact>
    Public Sub Isin_Okno_otevre_okno_ze_vzoru_jinak_hlasi_schazejici_udaje()
        ' Without ZVB6 the job writes its sample input, opens the window and answers NOERRORS once it closes.
        _zavritTaky = GetType(FormIsin)
        ClassIsin.Isin_Okno()
        Assert.Contains(_okna, Function(o) o.StartsWith("ISIN - "))
        Assert.Equal({"NOERRORS"}, File.ReadAllLines(ClassDekl.GCestaTemp & "Answer.tmp"))
        Assert.True(File.Exists(ClassDekl.GCestaTemp & "IsinOkno.tmp"))

        ' With ZVB6 the caller's file is read; without the doctor's NRZP no window opens.
        GlobalParams.ZVb6 = True
        _okna.Clear()
        Dim radky = File.ReadAllLines(ClassDekl.GCestaTemp & "IsinOkno.tmp")
        ' Element 22 is blanked; the answer below shows the check then reports the doctor's NRZP
        ' or PČZ as missing.
        radky(22) = ""
        File.WriteAllLines(ClassDekl.GCestaTemp & "IsinOkno.tmp", radky)
        ClassIsin.Isin_Okno()
        Assert.Empty(_okna)
        Assert.Equal({"Kontrola_Naplneni_IsinOkno", "Schází číslo NRZP nebo PČZ lékaře !"}, File.ReadAllLines(ClassDekl.GCestaTemp & "Answer.tmp"))
    End Sub

    <Fact>
    Public Sub Vyhledani_ztotozni_pacienta_a_ulozi_kontaktni_udaje()
        Dim f = Okno(Novak)
        Klik(f, "ButVyhledaniPacienta")
        Assert.Equal("1000000001", Ovladac(Of TextBox)(f, "Txt_IdPacIsin").Text)
        Assert.Contains(_okna, Function(o) o.Contains("Pacient byl nalezen"))

        Ovladac(Of TextBox)(f, "Txt_Email").Text = "novy@example.cz"
        Klik(f, "ButUlozitKU")
        ' Read back from the service's patient data, so the email reached ISIN and not only the
        ' form.
        Assert.Equal("novy@example.cz", Pacient("1000000001").Value(Of String)("kontaktniEmail"))
    End Sub

    <Fact>
    Public Sub Neznamy_pacient_neni_ztotoznen()
        Dim f = Okno(New ClassIsin.TypPacientIsin With {.Rc = "9001011111", .Dna = "01.01.1990", .Jme = "Karel", .Pri = "Neznamy", .ZemeObcanstviKod = "CZ"})
        Klik(f, "ButVyhledaniPacienta")
        Assert.Equal("", Ovladac(Of TextBox)(f, "Txt_IdPacIsin").Text)
        Assert.Contains(_okna, Function(o) o.Contains("Pacient nebyl nalezen v registru"))
        ' An unidentified patient leaves the vaccination button disabled.
        Assert.False(Ovladac(Of Button)(f, "ButOckovani").Enabled)
    End Sub

    <Fact>
    Public Sub Zalozeni_cizince_vytvori_pacienta()
        Dim f = Okno(New ClassIsin.TypPacientIsin With {.Rc = "GB12345", .Dna = "03.02.1990", .Jme = "John", .Pri = "Smith", .Poj = "111", .ZemeObcanstviKod = "GB"})
        Klik(f, "ButZalozeniCizince")
        Dim id = Ovladac(Of TextBox)(f, "Txt_IdPacIsin").Text
        Assert.Equal(10, id.Length)
        Assert.Equal("Smith", Pacient(id).Value(Of String)("prijmeni"))
        Assert.Contains(_okna, Function(o) o.Contains("Cizinec byl úspěšně založen"))
    End Sub

    <Fact>
    Public Sub Vakcinace_a_davky_se_zapisou_do_ISIN_i_kartoteky()
        Dim f = Okno(Novak)
        Klik(f, "ButVyhledaniPacienta")
        Klik(f, "ButOckovani")
        Nova_Vakcinace(f)
        ' The service appends new vaccinations, so Last is the one just created; the object is
        ' read again after later clicks without fetching it anew.
        Dim vakcinace = CType(Services.Isin.Data("vakcinace").Last(), JObject)
        Assert.Equal("1000000001", vakcinace.Value(Of String)("pacientId"))

        ' New dose: ISIN holds it, the vaccination runs, and ISINDAVKY gets its row.
        Nova_Davka(f, "AB123")
        Assert.Contains(_okna, Function(o) o.Contains("Nová dávka byla úspěšně založena"))
        Dim idDavky = vakcinace("davky")(0).Value(Of String)("id")
        Assert.Equal("Probihajici", vakcinace.Value(Of String)("stav"))
        Assert.Equal("AB123", Sql("SELECT SARZE FROM ISINDAVKY WHERE ID_DAV='" & idDavky & "'"))

        ' Fixing the dose changes the same row.
        Ovladac(Of TextBox)(f, "Txt_Sarze").Text = "AB124"
        Klik(f, "ButOpravitDavku")
        Assert.Equal("AB124", vakcinace("davky")(0).Value(Of String)("sarze"))
        ' A count of 1 with MAX of AB124 shows the dose row was updated in place, not added a
        ' second time.
        Assert.Equal("1|AB124", Sql("SELECT COUNT(*) || '|' || MAX(SARZE) FROM ISINDAVKY"))

        ' The certificate PDF comes from the held vaccination.
        Klik(f, "ButCertifikat")
        ' Exactly one certificate file whose name starts with the patient's surname and first
        ' name.
        Dim pdf = Directory.GetFiles(ClassDekl.GCestaDoku, "VAKCERT_NOVAK_JAN_*.PDF").Single()
        Assert.Contains("sarze AB124", AppRun.Text_Pdf(pdf))

        ' Ending it ends it in ISIN; afterwards no dose is accepted.
        Klik(f, "ButUkoncitVakcinaci")
        Assert.Equal("Ukoncene", vakcinace.Value(Of String)("stav"))
        Klik(f, "ButOpravitDavku")
        Assert.Contains(_okna, Function(o) o.Contains("dávku nelze zapsat"))
    End Sub

    <Fact>
    Public Sub Zruseni_vakcinace_nabidne_jen_HLAALL()
        Dim f = Okno(Novak)
        Klik(f, "ButVyhledaniPacienta")
        Klik(f, "ButOckovani")
        Nova_Vakcinace(f)
        ' Without HlaAll the cancel button stays hidden.
        Assert.False(Ovladac(Of Button)(f, "ButZrusitVakcinaci").Visible)

        GlobalParams.HlaAll = True
        ' Leaving and reopening the vaccination panel after HlaAll is set makes the cancel button
        ' visible.
        Klik(f, "ButCancelOcko")
        Klik(f, "ButOckovani")
        Klik(f, "ButZrusitVakcinaci")
        Assert.Equal("Zruseno", Services.Isin.Data("vakcinace").Last().Value(Of String)("stav"))
    End Sub

    <Fact>
    Public Sub Smazani_davky_ji_odstrani_z_ISIN_i_kartoteky()
        Dim f = Okno(Novak)
        Klik(f, "ButVyhledaniPacienta")
        Klik(f, "ButOckovani")
        Nova_Vakcinace(f)
        Nova_Davka(f, "X1")
        Dim idDavky = Services.Isin.Data("vakcinace").Last()("davky")(0).Value(Of String)("id")

        Dim vstup As New ClassIsin.TypSmazatDavkuVstup With {.CestaData = ClassDekl.GCestaData, .KartotekaMdb = "Kartoteka.mdb", .Pcz = "001", .CisloDavky = idDavky}
        Assert.True(ClassIsin.Send_Smazat_Davku(vstup))
        Assert.Empty(Services.Isin.Data("vakcinace").Last()("davky"))
        Assert.Equal("0", Sql("SELECT COUNT(*) FROM ISINDAVKY"))
        ' A second deletion is refused with the register's error.
        Assert.False(ClassIsin.Send_Smazat_Davku(vstup))
        Assert.Contains(_okna, Function(o) o.Contains("nebyla nalezena"))
    End Sub

    <Fact>
    Public Sub Registrace_prida_zmeni_a_odebere_z_ockovaciho_seznamu()
        Dim f As New FormIsinRegistrace("Novák", "Jan", "123456789", "001", "1000000001")
        f.FormInit()
        f.Show()
        ' The time of 08:00 is set, yet the stored planned date compares equal to midnight, so the
        ' time part is dropped.
        Ovladac(Of DateTimePicker)(f, "DtpDatOckovani").Value = New Date(2030, 5, 6, 8, 0, 0)
        Klik(f, "ButRegistracePacienta")
        Dim zaznam = Services.Isin.Data("ockovaciSeznam").Single()
        Assert.Equal(New Date(2030, 5, 6), zaznam.Value(Of Date)("datumPlanovanehoOckovani"))
        Klik(f, "ButRegistracePacienta")
        ' A second registration adds no new record.
        Assert.Single(Services.Isin.Data("ockovaciSeznam"))

        Ovladac(Of DateTimePicker)(f, "DtpDatOckovani").Value = New Date(2030, 6, 7)
        Klik(f, "ButZmenitDatPlanOcko")
        Assert.Equal(New Date(2030, 6, 7), zaznam.Value(Of Date)("datumPlanovanehoOckovani"))
        Klik(f, "ButOdebratPacienta")
        ' Removal marks the record as not valid instead of deleting it.
        Assert.False(zaznam.Value(Of Boolean)("platny"))
        Klik(f, "ButOdebratPacienta")
        ' Matched in upper case, so the message's casing does not matter.
        Assert.Contains(_okna, Function(o) o.ToUpperInvariant().Contains("NENÍ"))
    End Sub

    <Fact>
    Public Sub Prehledy_ukazi_registrace_a_covid_testy()
        Dim f As New FormIsinPrehledy("Novák", "Jan", "123456789", "001", "1000000001")
        f.FormInit()
        f.Show()
        ' Registered, reserved and vaccinated patients: only those with a reservation.
        Ovladac(Of CheckBox)(f, "ChkJeRezervovan").CheckState = CheckState.Checked
        Klik(f, "ButPrehledRezRegOck")
        ' Single requires the click to open exactly one window.
        Dim prehled = _okna.Single()
        Assert.Contains("Svobodová".ToUpperInvariant(), prehled)
        Assert.DoesNotContain("NOVÁK", prehled)

        Ovladac(Of RadioButton)(f, "RadSeznamZadanek").Checked = True
        Klik(f, "ButPrehledCovidTestu")
        Assert.Contains("POČET ŽÁDANEK: 1", _okna.Single())
        Assert.Contains("Odběrné místo Praha", _okna.Single())
    End Sub

    <Fact>
    Public Sub Prehledy_vezmou_ulozene_datum_a_ukazi_datum_hlaseni_izolace()
        ' The saved setting that FormInit loads into DtpDatNarDo.
        ClassDekl.GSet.DatNarDo = "31.12.2030"
        ' Adds an isolation record for patient 1000000001 before the form opens; its ISO date must
        ' be shown as 04.03.2021, the cs-CZ format set in the constructor.
        CType(Services.Isin.Data("covidTesty")("1000000001")("seznamIzolaci"), JArray).Add(
            New JObject From {{"khs", "KHS Praha"}, {"datumHlaseni", "2021-03-04T00:00:00"}, {"jmeno", "Jan"}, {"prijmeni", "Novák"}})
        Dim f As New FormIsinPrehledy("Novák", "Jan", "123456789", "001", "1000000001")
        f.FormInit()
        f.Show()
        Assert.Equal(New Date(2030, 12, 31), Ovladac(Of DateTimePicker)(f, "DtpDatNarDo").Value.Date)

        Ovladac(Of RadioButton)(f, "RadSeznamIzolaci").Checked = True
        Klik(f, "ButPrehledCovidTestu")
        Assert.Matches("Datum hlášení:\s*04\.03\.2021", _okna.Single())
    End Sub

    <Fact>
    Public Sub Lekove_zadanky_najdou_pacienta_bez_Id()
        ClassIsin.Lekove_Zadanky(Novak, Lekar)
        ' Lets the timer close the window the job opened and record its text.
        Application.DoEvents()
        Assert.Contains("0250526", _okna.Single())
    End Sub

End Class
