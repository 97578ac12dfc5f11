' Shows one planner day as fourteen hourly slot controls next to a calendar, a preview panel and
' an editor made of two text boxes and an alert combo. Loading builds the slots and then calls
' CaricaGiorno, which reads the selected day's XML file into _Eventi and paints every slot;
' picking another date reloads the same way. Clicking a slot previews its event, Modifica opens
' the editor, and Conferma packs the editor and preview into a StrDayHours for SalvaEvento, which
' rewrites the whole day's file from _Eventi. The array index, the two-digit suffix of each slot's
' name and the start hour minus seven are kept equal.
Imports System.IO

Public Class CtrlDay
    ''' <summary>
    ''' One appointment held in a slot; Riga is its slot index, and Occupato marks slots holding
    ''' data, since a default structure leaves it False.
    ''' </summary>
    Public Structure StrDayHours
        Dim Riga As Int16
        Dim OraInizio As DateTime
        Dim OraFine As DateTime
        Dim GiornoIntero As Boolean
        Dim Oggetto As String
        Dim TxtGrassetto As Object
        Dim TxtNr As String
        Dim Icona As CtrlSingleDay.EnuIcona
        Dim Avviso As Int16
        Dim Occupato As Boolean
    End Structure
    ''' <summary>
    ''' Fourteen slots, index 0 to 13, matching controls Ora00 to Ora13; an ordinary event sits at
    ''' its start hour minus seven, while whole-day events fill whatever slots remain free.
    ''' </summary>
    Private _Eventi(13) As StrDayHours
    ''' <summary>
    ''' Shared by SalvaEvento and CaricaGiorno, which clear it around each use so it holds only the
    ''' current day's file.
    ''' </summary>
    Private ds As New DataSet
    Private Sub CtrlDay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            CtrlSingleDay1.Data = MonthCalendar1.SelectionStart.ToShortDateString
            CtrlSingleDay1.TextTestata = Format(MonthCalendar1.SelectionStart, "dd MMMM")
            Dim Y As Int16
            ' First hour shown; each new slot adds one, so the fourteen slots run from 07:00 to
            ' 20:00.
            Y = 7
            Dim A As New CtrlOra
            Dim X As Int16 'coordinate dei controlli
            Dim i As Int16 ' valore dei due indici per l'aggiunta dei controlli
            Dim W As Integer 'Larghezza del controllo, e highset maiurato + 1 per allinearli
            Dim H As Integer
            X = 5
            W = 0
            H = 0
            ' i is the Top of the next slot and restarts at 3 for each column.
            i = 3
            W = A.Width
            ' Height plus one leaves a one-pixel gap between rows.
            H = A.Height + 1
            Dim Count As Int16 = 0 ' intero che conta e memorizza gli identificatori
            ' Dichiarazione del ciclo annidato per costruzione di 2 colonne con 7 righe
            For k As Int16 = 0 To 1
                ' Count keeps rising across both loops, so the first column is Ora00 to Ora06
                ' (07:00 to 13:00) and the second Ora07 to Ora13 (14:00 to 20:00); every handler
                ' reads the slot index back from these names.
                For j As Int16 = 0 To 6
                    A = New CtrlOra
                    With A
                        .Name = "Ora" & Format(Count, "00")
                        .Left = X
                        .Top = i
                        .Ora = Format(Y, "00") & ":00"
                    End With
                    AddHandler A.Conferma_Click, AddressOf ConfermaOraEvento
                    AddHandler A.Modifica_Click, AddressOf ModificaOraEvento
                    AddHandler A.Control_Click, AddressOf OraClick
                    Me.Controls.Add(A)
                    Count += 1
                    With A
                    End With
                    i = i + H ' allineamento dei controlli
                    Y = Y + 1
                Next
                ' The next column starts one pixel past the right edge of the previous one.
                X = X + W + 1
                i = 3
            Next

            ' Must run after the slots exist, because it finds them by name in Me.Controls.
            caricaGiorno()
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Index of the slot currently bordered as selected, or -1 for none; the next click or a reload
    ''' uses it to restore that slot's orange border.
    ''' </summary>
    Private OldIndexRiga As Short = -1
    Private Sub OraClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            Dim b As CtrlOra
            ' Characters 3 and 4 of the control name are the slot number, so "Ora05" gives 5.
            Dim Index As Int16 = sender.name.ToString.Substring(3, 2)
            If OldIndexRiga <> -1 Then
                Dim a As CtrlOra = Me.Controls("Ora" & Format(OldIndexRiga, "00"))
                a.CustomPanel2.BorderColor = Color.Orange
                a.Refresh()
            End If
            b = sender
            b.CustomPanel2.BorderColor = Color.LightSeaGreen
            OldIndexRiga = Index
            b.Refresh()

            ' se l'ora è occupata allora carico i dati della singleday dall'evento
            Dim i As Int32 = Index
            ' An occupied slot copies its event into the preview and alert combo; an empty one
            ' resets the preview to a blank note with no alert.
            If _Eventi(i).Occupato Then
                CtrlSingleDay1.Icona = _Eventi(i).Icona
                CtrlSingleDay1.TextGrassetto = _Eventi(i).TxtGrassetto
                CtrlSingleDay1.TextNormale = _Eventi(i).TxtNr
                ComboBox6.SelectedIndex = _Eventi(i).Avviso
            Else
                ' altrimenti resetto la singleday
                CtrlSingleDay1.Icona = CtrlSingleDay.EnuIcona.Note
                CtrlSingleDay1.TextGrassetto = ""
                CtrlSingleDay1.TextNormale = ""
                ComboBox6.SelectedIndex = -1
            End If

        End If
    End Sub

    Private Sub ModificaOraEvento(ByVal sender As Object)
        ' quando si clicca su "MODIFICA" allora si visuaizzaL'ora li il testo, l'icona e l'avviso dell'evento selezionato
        Dim Index As Int16 = sender.name.ToString.Substring(3, 2)

        Dim i As Int32 = Index
        If _Eventi(i).Occupato Then

            CtrlSingleDay1.Icona = _Eventi(i).Icona
            CtrlSingleDay1.TextGrassetto = _Eventi(i).TxtGrassetto
            CtrlSingleDay1.TextNormale = _Eventi(i).TxtNr

            ' Setting the text boxes fires their TextChanged handlers, which write the same values
            ' into the preview again.
            TextBox1.Text = _Eventi(i).TxtGrassetto
            TextBox2.Text = _Eventi(i).TxtNr

            ' This fires ComboBox6_SelectedIndexChanged, which turns a Note icon into Sveglia
            ' whenever an alert is selected.
            ComboBox6.SelectedIndex = _Eventi(i).Avviso
            Dim b As CtrlOra
            b = sender
            b.Button1.Visible = True
        Else
            ' altrimenti resetto la singleday
            CtrlSingleDay1.TextGrassetto = "Appunti"
            CtrlSingleDay1.TextNormale = "Memo"
            CtrlSingleDay1.Icona = CtrlSingleDay.EnuIcona.Note
            ComboBox6.SelectedIndex = -1

        End If

        ' The editor is shown in both cases; ConfermaOraEvento hides it again.
        Label1.Visible = True
        TextBox1.Visible = True
        TextBox2.Visible = True
        PictureBox1.Visible = True
        ComboBox6.Visible = True
        Label13.Visible = True
    End Sub
    Private Sub ConfermaOraEvento(ByVal sender As Object)

        Label1.Visible = False
        TextBox1.Visible = False
        TextBox2.Visible = False
        PictureBox1.Visible = False
        ComboBox6.Visible = False
        Label13.Visible = False
        Dim b As CtrlOra
        b = sender
        ' The preview takes the editor text before the check below, so it is updated even when
        ' nothing is saved.
        CtrlSingleDay1.TextGrassetto = TextBox1.Text
        CtrlSingleDay1.TextNormale = TextBox2.Text

        Dim eve As New StrDayHours
        ' A slot whose Label3 is empty is not saved at all.
        If b.Label3.Text = "" Then
            Exit Sub
        End If

        eve.Avviso = ComboBox6.SelectedIndex

        eve.Icona = CtrlSingleDay1.Icona
        eve.Oggetto = b.Label3.Text
        ' Start comes from the slot's Ora property and the end is fixed one hour later, so each
        ' event saved here lasts exactly an hour.
        eve.OraInizio = b.Ora
        eve.TxtGrassetto = CtrlSingleDay1.TextGrassetto
        eve.TxtNr = CtrlSingleDay1.TextNormale
        eve.GiornoIntero = False
        eve.OraFine = DateAdd(DateInterval.Hour, 1, eve.OraInizio)
        ' Riga is taken from the clicked control's name, so SalvaEvento stores the event in that
        ' same slot.
        Dim Index As Short = sender.name.ToString.Substring(3, 2)
        eve.Riga = Index
        eve.Occupato = True
        SalvaEvento(eve)


    End Sub

    ''' <summary>
    ''' Stores str in its Riga slot, then writes every occupied slot of _Eventi as a row of a
    ''' "Scheda" table into the day's XML file.
    ''' </summary>
    Private Sub SalvaEvento(ByVal str As StrDayHours)
        Try
            Dim DataApp As Date = MonthCalendar1.SelectionStart.ToShortDateString
            Dim PostNR As String
            PostNR = Format(SetApp.Default.NR, "00")
            Dim NomefileXml As String
            ' Name is the last two digits of the year, two-digit month and day, then NR as two
            ' digits; CaricaGiorno builds the identical name, so both must change together.
            NomefileXml = DataApp.Year.ToString.Substring(2, 2) & Format(DataApp.Month, "00") & Format(DataApp.Day, "00") & PostNR

            ' Twenty columns in fixed order; the loop fills them by position and CaricaGiorno
            ' reads positions 10, 14 and 15, so reordering them breaks loading.
            Dim dt As New DataTable("Scheda")
            Dim row As DataRow
            With dt
                .Columns.Add("Riga", Type.GetType("System.Int32"))
                .Columns.Add("IDIcona", Type.GetType("System.Int32"))
                .Columns.Add("IDTipologiaEvento", Type.GetType("System.Int32"))
                .Columns.Add("TxtGr", Type.GetType("System.String"))
                .Columns.Add("TxtNr", Type.GetType("System.String"))
                .Columns.Add("Oggetto", Type.GetType("System.String"))
                .Columns.Add("Prov", Type.GetType("System.String"))
                .Columns.Add("Comune", Type.GetType("System.String"))
                .Columns.Add("Indirizzo", Type.GetType("System.String"))
                .Columns.Add("Telefono", Type.GetType("System.String"))
                .Columns.Add("GiornoIntero", Type.GetType("System.Boolean"))
                .Columns.Add("unsoloGiorno", Type.GetType("System.Boolean"))
                .Columns.Add("DataInizio", Type.GetType("System.DateTime"))
                .Columns.Add("DataFine", Type.GetType("System.DateTime"))
                .Columns.Add("OraInizio", Type.GetType("System.String"))
                .Columns.Add("OraFine", Type.GetType("System.String"))
                .Columns.Add("Avviso", Type.GetType("System.Int16"))
                .Columns.Add("NomeAllegato", Type.GetType("System.String"))
                .Columns.Add("Destinazione", Type.GetType("System.Int16"))
                .Columns.Add("Fatto", Type.GetType("System.Boolean"))

            End With
            With _Eventi(str.Riga)
                ' Overwrites any earlier event in that slot; the whole array is then written, so
                ' the file always mirrors _Eventi.
                _Eventi(str.Riga) = str
            End With
            Dim i As Int16
            For i = 0 To _Eventi.Length - 1
                If _Eventi(i).Occupato Then
                    row = dt.NewRow
                    row.Item(0) = _Eventi(i).Riga
                    row.Item(1) = _Eventi(i).Icona
                    ' IDTipologiaEvento receives the icon value as well.
                    row.Item(2) = _Eventi(i).Icona
                    row.Item(3) = _Eventi(i).TxtGrassetto
                    row.Item(4) = _Eventi(i).TxtNr
                    row.Item(5) = _Eventi(i).Oggetto
                    row.Item(6) = ""
                    row.Item(7) = ""
                    row.Item(8) = ""
                    row.Item(9) = ""
                    row.Item(10) = _Eventi(i).GiornoIntero
                    row.Item(11) = True
                    row.Item(12) = DataApp.ToShortDateString
                    row.Item(13) = DataApp.ToShortDateString
                    ' Times are hour, dot, minute without padding: 09:00 becomes "9.0" and 14:30
                    ' becomes "14.30"; CaricaGiorno reads the digits before the dot to find the
                    ' slot.
                    row.Item(14) = _Eventi(i).OraInizio.Hour & "." & _Eventi(i).OraInizio.Minute
                    row.Item(15) = _Eventi(i).OraFine.Hour & "." & _Eventi(i).OraFine.Minute
                    row.Item(16) = _Eventi(i).Avviso
                    row.Item(17) = ""
                    row.Item(18) = 0
                    row.Item(19) = False

                    dt.Rows.Add(row)
                End If
            Next

            ' The old "Scheda" table is removed first so Add does not fail on a duplicate table
            ' name.
            If ds.Tables(dt.TableName) IsNot Nothing Then
                ds.Tables.Remove(dt.TableName)
            End If
            ds.Tables.Add(dt)
            ds.WriteXml(AppLocal & "Planner\Appuntamenti\" & NomefileXml & ".xml")
            ' Empties the table rows after writing; the next save replaces the table anyway.
            ds.Clear()
            ' Network workstations also overwrite the copy in the shared folder under AppPath.
            If SetApp.Default.PostazionediRete Then
                ' in caso di rete scrivo il file anche sulla cartella comune in rete
                File.Copy(AppLocal & "Planner\Appuntamenti\" & NomefileXml & ".xml", AppPath & "Planner\Appuntamenti\" & NomefileXml & ".xml", True)
            End If
        Catch ex As Exception
            ' Any failure in building, writing or copying the file is only reported to the user.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub TextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Click
        ' Clicking a text box selects its whole content for quick replacement.
        sender.SelectAll()
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Typing mirrors the bold text into the preview as it changes.
        CtrlSingleDay1.TextGrassetto = sender.text
    End Sub

    Private Sub TextBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Click
        sender.SelectAll()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Typing mirrors the normal text into the preview as it changes.
        CtrlSingleDay1.TextNormale = sender.text
    End Sub

    ''' <summary>
    ''' Rebuilds _Eventi from scratch for the selected date, then repaints every slot and clears the
    ''' preview and selection.
    ''' </summary>
    Private Sub CaricaGiorno()
        'apro il giorno relativo dal file Xml
        Try
            Dim Data As Date
            Data = MonthCalendar1.SelectionStart.ToShortDateString
            Dim NRPost As String
            NRPost = Format(SetApp.Default.NR, "00")
            Dim NomefileXml As String
            NomefileXml = Data.Year.ToString.Substring(2, 2) & Format(Data.Month, "00") & Format(Data.Day, "00") & NRPost
            Dim ora As CtrlOra
            Dim dt As New DataTable
            ' quanti eventi trovo
            Dim contEventi As Int16 = 0
            ' A fresh array means a day without a file shows all slots empty.
            _Eventi = New StrDayHours(13) {}
            ' Evv collects whole-day events in file order; contEventi counts them.
            Dim Evv(0 To _Eventi.Length - 1) As StrDayHours

            ds.Clear()
            ' se esiste il file allora elenco tutti gli eventi contenuti all'interno
            If File.Exists(AppLocal & "Planner\Appuntamenti\" & NomefileXml & ".xml") Then
                Dim row As DataRow

                ds.ReadXml(AppLocal & "Planner\Appuntamenti\" & NomefileXml & ".xml")
                dt = ds.Tables("Scheda")
                If dt.Rows.Count > 0 Then
                    For Each row In dt.Rows
                        ' se il flag GiornoIntero è False allora inserisco l'evento alla sua riga corrispondente
                        ' altrimenti lo aggiungo in cima al giorno
                        Dim Str As New StrDayHours
                        ' Column 10 is GiornoIntero.
                        If row.Item(10) = False Then ' evento ordinario
                            Dim Pos As Int16 = InStr(row.Item(14), ".")
                            Dim OraInt As Int16
                            ' For "14.30" InStr returns 3, so Substring(0, 2) gives "14" and
                            ' Indice becomes 7, slot Ora07.
                            OraInt = row.Item(14).ToString.Substring(0, Pos - 1)
                            Dim Indice As Int16 = OraInt - 7
                            Str.Riga = Indice
                            Str.Icona = row.Item("IDIcona")
                            Str.Avviso = row.Item("Avviso")
                            Str.Oggetto = row.Item("Oggetto")
                            Str.GiornoIntero = False
                            Str.OraInizio = row.Item(14)
                            Str.OraFine = row.Item(15)
                            Str.TxtGrassetto = row.Item("TxtGr")
                            Str.TxtNr = row.Item("TxtNr")
                            Str.Occupato = True

                            ' When two rows share a start hour, the later row takes the slot and
                            ' the one it displaces moves to the first free slot after it.
                            If Not _Eventi(Str.Riga).Occupato Then
                                _Eventi(Str.Riga) = Str
                            Else
                                Dim y As StrDayHours = _Eventi(Str.Riga)
                                With _Eventi(Str.Riga)
                                    _Eventi(Str.Riga) = Str
                                End With
                                Dim i2 As Int16
                                ' The search starts at Str.Riga, already taken by the new row; if
                                ' no later slot is free, the displaced event is not kept.
                                For i2 = Str.Riga To _Eventi.Length - 1
                                    If Not _Eventi(i2).Occupato Then
                                        _Eventi(i2) = y
                                        Exit For
                                    End If
                                Next
                            End If
                        Else
                            ' Riga stays 100 even after the event is placed in a slot below, so
                            ' for whole-day events Riga does not match the slot index.
                            Str.Riga = 100 ' le righe da 0 este6 sono evneti giornalieri che si occupano della lsitadegli eventi giornalieri
                            Str.Icona = row.Item("IDIcona")
                            Str.Avviso = row.Item("Avviso")
                            Str.Oggetto = row.Item("Oggetto")
                            Str.GiornoIntero = True
                            Str.TxtGrassetto = row.Item("TxtGr")
                            Str.TxtNr = row.Item("TxtNr")
                            Str.Occupato = True
                            Evv(contEventi) = Str
                            contEventi += 1
                        End If
                    Next
                    ' una volta letti i dati e aggiornati i campi caricheremo i vari componenti visuali

                    ' riordino l'array di eventi verificando che ci sono buchi e li spostaqno nelle prime posizioni
                    Dim U As Int16 = 0
                    Dim Cont2 As Int16 = 0

                    ' Whole-day events fill empty slots from the top in file order; the loop stops
                    ' once U passes contEventi - 1. With one whole-day event and slot 0 taken,
                    ' slots 0 and 1 are examined and slot 1 receives it.
                    For U = 0 To _Eventi.Length - 1
                        If Not _Eventi(U).Occupato Then
                            _Eventi(U) = Evv(Cont2)
                            Cont2 += 1
                        End If
                        If U > (contEventi - 1) Then
                            Exit For

                        End If

                    Next
                End If
            End If

            ' Paints each slot control from its array entry by name, so control and array must
            ' stay the same length.
            For i As Int16 = 0 To _Eventi.Length - 1
                If _Eventi(i).Occupato Then
                    Dim j As Int32 = i
                    ora = Me.Controls("Ora" & Format(i, "00"))
                    ' Whole-day events leave Label2 as it was; only ordinary events show a start -
                    ' end range.
                    If Not _Eventi(j).GiornoIntero Then
                        ora.Label2.Text = _Eventi(j).OraInizio.ToShortTimeString & " - " & _Eventi(j).OraFine.ToShortTimeString
                    End If
                    ora.Label3.Text = _Eventi(j).Oggetto
                    ora.Icona = _Eventi(j).Icona
                Else
                    ora = Me.Controls("Ora" & Format(i, "00"))
                    ora.Label3.Text = ""
                    ora.Icona = CtrlSingleDay.EnuIcona.Nessuna
                    ' Empty slots get back their hour label, so slot 3 shows "10:00".
                    ora.Ora = Format(i + 7, "00") & ":00"

                End If
            Next
            CtrlSingleDay1.Icona = CtrlSingleDay.EnuIcona.Note
            CtrlSingleDay1.TextGrassetto = ""
            CtrlSingleDay1.TextNormale = ""
            ' Reloading also drops the selection, restoring the orange border of the last selected
            ' slot.
            If OldIndexRiga <> -1 Then
                Dim a As CtrlOra = Me.Controls("Ora" & Format(OldIndexRiga, "00"))
                a.CustomPanel2.BorderColor = Color.Orange
                a.Refresh()

                OldIndexRiga = -1
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
        'apro il giorno relativo dal file Xml
        CtrlSingleDay1.Data = MonthCalendar1.SelectionStart.ToShortDateString
        ' The header shows day and month name before the slots are reloaded for the new date.
        CtrlSingleDay1.TextTestata = Format(MonthCalendar1.SelectionStart, "dd MMMM")
        CaricaGiorno()

    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        ' Selecting an alert turns a note icon into an alarm icon; other icons and clearing the
        ' combo leave the icon unchanged.
        If sender.selectedindex > -1 And CtrlSingleDay1.Icona = CtrlSingleDay.EnuIcona.Note Then CtrlSingleDay1.Icona = CtrlSingleDay.EnuIcona.Sveglia
    End Sub

End Class
