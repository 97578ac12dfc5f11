''' <summary>
''' A new card of the agenda for the day of CtrlSingleDay1 (Data, TextTestata set by the caller):
''' the card shows what is typed, and OK adds it to the day's file
''' Planner\Appuntamenti\yyMMddNR.xml, table Scheda, in the columns that CtrlDay writes.
''' </summary>
Public Class FrmNuovaSchedaAgenda

    ''' <summary>
    ''' The combo's index is later cast straight to EnuIcona, so the names are added in the enum's
    ''' declared order and index and value match only while its members are numbered 0, 1, 2 and so
    ''' on.
    ''' </summary>
    Private Sub FrmNuovaSchedaAgenda_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ComboBox1.Items.Clear()
        For Each nome As String In [Enum].GetNames(GetType(CtrlSingleDay.EnuIcona))
            ComboBox1.Items.Add(nome)
        Next
        ' Setting the index raises SelectedIndexChanged, so the preview card shows the Note icon
        ' from the start.
        ComboBox1.SelectedIndex = CtrlSingleDay.EnuIcona.Note
        ' The times default to 9:00 to 10:00 on the card's day, and only their hour and minute are
        ' stored.
        DateTimePicker1.Value = CtrlSingleDay1.Data.Date.AddHours(9)
        DateTimePicker2.Value = CtrlSingleDay1.Data.Date.AddHours(10)
    End Sub

    ''' <summary>
    ''' Each keystroke is copied into the preview card, so it always shows the text that OK will
    ''' store.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        CtrlSingleDay1.TextGrassetto = TextBox2.Text
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        CtrlSingleDay1.TextNormale = TextBox3.Text
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex > -1 Then CtrlSingleDay1.Icona = CType(ComboBox1.SelectedIndex, CtrlSingleDay.EnuIcona)
    End Sub

    ''' <summary>
    ''' A whole-day card disables the pickers, but their times are still written into OraInizio and
    ''' OraFine.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        DateTimePicker1.Enabled = Not CheckBox1.Checked
        DateTimePicker2.Enabled = Not CheckBox1.Checked
    End Sub

    ''' <summary>
    ''' The Scheda schema serves two purposes: it builds the table for a day with no cards, and it
    ''' adds any columns missing from a table read from an older file.
    ''' </summary>
    Private Function NuovaTabella() As DataTable
        Dim dt As New DataTable("Scheda")
        With dt.Columns
            .Add("Riga", Type.GetType("System.Int32"))
            .Add("IDIcona", Type.GetType("System.Int32"))
            .Add("IDTipologiaEvento", Type.GetType("System.Int32"))
            .Add("TxtGr", Type.GetType("System.String"))
            .Add("TxtNr", Type.GetType("System.String"))
            .Add("Oggetto", Type.GetType("System.String"))
            .Add("Prov", Type.GetType("System.String"))
            .Add("Comune", Type.GetType("System.String"))
            .Add("Indirizzo", Type.GetType("System.String"))
            .Add("Telefono", Type.GetType("System.String"))
            .Add("GiornoIntero", Type.GetType("System.Boolean"))
            .Add("unsoloGiorno", Type.GetType("System.Boolean"))
            .Add("DataInizio", Type.GetType("System.DateTime"))
            .Add("DataFine", Type.GetType("System.DateTime"))
            .Add("OraInizio", Type.GetType("System.String"))
            .Add("OraFine", Type.GetType("System.String"))
            .Add("Avviso", Type.GetType("System.Int16"))
            .Add("NomeAllegato", Type.GetType("System.String"))
            .Add("Destinazione", Type.GetType("System.Int16"))
            .Add("Fatto", Type.GetType("System.Boolean"))
        End With
        Return dt
    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' An empty subject stops here, before the folder or the file is touched.
        If TextBox1.Text.Trim = "" Then
            MsgBox("Inserire l'oggetto dell'appuntamento", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim c As Date = CtrlSingleDay1.Data
        ' The same name as CtrlDay and CtrlSingleDaySettimana use: yy, MM, dd and NR.
        Dim nome As String = c.Year.ToString.Substring(2, 2) & Format(c.Month, "00") & Format(c.Day, "00") & Format(SetApp.Default.NR, "00")
        Dim cartella As String = AppLocal & "Planner\Appuntamenti\"
        If Not IO.Directory.Exists(cartella) Then IO.Directory.CreateDirectory(cartella)
        Dim ds As New DataSet
        ' A missing file leaves the dataset empty, so the next line creates the table.
        If IO.File.Exists(cartella & nome & ".xml") Then ds.ReadXml(cartella & nome & ".xml")
        If ds.Tables("Scheda") Is Nothing Then ds.Tables.Add(NuovaTabella())
        Dim dt As DataTable = ds.Tables("Scheda")
        ' Columns that the file lacks are added first, so the assignments below cannot fail on an
        ' unknown column name.
        For Each col As DataColumn In NuovaTabella().Columns
            If Not dt.Columns.Contains(col.ColumnName) Then dt.Columns.Add(col.ColumnName, col.DataType)
        Next
        Dim row As DataRow = dt.NewRow
        ' Riga is the count of the rows already there, so the rows are numbered 0, 1, 2 in the
        ' order they were added; a day with 3 cards gives the new one 3.
        row("Riga") = dt.Rows.Count
        row("IDIcona") = CInt(CtrlSingleDay1.Icona)
        ' The event type takes the icon's value as well.
        row("IDTipologiaEvento") = CInt(CtrlSingleDay1.Icona)
        row("TxtGr") = TextBox2.Text
        row("TxtNr") = TextBox3.Text
        row("Oggetto") = TextBox1.Text.Trim
        row("Prov") = "" : row("Comune") = "" : row("Indirizzo") = "" : row("Telefono") = ""
        row("GiornoIntero") = CheckBox1.Checked
        row("unsoloGiorno") = True
        row("DataInizio") = c.Date
        row("DataFine") = c.Date
        ' Hour, a dot and the minute, as CtrlDay stores them.
        row("OraInizio") = DateTimePicker1.Value.Hour & "." & DateTimePicker1.Value.Minute
        ' Minutes are not padded, so 10:05 is stored as "10.5" and 10:30 as "10.30".
        row("OraFine") = DateTimePicker2.Value.Hour & "." & DateTimePicker2.Value.Minute
        row("Avviso") = -1
        row("NomeAllegato") = ""
        row("Destinazione") = 0
        row("Fatto") = False
        dt.Rows.Add(row)
        ' WriteXml rewrites the whole file with every table of the dataset, not only the new row.
        ds.WriteXml(cartella & nome & ".xml")
        ' Setting DialogResult closes the modal form and returns OK to the caller; closing any
        ' other way writes nothing.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
