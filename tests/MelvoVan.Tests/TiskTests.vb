Imports System.Diagnostics
Imports System.Text

''' <summary>
''' The print jobs, run from the start as the caller does; the stand-in printer is CUPS-PDF, so a
''' print leaves a PDF. One class, so that the jobs don't print at the same time.
''' </summary>
Public Class TiskTests

    Private Shared Function Pruvodka(ByVal laborka As String) As String()
        ' The 33 fields of TypCytolPruv in order: two copies on the printer PDF.
        Return {laborka, "905512/1234", "Eva", "Novakova", "Dlouha", "12", "Plzen", "30100", "111", "S42", "", "", "14.12.2026",
                "01.12.2026", "", "1", "0", "", "", "N87", "", "", "", "57111000", "", "1", "2020", "0", "2", "", "", "2", "PDF"}
    End Function

    <Fact>
    Public Sub Tisk_Cytologicke_Pruvodky_tiskne_vzor_i_pruvodku_volajiciho()
        Dim app As New AppRun()
        ' Without ZVB6 the job writes and prints its sample record on the default printer.
        Dim pred = AppRun.Pdfs()
        app.Run("Tisk_Cytologicke_Pruvodky")
        Assert.Equal({"NOERRORS"}, app.Answer())
        Assert.Contains("Vzorov", AppRun.Nove_Pdf(pred, 1).Single())

        ' With ZVB6 it prints the caller's record on the printer named there, PocKop pages.
        pred = AppRun.Pdfs()
        app.Pis_Tmp("TiskCytolPruv.tmp", Pruvodka("Labin"))
        app.Run("zvb6", "tisk_cytologicke_pruvodky")
        Assert.Equal({"NOERRORS"}, app.Answer())
        Dim text = AppRun.Nove_Pdf(pred, 1).Single()
        Assert.Equal(2, text.Split({"Novakova"}, StringSplitOptions.None).Length - 1)
    End Sub

    <Fact>
    Public Sub Tisk_Cytologicke_Pruvodky_odmitne_neznamou_laborator()
        Dim app As New AppRun()
        app.Pis_Tmp("TiskCytolPruv.tmp", Pruvodka("Synlab"))
        app.Run("ZVB6", "Tisk_Cytologicke_Pruvodky")
        Assert.Equal({"Kontrola_Naplneni_CytolPruv", "Pro tuto laboratoř ještě není připraven tisk průvodky !"}, app.Answer())
    End Sub

    <Fact>
    Public Sub Tisk_Html_Souboru_tiskne_primo_jinak_ukaze_doklad()
        Dim app As New AppRun()
        File.WriteAllText(app.Soubor("Temp/doklad.htm"), "<html><body><h1>Doklad</h1><p>Pacient: Eva Novakova</p></body></html>", Encoding.Default)

        ' With ZVB6 and PrimyTisk 1 the page goes straight to the named printer, Kopie times.
        Dim pred = AppRun.Pdfs()
        app.Pis_Tmp("WebBrowser.tmp", app.Soubor("Temp") & "/", "doklad.htm", "MelvoVan.ini", "1", "2", "PDF")
        app.Run("ZVB6", "TISK_HTML_SOUBORU")
        Assert.Empty(app.Answer())
        Dim texty = AppRun.Nove_Pdf(pred, 2)
        Assert.Equal(2, texty.Length)
        Assert.All(texty, Sub(t) Assert.Contains("Pacient: Eva Novakova", t))

        ' The sample input shows Temp\PrehledVelky2.htm in the viewer; Escape closes it, which
        ' saves the window's position.
        File.Copy(app.Soubor("Temp/doklad.htm"), app.Soubor("Temp/PrehledVelky2.htm"))
        Using p = app.Start("Tisk_Html_Souboru")
            Try
                Using x = Process.Start(New ProcessStartInfo("xdotool", "search --sync --name ""Tisk HTML"" sleep 2 key --window %1 Escape") With {.UseShellExecute = False})
                    If Not x.WaitForExit(60000) Then x.Kill() : Assert.Fail("The viewer window did not open.")
                End Using
                Assert.True(p.WaitForExit(60000))
            Finally
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
        Assert.Empty(app.Answer())
        Assert.Contains("POZ.FORMHTMLVIEWER=", File.ReadAllText(app.Soubor("Data/MelvoVan.ini")))
    End Sub

End Class
