Imports System.Data.OleDb
Imports System.Diagnostics
Imports System.Security.Cryptography.X509Certificates
Imports Services

''' <summary>
''' The eOckovani jobs: vaccination records of CUZO and vaccine batches of SUKL, run from the start
''' as the caller does, against the Cuzo stand-in started in-process. The practice's Kartoteka and
''' Ciselniky are made from the schemas beside the exe, in Data and Cise of the run's copy.
''' </summary>
Public Class EOckovaniTests
    Implements IDisposable

    ''' <summary>
    ''' _app supplies the run directories (Dir, Soubor) and the write-input, run and answer steps
    ''' that every test below uses; xUnit builds a new instance of the class for each test, so each
    ''' test starts from what the constructor seeds.
    ''' </summary>
    Private ReadOnly _app As New AppRun()
    ' Qualified certificate (signs, names the login in ERCPLOGIN) and SUKL certificate (client).
    Private ReadOnly _certy As New List(Of X509Certificate2) From {Certifikaty.Pridej("MUDr. Eva Ockujici"), Certifikaty.Pridej("SUKL Eva Ockujici")}
    ''' <summary>
    ''' Field initializers run in declaration order, so _certy is filled before these read it; index
    ''' 0 goes into ERCPLOGIN.CERTSN and every Hlavicka, index 1 into SUKLSN and the batch job's
    ''' input.
    ''' </summary>
    Private ReadOnly QCert As String = _certy(0).SerialNumber
    Private ReadOnly SuklCert As String = _certy(1).SerialNumber
    ''' <summary>
    ''' The batch test writes this file's lines only after Cuzo has started, so the path is handed
    ''' over before the file exists.
    ''' </summary>
    Private ReadOnly _sarze As String = Path.Combine(_app.Dir, "Sarze.csv")

    Public Sub New()
        ' Started once per test instance and stopped in Dispose, so no test sees records another
        ' test created.
        Cuzo.Start({"SARZE", _sarze})
        ' The batch listener of the family answers any path, which is all the connectivity check needs.
        _app.Nastav("ConnectionCheck", "http://127.0.0.1:18101/")
        ' The connection stays open only for the seeding inserts; Using closes it before any job
        ' run opens the same .mdb.
        Using cn = Zaloz_Databazi(_app.Soubor("Data/KartotekaD.mdb"), _app.Soubor("Kartoteka.sql"))
            ' The only login row; its CERTSN and SUKLSN must equal the two certificate serials.
            ' One test deletes this row to show that the job then stops before sending.
            Sql(cn, "INSERT INTO ERCPLOGIN (CERTSN,SUKLSN,IDLEK0,IDLEK1,IDLEK2,IDLEK3,IDLEK4,PZS,ICP,VERZE,SW_KLIENTA) VALUES (?,?,'ab12cd34','ef56','ab78','cd90','ef1234567890','12345678901','57156252','202201B','MelvoVan')", QCert, SuklCert)
            ' Patient 3064 has a first name and backs every accepted record; 3065 has an empty
            ' first name and is used only by the refused-record test.
            Sql(cn, "INSERT INTO PACIENT (PACIENT_ID,RC,PRI,JME,MIS,DNA,POH) VALUES (3064,'8551011234','Novakova','Eva','Plzen','1985-01-01','Z'), (3065,'8051011234','Bezejmenna','','Plzen','1980-01-01','Z')")
        End Using
        ' Ciselniky is created and its connection disposed at once; only the batch job writes to
        ' it.
        Zaloz_Databazi(_app.Soubor("Cise/Ciselniky.mdb"), _app.Soubor("Ciselniky.sql")).Dispose()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The service is stopped before the certificates are removed.
        Cuzo.Zastav()
        _certy.ForEach(AddressOf Certifikaty.Odstran)
    End Sub

    ''' <summary>
    ''' Each value is bound in order to the next "?" placeholder, because OleDb binds by position.
    ''' Only commands that begin with "SELECT" (case-sensitive) fill the returned table; any other
    ''' command executes and returns an empty DataTable.
    ''' </summary>
    Private Shared Function Sql(ByVal cn As OleDbConnection, ByVal prikaz As String, ParamArray hodnoty As Object()) As DataTable
        Using cmd As New OleDbCommand(prikaz, cn)
            For Each h In hodnoty
                cmd.Parameters.Add(New OleDbParameter("?", h))
            Next
            Dim dt As New DataTable
            If prikaz.StartsWith("SELECT") Then Call New OleDbDataAdapter(cmd).Fill(dt) Else cmd.ExecuteNonQuery()
            Return dt
        End Using
    End Function

    ''' <summary>
    ''' Opens a fresh Jet connection for a single command and closes it before returning; the table
    ''' stays readable because Fill has already copied the rows into it.
    ''' </summary>
    Private Function Dotaz(ByVal soubor As String, ByVal prikaz As String, ParamArray hodnoty As Object()) As DataTable
        Dim dt As DataTable = Nothing
        Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _app.Soubor(soubor))
            cn.Open()
            dt = Sql(cn, prikaz, hodnoty)
        End Using
        Return dt
    End Function

    Private Function Kartoteka(ByVal prikaz As String, ParamArray hodnoty As Object()) As DataTable
        Return Dotaz("Data/KartotekaD.mdb", prikaz, hodnoty)
    End Function

    ''' <summary>The first lines of every input: databases, then the patient (if the job takes one), certificate, password, version.</summary>
    Private Function Hlavicka(ByVal idPacient As String) As String()
        Dim h = {_app.Soubor("Data") & "/", "KartotekaD.mdb", _app.Soubor("Cise") & "/", "Ciselniky.mdb", idPacient, QCert, "heslo", "202201B"}
        ' Drops index 4 when there is no patient, so Hlavicka(Nothing) gives seven lines (Data/,
        ' KartotekaD.mdb, Cise/, Ciselniky.mdb, QCert, heslo, 202201B) instead of eight.
        Return If(idPacient Is Nothing, h.Where(Function(x, i) i <> 4).ToArray(), h)
    End Function

    ''' <summary>Registers a record of patient idPacient applied on 14.12.2026; the answer of the job.</summary>
    Private Function Zalozit(Optional ByVal idPacient As String = "3064") As String()
        ' Later tests depend on these fields: code 0215956, COMIRNATY and 0,3 (read back by
        ' Nacist), U07 and dose 2 (printed in the PDF), application date 14.12.2026 (the day
        ' listing) and batch eM2919 (stored in EOCKOVANI).
        _app.Pis_Tmp("ZalozitZaznamOckovani.tmp", Hlavicka(idPacient).Concat({"", "", "", "0215956", "COMIRNATY", "0,3", "ml", "U07", "2",
            "15.01.2027", "15.02.2027", "PACIENT", "14.12.2026", "31.03.2027", "eM2919", "i.m.", "D", "L", "H", "PRAVIDELNE", "STANDARDNI",
            "", "druha davka", "", "57156252", "", "", "", "", ""}).ToArray())
        _app.Run("ZVB6", "ZalozitZaznamOckovani")
        ' On success a(0) is NOERRORS and a(1) the record id; on a refusal a(1) to a(3) carry the
        ' part, the source and the message.
        Return _app.Answer()
    End Function

    Private Function Pdf(ByVal vzor As String) As String
        ' Single fails the test when Doku holds no matching PDF, or more than one.
        Dim soubor = Directory.GetFiles(_app.Soubor("Doku"), vzor).Single()
        ' The "-" output argument makes pdftotext write to standard output; the path is quoted in
        ' case it contains spaces.
        Dim psi As New ProcessStartInfo("pdftotext", """" & soubor & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Process.Start(psi)
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function

    <Fact>
    Public Sub PripravitZaznamOckovani_overi_zaznam_u_SUKL()
        _app.Pis_Tmp("PripravitZaznamOckovani.tmp", Hlavicka("3064").Concat({"", "", "0215956", "eM2919", "", "", "", "", ""}).ToArray())
        _app.Run("ZVB6", "PripravitZaznamOckovani")
        Dim a = _app.Answer()
        Assert.Equal("NOERRORS", a(0))
        ' The second answer line begins with today's date in Czech short date format.
        Assert.StartsWith(Today.ToString("d", New Globalization.CultureInfo("cs-CZ")), a(1))
    End Sub

    <Fact>
    Public Sub PripravitZaznamOckovani_bez_prihlaseni_v_ERCPLOGIN_nic_neposle()
        ' Removes the login before the run, so the job finds no access data for QCert.
        Kartoteka("DELETE FROM ERCPLOGIN")
        _app.Pis_Tmp("PripravitZaznamOckovani.tmp", Hlavicka("3064").Concat({"", "", "0215956", "eM2919", "", "", "", "", ""}).ToArray())
        _app.Run("ZVB6", "PripravitZaznamOckovani")
        Assert.Equal({"PripravitZaznamOckovani", "Nepodařilo se správně načíst přístupové údaje !"}, _app.Answer())
    End Sub

    <Fact>
    Public Sub ZalozitZaznamOckovani_podepsany_zaznam_ulozi_u_SUKL_i_v_kartotece()
        Dim a = Zalozit()
        Assert.Equal("NOERRORS", a(0))
        Dim id = a(1)
        ' CuzoSluzba.Zaznamy is keyed by the returned id and holds the document the service
        ' received.
        Assert.Equal("U07", CuzoSluzba.Zaznamy(id).Doklad.Davka(0).Onemocneni)
        Dim radek = Kartoteka("SELECT PRI, DATNAR, DATAPL, SARZE FROM EOCKOVANI WHERE ID_DOKLADU=?", id).Rows.Cast(Of DataRow).Single()
        ' Both dates pass through CDate before formatting, so the comparison does not depend on
        ' how Jet returns them; 01.01.1985 is DNA of patient 3064.
        Assert.Equal({"Novakova", "01.01.1985", "14.12.2026", "eM2919"}, {radek(0), CDate(radek(1)).ToString("dd.MM.yyyy"), CDate(radek(2)).ToString("dd.MM.yyyy"), radek(3)})
        Assert.Contains(id, File.ReadAllText(_app.Soubor("Data/ID_eOckovani.txt")))
    End Sub

    <Fact>
    Public Sub ZalozitZaznamOckovani_odmitnuty_zaznam_neulozi()
        ' The patient without a first name passes the caller's checks; SUKL refuses the record.
        Dim a = Zalozit("3065")
        ' Skip(1) passes over a(0) and compares the part, the source and the message.
        Assert.Equal({"PACIENT", "CUZO", "Chybí jméno pacienta."}, a.Skip(1).Take(3))
        Assert.Equal(0, Kartoteka("SELECT * FROM EOCKOVANI").Rows.Count)
    End Sub

    <Fact>
    Public Sub NacistZaznamOckovani_vrati_latku_a_mnozstvi()
        Dim id = Zalozit()(1)
        ' No patient line: the record is addressed by its id alone.
        _app.Pis_Tmp("NacistZaznamOckovani.tmp", Hlavicka(Nothing).Concat({id, "", "", "", "", ""}).ToArray())
        _app.Run("ZVB6", "NacistZaznamOckovani")
        Assert.Equal({"NOERRORS", "0215956", "COMIRNATY", "0,3"}, _app.Answer())
    End Sub

    <Fact>
    Public Sub ZrusitZaznamOckovani_zrusi_zaznam_u_SUKL_i_v_kartotece()
        Dim id = Zalozit()(1)
        _app.Pis_Tmp("ZrusitZaznamOckovani.tmp", Hlavicka(Nothing).Concat({id, "chybny zapis", "", "", "", "", ""}).ToArray())
        _app.Run("ZVB6", "ZrusitZaznamOckovani")
        Assert.Equal({"NOERRORS", id}, _app.Answer())
        Assert.False(CuzoSluzba.Zaznamy.ContainsKey(id))
        Assert.Equal(0, Kartoteka("SELECT * FROM EOCKOVANI").Rows.Count)
    End Sub

    <Fact>
    Public Sub StahnoutZaznamOckovani_ulozi_PDF_zaznamu()
        Dim id = Zalozit()(1)
        _app.Pis_Tmp("StahnoutZaznamOckovani.tmp", Hlavicka(Nothing).Concat({id, "", "", "", "", ""}).ToArray())
        _app.Run("ZVB6", "StahnoutZaznamOckovani")
        ' The file name carries the patient's surname and first name in capitals.
        Dim text = Pdf("ZAZNAM_OCKOVANI_NOVAKOVA_EVA_*.PDF")
        Assert.Contains("Zaznam o ockovani " & id, text)
        Assert.Contains("U07 davka 2", text)
    End Sub

    <Fact>
    Public Sub StahnoutVypisProvedenehoOckovani_ulozi_PDF_vypisu()
        Dim id = Zalozit()(1)
        ' The range 01.01.2000 to 31.12.2026 encloses the application date 14.12.2026.
        _app.Pis_Tmp("StahnoutVypisProvedenehoOckovani.tmp", Hlavicka("3064").Concat({"", "", "", "01.01.2000", "31.12.2026", "U07", "", "", "", "", ""}).ToArray())
        _app.Run("ZVB6", "StahnoutVypisProvedenehoOckovani")
        Assert.Contains(id, Pdf("VYPIS_OCKOVANI_NOVAKOVA_EVA_*.PDF"))
    End Sub

    <Fact>
    Public Sub StahnoutDavkyOckovani_ulozi_PDF_davky_dne()
        Dim id = Zalozit()(1)
        _app.Pis_Tmp("StahnoutDavkyOckovani.tmp", Hlavicka(Nothing).Concat({"14.12.2026", "", "", "", "", ""}).ToArray())
        _app.Run("ZVB6", "StahnoutDavkyOckovani")
        Assert.Contains(id, Pdf("DAVKY_OCKOVANI_*.PDF"))
    End Sub

    <Fact>
    Public Sub NacistVypisProvedenehoOckovani_ukaze_seznam_v_okne()
        Zalozit()
        _app.Pis_Tmp("NacistVypisProvedenehoOckovani.tmp", Hlavicka("3064").Concat({"", "", "", "01.01.2000", "31.12.2026", "", "", "", "", "", ""}).ToArray())
        Using p = _app.Start("ZVB6", "NacistVypisProvedenehoOckovani")
            Try
                ' --sync waits for a window whose title matches ISIN; %1 sends Escape to the first
                ' match to close the list.
                Using x = Process.Start(New ProcessStartInfo("xdotool", "search --sync --name ""ISIN"" key --window %1 Escape") With {.UseShellExecute = False})
                    ' If no window appears within 60 s, xdotool is killed and the test fails.
                    If Not x.WaitForExit(60000) Then x.Kill() : Assert.Fail("The list window did not open.")
                End Using
                Assert.True(p.WaitForExit(60000))
            Finally
                ' A job still running is killed, so it cannot hold the databases open after the
                ' test.
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
        ' The answer is read only after the job has exited.
        Assert.Equal("NOERRORS", _app.Answer()(0))
    End Sub

    <Fact>
    Public Sub eOckovani_Sarze_naplni_EO_SARZE_a_datum_v_PARAM()
        ' Fields are code;name;batch;two dates. ORDER BY KODSUKL puts 0000003 before 0215956, so
        ' TT2405C is expected first.
        File.WriteAllLines(_sarze, {"0000003;VAKCINA PROTI TETANU;TT2405C;2024-05-06;2027-04-30", "0215956;COMIRNATY;eM2919;2026-10-01;2027-03-31"})
        ' This job takes no patient, and it takes the SUKL serial in place of QCert, followed by
        ' the workplace name matched in PARAM.
        _app.Pis_Tmp("eOckovaniSarze.tmp", _app.Soubor("Data") & "/", "KartotekaD.mdb", _app.Soubor("Cise") & "/", "Ciselniky.mdb", SuklCert, "PC-ORDINACE")
        _app.Run("ZVB6", "eOckovani_Sarze")
        Assert.Equal({"NOERRORS"}, _app.Answer())
        Assert.Equal({"TT2405C", "eM2919"}, Dotaz("Cise/Ciselniky.mdb", "SELECT SARZE FROM EO_SARZE ORDER BY KODSUKL").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
        Assert.Equal(1, Kartoteka("SELECT PARAM_ID FROM PARAM WHERE S128_01='PC-ORDINACE' AND DAT01 IS NOT NULL").Rows.Count)

        ' Nothing listens there: the failed call comes back as no result, not as an empty list.
        _app.Nastav("SUKL_PREHLEDY_URL", "http://127.0.0.1:18102/")
        _app.Run("ZVB6", "eOckovani_Sarze")
        ' The first answer line names the failing call, Get_eOckovani_Sarze.
        Assert.Equal({"Get_eOckovani_Sarze", "SÚKL nevrátil žádný výsledek (response IsNothing)."}, _app.Answer())
    End Sub

    <Fact>
    Public Sub Test_EOCKO_bez_i_s_podpisem()
        ' The first line is IDLEK0 to IDLEK4 of the seeded login row joined with hyphens.
        _app.Pis_Tmp("TestEOcko.tmp", "ab12cd34-ef56-ab78-cd90-ef1234567890", "heslo", QCert, SuklCert, "12345678901", "202201B", "MelvoVan")
        ' The same input runs once with each argument, and both runs must answer NOERRORS.
        For Each s In {"0", "1"}
            _app.Run("ZVB6", "Test_EOCKO", s)
            Assert.Equal("NOERRORS", _app.Answer()(0))
        Next
    End Sub

End Class
