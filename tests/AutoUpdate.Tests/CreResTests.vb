Imports System.Data.OleDb
Imports System.Xml.Serialization
Imports AutoUpdate

''' <summary>
''' CRERES: AutoUpdateRestriction.xml from the customer list Uzivatele.mdb (SEZNAM) at the fixed
''' D:\#Firma_Data\Generace\ path, which under Mono lies under the working folder.
''' </summary>
Public Class CreResTests

    ''' <summary>
    ''' app.Soubor turns the backslashes into slashes and joins the path to the run folder, so the
    ''' database is made at Dir/D:/#Firma_Data/Generace/Uzivatele.mdb, under a relative folder named
    ''' D:.
    ''' </summary>
    Private Const Uzivatele As String = "D:\#Firma_Data\Generace\Uzivatele.mdb"

    ''' <summary>
    ''' OleDb binds the ? markers by position, not by the @ names, so the AddRange order must follow
    ''' the column list. Every row gets the same expiry, price, licence count, MOD02, update flag
    ''' and CAS; only ID, IDENTIFIKACE and ODBORNOST differ.
    ''' </summary>
    Private Shared Sub Vloz_Radek(ByVal cn As OleDbConnection, ByVal id As Integer, ByVal identifikace As String, ByVal odbornost As String)
        Using cmd As New OleDbCommand("INSERT INTO SEZNAM (ID,IDENTIFIKACE,ODBORNOST,DATEXPE,CENAKC,POCLIC,MOD02,POVOL_AUPD,CAS) VALUES (?,?,?,?,?,?,?,?,?)", cn)
            cmd.Parameters.AddRange({New OleDbParameter("@id", id), New OleDbParameter("@ide", identifikace),
                                     New OleDbParameter("@odb", odbornost), New OleDbParameter("@exp", New Date(2027, 3, 31)),
                                     New OleDbParameter("@cen", 1234.5D), New OleDbParameter("@poc", 3), New OleDbParameter("@mod", 1),
                                     New OleDbParameter("@aupd", True), New OleDbParameter("@cas", New Date(2020, 1, 1, 14, 5, 9))})
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub CreRes_Zapise_Omezeni_Z_Radku_ID5()
        Dim app As New AppRun()
        ' The schema file comes from the run folder with the rest of the build output, and the
        ' Using block closes the connection before the exe opens the file.
        Using cn = Zaloz_Databazi(app.Soubor(Uzivatele), app.Soubor("Uzivatele.sql"))
            ' Row 4 is there so that Assert.Single below shows that only the row with ID 5 is
            ' written.
            Vloz_Radek(cn, 4, "Jiny zakaznik", "DOCTOR")
            Vloz_Radek(cn, 5, "Medical s.r.o.", "gynekol")
        End Using
        Assert.Equal(0, app.Run("CRERES"))
        Dim omezeni As XmlAutoUpdateRestriction
        Using sr As New StreamReader(app.Soubor("!!NewXml\AutoUpdateRestriction.xml"), Text.Encoding.Default)
            omezeni = CType(New XmlSerializer(GetType(XmlAutoUpdateRestriction)).Deserialize(sr), XmlAutoUpdateRestriction)
        End Using
        Dim u = Assert.Single(omezeni.uzivatel)
        Assert.Equal(5L, u.id)
        Assert.Equal("Medical s.r.o.", u.identifikace)
        ' The lowercase gynekol stored in the row comes back as the enum member GYNEKOL.
        Assert.Equal(odbornost_Type.GYNEKOL, u.odbornost)
        Assert.Equal(New Date(2027, 3, 31), u.datexpe)
        Assert.Equal(New Date(1918, 10, 28), u.zarukado)
        Assert.Equal(1234.5D, u.cenakc)
        Assert.Equal(3, u.poclic)
        ' MOD02 was inserted as 1 and gives Item1, while MOD01 has no inserted column and gives
        ' Item0.
        Assert.Equal(nulajedna_Type.Item1, u.moduly.MOD02)
        Assert.Equal(nulajedna_Type.Item0, u.moduly.MOD01)
        Assert.True(u.povol_aupd)
        ' CAS is stored as a full date and time, but the restriction keeps only its time of day as
        ' text.
        Assert.Equal("14:05:09", u.cas)
        Assert.False(File.Exists(app.Soubor("Data\AutoUpdateErr.txt")))
    End Sub

    <Fact>
    Public Sub CreRes_Bez_Databaze_Zapise_Chybu_A_Skonci()
        Dim app As New AppRun()
        ' With no database the job still exits with 0, so only the error log and the absent XML
        ' show the failure.
        Assert.Equal(0, app.Run("CRERES"))
        Assert.Contains("Do_CreateRestriction", File.ReadAllText(app.Soubor("Data\AutoUpdateErr.txt"), Text.Encoding.Default))
        Assert.False(File.Exists(app.Soubor("!!NewXml\AutoUpdateRestriction.xml")))
    End Sub
End Class
