' Fills the form's combo boxes from database tables and switches between its two panels. The combo
' boxes are the postal-code list, the two country lists and the health-insurer list. It also lays
' out the frames whenever the form is resized. Every list is built as a List(Of ComboItem) and
' bound through DataSource, with "NAZEV" shown and "KOD" as the value. Every method catches its
' own exceptions, logs them through Logger and shows a message box only when GlobalParams.HlaAll
' is set, so a failed query never reaches the caller.
Imports MelvoVan.Common
Imports MelvoVan.Extensions

Namespace Isin.eOckovani
Partial Public Class FormIsin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One logger shared by all instances of the form; each catch block below writes the exception
    ''' to it.
    ''' </summary>
    Private Shared ReadOnly Logger As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

#Region "Naplnění ComboBoxu"
    ''' <summary>
    ''' Loads every postal code, sorted. Each code is used as both the value and the display text of
    ''' its item. If the query returns Nothing, the combo is bound to an empty list.
    ''' </summary>
    Private Sub Naplneni_Cmb_Psc_Vse()
        Try
            'SOUBOR:TABULKA:POLE:PSC
            Dim strSQLCom = "SELECT PSC FROM PSC ORDER BY PSC"
            Dim DataTmp As DataTable
            ' Clearing DataSource first detaches the old list before the new one is bound.
            Cmb_Psc.DataSource = Nothing
            Dim ComboItems As New List(Of ComboItem)

            DataTmp = ClassDbs.MakeDataTable(ClassDbs.ConnStrKart, strSQLCom)
            If Not IsNothing(DataTmp) Then
                For Each row As DataRow In DataTmp.Rows
                    ComboItems.Add(New ComboItem(row("PSC"), row("PSC"))) 'PSC
                Next row
            End If
            Cmb_Psc.DisplayMember = "NAZEV"
            Cmb_Psc.ValueMember = "KOD"
            Cmb_Psc.DataSource = ComboItems
            ' Clearing Text leaves the box without a visible selection after binding.
            Cmb_Psc.Text = ""
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Naplneni_Cmb_Psc_Vse")
        End Try
    End Sub
    ''' <summary>
    ''' Narrows the postal-code list to places whose MES column starts with testStr. It falls back
    ''' to the full list when the text is empty, the query fails or nothing matches.
    ''' </summary>
    Private Sub Naplneni_Cmb_Psc(ByVal testStr As String)
        Try
            If Not Je_Text(testStr) Then
                Call Naplneni_Cmb_Psc_Vse()
                Return ' nemá smysl hledat podle prázdného řetězce 
            End If
            Cmb_Psc.DataSource = Nothing
            Dim ComboItems As New List(Of ComboItem)
            Dim strSQLCom = "SELECT DISTINCT PSC FROM PSC WHERE MES LIKE @test ORDER BY PSC"
            Dim Param(0) As OleDb.OleDbParameter
            ' The "%" suffix makes this a prefix match, so "Brn" becomes "Brn%". OleDb binds
            ' parameters by position, so the "@test" name is not what links it to the query.
            Param(0) = New OleDb.OleDbParameter("@test", testStr & "%")
            Dim DataTmp As DataTable
            DataTmp = ClassDbs.MakeDataTable(ClassDbs.ConnStrKart, strSQLCom, Param)
            If IsNothing(DataTmp) Then
                Call Naplneni_Cmb_Psc_Vse()
                Return
            End If
            If Not (DataTmp.Rows.Count > 0) Then
                Call Naplneni_Cmb_Psc_Vse()
                Return
            End If
            For Each row As DataRow In DataTmp.Rows
                ComboItems.Add(New ComboItem(row("PSC"), row("PSC"))) 'PSC 
            Next row
            Cmb_Psc.DisplayMember = "NAZEV"
            Cmb_Psc.ValueMember = "KOD"
            Cmb_Psc.DataSource = ComboItems
            ' For exactly one match, the filtered list is replaced by the full list, and Text is
            ' then set to the found code. The user gets the whole list with that code already
            ' entered.
            If (DataTmp.Rows.Count = 1) Then
                ' 1 ... dosazení jediného nalezeného PSC
                Call Naplneni_Cmb_Psc_Vse()
                Cmb_Psc.Text = DataTmp.Rows(0).Item(0).ToString

            Else
                ' For several matches the filtered list stays bound, and Zkus_Jedinecne_PSC
                ' decides the text.
                If (DataTmp.Rows.Count > 1) Then
                    ' více než 1 ... města s více PSC
                    Cmb_Psc.Text = Zkus_Jedinecne_PSC(testStr)
                End If
            End If
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Naplneni_Cmb_Psc")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the citizenship list in a fixed order. An empty item comes first, then "CZ"/"Česko",
    ''' then the remaining countries sorted by NAZEV.
    ''' </summary>
    Private Sub Naplneni_Cmb_ZemObcan()
        Try
            'SOUBOR:TABULKA:POLE:KOD
            Dim strSQLCom = "SELECT * FROM ISIN1_ZEME ORDER BY NAZEV"
            Cmb_ZemObcan.Items.Clear()
            Dim ComboItems As New List(Of ComboItem)
            AddEmptyComboItem(ComboItems)
            ComboItems.Add(New ComboItem("CZ", "Česko"))
            Dim DataTmp As DataTable
            DataTmp = ClassDbs.MakeDataTable(ClassDbs.ConnStrCise, strSQLCom)
            If Not IsNothing(DataTmp) Then
                For Each row As DataRow In DataTmp.Rows
                    ' A "CZ" row from the table is skipped, whatever its letter case, so Česko is
                    ' not listed twice.
                    If row("KOD").ToString.ToUpper = "CZ" Then Continue For
                    ComboItems.Add(New ComboItem(row("KOD"), row("NAZEV")))
                Next row
                Cmb_ZemObcan.DisplayMember = "NAZEV"
                Cmb_ZemObcan.ValueMember = "KOD"
                Cmb_ZemObcan.DataSource = ComboItems
            End If
            ' Index 0 is the empty item, so no country starts selected.
            Cmb_ZemObcan.SelectedIndex = 0
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Naplneni_Cmb_ZemObcan")
        End Try
    End Sub
    ''' <summary>
    ''' Same construction as the citizenship list, applied to the second country combo.
    ''' </summary>
    Private Sub Naplneni_Cmb_JinaZeme()
        Try
            'SOUBOR:TABULKA:POLE:KOD
            Dim strSQLCom = "SELECT * FROM ISIN1_ZEME ORDER BY NAZEV"
            Cmb_JinaZeme.Items.Clear()
            Dim ComboItems As New List(Of ComboItem)
            AddEmptyComboItem(ComboItems)
            ComboItems.Add(New ComboItem("CZ", "Česko"))
            Dim DataTmp As DataTable
            DataTmp = ClassDbs.MakeDataTable(ClassDbs.ConnStrCise, strSQLCom)
            If Not IsNothing(DataTmp) Then
                For Each row As DataRow In DataTmp.Rows
                    If row("KOD").ToString.ToUpper = "CZ" Then Continue For
                    ComboItems.Add(New ComboItem(row("KOD"), row("NAZEV")))
                Next row
                Cmb_JinaZeme.DisplayMember = "NAZEV"
                Cmb_JinaZeme.ValueMember = "KOD"
                Cmb_JinaZeme.DataSource = ComboItems
            End If
            Cmb_JinaZeme.SelectedIndex = 0
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Naplneni_Cmb_JinaZeme")
        End Try
    End Sub
    ''' <summary>
    ''' Insurer list: an empty item first, then every row sorted by KOD. No entry is pinned to the
    ''' top here.
    ''' </summary>
    Private Sub Naplneni_Cmb_ZdrPoj()
        Try
            'SOUBOR:TABULKA:POLE:KOD
            Dim strSQLCom = "SELECT * FROM ISIN1_ZDRAVOTNIPOJISTOVNA ORDER BY KOD"
            Cmb_ZdrPoj.Items.Clear()
            Dim ComboItems As New List(Of ComboItem)
            AddEmptyComboItem(ComboItems)
            Dim DataTmp As DataTable
            DataTmp = ClassDbs.MakeDataTable(ClassDbs.ConnStrCise, strSQLCom)
            If Not IsNothing(DataTmp) Then
                For Each row As DataRow In DataTmp.Rows
                    ComboItems.Add(New ComboItem(row("KOD"), row("NAZEV")))
                Next row
                Cmb_ZdrPoj.DisplayMember = "NAZEV"
                Cmb_ZdrPoj.ValueMember = "KOD"
                Cmb_ZdrPoj.DataSource = ComboItems
            End If
            Cmb_ZdrPoj.SelectedIndex = 0
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Naplneni_Cmb_ZdrPoj")
        End Try
    End Sub
#End Region
#Region "Zobrazení panelů"
    Private Sub Zobraz_PanelMain()
        Try
            Cursor = Cursors.WaitCursor
            UseWaitCursor = True
            ' DoEvents lets the wait cursor appear before the panels are repainted.
            Application.DoEvents()
            PanelOcko.Visible = False
            PanelOcko.Refresh()
            PanelMain.Visible = True
            PanelMain.Refresh()
            ' Escape now triggers the main panel's cancel button. Zobraz_PanelOcko switches this
            ' to ButCancelOcko.
            CancelButton = ButCancelMain
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Zobraz_PanelMain")
        Finally
            UseWaitCursor = False
            Application.DoEvents()
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Shows the vaccination panel. When no vaccination exists yet, it blocks the doses frame and
    ''' sends the user to create one.
    ''' </summary>
    Private Sub Zobraz_PanelOcko()
        Try
            PanelMain.Visible = False
            PanelMain.Refresh()
            PanelOcko.Visible = True
            PanelOcko.Refresh()
            CancelButton = ButCancelOcko
            ' An empty Cmb_IdVakcinace means no vaccination exists. FrmDavky stays disabled until
            ' one does.
            If Cmb_IdVakcinace.Items.Count = 0 Then
                MsgFrm("Pacient nemá ještě založenou žádnou vakcinaci,", "nejprve je nutno zadat novou vakcinaci.", "",
                       "Založení vakcinace", "&OK", True)
                FrmDavky.Enabled = False
                ' Focus goes to Cmb_Indikace1 when the second type entry (index 1) is selected,
                ' otherwise to the type combo.
                If Cmb_TypOckovani.SelectedIndex = 1 Then
                    CmbFocus(Cmb_Indikace1)
                Else
                    CmbFocus(Cmb_TypOckovani)
                End If
            End If
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, MsgBoxStyle.Critical, "Zobraz_PanelOcko")
        End Try
    End Sub
#End Region
    Private Sub FormIsin_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The patient frame starts at (5,6), takes half the client width and leaves a 55-pixel
        ' strip at the bottom. For a 1000x700 client area this gives a width of 500 and a height
        ' of 645.
        FrmPac.SetBounds(5, 6, Me.ClientSize.Width \ 2, Me.ClientSize.Height - 55)
        ' The second frame begins 7 pixels right of the first and ends 6 pixels from the right
        ' edge. With a 1000-wide client area it starts at 512 and is 482 wide.
        FrmPrac.SetBounds(FrmPac.Left + FrmPac.Width + 7, FrmPac.Top, Me.ClientSize.Width - (FrmPac.Left + FrmPac.Width + 7) - 6, FrmPac.Height)
        ' The vaccination and doses frames copy the bounds of the two main frames, so both panels
        ' share the same layout.
        FrmVakcinace.SetBounds(FrmPac.Left, FrmPac.Top, FrmPac.Width, FrmPac.Height)
        FrmDavky.SetBounds(FrmPrac.Left, FrmPrac.Top, FrmPrac.Width, FrmPrac.Height)
    End Sub
    Private Sub FormIsin_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Calling the resize handler applies the layout once when the form first appears.
        FormIsin_Resize(sender, e)
        Application.DoEvents()
        If _ztotoznen Then
        End If
    End Sub

End Class
End Namespace
