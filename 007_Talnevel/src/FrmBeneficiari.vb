''' <summary>
''' A dialog for maintaining payee names and accounting categories. Payee names live in a text file
''' under AppPath: they are read, sorted and listed, and deleting one rewrites the file without the
''' selected line. Categories and sub-categories come from the shared ClsPrimaNota object. Deleting
''' either first looks for notes that still reference it. If any exist, FrmVediNote is shown so they
''' can be changed, and the delete goes ahead only when that dialog reports a modification. The
''' constructor's form type chooses which tab is filled on Load, and clicking a tab reloads that
''' tab's list.
''' </summary>
Public Class FrmBeneficiari

    ''' <summary>
    ''' Set by the constructor and read once on Load to choose the starting tab and list.
    ''' </summary>
    Private _TipoForm As EnuTipoForm
    Private _primanota As ClsPrimaNota
    ''' <summary>
    ''' Payee lines in sorted order, so that index i here is also row i of ListView1; deletion
    ''' depends on this match.
    ''' </summary>
    Private Beneficiari() As String
    ''' <summary>
    ''' Maps each ListView2 row to its category ID. It is rebuilt by every call to caricaCategorie
    ''' and read by both category handlers.
    ''' </summary>
    Private _IDCatego() As Integer

    Private Sub FrmBeneficiari_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The enum values 0 and 1 match the tab indices used in TabControl1_Click.
        Select Case _TipoForm
            Case EnuTipoForm.Beneficiari
                'Carico Lista Beneficiari
                CaricaBeneficiari()
            Case EnuTipoForm.Categorie
                ' Switching to the categories tab before loading keeps the visible tab in step
                ' with the list being filled.
                TabControl1.SelectedIndex = 1
                caricaCategorie()
        End Select
    End Sub


    ''' <summary>
    ''' The fields are stored before InitializeComponent, so they are already set when the Load
    ''' handler runs.
    ''' </summary>
    Public Sub New(ByVal tipoform As EnuTipoForm, ByRef Primanota As ClsPrimaNota)

        'Primanota 
        _TipoForm = tipoform
        _primanota = Primanota

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub

    Private Sub CaricaBeneficiari()
        Dim litem As System.Windows.Forms.ListViewItem
        Dim SubLItems(0) As String
        Dim i As Int16
        ' The whole file is read again on every call, so any earlier rewrite of the file is always
        ' picked up.
        Beneficiari = System.IO.File.ReadAllLines(AppPath & "\PrimaNota\Beneficiari.csb", System.Text.Encoding.UTF8)
        ' Sorting before filling the list keeps row numbers aligned with array indices, which
        ' EliminaBeneficiari_Click uses to remove the right line.
        Array.Sort(Beneficiari)
        ListView1.Items.Clear()
        For i = 0 To Beneficiari.Length - 1
            SubLItems(0) = Beneficiari(i)
            litem = New System.Windows.Forms.ListViewItem(SubLItems)
            ListView1.Items.Add(litem)
        Next
    End Sub

    Private Sub caricaCategorie()
        Dim Groups As Int16
        Dim litem As System.Windows.Forms.ListViewItem
        Dim SubLItems(0) As String
        Dim i As Int16

        Groups = 0
        ListView2.Items.Clear()
        ' A local array is filled first and only assigned to _IDCatego after the loop.
        Dim IDCatego(_primanota.Categorie_Count - 1) As Integer

        For i = 0 To _primanota.Categorie_Count - 1
            SubLItems(0) = _primanota.Categorie_Item(i).Descrizione
            litem = New System.Windows.Forms.ListViewItem(SubLItems)
            ' Income categories go into group 0 and all others into group 1. ListView2 must
            ' therefore already define groups at index 0 and 1.
            If _primanota.Categorie_Item(i).Entrata = True Then
                Groups = 0
            Else
                Groups = 1
            End If
            ' The ID is kept by row position, not by description, so duplicate descriptions still
            ' resolve to separate IDs. For example, IDs 7 and 3 loaded in that order give rows 0
            ' and 1, and selecting row 1 yields ID 3.
            IDCatego(i) = _primanota.Categorie_Item(i).ID
            'AGGIUNGO ALLA LISTVIEW
            ListView2.Items.Add(litem)
            'Le Inscerisco nel Rispettivo Gruppo
            ListView2.Groups.Item(Groups).Items.Add(litem)
        Next
        _IDCatego = IDCatego
    End Sub

    Private Sub EliminaBeneficiari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim NomeBeneficiario As String
        ' With no selection there is nothing to remove and the file is left untouched.
        If ListView1.SelectedIndices.Count = 0 Then Exit Sub

        'Salvo il nome del beneficiario
        Dim row As Int16
        row = ListView1.SelectedIndices.Item(0)
        ' The upper bound Length-2 gives one slot fewer than the current payee count. For example,
        ' 5 payees give a 4-element array.
        Dim TempBeneficiari(Beneficiari.Length - 2) As String
        Dim TempIndex As Int16

        NomeBeneficiario = ListView1.Items.Item(row).SubItems.Item(0).Text
        TempIndex = 0
        'Lo Elimino Dall'Array
        Dim i As Int16

        ' Copies every line except the selected one, in sorted order. With row 2 of 5, indices 0,
        ' 1, 3 and 4 are copied into slots 0 to 3.
        For i = 0 To Beneficiari.Length - 1
            ' Only the line at the selected row is left out.
            If i <> row Then
                TempBeneficiari(TempIndex) = Beneficiari(i)
                TempIndex = TempIndex + 1
            End If
        Next

        'Salvo e Carico la Lista
        System.IO.File.WriteAllLines(AppPath & "\PrimaNota\Beneficiari.csb", TempBeneficiari)
        ' Reloading re-reads the file, so the list and the Beneficiari array again match the file
        ' on disk.
        CaricaBeneficiari()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

#Region "Genaerici"
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        ' The same loaders as Load are used, so each tab click discards the old list and rebuilds
        ' it from its source.
        Select Case Me.TabControl1.SelectedIndex
            Case 0
                CaricaBeneficiari()
            Case 1
                caricaCategorie()
        End Select
    End Sub
#End Region

#Region "Codice x Gestione SottoCategorie"
    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged
        Dim litem As System.Windows.Forms.ListViewItem
        Dim SubLItems(1) As String
        Dim i As Int16
        Dim IndexCategoria As Int16
        Dim idCAtego As Integer
        If ListView2.SelectedIndices.Count = 0 Then Exit Sub

        IndexCategoria = ListView2.SelectedIndices.Item(0)

        ' The selected row is turned into a category ID through the mapping built by
        ' caricaCategorie.
        idCAtego = _IDCatego(IndexCategoria)

        ListView3.Items.Clear()

        ' Shows only sub-categories whose parent ID equals the selected category's ID. Column 0
        ' holds the sub-category ID as text, and the delete handler parses it back.
        For i = 0 To _primanota.SottoCategorie_Count - 1
            If _primanota.SottoCategorie_Item(i).IDCatego = idCAtego Then

                SubLItems(0) = _primanota.SottoCategorie_Item(i).ID
                SubLItems(1) = _primanota.SottoCategorie_Item(i).Descrizione
                litem = New System.Windows.Forms.ListViewItem(SubLItems)
                'AGGIUNGO ALLA LISTVIEW
                ListView3.Items.Add(litem)
            End If
        Next


    End Sub

    Private Sub Elimina_Sottocategoria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim NonPossoEliminare As Boolean
        Dim idSottoCatego As Integer

        If ListView3.SelectedIndices.Count = 0 Then Exit Sub

        'Verifico se sono presenti note con la sottocategoria
        idSottoCatego = CInt(ListView3.Items.Item(ListView3.SelectedIndices(0)).SubItems.Item(0).Text)
        NonPossoEliminare = VerificaNoteWithSottoCatego(idSottoCatego)

        ' The check returns True when no note uses the sub-category, or when the notes dialog
        ' reports a change. Only then is the sub-category deleted.
        If NonPossoEliminare = False Then
            MsgBox("Impossibile Eliminare l'Elemento Selezionato", MsgBoxStyle.Information)
            Exit Sub
        Else
            _primanota.SottoCategorie_Delete(idSottoCatego)
            'Ricarico le SottoCategorie
            ListView2_SelectedIndexChanged(ListView2, Nothing)
        End If
    End Sub
#End Region

#Region "Codice x Gestione Categorie"
    Private Sub Elimina_Categoria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim NonPossoEliminare As Boolean
        Dim idcatego As Integer
        Dim IndexCategoria As Int16
        If ListView2.SelectedIndices.Count = 0 Then Exit Sub

        IndexCategoria = ListView2.SelectedIndices.Item(0)

        ' The category ID comes from the row-to-ID mapping, as in the sub-category view.
        idcatego = _IDCatego(IndexCategoria)

        'Verifico se sono presenti note con la categoria
        NonPossoEliminare = VerificaNoteWithCatego(idcatego)

        If NonPossoEliminare = False Then
            MsgBox("Impossibile Eliminare l'Elemento Selezionato", MsgBoxStyle.Information)
            Exit Sub
        Else
            _primanota.Categorie_Delete(idcatego)
            'Ricarico le categorie
            caricaCategorie()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Returns True when no note carries the sub-category ID. Otherwise it lists the matching notes
    ''' in FrmVediNote and returns that dialog's modificato flag once the dialog closes.
    ''' </summary>
    Private Function VerificaNoteWithSottoCatego(ByVal IDSottoCatego As Integer) As Boolean
        Dim IndNote(_primanota.Count - 1) As Short
        Dim IndNoteCounter As Short
        Dim i As Short
        'Cerco le Note con Quella SottoCategoria
        IndNoteCounter = 0
        For i = 0 To _primanota.Count - 1
            If _primanota(i).Item.IDSottoCategoria = IDSottoCatego Then
                ' Collects the positions of matching notes. For example, with notes 0 and 2 of 3
                ' matching, IndNote begins {0, 2} and the counter ends at 2.
                IndNote(IndNoteCounter) = i
                IndNoteCounter = IndNoteCounter + 1
            End If
        Next
        'Se Ha trovato delle note gliele faccio Modificare
        If IndNoteCounter > 0 Then
            'Ridimensioni Vettore delle Note Trovate
            ReDim Preserve IndNote(IndNoteCounter - 1)
            'Mostro le Note con Quella SottoCategoria
            Dim frm As FrmVediNote
            frm = New FrmVediNote(_primanota, IDSottoCatego, FrmVediNote.EnuTipoRicerca.SottoCategoria)

            Dim NoteModificata As Boolean = False
            'Codice di Visualizzazione Delle Note 
            Dim itmX As Windows.Forms.ListViewItem

            With frm
                .Text = "Elementi da Modificare"
                Dim SubLItems(4) As String

                .ListView1.Items.Clear()

                For i = 0 To IndNoteCounter - 1
                    'Numero Protocollo e Descrizione
                    SubLItems(0) = CStr(_primanota(IndNote(i)).Item.ID)
                    SubLItems(1) = _primanota(IndNote(i)).Item.Beneficiario
                    SubLItems(2) = CStr(_primanota(IndNote(i)).Item.DataOperazione)

                    'Verifico se è un incasso o una spesa
                    If _primanota(IndNote(i)).Item.Entrata = True Then
                        SubLItems(3) = CStr(_primanota(IndNote(i)).Item.Importo)
                        SubLItems(4) = ""
                    Else
                        SubLItems(3) = ""
                        SubLItems(4) = CStr(_primanota(IndNote(i)).Item.Importo)
                    End If

                    'AGGIUNGO ALLA LISTVIEW
                    itmX = New Windows.Forms.ListViewItem(SubLItems)
                    .ListView1.Items.Add(itmX)
                Next
                .ShowDialog()
                ' Read after ShowDialog returns, and before Dispose, while the form's state is
                ' still available.
                NoteModificata = .modificato
                .Close()
                .Dispose()
            End With
            frm = Nothing
            Return NoteModificata
        Else
            ' With no referencing notes, the caller may delete right away.
            Return True
        End If
    End Function

    ''' <summary>
    ''' Works like VerificaNoteWithSottoCatego but matches notes on IDCategoria, and opens
    ''' FrmVediNote in category search mode.
    ''' </summary>
    Private Function VerificaNoteWithCatego(ByVal IDCatego As Integer) As Boolean
        Dim IndNote(_primanota.Count - 1) As Short
        Dim IndNoteCounter As Short
        Dim i As Short
        'Cerco le Note con Quella Categoria
        IndNoteCounter = 0
        For i = 0 To _primanota.Count - 1
            If _primanota(i).Item.IDCategoria = IDCatego Then
                IndNote(IndNoteCounter) = i
                IndNoteCounter = IndNoteCounter + 1
            End If
        Next
        'Se Ha trovato delle note gliele faccio Modificare
        If IndNoteCounter > 0 Then
            'Ridimensioni Vettore delle Note Trovate
            ReDim Preserve IndNote(IndNoteCounter - 1)
            'Mostro le Note con Quella Categoria
            Dim frm As FrmVediNote
            frm = New FrmVediNote(_primanota, IDCatego, FrmVediNote.EnuTipoRicerca.Categoria)

            Dim NoteModificata As Boolean = False
            'Codice di Visualizzazione Delle Note 
            Dim itmX As Windows.Forms.ListViewItem

            With frm
                .Text = "Elementi da Modificare"
                Dim SubLItems(4) As String

                .ListView1.Items.Clear()

                For i = 0 To IndNoteCounter - 1
                    'Numero Protocollo e Descrizione
                    SubLItems(0) = CStr(_primanota(IndNote(i)).Item.ID)
                    SubLItems(1) = _primanota(IndNote(i)).Item.Beneficiario
                    SubLItems(2) = CStr(_primanota(IndNote(i)).Item.DataOperazione)

                    'Verifico se è un incasso o una spesa
                    If _primanota(IndNote(i)).Item.Entrata = True Then
                        SubLItems(3) = CStr(_primanota(IndNote(i)).Item.Importo)
                        SubLItems(4) = ""
                    Else
                        SubLItems(3) = ""
                        SubLItems(4) = CStr(_primanota(IndNote(i)).Item.Importo)
                    End If

                    'AGGIUNGO ALLA LISTVIEW
                    itmX = New Windows.Forms.ListViewItem(SubLItems)
                    .ListView1.Items.Add(itmX)
                Next
                .ShowDialog()
                NoteModificata = .modificato
                .Close()
                .Dispose()
            End With
            frm = Nothing
            ' The caller deletes the category only if this is True, meaning the notes dialog
            ' reported that something was modified.
            Return NoteModificata
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Chooses the tab and list shown on Load.
    ''' </summary>
    Enum EnuTipoForm
        Beneficiari = 0
        Categorie = 1
    End Enum

End Class
