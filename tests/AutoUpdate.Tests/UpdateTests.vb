Imports System.IO.Compression
Imports System.Xml.Serialization

''' <summary>
''' A1: the update window, started with the caller's 14 fields, against the stand-in update server
''' (stubs/Services UpdateServer) that serves a web folder the test writes.
''' </summary>
Public Class UpdateTests
    Implements IDisposable

    Private Const Povoleny As String = "DOC00000000001", Zakazany As String = "DOC00000000002"
    Private ReadOnly App As New AppRun()
    Private ReadOnly Web As String = App.Dir & "_web"

    ''' <summary>The caller's argument: Doctor asks for the code lists, or as told for the program.</summary>
    Private Function Argument(ByVal prokod As String, Optional ByVal exe As String = "NEEXE", Optional ByVal cise As String = "ANOCISE") As String
        Dim slozky = {"Cise", "Data", "Data/Update", "Data/Save", "Data/Vzor", "Doku", "Info", "Media", "Media/Tisk", "Media/Menu", "PomIns", "Temp", "ZArchiv"}
        Return String.Join("|", "NEHLA", exe, cise, "1", "Doctor", prokod, "0", "0", "0", "2022-01-01T00:00:00",
                           String.Join("?", slozky.Select(Function(s) App.Dir & "/" & s & "/")), "0", "/n", "")
    End Function

    ''' <summary>The web folder: the manifest as CREXML writes it, NoveCise.mdb.gz and the restriction
    ''' file as CRERES writes it, refusing Zakazany; then the stand-in serves it.</summary>
    Private Sub Priprav_Web()
        Assert.Equal(0, App.Run("CREXML"))
        Dim upd = Directory.CreateDirectory(Path.Combine(Web, "_update_file/data/update")).FullName
        File.Copy(App.Soubor("!!NewXml\AutoUpdateDoctorWeb.xml"), Path.Combine(upd, "AutoUpdateDoctorWeb.xml"))
        Dim cise = Directory.CreateDirectory(Path.Combine(Web, "_update_file/cise")).FullName
        Using gz As New GZipStream(File.Create(Path.Combine(cise, "NoveCise.mdb.gz")), CompressionMode.Compress)
            Dim data = Text.Encoding.ASCII.GetBytes("NoveCise unor 2022")
            gz.Write(data, 0, data.Length)
        End Using
        Dim res As New AutoUpdate.XmlAutoUpdateRestriction With {.uzivatel = {
            New AutoUpdate.uzivatelType With {.id = 5, .prokod = Zakazany, .povol_aupd = False, .povol_aupdSpecified = True}}}
        Using sw As New StreamWriter(Path.Combine(upd, "AutoUpdateRestriction.xml"), False, Text.Encoding.Default)
            Call New XmlSerializer(GetType(AutoUpdate.XmlAutoUpdateRestriction)).Serialize(sw, res)
        End Using
        Services.UpdateServer.Start(Web)
    End Sub

    <Fact>
    Public Sub Aktualizace_Prinese_Nove_Ciselniky_A_Zapise_Datum()
        Priprav_Web()
        Assert.Equal(0, App.Run(Argument(Povoleny)))
        Assert.Equal("NoveCise unor 2022", File.ReadAllText(App.Soubor("Cise\NoveCise.mdb")))
        Assert.Equal("2022-01-01T00:00:00", File.ReadAllText(App.Soubor("Data\Update\NoveCiseWeb.upd")))
        Assert.False(File.Exists(App.Soubor("Cise\NoveCise.mdb.gz")))
    End Sub

    <Fact>
    Public Sub Restrikce_Zakaze_Aktualizaci_Bez_Okna()
        Priprav_Web()
        Using p = App.Start(Argument(Zakazany))
            ' FormInit returns False: no window opens and the process ends by itself.
            Assert.True(p.WaitForExit(20000))
        End Using
        Assert.True(File.Exists(App.Soubor("Data\Update\AutoUpdateRestriction.xml")))
        Assert.False(File.Exists(App.Soubor("Cise\NoveCise.mdb")))
        Assert.False(File.Exists(App.Soubor("Data\Update\NoveCiseWeb.upd")))
    End Sub

    <Fact>
    Public Sub Bez_Pripojeni_Okno_Ohlasi_Chybu_A_Nic_Nestahuje()
        Using p = App.Start(Argument(Povoleny))
            ' The connectivity check fails: FormAUpdError waits for the user.
            Assert.True(AppRun.Okno("k Internetu"))
            Assert.False(p.HasExited)
            p.Kill()
        End Using
        ' No download was tried: a failed one would be logged in AutoUpdateErr.txt.
        Assert.False(File.Exists(App.Soubor("Data\AutoUpdateErr.txt")))
        Assert.False(File.Exists(App.Soubor("Data\Update\AutoUpdateDoctorWeb.xml")))
    End Sub

    <Fact>
    Public Sub Chybejici_Soubory_Programu_Okno_Ohlasi_Chybu_A_Datum_Nezapise()
        Priprav_Web()
        ' The manifest lists the program files, which the web folder doesn't hold: each download fails.
        Using p = App.Start(Argument(Povoleny, "ANOEXE", "NECISE"))
            Threading.Thread.Sleep(10000)
            Assert.False(p.HasExited)
            p.Kill()
        End Using
        Assert.Contains("Client_DownloadCompleted", File.ReadAllText(App.Soubor("Data\AutoUpdateErr.txt")))
        Assert.False(File.Exists(App.Soubor("Data\Update\DoctorWeb.upd")))
        Assert.False(File.Exists(App.Soubor("MelvoVan.exe")))
    End Sub

    <Fact>
    Public Sub Program_Bez_Beziciho_Hlavniho_Programu_Datum_Nezapise()
        Priprav_Web()
        ' The manifest keeps only the program, which the web folder holds with its setup.
        Dim manifest = Path.Combine(Web, "_update_file/data/update/AutoUpdateDoctorWeb.xml")
        Dim ser As New XmlSerializer(GetType(AutoUpdate.XmlAutoUpdate))
        Dim obsah As AutoUpdate.XmlAutoUpdate
        Using sr As New StreamReader(manifest)
            obsah = CType(ser.Deserialize(sr), AutoUpdate.XmlAutoUpdate)
        End Using
        obsah.soubor = {obsah.soubor(0)}
        Using sw As New StreamWriter(manifest, False, Text.Encoding.UTF8)
            ser.Serialize(sw, obsah)
        End Using
        File.WriteAllText(Path.Combine(Web, "_update_file/Doctor.exe"), "nova verze")
        File.WriteAllText(Path.Combine(Web, "_update_file/Setup_DoctorAUpd.exe"), "instalace")
        Assert.Equal(0, App.Run(Argument(Povoleny, "ANOEXE", "NECISE")))
        Assert.Equal("instalace", File.ReadAllText(App.Soubor("Setup_DoctorAUpd.exe")))
        ' No Doctor process runs: the program is not installed, so its version is not marked.
        Assert.False(File.Exists(App.Soubor("Doctor.exe")))
        Assert.False(File.Exists(App.Soubor("Data\Update\DoctorWeb.upd")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Services.UpdateServer.Zastav()
    End Sub
End Class
