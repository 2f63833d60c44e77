Imports System.IO

''' <summary>
''' Start of MelvoVan: the caller names one job and its switches, e.g.
''' MelvoVan.exe ZVB6 Tisk_Cytologicke_Pruvodky. The job reads Temp\&lt;Job&gt;.tmp and writes
''' Temp\Answer.tmp.
''' </summary>
Public Class Program

    ''' <summary>
    ''' Jobs by the name of their public entry method, ignoring case; the Integer is the number
    ''' that follows the name on the command line (0 when none).
    ''' </summary>
    Private Shared ReadOnly Ulohy As New Dictionary(Of String, Action(Of Integer))(StringComparer.OrdinalIgnoreCase) From {
        {"Tisk_Html_Souboru", Sub(n) HtmlViewer.ClassHtmlViewer.Tisk_Html_Souboru()},
        {"Tisk_Cytologicke_Pruvodky", Sub(n) Cytol.ClassCytol.Tisk_Cytologicke_Pruvodky()},
        {"Isin_Okno", Sub(n) Isin.eOckovani.ClassIsin.Isin_Okno()},
        {"PripravitZaznamOckovani", Sub(n) eOckovani.ClasseOckovani.PripravitZaznamOckovani()},
        {"ZalozitZaznamOckovani", Sub(n) eOckovani.ClasseOckovani.ZalozitZaznamOckovani()},
        {"ZrusitZaznamOckovani", Sub(n) eOckovani.ClasseOckovani.ZrusitZaznamOckovani()},
        {"StahnoutZaznamOckovani", Sub(n) eOckovani.ClasseOckovani.StahnoutZaznamOckovani()},
        {"StahnoutVypisProvedenehoOckovani", Sub(n) eOckovani.ClasseOckovani.StahnoutVypisProvedenehoOckovani()},
        {"StahnoutDavkyOckovani", Sub(n) eOckovani.ClasseOckovani.StahnoutDavkyOckovani()},
        {"NacistZaznamOckovani", Sub(n) eOckovani.ClasseOckovani.NacistZaznamOckovani()},
        {"NacistVypisProvedenehoOckovani", Sub(n) eOckovani.ClasseOckovani.NacistVypisProvedenehoOckovani()},
        {"eOckovani_Sarze", Sub(n) eOckovani.ClasseOckovani.eOckovani_Sarze()},
        {"Test_EOCKO", Sub(n) eOckovani.ClasseOckovani.Test_EOCKO(n <> 0)},
        {"Send_Zalozit_Predpis", Sub(n) eRecept.ClassERecepty.Send_Zalozit_Predpis(n)},
        {"Test_ERCP", Sub(n) eRecept.ClassERecepty.Test_ERCP(n <> 0)},
        {"Create_Pdf_from_Xml", Sub(n) eRecept.ClassPdfPruv.Create_Pdf_from_Xml()},
        {"SendSms_from_TMP", Sub(n) eRecept.ClassSendSms.SendSms_from_TMP()},
        {"GynPrevenceSms", Sub(n) eRecept.ClassSendSms.GynPrevenceSms()},
        {"FormSelCert", Sub(n)
                            ' n: 0/1 kvalifikovaný, 2 EET, 3 komerční certifikát; vybraný zapíše Temp\EP_SerNum.sn.
                            GlobalParamsUniq.SelCrt = n <= 1 : GlobalParamsUniq.SelEetCrt = n = 2 : GlobalParamsUniq.SelPubCrt = n = 3
                            ' AppSettings gives Nothing for a missing IssuerNameTest key, and If
                            ' turns that into an empty string before it reaches the form.
                            Using frm As New eRecept.FormSelCert(If(Configuration.ConfigurationManager.AppSettings("IssuerNameTest"), ""))
                                ' The dialog opens only when FormInit returns True. Otherwise the
                                ' job ends without showing it, and Using disposes the form in both
                                ' cases.
                                If frm.FormInit() Then frm.ShowDialog()
                            End Using
                        End Sub},
        {"Send_Zalozit_Poukaz", Sub(n) ePoukazy.ClassEPoukazy.Send_Zalozit_Poukaz(n)},
        {"Send_Zrusit_Poukaz", Sub(n) ePoukazy.ClassEPoukazy.Send_Zrusit_Poukaz()},
        {"Send_Stav_Poukazu", Sub(n) ePoukazy.ClassEPoukazy.Send_Stav_Poukazu()},
        {"Send_Zmenit_Stav_Poukazu", Sub(n) ePoukazy.ClassEPoukazy.Send_Zmenit_Stav_Poukazu()},
        {"Send_Nacist_Poukaz", Sub(n) ePoukazy.ClassEPoukazy.Send_Nacist_Poukaz()},
        {"Send_Zalozit_Vydej", Sub(n) ePoukazy.ClassEPoukazy.Send_Zalozit_Vydej()},
        {"Send_Stahnout_Pruvodku", Sub(n) ePoukazy.ClassEPoukazy.Send_Stahnout_Pruvodku()},
        {"Test_EPOUK", Sub(n) ePoukazy.ClassEPoukazy.Test_EPOUK(n <> 0)},
        {"Np_PripravPodani", Sub(n) Np.ClassNpPripravPodani.Np_PripravPodani(n)},
        {"Np_VratPodani", Sub(n) Np.ClassNpVratPodani.Np_VratPodani(n)},
        {"Np_VratNeukoncene", Sub(n) Np.ClassNpVratNeukoncene.Np_VratNeukoncene(n)},
        {"Send_EET", Sub(n) Eet.ClassEet.Send_EET()},
        {"Test_EET", Sub(n) Eet.ClassEet.Test_EET()},
        {"Dpn_TestService", Sub(n) Dpn.ClassDpnTestService.Dpn_TestService()},
        {"DpnVytvorIcpe", Sub(n) Dpn.ClassDpnSpravaIcpe.DpnVytvorIcpe()},
        {"Dpn_PripravPodani", Sub(n) Dpn.ClassDpnPripravPodani.Dpn_PripravPodani(n)},
        {"Dpn_PripravPodaniZol", Sub(n) Dpn.ClassDpnPripravPodani.Dpn_PripravPodaniZol(n)},
        {"Dpn_VratPodani", Sub(n) Dpn.ClassDpnVratPodani.Dpn_VratPodani(n)},
        {"DpnVratPripadyDleIcpe", Sub(n) Dpn.ClassDpnVratPripady.DpnVratPripadyDleIcpe()},
        {"DpnVratPripadyDleRc", Sub(n) Dpn.ClassDpnVratPripady.DpnVratPripadyDleRc()},
        {"DpnVratCiziPripadyDleRc", Sub(n) Dpn.ClassDpnVratPripady.DpnVratCiziPripadyDleRc()},
        {"DpnVratPripadDleCislaRozhodnuti", Sub(n) Dpn.ClassDpnVratPripady.DpnVratPripadDleCislaRozhodnuti()},
        {"DpnVratCiziPripadDleCislaRozhodnuti", Sub(n) Dpn.ClassDpnVratPripady.DpnVratCiziPripadDleCislaRozhodnuti()},
        {"Dpn_VratNeukoncene", Sub(n) Dpn.ClassDpnVratNeukoncene.Dpn_VratNeukoncene(n)},
        {"Dpn_VratDetailPripadu", Sub(n) Dpn.ClassDpnVratDetailPripadu.Dpn_VratDetailPripadu()},
        {"DpnVratAdrZamPojistence", Sub(n) Dpn.ClassDpnVratAdrZamPojistence.DpnVratAdrZamPojistence()}
    }

    ''' <summary>
    ''' Windows Forms dialogs and COM-based controls need a single-threaded apartment on the main
    ''' thread.
    ''' </summary>
    <STAThread>
    Public Shared Sub Main(ByVal cmdArgs As String())
        ' Any exception raised by folder setup, argument parsing, Cti_Ini or the job itself ends
        ' in the Catch below, so failures are reported through Answer.tmp.
        Try
            ' Trailing backslash lets file names append directly; set first, so that every error
            ' can reach Temp\Answer.tmp.
            GCestaProg = Application.StartupPath & "\"
            ' Each working folder sits under the program folder; with a start folder P, this gives
            ' P\Data\, P\Temp\ and so on.
            GCestaData = GCestaProg & "Data\"
            GCestaTemp = GCestaProg & "Temp\"
            GCestaCise = GCestaProg & "Cise\"
            GCestaDoku = GCestaProg & "Doku\"
            GCestaSave = GCestaProg & "Save\"
            ' Missing folders are created before anything reads or writes them. CreateDirectory
            ' also creates any missing parent folders.
            For Each cesta In {GCestaData, GCestaTemp, GCestaCise, GCestaDoku, GCestaSave}
                If Not Directory_Exists(cesta) Then Directory.CreateDirectory(cesta)
            Next
            Medical = MyCInt(Configuration.ConfigurationManager.AppSettings("Medical"))

            ' Switches match GlobalParams field names ignoring case and set them True.
            Dim reflectedFields As List(Of String) =
        GetType(GlobalParams).GetFields().Select(Function(info) info.Name).ToList()

            ' Switches found on the command line are set on this instance. GetFields without flags
            ' lists the public fields, both instance and Shared.
            Dim gps = New GlobalParams()
            Dim uloha As String = Nothing
            ' Stays 0 when no number follows the job name.
            Dim cislo As Integer = 0

            ' Each argument is tried first as a switch and then as a job name, and arguments that
            ' are neither are skipped. A later job name replaces an earlier one. For example,
            ' "ZVB6 Np_VratPodani 2" sets ZVB6 if a GlobalParams field has that name, and runs
            ' Np_VratPodani with 2.
            For i As Integer = 0 To cmdArgs.Length - 1
                Dim line = cmdArgs(i).ToUpperInvariant()
                ' Both sides are upper-cased with the invariant culture, so the comparison ignores
                ' case. Find returns the first matching field name, or Nothing.
                Dim fieldName = reflectedFields.Find(Function(s) s.ToUpperInvariant() = line)
                If Not IsNothing(fieldName) Then
                    CallByName(gps, fieldName, CallType.Let, True)
                ElseIf Ulohy.ContainsKey(cmdArgs(i)) Then
                    uloha = cmdArgs(i)
                    ' A number right after the job name is consumed, so the loop skips it. If the
                    ' next argument is not a number, TryParse sets cislo to 0 and that argument is
                    ' still checked on the next pass.
                    If i + 1 < cmdArgs.Length AndAlso Integer.TryParse(cmdArgs(i + 1), cislo) Then i += 1
                End If
            Next

            ' Without a job name, only the error is written; Cti_Ini and the job never run.
            If uloha Is Nothing Then
                Zapis_Chyby_do_Answer_TMP("Ve spouštěcím řádku schází známá úloha:  " & String.Join(" ", cmdArgs), "Sub Main")
                Return
            End If

            ' Runs after the switches are set and before the job, so the job starts with both the
            ' switches and the settings read.
            Cti_Ini()
            ' Visual styles must be enabled before any form or control is created, so this must
            ' stay ahead of the job.
            Application.EnableVisualStyles()
            ' Runs the chosen job with its number. For FormSelCert, the number selects which
            ' certificate flags are set.
            Ulohy(uloha)(cislo)

        Catch ex As Exception
            ' Only the exception message is written to Answer.tmp.
            Zapis_Chyby_do_Answer_TMP(ex.Message, "Sub Main")
        End Try
    End Sub

End Class
