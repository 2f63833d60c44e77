' Fetches a patient's COVID-19 test details from the ISIN service and shows one chosen list from
' the reply in a modal rich-text window. The button click runs Nacist_Detaily_Pacienta, which
' disables the buttons, shows a wait form, builds the request from the form's _nrzp, _pcz and
' _idPacIsin fields and calls the API once. The checked radio button decides which of four reply
' lists is rendered into the shared _frmRtb field by its matching _Rtb helper. Every exit path,
' early or by exception, passes through Finally, which closes the wait form, re-enables the
' buttons, releases the fonts and disposes _frmRtb.
Imports NLog
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassFce
Imports MelvoVan.Isin.Abstract
Imports MelvoVan.Lis.Repository

Namespace Isin.eOckovani
Partial Public Class FormIsinPrehledy
    Inherits System.Windows.Forms.Form

#Region "PROMENNE"
    'Promenne globalni v ramci formu

#End Region

#Region "COVID TESTY"
    ''' <summary>
    ''' API errors and missing or empty lists end the method with a message before any window is
    ''' shown. Each click makes a fresh API call, so changing the radio choice takes effect on the
    ''' next click.
    ''' </summary>
    Private Sub Nacist_Detaily_Pacienta()
        'https://isin.gov.cz/covid/covidtesty/pacient/nacistdetaily?lang=cs
        Dim strUrl As String = ""
        Try
            Button_Disabled()
            NewFonts()
            GFormCekej_Show(_strpeni)
            ' Lets the wait form paint before the blocking API call holds up the UI thread.
            Application.DoEvents()

            Dim data As New Isin.Entity.CovidTesty.NacistDetailyPacientaRequest()
            With data
                .PracovnikNrzpCislo = _nrzp
                .Pcz = _pcz
                .PacientId = _idPacIsin
            End With

            Dim response As Isin.Entity.CovidTesty.NacistDetailyPacientaResponse = Api.ApiCovidTesty.NacistDetailyPacienta(data)
            If IsNothing(response) Then
                ErrFrm("Systém ISIN nevrátil žádný výsledek (Response IsNothing) !", "", "", "přehled COVID testů", "Z&pět", True)
                Exit Sub
            End If
            ' Only the first reported error is shown, because Exit Sub leaves the loop on its
            ' first pass. An Errors value of Nothing is treated as no errors.
            If Not IsNothing(response.Errors) Then
                For Each item As Isin.Entity.ResponseError In response.Errors
                    ErrFrm(item.Message, "", "", "přehled COVID testů", "Z&pět", True)
                    Exit Sub
                Next
            End If


            ' Created before the list choice, so each branch only sets the caption and fills the
            ' text. Early exits below still dispose it in Finally.
            _frmRtb = New Common.FormRtb("")
            _frmRtb.FormInit()
            If RadSeznamZadanek.Checked Then
                ' Nothing and an empty list get the same message. The checks are separate, so
                ' Count is never read on Nothing.
                If IsNothing(response.SeznamZadanek) Then
                    MsgFrm("Pacient nemá vystavenou žádnou žádanku.", "", "", "přehled COVID testů", "&OK", True)
                    Exit Sub
                End If
                If response.SeznamZadanek.Count = 0 Then
                    MsgFrm("Pacient nemá vystavenou žádnou žádanku.", "", "", "přehled COVID testů", "&OK", True)
                    Exit Sub
                End If
                _frmRtb.Text = "přehled žádanek o test na COVID-19"
                Me.SeznamZadanek_Rtb(response.SeznamZadanek)
            ElseIf RadSeznamLabVysledku.Checked Then
                If IsNothing(response.SeznamLaboratornichVysledku) Then
                    MsgFrm("Pacient nemá registrován žádný laboratorní výsledek.", "", "", "přehled COVID testů", "&OK", True)
                    Exit Sub
                End If
                If response.SeznamLaboratornichVysledku.Count = 0 Then
                    MsgFrm("Pacient nemá registrován žádný laboratorní výsledek.", "", "", "přehled COVID testů", "&OK", True)
                    Exit Sub
                End If
                _frmRtb.Text = "přehled laboratorních výsledků testů na COVID-19"
                Me.SeznamLaboratornichVysledku_Rtb(response.SeznamLaboratornichVysledku)
            ElseIf RadSeznamKaranten.Checked Then
                If IsNothing(response.SeznamNarizenychKaranten) Then
                    MsgFrm("Pacient nemá(neměl) nařízenou žádnou karanténu.", "", "", "přehled COVID testů", "&OK", True)
                    Exit Sub
                End If
                If response.SeznamNarizenychKaranten.Count = 0 Then
                    MsgFrm("Pacient nemá(neměl) nařízenou žádnou karanténu.", "", "", "přehled COVID testů", "&OK", True)
                    Exit Sub
                End If
                _frmRtb.Text = "přehled nařízených karantén pacienta"
                Me.SeznamNarizenychKaranten_Rtb(response.SeznamNarizenychKaranten)
            ElseIf RadSeznamIzolaci.Checked Then
                If IsNothing(response.SeznamIzolaci) Then
                    MsgFrm("Pacient nemá(neměl) nařízenou žádnou izolaci.", "", "", "přehled COVID testů", "&OK", True)
                    Exit Sub
                End If
                If response.SeznamIzolaci.Count = 0 Then
                    MsgFrm("Pacient nemá(neměl) nařízenou žádnou izolaci.", "", "", "přehled COVID testů", "&OK", True)
                    Exit Sub
                End If
                _frmRtb.Text = "přehled izolací pacienta"
                Me.SeznamIzolaci_Rtb(response.SeznamIzolaci)
            Else
                ' Reached when no radio button is checked. Focus moves to the first option so the
                ' user can pick a list and click again.
                ErrFrm("Nemáte vybrán žádný druh seznamu !", "", "", "přehled COVID testů", "Z&pět", True)
                RadSeznamZadanek.Select()
                Exit Sub
            End If
            ' Closed before ShowDialog so the wait form does not remain over the modal window.
            GFormCekej_Close()

            ' Puts the caret at the start so the text opens at its top.
            _frmRtb.Rtb.SelectionStart = 0
            _frmRtb.ShowDialog()

        Catch ex As Exception
            Logger.Error(ex)
            GFormCekej_Close()
            If GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical + vbOKOnly, "Nacist_Detaily_Pacienta")
        Finally
            GFormCekej_Close()
            Button_Enabled()
            DisposeFonts()
            If Not IsNothing(_frmRtb) Then
                _frmRtb.Dispose()
                _frmRtb = Nothing
            End If
        End Try
    End Sub

    Private Sub ButPrehledCovidTestu_Click(sender As Object, e As EventArgs) Handles ButPrehledCovidTestu.Click
        Try
            ' Nacist_Detaily_Pacienta catches its own exceptions, so this handler only catches
            ' what escapes it. It logs them and shows the message only when GlobalParams.HlaAll is
            ' set.
            Nacist_Detaily_Pacienta()
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical + vbOKOnly, "ButPrehledCovidTestu_Click")
        End Try
    End Sub
#End Region

End Class
End Namespace
