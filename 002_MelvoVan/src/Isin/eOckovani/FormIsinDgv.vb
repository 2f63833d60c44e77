' Shows ISIN vaccination data in a grid whose buttons, layout and saved settings depend on a
' report type from 1 to 5, and acts on the selected row. The caller passes the ISIN responses,
' access data and NRZP/PCZ values to the constructor, then calls FormInit once the grid has its
' columns and rows; Load restores the window bounds and Shown reveals the grid. The grid's
' DataSource is used as a DataView by the prefix filter. Sort column and direction per report type
' come from gSet in FormInit and are written back on close, together with the window position. The
' update button completes each listed dose through two ISIN API calls and writes it to the card
' file database, while the other buttons send record, statement or delete requests for the current
' row.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports NLog
Imports MelvoVan.Common
Imports MelvoVan.Common.ClassDekl
Imports MelvoVan.eOckovani.ClasseOckovani
Imports MelvoVan.eOckovani.FormOckoC19
Imports MelvoVan.Isin.Api
Imports MelvoVan.Isin.Entity
Imports MelvoVan.Isin.Entity.Pacienti
Imports MelvoVan.Isin.Entity.Vakcinace

Namespace Isin.eOckovani
Partial Public Class FormIsinDgv
    Private Shared ReadOnly Logger As Logger = LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' Column index used for the initial sort and the first selected cell; FormInit keeps it
    ''' between 1 and ColumnCount-1 because column 0 is always hidden.
    ''' </summary>
    Private _sortCol As Integer

    ' Typy a typy sestav
    ' 1 - Nacist_MojeOckovani - Přehled provedených očkování
    ' 2 - Nacist_MojeOckovani_DleTypuVakciny - Položky očkovacích látek - výběr
    ' 3 - Nacist_OckovaciLatky - Položky vakcíny - výběr
    ' 4 - Vypis_ProvedenehoOckovani - Přehled očkování vybraného pacienta
    ' 5 - Zrusit_Ockovani - Přehled očkování k případnému zrušení pacienta

    ' Parametrické proměnné ve formátu informace pro formulář
    Private _response As NacistMojeOckovaniResponse
    Private _nacistVypisProvedenehoOckovaniVstup As TypNacistVypisProvedenehoOckovaniVstup
    ''' <summary>
    ''' Source of the data path, card file, certificate serials, NRZP and PCZ that the delete
    ''' request copies for the current row.
    ''' </summary>
    Private _nacistDavkyPacientaVstup As ClassIsin.TypNacistDavkyPacientaVstup
    ''' <summary>
    ''' Access data and patient data are handed unchanged to the record and statement download
    ''' sends.
    ''' </summary>
    Private _pristupoveUdaje As TypPristupoveUdaje
    Private _pacientEOckovani As TypPacientEOckovani

    ''' <summary>
    ''' NRZP and PCZ are copied into every dose during the update, and the ISIN lookups send them
    ''' with each request.
    ''' </summary>
    Private _nrzp As String
    Private _pcz As String

    ''' <summary>
    ''' Report type from the list above; it selects the visible buttons, the filter width, the fill
    ''' column, the gSet sort slot and the window position key.
    ''' </summary>
    Private _typSestavy As Integer

    ''' <summary>
    ''' Key under which the window bounds are read on Load and written on close.
    ''' </summary>
    Private _meName As String
    ''' <summary>
    ''' Title text captured in FormInit before the row count is appended, so the filter can rebuild
    ''' the title without repeating the count.
    ''' </summary>
    Private _meCaption As String

    Sub New(ByRef response As NacistMojeOckovaniResponse, ByRef nacistVypisProvedenehoOckovaniVstup As TypNacistVypisProvedenehoOckovaniVstup, ByRef nacistDavkyPacientaVstup As ClassIsin.TypNacistDavkyPacientaVstup, ByRef pristupoveUdaje As TypPristupoveUdaje, ByRef pacientEOckovani As TypPacientEOckovani, nrzp As String, pcz As String, typSestavy As Integer)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _response = response
        _nacistVypisProvedenehoOckovaniVstup = nacistVypisProvedenehoOckovaniVstup
        _nacistDavkyPacientaVstup = nacistDavkyPacientaVstup
        _pristupoveUdaje = pristupoveUdaje
        _pacientEOckovani = pacientEOckovani

        _nrzp = nrzp
        _pcz = pcz

        _typSestavy = typSestavy
        ' Name comes from InitializeComponent, so it is set by now; with a form named FormIsinDgv
        ' and type 4 the key is FORMISINDGV004, giving each report type its own saved bounds.
        _meName = UCase(Me.Name & Format(_typSestavy, "000").ToString)
    End Sub
    ''' <summary>
    ''' Enables or disables all six buttons together, leaving their visibility alone; callers pass
    ''' False before a blocking ISIN send and True after. If any assignment fails, the Catch turns
    ''' every button back on so the form is not left locked.
    ''' </summary>
    Private Sub Nastav_Buttons(Optional tf As Boolean = True)
        Try
            ButCancel.Enabled = tf
            ButTisk.Enabled = tf
            ButAktualizaceOckovani.Enabled = tf
            ButZaznamOckovani.Enabled = tf
            ButVypisOckovani.Enabled = tf
            ButZrusitOckovani.Enabled = tf
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "FormInit")
            ButCancel.Enabled = True
            ButTisk.Enabled = True
            ButAktualizaceOckovani.Enabled = True
            ButZaznamOckovani.Enabled = True
            ButVypisOckovani.Enabled = True
            ButZrusitOckovani.Enabled = True
        End Try
    End Sub
    Private Sub ButCancel_Click(sender As Object, e As EventArgs) Handles ButCancel.Click
        Close()
    End Sub
    Private Sub FormIsinDgv_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Runs after FormInit has sorted the grid: puts the cursor on the first row in the sort
        ' column, skipped when the grid is empty or that cell is not visible.
        If Dgv.Rows.Count > 0 Then
            If Dgv.Rows(0).Cells(_sortCol).Visible Then
                Dgv.CurrentCell = Dgv.Rows(0).Cells(_sortCol)
            End If
        End If
        ' DoEvents between the steps lets the waiting label disappear and the grid paint before
        ' focus moves to the filter box.
        Application.DoEvents()
        LblCekej.Visible = False
        Application.DoEvents()
        Dgv.Visible = True
        Application.DoEvents()
        TxtFocus(Txt_Filter)
    End Sub
    Private Sub FormIsinDgv_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim pozice As TypPoziceOkna
        ' Restores the bounds saved under _meName by Pis_Poz when a form with the same key was
        ' closed.
        Cti_Poz(_meName, pozice, 600, 400, MinimumSize, MaximumSize)
        Call SetBounds(CInt(pozice.Left), CInt(pozice.Top), CInt(pozice.Width), CInt(pozice.Height))
        ' Umístění labelu uprostřed okna
        LblCekej.Location = New Point(CInt((ClientSize.Width - LblCekej.Width) / 2), CInt((ClientSize.Height - LblCekej.Height) / 2))
    End Sub
    ''' <summary>
    ''' Must run after the grid has its columns and before the form is shown: it lays out controls
    ''' leftwards from the bottom-right corner, styles the grid and applies the sort. Errors are
    ''' logged and, if HlaAll is set, shown; the form keeps whatever layout was reached.
    ''' </summary>
    Sub FormInit()
        Try
            ' The grid stays hidden behind the waiting label until Shown reveals it.
            Dgv.Visible = False
            LblCekej.Visible = True
            ' Buttony
            ButCancel.Location = New Point(ClientSize.Width - ButCancel.Width - 14, ClientSize.Height - ButCancel.Height - 13)
            ' Buttons are chained right to left, each 8 pixels left of its neighbour and aligned
            ' to Cancel's top.
            ButTisk.Location = New Point(ButCancel.Left - ButTisk.Width - 8, ButCancel.Top)
            If _typSestavy = 1 Then
                ButAktualizaceOckovani.Visible = True
                ButAktualizaceOckovani.Location = New Point(ButTisk.Left - ButAktualizaceOckovani.Width - 8, ButCancel.Top)
            End If
            If _typSestavy = 2 Or _typSestavy = 3 Then
            End If
            If _typSestavy = 4 Then
                ButZaznamOckovani.Visible = True
                ButVypisOckovani.Visible = True
                ButZrusitOckovani.Visible = True
                ' Type 4 shows record, statement and cancel buttons, with cancel leftmost.
                ButZaznamOckovani.Location = New Point(ButTisk.Left - ButZaznamOckovani.Width - 8, ButCancel.Top)
                ButVypisOckovani.Location = New Point(ButZaznamOckovani.Left - ButVypisOckovani.Width - 8, ButCancel.Top)
                ButZrusitOckovani.Location = New Point(ButVypisOckovani.Left - ButZrusitOckovani.Width - 8, ButCancel.Top)
            End If
            If _typSestavy = 5 Then
                ButZrusitOckovani.Visible = True
                ButZrusitOckovani.Location = New Point(ButTisk.Left - ButZrusitOckovani.Width - 8, ButCancel.Top)
            End If

            ' label Txt_Filter
            LblFilter.Location = New Point(15, ButCancel.Top + 4)
            ' textbox Txt_Filter
            Txt_Filter.Location = New Point(LblFilter.Left + LblFilter.Width + 10, LblFilter.Top - 1)
            ' The filter box ends 20 pixels short of the leftmost visible button, e.g. for type 5
            ' that is ButZrusitOckovani.
            If _typSestavy = 1 Then
                Txt_Filter.Width = ButAktualizaceOckovani.Left - Txt_Filter.Left - 20
            ElseIf _typSestavy = 2 Or _typSestavy = 3 Then
                Txt_Filter.Width = ButTisk.Left - Txt_Filter.Left - 20
            ElseIf _typSestavy = 4 Or _typSestavy = 5 Then
                Txt_Filter.Width = ButZrusitOckovani.Left - Txt_Filter.Left - 20
            End If

            ' Dgv
            Dgv.SetBounds(0, 0, ClientSize.Width, ButCancel.Top - 12)
            ' Column 0 is always hidden, which is why sort indexes below 1 are rejected further
            ' down.
            Dgv.Columns(0).Visible = False
            Dgv.Font = New Font("Arial", 9.0, FontStyle.Regular)
            Dgv.ForeColor = Color.DarkBlue
            ' In type 4 the last column holds the row's identifier used by the record and cancel
            ' buttons and is hidden below, so the column before it takes the spare width.
            If _typSestavy = 4 Then
                Dgv.Columns(Dgv.Columns.Count - 2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                Dgv.Columns(Dgv.Columns.Count - 2).MinimumWidth = 100
            Else
                Dgv.Columns(Dgv.Columns.Count - 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                Dgv.Columns(Dgv.Columns.Count - 1).MinimumWidth = 100
            End If
            '********************************************************************
            Dim headerStyle As DataGridViewCellStyle = Dgv.ColumnHeadersDefaultCellStyle
            With headerStyle
                .BackColor = SystemColors.Control
                .ForeColor = Color.Black
                .Font = New Font("Arial", 9.0, FontStyle.Bold)
                .Alignment = DataGridViewContentAlignment.MiddleCenter
            End With
            Dgv.ColumnHeadersDefaultCellStyle = headerStyle
            '*************************
            If _typSestavy = 4 Then Dgv.Columns(Dgv.ColumnCount - 1).Visible = False
            ' Caption
            _meCaption = Me.Text
            ' The format groups thousands with a space, e.g. 1234 rows appear as 1 234.
            Me.Text = _meCaption & Format(Dgv.Rows.Count, "### ##0")
            If Not IsNothing(Dgv.SortedColumn) Then
                ' An existing sort is preferred, else the column stored for this type; either
                ' falls back to 1 when outside 1..ColumnCount-1, e.g. a stored 9 with 6 columns
                ' gives 1.
                _sortCol = IIf((Dgv.SortedColumn.Index >= 1) And (Dgv.SortedColumn.Index <= Dgv.ColumnCount - 1), Dgv.SortedColumn.Index, 1)
            Else
                _sortCol = IIf((gSet.SortColDgv(_typSestavy) >= 1) And (gSet.SortColDgv(_typSestavy) <= Dgv.ColumnCount - 1), gSet.SortColDgv(_typSestavy), 1)
            End If
            ' Direction code 0 sorts ascending and 1 descending; any other stored value also sorts
            ' ascending.
            If (gSet.ColSortDirectionDgv(_typSestavy) >= 0) And (gSet.ColSortDirectionDgv(_typSestavy) <= 1) Then
                If gSet.ColSortDirectionDgv(_typSestavy) = 0 Then
                    Dgv.Sort(Dgv.Columns(_sortCol), ListSortDirection.Ascending)
                Else
                    Dgv.Sort(Dgv.Columns(_sortCol), ListSortDirection.Descending)
                End If
            Else
                Dgv.Sort(Dgv.Columns(_sortCol), ListSortDirection.Ascending)
            End If
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "FormInit")
        End Try
    End Sub
    ''' <summary>
    ''' Saves the current sort for this report type, turning SortOrder (Ascending = 1, Descending =
    ''' 2) into the 0/1 code FormInit reads by subtracting 1; with no sorted column the stored
    ''' values stay as they were. The window bounds are then saved under _meName.
    ''' </summary>
    Private Sub FormIsinDgv_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            If Not IsNothing(Dgv.SortedColumn) Then
                gSet.SortColDgv(_typSestavy) = Dgv.SortedColumn.Index
                If (Dgv.SortOrder = SortOrder.Ascending) Or (Dgv.SortOrder = SortOrder.Descending) Then
                    gSet.ColSortDirectionDgv(_typSestavy) = Dgv.SortOrder - 1
                Else
                    gSet.ColSortDirectionDgv(_typSestavy) = 0
                End If
            End If
            Pis_Poz(_meName, Me.Location, Me.Size)
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "FormOckoC19_FormClosed")
        End Try
    End Sub

    ''' <summary>
    ''' Fills route, site, country, ordering, half-dose, note and subject fields of davkaMdb from
    ''' the ISIN vaccination record identified by IdVak. A missing response or any Errors value
    ''' returns False without touching the record.
    ''' </summary>
    Private Function Nacist_DavkuMdb_DleIdVakcinace(ByRef connection As OleDbConnection, ByRef davkaMdb As TypDavkaMdb) As Boolean
        Try
            Dim NacistVakcinaciDleIdObj As New NacistVakcinaciDleIdRequest With {
                    .PracovnikNrzpCislo = davkaMdb.Nrzp,
                    .Pcz = davkaMdb.Pcz,
                    .Id = davkaMdb.IdVak
                }
            Dim NacistVakcinaciDleIdVrat As NacistVakcinaciDleIdResponse = ApiVakcinace.NacistVakcinaciDleId(NacistVakcinaciDleIdObj)
            If IsNothing(NacistVakcinaciDleIdVrat) Then Return False
            If Not IsNothing(NacistVakcinaciDleIdVrat.Errors) Then Return False
            With NacistVakcinaciDleIdVrat
                ' Searches the vaccination's doses for the one whose Id equals IdDav; the first
                ' match fills the record and returns True, and no match returns False.
                For Each vakcinace As Davka In .Davky
                    If Not IsNothing(vakcinace) Then
                        If vakcinace.Id = davkaMdb.IdDav Then
                            With vakcinace
                                davkaMdb.AplCestaKod = .AplikacniCestaKod
                                ' Code names are looked up in the codebook tables through the
                                ' codebook connection opened by the caller.
                                davkaMdb.AplCestaNaz = Nazev_IsinCiseBez(connection, "ISIN1_APLIKACNICESTY", .AplikacniCestaKod, False)
                                davkaMdb.MisAplKod = .MistoAplikaceKod
                                davkaMdb.MisAplNaz = Nazev_IsinCiseBez(connection, "ISIN1_MISTOAPLIKACE", .MistoAplikaceKod, False)
                                davkaMdb.UznatJinouZemi = .UznatJinouZemi
                                davkaMdb.JinaZemeKod = .UznanaZemeKod
                                davkaMdb.BezObjednani = .BezObjednani
                                davkaMdb.PolovicniDavka = .PolovicniDavka
                                davkaMdb.Pozn = Orez(.Poznamka, 255, True)
                                ' Subject data is optional; without it the Sub fields keep what
                                ' the caller set, e.g. SubJmePri from the list response.
                                If Not IsNothing(.Subjekt) Then
                                    With .Subjekt
                                        davkaMdb.SubIco = MyStr(.SubjektIco.ToString, True)
                                        davkaMdb.SubNaz = MyStr(.NazevPracoviste, True)
                                        davkaMdb.SubJmePri = MyStr(.JmenoAPrijmeniUzivatele, True)
                                    End With ' Subjekt
                                End If
                                Return True
                            End With ' Davka
                        End If
                    End If
                Next vakcinace
            End With ' NacistVakcinaciDleIdVrat
            Return False
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Nacist_DavkuMdb_DleIdVakcinace")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Adds the patient's residence city and postcode, looked up by the ISIN patient id; a missing
    ''' response or any Errors value returns False and leaves those fields unchanged.
    ''' </summary>
    Private Function Nacist_DavkuMdb_DleIdPacienta(ByRef davkaMdb As TypDavkaMdb) As Boolean
        Try
            ' vstupní data
            Dim vyhledatPacientaDleId1Request As New VyhledatPacientaDleIdRequest1 With {
                .PracovnikNrzpCislo = davkaMdb.Nrzp,
                .Pcz = davkaMdb.Pcz,
                .Id = davkaMdb.IdPacIsin
            }
            ' vyhledání pacienta v Isin1
            Dim pacientResponseV1 As PacientResponseV1 = ApiPacienti.VyhledatPacientaDleId1(vyhledatPacientaDleId1Request)
            If IsNothing(pacientResponseV1) Then Return False
            If Not IsNothing(pacientResponseV1.Errors) Then Return False
            With pacientResponseV1
                davkaMdb.Mis = MyStr(.PobytMesto, True)
                davkaMdb.Psc = MyStr(.PobytPsc, True)
            End With ' pacientResponseV1
            Return True
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Nacist_DavkuMdb_DleIdPacienta")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The vaccination lookup runs first and the patient lookup only if it succeeded; False from
    ''' either makes the caller skip writing this dose.
    ''' </summary>
    Private Function Doplneni_Davky_Mdb(ByRef connection As OleDbConnection, ByRef davkaMdb As TypDavkaMdb) As Boolean
        Try
            If Not Nacist_DavkuMdb_DleIdVakcinace(connection, davkaMdb) Then Return False
            If Not Nacist_DavkuMdb_DleIdPacienta(davkaMdb) Then Return False
            Return True
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Doplneni_Davky_Mdb")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Turns each item of the loaded response into a dose record, completes it from ISIN and writes
    ''' it to the card file.
    ''' </summary>
    Private Function Aktualizovat_Moje_Ockovani() As Boolean
        Try
            ' One record is reused for every item; Vynulovani_Davka resets it per item so values
            ' from the previous dose cannot carry over.
            Dim davkaMdb As New TypDavkaMdb
            ' The codebook connection serves name lookups and the card file connection serves
            ' writes; both stay open for the whole loop.
            Using connection As New OleDbConnection(ConnStrCise())
                connection.Open()
                Using connKart As New OleDbConnection(ConnStrKart())
                    connKart.Open()
                    For Each vakcinace As NacistMojeOckovani In _response
                        If Not IsNothing(vakcinace) Then
                            With vakcinace
                                Vynulovani_Davka(davkaMdb)
                                davkaMdb.Nrzp = MyStr(_nrzp, True)
                                davkaMdb.Pcz = MyStr(_pcz, True)

                                davkaMdb.IdPacIsin = .PacientId
                                davkaMdb.IdDav = .DavkaId
                                davkaMdb.IdVak = .VakcinaceId
                                davkaMdb.Jme = .Jmeno
                                davkaMdb.Pri = .Prijmeni
                                davkaMdb.Rc = DoplnLomitko(.CisloPojistence)
                                davkaMdb.DatNar = .DatumNarozeni
                                davkaMdb.TelM = .KontaktniMobilniTelefon
                                davkaMdb.Email = .KontaktniEmail
                                davkaMdb.ZemObcan = .ZemeObcanstviKod
                                davkaMdb.TypOckKod = .TypOckovaniKod
                                davkaMdb.TypOckNaz = Nazev_IsinCiseBez(connection, "ISIN1_TYPYOCKOVANI", .TypOckovaniKod, False)
                                davkaMdb.Stav = .StavVakcinace
                                davkaMdb.Poj = .ZdravotniPojistovnaKod
                                davkaMdb.OckLatKod = .OckovaciLatkaKod
                                davkaMdb.OckLatNaz = Nazev_IsinCiseBez(connection, "ISIN1_OCKOVACILATKY", .OckovaciLatkaKod, False)
                                davkaMdb.DatVak = .DatumVakcinace
                                davkaMdb.TypVykKod = .TypVykonuKod
                                davkaMdb.TypVykNaz = Nazev_IsinCiseBez(connection, "ISIN1_TYPYVYKONU", .TypVykonuKod, False)
                                davkaMdb.Sarze = .Sarze
                                davkaMdb.DatExp = .Expirace
                                davkaMdb.SubJmePri = .JmenoAPrijmeniUzivatele
                                ' Doses whose ISIN completion fails are skipped without notice,
                                ' and the function still returns True.
                                If Doplneni_Davky_Mdb(connection, davkaMdb) Then
                                    AddUpd_IsinDavky_Mdb(connKart, davkaMdb)
                                End If
                            End With ' vakcinace
                        End If
                    Next vakcinace
                End Using ' connKart
            End Using ' connection
            ' Reaching here means the loop finished; an exception in any item ends the loop and
            ' returns False, and this method starts no transaction, so doses written before it are
            ' not undone here.
            Return True
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Aktualizovat_Moje_Ockovani")
            Return False
        End Try
    End Function
    Private Sub ButAktualizaceOckovani_Click(sender As Object, e As EventArgs) Handles ButAktualizaceOckovani.Click
        Try
            ' Asks first because the update makes two ISIN calls per listed dose; No is the
            ' default button.
            If MessageBox.Show("Upozornění !!!" & vbCrLf &
                "Aktualizace může být časově náročná a může trvat i několik desítek minut." & vbCrLf &
                "Přejete se přesto pokračovat ?",
                "Dotaz", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                GFormCekej_Show("Čekejte, probíhá aktualizace očkování do kartotéky ...")
                ' The work runs on the UI thread, so DoEvents lets the wait form paint before the
                ' loop blocks.
                Application.DoEvents()

                Dim aktualizovano As Boolean = Aktualizovat_Moje_Ockovani()
                ' The wait form closes before the result message, and the Catch closes it too so
                ' it cannot stay open after an error.
                GFormCekej_Close()
                If aktualizovano Then MsgFrm("Očkování bylo úspěšně aktualizováno !", "", "", "aktualizace očkování", "&OK", True)
            End If
        Catch ex As Exception
            Logger.Error(ex)
            GFormCekej_Close()
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButAktualizaceOckovani_Click")
        End Try
    End Sub
    Private Sub Txt_Filter_TextChanged(sender As Object, e As EventArgs) Handles Txt_Filter.TextChanged
        ' Fetched before Try so the Catch can clear the filter.
        Dim dv As DataView = Dgv.DataSource
        Try
            ' Blank input removes the filter and restores the full row count in the title.
            If String.IsNullOrWhiteSpace(Txt_Filter.Text) Then
                dv.RowFilter = Nothing
                Me.Text = _meCaption & Format(Dgv.Rows.Count, "### ##0")
                Exit Sub
            End If
            ' Escape the search text for the filter expression.
            Dim hledanyText As New System.Text.StringBuilder
            ' Escapes the text for a DataView LIKE expression: quotes are doubled and [ ] * % are
            ' wrapped in brackets so they match literally, e.g. O'Br* becomes O''Br[*].
            For Each znak As Char In Txt_Filter.Text
                Select Case znak
                    Case "'"c
                        hledanyText.Append("''")
                    Case "["c, "]"c, "*"c, "%"c
                        hledanyText.Append("[").Append(znak).Append("]")
                    Case Else
                        hledanyText.Append(znak)
                End Select
            Next znak
            ' Build the filter.
            Dim andList As New List(Of String)
            ' Only string columns are searched; each gets a prefix test, joined with or, so a row
            ' stays if any text column starts with the input. E.g. input No on columns Jmeno and
            ' Prijmeni gives [Jmeno] like 'No%' or [Prijmeni] like 'No%'.
            For Each col As Data.DataColumn In dv.Table.Columns
                If col.DataType Is GetType(String) Then
                    andList.Add(String.Format("[{0}] like '{1}%'", col.ColumnName, hledanyText.ToString))
                End If
            Next col
            dv.RowFilter = String.Join(" or ", andList)
            ' The title count uses dv.Count, the rows left after filtering.
            Me.Text = _meCaption & Format(dv.Count, "### ##0")
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Txt_Filter_TextChanged")
            ' If the filter cannot be applied, the grid falls back to showing all rows.
            dv.RowFilter = Nothing
            Me.Text = _meCaption & Format(Dgv.Rows.Count, "### ##0")
        End Try
    End Sub

    ' Tiskové sestavy
    Private Sub ButTisk_Click(sender As Object, e As EventArgs) Handles ButTisk.Click
        Try
            ' The grid and report type are handed to FormColsChoice; its FormInit runs before it
            ' is shown modally.
            Dim FormColsChoice As New FormColsChoice(Dgv, _typSestavy)
            FormColsChoice.FormInit()
            FormColsChoice.ShowDialog()
            FormColsChoice = Nothing
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButTisk_Click")
        End Try
    End Sub

    ' Evidence očkování
    Private Sub ButZaznamOckovani_Click(sender As Object, e As EventArgs) Handles ButZaznamOckovani.Click
        Try
            ' The document id comes from the last grid column of the current row, which FormInit
            ' hides in type 4; with no current row the access throws and the Catch re-enables the
            ' buttons.
            Dim stahnoutZaznamOckovaniVstup As New TypStahnoutZaznamOckovaniVstup With {
                .IdDokladu = Dgv.CurrentRow.Cells(Dgv.ColumnCount - 1).Value.ToString
            }
            ' Buttons are disabled during the blocking send so it cannot be started twice.
            Nastav_Buttons(False)
            Send_StahnoutZaznamOckovani(stahnoutZaznamOckovaniVstup, _pacientEOckovani, _pristupoveUdaje)
            Nastav_Buttons(True)
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButZaznamOckovani_Click")
            Nastav_Buttons(True) : Exit Sub
        End Try
    End Sub

    ' Tisk očkování
    Private Sub ButVypisOckovani_Click(sender As Object, e As EventArgs) Handles ButVypisOckovani.Click
        Try
            ' No member of this input is set here; it goes to the send together with the stored
            ' patient and access data.
            Dim stahnoutVypisProvedenehoOckovaniVstup As TypStahnoutVypisProvedenehoOckovaniVstup
            Nastav_Buttons(False)
            Send_StahnoutVypisProvedenehoOckovani(stahnoutVypisProvedenehoOckovaniVstup, _pacientEOckovani, _pristupoveUdaje)
            Nastav_Buttons(True)
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButZaznamOckovani_Click")
            Nastav_Buttons(True) : Exit Sub
        End Try
    End Sub

    ' Zrušit očkování
    Private Sub ButZrusitOckovani_Click(sender As Object, e As EventArgs) Handles ButZrusitOckovani.Click
        Try
            ' Confirmation defaults to No.
            If MessageBox.Show("Opravdu si přejete toto očkování zrušit ?",
                "Zrušení očkování", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                ' The delete request copies path, card file, certificate serials, NRZP and PCZ
                ' from the stored patient-doses input and takes the dose number from the current
                ' row's last column.
                Dim typSmazatDavkuVstup As New ClassIsin.TypSmazatDavkuVstup With {
                    .CestaData = _nacistDavkyPacientaVstup.CestaData,
                    .KartotekaMdb = _nacistDavkyPacientaVstup.KartotekaMdb,
                    .CisloDavky = Dgv.CurrentRow.Cells(Dgv.ColumnCount - 1).Value.ToString,
                    .QCertSn = _nacistDavkyPacientaVstup.QCertSn,
                    .SuklSn = _nacistDavkyPacientaVstup.SuklSn,
                    .Nrzp = _nacistDavkyPacientaVstup.Nrzp,
                    .Pcz = _nacistDavkyPacientaVstup.Pcz
                }
                Nastav_Buttons(False)
                If ClassIsin.Send_Smazat_Davku(typSmazatDavkuVstup) Then
                    MsgFrm("Očkování bylo úspěšně zrušeno !", "", "", "Zrušení očkování", "&OK", True)

                    ' The row leaves the grid only after a successful ISIN delete; an emptied list
                    ' closes the form with the buttons still disabled.
                    Dgv.Rows.RemoveAt(Dgv.CurrentRow.Index)
                    If Not (Dgv.Rows.Count > 0) Then
                        MsgFrm("Seznam očkování je prázdný, formulář bude uzavřen !", "", "", "Zrušení očkování", "&OK", True)
                        Close()
                    Else
                        ' The title is rebuilt from fixed text here, not from the caption captured
                        ' in FormInit.
                        Me.Text = "ISIN - přehled provedených očkování - počet: " & Format(Dgv.Rows.Count, "### ##0")
                        Nastav_Buttons(True)
                    End If
                Else
                    ' A failed delete keeps the row and re-enables the buttons.
                    Nastav_Buttons(True)
                End If
            End If
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "ButZrusitOckovani_Click")
            Nastav_Buttons(True)
        End Try
    End Sub
End Class
End Namespace
