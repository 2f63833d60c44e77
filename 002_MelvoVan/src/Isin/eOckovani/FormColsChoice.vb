Imports System.Drawing.Printing
Imports NLog
Imports MelvoVan.Common

Namespace Isin.eOckovani
''' <summary>
''' Print of an ISIN grid (FormIsinDgv): the user picks the columns, the rows are printed as they
''' are shown (filter and sort) on the default printer.
''' </summary>
Public Class FormColsChoice
    Inherits Form
    ''' <summary>
    ''' Shared by every instance; print errors caught in ButTisk_Click are logged here before the
    ''' message box appears.
    ''' </summary>
    Private Shared ReadOnly Logger As Logger = LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' This is the grid whose columns are offered and whose rows are printed; the form reads it and
    ''' never changes it.
    ''' </summary>
    Private ReadOnly _dgv As DataGridView
    Private ReadOnly _typSestavy As Integer
    Friend WithEvents ChkSloupce As New CheckedListBox
    Friend WithEvents ButTisk As New Button
    Friend WithEvents ButCancel As New Button
    ''' <summary>
    ''' Filled in ButTisk_Click in grid column order; Tisk_Stranky reads it again on each page for
    ''' the widths and cells.
    ''' </summary>
    Private _sloupce As List(Of DataGridViewColumn)
    ''' <summary>
    ''' Index of the next grid row to print; it is kept between PrintPage calls, so each page
    ''' resumes where the previous one stopped.
    ''' </summary>
    Private _radek As Integer
    Private ReadOnly _fnt As New Font("Arial", 8)
    Private ReadOnly _fntB As New Font("Arial", 8, FontStyle.Bold)

    ''' <summary>
    ''' Only stores the arguments; FormInit must run before the form is shown, because it builds the
    ''' controls and fills the column list.
    ''' </summary>
    Public Sub New(ByVal dgv As DataGridView, ByVal typSestavy As Integer)
        _dgv = dgv
        _typSestavy = typSestavy
    End Sub

    Public Sub FormInit()
        Name = "FormColsChoice"
        Text = "Tisk - výběr sloupců"
        StartPosition = FormStartPosition.CenterParent
        Size = New Size(320, 420)
        ButTisk.Text = "&Tisk" : ButCancel.Text = "Z&pět"
        Dim panel As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 40, .FlowDirection = FlowDirection.RightToLeft}
        panel.Controls.AddRange({ButCancel, ButTisk})
        ChkSloupce.Dock = DockStyle.Fill
        ChkSloupce.CheckOnClick = True
        ' Items are added in the grid's column order, hidden columns included, so list index i is
        ' grid column i; only visible columns start checked.
        For Each col As DataGridViewColumn In _dgv.Columns
            ChkSloupce.Items.Add(col.HeaderText, col.Visible)
        Next
        Controls.Add(ChkSloupce)
        Controls.Add(panel)
        AcceptButton = ButTisk
        CancelButton = ButCancel
    End Sub

    Private Sub ButCancel_Click(sender As Object, e As EventArgs) Handles ButCancel.Click
        Close()
    End Sub

    Private Sub ButTisk_Click(sender As Object, e As EventArgs) Handles ButTisk.Click
        Try
            ' Maps each checked index back to the grid column at the same position, which relies
            ' on the list order set up in FormInit.
            _sloupce = ChkSloupce.CheckedIndices.Cast(Of Integer).Select(Function(i) _dgv.Columns(i)).ToList()
            If _sloupce.Count = 0 Then
                ErrFrm("Nemáte vybrán žádný sloupec !", "", "", "tisk přehledu", "Z&pět", True)
                Exit Sub
            End If
            ' Reset before each print, so a second print from the same form starts again at the
            ' first row.
            _radek = 0
            Using doc As New PrintDocument
                doc.DocumentName = _dgv.FindForm().Text
                ' Seven or more columns switch the page to landscape; six or fewer stay portrait.
                doc.DefaultPageSettings.Landscape = _sloupce.Count > 6
                AddHandler doc.PrintPage, AddressOf Tisk_Stranky
                ' Print raises PrintPage once per page until HasMorePages is False and returns
                ' only then, so Close runs after the last page.
                doc.Print()
            End Using
            Close()
        Catch ex As Exception
            Logger.Error(ex)
            ErrFrm(ex.Message, "", "", "tisk přehledu", "Z&pět", True)
        End Try
    End Sub

    Private Sub Tisk_Stranky(sender As Object, e As PrintPageEventArgs)
        Dim okraj = e.MarginBounds
        ' All chosen columns share the width equally; e.g. a 650-unit margin width with 5 columns
        ' gives 130 units per column.
        Dim sirka As Single = okraj.Width / _sloupce.Count
        Dim y As Single = okraj.Top
        e.Graphics.DrawString(_dgv.FindForm().Text, _fntB, Brushes.Black, okraj.Left, y)
        y += _fntB.GetHeight(e.Graphics) * 2
        For i = 0 To _sloupce.Count - 1
            Bunka(e.Graphics, _sloupce(i).HeaderText, _fntB, okraj.Left + i * sirka, y, sirka)
        Next
        y += _fntB.GetHeight(e.Graphics) * 1.5F
        ' A row is drawn only if a full line still ends above the bottom margin; rows come from
        ' the grid's Rows, so they follow its current sort and filter.
        While _radek < _dgv.Rows.Count AndAlso y + _fnt.GetHeight(e.Graphics) < okraj.Bottom
            For i = 0 To _sloupce.Count - 1
                Dim hodnota = _dgv.Rows(_radek).Cells(_sloupce(i).Index).FormattedValue
                Bunka(e.Graphics, Convert.ToString(hodnota), _fnt, okraj.Left + i * sirka, y, sirka)
            Next
            y += _fnt.GetHeight(e.Graphics)
            _radek += 1
        End While
        ' True makes the printer call this handler again for another page, starting from _radek.
        e.HasMorePages = _radek < _dgv.Rows.Count
    End Sub

    ''' <summary>
    ''' Text of one cell, shortened to the column width.
    ''' </summary>
    Private Shared Sub Bunka(g As Graphics, text As String, fnt As Font, x As Single, y As Single, sirka As Single)
        ' Drops one trailing character at a time until the text fits the column minus a 4-unit
        ' gap; text that never fits ends up empty.
        While text.Length > 0 AndAlso g.MeasureString(text, fnt).Width > sirka - 4
            text = text.Substring(0, text.Length - 1)
        End While
        g.DrawString(text, fnt, Brushes.Black, x, y)
    End Sub
End Class
End Namespace
