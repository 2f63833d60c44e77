' Code-behind for a Windows Forms dialog that shows a patient's and a doctor's details and offers
' code lists for recording a vaccination. The constructor stores the patient, the doctor and a
' boolean flag in fields. Naplneni_Demodialogu copies those values into the controls and calls the
' Naplneni_Cmb_* helpers. Each helper loads KOD/NAZEV rows from one code-list table into a list
' that starts with an extra leading entry, then binds the list to its combo. Zkus_Jedinecne_PSC
' looks up a postal code for a place name and returns a value only when the match is unique. After
' a successful fill, _moznoCheck is set to True.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports MelvoVan.Common
Imports MelvoVan.Extensions
Imports MelvoVan.Isin.Repositories

Namespace Isin.eOckovani
Partial Public Class FormIsin
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Only stores the three arguments and sets the title. Controls are filled later, by
    ''' Naplneni_Demodialogu.
    ''' </summary>
    Public Sub New(pacient As ClassIsin.TypPacientIsin, lekar As ClassIsin.TypLekar, ztotoznen As Boolean)

        InitializeComponent()
        _pacient = pacient
        _lekar = lekar
        _ztotoznen = ztotoznen

        ' The title shows whether the ISIN test or production setting is active, plus the version
        ' string from ClassFce.Verze(True).
        If GlobalParams.TestIsin Then
            Text = $"ISIN - testovací ({ClassFce.Verze(True)})"
        Else
            Text = $"ISIN - produkční ({ClassFce.Verze(True)})"
        End If
    End Sub


    Private Sub ButCancelMain_Click(sender As Object, e As EventArgs) Handles ButCancelMain.Click
        Close()
    End Sub

    Private Sub ButCancelOcko_Click(sender As Object, e As EventArgs) Handles ButCancelOcko.Click
        ' Cancelling the vaccination panel returns to the main panel instead of closing the form,
        ' unlike ButCancelMain.
        Zobraz_PanelMain()
    End Sub

    ''' <summary>
    ''' Fills the whole dialog from _pacient and _lekar. For most patient fields, one property is
    ''' tried first and a second property is used when ClassFce.Je_Text rejects the first.
    ''' </summary>
    Private Sub Naplneni_Demodialogu()

        Try
            ' These three combos are filled before the patient block, so the
            ' Cmb_ZemObcan.SelectedValue assignment below has bound entries to select from.
            Naplneni_Cmb_ZemObcan()
            Naplneni_Cmb_JinaZeme()
            Naplneni_Cmb_ZdrPoj()

            With _pacient

                Txt_IdPacIsin.Text = ClassFce.MyStr(.IdPacIsin, True)
                If ClassFce.Je_Text(.CisloPojistence) Then
                    Txt_Rc.Text = ClassFce.MyStr(.CisloPojistence, True)
                Else
                    Txt_Rc.Text = ClassFce.MyStr(.Rc, True)
                End If

                ' Birth date uses a three-step fallback: the DatumNarozeni value formatted as
                ' dd.MM.yyyy, then the Dna string as-is, then the picker's own MinDate. The Dna
                ' branch passes the raw string, so it must be text the picker accepts.
                If ClassFce.Platne_Datum(ClassFce.MyStr(.DatumNarozeni, True), False, "01.01.1900") Then
                    Dtp_DatumNarozeni.Text = .DatumNarozeni.ToString("dd.MM.yyyy")
                ElseIf ClassFce.Platne_Datum(ClassFce.MyStr(.Dna, True), False, "01.01.1900") Then
                    Dtp_DatumNarozeni.Text = .Dna
                Else
                    Dtp_DatumNarozeni.Text = Dtp_DatumNarozeni.MinDate.ToString("dd.MM.yyyy")
                End If
                If ClassFce.Je_Text(.Jmeno) Then
                    Txt_Jme.Text = ClassFce.MyStr(.Jmeno, True)
                Else
                    Txt_Jme.Text = ClassFce.MyStr(.Jme, True)
                End If

                If ClassFce.Je_Text(.Prijmeni) Then
                    Txt_Pri.Text = ClassFce.MyStr(.Prijmeni, True)
                Else
                    Txt_Pri.Text = ClassFce.MyStr(.Pri, True)
                End If


                If ClassFce.Je_Text(.ZdravotniPojistovnaKod) Then
                    Txt_Poj.Text = ClassFce.MyStr(.ZdravotniPojistovnaKod, True)
                Else
                    Txt_Poj.Text = ClassFce.MyStr(.Poj, True)
                End If


                If ClassFce.Je_Text(.PobytMesto) Then
                    Txt_Mis.Text = ClassFce.MyStr(.PobytMesto, True)
                Else
                    Txt_Mis.Text = ClassFce.MyStr(.Mis, True)
                End If

                ' The postal-code combo is refilled with an empty argument only when Txt_Mis ended
                ' up empty. This happens before Cmb_Psc.Text is assigned below, so the assignment
                ' is applied to the refilled combo.
                If Not ClassFce.Je_Text(ClassFce.MyStr(Txt_Mis.Text, True)) Then Naplneni_Cmb_Psc("")

                ' PobytPsc wins over Psc. When neither has text, the combo text is cleared
                ' explicitly rather than left from the refill above.
                If ClassFce.Je_Text(.PobytPsc) Then
                    Cmb_Psc.Text = .PobytPsc
                ElseIf ClassFce.Je_Text(.Psc) Then
                    Cmb_Psc.Text = .Psc
                Else
                    Cmb_Psc.Text = ""
                End If

                If ClassFce.Je_Text(.KontaktniMobilniTelefon) Then
                    Txt_TelM.Text = ClassFce.MyStr(.KontaktniMobilniTelefon, True)
                Else
                    Txt_TelM.Text = ClassFce.MyStr(.TelM, True)
                End If

                If ClassFce.Je_Text(.KontaktniPevnaLinka) Then
                    Txt_TelP.Text = ClassFce.MyStr(.KontaktniPevnaLinka, True)
                Else
                    Txt_TelP.Text = ClassFce.MyStr(.TelP, True)
                End If

                If ClassFce.Je_Text(.KontaktniEmail) Then
                    Txt_Email.Text = ClassFce.MyStr(.KontaktniEmail, True)
                Else
                    Txt_Email.Text = ClassFce.MyStr(.Email, True)
                End If

                ' Poznamka is assigned directly, without passing through ClassFce.MyStr like the
                ' other fields.
                Txt_Pozn.Text = .Poznamka

                Cmb_ZemObcan.SelectedValue = .ZemeObcanstviKod
                Chk_NotifikovatEmail.Checked = .NotifikovatEmail
                Chk_NotifikovatSms.Checked = .NotifikovatSms
            End With
            With _lekar
                ' lékař
                Txt_Nrzp.Text = ClassFce.MyStr(.Nrzp, True)
                Txt_Pcz.Text = ClassFce.MyStr(.Pcz, True)
                Txt_PRc.Text = ClassFce.MyStr(.Rc, True)
                Txt_PJme.Text = ClassFce.MyStr(.Jme, True)
                Txt_PPri.Text = ClassFce.MyStr(.Pri, True)
                Txt_TitP.Text = ClassFce.MyStr(.TitP, True)
                Txt_TitZ.Text = ClassFce.MyStr(.TitZ, True)
                Txt_PIco.Text = ClassFce.MyStr(.Ico, True)
                Txt_PIcp.Text = ClassFce.MyStr(.Icp1, True)
                Txt_PNazev.Text = ClassFce.MyStr(.Nazev, True)
                Txt_PTel.Text = ClassFce.MyStr(.Tel, True)
                Txt_PEmail.Text = ClassFce.MyStr(.Email, True)
            End With
            ' The vaccination combos are filled last. Each helper catches and logs its own
            ' exceptions, so a failure there does not reach the catch below and does not stop
            ' _moznoCheck from being set.
            Naplneni_Cmb_TypOckovani()
            Naplneni_Cmb_Indikace()
            Naplneni_Cmb_OckovaciLatka()
            Naplneni_Cmb_TypVykonu()
            Naplneni_Cmb_AplikacniCesta()
            Naplneni_Cmb_MistoAplikace()
            Lbl_PocetDavek.Text = ""
            ' Built from the textboxes after fallback: surname, two spaces, then first name.
            Lbl_Pacos.Text = ClassFce.MyStr(Txt_Pri.Text, True) & "  " & ClassFce.MyStr(Txt_Jme.Text, True)

            ' The "show all vaccines" option is forced on and locked, so the user cannot turn it
            ' off here.
            Chk_UkazVsechnyVakciny.Checked = True
            Chk_UkazVsechnyVakciny.Enabled = False

            ' Reached only when everything above ran without an uncaught exception. On failure it
            ' keeps its False default.
            _moznoCheck = True
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "Naplneni_Demodialogu")
            ' After an error, the buttons are disabled, but the main cancel button is re-enabled
            ' so the form can still be closed.
            Button_Disabled()
            ButCancelMain.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Each Naplneni_Cmb_* helper follows the same pattern. It adds a leading entry via
    ''' AddEmptyComboItem, appends one ComboItem per KOD/NAZEV row, binds the list, and selects
    ''' index 0, which is the leading entry. When MakeDataTable returns Nothing, the combo gets only
    ''' the leading entry.
    ''' </summary>
    Private Sub Naplneni_Cmb_TypOckovani()

        Try
            Dim connstr As String
            Dim sql As String
            Dim dt As DataTable
            Dim item As ComboItem
            Dim items As New List(Of ComboItem)

            Cmb_TypOckovani.Items.Clear()

            items.AddEmptyComboItem()

            connstr = ClassDbs.ConnStrCise
            sql = "SELECT KOD,NAZEV FROM ISIN1_TYPYOCKOVANI ORDER BY KOD"
            dt = ClassDbs.MakeDataTable(connstr, sql)

            If Not IsNothing(dt) Then
                For Each row As DataRow In dt.Rows
                    ' CStr on a DBNull KOD or NAZEV throws InvalidCastException. The catch then
                    ' logs it, and the combo is left without the new binding.
                    item = New ComboItem(CStr(row("KOD")), CStr(row("NAZEV")))
                    items.Add(item)
                Next
            End If

            Cmb_TypOckovani.DisplayMember = "NAZEV"
            Cmb_TypOckovani.ValueMember = "KOD"
            Cmb_TypOckovani.DataSource = items

            If Cmb_TypOckovani.Items.Count > 0 Then
                Cmb_TypOckovani.SelectedIndex = 0
            End If
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "Naplneni_Cmb_TypOckovani")
        End Try

    End Sub


    ''' <summary>
    ''' One query feeds six indication combos, so the same code list is offered for up to six
    ''' indications.
    ''' </summary>
    Private Sub Naplneni_Cmb_Indikace()

        Try
            Dim connstr As String
            Dim sql As String
            Dim dt As DataTable
            Dim item As ComboItem
            Dim items As New List(Of ComboItem)

            Cmb_Indikace1.Items.Clear()
            Cmb_Indikace2.Items.Clear()
            Cmb_Indikace3.Items.Clear()
            Cmb_Indikace4.Items.Clear()
            Cmb_Indikace5.Items.Clear()
            Cmb_Indikace6.Items.Clear()

            items.AddEmptyComboItem()

            connstr = ClassDbs.ConnStrCise
            sql = "SELECT KOD,NAZEV FROM ISIN1_INDIKACE ORDER BY KOD"
            dt = ClassDbs.MakeDataTable(connstr, sql)

            If Not IsNothing(dt) Then
                For Each row As DataRow In dt.Rows
                    item = New ComboItem(CStr(row("KOD")), CStr(row("NAZEV")))
                    items.Add(item)
                Next
            End If

            Cmb_Indikace1.DisplayMember = "NAZEV"
            Cmb_Indikace1.ValueMember = "KOD"
            Cmb_Indikace1.DataSource = items

            Cmb_Indikace2.DisplayMember = Cmb_Indikace1.DisplayMember
            Cmb_Indikace2.ValueMember = Cmb_Indikace1.ValueMember
            ' Each extra combo gets its own copy of the list. Combos bound to the same list object
            ' share one CurrencyManager through the form's BindingContext, so changing the
            ' selection in one would move all of them. Copying keeps the six selections
            ' independent.
            Cmb_Indikace2.DataSource = New List(Of ComboItem)(items)

            Cmb_Indikace3.DisplayMember = Cmb_Indikace1.DisplayMember
            Cmb_Indikace3.ValueMember = Cmb_Indikace1.ValueMember
            Cmb_Indikace3.DataSource = New List(Of ComboItem)(items)

            Cmb_Indikace4.DisplayMember = Cmb_Indikace1.DisplayMember
            Cmb_Indikace4.ValueMember = Cmb_Indikace1.ValueMember
            Cmb_Indikace4.DataSource = New List(Of ComboItem)(items)

            Cmb_Indikace5.DisplayMember = Cmb_Indikace1.DisplayMember
            Cmb_Indikace5.ValueMember = Cmb_Indikace1.ValueMember
            Cmb_Indikace5.DataSource = New List(Of ComboItem)(items)

            Cmb_Indikace6.DisplayMember = Cmb_Indikace1.DisplayMember
            Cmb_Indikace6.ValueMember = Cmb_Indikace1.ValueMember
            Cmb_Indikace6.DataSource = New List(Of ComboItem)(items)

            ' Index 0 is the leading entry in every copy, so all six start with no indication
            ' chosen.
            If Cmb_Indikace1.Items.Count > 0 Then Cmb_Indikace1.SelectedIndex = 0
            If Cmb_Indikace2.Items.Count > 0 Then Cmb_Indikace2.SelectedIndex = 0
            If Cmb_Indikace3.Items.Count > 0 Then Cmb_Indikace3.SelectedIndex = 0
            If Cmb_Indikace4.Items.Count > 0 Then Cmb_Indikace4.SelectedIndex = 0
            If Cmb_Indikace5.Items.Count > 0 Then Cmb_Indikace5.SelectedIndex = 0
            If Cmb_Indikace6.Items.Count > 0 Then Cmb_Indikace6.SelectedIndex = 0
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "Naplneni_Cmb_Indikace")
        End Try
    End Sub


    ''' <summary>
    ''' Vaccine-substance code list, ordered by KOD, with the same leading-entry and index-0 rules.
    ''' </summary>
    Private Sub Naplneni_Cmb_OckovaciLatka()

        Try
            Dim connstr As String
            Dim sql As String
            Dim Dt As DataTable
            Dim item As ComboItem
            Dim items As New List(Of ComboItem)

            Cmb_OckovaciLatka.Items.Clear()

            items.AddEmptyComboItem()

            connstr = ClassDbs.ConnStrCise
            sql = "SELECT KOD,NAZEV FROM ISIN1_OCKOVACILATKY ORDER BY KOD"
            Dt = ClassDbs.MakeDataTable(connstr, sql)

            If Not IsNothing(Dt) Then
                For Each Row As DataRow In Dt.Rows
                    item = New ComboItem(CStr(Row("KOD")), CStr(Row("NAZEV")))
                    items.Add(item)
                Next
            End If
            Cmb_OckovaciLatka.DisplayMember = "NAZEV"
            Cmb_OckovaciLatka.ValueMember = "KOD"
            Cmb_OckovaciLatka.DataSource = items

            If Cmb_OckovaciLatka.Items.Count > 0 Then Cmb_OckovaciLatka.SelectedIndex = 0
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "Naplneni_Cmb_OckovaciLatka")
        End Try
    End Sub


    ''' <summary>
    ''' Procedure-type code list.
    ''' </summary>
    Private Sub Naplneni_Cmb_TypVykonu()

        Try
            Dim connstr As String
            Dim sql As String
            Dim Dt As DataTable
            Dim item As ComboItem
            Dim items As New List(Of ComboItem)

            Cmb_TypVykonu.Items.Clear()

            items.AddEmptyComboItem()

            connstr = ClassDbs.ConnStrCise
            ' Unlike the other code lists, this one is ordered by the table's ID column rather
            ' than by KOD, so the combo follows that ID order.
            sql = "SELECT KOD,NAZEV FROM ISIN1_TYPYVYKONU ORDER BY ISIN1_TYPYVYKONU_ID"
            Dt = ClassDbs.MakeDataTable(connstr, sql)

            If Not IsNothing(Dt) Then
                For Each Row As DataRow In Dt.Rows
                    item = New ComboItem(CStr(Row("KOD")), CStr(Row("NAZEV")))
                    items.Add(item)
                Next
            End If
            Cmb_TypVykonu.DisplayMember = "NAZEV"
            Cmb_TypVykonu.ValueMember = "KOD"
            Cmb_TypVykonu.DataSource = items

            If Cmb_TypVykonu.Items.Count > 0 Then Cmb_TypVykonu.SelectedIndex = 0
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "Naplneni_Cmb_TypVykonu")
        End Try
    End Sub


    ''' <summary>
    ''' Application-route code list, ordered by KOD.
    ''' </summary>
    Private Sub Naplneni_Cmb_AplikacniCesta()

        Try
            Dim connstr As String
            Dim sql As String
            Dim Dt As DataTable
            Dim item As ComboItem
            Dim items As New List(Of ComboItem)

            Cmb_AplikacniCesta.Items.Clear()

            items.AddEmptyComboItem()

            connstr = ClassDbs.ConnStrCise
            sql = "SELECT KOD,NAZEV FROM ISIN1_APLIKACNICESTY ORDER BY KOD"
            Dt = ClassDbs.MakeDataTable(connstr, sql)

            If Not IsNothing(Dt) Then
                For Each Row As DataRow In Dt.Rows
                    item = New ComboItem(CStr(Row("KOD")), CStr(Row("NAZEV")))
                    items.Add(item)
                Next
            End If
            Cmb_AplikacniCesta.DisplayMember = "NAZEV"
            Cmb_AplikacniCesta.ValueMember = "KOD"
            Cmb_AplikacniCesta.DataSource = items

            If Cmb_AplikacniCesta.Items.Count > 0 Then Cmb_AplikacniCesta.SelectedIndex = 0
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "Naplneni_Cmb_AplikacniCesta")
        End Try
    End Sub


    ''' <summary>
    ''' Application-site code list, ordered by KOD.
    ''' </summary>
    Private Sub Naplneni_Cmb_MistoAplikace()

        Try
            Dim connstr As String
            Dim sql As String
            Dim Dt As DataTable
            Dim item As ComboItem
            Dim items As New List(Of ComboItem)

            Cmb_MistoAplikace.Items.Clear()

            items.AddEmptyComboItem()

            connstr = ClassDbs.ConnStrCise
            sql = "SELECT KOD,NAZEV FROM ISIN1_MISTOAPLIKACE ORDER BY KOD"
            Dt = ClassDbs.MakeDataTable(connstr, sql)

            If Not IsNothing(Dt) Then
                For Each Row As DataRow In Dt.Rows
                    item = New ComboItem(CStr(Row("KOD")), CStr(Row("NAZEV")))
                    items.Add(item)
                Next
            End If

            Cmb_MistoAplikace.DisplayMember = "NAZEV"
            Cmb_MistoAplikace.ValueMember = "KOD"
            Cmb_MistoAplikace.DataSource = items

            If Cmb_MistoAplikace.Items.Count > 0 Then Cmb_MistoAplikace.SelectedIndex = 0
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "Naplneni_Cmb_MistoAplikace")
        End Try
    End Sub


    ''' <summary>
    ''' dohledání PSC v tabule PSC
    ''' </summary>
    ''' <param name="testStr"></param>
    Public Function Zkus_Jedinecne_PSC(testStr As String) As String

        ' Returns a postal code only for an unambiguous place name. Zero rows or more than one row
        ' give an empty string, and so does any exception. For example, a name stored for two
        ' postal codes yields two rows and therefore "".
        Try
            Dim sql As String
            Dim Dt As DataTable

            sql = "SELECT PSC,MES FROM PSC WHERE MES=@test"
            ' The place name goes in as an OleDbParameter rather than being concatenated into the
            ' SQL text. This query uses ConnStrKart, not the code-list connection ConnStrCise.
            Dt = ClassDbs.MakeDataTable(ClassDbs.ConnStrKart, sql, New OleDbParameter("@test", testStr))

            If Not IsNothing(Dt) Then
                If Dt.Rows.Count = 1 Then
                    ' The single returned MES must also equal the input when both are upper-cased
                    ' with the invariant culture. Otherwise "" is returned.
                    If Dt.Rows(0)("MES").ToString.ToUpperInvariant = testStr.ToUpperInvariant Then
                        Return Dt.Rows(0)("PSC").ToString
                    End If
                End If
            End If
            Return ""
        Catch ex As Exception
            Logger.Error(ex)
            If GlobalParams.HlaAll Then MsgBox(ex.Message, vbCritical, "Zkus_Jedinecne_PSC")
            Return ""
        End Try

    End Function


    ''' <summary>
    ''' False until Naplneni_Demodialogu completes its try block. Its catch path leaves it False.
    ''' </summary>
    Private _moznoCheck As Boolean = False
    ''' <summary>
    ''' Holds the flag passed to the constructor.
    ''' </summary>
    Private _ztotoznen As Boolean = False
    Private _cizinec As Boolean = False

End Class
End Namespace
