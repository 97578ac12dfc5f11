' Lets the user build a purchase order for one category of articles, with one tab and one grid per
' subcategory. On load it creates a tab and DataGridView for each subcategory, sets their columns,
' and then fills them from a ClsOrdArticoli list. The order of that list decides where each
' article goes: the nth article of a subcategory sits in row n of that subcategory's grid.
' CaricaConsumi, OrdineAutomatico_Click and Button1_Click walk the list again to find those rows.
' ricalcolaSubTotali and OrdDataV_CellEndEdit instead add up the rows of earlier tabs, which
' matches only when the list is grouped by subcategory in tab order. Confirming copies the Ordina
' cells back into OrdArticoli and closes the dialog with OK.
Option Strict Off
Option Explicit On
Imports System.ComponentModel
Imports Declarations
Imports VB = Microsoft.VisualBasic

Public Class FrmSchedaOrdineArticoliVari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The articles shown in the grids; after a confirm, their Ordine fields hold the quantities
    ''' typed by the user.
    ''' </summary>
    Public OrdArticoli As ClsDocumenti.ClsOrdArticoli
    ''' <summary>A saved order to change (ClsOrdArticoli.CaricaArticoli): its quantities are shown to order.</summary>
    Public OrdineTmpForModifica As ClsDocumenti.ClsOrdArticoli
    ''' <summary>
    ''' Set to True only by Button1_Click, just before the dialog closes with OK.
    ''' </summary>
    Public Confermato As Boolean
    ''' <summary>
    ''' One grid per subcategory, with index x matching tab page x once the designer page has been
    ''' removed in Load.
    ''' </summary>
    Private TabPages As DataGridView()
    ''' <summary>
    ''' Must be set through IDCategoria before the form is shown, because Load reads it to query
    ''' subcategories and articles.
    ''' </summary>
    Private _IDCatego As Integer = 0
    Private TotImponibile As Double
    Private TotIva As Double
    Private DTSottoCatego As DataTable

    ''' <summary>
    ''' Builds the tabs and grids dynamically, so ImpostaColonne and CaricaDati must run after the
    ''' loop, once TabPages is filled.
    ''' </summary>
    Private Sub FrmSchedaOrdine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim x As Short
        '*** Aggiunto il 30/7/2011 per ottenere una tabella locale (non usage in tutto il progetto)
        Generale.ListCatego.CaricaSottoCatego(_IDCatego)
        ' Empties any StTabacchi table left in the shared DataSet before the query below fills it
        ' for this category.
        If Generale.Dbase.myDataSet.Tables("StTabacchi") IsNot Nothing Then
            Generale.Dbase.myDataSet.Tables("StTabacchi").Clear()
        End If
        DTSottoCatego = Generale.Dbase.DatasetOpen("select * from sottocatego where IDCatego = " & _IDCatego & " order by ID", "StTabacchi")
        Label7.Text = Generale.ListCatego.CategoField(_IDCatego, RoutForm.CategoSys.campo.Categoria)
        ' With no subcategories this gives an empty array and no tabs, apart from the designer
        ' page that is removed below.
        ReDim TabPages(DTSottoCatego.Rows.Count - 1)
        For x = 0 To DTSottoCatego.Rows.Count - 1 ' creo le nuove pagine tante quante sono le sotto categorie
            Dim NewPage As New TabPage()
            With NewPage
                .Name = "TabST" & x
                ' The tab title is later compared with each article's SottoCatego to find the
                ' article's grid, so it is trimmed here.
                .Text = DTSottoCatego.Rows(x)("SottoCategoria").Trim
            End With
            Tab1.Controls.Add(NewPage) ' aggiungo le pagine al TAB
            Dim DG As New DataGridView
            With DG
                .Name = "OrdDataV" & x
                .Visible = True
                .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
                ' The designer grid OrdDataVProva only serves as a size template; its handlers are
                ' attached to each new grid by hand.
                .Size = OrdDataVProva.Size
            End With
            AddHandler DG.EditingControlShowing, AddressOf OrdDataV_EditingControlShowing
            AddHandler DG.CellEndEdit, AddressOf OrdDataV_CellEndEdit
            Tab1.Controls("TabST" & x).Controls.Add(DG) ' indico quale controllo aggiungere
            TabPages(x) = DG
        Next
        ' The designer page is the first one, so after it is removed, page x and TabPages(x) refer
        ' to the same subcategory.
        Tab1.Controls.RemoveAt(0) ' elimino la pagina fittizia creata con il designer
        Tab1.SelectedIndex = -1 : Tab1.SelectedIndex = 0 ' the first page shown: Mono shows none after the selected one is removed
        ImpostaColonne()
        CaricaDati()

    End Sub
    Public Property IDCategoria() As Integer
        Get
            Return _IDCatego
        End Get
        Set(ByVal value As Integer)
            _IDCatego = value
        End Set
    End Property
    ''' <summary>
    ''' Creates OrdArticoli afresh, merges in the quantities of an order being changed, and appends
    ''' one grid row per article.
    ''' </summary>
    Private Sub CaricaDati()
        Dim Data As Date

        OrdArticoli = New ClsDocumenti.ClsOrdArticoli
        OrdArticoli.IDCategoria = _IDCatego
        OrdArticoli.CaricaArticoli()

        ' Turns the checked period into a start date, for example one week back for RadioButton1.
        ' With no button checked, Data keeps the default Date value.
        If RadioButton1.Checked Then
            Data = DateTime.Now.AddDays(-7).Date
        End If
        If RadioButton2.Checked Then
            Data = DateTime.Now.AddDays(-15).Date
        End If
        If RadioButton3.Checked Then
            Data = DateTime.Now.AddMonths(-1).Date
        End If
        If RadioButton4.Checked Then
            Data = DateTime.Now.AddMonths(-3).Date
        End If
        If RadioButton5.Checked Then
            Data = DateTime.Now.AddMonths(-6).Date
        End If
        OrdArticoli.DataRiferimento = Data
        OrdArticoli.CaricaConsumi()
        Dim i As Short
        Dim x As Short
        ' Copies only the Ordine quantity of each saved article onto the matching freshly loaded
        ' article, matched by ID. Articles absent from the saved order keep the Ordine that
        ' CaricaArticoli gave them.
        If OrdineTmpForModifica IsNot Nothing Then
            For i = 0 To OrdineTmpForModifica.Count - 1
                For x = 0 To OrdArticoli.Count - 1
                    If OrdArticoli(x).ID = OrdineTmpForModifica(i).ID Then
                        Dim Articolo As ClsDocumenti.ClsOrdArticoli.StrOrdArticolo = OrdArticoli(x)
                        Articolo.Ordine = OrdineTmpForModifica(i).Ordine
                        ' The element is copied out, changed, and assigned back, which suggests a
                        ' value type whose copy would otherwise be lost; the same pattern appears
                        ' in Button1_Click.
                        OrdArticoli(x) = Articolo
                    End If
                Next
            Next
        End If
        Dim Iva As Double
        Dim Prezzo As Double
        Dim Quantita As String = ""
        Dim Consumi As String = ""
        Dim Index As Short
        Dim Riga As Short = 0

        For i = 0 To OrdArticoli.Count - 1
            ' The grid shows a price per pack, for example 2.50 per unit times 10 units gives
            ' 25.00.
            Prezzo = OrdArticoli(i).Prezzo * OrdArticoli(i).Confezione
            Quantita = CStr(CInt(OrdArticoli(i).Quantita))
            Consumi = OrdArticoli(i).Consumi

            ' When no tab title matches, Index keeps its value from the previous article, which is
            ' 0 for the first one.
            For x = 0 To Tab1.TabCount - 1
                If Tab1.TabPages(x).Text = OrdArticoli(i).SottoCatego Then
                    Index = x
                    Exit For
                End If
            Next
            With TabPages(Index)
                ' RowCount still counts the empty new-row line, so RowCount - 1 is the index that
                ' Rows.Add gives the added row.
                Riga = .RowCount - 1
                .Rows.Add()
                ' Cerco l'iva acquisto
                Iva = Generale.IvaClasse.ReturnIva(OrdArticoli(i).IDIvaAcquisto)
                .Rows(Riga).Cells("Iva").Value = Iva
                .Rows(Riga).Cells("Iva").ReadOnly = True
                .Rows(Riga).Cells("Codice").Value = OrdArticoli(i).Codice
                .Rows(Riga).Cells("Codice").ReadOnly = True
                .Rows(Riga).Cells("Descrizione").Value = OrdArticoli(i).Descrizione
                .Rows(Riga).Cells("Descrizione").ReadOnly = True
                .Rows(Riga).Cells("Quanti").Value = Quantita
                .Rows(Riga).Cells("Quanti").ReadOnly = True
                .Rows(Riga).Cells("Prezzo").Value = Funzioni.CtrlNUEuro(Prezzo)
                .Rows(Riga).Cells("Prezzo").ReadOnly = True

                ' Ordina is the only column left editable; it shows the current order with three
                ' decimals.
                .Rows(Riga).Cells("Ordina").Value = Funzioni.CtrlNDec(OrdArticoli(i).Ordine, 3)
                .Rows(Riga).Cells("Consumo").Value = Consumi
                .Rows(Riga).Cells("Consumo").ReadOnly = True
            End With
        Next
    End Sub
    ''' <summary>
    ''' Refreshes only the Consumo column for a new period, without rebuilding the rows or changing
    ''' the typed quantities.
    ''' </summary>
    Private Sub CaricaConsumi()
        Dim i As Short
        Dim x As Short
        ' One row counter per tab.
        Dim IndexRow(Tab1.TabCount - 1) As Short
        Dim Consumi As String = ""
        Dim Index, Riga As Short
        Dim Data As Date

        ' CheckedChanged can fire before Load has created OrdArticoli; in that case there is
        ' nothing to refresh.
        If OrdArticoli Is Nothing Then Exit Sub
        If RadioButton1.Checked Then
            Data = DateTime.Now.AddDays(-7).Date
        End If
        If RadioButton2.Checked Then
            Data = DateTime.Now.AddDays(-15).Date
        End If
        If RadioButton3.Checked Then
            Data = DateTime.Now.AddMonths(-1).Date
        End If
        If RadioButton4.Checked Then
            Data = DateTime.Now.AddMonths(-3).Date
        End If
        If RadioButton5.Checked Then
            Data = DateTime.Now.AddMonths(-6).Date
        End If
        OrdArticoli.DataRiferimento = Data
        OrdArticoli.CaricaConsumi()

        For i = 0 To OrdArticoli.Count - 1
            For x = 0 To Tab1.TabCount - 1
                If Tab1.TabPages(x).Text = OrdArticoli(i).SottoCatego Then
                    Index = x
                    Exit For
                End If
            Next
            With TabPages(Index)
                Consumi = OrdArticoli(i).Consumi
                .Rows(IndexRow(Index)).Cells("Consumo").Value = Consumi
                .Rows(IndexRow(Index)).Cells("Consumo").ReadOnly = True
            End With
            IndexRow(Index) += 1
        Next
    End Sub
    ''' <summary>
    ''' Asks OrdArticoli for an automatic order, then writes a proposed quantity into every Ordina
    ''' cell and recolours it.
    ''' </summary>
    Private Sub OrdineAutomatico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim index As Short
        Dim c2 As Double
        Dim gestTab As RoutForm.ClsGestTabacos
        Dim c3 As Short

        OrdArticoli.CaricaOrdineAuto()
        index = 0
        c2 = 0
        c3 = 0
        gestTab = New RoutForm.ClsGestTabacos
        Dim IndexRow(Tab1.TabCount - 1) As Short
        Dim num As String

        For x As Short = 0 To OrdArticoli.Count - 1
            For j As Short = 0 To Tab1.TabCount - 1
                If Tab1.TabPages(j).Text = OrdArticoli(x).SottoCatego Then
                    c3 = j
                    Exit For
                End If
            Next
            With TabPages(c3)
                c2 = OrdArticoli(x).Ordine
                num = OrdArticoli(x).Ordine
                ' With reordering on, no stored order and consumption above half a pack, this
                ' orders consumption divided by pack size, rounded by CInt, as units of whole
                ' packs. A pack of 10 with consumption 35 gives 3.5, which becomes 4 packs (40
                ' units); consumption 25 gives 2.5, which becomes 2 packs because CInt rounds
                ' halves to even.
                If OrdArticoli(x).Scorta.RiordNone = False And OrdArticoli(x).Ordine = 0 And OrdArticoli(x).Consumi > OrdArticoli(x).Confezione / 2 Then
                    num = CStr(CInt(OrdArticoli(x).Consumi / OrdArticoli(x).Confezione) * OrdArticoli(x).Confezione)
                End If
                ' Articles marked RiordNone are always proposed as zero, even when they already
                ' have a stored order.
                If OrdArticoli(x).Scorta.RiordNone Then
                    num = 0
                End If
                .Rows(IndexRow(c3)).Cells("Ordina").Value = num
                ' Green-yellow marks rows with something to order and yellow marks rows with
                ' nothing, the same colours that CellEndEdit uses.
                If CDbl(num) > 0 Then
                    .Rows(IndexRow(c3)).Cells("Ordina").Style.BackColor = Color.GreenYellow
                Else
                    .Rows(IndexRow(c3)).Cells("Ordina").Style.BackColor = Color.Yellow
                End If
            End With
            IndexRow(c3) += 1
        Next
        ricalcolaSubTotali()
    End Sub
    ''' <summary>
    ''' Gives every grid the same seven columns, so column indexes and names agree across tabs. Only
    ''' Ordina is left editable.
    ''' </summary>
    Private Sub ImpostaColonne()
        Dim i As Short
        Dim colonna As System.Windows.Forms.DataGridViewColumn
        For i = 0 To Tab1.TabCount - 1
            With TabPages(i)
                .Columns.Add("Iva", "Iva")
                ' Out of view (a width under MinimumWidth is refused). Named as it is looked up:
                ' Mono matches the names of a DataGridView's columns with regard to case.
                .Columns("Iva").Visible = False
                .Columns.Add("Codice", "Cod")
                .Columns("Codice").Width = 60
                .Columns.Add("Descrizione", "Descrizione")
                .Columns("Descrizione").Width = 200
                .Columns.Add("Quanti", "Qu.")
                .Columns("Quanti").Width = 60
                .Columns("Quanti").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Columns.Add("Prezzo", "Prz.")
                .Columns("Prezzo").Width = 60
                .Columns("Prezzo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Columns.Add("Consumo", "Consumi")
                .Columns("Consumo").Width = 60
                .Columns("Consumo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                .Columns.Add("Ordina", "Ordina")
                .Columns("Ordina").Width = 80
                With .Columns("Ordina").DefaultCellStyle
                    .Alignment = DataGridViewContentAlignment.MiddleRight
                    .BackColor = Color.Yellow
                    .SelectionBackColor = Color.Orange
                End With
                ' Sorting is turned off so the rows keep the order the article list relies on.
                For Each colonna In .Columns
                    colonna.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                .SelectionMode = DataGridViewSelectionMode.ColumnHeaderSelect
            End With
        Next
    End Sub
    ''' <summary>
    ''' Columns 3 onwards are Quanti, Prezzo, Consumo and Ordina; in practice only Ordina opens an
    ''' editor, because the others are read-only.
    ''' </summary>
    Private Sub OrdDataV_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles OrdDataVProva.EditingControlShowing
        e.CellStyle.BackColor = Color.Yellow
        If sender.CurrentCell.ColumnIndex > 2 And e.Control IsNot Nothing Then
            Dim TxtBox As TextBox = CType(e.Control, TextBox)
            ' The editing TextBox can be reused for later edits, so the handlers are removed
            ' before they are added. Otherwise each edit would attach one more copy.
            RemoveHandler TxtBox.KeyPress, AddressOf TextBox1_KeyPress
            RemoveHandler TxtBox.LostFocus, AddressOf TextBox1_LostFocus
            AddHandler TxtBox.KeyPress, AddressOf TextBox1_KeyPress
            AddHandler TxtBox.LostFocus, AddressOf TextBox1_LostFocus
        End If

    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Turns a typed dot into a comma, the decimal separator that the "0,000" formatting below
        ' expects.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If

    End Sub
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus

    End Sub
    ''' <summary>
    ''' The OrdArticoli index of the grid's first row: the article rows of the tabs before it (each
    ''' grid ends with its new-row placeholder), as in FrmSchedaOrdineTabacchi.
    ''' </summary>
    Private Function Containizioindice(ByVal sender As Object)
        Dim app As Integer = 0
        ' IndexOf gives -1 for a control that is not in TabPages, so the loop does not run and the
        ' result is 0.
        For x As Short = 0 To Array.IndexOf(TabPages, sender) - 1
            app += TabPages(x).RowCount - 1
        Next
        Return app
    End Function
    ''' <summary>
    ''' Normalises the edited value, converts a pack count into units when ordering by pack is
    ''' enabled, recolours the cell, and updates the totals.
    ''' </summary>
    Private Sub OrdDataV_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles OrdDataVProva.CellEndEdit
        Dim appo2 As Double
        Dim Confezione As Double
        If IsNumeric(sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
            sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Funzioni.CtrlNDec(CStr(sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Value), 3)
        Else
            ' Text that is not a number is replaced with zero in the three-decimal format.
            sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0,000"
        End If

        If sender.SelectedCells(0).Value > 0 Then
            Dim SelectIndex As Integer = 0
            Try
                SelectIndex = sender.SelectedCells(0).RowIndex
            Catch ex As Exception
                Return
            End Try
            ' Adds the grid's first-row offset to the row index to reach the article in the flat
            ' OrdArticoli list.
            Dim index As Integer = (Containizioindice(sender) + SelectIndex)
            Confezione = OrdArticoli(index).Confezione
            If Magazzino.Default.OrdinaXConfezione Then
                ' The typed figure is taken as a number of packs and stored as units, for example
                ' 2 packs of 12 becomes 24. CInt rounds first, so 2.5 packs becomes 2.
                appo2 = CInt(sender.SelectedCells(0).Value) * Confezione
            Else
                appo2 = (sender.SelectedCells(0).Value)
            End If

            sender.SelectedCells(0).Value = appo2
            If sender.SelectedCells(0).Value > 0 Then
                sender.SelectedCells(0).Style.BackColor = Color.GreenYellow
            Else
                sender.SelectedCells(0).Style.BackColor = Color.Yellow
            End If
            ricalcolaSubTotali()
        End If
    End Sub
    ''' <summary>
    ''' Adds up every grid's Ordina cells into a taxable total, a VAT total and a grand total, and
    ''' shows them in three labels.
    ''' </summary>
    Private Sub ricalcolaSubTotali()
        Dim index As Integer = 0
        ' Totale di riga senza IVA
        Dim totImp As Double = 0
        ' Iva di riga
        Dim totaleIva As Double = 0
        ' Qta dell'articolo di ogni riga
        Dim MyQta As Double = 0
        ' Totale documento senza IVA
        Dim cumulativoTot As Double = 0
        Dim MyIva As Double = 0

        For scorri As Short = 0 To Tab1.TabPages.Count - 1
            For riga As Short = 0 To TabPages(scorri).Rows.Count - 1
                index = (Containizioindice(TabPages(scorri)) + riga)
                With TabPages(scorri)
                    ' Empty cells, such as the one on the new-row line, do not count as greater
                    ' than 0, so they are skipped.
                    If .Rows(riga).Cells("Ordina").Value > 0 Then
                        MyIva = Generale.IvaClasse.ReturnIva(OrdArticoli(index).IDIvaAcquisto)
                        ' Here the unit price is used, not the pack price shown in the grid,
                        ' because Ordina holds units.
                        totImp = OrdArticoli(index).Prezzo
                        MyQta = .Rows(riga).Cells("Ordina").Value
                        cumulativoTot += (totImp * MyQta)
                        ' For example a unit price of 2.50 with 24 ordered gives 60.00 taxable; at
                        ' 22% VAT that adds 13.20, for a total of 73.20.
                        totaleIva += (totImp * MyQta) / 100 * MyIva
                    End If
                End With
            Next
        Next
        Label13.Text = Funzioni.CtrlNUEuro(cumulativoTot)
        Label11.Text = Funzioni.CtrlNUEuro(totaleIva)
        Label5.Text = Funzioni.CtrlNUEuro(cumulativoTot + totaleIva)
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged, _
        RadioButton2.CheckedChanged, RadioButton1.CheckedChanged, RadioButton4.CheckedChanged, RadioButton5.CheckedChanged
        ' Switching buttons fires CheckedChanged for both the button being cleared and the one
        ' being checked, so the reload runs only once, for the checked one.
        If sender.checked = True Then
            CaricaConsumi()
        End If
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The order read from OrdArticoli is what the grids show: row n of a tab is the nth article of its
        ' subcategory, as in CaricaConsumi.
        Dim Righe(Tab1.TabCount - 1) As Short
        For i As Short = 0 To OrdArticoli.Count - 1
            Dim Articolo As ClsDocumenti.ClsOrdArticoli.StrOrdArticolo = OrdArticoli(i)
            For x As Short = 0 To Tab1.TabCount - 1
                If Tab1.TabPages(x).Text = Articolo.SottoCatego Then
                    Articolo.Ordine = TabPages(x).Rows(Righe(x)).Cells("Ordina").Value
                    Righe(x) += 1
                    Exit For
                End If
            Next
            OrdArticoli(i) = Articolo
        Next
        Confermato = True
        ' Ending the dialog (not a Hide, which leaves its caller's windows disabled under Mono) keeps
        ' OrdArticoli readable after the form is dismissed. Confermato stays False when the user cancels.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        ' Confermato is left False, so the caller can tell a cancel from a confirm.
        Me.DialogResult = DialogResult.Cancel
    End Sub


    Private Sub OrdDataV01_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles OrdDataVProva.CellContentClick

    End Sub
End Class
