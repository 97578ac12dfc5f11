''' <summary>
''' The saved delivery notes (Edicola_Bolle) of the supplier chosen in ComboBox1 and of the note
''' type TipoBolla. The caller fills ComboBox1 in Fornitore's order and sets IDFornitore; OK hands
''' back the chosen note's IDBolla.
''' </summary>
Public Class FrmVediBolle
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    ''' <summary>
    ''' Filters the notes listed. The caller sets it, and choosing a supplier in ComboBox1 replaces
    ''' it.
    ''' </summary>
    Public IDFornitore As Integer
    Public TipoBolla As FrmEdicola.ClsEdicola.EnuTipoBolla
    ''' <summary>
    ''' Stays 0 unless OK or a double-click hands back the chosen row's ID.
    ''' </summary>
    Public IDBolla As Integer

    Public Sub New()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        ' DropDownList keeps the text equal to one of the items, which the selection handler
        ' matches against RagioneSociale.
        Me.ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(10, 10)
        Me.ComboBox1.Size = New System.Drawing.Size(360, 21)
        Me.ListView1.Location = New System.Drawing.Point(10, 40)
        Me.ListView1.Size = New System.Drawing.Size(460, 300)
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Columns.Add("Numero", 100)
        Me.ListView1.Columns.Add("Data", 150)
        Me.ListView1.Columns.Add("Reso", 80)
        ' Zero width hides the note ID. OK reads it as SubItems(3).
        Me.ListView1.Columns.Add("ID", 0)
        Me.OK_Button.Location = New System.Drawing.Point(270, 350)
        Me.OK_Button.Size = New System.Drawing.Size(95, 28)
        Me.OK_Button.Text = "Apri"
        Me.Cancel_Button.Location = New System.Drawing.Point(375, 350)
        Me.Cancel_Button.Size = New System.Drawing.Size(95, 28)
        Me.Cancel_Button.Text = "Annulla"
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(480, 390)
        Me.Controls.AddRange(New Control() {Me.ComboBox1, Me.ListView1, Me.OK_Button, Me.Cancel_Button})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bolle Salvate"
    End Sub

    Private Sub FrmVediBolle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first list uses the IDFornitore set by the caller. Later lists follow the combo.
        CaricaBolle()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The combo lists the suppliers in Fornitore's order, or holds the default supplier alone.
        For i As Short = 0 To Fornitore.Count - 1
            ' Matched by name, and the first supplier in Fornitore with that name wins. If nothing
            ' matches, IDFornitore keeps its previous value.
            If Fornitore.Item(i).RagioneSociale = ComboBox1.Text Then
                IDFornitore = Fornitore.Item(i).ID
                Exit For
            End If
        Next
        ' While the caller fills the combo before showing the form, Visible is False. A selection
        ' then only updates IDFornitore, and Load does the single load.
        If Me.Visible Then CaricaBolle()
    End Sub

    Private Sub CaricaBolle()
        ListView1.Items.Clear()
        ' Empties any earlier DTVediBolle table in the shared dataset before it is reopened under
        ' the same name.
        If Dbase.myDataSet.Tables("DTVediBolle") IsNot Nothing Then Dbase.myDataSet.Tables("DTVediBolle").Clear()
        ' Every saved note is read, and the supplier and type filter is applied in memory on the
        ' next line.
        Dim dt As DataTable = Dbase.DatasetOpen("select * from Edicola_Bolle order by DataBolla desc, NumBolla desc", "DTVediBolle")
        ' The filter uses the enum's numeric value. For example, supplier 5 and a type whose value
        ' is 1 give "IDFornitore = 5 and TipoBolla = 1".
        For Each r As DataRow In dt.Select("IDFornitore = " & IDFornitore & " and TipoBolla = " & CInt(TipoBolla), "DataBolla desc, NumBolla desc")
            ' A missing ResaBolla shows as an empty cell. The ID goes to the hidden fourth column.
            ListView1.Items.Add(New ListViewItem(New String() {r("NumBolla").ToString, Format(r("DataBolla"), "dd/MM/yyyy"), If(r("ResaBolla") Is DBNull.Value, "", r("ResaBolla").ToString), r("ID").ToString}))
        Next
    End Sub

    ''' <summary>
    ''' Also handles ListView1's double-click, so double-clicking a note opens it directly.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click, ListView1.DoubleClick
        If ListView1.SelectedItems.Count = 0 Then
            MsgBox("Selezionare una Bolla!", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The hidden column's text is converted implicitly to Integer.
        IDBolla = ListView1.SelectedItems(0).SubItems(3).Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
