''' <summary>
''' The article card of the delivery-note screen: a new article (Articolo.IDArt 0) or the one the
''' caller hands in. OK copies the fields into Articolo and sets TipoOperazione to Nuovo or
''' Modifica; closing otherwise leaves Annullata. TextBox2 is the description, TextBox4 the
''' barcode, ComboBox1 the genre, ComboBox2 the author and ComboBox3 the publisher.
''' </summary>
Public Class FrmSchedaArticoloEdicola
    Inherits System.Windows.Forms.Form

    Public Enum EnuTipoOperazione
        Annullata
        Nuovo
        Modifica
    End Enum

    ''' <summary>
    ''' The caller sets TipoBolla, Rapporto and Articolo before showing the form. Load reads
    ''' Articolo and TipoBolla, and both price paths multiply by Rapporto, which is 0 if left unset
    ''' and so gives a purchase price of 0.
    ''' </summary>
    Public TipoBolla As FrmEdicola.ClsEdicola.EnuTipoBolla
    Public Rapporto As Double
    Public Articolo As FrmEdicola.ClsEdicola.StrArticoloEdicola
    Public TipoOperazione As EnuTipoOperazione = EnuTipoOperazione.Annullata
    ''' <summary>
    ''' Becomes True only together with DialogResult OK, after the OK click passes validation.
    ''' </summary>
    Public OK As Boolean = False

    Friend WithEvents TextBox2 As New System.Windows.Forms.TextBox()
    Friend WithEvents TextBox4 As New System.Windows.Forms.TextBox()
    Friend WithEvents TextBox6 As New System.Windows.Forms.TextBox()
    Friend WithEvents TextBox7 As New System.Windows.Forms.TextBox()
    Friend WithEvents TextBox12 As New System.Windows.Forms.TextBox()
    Friend WithEvents ComboBox1 As New System.Windows.Forms.ComboBox()
    Friend WithEvents ComboBox2 As New System.Windows.Forms.ComboBox()
    Friend WithEvents ComboBox3 As New System.Windows.Forms.ComboBox()
    Friend WithEvents ComboBox4 As New System.Windows.Forms.ComboBox()
    Friend WithEvents OK_Button As New System.Windows.Forms.Button()
    Friend WithEvents Cancel_Button As New System.Windows.Forms.Button()

    Public Sub New()
        Dim y As Integer = 12
        ' Each pair is a caption and its control, stacked 30 pixels apart in this order. With nine
        ' rows y ends at 12 + 9 × 30 = 282, so the buttons sit at 292 and the client height is
        ' 332.
        For Each p As Object() In New Object()() {New Object() {"Descrizione", TextBox2}, New Object() {"Codice a barre", TextBox4}, _
                New Object() {"Sottotitolo", TextBox12}, New Object() {"Genere", ComboBox1}, New Object() {"Autore", ComboBox2}, _
                New Object() {"Editore", ComboBox3}, New Object() {"Prezzo vendita", TextBox6}, New Object() {"Prezzo acquisto", TextBox7}, _
                New Object() {"Cadenza", ComboBox4}}
            Dim l As New Label()
            l.Text = p(0)
            l.Location = New Point(12, y + 3)
            l.Size = New Size(110, 20)
            Dim c As Control = p(1)
            c.Location = New Point(125, y)
            c.Size = New Size(300, 21)
            Me.Controls.Add(l)
            Me.Controls.Add(c)
            y += 30
        Next
        ComboBox4.DropDownStyle = ComboBoxStyle.DropDownList
        ' Enum.GetNames lists the names by value, and Load and OK treat SelectedIndex as the
        ' cadence value. These agree only while the cadence values run without gaps from 0.
        ComboBox4.Items.AddRange([Enum].GetNames(GetType(FrmEdicola.ClsEdicola.EnuTipoCadenza)))
        OK_Button.Text = "OK"
        OK_Button.Location = New Point(225, y + 10)
        OK_Button.Size = New Size(95, 28)
        Cancel_Button.Text = "Annulla"
        Cancel_Button.Location = New Point(330, y + 10)
        Cancel_Button.Size = New Size(95, 28)
        ' Only Cancel carries a DialogResult. OK closes the form itself, and only after
        ' validation, so a rejected entry keeps the card open.
        Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton = Cancel_Button
        Me.Controls.Add(OK_Button)
        Me.Controls.Add(Cancel_Button)
        Me.ClientSize = New Size(440, y + 50)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    End Sub

    Private Sub FrmSchedaArticoloEdicola_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' OK maps ComboBox1.SelectedIndex through ListCatego.IDSottoCat, so the items must come
        ' from ListCatego in that same order.
        ListCatego.comboSottoCatego(ComboBox1, 8)
        With Articolo
            ' Fields are filled only for an existing article. A new one starts blank apart from
            ' the cadence.
            If .IDArt <> 0 Then
                TextBox2.Text = .Descrizione
                If .CodiceBarre <> "" Then TextBox4.Text = .CodiceBarre
                TextBox12.Text = .SottoTitolo
                ' Setting Text selects the item whose text matches exactly. A genre not in the
                ' list is shown, but SelectedIndex stays -1.
                ComboBox1.Text = .SottoCategoria
                ComboBox2.Text = .Libreria.Autore
                ComboBox3.Text = .Libreria.Editore
                TextBox6.Text = .PrzVendita
                TextBox7.Text = .PrzAcquisto
            End If
            ' A new article on a Libreria note defaults to the Libreria cadence. Every other case
            ' shows the cadence already held in Articolo.
            ComboBox4.SelectedIndex = If(.IDArt = 0 And TipoBolla = FrmEdicola.ClsEdicola.EnuTipoBolla.Libreria, FrmEdicola.ClsEdicola.EnuTipoCadenza.Libreria, .Cadenza)
        End With
    End Sub

    ' The purchase price follows the sale price through the supplier's ratio, as on the note.
    Private Sub TextBox6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.Leave
        ' Non-numeric input leaves the purchase price untouched. For example, 12.50 with Rapporto
        ' 0.8 writes 10.000000.
        If IsNumeric(TextBox6.Text) Then TextBox7.Text = Format(CDbl(TextBox6.Text) * Rapporto, "###0.000000")
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Only the description and the sale price are required. A blank purchase price is derived
        ' below.
        If TextBox2.Text.Trim = "" Or Not IsNumeric(TextBox6.Text) Then
            MsgBox("Inserire descrizione e prezzo di vendita!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        With Articolo
            ' Chosen before the fields are copied. IDArt 0 marks an article not yet saved.
            TipoOperazione = If(.IDArt = 0, EnuTipoOperazione.Nuovo, EnuTipoOperazione.Modifica)
            .Descrizione = TextBox2.Text.Trim
            .CodiceBarre = TextBox4.Text.Trim
            .SottoTitolo = TextBox12.Text
            .SottoCategoria = ComboBox1.Text
            ' At -1, a genre typed but not listed, the name changes but IDSottoCategoria keeps its
            ' previous value.
            If ComboBox1.SelectedIndex > -1 Then .IDSottoCategoria = ListCatego.IDSottoCat(ComboBox1.SelectedIndex)
            .PrzVendita = CDbl(TextBox6.Text)
            ' Falls back to sale price times Rapporto when the field is not numeric. For example,
            ' 10 with Rapporto 0.7 gives 7.
            .PrzAcquisto = If(IsNumeric(TextBox7.Text), CDbl(TextBox7.Text), .PrzVendita * Rapporto)
            .Cadenza = ComboBox4.SelectedIndex
            .Libreria.Autore = ComboBox2.Text
            .Libreria.Editore = ComboBox3.Text
        End With
        OK = True
        ' Setting DialogResult closes the modal form and returns OK to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
