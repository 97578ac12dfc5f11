<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSchedaArticolo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' The fields one under the other, each with its label at the left (Riga); the card adds after them one price
    ' box per price list, then the buttons.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextDescrizione = New System.Windows.Forms.TextBox
        Me.TextCodice = New System.Windows.Forms.TextBox
        Me.TextCodDir = New System.Windows.Forms.TextBox
        Me.TextCodBar = New System.Windows.Forms.TextBox
        Me.ComboCategoria = New System.Windows.Forms.ComboBox
        Me.ComboSottocategoria = New System.Windows.Forms.ComboBox
        Me.LabelReparto = New System.Windows.Forms.Label
        Me.TextQuantita = New System.Windows.Forms.TextBox
        Me.TextEtichetta = New System.Windows.Forms.TextBox
        Me.ButtonBar = New System.Windows.Forms.Button
        Me.ButtonSalva = New System.Windows.Forms.Button
        Me.ButtonAnnulla = New System.Windows.Forms.Button
        Me.SuspendLayout()
        For Each p As Object() In New Object()() {New Object() {"Descrizione", Me.TextDescrizione}, New Object() {"Codice articolo", Me.TextCodice},
                New Object() {"Codice diretto", Me.TextCodDir}, New Object() {"Codice a barre", Me.TextCodBar}, New Object() {"Categoria", Me.ComboCategoria},
                New Object() {"Sottocategoria", Me.ComboSottocategoria}, New Object() {"Reparto", Me.LabelReparto}, New Object() {"Quantità", Me.TextQuantita},
                New Object() {"Etichetta", Me.TextEtichetta}}
            Riga(p(0), p(1))
        Next
        Me.TextCodDir.MaxLength = 3
        Me.ComboCategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSottocategoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TextEtichetta.MaxLength = 50
        Me.ButtonBar.Text = "Bar: formati, composizione"
        Me.ButtonBar.Size = New System.Drawing.Size(210, 28)
        Me.ButtonSalva.Text = "Salva"
        Me.ButtonSalva.Size = New System.Drawing.Size(95, 28)
        Me.ButtonAnnulla.Text = "Annulla"
        Me.ButtonAnnulla.Size = New System.Drawing.Size(95, 28)
        Me.ButtonAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Controls.Add(Me.ButtonBar)
        Me.Controls.Add(Me.ButtonSalva)
        Me.Controls.Add(Me.ButtonAnnulla)
        Me.CancelButton = Me.ButtonAnnulla
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "FrmSchedaArticolo"
        Me.Text = "Scheda articolo"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextDescrizione As System.Windows.Forms.TextBox
    Friend WithEvents TextCodice As System.Windows.Forms.TextBox
    Friend WithEvents TextCodDir As System.Windows.Forms.TextBox
    Friend WithEvents TextCodBar As System.Windows.Forms.TextBox
    Friend WithEvents ComboCategoria As System.Windows.Forms.ComboBox
    Friend WithEvents ComboSottocategoria As System.Windows.Forms.ComboBox
    Friend WithEvents LabelReparto As System.Windows.Forms.Label
    Friend WithEvents TextQuantita As System.Windows.Forms.TextBox
    Friend WithEvents TextEtichetta As System.Windows.Forms.TextBox
    Friend WithEvents ButtonBar As System.Windows.Forms.Button
    Friend WithEvents ButtonSalva As System.Windows.Forms.Button
    Friend WithEvents ButtonAnnulla As System.Windows.Forms.Button
End Class
