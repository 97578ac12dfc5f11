' Windows form that lets the user pick articles by category and subcategory, collect their EAN
' barcodes with a print quantity for each, and print them as labels, either as a grid on a sheet
' or one label per page. Article rows come from an in-memory DataTable loaded once at start, and
' barcodes come from Generale.AllCodBarDT. The chosen codes sit in ListView2, whose columns
' (article code, description, barcode, quantity, price, article ID) feed both print handlers.
' Layout choices such as margins, label size, spacing, sheet mode and which texts to show are read
' from and saved to SetCodBar.Default, and EAN13 reads several of them while drawing. The sheet
' handler keeps its place between PrintPage calls in form fields and resets them once the job
' ends.
Imports System
Imports System.Drawing
Imports System.IO
Imports System.IO.Stream
Imports System.IO.StringWriter
Imports System.Drawing.Image
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO

Public Class FrmCodBar
    ''' <summary>
    ''' Every article with its subcategory ID, filled once at load; later article searches filter it
    ''' in memory with DataTable.Select, so they need no database access after the connection is
    ''' closed.
    ''' </summary>
    Private AllArtsDT As DataTable
    ''' <summary>
    ''' Pages finished in the current job; PrintDocument1 compares it with the computed page count,
    ''' and both print handlers set it back to 0 when a job ends.
    ''' </summary>
    Private pagina As Short = 0
    ''' <summary>
    ''' Labels printed so far in the current job. PrintDocument1 compares it with the total of all
    ''' quantities, while PrintDocument2 uses it as the index of the ListView2 row to print next.
    ''' </summary>
    Private NumerOfCodes As Integer = 0
    ''' <summary>
    ''' ListView2 row where PrintDocument1 resumes on the next page; it is advanced by one at the
    ''' start of a page when the previous page ended exactly at the end of a row.
    ''' </summary>
    Private PosizioneInListV As Integer = 0
    ''' <summary>
    ''' 1-based copy number within the current row where printing resumes; together with
    ''' ContinuoNumRiga it tells whether the next page continues the same row.
    ''' </summary>
    Private PosizioneInQuxRow As Integer = 1
    Private ContinuoElencoLista As Boolean = False
    ''' <summary>
    ''' Set when a page filled in the middle of a row's copies, so the next PrintPage call skips the
    ''' row advance and moves on to the next copy of the same row.
    ''' </summary>
    Private ContinuoNumRiga As Boolean = False    ' determina se l'impaginato della pagina proseguirà alla pagina successiva
    ''' <summary>
    ''' Copies of the current row still to print in PrintDocument2; -1 means none are pending and
    ''' the row is taken afresh.
    ''' </summary>
    Private quXrow As Integer = -1
    ''' <summary>
    ''' Screen resolution, read at load from the form's Graphics.
    ''' </summary>
    Private ImpDpiX As Integer
    Private ImpDpiY As Integer
    ''' <summary>
    ''' Paper size in millimetres, derived at load from the default page settings.
    ''' </summary>
    Private A4mmX As Integer
    Private A4mmY As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads articles and categories, fills the settings controls and then closes the database, so
    ''' article lookups afterwards run on the in-memory table. It also offers start positions 1 to
    ''' 72 and derives the paper size.
    ''' </summary>
    Private Sub FrmCodBar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Generale.Inizio()

        Dim wrkHeight As Integer
        Dim wrkWidth As Integer
        Dim g As Graphics

        ' The article table is read before the connection is closed below, so any new query has to
        ' stay above that close.
        Dim qB As New QueryGest("Articoli_CodbarST")

        AllArtsDT = qB.Dtable
        Me.carica_Catego()

        caricaImpostazioniIniziali() 'carica le impostazioni iniziali

        Generale.Dbase.closeDB()  'chiusura definitiva della connessione al Db 

        ' Start positions offered for the first label on the first sheet; ComboBox3_LostFocus
        ' keeps typed values within the same 1 to 72 range.
        For t As Short = 1 To 72
            ComboBox3.Items.Add(t)
        Next
        ComboBox3.SelectedIndex = 0


        g = Me.CreateGraphics()

        ' 1 pollice (inch) equivale a 72 punti (points).
        ' 1 pollice (inch) equivale a ad 96 pixel CSS.
        ' 72 punti sono pari a 1 pollice.
        ' 1 punto equivale a 1.33333333333 pixel CSS.
        ' 3/4 di pixel = 1 punto. (un punto è circa 1/72 di pollice) 
        ' Un punto è circa 0.353 millimetri. (1 pollice = 72 punti = 25,4 millimetri) 
        ImpDpiX = g.DpiX
        ImpDpiY = g.DpiY

        ' PaperSize sizes are in hundredths of an inch, so multiplying by 0.254 gives millimetres:
        ' an A4 sheet of 827 by 1169 gives 210.058 and 296.926, which the Integer fields round to
        ' 210 and 297.
        wrkWidth = PrintDocument1.DefaultPageSettings.PaperSize.Width   ' 827 in pixels
        wrkHeight = PrintDocument1.DefaultPageSettings.PaperSize.Height  ' 1169 in pixels

        ' calcolo della equivalenza del foglio A4 in mm pari a 210 x 297 MM

        A4mmX = wrkWidth * 0.254 ' da pixel in mm a 210
        A4mmY = wrkHeight * 0.254    ' da pixel in mm a 297


    End Sub

    ''' <summary>
    ''' Copies the saved settings into the layout text boxes, radio buttons and check boxes. Check
    ''' boxes are only ever set to checked, never cleared, so their designer state applies whenever
    ''' a setting is False.
    ''' </summary>
    Private Sub caricaImpostazioniIniziali()

        Dim c As SetCodBar
        c = SetCodBar.Default
        TxtSx.Text = c.margSx
        TxtDx.Text = c.margDx
        TxtInf.Text = c.margInf
        TxtSup.Text = c.margUp
        TextBox6.Text = c.altezza
        TextBox5.Text = c.larghezza
        TextBox3.Text = c.spaziovert
        TextBox4.Text = c.spaziooriz
        If c.A4 = True Then
            RadioButton1.Checked = True
        Else
            RadioButton2.Checked = True
        End If
        ' The logo preview is shown only when a saved path exists and still points to an existing
        ' file.
        If c.logoeventuale <> "" Then
            If System.IO.File.Exists(c.logoeventuale) = True Then
                PicTouch.Image = Bitmap.FromFile(c.logoeventuale)
            End If
        End If
        If c.logo = True Then
            CheckBox3.Checked = True
        End If
        If c.Descrizione = True Then
            CheckBox4.Checked = True
        End If
        If c.codice = True Then
            CheckBox5.Checked = True
        End If
        If c.prezzo = True Then
            CheckBox6.Checked = True
        End If

        ' Carica il tipo di codbar usato (grande o piccolo)
        If c.CodBarPiccolo = True Then
            ' RadioButton3 marks the small barcode, drawn with a 100 by 30 bar area in
            ' PrintDocument1; RadioButton4 marks the large one, 120 by 60.
            RadioButton3.Checked = True
            RadioButton4.Checked = False
        Else
            RadioButton3.Checked = False
            RadioButton4.Checked = True

        End If
        c = Nothing

    End Sub

    Private Sub carica_Catego()
        Generale.ListCatego.comboCatego(ComboBox1)
    End Sub

    ''' <summary>
    ''' Refills the subcategory list for the chosen category; the change in ComboBox2 then reloads
    ''' the article list.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Generale.ListCatego.comboSottoCatego(ComboBox2, Generale.ListCatego(ComboBox1.SelectedIndex))
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Call caricaArticoli()

    End Sub

    ''' <summary>
    ''' Shows the articles of the chosen subcategory, whose ID is looked up by its position in
    ''' ComboBox2.
    ''' </summary>
    Private Sub caricaArticoli()
        Dim IdSub As Integer

        Dim drs() As DataRow
        IdSub = Generale.ListCatego.IDSottoCat(ComboBox2.SelectedIndex)

        ' A subcategory with no articles gives an empty array and therefore an empty list.
        drs = AllArtsDT.Select("IDSottocatego = " & IdSub)

        Me.CaricaListview(drs)


    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 from the given rows, taking the first four columns as text: the first two
    ''' trimmed, then the price and article ID that Button2 reads back from subitems 2 and 3.
    ''' </summary>
    Private Sub CaricaListview(ByVal dr() As DataRow)
        Dim r As DataRow
        Dim item As ListViewItem
        Dim strA(3) As String

        ListView1.Items.Clear()
        For Each r In dr
            strA(0) = r(0).ToString().Trim()
            strA(1) = r(1).ToString.Trim()
            strA(2) = r(2)
            strA(3) = r(3)

            item = New ListViewItem(strA)
            ListView1.Items.Add(item)

        Next

    End Sub

    ''' <summary>
    ''' Searches the current subcategory for articles whose Descrizione contains the typed text; an
    ''' empty box leaves the list unchanged.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Cerca Articolo 
        Dim lenSr As Integer
        Dim drs() As DataRow
        Dim IdSub As Integer

        If TextBox2.Text = "" Then Exit Sub
        lenSr = TextBox2.Text.Length

        IdSub = Generale.ListCatego.IDSottoCat(ComboBox2.SelectedIndex)

        ' Single quotes are doubled so the text stays inside the quoted literal of the DataTable
        ' expression; the % on each side matches any text before and after it.
        drs = AllArtsDT.Select("IDSottocatego = " & IdSub & " and Descrizione like '%" & TextBox2.Text.Replace("'", "''") & "%'")

        Me.CaricaListview(drs)

    End Sub


    ''' <summary>
    ''' Pressing Enter in the search box runs the same search as Button7.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            Call Button7_Click(Button7, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Checks or unchecks every article in ListView1 to match CheckBox1.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        Dim check As Boolean
        Dim i As Short


        If CheckBox1.Checked Then
            check = True
        Else
            check = False
        End If

        For i = 0 To ListView1.Items.Count - 1
            ListView1.Items(i).Checked = check
        Next

    End Sub

    ''' <summary>
    ''' Copies each barcode of every checked article into ListView2 as a row of article code,
    ''' description, barcode, quantity 1, price and article ID; one article can add several rows,
    ''' one per barcode.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Inserisce i codbar selezionati in lista
        Dim item As ListViewItem
        Dim strA(5) As String
        Dim trovato As Boolean = False
        Dim i As Short

        Dim drs() As DataRow
        Dim r As DataRow
        Dim y As Short


        If ListView1.Items.Count = 0 Then Exit Sub
        If ListView1.CheckedItems.Count = 0 Then Exit Sub

        ' Printing is enabled as soon as an article is checked, even if none of its barcodes end
        ' up being added.
        Button5.Enabled = True

        For i = 0 To ListView1.Items.Count - 1

            If ListView1.Items(i).Checked = True Then

                With ListView1.Items(i)
                    strA(0) = .SubItems(0).Text  ' Codice art 
                    strA(1) = .SubItems(1).Text  ' Descrizione 

                    ' Every new row starts with a quantity of 1; Button3 and Button4 change it
                    ' afterwards.
                    strA(3) = 1 ' Quantità

                    strA(4) = .SubItems(2).Text    'PrezzoValore

                    strA(5) = .SubItems(3).Text 'IDArt

                End With

                ' Cerca I CodBar correlati dall'ID dell'articolo 
                ' ricerca dell'idarticolo corrispondente alla riga **************************************************************

                If Me.CheckBox2.Checked Then
                    ' With CheckBox2 checked, only barcodes whose Conf is 0 are taken. The article
                    ' ID is spliced into the expression unquoted, as a number, straight from the
                    ' ListView1 cell text.
                    drs = Generale.AllCodBarDT.Select("IDArt = " & ListView1.Items(i).SubItems(3).Text & " AND Conf = 0 ")
                Else
                    drs = Generale.AllCodBarDT.Select("IDArt = " & ListView1.Items(i).SubItems(3).Text)
                End If

                ' Each barcode of the article becomes its own row, sharing the other columns held
                ' in strA.
                For Each r In drs

                    strA(2) = r(0).ToString().Trim()

                    ' Verificare esistenza nella lista prima di aggiungerlo 
                    ' Verifica esistenza nella seconda listview
                    For y = 0 To ListView2.Items.Count - 1
                        ' A barcode already in ListView2 is skipped, so pressing Button2 again
                        ' adds no duplicate rows and keeps any quantity already set.
                        If ListView2.Items(y).SubItems(2).Text = strA(2) Then
                            trovato = True
                            Exit For
                        End If
                    Next
                    ' se il codbar non esiste lo aggiunge altrimenti no
                    If trovato = False Then

                        item = New ListViewItem(strA)
                        ListView2.Items.Add(item)
                    Else
                        ' trovato is shared across barcodes, so it is reset here before the next
                        ' one is checked.
                        trovato = False
                    End If


                Next
            End If

        Next i

    End Sub

    ''' <summary>
    ''' Loads the selected list row into the edit area and enables quantity editing; with nothing
    ''' selected the controls stay as they were.
    ''' </summary>
    Private Sub ListView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.Click

        If ListView2.SelectedIndices.Count = 0 Then Exit Sub
        Dim indice As Short


        indice = ListView2.SelectedIndices(0)
        Label4.Text = ListView2.Items(indice).SubItems(1).Text
        Label6.Text = ListView2.Items(indice).SubItems(2).Text
        TextBox1.Text = ListView2.Items(indice).SubItems(3).Text
        TextBox1.Enabled = True
        Button3.Enabled = True
        Button4.Enabled = True

    End Sub

    ''' <summary>
    ''' Writes the edited quantity to the selected row only, then resets the edit box to 1 and
    ''' disables it until another row is clicked.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ListView2.SelectedIndices.Count = 0 Then Exit Sub
        Dim indice As Short
        indice = ListView2.SelectedIndices(0)
        ListView2.Items(indice).SubItems(3).Text = TextBox1.Text
        TextBox1.Text = 1
        TextBox1.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
    End Sub

    ''' <summary>
    ''' Works like Button3 but applies the quantity to every row of ListView2.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim i As Short

        For i = 0 To ListView2.Items.Count - 1
            ListView2.Items(i).SubItems(3).Text = TextBox1.Text
        Next
        TextBox1.Text = 1
        TextBox1.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
    End Sub

    ''' <summary>
    ''' Selects the whole quantity so that typing a new value replaces it.
    ''' </summary>
    Private Sub TextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Click
        TextBox1.SelectAll()
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Chooses the print document from the saved A4 setting rather than the radio buttons, so a
    ''' mode change has to be saved with Button6 or Button9 first. PrintDocument1 lays labels out in
    ''' a grid over the sheet, and PrintDocument2 prints one label per page. The dialog's printer
    ''' settings are copied to the document before printing.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        If SetCodBar.Default.A4 = True Then
            If PrintDialog1.ShowDialog = DialogResult.OK Then
                PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
                PrintDocument1.Print()
            End If

        Else
            If PrintDialog1.ShowDialog = DialogResult.OK Then
                PrintDocument2.PrinterSettings = PrintDialog1.PrinterSettings
                PrintDocument2.Print()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the sheet mode, margins, spacing and label size from the text boxes and saves them;
    ''' size limits are checked only by Button9.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Salva le impostazioni per la stampa dei codici a Barre

        Dim sa As SetCodBar = SetCodBar.Default
        If RadioButton1.Checked = True Then
            sa.A4 = True
        Else
            sa.A4 = False
        End If

        sa.margDx = TxtDx.Text
        sa.margSx = TxtSx.Text
        sa.margUp = TxtSup.Text
        sa.margInf = TxtInf.Text
        sa.spaziovert = TextBox3.Text
        sa.spaziooriz = TextBox4.Text
        sa.altezza = TextBox6.Text
        sa.larghezza = TextBox5.Text
        sa.Save()
        sa = Nothing

    End Sub

    ''' <summary>
    ''' Prints one sheet of labels per call and returns HasMorePages True while codes remain. Label
    ''' width and height in millimetres become hundredths of an inch, the width left between the
    ''' margins sets how many columns fit, and each row of ListView2 yields as many labels as its
    ''' quantity. The form fields keep the row and copy reached, so the next call resumes where this
    ''' page stopped.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim CodBar As Bitmap
        Dim CodNum As String = ""
        Dim CodText As String
        Dim cRiga As String = ""
        Dim Desc As String = ""
        Dim xPos As Short ' pos. oriz. colonna
        Dim yPos As Short ' posizione vertic. riga
        Dim Det As String
        Dim Prezzo As String = ""
        Dim codart As String = ""
        Dim copieRow As Short
        Dim numcolonnepag As Integer
        Dim x As Integer
        Dim y As Integer
        Dim numrighepag As Integer
        Dim larghriga As Integer
        Dim altrryga As Integer
        Dim wrkWidth As Integer
        Dim wrkHeight As Integer

        Dim t, n As Integer
        Dim r As Short
        Dim progressivo As Integer
        Dim ContinuaElenco As Boolean = False
        Dim NumeroCopie As Integer

        ' The left and right margins narrow the usable width and the top and bottom ones the
        ' height, all in hundredths of an inch; y here holds the right margin, not a vertical
        ' position.
        x = SetCodBar.Default.margSx
        y = SetCodBar.Default.margDx
        n = SetCodBar.Default.margUp
        t = SetCodBar.Default.margInf

        wrkWidth = PrintDocument1.DefaultPageSettings.PaperSize.Width   ' 827 in pixels
        wrkHeight = PrintDocument1.DefaultPageSettings.PaperSize.Height  ' 1169 in pixels

        ' Usable width between the left and right margins, e.g. 827 - 10 - 10 = 807 on A4 with
        ' margins of 10.
        Dim larghUtile As Integer = wrkWidth - x - y
        larghriga = SetCodBar.Default.larghezza

        ' Millimetres to hundredths of an inch: a 50 mm wide label gives 50 / 0.254 = 196.85,
        ' stored as 197, and a 30 mm high one gives 118.
        larghriga = larghriga / 0.254
        altrryga = SetCodBar.Default.altezza
        altrryga = altrryga / 0.254
        ' Parte prima cacola  il numero decimale di quante colonne stanno nella pagina
        Dim numcolN As Double = larghUtile / larghriga
        ' esporta solo la parte intera 
        numcolonnepag = Fix(numcolN)
        Dim elencaCods As String

        ' Zero columns means the label is wider than the usable width; nothing is printed and the
        ' job ends, since HasMorePages stays False.
        If numcolonnepag = 0 Then
            MsgBox("Attenzione, numero di codici da stampare = 0!", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Spare width shared out as an extra gap per column: with 807 usable and 4 columns of 197,
        ' (807 - 788) / 4 = 4.75, which CInt rounds to 5.
        elencaCods = CInt((larghUtile - (numcolonnepag * larghriga)) / numcolonnepag)  'elencaCods

        ' Column step is the spare gap plus the horizontal spacing plus the label width, e.g. 5 +
        ' 2 + 197 = 204; the row step adds the vertical spacing to the label height, e.g. 2 + 118
        ' = 120.
        Dim incrX As Integer = CInt(elencaCods) + SetCodBar.Default.spaziooriz + larghriga
        Dim incrY As Integer = SetCodBar.Default.spaziovert + altrryga


        ' Rows that fit between the top and bottom margins: Fix((1169 - 10 - 10) / 120) =
        ' Fix(9.575) = 9, so 4 columns give 36 labels per page.
        numrighepag = Fix((wrkHeight - n - t) / incrY)

        xPos = 0

        yPos = 0
        progressivo = 0
        ' Calcola Il Numero delle copie da effettuare
        For r = 0 To ListView2.Items.Count - 1
            ' Total labels wanted, summing every row's quantity, including rows later skipped for
            ' not being 13 characters long.
            progressivo += CInt(ListView2.Items(r).SubItems(3).Text)
        Next
        ' NumeroCopie is reused as the number of slots left empty on the first page: those before the
        ' ComboBox3 position, only when that is above 1 and within one page's slots. Every page counts
        ' them in the number of pages below; only the first page skips them.
        NumeroCopie = 0

        ' NUOVO **********************************
        ' se è la prima pagina la stampa parte dalla posizione indicata nella combobox3
        If ComboBox3.Text > 1 And ComboBox3.Text <= numcolonnepag * numrighepag Then
            ' ComboBox3.Text is converted to a number for these comparisons; a start position
            ' beyond one page's slots is ignored and printing starts at the first slot.
            NumeroCopie = ComboBox3.Text - 1
        End If
        ' ***************************************

        copieRow = Fix(progressivo / (numcolonnepag * numrighepag))

        ' Modifica il valore dellla quantità di copie per row (il controllo di cui sopra inserirebbe una pag senza nulla)
        If progressivo / (numcolonnepag * numrighepag) > copieRow Then
            ' Rounds the page count up: 40 labels on 36-slot pages gives Fix(1.11) = 1, which is
            ' raised to 2.
            copieRow += 1
        End If

        ' Empty leading slots count toward filling pages: 30 labels starting at slot 10 need 30 +
        ' 9 = 39 slots, so 2 pages instead of 1.
        If NumeroCopie > 0 Then
            copieRow = Fix((progressivo + NumeroCopie) / (numcolonnepag * numrighepag))

            If (progressivo + NumeroCopie) / (numcolonnepag * numrighepag) > copieRow Then
                copieRow += 1
            End If

        End If

        Dim row As Short = 1

        ' verifica che la stampa non riprenda da dove è finita
        Dim QuRL As Short
        ' On a later page, if the previous page ended exactly at the end of a row, that row is
        ' done and printing moves on to the next one; on the first call NumerOfCodes is 0 and the
        ' saved row is used as is.
        If ContinuoNumRiga = False And NumerOfCodes <> 0 And PosizioneInListV < ListView2.Items.Count - 1 Then
            PosizioneInListV = PosizioneInListV + 1
        End If

        ' Runs from the resume row to the end of the list; each page either exits from inside the
        ' loop once it is full or falls through to the end of the job.
        For recordLista As Short = PosizioneInListV To ListView2.Items.Count - 1

            cRiga = ListView2.Items(recordLista).SubItems(2).Text
            QuRL = ListView2.Items(recordLista).SubItems(3).Text
            Desc = ListView2.Items(recordLista).SubItems(0).Text

            ' Only 13-character codes are printed; others are skipped with their copy counter
            ' reset, and EAN13 later rejects those that are not all digits or fail the check
            ' digit.
            If cRiga.Length() <> 13 Then GoTo prossimarecord

            ' Resuming inside a row: the saved copy is the last one printed, so this page starts
            ' one further. E.g. a row of 5 whose page filled after copy 3 resumes at copy 4 and
            ' prints copies 4 and 5.
            If (PosizioneInQuxRow <> 1 Or ContinuoNumRiga) And PosizioneInQuxRow < QuRL Then
                PosizioneInQuxRow = PosizioneInQuxRow + 1
                ContinuoNumRiga = False
            End If

            ' numQ counts copies of the same row; each pass draws one label.
            For numQ As Short = PosizioneInQuxRow To QuRL

                Prezzo = Format(CDbl(ListView2.Items(recordLista).SubItems(4).Text), "###0.00")
                CodNum = ListView2.Items(recordLista).SubItems(1).Text

                ' calcolare se gli articoli sono già stati stampati ***********************

                If pagina = 0 And NumerOfCodes < NumeroCopie And ContinuaElenco = False Then
                    ' On the first page only, moves the slot cursor past the empty leading slots,
                    ' wrapping to the next row after the last column: with 4 columns and start
                    ' position 6, five steps land on row 2, column 2, which is slot 6.
                    ' ContinuaElenco limits this to a single pass per page.
                    ContinuaElenco = True
                    For nCopie As Short = 0 To NumeroCopie - 1
                        If xPos = numcolonnepag - 1 Then
                            xPos = 0
                            yPos += 1
                        Else
                            xPos += 1
                        End If
                    Next
                End If

                ' Descriptions longer than 41 characters are cut to their first 41.
                If CodNum.Length() < 42 Then
                    CodText = CodNum
                Else
                    CodText = CodNum.Substring(0, 41)
                End If

                ' Bitmap sized to one label cell; it is replaced by the one EAN13 returns.
                CodBar = New Bitmap(larghriga, altrryga, Imaging.PixelFormat.Format24bppRgb)
                Dim BataCod As Integer = 0
                Dim XbataCod As Integer = 0

                ' Bar area passed to EAN13 as its width and bar height, small 100 by 30 or large
                ' 120 by 60; both widths give one unit per module once divided by 95 and rounded.
                If SetCodBar.Default.CodBarPiccolo Then
                    BataCod = 100
                    XbataCod = 30
                Else
                    BataCod = 120
                    XbataCod = 60
                End If

                ' Each text part is blanked when its option is off. Here Desc holds the article
                ' code and CodText the description, so the codice option clears Desc and the
                ' Descrizione option clears CodText.
                If SetCodBar.Default.prezzo = False Then
                    Prezzo = ""
                End If

                If SetCodBar.Default.codice = False Then
                    Desc = ""
                End If

                If SetCodBar.Default.Descrizione = False Then
                    CodText = ""
                End If

                ' An origin of 0,0 with a4 True selects the sheet layout inside EAN13, drawn into
                ' a bitmap the size of one label cell.
                CodBar = EAN13(cRiga, 0, 0, BataCod, XbataCod, CodText, Prezzo, Desc, True, larghriga, altrryga)

                ' EAN13 returns Nothing for an invalid code, which leaves that slot empty, while
                ' the slot cursor and the counter still advance below.
                If CodBar IsNot Nothing Then e.Graphics.DrawImage(CodBar, x + xPos * incrX, n + yPos * incrY)

                ' Advances to the next slot, wrapping to column 0 of the next row after the last
                ' column.
                If xPos = numcolonnepag - 1 Then
                    xPos = 0
                    yPos += 1
                Else
                    xPos += 1
                End If

                NumerOfCodes += 1

                ' The page is full once the row cursor passes the last row that fits.
                If yPos = numrighepag Then
                    yPos = 0
                    pagina += 1

                    ' With labels still to print and the page count allowing another page, the
                    ' current row and copy are saved and this call ends with HasMorePages True.
                    If NumerOfCodes < progressivo Then
                        If pagina < copieRow Then
                            e.HasMorePages = True
                            PosizioneInListV = recordLista
                            PosizioneInQuxRow = numQ
                            ' If copies of this row remain, ContinuoNumRiga makes the next page
                            ' resume within it; otherwise the copy counter restarts at 1 and the
                            ' row advance at the start of the next call moves to the next row.
                            If PosizioneInQuxRow < QuRL Then
                                ContinuoNumRiga = True
                            Else
                                ContinuoNumRiga = False
                                PosizioneInQuxRow = 1
                            End If
                            Exit Sub
                        Else
                            ' Reached when the computed page count is used up while NumerOfCodes
                            ' is still below the total; the Else branch then asks for another
                            ' page.
                            If NumerOfCodes >= progressivo Then
                                e.HasMorePages = False
                                pagina = 0
                                NumerOfCodes = 0
                                PosizioneInListV = 0
                                PosizioneInQuxRow = 0
                            Else
                                e.HasMorePages = True
                            End If
                            Exit Sub
                        End If
                    End If
                Else

                End If

            Next  ' Qu.ta

            ' Equivale ad uscita ForEach righe
prossimarecord:

            ' Each new row starts from its first copy.
            PosizioneInQuxRow = 1

        Next

        ' Fine Stampa
        e.HasMorePages = False
        ' At the end of the list the job ends and the counters go back to their starting values
        ' for the next print.
        pagina = 0
        NumerOfCodes = 0
        PosizioneInListV = 0
    End Sub

    ''' <summary>
    ''' Prints a single label per page at the page origin, with a 108 by 50 bar area in a 258 by 100
    ''' bitmap. NumerOfCodes holds the ListView2 row to print and quXrow counts the copies of that
    ''' row still owed, so each call prints one copy and returns until all rows are done.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage

        Dim CodBar As Bitmap
        Dim CodNum As String = ""
        Dim CodText As String
        Dim Desc As String = ""
        Dim wrkWidth As Integer
        Dim wrkHeight As Integer
        Dim Prezzo As String = ""
        Dim Codart As String = ""
        Dim larghbar As Integer
        Dim altezzaBar As Integer


        larghbar = 108
        altezzaBar = 50

        ' Starts at the row reached by earlier calls; each call prints one label and normally
        ' exits right after it.
        For recordLista As Short = NumerOfCodes To ListView2.Items.Count - 1

            Dim copie As Short
            ' Copy tracking for a quantity of 3: the first call sets quXrow to 2 and drops it to 1
            ' after printing; the second leaves it and drops it to 0; the third resets it to -1,
            ' prints, and only then advances NumerOfCodes. A quantity of 1 keeps quXrow at -1 and
            ' advances at once.
            If CInt(ListView2.Items(recordLista).SubItems(3).Text) > 1 And quXrow = -1 Then

                copie = CInt(ListView2.Items(recordLista).SubItems(3).Text)
                quXrow = copie - 1
            ElseIf quXrow > 0 Then

            Else
                quXrow = -1

            End If
            CodNum = ListView2.Items(recordLista).SubItems(2).Text
            Prezzo = Format(CDbl(ListView2.Items(recordLista).SubItems(4).Text), "###0.00")
            Desc = ListView2.Items(recordLista).SubItems(1).Text
            ' Descriptions longer than 50 characters are cut to 50.
            If Desc.Length() < 51 Then
                CodText = Desc
            Else
                CodText = Desc.Substring(0, 50)

            End If

            CodBar = New Bitmap(larghbar + 150, altezzaBar + 50, Imaging.PixelFormat.Format24bppRgb)

            ' An x offset of 10 and a4 False pick the single-label layout in EAN13, with the price
            ' drawn large beside the bars and no code line.
            CodBar = EAN13(CodNum, 10, 0, larghbar, altezzaBar, CodText, Prezzo, "", False, larghbar + 150, altezzaBar + 50)

            If CodBar IsNot Nothing Then e.Graphics.DrawImage(CodBar, 0, 0)

            pagina += 1
            ' A pending copy keeps the same row for the next page; only when none is pending does
            ' the row index advance.
            If quXrow > -1 Then
                quXrow = quXrow - 1
            Else
                NumerOfCodes += 1
            End If

            ' After the last row's final copy the job ends; otherwise another page is requested
            ' and this call returns.
            If NumerOfCodes >= ListView2.Items.Count Then

                e.HasMorePages = False

            Else
                e.HasMorePages = True
                Exit Sub
            End If

        Next

        ' Equivale ad uscita ForEach righe
        e.HasMorePages = False
        ' Resets the counters so the next job starts from the first row.
        pagina = 0
        NumerOfCodes = 0
    End Sub

    ''' <summary>
    ''' Draws the code between asterisks as 16 one-pixel columns per character on a white bitmap 50
    ''' pixels high. Each character's place in Converti picks a five-digit number from Barre, whose
    ''' 16 bits, highest first, mark a black line wherever a bit is set.
    ''' </summary>
    Function BarCode39(ByVal codice As String) As System.Drawing.Bitmap
        ' genera Codbar 39
        Dim c As String = codice
        Dim i As Integer
        Dim Valore As Integer
        Dim p As Short
        Dim newPos As Integer
        Dim Converti As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ-. $/+%*"
        Dim Barre As String = "4191459566472786097041902596264733841710595784729059950476626106644590602984801043246599624767444602600464775861090446866032248034439186013047842447705803036526582823575858090365863556658042365383495434978353624150635770"
        ' Adds the leading and trailing asterisk only when missing, then uppercases so lowercase
        ' letters match Converti.
        c = UCase(IIf(c.Substring(0, 1) = "*", "", "*") & c & IIf(c.Substring(c.Length - 1, 1) = "*", "", "*"))
        ' The width is exactly 16 columns per character, matching the 16 steps newPos takes for
        ' each one.
        Dim Immagine As New Bitmap((c.Length * 16), 50)
        Dim g As Graphics
        g = Graphics.FromImage(Immagine)
        g.FillRectangle(New SolidBrush(Color.White), 0, 0, (c.Length * 16), 50)
        Dim Canvas1 As Pen = New Pen(Color.Black, 1)
        For i = 1 To c.Length
            Try
                ' A character not found in Converti makes InStr return 0 and gives Mid a start
                ' before the string, so Mid raises an error; the Catch skips that character
                ' without moving newPos.
                Valore = Val(Mid(Barre, (InStr(1, Converti, Mid(c, i, 1)) - 1) * 5 + 1, 5))
                Valore = IIf(Valore = 0, 36538, Valore)
                For p = 15 To 0 Step -1
                    If Valore >= 2 ^ p Then
                        g.DrawLine(Canvas1, newPos, 0, newPos, 50)
                        Valore = Valore - 2 ^ p
                    End If
                    newPos += 1
                Next p
            Catch
            End Try
        Next
        Return Immagine
    End Function

    ''' <summary>
    ''' Draws a 12-digit code as bars on a bitmap 50 pixels high: a start guard, six digits with
    ''' their set bits black, a centre guard, six digits with their clear bits black, and an end
    ''' guard. Each digit takes seven columns from BarreDispari at digit times 7; the first and last
    ''' digits are drawn full height, the others 40 high.
    ''' </summary>
    Function upca(ByVal codice As String) As System.Drawing.Bitmap
        ' codbar a 13 cifre da verificare in ingresso.
        ' nella seconda metà del codice le barre vanno invertite
        Dim cod As String = codice
        Dim Valore As Integer
        Dim newPos As Integer
        Dim i As Short
        Dim p As Short
        Dim Converti As String = "0123456789"
        ' The ten 7-bit groups are the EANLeftDispari entries of EAN13 concatenated; inverting
        ' them for the right half gives the EANRight groups.
        Dim BarreDispari As String = "0001101001100100100110111101010001101100010101111011101101101110001011"
        ' Crea immagine
        Dim bmp As Bitmap = New Bitmap(cod.Length() * 20 + 20, 50)
        Dim g As Graphics
        g = Graphics.FromImage(bmp)
        ' Crea sfondo bianco.
        g.FillRectangle(New SolidBrush(Color.White), 0, 0, (cod.Length() * 20 + 20), 50)
        Dim LineePenna As Pen = New Pen(Color.Black, 1)
        ' inserisce le linee di inizio
        g.DrawLine(LineePenna, newPos, 0, newPos, 50)
        g.DrawLine(LineePenna, newPos + 1, 0, newPos + 1, 50)
        ' Each guard is two one-pixel lines followed by a one-pixel gap, so newPos moves by 3.
        newPos += 3
        g.DrawLine(LineePenna, newPos, 0, newPos, 50)
        g.DrawLine(LineePenna, newPos + 1, 0, newPos + 1, 50)
        newPos = newPos + 3

        For i = 1 To 6
            Dim t As String
            ' A digit d gives the seven characters starting at d times 7 plus 1; for 3 that is
            ' positions 22 to 28.
            t = Mid(BarreDispari, (InStr(1, Converti, Mid(cod, (i), 1)) - 1) * 7 + 1, 7)
            Dim hh As Integer = 40
            If i = 1 Then
                hh = 50
            End If
            For p = 1 To 7
                If Mid(t, p, 1) = "1" Then
                    g.DrawLine(LineePenna, newPos, 0, newPos, hh)
                End If
                newPos = newPos + 1
            Next p
        Next
        ' Inserisce la linea del centro
        newPos += 1
        g.DrawLine(LineePenna, newPos, 0, newPos, 50)
        newPos += 2
        g.DrawLine(LineePenna, newPos, 0, newPos, 50)
        newPos += 2
        ' inverte il codice parte pari
        '***************************************************************************

        For i = 7 To 12
            ' sotto stringa in 7 caratteri partendo da una base calcolata con un valore letto nel codice barre
            Dim t As String
            t = Mid(BarreDispari, (InStr(1, Converti, Mid(cod, (i), 1)) - 1) * 7 + 1, 7)
            ' annerisce la linea corrispondente al valore estratto dalla stringa del codice barre
            ' se zero annerisce la barra
            Dim hh As Integer = 40
            If i = 12 Then
                hh = 50
            End If
            For p = 1 To 7
                ' Black where the pattern has 0, which draws the inverted right-hand codes.
                If Mid(t, p, 1) = "0" Then
                    g.DrawLine(LineePenna, newPos, 0, newPos, hh)
                End If
                ' incrementa la posizine iniziale  corrispondente al bit previsto per la riga

                newPos += 1
            Next p

        Next

        g.DrawLine(LineePenna, newPos, 0, newPos, 50)
        g.DrawLine(LineePenna, newPos + 1, 0, newPos + 1, 50)
        newPos += 3
        g.DrawLine(LineePenna, newPos, 0, newPos, 50)
        g.DrawLine(LineePenna, newPos + 1, 0, newPos + 1, 50)


        Return bmp

    End Function

    ''' <summary>
    ''' Draws a 13-character code as bars between guard lines: the second character picks a set of
    ''' O/E letters from indiceDispari, the left half takes each slice from BarrePari or
    ''' BarreDispari according to those letters, and characters 8 to 13 are drawn inverted from
    ''' BarreDispari.
    ''' </summary>
    Function BarCode(ByVal Codice As String) As System.Drawing.Bitmap
        ' equazioni per la generazione di codici a barre --------------------------------------------------------------
        Dim c As String = Codice
        Dim i As Integer
        Dim Valore As Integer
        Dim p As Integer
        Dim t As String
        Dim newPos As Integer
        Dim Converti As String = Codice
        Dim BarreDispari As String = "0001101001100100100110111101010001101100010101111011101101101110001011"
        Dim BarrePari As String = "0100111011001100110110100001001110101110010000101001000100010010010111"
        ' Ten six-letter O/E groups, the same as EANLeftPar in EAN13 with O for A and E for B;
        ' BarrePari is the EANLeftPari entries concatenated.
        Dim indiceDispari As String = "OOOOOOOOEOEEOOEEOEOOEEEOOEOOEEOEEOOEOEEEOEOEOEOEOEOEEOOEEOEO"
        Dim indice As String = Mid(indiceDispari, Val(Mid(c, 2, 1)) * 6 + 1, 6)
        '- determina la grandezza della prima colonna in base al valore delle cifre successive ogni set è lungo 6 cifre
        Dim bmp As Bitmap = New Bitmap(c.Length() * 20 + 0, 50)
        Dim g As Graphics
        g = Graphics.FromImage(bmp)
        'sfondo bianco
        g.FillRectangle(New SolidBrush(Color.White), 0, 0, (c.Length() * 20 + 0), 50)
        Dim Canvas1 As Pen = New Pen(Color.Black, 1)
        g.DrawLine(Canvas1, newPos, 0, newPos, 50)
        newPos = newPos + 2
        ' Linea dx ----------
        g.DrawLine(Canvas1, newPos, 0, newPos, 50)
        newPos = newPos + 2
        For i = 2 To 7
            ' sotto stringa in 7 caratteri partendo da una base calcolata con un valore letto nel codice barre
            If Mid(indice, i, 1) = "E" Then
                ' Converti is the code itself, so InStr returns where this character first appears
                ' in the code, and that position selects the seven-bit slice.
                t = Mid(BarrePari, (InStr(1, Converti, Mid(c, i, 1)) - 1) * 7 + 1, 7)
            Else
                t = Mid(BarreDispari, (InStr(1, Converti, Mid(c, i, 1)) - 1) * 7 + 1, 7)
            End If
            ' annerisce la linea corrispondente al valore estratto dalla stringa del codice barre
            ' se uno annerisce la barra
            For p = 1 To 7
                If Mid(t, p, 1) = "1" Then
                    g.DrawLine(Canvas1, newPos, 0, newPos, 40)
                End If
                ' incrementa la posizine iniziale  corrispondente al bit previsto per la riga
                newPos = newPos + 1
            Next p
        Next
        ' Inserisce la linea del centro
        newPos = newPos + 1
        g.DrawLine(Canvas1, newPos, 0, newPos, 50)
        newPos = newPos + 2
        g.DrawLine(Canvas1, newPos, 0, newPos, 50)
        newPos = newPos + 2
        For i = 8 To 13
            ' sotto stringa in 7 caratteri partendo da una base calcolata con un valore letto nel codice barre
            t = Mid(BarreDispari, (InStr(1, Converti, Mid(c, i, 1)) - 1) * 7 + 1, 7)
            ' annerisce la linea corrispondente al valore estratto dalla stringa del codice barre
            ' se zero annerisce la barra
            For p = 1 To 7
                If Mid(t, p, 1) = "0" Then
                    g.DrawLine(Canvas1, newPos, 0, newPos, 40)
                End If
                ' incrementa la posizine iniziale  corrispondente al bit previsto per la riga
                newPos = newPos + 1
            Next p
        Next
        ' linea a dx
        newPos = newPos + 1
        g.DrawLine(Canvas1, newPos, 0, newPos, 50)
        newPos = newPos + 2

        g.DrawLine(Canvas1, newPos, 0, newPos, 50)
        '-----------------------------------------------------------------------------------------------------
        Return bmp
    End Function

    ''' <summary>
    ''' Validates a 13-digit EAN code by its check digit, builds the 95-module bar pattern and draws
    ''' it, with its texts, into a new bitmap of the given size. a4 True gives the sheet label, with
    ''' code, description, price and optional logo placed according to the SetCodBar options; False
    ''' gives the single-label layout. Returns Nothing when a digit is not numeric or the check
    ''' digit does not match. XangoloSinistroModulo is advanced as the drawing x position.
    ''' </summary>
    Public Function EAN13(ByVal Ctrl As String, ByVal XangoloSinistroModulo As Integer, ByVal YangoloSinistroModulo As Integer, ByVal larghezzaCodiceBarre As Integer, ByVal altezzaModulo As Integer, ByVal HeaderText As String, ByVal PREZZO As String, ByVal codice As String, ByVal a4 As Boolean, ByVal ImpLarghezzaRettangolo As Integer, ByVal ImpAltezzaRettangolo As Integer)
        ' genera un codbar EAN 13 

        Dim LarghezzaModuloBarre As Integer
        LarghezzaModuloBarre = larghezzaCodiceBarre
        Dim AltezzaModuloBarre As Integer
        AltezzaModuloBarre = altezzaModulo
        Dim altezzaRettangolo As Integer
        altezzaRettangolo = altezzaModulo + 80
        Dim larghezzaRettangolo As Integer
        larghezzaRettangolo = larghezzaCodiceBarre + 150

        Dim InizioDati As Integer            ' la posizione oriz. ove iniziano i dati

        Dim spaziocodstdesc As Integer
        spaziocodstdesc = 0

        ' Extra downward shift of the bars in the sheet layout: 20 when both the description and
        ' code lines are shown, 10 with the description only, none otherwise.
        If SetCodBar.Default.Descrizione = True And SetCodBar.Default.codice = True Then
            spaziocodstdesc = 20


        ElseIf SetCodBar.Default.Descrizione = True And SetCodBar.Default.codice = False Then
            spaziocodstdesc = 10

        End If


        Dim x As Long
        x = XangoloSinistroModulo

        ' For each first digit, which of the next six digits use the odd (A) or the even (B)
        ' left-hand table.
        Dim EANLeftPar() As String = {"AAAAAA", "AABABB", "AABBAB", _
                                      "AABBBA", "ABAABB", "ABBAAB", _
                                      "ABBBAA", "ABABAB", "ABABBA", _
                                      "ABBABA"}
        Dim EANLeftDispari() As String = {"0001101", "0011001", "0010011", _
                                          "0111101", "0100011", "0110001", _
                                          "0101111", "0111011", "0110111", _
                                          "0001011"}
        Dim EANLeftPari() As String = {"0100111", "0110011", "0011011", _
                                       "0100001", "0011101", "0111001", _
                                       "0000101", "0010001", "0001001", _
                                       "0010111"}
        ' Right-hand patterns, each the bitwise complement of the matching EANLeftDispari entry.
        Dim EANRight() As String = {"1110010", "1100110", "1101100", _
                                    "1000010", "1011100", "1001110", _
                                    "1010000", "1000100", "1001000", _
                                    "1110100"}
        Dim Ctrl1 As String, t As String, t1 As String
        Dim codiceNum As String = Ctrl
        ' checks if numeric
        Dim i As Integer
        ' Check digit: the digits at even positions 2 to 12 are summed and tripled, then the odd
        ' positions 1 to 11 are added. For 1234567890128: (2+4+6+8+0+2) times 3 = 66, plus
        ' 1+3+5+7+9+1 = 26, gives 92, and 10 - 2 = 8 matches the last digit. Any non-digit leaves
        ' without a bitmap.
        For p As Integer = 12 To 2 Step -2
            t1 = Mid(codiceNum, p, 1)
            If t1 < "0" Or t1 > "9" Then GoTo Exit_
            i = i + Val(t1)
        Next p
        i = 3 * i
        For p As Integer = 11 To 1 Step -2
            t1 = Mid(codiceNum, p, 1)
            If t1 < "0" Or t1 > "9" Then GoTo Exit_
            i = i + Val(t1)
        Next p
        ' A remainder of 0 gives 10, which becomes check digit 0.
        i = 10 - (i Mod 10)
        If i = 10 Then i = 0
        ' A wrong check digit shows a message on every such call and returns Nothing.
        If Trim(Str(i)) <> Ctrl.Substring(Ctrl.Length - 1, 1) Then
            MsgBox("Il numero del codice è errato")
            GoTo Exit_
        End If
        ' The first digit is not drawn as bars; it only selects the A/B parity pattern, e.g. 1
        ' gives AABABB.
        Ctrl1 = EANLeftPar(Val(codiceNum.Substring(0, 1)))
        ' scompone il codice per carattere sostituendole letture
        codiceNum = Mid(codiceNum, 2, 11) & Trim(Str(i))
        Dim str_ As String
        ' Pattern assembly: start guard 101, six left digits of 7 modules each, centre 01010, six
        ' right digits and end 101, a total of 3 + 42 + 5 + 42 + 3 = 95 modules.
        str_ = "101"
        For p As Integer = 1 To 6
            t1 = Mid(codiceNum, p, 1)
            t = Mid(Ctrl1, p, 1)
            If t = "A" Then
                str_ = str_ & EANLeftDispari(Val(t1))
            ElseIf t = "B" Then
                str_ = str_ & EANLeftPari(Val(t1))
            End If
        Next p
        str_ = str_ & "01010"
        For p As Integer = 7 To 12
            t1 = Mid(codiceNum, p, 1)
            str_ = str_ & EANRight(Val(t1))
        Next p
        str_ = str_ & "101"


        ' rapporto fra la larghezza del codice e i 95 moduli dell'EAN 13
        Dim RapportoGrafica As Integer
        ' Units per module, rounded to an Integer: 100 / 95, 108 / 95 and 120 / 95 all give 1, so
        ' the bars span 95 units for any width passed up to 142.
        RapportoGrafica = larghezzaCodiceBarre / 95 '''' coordinata M
        ' Crea immagine
        Dim bmp As Bitmap = New Bitmap(ImpLarghezzaRettangolo, ImpAltezzaRettangolo)
        Dim g As Graphics
        ' The whole rectangle is painted white first, so the 0 modules drawn in white below blend
        ' into the background.
        g = Graphics.FromImage(bmp)
        ' Crea sfondo bianco.
        g.FillRectangle(New SolidBrush(Color.White), 0, 0, ImpLarghezzaRettangolo, ImpAltezzaRettangolo)
        Dim LineePenna As Pen
        Dim altobarra As Double


        ' ***************************************

        For i = 1 To Len(str_)
            ' Each module is a vertical line of width 1, white for 0 and black for 1.
            t1 = Mid(str_, i, 1)
            If t1 = "0" Then
                LineePenna = New Pen(Color.White, 1)

            ElseIf t1 = "1" Then
                LineePenna = New Pen(Color.Black, 1)

            End If

            ' Individua le sbarrettature alte del codice controlli sui bordi del codice barre
            If i = 1 Or i = 2 Or i = 3 Or i = 4 Or i = 46 Or i = 47 Or i = 48 Or i = 49 Or i = 50 Or i = 93 Or i = 94 Or i = 95 Then

                ' aumenta l'altezza della linea corrispondente al margine del codice barre
                altobarra = 1.65

            Else
                altobarra = 0
            End If
            ' Modules 1 to 4, 46 to 50 and 93 to 95 reach 1.65 lower, about two units after CInt:
            ' with a bar height of 30 and no text shift they end at 39 instead of 37. The sheet
            ' layout starts bars at y 15 plus the text shift, the single layout at a fixed 33.
            If a4 = True Then
                g.DrawLine(LineePenna, XangoloSinistroModulo, YangoloSinistroModulo + 15 + spaziocodstdesc, XangoloSinistroModulo, CInt(AltezzaModuloBarre + 7 + altobarra) + spaziocodstdesc)

            Else
                g.DrawLine(LineePenna, XangoloSinistroModulo, YangoloSinistroModulo + 15 + 18, XangoloSinistroModulo, CInt(AltezzaModuloBarre + 7 + 18 + altobarra))

            End If

            XangoloSinistroModulo = XangoloSinistroModulo + RapportoGrafica

        Next

        ' altobarra keeps the value of module 95, which is 1.65, so the text lines below it sit
        ' just under the longest bars.
        If a4 = True Then
            Dim inizializzatore As Short = 0
            ' Stampa le varie label a seconda del tipo di formato previsto
            If HeaderText.Length() <= 15 Then

                g.DrawString(HeaderText, New Font("Microsoft Sans Serif", 7, FontStyle.Bold, GraphicsUnit.Point), Brushes.Black, 0, 0)

            Else
                Dim posizSpazio As Short
                ' carattere spazio
                posizSpazio = InStr(10, HeaderText, Chr(32))
                If posizSpazio > 0 Then
                    Dim prstr As String
                    Dim scstr As String
                    prstr = HeaderText.Substring(0, posizSpazio - 1)
                    scstr = HeaderText.Substring(posizSpazio, HeaderText.Length - posizSpazio)

                    g.DrawString(prstr, New Font("Microsoft Sans Serif", 7, FontStyle.Bold, GraphicsUnit.Point), Brushes.Black, 0, 0)
                    g.DrawString(scstr, New Font("Microsoft Sans Serif", 7, FontStyle.Bold, GraphicsUnit.Point), Brushes.Black, 0, 10)
                    inizializzatore = 7

                Else
                    ' Without such a space only the first 15 characters are drawn.
                    g.DrawString(HeaderText.Substring(0, 15), New Font("Microsoft Sans Serif", 7, FontStyle.Bold, GraphicsUnit.Point), Brushes.Black, 0, 0)
                End If

            End If

            ' The code line is drawn only when a code is passed, which PrintDocument1 blanks when
            ' the codice option is off.
            If codice <> "" Then

                g.DrawString("cod. " & codice, New Font("Microsoft Sans Serif", 8, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, 0, 15 + inizializzatore)

            End If


            ' The 13-digit number under the bars, moved down together with the bars by
            ' spaziocodstdesc.
            g.DrawString(Ctrl, New Font("Microsoft Sans Serif", 8, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, 9, altezzaModulo + 5 + altobarra + 2 + spaziocodstdesc)

            ' Without a logo the price goes under the number; with one it is drawn larger to the
            ' right of the bars, below the logo.
            If PREZZO <> "" And SetCodBar.Default.logo = False Then
                g.DrawString("Pr.€." & PREZZO, New Font("Microsoft Sans Serif", 8, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, 9, altezzaModulo + 5 + altobarra + 15 + spaziocodstdesc)
            End If

            ' The logo is read from the saved path on every call and placed in the top-right
            ' corner at its own pixel size.
            If SetCodBar.Default.logo = True And SetCodBar.Default.logoeventuale <> "" Then
                Dim SingleImg As Bitmap = New Bitmap(SetCodBar.Default.logoeventuale)
                g.DrawImage(SingleImg, ImpLarghezzaRettangolo - (SingleImg.Width + 2), 0, SingleImg.Width, SingleImg.Height)
                If PREZZO <> "" Then
                    g.DrawString("Pr.€." & PREZZO, New Font("Microsoft Sans Serif", 10, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, larghezzaCodiceBarre + 5, SingleImg.Height + 10)
                End If

            End If

        Else
            ' Stap a4 = False
            If HeaderText.Length() <= 25 Then

                ' Single-label layout: headers of up to 25 characters take one line; longer ones
                ' split at the first space from the 15th character, and with no such space no
                ' header is drawn.
                g.DrawString(HeaderText, New Font("Microsoft Sans Serif", 9, FontStyle.Bold, GraphicsUnit.Point), Brushes.Black, 0, 0)

            Else

                Dim posizSpazio As Short
                ' carattere spazio
                posizSpazio = InStr(15, HeaderText, Chr(32))
                If posizSpazio > 0 Then
                    Dim prstr As String
                    Dim scstr As String
                    prstr = HeaderText.Substring(0, posizSpazio - 1)
                    scstr = HeaderText.Substring(posizSpazio, HeaderText.Length - posizSpazio)

                    g.DrawString(prstr, New Font("Microsoft Sans Serif", 9, FontStyle.Bold, GraphicsUnit.Point), Brushes.Black, 0, 0)
                    g.DrawString(scstr, New Font("Microsoft Sans Serif", 9, FontStyle.Bold, GraphicsUnit.Point), Brushes.Black, 0, 15)


                End If

            End If

            g.DrawString(Ctrl, New Font("Microsoft Sans Serif", 8, FontStyle.Regular, GraphicsUnit.Point), Brushes.Black, 18, altezzaModulo + 5 + 18 + altobarra + 2)
            ' The price is drawn large to the right of the bar area, around its vertical middle;
            ' this layout does not consult the prezzo option.
            g.DrawString("€." & PREZZO, New Font("Microsoft Sans Serif", 20, FontStyle.Bold, GraphicsUnit.Point), Brushes.Black, 0 + larghezzaCodiceBarre, CInt(altezzaModulo / 2) + altobarra + 2 + 10)


        End If
        Return bmp
' Target of every validation failure; the function ends without setting a return value, so callers
' receive Nothing.
Exit_:
        Exit Function

    End Function


    ''' <summary>
    ''' Shared by the four margin boxes when they lose focus: non-numeric text becomes 10 and a
    ''' negative value becomes 2, so later numeric conversions of the margins get a number.
    ''' </summary>
    Private Sub TxtSx_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSup.LostFocus, TxtSx.LostFocus, TxtInf.LostFocus, TxtDx.LostFocus
        If Not IsNumeric(sender.text) Then
            sender.text = 10
        End If
        If IsNumeric(sender.text) Then
            If CInt(sender.text) < 0 Then
                sender.text = 2
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the start position a number from 1 to 72, falling back to 1.
    ''' </summary>
    Private Sub ComboBox3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.LostFocus
        If Not IsNumeric(ComboBox3.Text) Then
            ComboBox3.Text = "1"
            Exit Sub
        End If
        If CInt(ComboBox3.Text) < 1 Then
            ComboBox3.Text = "1"
            Exit Sub
        End If
        If CInt(ComboBox3.Text) > 72 Then
            ComboBox3.Text = "1"
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Removes every selected row of ListView2. SelectedIndices shrinks after each RemoveAt, so z -
    ''' pp is always 0 and each pass removes whichever selected row is now first; the loop bound
    ''' stays the original selection count.
    ''' </summary>
    Private Sub ELIMINA_ARTICOLO_DA_LISTA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Elimina dalla lista dei codici da stampare i codici selezionati
        Dim pp As Short
        Dim z As Short

        If ListView2.Items.Count = 0 Then Exit Sub

        If ListView2.SelectedIndices.Count = 0 Then Exit Sub

        ' pp imposta il valore dello spostamento tra gli indice via via che gli elementi diminuiscono 
        pp = 0
        For z = 0 To ListView2.SelectedIndices.Count - 1
            ListView2.Items.RemoveAt(ListView2.SelectedIndices(z - pp))
            pp = pp + 1
        Next

    End Sub

    ''' <summary>
    ''' Restores the default 110 by 60 label and the small barcode, shows them in TextBox8 and
    ''' TextBox7, and saves them at once.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        ' Ripristina il formato di Default
        SetCodBar.Default.larghezza = 110
        SetCodBar.Default.altezza = 60
        TextBox8.Text = SetCodBar.Default.larghezza
        TextBox7.Text = SetCodBar.Default.altezza
        RadioButton3.Checked = True
        RadioButton4.Checked = False
        SetCodBar.Default.CodBarPiccolo = True



        ' la macchina stampa è di 110 - 60
        SetCodBar.Default.Save()

    End Sub

    ''' <summary>
    ''' Validates and saves the custom label size together with the barcode size choice, sheet mode,
    ''' margins and spacing.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Inserisce le Dimensioni personalizzate del riquadro dei Codici

        Dim larg As Integer
        Dim altez As Integer

        ' Imposta le grandezze massime ammesse dalla stampante in uso 

        If Not IsNumeric(TextBox5.Text) Or Not IsNumeric(TextBox6.Text) Then
            MsgBox("Attenzione, occorre inserire dei valori numerici.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        larg = 400 ' 384
        altez = 180 '161

        ' A width over 400 or a height over 180 is refused, and nothing is saved.
        If CInt(TextBox5.Text) > larg Or CInt(TextBox6.Text) > altez Then
            MsgBox("Attenzione i valori massimi da inserire sono: Larghezza " & larg & "Altezza " & altez, vbInformation)
            Exit Sub

        End If

        If RadioButton3.Checked = True Then
            SetCodBar.Default.CodBarPiccolo = True
        Else
            SetCodBar.Default.CodBarPiccolo = False
        End If

        SetCodBar.Default.altezza = TextBox6.Text
        SetCodBar.Default.larghezza = TextBox5.Text

        ' The same fields as in Button6, all saved by the single Save below.
        Dim sa As SetCodBar = SetCodBar.Default
        If RadioButton1.Checked = True Then
            sa.A4 = True
        Else
            sa.A4 = False
        End If

        sa.margDx = TxtDx.Text
        sa.margSx = TxtSx.Text
        sa.margUp = TxtSup.Text
        sa.margInf = TxtInf.Text
        sa.spaziovert = TextBox3.Text
        sa.spaziooriz = TextBox4.Text
        sa = Nothing


        SetCodBar.Default.Save()

    End Sub

    ''' <summary>
    ''' Lets the user pick a logo image, shows it zoomed, copies it into a local folder and a codbar
    ''' subfolder, and saves the path of the subfolder copy as logoeventuale for EAN13 to load.
    ''' </summary>
    Private Sub PicTouch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicTouch.Click
        ' inserisce l'immagine del logo

        Dim img As String
        Dim nomefile As String
        Dim percorso As String
        Dim percorsi As String
        Dim dir As String

        OpenImg.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyPictures
        OpenImg.ShowDialog()
        img = OpenImg.FileName
        ' Any name that is not an existing file ends the handler before anything is copied.
        If System.IO.File.Exists(img) = False Then
            Exit Sub
        End If
        ' sender is late-bound here; both callers pass PicTouch, so it is always the PictureBox.
        sender.SizeMode = PictureBoxSizeMode.Zoom
        sender.Image = Bitmap.FromFile(img)

        percorso = "C:\Immagini" ' dove deve essere salvato il file
        percorsi = "C:\Immagini" ' la cartella del programma

        If IO.Directory.Exists(percorsi) = False Then
            IO.Directory.CreateDirectory(percorsi)
        End If
        If IO.Directory.Exists(percorso) = False Then
            IO.Directory.CreateDirectory(percorsi)
        End If


        ' Taglia il percorso del file
        nomefile = IO.Path.GetFileName(img)


        ' cancella l'immagine     Stesso discorso dell'elimina record, prima elimina immagine se esiste poi salva
        If IO.File.Exists(percorso & "\" & nomefile) = True Then
            ' File.Copy does not overwrite, so an existing file with the same name is deleted
            ' first.
            System.IO.File.Delete(percorso & "\" & nomefile)
        End If

        ' Copia il file selezionato
        System.IO.File.Copy(img, percorso & "\" & nomefile)

        ' copia anche nell'altra cartella per sicurezza

        If IO.File.Exists(percorsi & "\" & nomefile) = True Then
            System.IO.File.Delete(percorsi & "\" & nomefile)
        End If
        System.IO.File.Copy(img, percorsi & "\" & nomefile)


        ' ***************************************************************************************

        ' copia dell'immagine per uso locale
        dir = System.IO.Path.Combine(percorsi, "codbar")

        If IO.Directory.Exists(dir) = False Then
            IO.Directory.CreateDirectory(dir)
        End If

        ' An error while replacing the subfolder copy is ignored, and its path is still saved
        ' below.
        Try

            If IO.File.Exists(dir & "\" & nomefile) = True Then
                IO.File.Delete(dir & "\" & nomefile)
            End If
            IO.File.Copy(img, dir & "\" & nomefile)
        Catch ex As Exception
            Exit Try
        End Try


        ' caricaImpostazioniIniziali reloads the preview from this path only if the file exists.
        SetCodBar.Default.logoeventuale = dir & "\" & nomefile
        SetCodBar.Default.Save()

    End Sub

    ''' <summary>
    ''' Opens the same logo picker as clicking the preview.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        PicTouch_Click(PicTouch, e)
    End Sub

    ''' <summary>
    ''' Each label option check box stores its state and saves immediately; EAN13 and PrintDocument1
    ''' read these values at print time.
    ''' </summary>
    Private Sub CheckBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.Click
        If CheckBox3.Checked = True Then
            SetCodBar.Default.logo = True
        Else
            SetCodBar.Default.logo = False
        End If
        SetCodBar.Default.Save()
    End Sub

    Private Sub CheckBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.Click
        If CheckBox4.Checked = True Then
            SetCodBar.Default.Descrizione = True
        Else
            SetCodBar.Default.Descrizione = False
        End If
        SetCodBar.Default.Save()
    End Sub

    Private Sub CheckBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox5.Click
        If CheckBox5.Checked = True Then
            SetCodBar.Default.codice = True
        Else
            SetCodBar.Default.codice = False
        End If
        SetCodBar.Default.Save()
    End Sub

    Private Sub CheckBox6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox6.Click
        If CheckBox6.Checked = True Then
            SetCodBar.Default.prezzo = True
        Else
            SetCodBar.Default.prezzo = False
        End If
        SetCodBar.Default.Save()
    End Sub

    ''' <summary>
    ''' Empty handler; TxtSx is checked only when it loses focus.
    ''' </summary>
    Private Sub TxtSx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtSx.TextChanged

    End Sub

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub TxtDx_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDx.TextChanged

    End Sub
End Class
