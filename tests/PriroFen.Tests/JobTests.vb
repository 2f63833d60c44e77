Imports System.Data
Imports System.Data.OleDb
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Text
Imports System.Xml

''' <summary>
''' PriroFen's jobs run through MainProgram.Main with the caller's switches, on input written into
''' Temp, with certificates in Mono's store and ERCP against the CUER stand-in.
''' </summary>
Public Class JobTests

    ''' <summary>eRecept.tmp for two registered medicines (type 0), 81 lines in Nacteni_geReceptu's order.</summary>
    Private Shared Sub Zapis_eRecept(ByVal app As PfRun, ByVal certSn As String, ByVal suklSn As String)
        Dim radky As New List(Of String) From {
            certSn, "MUDr. Test", suklSn, "SUKL Test", app.Soubor("Cise") & "/", app.Soubor("Data") & "/", "KartotekaD.mdb", "0",
            Now.ToString("dd.MM.yyyy"), Now.AddDays(14).ToString("dd.MM.yyyy"), "0", "0", "0", "1",
            "Nováková", "Jana", "01.02.1970", "Dlouhá", "12", "", "3", "Praha", "Staré Město", "Praha", "11000", "", "", "",
            "7554031234", "111", "777123456", "jana@example.cz", "SMS", "", "62,5", "F",
            "0f8fad5b-d9cb-469f-a165-70867728950e", "Interna", "12345678", "12345679", "12345678901", "222333444", "lekar@example.cz", "001", "heslo"}
        radky.AddRange(Enumerable.Repeat("", 9))
        radky.AddRange({"1", "1-0-1", "J06", "", "1", "0012345", "N02BE01", "PARALEN 500", "TBL NOB", "500MG", "POR", "20"})
        radky.AddRange({"2", "2x denně", "J06", "", "0", "0054321", "R05CB01", "ACC LONG", "TBL EFF", "600MG", "POR", "10"})
        radky.AddRange({"Pozn.", "1", "2"})
        File.WriteAllLines(app.Soubor("Temp\eRecept.tmp"), radky, New UTF8Encoding(False))
        ' The patients' database gets the ERECEPTY rows; the code-list database is only opened.
        Zaloz_Databazi(app.Soubor("Data\KartotekaD.mdb"), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Kartoteka.sql")).Dispose()
        Directory.CreateDirectory(app.Soubor("Cise"))
        File.WriteAllBytes(app.Soubor("Cise\Ciselniky.mdb"), {})
    End Sub

    <Fact>
    Public Sub Ercp_Podepise_A_Odesle_Predpis_Do_CUER()
        Try
            Services.Cuer.Start()
        Catch ex As Exception
            ' Another test host (MelvoVan's tests) already serves the stand-in's port.
        End Try
        Dim lekar = Certifikaty.Pridej("PriroFen lekar")
        Dim sukl = Certifikaty.Pridej("PriroFen SUKL")
        Try
            Dim app As New PfRun()
            Zapis_eRecept(app, lekar.SerialNumber, sukl.SerialNumber)
            Assert.Equal(0, app.Run("ERCP"))
            Dim answer = File.ReadAllLines(app.Soubor("Temp\Answer.tmp"))
            Assert.Equal(18, answer.Length)
            Assert.Equal("0", answer(0))
            ' Each item's ID_LP_Zdroj is echoed with the service's ID_Dokladu and ID_LP.
            Assert.Matches("^P[A-Z0-9]{11}$", answer(2))
            Assert.StartsWith("ERP", answer(3))
            Assert.Equal(answer(2), answer(4))
            Assert.StartsWith("LP", answer(5))
            Assert.Equal(answer(1), answer(8))
            Assert.Equal(answer(10), answer(12))
            Assert.NotEqual(answer(5), answer(13))
            ' ERECEPTY holds one row per medicine with the service's document and item IDs.
            Dim dt As New DataTable()
            Using cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & app.Soubor("Data\KartotekaD.mdb"))
                cn.Open()
                Call New OleDbDataAdapter(New OleDbCommand("SELECT RC, KOD, ID_LP_ZDROJ, ANSW_DO_ID_DOKLADU, ANSW_DO_ID_LP FROM ERECEPTY ORDER BY ERECEPTY_ID", cn)).Fill(dt)
            End Using
            Assert.Equal({"7554031234 0012345 " & answer(2) & " " & answer(3) & " " & answer(5),
                          "7554031234 0054321 " & answer(10) & " " & answer(11) & " " & answer(13)},
                         dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
            ' The saved request carries a signature that verifies with the doctor's certificate.
            Dim doc As New XmlDocument()
            doc.Load(Directory.GetFiles(app.Soubor("eRecepty"), "eRecept*.xml").Single())
            Dim sx As New SignedXml(doc)
            sx.LoadXml(CType(doc.GetElementsByTagName("Signature", SignedXml.XmlDsigNamespaceUrl)(0), XmlElement))
            Assert.True(sx.CheckSignature(lekar, True))
            ' The insured number without a slash goes as given; the repeat and notify fields are sent.
            Assert.Equal({"7554031234", "1", "BEZODKLADNE"}, {"CP", "Opakovani", "UpozornitLekare"}.Select(Function(n) doc.SelectSingleNode("//*[local-name()='" & n & "']")?.InnerText))
        Finally
            Certifikaty.Odstran(lekar)
            Certifikaty.Odstran(sukl)
        End Try
    End Sub

    <Fact>
    Public Sub Ercp_Odmitne_Certifikat_Mimo_Uloziste()
        Dim sukl = Certifikaty.Pridej("PriroFen SUKL")
        Try
            Dim app As New PfRun()
            Zapis_eRecept(app, "0DEADBEEF0DEADBEEF", sukl.SerialNumber)
            Assert.Equal(0, app.Run("ERCP"))
            Dim answer = File.ReadAllLines(app.Soubor("Temp\Answer.tmp"))
            Assert.Equal("-1", answer(0))
            Assert.EndsWith("Nebyl nalezen kvalifikovaný certifikát s příslušným sériovým číslem !", answer.Last())
            Assert.Empty(Directory.GetFiles(app.Soubor("eRecepty"), "*.xml"))
        Finally
            Certifikaty.Odstran(sukl)
        End Try
    End Sub

    <Fact>
    Public Sub Wrtsgn_Podepise_Dekurs_Certifikatem_Z_EP_SerNum()
        Dim lekar = Certifikaty.Pridej("PriroFen dekurs")
        Try
            Dim app As New PfRun()
            File.WriteAllLines(app.Soubor("Temp\EP_SerNum.sn"), {lekar.SerialNumber, "PriroFen dekurs"})
            File.WriteAllLines(app.Soubor("Temp\EP_Cfg.cfg"), {"ID1", "MUDr. Test", "Ordinace", "001", "PK1", "12345678", "12345679"})
            ' The caller writes the record text in the ANSI code page, which FileGet reads.
            File.WriteAllText(app.Soubor("Temp\EP_Dekurs.txt"), "Pacient přišel s kašlem.", Encoding.GetEncoding(1250))
            Assert.Equal(0, app.Run("WRTSGN"))
            Dim doc As New XmlDocument()
            doc.Load(app.Soubor("Temp\EP_Xml.xml"))
            Assert.Equal("Pacient přišel s kašlem.", doc.SelectSingleNode("/body/data").InnerText)
            Assert.Equal("MUDr. Test", doc.SelectSingleNode("/body/lekar/uzivatel").InnerText)
            Dim sx As New SignedXml(doc)
            sx.LoadXml(CType(doc.GetElementsByTagName("Signature", SignedXml.XmlDsigNamespaceUrl)(0), XmlElement))
            Assert.True(sx.CheckSignature(lekar, True))
            ' A verifier that keeps whitespace sees the file exactly as it was signed.
            doc = New XmlDocument With {.PreserveWhitespace = True}
            doc.Load(app.Soubor("Temp\EP_Xml.xml"))
            sx = New SignedXml(doc)
            sx.LoadXml(CType(doc.GetElementsByTagName("Signature", SignedXml.XmlDsigNamespaceUrl)(0), XmlElement))
            Assert.True(sx.CheckSignature(lekar, True))
            Assert.False(File.Exists(app.Soubor("Temp\Source.Xml")))
        Finally
            Certifikaty.Odstran(lekar)
        End Try
    End Sub

    <Fact>
    Public Sub Dva_Prepinace_Uloh_Main_Odmitne()
        Dim app As New PfRun()
        File.WriteAllLines(app.Soubor("Temp\EP_SerNum.sn"), {"00", "x"})
        File.WriteAllLines(app.Soubor("Temp\EP_Cfg.cfg"), {"1", "2", "3", "4", "5", "6", "7"})
        File.WriteAllText(app.Soubor("Temp\EP_Dekurs.txt"), "text")
        Using p = app.Start("WRTSGN", "ERCP")
            ' The message box "Máte špatně nastavené parametry" waits for the user; no job runs.
            Using x = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("xdotool", "search --sync --name ""Chyba spou""") With {.UseShellExecute = False})
                If Not x.WaitForExit(30000) Then x.Kill() : Assert.Fail("The message box did not open.")
            End Using
            Assert.False(p.HasExited)
            p.Kill()
        End Using
        Assert.False(File.Exists(app.Soubor("Temp\Answer.tmp")))
        Assert.False(Directory.Exists(app.Soubor("eRecepty")))
        Assert.True(File.Exists(app.Soubor("Temp\EP_Dekurs.txt")))
    End Sub
End Class
