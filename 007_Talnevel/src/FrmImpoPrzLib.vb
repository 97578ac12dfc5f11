''' <summary>
''' A dialog where the user drags entries from ListView1 into ListView2 to build an ordered list of
''' up to six, then writes that list to dati\PrzLib.csb on OK. IndiciMenu and contatore are shared
''' state: each drop appends to them, the context-menu delete compacts them, and OK writes all six
''' slots. ListView2's item order is kept the same as IndiciMenu's, so a position in one is the same
''' position in the other.
''' </summary>
Public Class FrmImpoPrzLib

    ''' <summary>
    ''' Six slots (0 to 5); contatore counts the filled ones, packed from the front.
    ''' </summary>
    Dim IndiciMenu(5) As Integer
    Dim contatore As Short = 0

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Dim FileMenu As FileText
        Dim i, j As Short
        FileMenu = New FileText(AppPath & "dati\PrzLib.csb")
        With FileMenu
            .CharOpen = "{"
            .CharClose = "}"
            .Open()

            ' Every one of the six rows is written, and slots at or past contatore get 0. For
            ' example, with contatore 2, rows 0 and 1 get IndiciMenu(0) and (1) and rows 2 to 5
            ' get 0.
            j = 0
            For i = 0 To 5
                If (j < contatore) Then
                    .Riga(j, 0) = IndiciMenu(j)
                Else
                    .Riga(j, 0) = 0
                End If

                j = j + 1
            Next i
            .save()

        End With
        FileMenu = Nothing
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FrmImpoPrzLib_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Carica_Categorie()
    End Sub

    Private Sub Carica_Categorie()
        Dim strCatego As String = ""
        Dim contatorecatego As Short = 0
        Dim itmX As ListViewItem
        ListView1.LargeImageList = ImgCatego
        ' Each ListCatego entry becomes an item showing its Categoria text, with the image taken
        ' from ImgCatego at its ImgIndex.
        For i As Short = 0 To ListCatego.count - 1
            strCatego = ListCatego.CategoField(i, RoutForm.CategoSys.campo.Categoria)
            contatorecatego = ListCatego.CategoField(i, RoutForm.CategoSys.campo.ImgIndex)
            itmX = New ListViewItem(strCatego, contatorecatego)
            ListView1.Items.Add(itmX)

        Next
    End Sub

    Private Sub ListView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            If ListView1.SelectedIndices.Count = 0 Then
                Exit Sub
            End If

            Dim lvi As Short = ListView1.SelectedIndices(0)
            ' Only the first selected item is dragged, and its index travels as text for
            ' ListView2_DragDrop to read back.
            sender.DoDragDrop(lvi.ToString(), DragDropEffects.Move)
        End If
    End Sub

    Private Sub ListView2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView2.DragDrop
        ' The text payload is converted implicitly back to a Short index.
        Dim lvIndex As Short = e.Data.GetData(DataFormats.Text)
        If (lvIndex >= 0) Then
            ' Six filled slots means IndiciMenu is full, so this stops a seventh drop from writing
            ' past the array.
            If (contatore = 6) Then
                MsgBox("Limite Raggiunto: Rimuovere una delle categorie per aggiungere la voce!", vbInformation)
                Exit Sub
            End If
            Dim listItem As New ListViewItem
            listItem.Text = ListCatego.CategoField(lvIndex, RoutForm.CategoSys.campo.Categoria)
            listItem.ImageIndex = ListCatego.CategoField(lvIndex, RoutForm.CategoSys.campo.ImgIndex)
            ListView2.Items.Add(listItem)
            ' Appending at position contatore keeps IndiciMenu in the same order as ListView2's
            ' items.
            IndiciMenu(contatore) = ListCatego(lvIndex)
            contatore += 1
        End If
    End Sub

    Private Sub ListView2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView2.DragEnter
        Dim obj As DragDropEffects = DragDropEffects.Move
        ' Any drag over ListView2 is accepted as a move; the data format is not checked here.
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub EliminaVoceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminaVoceToolStripMenuItem.Click
        If ListView2.SelectedIndices.Count = 0 Then
            Exit Sub
        End If

        Dim indice As Short = ListView2.SelectedIndices(0)
        ' The selected entry is dropped by copying the others into a fresh array, shifting later
        ' ones down. For example, with contatore 3 and indice 1, entries 0 and 2 end up in slots 0
        ' and 1, and contatore becomes 2.
        Dim nuova_coda(IndiciMenu.Length - 1) As Integer
        Dim nuovaq As Short = 0
        For i As Short = 0 To contatore - 1
            If i <> indice Then
                nuova_coda(nuovaq) = IndiciMenu(i)
                nuovaq += 1
            End If
        Next
        contatore = nuovaq
        IndiciMenu = nuova_coda
        ListView2.Items(indice).Remove()
    End Sub

    Private Sub ListView2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            ' The menu opens at the click point, measured from ListView2's corner.
            ContextMenuStrip1.Show(ListView2, New Point(e.X, e.Y))
        End If

    End Sub
End Class
