''' <summary>
''' The till's display settings that FrmTouch applies again when this dialog closes: the colours
''' of the display, the size of the total, the warehouse of the sales, the credits button and the
''' button that minimises the program.
''' </summary>
Public Class FrmImpostaDisplay

    ''' <summary>
    ''' Warehouses at the same positions as ComboBox1's items.
    ''' </summary>
    Private _Magazzini As ClsDocumenti.Magazzini
    ''' <summary>
    ''' Working copies of the colours, written back only on OK.
    ''' </summary>
    Private _Sfondo, _Testo, _Descrizione As Color

    Private Sub FrmImpostaDisplay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        With TouchForm.Default
            _Sfondo = .ColorDisplaySfondo
            _Testo = .ColorDisplayFore
            _Descrizione = .ColorDesc
            ' The stored size is clamped into the NumericUpDown range, since a Value outside it
            ' would throw; a size above Maximum shows as Maximum.
            NumericUpDown1.Value = CDec(Math.Max(NumericUpDown1.Minimum, Math.Min(NumericUpDown1.Maximum, CDec(.sizePrezzo))))
            CheckBox2.Checked = .MDIGoMinimize
        End With
        CheckBox1.Checked = SetVendita.Default.AbilitaGestioneCrediti
        _Magazzini = New ClsDocumenti.Magazzini
        ComboBox1.Items.Clear()
        For i As Short = 0 To CShort(_Magazzini.count - 1)
            ComboBox1.Items.Add(_Magazzini(i).Descrizione)
            ' If no warehouse matches, nothing is selected and OK keeps the saved one.
            If _Magazzini(i).ID = SetVendita.Default.IDMagazzino Then ComboBox1.SelectedIndex = i
        Next
        Anteprima()
    End Sub

    ''' <summary>
    ''' Both labels share the background; the first shows the text colour, the second the
    ''' description colour.
    ''' </summary>
    Private Sub Anteprima()
        LabAnteprima.BackColor = _Sfondo
        LabAnteprima.ForeColor = _Testo
        LabDescAnteprima.BackColor = _Sfondo
        LabDescAnteprima.ForeColor = _Descrizione
    End Sub

    ''' <summary>
    ''' If the colour dialog is cancelled, the current colour comes back unchanged.
    ''' </summary>
    Private Function Scegli(ByVal attuale As Color) As Color
        ColorDialog1.Color = attuale
        If ColorDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then Return ColorDialog1.Color
        Return attuale
    End Function

    Private Sub ButtonSfondo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSfondo.Click
        _Sfondo = Scegli(_Sfondo) : Anteprima()
    End Sub

    Private Sub ButtonTesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTesto.Click
        _Testo = Scegli(_Testo) : Anteprima()
    End Sub

    Private Sub ButtonDescrizione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDescrizione.Click
        _Descrizione = Scegli(_Descrizione) : Anteprima()
    End Sub

    ''' <summary>
    ''' Only OK saves; closing any other way leaves both settings groups as they were.
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        With TouchForm.Default
            .ColorDisplaySfondo = _Sfondo
            .ColorDisplayFore = _Testo
            .ColorDesc = _Descrizione
            .sizePrezzo = CSng(NumericUpDown1.Value)
            .MDIGoMinimize = CheckBox2.Checked
            .Save()
        End With
        With SetVendita.Default
            .AbilitaGestioneCrediti = CheckBox1.Checked
            If ComboBox1.SelectedIndex > -1 Then .IDMagazzino = _Magazzini(CShort(ComboBox1.SelectedIndex)).ID
            .Save()
        End With
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
