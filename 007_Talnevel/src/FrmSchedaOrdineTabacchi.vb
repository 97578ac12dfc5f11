''' <summary>
''' Builds an order form for the articles of category 1: one tab with its own grid per subcategory,
''' each grid row showing an article's stock, price per pack, consumption over a chosen period and
''' an editable quantity to order. Load creates the tabs and grids, sets their columns and fills
''' them from OrdArticoli. The radio buttons reload only the consumption column, the automatic-order
''' button proposes quantities, and edits in the Ordina column are rounded to whole packs and
''' totalled into the labels. Every handler maps a grid row back to its article by position, so
''' OrdArticoli must stay in the order the grids were filled: grouped by subcategory, in the same
''' order as the tabs. Button1 writes the Ordina cells back into OrdArticoli and closes the dialog
''' with OK. Setting InModifica and OrdineTmpForModifica must happen before the form loads, because
''' loading reads them.
''' </summary>
Public Class FrmSchedaOrdineTabacchi
    ''' <summary>
    ''' Filled in CaricaDati and read by the caller after the dialog closes; its item order defines
    ''' which grid row belongs to which article.
    ''' </summary>
    Public OrdArticoli As ClsDocumenti.clsOrdArticoliTabacchi
    ''' <summary>
    ''' Set only by Button1, so the caller can tell a confirmed order from a cancelled or closed
    ''' form.
    ''' </summary>
    Public Confermato As Boolean = False
    ''' <summary>
    ''' Holds the grids, not the tab pages: element i is the grid of subcategory row i of
    ''' DTSottocatego, named "OrdDataV" &amp; i.
    ''' </summary>
    Private TabPages() As DataGridView
    ''' <summary>
    ''' Subcategory rows of category 1 ordered by ID; their row positions decide both the tab order
    ''' and the article-to-tab lookup in every loop below.
    ''' </summary>
    Private DTSottocatego As DataTable
    Private _InModifica As Boolean = False
    Private _OrdineTmpForModifica As ClsDocumenti.clsOrdArticoliTabacchi

    Private Sub FrmSchedaOrdineTabacchi_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Load asked DatasetOpen to fill a table under this name in the shared dataset, so it is
        ' emptied here when the form closes; the Nothing check covers a form closed before that
        ' table exists.
        If Not Dbase.myDataSet.Tables("StTabacchi") Is Nothing Then
            Dbase.myDataSet.Tables("StTabacchi").Clear()
        End If
    End Sub
    Public Property InModifica As Boolean
        Get
            Return _InModifica
        End Get
        Set(ByVal value As Boolean)
            _InModifica = value
        End Set
    End Property
    Public Property OrdineTmpForModifica As ClsDocumenti.clsOrdArticoliTabacchi
        Get
            Return _OrdineTmpForModifica
        End Get
        Set(ByVal value As ClsDocumenti.clsOrdArticoliTabacchi)
            _OrdineTmpForModifica = value
        End Set
    End Property
    Private Sub FrmSchedaOrdine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '' mi creo un tablle con le sottocategorie per le tabs
        DTSottocatego = Dbase.DatasetOpen("select * from sottocatego where IDCatego = 1 order by ID", "StTabacchi")

        '' dimensiono l'array con il numero delle pagine
        ReDim TabPages(DTSottocatego.Rows.Count - 1)

        '' creo la prima pagina
        Dim Mypag As TabPage
        Dim MydataV As DataGridView
        Dim i As Short
        For i = 0 To DTSottocatego.Rows.Count - 1 Step 1
            '' creo una nuova tab
            Mypag = New TabPage()
            With Mypag
                ' Later code looks up the page as "TabST" & i and the grid as "OrdDataV" & i;
                ' Containizioindice parses the number after the eight characters of "OrdDataV", so
                ' both names must keep this pattern.
                .Name = "TabST" & i
                .Text = DTSottocatego.Rows.Item(i).Item("Sottocategoria").ToString.Trim
            End With
            Tab1.Controls.Add(Mypag)
            '' devo creare il datagrid  e andra' messo nella tab a sua volta
            MydataV = New DataGridView
            With MydataV
                .Name = "OrdDataV" & i
                .AllowUserToOrderColumns = False
                .Visible = True
                .ColumnHeadersHeightSizeMode = Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
                ' The designer grid OrdDataV01 serves only as a size template; the event handlers
                ' below are the same ones it has, wired to each new grid.
                .Size = OrdDataV01.Size
                AddHandler MydataV.EditingControlShowing, AddressOf OrdDataV_EditingControlShowing
                AddHandler MydataV.CellEndEdit, AddressOf OrdDataV_CellEndEdit
                AddHandler MydataV.Sorted, AddressOf OrdDataV01_Sorted
            End With
            '' per determinare la posizione all'interno del tabcontrol
            Tab1.Controls("TabST" & i).Controls.Add(MydataV)
            TabPages(i) = MydataV
        Next i
        ' This removes the designer's page, which sits before the added ones, so that afterwards
        ' Tab1.TabPages(i) holds grid i as Containizioindice expects.
        Tab1.Controls.RemoveAt(0) '' sono le vecchie pagine create e mai usate
        Tab1.SelectedIndex = -1 : Tab1.SelectedIndex = 0 ' the first page shown: Mono shows none after the selected one is removed
        ' Columns must exist before CaricaDati, which writes cells by column name.
        ImpostaColonne() '' predispongo le colonne
        CaricaDati()
    End Sub
    Private Sub CaricaDati()
        Dim DataRiferimento As DateTime
        '' carico gli articoli
        OrdArticoli = New ClsDocumenti.clsOrdArticoliTabacchi
        OrdArticoli.IDCategoria = 1 '' sigarette
        OrdArticoli.CaricaArticoli()
        '' determino la data riferimento - Di Base se in modifica non calcolo a ritroso

        If RadioButton1.Checked = True Then '' settimanale
            ' If no radio button is checked, DataRiferimento keeps DateTime's default value. For
            ' example, a monthly check on 15 March gives 15 February at midnight.
            DataRiferimento = Date.Now.AddDays(-7).Date
        End If
        If RadioButton2.Checked = True Then '' quindicinale
            DataRiferimento = Date.Now.AddDays(-15).Date
        End If
        If RadioButton3.Checked = True Then '' mensile
            DataRiferimento = Date.Now.AddMonths(-1).Date
        End If


        OrdArticoli.DataRiferimento = DataRiferimento
        OrdArticoli.CaricaConsumi()
        '' se e' in modifica devo aggiornale gi quantitativi , per articoli.


        If _InModifica = True Then
            Button2.Enabled = False
            ' The previous order's quantities are applied to OrdArticoli before the grids are
            ' filled, so they appear in Ordina highlighted green; the automatic order is disabled
            ' while editing.
            AddQuantitaInModifica()

        End If
        '' altra cosa da fare e' aggiornare le scorte, leggere le fatture ecc ecc
        '' sposto i dati in questione, sul datagrid

        Dim Rind As Int16 = 0
        Dim TmpImporto As Double = 0
        Dim TmpQuan As String = ""
        Dim RC As New RoutForm.ClsGestTabacos
        Dim TmpConsumo As String = ""
        Dim IDTab As Short = 0
        For i As Short = 0 To OrdArticoli.Count - 1 Step 1
            If OrdArticoli.IDCategoria = 1 Then
                ' The Prezzo column shows the price of a whole pack. For example, a unit price of
                ' 5 and a pack of 10 gives 50.
                TmpImporto = OrdArticoli(i).Prezzo * OrdArticoli(i).Confezione
                TmpQuan = RC.Return_ValType(OrdArticoli(i).Quantita, OrdArticoli(i).Rapporto)
                TmpConsumo = RC.Return_ValType(OrdArticoli(i).Consumi, OrdArticoli(i).Rapporto)
            Else
                TmpImporto = OrdArticoli(i).Prezzo * OrdArticoli(i).Confezione
                TmpQuan = OrdArticoli(i).Quantita
                TmpConsumo = OrdArticoli(i).Consumi
            End If
            '' calcolo l'indice al quale devo mettere nella tabella dati
            For j As Short = 0 To DTSottocatego.Rows.Count - 1 Step 1
                ' If no subcategory matches, IDTab keeps its value from the previous article, and
                ' 0 for the first.
                If OrdArticoli(i).IDSottoCatego = DTSottocatego.Rows(j).Item("ID") Then
                    IDTab = j
                    Exit For
                End If
            Next j
            With TabPages(IDTab)
                ' The grid keeps its blank new-row at the end and Rows.Add inserts before it, so
                ' the added row takes the index RowCount - 1 measured before the add. For example,
                ' an empty grid has RowCount 1, so the first article goes to row 0.
                Rind = .RowCount - 1
                .Rows.Add() '' aggiungo una riga
                .Rows(Rind).Cells("Codice").Value = OrdArticoli(i).Codice
                .Rows(Rind).Cells("Codice").ReadOnly = True
                .Rows(Rind).Cells("Descrizione").Value = OrdArticoli(i).Descrizione
                .Rows(Rind).Cells("Descrizione").ReadOnly = True
                .Rows(Rind).Cells("Quanti").Value = TmpQuan
                .Rows(Rind).Cells("Quanti").ReadOnly = True
                .Rows(Rind).Cells("Prezzo").Value = CtrlNUEuro(TmpImporto)
                .Rows(Rind).Cells("Prezzo").ReadOnly = True
                If OrdArticoli(i).Ordine > 0 Then
                    .Rows(Rind).Cells("Ordina").Value = RC.Return_ValType(OrdArticoli(i).Ordine, OrdArticoli(i).Rapporto)
                    .Rows(Rind).Cells("Ordina").Style.BackColor = Color.GreenYellow
                Else
                    ' The decimal-comma format matches the other cells, as TextBox1_KeyPress turns
                    ' "." into ",".
                    .Rows(Rind).Cells("Ordina").Value = "0,000"
                End If
                .Rows(Rind).Cells("Consumo").Value = TmpConsumo
                .Rows(Rind).Cells("Consumo").ReadOnly = True
            End With
        Next i
    End Sub
    ''' <summary>
    ''' Reloads consumption for the period selected by the radio buttons and rewrites only the
    ''' Consumo cells, leaving any quantities already typed in Ordina untouched.
    ''' </summary>
    Private Sub CaricaConsumi()
        If OrdArticoli Is Nothing Then Exit Sub
        Dim DataRiferimento As DateTime
        If RadioButton1.Checked = True Then '' settimanale
            DataRiferimento = Date.Now.AddDays(-7).Date
        End If

        If RadioButton2.Checked = True Then '' quindicinale
            DataRiferimento = Date.Now.AddDays(-15).Date
        End If

        If RadioButton3.Checked = True Then '' mensile
            DataRiferimento = Date.Now.AddMonths(-1).Date
        End If
        OrdArticoli.DataRiferimento = DataRiferimento
        OrdArticoli.CaricaConsumi()
        Dim RigaCorrente As Int16 = 0
        Dim IDTab As Int16 = 0
        Dim TabUsedRow() As Short
        ' One row counter per tab. Articles are visited in OrdArticoli order, and each one lands
        ' on the next unused row of its tab, repeating the placement CaricaDati made.
        ReDim TabUsedRow(DTSottocatego.Rows.Count - 1)
        Dim TmpConsumo As String = ""
        Dim RC As New RoutForm.ClsGestTabacos
        For i As Short = 0 To OrdArticoli.Count - 1 Step 1
            For j As Short = 0 To DTSottocatego.Rows.Count - 1 Step 1
                If OrdArticoli(i).IDSottoCatego = DTSottocatego.Rows(j).Item("ID") Then
                    IDTab = j
                    Exit For
                End If
            Next j

            With TabPages(IDTab)
                '' ATTENZIONE SONO LE PAGINE  GIUSTE NON E' LO STESSO DEL CARICAMEN  
                '' POICHE' LI' LI MESSI IN ORDINE PER CATEGORIA
                If OrdArticoli.IDCategoria = 1 Then
                    '' sigarette o altro che deve essere moltiplicato per il rapporto
                    TmpConsumo = RC.Return_ValType(OrdArticoli(i).Consumi, OrdArticoli(i).Rapporto)
                Else
                    TmpConsumo = OrdArticoli(i).Consumi
                End If

                .Rows(TabUsedRow(IDTab)).Cells("Consumo").Value = TmpConsumo
                .Rows(TabUsedRow(IDTab)).Cells("Consumo").ReadOnly = True
            End With
            TabUsedRow(IDTab) += 1
        Next i
    End Sub

    ''' <summary>
    ''' Copies every positive Ordine of the order being edited onto each article in OrdArticoli with
    ''' the same ID. Articles whose quantity is zero keep the value loaded by CaricaArticoli.
    ''' </summary>
    Private Sub AddQuantitaInModifica()
        '' qui devo aggiornare le quantita nel volo 
        Dim IDArticolo As Int32 = 0
        Dim Quantita As Int32 = 0

        '' devo prendere l'ordine che e' stato fatto
        For i = 0 To _OrdineTmpForModifica.Count - 1 Step 1
            IDArticolo = _OrdineTmpForModifica.Item(i).ID
            Quantita = _OrdineTmpForModifica.Item(i).Ordine
            '' aggiorno 
            If Quantita > 0 Then
                For j = 0 To OrdArticoli.Count - 1 Step 1
                    If IDArticolo = OrdArticoli.Item(j).ID Then
                        '' dovrebbe essere qui
                        Dim Articolo As ClsDocumenti.clsOrdArticoliTabacchi.StrOrdArticolo = OrdArticoli.Item(j)
                        Articolo.Ordine = _OrdineTmpForModifica.Item(i).Ordine
                        OrdArticoli.Item(j) = Articolo
                    End If
                Next j
            End If
        Next i
    End Sub
    Private Sub OrdineAutomatico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The collection recomputes its own orders first; the loop then decides, article by
        ' article, what to show in the Ordina cells.
        OrdArticoli.CaricaOrdineAuto()
        '' posiziono gli ordini

        Dim Utili As RoutForm.ClsGestTabacos
        Dim IDTabella As Int16 = 0 '' sarebbe l'id della tabella corrente in particolare
        Dim TmpQuanti As String
        Utili = New RoutForm.ClsGestTabacos
        Dim McRighe() As Int16
        ReDim McRighe(DTSottocatego.Rows.Count - 1)
        Dim Quantita, APriori, PrecOrdine, Min, Max, Res As Double

        For i As Short = 0 To OrdArticoli.Count - 1 Step 1
            For j As Short = 0 To DTSottocatego.Rows.Count - 1 Step 1
                If OrdArticoli(i).IDSottoCatego = DTSottocatego.Rows(j).Item("ID") Then
                    IDTabella = j
                    Exit For
                End If
            Next j
            '' ora posizionato al giuste posto

            '' devo valutare la quantita ordinata, ciclo per tutti gli elementi
            With TabPages(IDTabella)
                PrecOrdine = OrdArticoli(i).Ordine ''carico l'eventuale Ordine precedente
                TmpQuanti = Utili.Return_ValType(OrdArticoli(i).Ordine, OrdArticoli(i).Rapporto)
                ' An article that already has an order keeps it. Only a zero order goes through
                ' the three rules below.
                If CDbl(TmpQuanti) = 0 Then
                    ' qui ho solo 2 condizioni per Max e/o consumo
                    If OrdArticoli(i).Scorta.Riordmax = True Then
                        ' With max-stock reordering, stock at or below the minimum proposes the
                        ' full maximum.
                        Quantita = OrdArticoli(i).Quantita : Min = OrdArticoli(i).Scorta.RMaxScortaMin : Max = OrdArticoli(i).Scorta.RMaxScortaMax
                        If Quantita <= Min Then
                            TmpQuanti = Utili.Return_ValType(Max, OrdArticoli(i).Rapporto)
                        End If
                    End If
                    If OrdArticoli(i).Scorta.RiordConsumo = True Then
                        ' With consumption reordering, consumption above half a pack is rounded to
                        ' whole packs. For example, a pack of 10 and consumption of 26 give 2.6,
                        ' which rounds to 3, so 30 pieces are proposed. The result replaces any
                        ' value from the max-stock rule.
                        If OrdArticoli(i).Consumi > OrdArticoli(i).Confezione / 2 Then
                            TmpQuanti = Utili.Return_ValType(CInt(OrdArticoli(i).Consumi / OrdArticoli(i).Confezione) * OrdArticoli(i).Confezione, OrdArticoli(i).Rapporto)
                        End If
                    End If
                    If OrdArticoli(i).Scorta.RiordConsSM = True Then
                        ' With minimum-stock reordering, stock below half of ScortaMinima adds the
                        ' minimum stock to what TmpQuanti already holds.
                        If OrdArticoli(i).Quantita < OrdArticoli(i).Scorta.ScortaMinima / 2 Then
                            TmpQuanti += Utili.Return_ValType(OrdArticoli(i).Scorta.ScortaMinima, OrdArticoli(i).Rapporto)
                        End If
                    End If
                End If
                .Rows(McRighe(IDTabella)).Cells("Ordina").Value = TmpQuanti
                ' The cell colour follows the final value: green for something to order, yellow
                ' for zero, the same as in OrdDataV_CellEndEdit.
                If CDbl(TmpQuanti) > 0 Then
                    .Rows(McRighe(IDTabella)).Cells("Ordina").Style.BackColor = Color.GreenYellow
                Else
                    .Rows(McRighe(IDTabella)).Cells("Ordina").Style.BackColor = Color.Yellow
                End If
            End With
            McRighe(IDTabella) += 1
        Next i
        ' The labels are refreshed once, after every cell has been written.
        ricalcolaSubTotali() '' calcolo le cifre piegiori
    End Sub
    ''' <summary>
    ''' Gives each grid the same six named columns; Ordina gets the yellow default background that
    ''' the handlers switch to green for positive quantities.
    ''' </summary>
    Private Sub ImpostaColonne()
        Dim j As Short
        For j = 0 To DTSottocatego.Rows.Count - 1
            With TabPages(j)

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
                Dim MycellStile As DataGridViewCellStyle = .Columns("Ordina").DefaultCellStyle
                MycellStile.Alignment = DataGridViewContentAlignment.MiddleRight

                MycellStile.BackColor = Color.Yellow
                MycellStile.SelectionBackColor = Color.Orange
                '' possa disabilitare l'ordinamento
                Dim oCol As DataGridViewColumn
                For Each oCol In .Columns
                    ' Sorting by header is turned off, so the user cannot reorder rows away from
                    ' the positions that the row-to-article mapping depends on.
                    oCol.SortMode = DataGridViewColumnSortMode.NotSortable
                Next
                .SelectionMode = DataGridViewSelectionMode.ColumnHeaderSelect
            End With
        Next j
    End Sub
    Private Sub OrdDataV01_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles OrdDataV01.Sorted
        ' Column 1 reorders OrdArticoli by code; column 2 does nothing.
        Select Case sender.SelectedColumns.Item(0).Index
            Case 1
                '' ordino per codice
                OrdArticoli.sort(ClsDocumenti.clsOrdArticoliTabacchi.Type_OrdArt.Codice)
            Case 2
                '' ordino per descrizione
        End Select
    End Sub
    Private Sub OrdDataV_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles OrdDataV01.EditingControlShowing
        e.CellStyle.BackColor = Color.Yellow
        ' Columns after index 2 are Prezzo, Consumo and Ordina, but only Ordina is left editable.
        ' The grid reuses its editing TextBox, so the handlers are removed before being added to
        ' keep them from piling up on each edit.
        If sender.CurrentCell.ColumnIndex > 2 And (Not e.Control Is Nothing) Then
            Dim txtBox As TextBox = DirectCast(e.Control, TextBox)
            RemoveHandler txtBox.KeyPress, AddressOf TextBox1_KeyPress
            RemoveHandler txtBox.LostFocus, AddressOf TextBox1_LostFocus
            AddHandler txtBox.KeyPress, AddressOf TextBox1_KeyPress
            AddHandler txtBox.LostFocus, AddressOf TextBox1_LostFocus
        End If
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Typing "." becomes ",", matching the decimal-comma values such as "0,000" that the cells
        ' hold.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
    End Sub
    ''' <summary>
    ''' Returns the position in OrdArticoli of the first article in the given grid: the sum of the
    ''' article rows of all earlier grids, with each grid's blank new-row left out. For example, if
    ''' grids 0 and 1 hold 4 and 6 articles, "OrdDataV2" gives 10.
    ''' </summary>
    Private Function Containizioindice(ByVal sender) As Object

        '' mi calcolo la posizione del datagridview
        Dim k As Int32 = 0
        If sender.name = "OrdDataV0" Then
            k = 0
        Else
            Dim Lenght As Short = sender.name.ToString.Length - 8
            Dim Ndatagrid As Int16 = sender.name.ToString.Substring(8, Lenght)
            ''  calcolo le altre righe
            For i As Short = 0 To Ndatagrid - 1 Step 1
                Dim Tmpdatagrid As New DataGridView
                ' The page index equals the grid number only because Load removed the designer
                ' page before this runs.
                Tmpdatagrid = Tab1.TabPages(i).Controls("OrdDataV" & i)
                k += Tmpdatagrid.RowCount - 1
            Next i
        End If
        Return k
    End Function
    Private Sub OrdDataV_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles OrdDataV01.CellEndEdit

        '' qua va controllata la cella che si e' modificata
        Dim Confezione As Double
        ' A non-numeric entry is reset to zero; a numeric one is reformatted to three decimals
        ' before the pack rounding below.
        If IsNumeric(sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) = True Then
            sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = CtrlNDec(sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, 3)
        Else
            sender.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "0,000"
        End If

        '' controllo che abbiano inserito una quantita
        If sender.SelectedCells(0).Value > 0 Then
            Dim Indice As Int32 = 0
            Try
                Indice = sender.SelectedCells(0).RowIndex
            Catch ex As Exception
                ' Any failure while reading the selected cell's row leaves the cell as reformatted
                ' above and skips the rounding and totals.
                Exit Sub '' evito errori strani 
            End Try
            Dim k As Int32 = Containizioindice(sender) + Indice
            Dim Utils As New RoutForm.ClsGestTabacos
            '' mi svuoto dalle quantita inserite - tutto se stesso
            Confezione = OrdArticoli(k).Confezione
            Dim Quantita As Double = Utils.Return_Pezzi(sender.SelectedCells(0).Value, OrdArticoli(k).Rapporto)
            ' The order is converted to pieces and rounded to whole packs. For example, 27 pieces
            ' with a pack of 10 give 2.7, which rounds to 3, so 30 pieces are stored back in
            ' display units.
            Dim Ro As Double = CInt(Quantita / Confezione) * Confezione
            sender.SelectedCells(0).Value = Utils.Return_ValType(Ro, OrdArticoli(k).Rapporto)
            If sender.SelectedCells(0).Value > 0 Then
                sender.SelectedCells(0).Style.BackColor = System.Drawing.Color.GreenYellow
            Else
                sender.SelectedCells(0).Style.BackColor = System.Drawing.Color.Yellow
            End If
            '' rirequesto i subtotali
            ricalcolaSubTotali()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds all four total labels from the Ordina cells of every grid, mapping each row to its
    ''' article through Containizioindice.
    ''' </summary>
    Private Sub ricalcolaSubTotali()
        Dim TotImp As Double = 0 : Dim TotOrd As Integer = 0 : Dim FinalTotOrd As Double = 0
        Dim Utili As New RoutForm.ClsGestTabacos
        Dim Indice As Integer = 0 : Dim Rapporto, Prezzo As Double : Dim Quantita As Integer = 0
        For i As Short = 0 To Tab1.TabPages.Count - 1 Step 1
            ' The upper bound includes the blank new-row, whose empty Ordina cell never passes the
            ' > 0 test.
            For j As Short = 0 To TabPages(i).Rows.Count - 1 Step 1
                '' calcolo l'indice di OrdArticoli(Indice)
                Indice = Containizioindice(TabPages(i)) + j
                With TabPages(i)
                    If .Rows(j).Cells("Ordina").Value > 0 Then
                        Rapporto = OrdArticoli(Indice).Rapporto
                        Prezzo = OrdArticoli(Indice).Prezzo
                        Quantita = Utili.Return_Pezzi(.Rows(j).Cells("Ordina").Value, Rapporto)
                        ' The integer piece count times Rapporto is summed, then shown divided by
                        ' 1000 with three decimals.
                        TotOrd = CInt(Quantita * Rapporto)
                        FinalTotOrd += TotOrd
                        TotImp += Prezzo * Quantita
                    End If
                End With
            Next j
        Next i
        Label5.Text = CtrlNUEuro(TotImp)
        Label7.Text = CtrlNDec(FinalTotOrd / 1000, 3)
        ' Label13 shows the total less 10 percent, and Label11 shows AggioTabacchi percent of it.
        ' For example, 200 with AggioTabacchi 10 gives 180 and 20.
        Label13.Text = CtrlNUEuro(TotImp - TotImp / 100 * 10)
        Label11.Text = CtrlNUEuro(TotImp / 100 * SetConfig.Default.AggioTabacchi)
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged, RadioButton2.CheckedChanged, RadioButton1.CheckedChanged
        '' mi serve la cosa quando era premuta una prima volta, per cui faccio check sul precedente
        If sender.checked = True Then CaricaConsumi()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The order read from OrdArticoli is what the grids show: row n of a tab is the nth article of its
        ' subcategory, as in CaricaConsumi; Ordina is turned back into pieces as ricalcolaSubTotali does.
        Dim Utili As New RoutForm.ClsGestTabacos
        Dim Righe(DTSottocatego.Rows.Count - 1) As Short
        ' Each article is matched to its tab and takes the next unused row there, the same walk
        ' CaricaConsumi uses.
        For i As Short = 0 To OrdArticoli.Count - 1
            Dim Articolo As ClsDocumenti.clsOrdArticoliTabacchi.StrOrdArticolo = OrdArticoli(i)
            For j As Short = 0 To DTSottocatego.Rows.Count - 1 Step 1
                If Articolo.IDSottoCatego = DTSottocatego.Rows(j).Item("ID") Then
                    Articolo.Ordine = CInt(Utili.Return_Pezzi(TabPages(j).Rows(Righe(j)).Cells("Ordina").Value, Articolo.Rapporto))
                    Righe(j) += 1
                End If
            Next j
            ' Writing the local copy back stores the new Ordine in the collection the caller
            ' reads.
            OrdArticoli(i) = Articolo
        Next i
        Confermato = True
        ' The dialog ends (its caller's ShowDialog) and keeps OrdArticoli available after confirming; a
        ' Hide would leave the caller's windows disabled under Mono. StTabacchi is cleared as it closes.
        DialogResult = DialogResult.OK
    End Sub
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        ' Cancelling leaves Confermato False and OrdArticoli without the quantities typed in the
        ' grids.
        DialogResult = DialogResult.Cancel
    End Sub

    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
    End Sub
End Class
