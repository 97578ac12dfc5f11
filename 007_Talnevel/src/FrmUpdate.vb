Imports System.Data.OleDb
Imports System.IO
Imports System.Net
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports Ionic

Public Class FrmUpdate
    Public Enum EnuTypeAggiornamento
        Programma = 0
        Prezzi = 1
        Avviso = 2
    End Enum

    ''' <summary>
    ''' Server descriptor, read once from DatiLocal when the form is constructed. Every download,
    ''' install and price step indexes this array by position as listed below. A missing file makes
    ''' construction throw, and a file shorter than nine lines makes the index-8 lookup throw.
    ''' </summary>
    Dim strServer() As String = File.ReadAllLines(DatiLocal & "\UpServer.csb")
    '0 = Data Dell'update ( al click dell'utente del logout)
    '1 = Ore dell'inizio update ( al click dell'utente del logout)
    '2 = Tipo update 0=programma 1=Prezzi 2=Avviso senza inizio installazione
    '3 = logout dopo l'update 0= no - 1 = si
    '4 = Nome del file zippato da scaricare o Nome del file Avviso in caso 2)
    '5 = Esplicazione dell'aggiornamento
    '6 = versione di rilascio
    '7 = Data di rilascio dell'aggiornamento
    '8 = versione a cui far riferimento x exc
    Public WriteOnly Property AggiornaSoloPrezzi() As Boolean
        Set(ByVal value As Boolean)
            ' Set this before the form is shown. Timer1's tick reads it to choose the price-list
            ' download over the program zip, and DownloadFileCallback2 reads it to go straight to
            ' the price import.
            _AggiornaSoloPrezzi = value
        End Set
    End Property
    Private _AggiornaSoloPrezzi As Boolean = False
    Public WriteOnly Property VaialDunque() As Boolean
        Set(ByVal value As Boolean)
            ' When set, Timer1 skips any download and calls the install directly. The install then
            ' also skips zip extraction, the manifest and the Temp cleanup, and only records the
            ' version and closes.
            _VaiAlDunque = value
        End Set
    End Property
    Private _VaiAlDunque As Boolean = False

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Timer1 fires once, because its tick handler disables it, and starts the download or
        ' install after the form is shown. Timer2 keeps the progress bar moving until a download
        ' completes.
        Timer1.Enabled = True
        Timer2.Enabled = True
    End Sub
    Private Sub upload_Listino()
        ' Downloads the price list asynchronously to Temp\listino.csb, which
        ' AvviaAggiornamentoPrezzi later reads. The Catch only sees errors raised while starting
        ' the transfer; transfer errors arrive in e.Error of DownloadFileCallback2.
        Dim client As New WebClient
        Dim Uri As Uri
        AddHandler client.DownloadFileCompleted, AddressOf DownloadFileCallback2
        Try
            Uri = New Uri("https://download.example/public/listino.csb")
            client.DownloadFileAsync(Uri, DatiLocal & "Temp\listino.csb", client)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub upload_file()
        If SetApp.Default.PostazionediRete Then
            If System.IO.File.Exists(DatiPath & "Temp\" & strServer(4)) Then
                If System.IO.File.Exists(DatiLocal & "Temp\" & strServer(4)) Then File.Delete(DatiLocal & "Temp\" & strServer(4))
                File.Copy(DatiPath & "Temp\" & strServer(4), DatiLocal & "Temp\" & strServer(4))
                Chiudi_Aggiornamento()
            End If
        Else
            Dim FilePath As String
            Dim Uri As Uri
            Dim client As New WebClient
            FilePath = DatiLocal & strServer(4)
            AddHandler client.DownloadFileCompleted, AddressOf DownloadFileCallback2
            Try
                Uri = New Uri("https://download.example/public/" & strServer(4))
                client.DownloadFileAsync(Uri, DatiLocal & "Temp\" & strServer(4), client)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Shared completion handler for both downloads. It restores the window, re-enables the buttons
    ''' and stops the Timer2 animation before checking the outcome. On failure it shows the error (a
    ''' cancel shows nothing) and leaves the form open.
    ''' </summary>
    Public Sub DownloadFileCallback2(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)
        Dim textdown As String
        WindowState = FormWindowState.Normal
        Button2.Enabled = True
        Button1.Enabled = True
        Timer2.Enabled = False
        If e.Error IsNot Nothing OrElse e.Cancelled Then
            If e.Error IsNot Nothing Then MsgBox(e.Error.Message)
            Exit Sub
        End If
        ProgressBar1.Value = 100
        If _AggiornaSoloPrezzi Then
            Text = "Aggiornamento dei Prezzi Tabacchi"
            textdown = "Aggiornamento dei prezzi dei Tabacchi"
            Label2.Visible = True
            Label2.Text = textdown
            ' The price-only path goes straight to the import and skips Chiudi_Aggiornamento, so
            ' update.csb is not rewritten.
            AvviaAggiornamentoPrezzi()
        Else
            Chiudi_Aggiornamento()
        End If
    End Sub
    Private Sub Chiudi_Aggiornamento()
        Dim testo As String
        Dim path As String = DatiLocal & "update.csb"
        Dim str() As String = File.ReadAllLines(path)
        ' Day and month are zero-padded and the year is appended as is. For example, day 5 and
        ' month 3 give "0503" followed by the four-digit year.
        str(0) = Format(Date.Today.Day, "00") & Format(Date.Today.Month, "00") & Date.Today.Year
        Dim rnd As New Random
        ' The minute part is a random 0–59, not the clock minute. Hour 9 with a random 7 gives
        ' "0907".
        str(1) = Format(Now.Hour, "00") & Format(rnd.Next(60), "00")
        str(2) = strServer(0)
        Select Case CType(strServer(2), EnuTypeAggiornamento)
            Case EnuTypeAggiornamento.Avviso
                Text = "Avviso agli utenti"
                ProgressBar1.Visible = False
                Label1.Visible = False
                testo = Replace(strServer(5), "§", vbCr)
                Label2.Visible = True
                Label2.Text = testo
            Case (EnuTypeAggiornamento.Prezzi)
                Text = "Aggiornamento dei Prezzi Tabacchi"
                testo = Replace(strServer(5), "§", vbCr)
                Label2.Visible = True
                Label2.Text = testo
                AvviaAggiornamentoPrezzi()
                ' The logout flag is 0 for prices and 1 for a program update. The notice case
                ' leaves it as read.
                str(3) = "0"
            Case (EnuTypeAggiornamento.Programma)
                Text = "Aggiornamento del Programma"
                testo = Replace(strServer(5), "§", vbCr)
                Label2.Visible = True
                Label2.Text = testo
                AvviaInstallazioneAggiornamentoProgramma()
                str(3) = "1"
        End Select
        File.WriteAllLines(path, str)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Unless _VaiAlDunque is set, extracts the downloaded zip into Temp (overwriting), applies the
    ''' files.txt manifest and cleans Temp. In every successful path it then updates logupdate.csb,
    ''' flags a setup change and closes. The Owner must be a FrmTraspare, because the cast near the
    ''' end requires it.
    ''' </summary>
    Private Sub AvviaInstallazioneAggiornamentoProgramma()
        Dim setup As FrmTraspare
        If _VaiAlDunque Then
        Else
            Dim setupfile As String = DatiLocal & "Temp\" & strServer(4)
            Dim dirtemp As String = DatiLocal & "Temp"
            Try
                ' Set before extraction and cleared in the Catch, so it stays True only when every
                ' entry extracted without error.
                _DownloadUpdateOK = True
                Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(setupfile)
                    AddHandler zip.ExtractProgress, AddressOf MyExtractProgress
                    For Each e As Ionic.Zip.ZipEntry In zip
                        e.Extract(dirtemp, True)
                    Next
                End Using
            Catch ex As Exception
                ' On any extraction failure, update.csb gets yesterday's date with logout flag 0,
                ' and the form closes. DateAdd handles month and year rollover: on the 1st it
                ' yields the last day of the previous month.
                _UpdateFail = True
                _DownloadUpdateOK = False
                Dim path As String = DatiLocal & "update.csb"
                Dim str() As String = File.ReadAllLines(path)
                str(0) = Format(DateAdd(DateInterval.Day, -1, Date.Today).Day, "00") & Format(DateAdd(DateInterval.Day, -1, Date.Today).Month, "00") & DateAdd(DateInterval.Day, -1, Date.Today).Year
                Dim rnd As New Random
                str(1) = Format(Now.Hour, "00") & Format(rnd.Next(60), "00")
                str(2) = strServer(0)
                str(3) = "0"
                File.WriteAllLines(path, str)
                Me.Close()
                Exit Sub
            End Try
            Dim fd As String
            Dim tfile As FileText
            ' files.txt is parsed with square-bracket delimiters. Column 0 is a folder relative to
            ' AppLocal and column 1 a file name. An empty name only ensures the folder exists.
            ' Folder ROOT sets aggiornaEXE instead of copying. Any other row copies the file from
            ' Temp, overwriting.
            If System.IO.File.Exists(DatiLocal & "Temp\files.txt") Then
                tfile = New FileText(DatiLocal & "Temp\files.txt")
                With tfile
                    .CharOpen = "["
                    .CharClose = "]"
                    .Open()
                    Dim i As Short
                    For i = 0 To .numeroRighe - 1
                        If .Riga(i, 1) = "" Then
                            If Not Directory.Exists(AppLocal & .Riga(i, 0)) Then
                                Directory.CreateDirectory(AppLocal & .Riga(i, 0))
                            End If
                        Else
                            If .Riga(i, 0).ToUpper = "ROOT" Then
                                SetUpdate.Default.aggiornaEXE = True
                                SetUpdate.Default.Save()
                            Else
                                File.Copy(DatiLocal & "Temp\" & .Riga(i, 1), AppLocal & .Riga(i, 0) & "\" & .Riga(i, 1), True)
                            End If
                        End If
                    Next i
                End With
            End If
            Try
                ' Deletes every Temp file whose lowercase path contains none of setup.exe, .msi,
                ' the zip name, listino.csb or .zip. Errors during cleanup are ignored.
                For Each fd In Directory.GetFiles(DatiLocal & "Temp")
                    If InStr(fd.ToLower, "setup.exe") = 0 And InStr(fd.ToLower, ".msi") = 0 And InStr(fd.ToLower, strServer(4)) = 0 And InStr(fd.ToLower, "listino.csb") = 0 And InStr(fd.ToLower, ".zip") = 0 Then
                        File.Delete(fd)
                    End If
                Next
            Catch ex As Exception

            End Try
        End If
        '17/05/07 sistema messaggio update
        Dim ov As Short = 15
        Dim ver As Short
        ' logupdate.csb holds one row per version, parsed with angle-bracket delimiters. An empty
        ' file is created first so Open has something to read.
        Dim fileLogverSetup As String = DatiLocal & "logupdate.csb"
        Dim tfv As FileText
        If Not System.IO.File.Exists(DatiLocal & "logupdate.csb") Then
            System.IO.File.Create(DatiLocal & "logupdate.csb").Dispose()
        End If
        tfv = New FileText(fileLogverSetup)
        With tfv
            .CharOpen = "<"
            .CharClose = ">"
            .Open()
            Dim trovato As Boolean = False
            Dim i As Short
            Dim ultimavers As Short = 0
            If .numeroRighe > 0 Then
                For i = 0 To .numeroRighe - 1
                    ultimavers = CType(.Riga(i, 0), Short)

                    If .Riga(i, 0) = strServer(8) Then
                        trovato = True
                        Exit For
                    End If
                Next i
            End If
            ' If the server version is not found, rows are appended from the last logged version
            ' plus one up to it, each with second column 0. With a last row of 12 and server
            ' version 15, rows 13, 14 and 15 are added. An empty log starts at 1, and a server
            ' version at or below the last row adds nothing.
            If Not trovato Then
                Dim NewLine(1) As String
                For ver = ultimavers + 1 To strServer(8)
                    NewLine(0) = ver
                    NewLine(1) = 0
                    .Append(NewLine)
                Next ver
            End If
        End With

        ' The saved flag persists for the next start. The owner form's picture is replaced before
        ' this form closes.
        SetUpdate.Default.DaAvviareSetupUpdateCambioPicture = True
        SetUpdate.Default.Save()
        setup = CType(Me.Owner, FrmTraspare)
        setup.PictureBox1.Image = Image.FromFile(AppPath & "HomeImages\Accessori\VLC.png")
        setup.PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        Me.Close()

    End Sub

    ''' <summary>
    ''' Saves the release date to AggprzTab.csb in DatiPath, then reads listino.csb rows (code,
    ''' description, price in braces). Each row is matched to a category-1 article and its purchase
    ''' and selling prices are updated, plus the description if the user agreed. Unmatched rows are
    ''' listed and can be printed, and Timer3 closes the form afterwards.
    ''' </summary>
    Private Sub AvviaAggiornamentoPrezzi()
        Dim listino As DataTable
        listino = Dbase.DatasetOpen("select ID, CodiceArticolo from Articolo where IDcatego = 1", "AllArtTabacAddPrz")
        Dim path() As String = {strServer(7).Substring(0, 2) & "/" & strServer(7).Substring(2, 2) & "/" & strServer(7).Substring(4, 4)}
        Dim dataagg As Date = CDate(strServer(7).Substring(0, 2) & "/" & strServer(7).Substring(2, 2) & "/" & strServer(7).Substring(4, 4))
        path(0) = Format(dataagg.Day, "00") & Format(dataagg.Month, "00") & dataagg.Year
        File.WriteAllLines(DatiPath & "AggprzTab.csb", path)
        Dim filelistino As String = DatiLocal & "\Temp\listino.csb"
        Dim tfile As New FileText(filelistino)

        'listview
        Dim ArtNoT As New FrmArtNoTraf
        Dim itm As ListViewItem
        Dim str(2) As String
        Dim lista() As DataRow
        With tfile
            .CharOpen = "{"
            .CharClose = "}"
            .Open()

            Dim fprogress As New FrmProgress
            fprogress.ProgressBar1.Maximum = .numeroRighe
            fprogress.ProgressBar1.Minimum = 0
            fprogress.Show()
            Dim IDArt As Integer = 0
            Dim i As Short
            Dim descrizione As String = ""
            Dim nullo As Boolean
            Dim risposta As Short
            For i = 0 To .numeroRighe - 1
                IDArt = 0
                If IsNumeric(.Riga(i, 0)) Then
                    ' A numeric code is matched raw or padded to three digits, so code "7" finds
                    ' "007" as well as "7". The loop below keeps only a candidate whose code
                    ' equals it as an integer.
                    lista = listino.Select("codicearticolo like '" & .Riga(i, 0) & "' or codicearticolo like'" & Format(CInt(.Riga(i, 0)), "000") & "'")
                Else
                    lista = New DataRow() {}
                End If
                If lista.Length > 0 Then
                    Dim j As Short
                    For j = 0 To lista.Length - 1
                        If CInt(lista(j).Item(1)) = CInt(.Riga(i, 0)) Then
                            IDArt = CInt(lista(j).Item(0))
                            Exit For
                        End If
                    Next j
                End If
                ' A row is applied only with a found article, a numeric code, a non-empty
                ' description and a numeric price. Any other row goes to the unmatched list.
                If IDArt > 0 And IsNumeric(.Riga(i, 0)) And .Riga(i, 1) <> "" And IsNumeric(.Riga(i, 2)) Then
                    descrizione = Replace(.Riga(i, 1), "&", "ß")
                    ' The user is asked once whether descriptions should change; the answer and
                    ' the fact it was asked are saved, so later imports reuse it.
                    If SetUpdate.Default.ChiestoUpdateDescrizione = False Then
                        risposta = MsgBox("Vuoi Modificare anche la descrizione degli articoli?", vbInformation + vbYesNo)
                        If risposta = vbYes Then
                            SetUpdate.Default.UpdatePrezzi_Descrizione = True
                        Else
                            SetUpdate.Default.UpdatePrezzi_Descrizione = False
                        End If
                        SetUpdate.Default.ChiestoUpdateDescrizione = True
                        SetUpdate.Default.Save()
                    End If
                    Dim newdesc As String = ""
                    ' Apostrophes become backticks so the description cannot end the SQL literal
                    ' early.
                    If SetUpdate.Default.UpdatePrezzi_Descrizione Then newdesc = ", Descrizione = '" & Replace(descrizione, "'", "`") & "'"
                    ' Commas become dots before Val, and the invariant culture keeps a dot in the
                    ' SQL, so "4,50" becomes "4.5".
                    Dim prezzo As String = Val(Replace(.Riga(i, 2), ",", ".")).ToString(System.Globalization.CultureInfo.InvariantCulture)
                    ' A result of 0 from EseguiCommandF is treated as "not updated" and warned
                    ' about. The same check follows for the selling price.
                    nullo = Dbase.EseguiCommandF("update articolo set przAcquistoNodoc = " & prezzo & newdesc & " where IDCatego = 1 AND ID = " & IDArt) = 0
                    If nullo Then
                        MsgBox("Attenzione, Articolo " & .Riga(i, 1) & " non trasferito...", MsgBoxStyle.Exclamation)
                    End If
                    If IDArt > 0 Then
                        nullo = Dbase.EseguiCommandF("update PrzVendita set PrzVendita = " & prezzo & " where IDArt = " & IDArt) = 0
                        If nullo Then
                            MsgBox("Attenzione, Articolo " & .Riga(i, 1) & " non trasferito...", MsgBoxStyle.Exclamation)
                        End If
                    End If
                Else
                    str(0) = .Riga(i, 0)
                    str(1) = .Riga(i, 1)
                    str(2) = .Riga(i, 2)
                    itm = New ListViewItem(str)
                    ArtNoT.ListView1.Items.Add(itm)
                End If
                fprogress.ProgressBar1.Value = i
            Next i
            fprogress.Close()
        End With
        'svuotamento dataset 
        Dbase.myDataSet.Tables("AllArtTabacAddPrz").Clear()
        Dbase.myDataSet.Tables("AllArtTabacAddPrz").Dispose()
        'fine svuotamento
        If ArtNoT.ListView1.Items.Count > 0 Then
            ' Only an OK from the dialog sends the unmatched rows to the report.
            ArtNoT.ShowDialog()
            If ArtNoT.DialogResult = Windows.Forms.DialogResult.OK Then
                stampaArticoliNoT(ArtNoT.ListView1)
                ArtNoT.Close()
            End If
        End If
        ' Closing through Timer3 lets this method, and Chiudi_Aggiornamento that may have called
        ' it, finish before the form goes away.
        Timer3.Enabled = True

    End Sub
    ''' <summary>
    ''' Copies the first three subitems of each list row into the typed table, binds it to the
    ''' report and shows FormReport. Every row must carry at least three subitems.
    ''' </summary>
    Private Sub stampaArticoliNoT(ByVal listv As ListView)
        Dim revrep As New RptArtNoT
        Dim tblNotT As New DSetArtNoT.DTArtNoTDataTable
        Dim rowArtnot As DataRow
        Dim i As Short
        For i = 0 To listv.Items.Count - 1
            rowArtnot = tblNotT.NewRow
            With listv.Items.Item(i)
                rowArtnot(0) = .SubItems(0).Text
                rowArtnot(1) = .SubItems(1).Text
                rowArtnot(2) = .SubItems(2).Text
            End With
            tblNotT.Rows.Add(rowArtnot)
        Next i
        revrep.SetDataSource(tblNotT)
        FormReport.CrystalReportViewer1.ReportSource = revrep
        FormReport.Show()
    End Sub
    Private Sub MyExtractProgress(ByVal sender As Object, ByVal e As Ionic.Zip.ExtractProgressEventArgs)

    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub

    Private Sub CustomPanel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles CustomPanel1.Paint

    End Sub
    Private ProgValue As Int16 = 0
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling the sender makes this a one-shot start.
        sender.enabled = False

        If _VaiAlDunque Then
            AvviaInstallazioneAggiornamentoProgramma()
            Exit Sub
        End If

        If Not _AggiornaSoloPrezzi Then
            upload_file()
        End If
        If _AggiornaSoloPrezzi Then
            upload_Listino()
        End If

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Cycles the bar in steps of 5: after 95, the value 100 resets to 5, so the bar never
        ' rests full while waiting.
        ProgValue += 5
        If ProgValue >= 100 Then ProgValue = 5
        ProgressBar1.Value = ProgValue
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Fires after the price import enables Timer3, and closes the form.
        Me.Close()
    End Sub
End Class
