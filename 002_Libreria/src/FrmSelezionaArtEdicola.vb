''' <summary>
''' A list of articles to pick from: the caller fills ListView1's columns and rows, shows the form
''' and reads the checked (or selected) rows. CheckBox1 checks or clears every row.
''' </summary>
Public Class FrmSelezionaArtEdicola
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Public Sub New()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.ListView1.Location = New System.Drawing.Point(10, 10)
        Me.ListView1.Size = New System.Drawing.Size(760, 380)
        ' Anchored on all four sides, the list grows with the form, while the bottom-right buttons
        ' stay in the corner.
        Me.ListView1.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.FullRowSelect = True
        ' Checkboxes let several rows be chosen at once. HideSelection False keeps the selected
        ' row highlighted after focus moves to the buttons.
        Me.ListView1.CheckBoxes = True
        Me.ListView1.HideSelection = False
        ' The columns of the article searches; a caller with other rows sets its own.
        For Each c As String In New String() {"Codice", "Descrizione", "Prezzo Vend.", "Prezzo Acq.", "Cadenza", "Genere", "ID", "CodBar"}
            ' The ID column gets width 0, so it is hidden but its value can still be read from the
            ' row's SubItems. Every other column is 95 wide.
            Me.ListView1.Columns.Add(c, If(c = "ID", 0, 95))
        Next
        Me.CheckBox1.Location = New System.Drawing.Point(10, 400)
        Me.CheckBox1.Size = New System.Drawing.Size(200, 24)
        Me.CheckBox1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Me.CheckBox1.Text = "Seleziona tutti"
        ' Hidden by default, so select-all appears only if the caller makes it visible.
        Me.CheckBox1.Visible = False
        Me.OK_Button.Location = New System.Drawing.Point(570, 400)
        Me.OK_Button.Size = New System.Drawing.Size(95, 28)
        Me.OK_Button.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.OK_Button.Text = "OK"
        ' OK closes with DialogResult OK without checking that any row is checked.
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Cancel_Button.Location = New System.Drawing.Point(675, 400)
        Me.Cancel_Button.Size = New System.Drawing.Size(95, 28)
        Me.Cancel_Button.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Cancel_Button.Text = "Annulla"
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(780, 440)
        Me.Controls.AddRange(New Control() {Me.ListView1, Me.CheckBox1, Me.OK_Button, Me.Cancel_Button})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Seleziona Articoli"
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        For Each it As ListViewItem In ListView1.Items
            ' Setting Checked on each row raises ListView1's ItemChecked event once per row.
            it.Checked = CheckBox1.Checked
        Next
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        ' Double-clicking checks the focused row and closes with OK. Rows checked earlier stay
        ' checked, so they are returned along with it.
        If ListView1.FocusedItem IsNot Nothing Then ListView1.FocusedItem.Checked = True
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
