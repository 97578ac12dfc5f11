Imports System.Windows.Forms

''' <summary>
''' Wraps a ListView and fills it from a DataTable. The settings below are only stored in fields;
''' they reach the control on the next Show(), which rebuilds every column and row.
''' </summary>
Public Class DataListView
    Private DListV As ListView
    Private DTable As DataTable
    Private GridValue As Boolean = True
    Private Multisel As Boolean = False
    Private check As Boolean = False
    Private HidePrimaColumn As Boolean = True
    Private colore As Color = SetStyle.Default.ColorListView
    Private AlternColorBackColorA As Color = Color.White
    Private AlternColorForeColorA As Color = Color.Black
    Private AlternColorBackColorB As Color = Color.White
    Private AlternColorForeColorB As Color = Color.Black
    Private AutosizeCtrl As Boolean = False
    Private styleColumnautosize As ColumnHeaderAutoResizeStyle = ColumnHeaderAutoResizeStyle.None
    Private DimensioneFonteCarattere As Single
    Private _Ordine As System.Windows.Forms.SortOrder = SortOrder.None

    Private Structure StrColonna
        Public Nome As String
        Public index As Short
        Public width As Integer
        Public alignement As HorizontalAlignment
    End Structure
    ''' <summary>
    ''' Holds indices 0 to 20. A Colonna above 20 in the width overload of NomeColonna throws before
    ''' the column is changed, and the catch shows the message.
    ''' </summary>
    Private MColonne(20) As StrColonna

    Public Sub New(ByVal DTbl As DataTable, ByVal CtrlListview As System.Windows.Forms.Control)
        ' The control passed in must be a ListView. Any other control makes this assignment throw
        ' an InvalidCastException.
        DListV = CtrlListview
        DListV.View = View.Details
        DTable = DTbl
    End Sub
    Public Sub New(ByVal SqlList As String, ByVal CtrlListview As System.Windows.Forms.Control)
        DListV = CtrlListview
        DListV.View = View.Details
        DTable = Generale.Dbase.DatasetOpen(SqlList)
    End Sub
    Public Property Ordina() As System.Windows.Forms.SortOrder
        Get
            Return _Ordine
        End Get
        Set(ByVal value As System.Windows.Forms.SortOrder)
            _Ordine = value
        End Set
    End Property
    ''' <summary>
    ''' Setta o ritorna la visualizzazione delle grigle
    ''' </summary>
    ''' <value>True Grglie visibili, False grilgie non impostate</value>
    Public Property Griglia() As Boolean
        Get
            Return GridValue
        End Get
        Set(ByVal value As Boolean)
            GridValue = value
        End Set
    End Property
    ''' <summary>
    ''' Imposta o ritorna se la listview visualizza o non visualizza le checkbox
    ''' </summary>
    ''' <value>1 = visualizza checkox , 0 = non visualizzare checkbox</value>
    Public Property Checked() As Boolean
        Get
            Return check
        End Get
        Set(ByVal value As Boolean)
            check = value
        End Set
    End Property
    ''' <summary>
    ''' Imposta o ritorna la possibilità di multi selezionare una listview
    ''' </summary>
    ''' <value>1 = true possibilità, 0 = false possibilità</value>
    Public Property MultiSelect() As Boolean
        Get
            Return Multisel
        End Get
        Set(ByVal value As Boolean)
            Multisel = value
        End Set
    End Property
    ''' <summary>
    ''' Setta il colore di fondo della listview
    ''' </summary>
    ''' <value>Color</value>
    Public Property BackColor() As Color
        Get
            ' The getter reads the control, while the setter only stores the colour for Show().
            ' Reading right after setting returns the old colour until Show() runs.
            Return DListV.BackColor
        End Get
        Set(ByVal value As Color)
            colore = value
        End Set
    End Property
    ''' <summary>
    ''' Permette il show o Hide della prima colonna che in genere è l'Id
    ''' </summary>
    ''' <value>True = nascosta, False = visibile</value>
    Public Property HideID() As Boolean
        Get
            Return HidePrimaColumn
        End Get
        Set(ByVal value As Boolean)
            HidePrimaColumn = value
        End Set
    End Property
    ''' <summary>
    ''' Imposta il colore di sfondo caso A (RIPETERE caso B in caso di multicella)
    ''' </summary>
    Public WriteOnly Property SetAlternateRowBackColorA() As Color
        Set(ByVal value As Color)
            AlternColorBackColorA = value
        End Set
    End Property
    ''' <summary>
    ''' Imposta il colore di sfondo del testo caso A (RIPETERE caso B in caso di multicella)
    ''' </summary>
    Public WriteOnly Property SetAlternateRowForeColorA() As Color
        Set(ByVal value As Color)
            AlternColorForeColorA = value
        End Set
    End Property
    ''' <summary>
    ''' Imposta il colore di sfondo caso B (RIPETERE caso A in caso di multicella)
    ''' </summary>
    Public WriteOnly Property SetAlternateRowBackColorB() As Color
        Set(ByVal value As Color)
            AlternColorBackColorB = value
        End Set
    End Property
    ''' <summary>
    ''' Imposta il colore di sfondo del testo caso B (RIPETERE caso A in caso di multicella)
    ''' </summary>
    Public WriteOnly Property SetAlternateRowForeColorB() As Color
        Set(ByVal value As Color)
            AlternColorForeColorB = value
        End Set
    End Property
    ''' <summary>
    ''' Adatta la larghezza del controllo alla somma delle larghezze delle colonne
    ''' </summary>
    Public WriteOnly Property AutosizeControl() As Boolean
        Set(ByVal value As Boolean)
            AutosizeCtrl = value
        End Set
    End Property
    ''' <summary>
    ''' Imposta la possibilità di ridmensionare la colonna e su quale parametro
    ''' </summary>
    Public WriteOnly Property AutosizeColStyle() As ColumnHeaderAutoResizeStyle
        Set(ByVal value As ColumnHeaderAutoResizeStyle)
            styleColumnautosize = value
        End Set
    End Property
    ''' <summary>
    ''' Imposta la dimesione e ritorna quella corrente della carattere in uso
    ''' </summary>
    Public Property FontText() As Single
        Get
            ' Reads the live control size, so a font set elsewhere is reported too.
            DimensioneFonteCarattere = DListV.Font.Size
            Return DimensioneFonteCarattere
        End Get
        Set(ByVal value As Single)
            DimensioneFonteCarattere = value
            ' Always switches the family to Arial, whatever font the control had.
            Dim nuovoFont = New Font("Arial", value)
            DListV.Font = nuovoFont
        End Set
    End Property
    ''' <summary>
    ''' Iserisce il nome della colonna
    ''' </summary>
    ''' <param name="Colonna">Numero di colonna</param>
    ''' <param name="Nome">Denominazione colonne</param>
    Public Sub NomeColonna(ByVal Colonna As Short, ByVal Nome As String)
        Try
            DListV.Columns(Colonna).Text = Nome
            ' Columns exist only after Show(). Before that, or with an index out of range, the
            ' exception is caught and shown in a message box instead of being raised.
            If AutosizeCtrl Then RidimensionaControllo()
        Catch ex As System.InvalidOperationException
            MessageBox.Show(ex.Message, "Attenzione!!!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione!!!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Inserisce il nome delle colonne
    ''' </summary>
    ''' <param name="Colonna">Numero di colonna</param>
    ''' <param name="Nome">Denominazione colonne</param>
    ''' <param name="width">Larghezza della colonna in pixel</param>
    ''' <param name="allineamento">Indica l'allineamento della colonna</param>
    Public Sub NomeColonna(ByVal Colonna As Short, ByVal Nome As String, ByVal width As Integer, ByVal allineamento As HorizontalAlignment)
        Try
            With MColonne(Colonna)
                .index = Colonna
                .Nome = Nome
                .width = width
                .alignement = allineamento
            End With
            DListV.Columns(Colonna).Text = Nome
            DListV.Columns(Colonna).Width = width
            DListV.Columns(Colonna).TextAlign = allineamento
            If AutosizeCtrl Then RidimensionaControllo()
        Catch ex As System.InvalidOperationException
            MessageBox.Show(ex.Message, "Attenzione!!!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione!!!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Inserisce il nome delle colonne
    ''' </summary>
    ''' <param name="Colonna">Numero di colonna</param>
    ''' <param name="Nome">Denominazione colonne</param>
    ''' <param name="allineamento">Indica l'allineamento della colonna</param>
    Public Sub NomeColonna(ByVal Colonna As Short, ByVal Nome As String, ByVal allineamento As HorizontalAlignment)
        Try
            DListV.Columns(Colonna).Text = Nome
            DListV.Columns(Colonna).TextAlign = allineamento
            If AutosizeCtrl Then RidimensionaControllo()
        Catch ex As System.InvalidOperationException
            MessageBox.Show(ex.Message, "Attenzione!!!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione!!!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Permette il ritorno del valore della cella
    ''' </summary>
    ''' <param name="Riga">Riga della cella</param>
    ''' <param name="Colonna">Colonna della cella</param>
    ''' <returns> Ritorna oggetto</returns>
    Public Function ValoreCella(ByVal Riga As Short, ByVal Colonna As Short)
        If DListV.Items.Count = 0 Then
            Return ""
        Else
            ' Riga is 1-based and is clamped to the existing rows; Colonna is 0-based and is
            ' clamped to the existing columns. With 5 rows, Riga 9 reads row 5 and Riga 0 reads
            ' row 1. An empty list returns "".
            If Riga > DListV.Items.Count Then Riga = DListV.Items.Count
            If Riga < 1 Then Riga = 1
            If Colonna < 0 Then Colonna = 0
            If Colonna > DListV.Columns.Count - 1 Then Colonna = DListV.Columns.Count - 1
            ValoreCella = DListV.Items(Riga - 1).SubItems(Colonna).Text
        End If
    End Function
    ''' <summary>
    ''' Ritorna l'item
    ''' </summary>
    ''' <param name="Riga">Riga della listview</param>
    ''' <returns>Ritorna l'item</returns>
    Public Function Item(ByVal Riga As Short)
        ' Returns "" on an empty list and a ListViewItem otherwise, so callers must check the
        ' type.
        If DListV.Items.Count = 0 Then
            Return ""
        Else
            If Riga > DListV.Items.Count Then Riga = DListV.Items.Count
            If Riga < 1 Then Riga = 1
            Item = DListV.Items(Riga - 1)
        End If
    End Function
    ''' <summary>
    ''' "Ritorna valore valido DEL ID della riga (non il valore di colonna impostato
    '''  come ID (che può essere e cmq è compreso nella listview stessa) 
    ''' </summary>
    ''' <param name="Riga">Riga della cella</param>
    ''' <returns>Oggetto contenente il contenuto del campo</returns>
    Public Function ItemID(ByVal Riga As Short)
        If DListV.Items.Count = 0 Then
            Return ""
        Else
            If Riga > DListV.Items.Count Then Riga = DListV.Items.Count
            If Riga < 1 Then Riga = 1
            ' Reads the first column's text, which is kept even when HideID hides that column.
            ' Non-numeric text gives 0, but an empty list gives "" instead. CInt rounds, so "2.5"
            ' gives 2.
            If (IsNumeric(DListV.Items(Riga - 1).Text)) Then
                ItemID = CInt(DListV.Items(Riga - 1).Text)
            Else
                ItemID = 0
            End If
        End If
    End Function
    ''' <summary>
    ''' Ritorna il numero delle colonne
    ''' </summary>
    ''' <returns>Ritorna intero</returns>
    Public Function Righecount()
        ' CShort throws an OverflowException above 32767.
        Righecount = CShort(DListV.Columns.Count)
    End Function
    ''' <summary>
    ''' Ritorna il numero delle righe
    ''' </summary>
    ''' <returns>Ritorna intero</returns>
    Public Function ColonneCount()
        ColonneCount = CShort(DListV.Items.Count)
    End Function
    ''' <summary>
    ''' Carica nella listview i dati della datatable
    ''' </summary>
    Public Sub Show()
        Dim strd As String
        Dim drRiga As DataRow
        Dim StrMatRtx() As String
        Dim i As Short
        Dim x As Short
        Dim cColonne As ColumnHeader
        Dim ColoreRiga As Boolean
        With DListV
            ' Clearing first lets Show() be called again without duplicating columns or rows.
            .Columns.Clear()
            .Items.Clear()
            .GridLines = GridValue : .MultiSelect = Multisel : .Sorting = _Ordine : .FullRowSelect = True
            .CheckBoxes = check : .AllowColumnReorder = True : .BackColor = colore : .Scrollable = True
            .AutoResizeColumns(styleColumnautosize)
        End With
        ColoreRiga = False
        For i = 0 To DTable.Columns.Count - 1
            strd = DTable.Columns.Item(i).ColumnName.ToString.Trim() & " "
            cColonne = New System.Windows.Forms.ColumnHeader()
            cColonne.Text = strd
            ' A zero-width column stays in Columns, and its value stays in each item's Text, where
            ' ItemID reads it.
            If HidePrimaColumn And i = 0 Then cColonne.Width = 0
            DListV.Columns.Add(cColonne)
        Next
        ' ReDim takes the upper index, so the array has Columns.Count + 1 slots; only 0 to Count -
        ' 1 are filled per row.
        ReDim StrMatRtx(DTable.Columns.Count)
        x = 0
        For Each drRiga In DTable.Rows
            For i = 0 To DTable.Columns.Count - 1
                ' DBNull becomes an empty string; any other value is converted to text and
                ' trimmed.
                If IsDBNull(drRiga(i)) Then
                    StrMatRtx(i) = ""
                Else
                    StrMatRtx(i) = drRiga(i)
                    StrMatRtx(i) = StrMatRtx(i).Trim
                End If
            Next
            Dim ValoreRiga As New System.Windows.Forms.ListViewItem(StrMatRtx)
            DListV.Items.Add(ValoreRiga)
        Next
        ' Colours are applied once every row is loaded, in display order, because a sorted list
        ' places each new item at its sorted position.
        For x = 0 To DListV.Items.Count - 1
            ' Even rows (0, 2, 4…) take colour A and odd rows take colour B. A back colour left at
            ' White counts as unset, so that row keeps the list colours and its fore colour is not
            ' applied either.
            If AlternColorBackColorA <> Color.White And ColoreRiga = False Then
                DListV.Items(x).BackColor = AlternColorBackColorA
                DListV.Items(x).ForeColor = AlternColorForeColorA
            End If
            If AlternColorBackColorB <> Color.White And ColoreRiga = True Then
                DListV.Items(x).BackColor = AlternColorBackColorB
                DListV.Items(x).ForeColor = AlternColorForeColorB
            End If

            If ColoreRiga = False Then
                ColoreRiga = True
            Else
                ColoreRiga = False
            End If
        Next
        ' Runs after the rows are loaded so the content can be measured. It starts at column 1
        ' when HideID is set, so the hidden column keeps width 0.
        If styleColumnautosize <> ColumnHeaderAutoResizeStyle.None Then RidimensionaColonne()
        ' Runs last because it sums the final column widths.
        If AutosizeCtrl Then RidimensionaControllo()
    End Sub
    Private Sub RidimensionaColonne()
        Dim PrimaColonna As Int16 = 0
        If HidePrimaColumn Then PrimaColonna = 1
        For i As Short = PrimaColonna To DListV.Columns.Count - 1
            DListV.Columns(i).AutoResize(styleColumnautosize)
        Next
    End Sub
    Private Sub RidimensionaControllo()
        Dim totalCtrlWidth As Integer = 0
        For i As Short = 0 To DListV.Columns.Count - 1
            totalCtrlWidth += DListV.Columns(i).Width
        Next
        ' Example: columns of 0, 120 and 80 pixels give a control width of 225.
        DListV.Width = totalCtrlWidth + 25
    End Sub

End Class
