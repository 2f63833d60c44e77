' Event handlers of the ISIN vaccination form. Picking a dose in Cmb_IdDavky copies that
' Entity.Davka into the dose detail controls. The overviews button opens FormIsinPrehledy as a
' modal dialog, seeded with the patient and worker identifiers typed into the form. The
' certificate button asks the ISIN API for a certificate PDF for the selected vaccination, writes
' it under GCestaDoku and opens it. Each handler logs its exceptions and shows them in a message
' box only when GlobalParams.HlaAll is set.
Imports System.IO
Imports MelvoVan.Common
Imports MelvoVan.Isin.Api
Imports NLog

Namespace Isin.eOckovani
Partial Public Class FormIsin
    Inherits System.Windows.Forms.Form

    Private Sub Cmb_IdDavky_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_IdDavky.SelectedIndexChanged
        Try
            ' The controls are cleared before the selection is checked, so a Nothing selection
            ' leaves the previous dose's values off the form.
            Vymaz_FrmDavky()
            Dim Ent_Davka As Entity.Davka = Cmb_IdDavky.SelectedItem
            If Not IsNothing(Ent_Davka) Then
                With Ent_Davka
                    Cmb_OckovaciLatka.SelectedValue = MyStr(.OckovaciLatkaKod, True)
                    Dtp_DatumVakcinace.Text = .DatumVakcinace
                    Cmb_TypVykonu.SelectedValue = MyStr(.TypVykonuKod, True)
                    Txt_Sarze.Text = MyStr(.Sarze, True)
                    Cmb_AplikacniCesta.SelectedValue = MyStr(.AplikacniCestaKod, True)
                    Cmb_MistoAplikace.SelectedValue = MyStr(.MistoAplikaceKod, True)
                    ' Expirace reaches the date picker only when its dd.MM.yyyy text passes
                    ' Platne_Datum; otherwise the picker is not set here.
                    If Platne_Datum(.Expirace.ToString("dd.MM.yyyy"), False, "") Then Dtp_DatumExpirace.Value = .Expirace
                    Txt_DavkaPozn.Text = Orez(.Poznamka, 255, True)
                    Chk_UznatJinouZemi.Checked = .UznatJinouZemi
                    Cmb_JinaZeme.SelectedValue = MyStr(.UznanaZemeKod, True)
                    Cmb_ZdrPoj.SelectedValue = MyStr(.ZdravotniPojistovnaKod, True)
                    Chk_PolovicniDavka.Checked = .PolovicniDavka
                    Chk_BezObjednani.Checked = .BezObjednani

                    ' The workplace fields are filled only when the dose carries a Subjekt.
                    If Not IsNothing(.Subjekt) Then
                        With .Subjekt
                            Txt_DavkaSubIco.Text = MyStr(.SubjektIco, True)
                            Txt_DavkaSubNaz.Text = MyStr(.NazevPracoviste, True)
                            Txt_DavkaSubJmePri.Text = MyStr(.JmenoAPrijmeniUzivatele, True)
                        End With
                    End If
                End With
            End If
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Cmb_IdDavky_SelectedIndexChanged")
        End Try
    End Sub

    Private Sub ButPrehledy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButPrehledy.Click
        Try
            ' FormInit runs before ShowDialog, and the Using block disposes the dialog once it is
            ' closed.
            Using f As New FormIsinPrehledy(MyStr(Txt_Pri.Text, True), MyStr(Txt_Jme.Text, True), MyStr(Txt_Nrzp.Text, True), MyStr(Txt_Pcz.Text, True), MyStr(Txt_IdPacIsin.Text, True))
                f.FormInit()
                f.ShowDialog()
            End Using
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButPrehledy_Click")
        End Try
    End Sub

    Private Sub Nacist_Vakcinacni_Certifikat(ByVal idVakcinace As String)
        Try
            ' The wait cursor is set and DoEvents lets the form repaint before the blocking API
            ' call below.
            Cursor = Cursors.WaitCursor
            UseWaitCursor = True
            Application.DoEvents()
            Dim rqs As New Entity.Vakcinace.NacistVakcinaceCertifikatPdfRequest
            With rqs
                .Id = idVakcinace
                .PracovnikNrzpCislo = MyStr(Txt_Nrzp.Text, True)
                .Pcz = MyStr(Txt_Pcz.Text, True)
            End With
            Dim ires As Entity.Vakcinace.FileResponse = Api.ApiVakcinace.NacistVakcinaceCertifikatPdf(rqs)
            If IsNothing(ires) Then
                ErrFrm("Systém ISIN nevrátil žádný výsledek (Response IsNothing) !", "", "", "načíst vakcinační certitikát", "Z&pět", True)
                Return
            Else
                ' Only the first error is shown, because the Return leaves the loop after its
                ' first pass.
                If Not IsNothing(ires.Errors) Then
                    For Each chyba As Entity.ResponseError In ires.Errors
                        ErrFrm(chyba.Message, "", "", "načíst vakcinační certitikát", "Z&pět", True)
                        Return
                    Next
                End If
            End If
            ' The yyyyMMddHHmmss stamp makes names differ between calls more than a second apart.
            ' The name is uppercased again wherever it is joined to GCestaDoku.
            Dim fileName As String = "VakCert_" + RemoveDiacritics(MyStr(Txt_Pri.Text, True).ToUpperInvariant()) + "_" + RemoveDiacritics(MyStr(Txt_Jme.Text, True).ToUpperInvariant()) + "_" + DateTime.Now.ToString("yyyyMMddHHmmss") + ".pdf"
            ' The PDF is written and opened only when File_Kill reports True for the target path.
            ' Process.Start hands the file to the viewer associated with the extension.
            If File_Kill(GCestaDoku & fileName.ToUpperInvariant()) Then
                File.WriteAllBytes(GCestaDoku & fileName.ToUpperInvariant(), ires.File)
                System.Diagnostics.Process.Start(GCestaDoku & fileName.ToUpperInvariant())
            Else
                ErrFrm("Nepodařilo se vymazat starý soubor PDF s certifikátem.", "", "", "načíst vakcinační certitikát", "Z&pět", True)
            End If
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Nacist_Vakcinacni_Certifikat")
        Finally
            UseWaitCursor = False
            Application.DoEvents()
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ButCertifikat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButCertifikat.Click
        Try
            ' With no vaccination selected, SelectedValue is Nothing and ToString throws; the
            ' Catch below logs it.
            Nacist_Vakcinacni_Certifikat(Cmb_IdVakcinace.SelectedValue.ToString())
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButCertifikat_Click")
        End Try
    End Sub

    Private Sub ButLekoveZadanky_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButLekoveZadanky.Click
        Try
            ' The form's current _pacient and _lekar are passed to ClassIsin, which handles the
            ' drug requests.
            ClassIsin.Lekove_Zadanky(_pacient, _lekar)
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButLekoveZadanky_Click")
        End Try
    End Sub

End Class
End Namespace
