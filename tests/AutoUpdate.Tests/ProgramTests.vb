Imports System.Diagnostics
Imports System.IO.Compression

''' <summary>
''' The jobs that need no server, run through Program.Main as the caller starts them.
''' </summary>
Public Class ProgramTests

    Private Shared ReadOnly Edice As String() = {"Doctor", "Inter", "Stomat", "Gynekol", "Pedia", "Kardio"}

    <Fact>
    Public Sub CreXml_Zapise_Sest_Manifestu()
        Dim app As New AppRun()
        Assert.Equal(0, app.Run("CREXML"))
        For Each ed In Edice
            Dim xml = File.ReadAllText(app.Soubor("!!NewXml\AutoUpdate" & ed & "Web.xml"))
            Assert.Contains("<XmlAutoUpdate", xml)
            Assert.Contains("/_update_file/", xml)
            Assert.Contains(ed & ".exe", xml)
        Next
    End Sub

    <Fact>
    Public Sub Prepinace_Bez_Ohledu_Na_Velikost_Neznamy_Preskoci_CreXml_Pred_CreRes()
        Dim app As New AppRun()
        Assert.Equal(0, app.Run("neznamy", "CreRes", "crexml", "tupd"))
        ' TUPD chooses the test folder and test web paths; CRERES does not run after CREXML.
        Assert.False(Directory.Exists(app.Soubor("!!NewXml")))
        Dim xml = File.ReadAllText(app.Soubor("!!NewXml_Test\AutoUpdateDoctorWeb.xml"))
        Assert.Contains("/_update_file_test/", xml)
        Assert.False(File.Exists(app.Soubor("!!NewXml_Test\AutoUpdateRestriction.xml")))
        Assert.False(File.Exists(app.Soubor("Data\AutoUpdateErr.txt")))
    End Sub

    <Fact>
    Public Sub Compress_Zabali_NoveCise_A_Ukaze_Zpravu()
        Dim app As New AppRun()
        ' GCestaNoveCise is D:\Instalace\Instalace.Medical\Cise\. Under Mono File.Exists takes that
        ' relative path as one file name, while FileInfo and File.Create map it to D:/Instalace/...
        Dim obsah = New Byte() {1, 2, 3, 4, 5, 6, 7, 8}
        File.WriteAllBytes(Path.Combine(app.Dir, "D:\Instalace\Instalace.Medical\Cise\NoveCise.mdb"), obsah)
        Directory.CreateDirectory(app.Soubor("D:\Instalace\Instalace.Medical\Cise"))
        File.WriteAllBytes(app.Soubor("D:\Instalace\Instalace.Medical\Cise\NoveCise.mdb"), obsah)
        Dim gz = app.Soubor("D:\Instalace\Instalace.Medical\Cise\NoveCise.mdb.gz")
        Using p = app.Start("COMPRESS")
            ' The message box "Komprese proběhla vpořádku !" keeps the process open.
            Dim konec = DateTime.Now.AddSeconds(30)
            While Not File.Exists(gz) AndAlso DateTime.Now < konec
                Threading.Thread.Sleep(200)
            End While
            Threading.Thread.Sleep(1000)
            Assert.False(p.HasExited)
            p.Kill()
        End Using
        Using g As New GZipStream(File.OpenRead(gz), CompressionMode.Decompress), ms As New MemoryStream()
            g.CopyTo(ms)
            Assert.Equal(obsah, ms.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub Bez_Parametru_Okno_Ohlasi_Chybejici_Parametry()
        Dim app As New AppRun()
        Using p = app.Start()
            ' FormInit reports the missing parameters in FormAUpdError, which waits for the user.
            Assert.True(AppRun.Okno("parametry ve spou"))
            Assert.False(p.HasExited)
            p.Kill()
        End Using
        Assert.False(File.Exists(app.Soubor("Data\AutoUpdateErr.txt")))
    End Sub

    <Fact>
    Public Sub Vyjimka_V_Main_Se_Zapise_Do_AutoUpdateErr()
        Dim app As New AppRun()
        ' Without a display the update window can't be made: Main logs the exception and ends.
        Assert.Equal(0, app.Run(New Dictionary(Of String, String) From {{"DISPLAY", ""}}))
        Dim log = File.ReadAllText(app.Soubor("Data\AutoUpdateErr.txt"))
        Assert.Contains("Sub Main", log)
    End Sub
End Class
