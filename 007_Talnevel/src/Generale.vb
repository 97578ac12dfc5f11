''' <summary>
''' Holds the state and helpers shared across the program: folders derived from the user's
''' application-data path, database and server settings, cached lookup tables and the running sales
''' totals. The barcode and direct-code lookups read AllCodBarDT and AllCodDirDT. AggiornaAllDtable
''' loads both, and CodbarIDArt reloads them on a miss, so AggiornaAllDtable must run before the
''' first lookup. Registration runs through CtrlAttivo: a network station reads the stored key file,
''' and any other machine queries the web host or falls back to InviaPrimaAttivazione, which checks
''' a typed number through ReturnMatricola. VerificaAggiornamentiSplash applies numbered schema
''' steps tracked in a local log, and the two Stato methods save and restore the day's totals.
''' </summary>
Module Generale
    ''' <summary>
    ''' InStr is 1-based and returns 0 when the folder name is absent. In that case the Substring on
    ''' the next line gets a length of -2 and throws as soon as the module is first used.
    ''' </summary>
    Private PosLanlara As Integer = InStr(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "Lanlara Software")
    ''' <summary>
    ''' Cuts the path just before the backslash that precedes the searched folder name. Example:
    ''' with C:\Data\ followed by the name, the name starts at position 9, so Substring(0, 7) gives
    ''' C:\Data.
    ''' </summary>
    Public MyPercorsoProtect As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData.Substring(0, PosLanlara - 2)
    Private MyPercorso As String = MyPercorsoProtect & "\Lanlara\Talnevel"
    ''' <summary>
    ''' AppPath and AppLocal hold the same text, as do DatiPath and DatiLocal. The methods below use
    ''' DatiLocal for logupdate.csb, Stato.csb and the upload file, and DatiPath for ute.csb and
    ''' CtrlNet.csb.
    ''' </summary>
    Public DatiPath As String = MyPercorso & "\Dati\"
    Public AppPath As String = MyPercorso & "\"
    Public AppLocal As String = MyPercorso & "\"
    Public DatiLocal As String = MyPercorso & "\Dati\"
    Public DBServer As String = ".\SQLEXPRESS"
    Public DBNome As String = "TalnevelArch"
    Public DBPwd As String = ""
    ''' <summary>
    ''' Built once from the image folder setting when the module is first touched, so changing that
    ''' setting later does not change this path.
    ''' </summary>
    Public ImgPath As String = AppPath & TouchForm.Default.PathImg & "\"
    ''' <summary>
    ''' Format pattern with a mandatory units digit, then a point, then the text of the CifreDec
    ''' setting as the decimal part.
    ''' </summary>
    Public CifreDec As String = "###0." & (SetConfig.Default.CifreDec)
    Public TipoGestTabacco As RoutForm.ClsGestTabacos.TipoScortaTabacchi = RoutForm.ClsGestTabacos.TipoScortaTabacchi.Grammi
    Public SizeForm As Size = SetApp.Default.SizeForm

    ''' <summary>
    ''' Annocorrente and DataCorrente are captured at the first use of the module and never
    ''' refreshed, so a session running past midnight keeps the old date.
    ''' </summary>
    Public Annocorrente As String = Today.Year
    Public DataCorrente As Date = Date.Today

    ''' <summary>
    ''' Target folder for the upload in InviaPrimaAttivazione, which appends the piva value plus
    ''' .txt as the file name.
    ''' </summary>
    Public URLServerFTP As String = "ftp://ftp.software-house.example/Utenti/"
    Public passFTP As String = "<FTP_PASSWORD>"
    Public userFTP As String = "ftpuser"

    Public URLServerWeb As String = "utenti.software-house.example"


    Public _Operatore As New ClsOperatore

    Public ListCatego As RoutForm.CategoSys


    Public Ubicatio As RoutForm.Ubicazione
    Public _NetworkNoDisponibile As Boolean = False
    Public _UpdateFail As Boolean = False
    Public _DownloadUpdateOK As Boolean = False
    Public _ScaricatoUpserverOK As Boolean = False


    ''' <summary>
    ''' StatoTransazioniGeneraliSalva and StatoTransazioniGeneraliRecupera persist three of its
    ''' values to Stato.csb.
    ''' </summary>
    Public Stato As VarVendita
    ' per la Gestione Barre Prodotto
    Public AllCodBarDT As DataTable
    Public IsPostazioneRete As Boolean = False

    ''' <summary>
    ''' Starts a program hidden and, when wait is True, blocks until it exits. Percorso becomes the
    ''' FileName alone, so it must name only the executable, with no arguments.
    ''' </summary>
    Public Sub ShellExe(ByVal Percorso As String, ByVal wait As Boolean)

        ' with the system's separator: under Mono a program named by a backslash path does not start
        ' (regfattura, reg_nofiscale from <AppLocal>\Cassa)
        Dim proSi As New ProcessStartInfo(Percorso.Replace("\"c, IO.Path.DirectorySeparatorChar))
        proSi.WindowStyle = ProcessWindowStyle.Hidden
        ' UseShellExecute must be False for CreateNoWindow to take effect.
        proSi.UseShellExecute = False

        Dim proces As New Process
        proces.StartInfo = proSi
        proces.StartInfo.CreateNoWindow = True

        ' A start failure, such as a missing file, is caught and dropped, so the caller gets no
        ' sign that nothing ran.
        Try
            proces.Start()
            If wait = True Then
                proces.WaitForExit()
            End If
        Catch ex As Exception
        End Try
        ' Disposing releases only the Process object; with wait False the started program keeps
        ' running.
        proces.Dispose()

    End Sub

    ''' <summary>
    ''' Short form that always waits for the program to end.
    ''' </summary>
    Public Sub ShellExe(ByVal Percorso As String)
        ShellExe(Percorso, True)
    End Sub

    ''' <summary>
    ''' Scans the cached barcode table in order, comparing the trimmed stored code with CodBar as
    ''' given (untrimmed, case-sensitive). Returns the trimmed description of the first match or an
    ''' empty string. AllCodBarDT must already be loaded, or the loop fails on Nothing.
    ''' </summary>
    Public Function CodbarExist(ByVal CodBar As String) As String
        Dim s As String
        For Each R As DataRow In AllCodBarDT.Rows
            If R.Item("CodBar").ToString.Trim = CodBar Then
                s = R.Item("Descrizione").ToString.Trim
                Return s
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Resolves a code to an article ID. It tries rules chosen by length, then an exact scan, then
    ''' one reload of both cached tables and a second scan. A code found nowhere reaches End
    ''' Function, so the result is the Integer default 0.
    ''' </summary>
    Public Function CodbarIDArt(ByVal Codbar As String) As Integer
        Dim Trovato As Boolean = False
        If Codbar.Length = 24 Then
            ' For 24-character codes only the first four characters are matched as a prefix,
            ' limited to rows with IDTipologia 11, and the first such row wins. With no match the
            ' code falls through to the later rules.
            Dim Righe() As DataRow = AllCodBarDT.Select("Codbar like '" & Codbar.Substring(0, 4) & "%' and IDTipologia = 11")
            For Each R1 As DataRow In Righe
                Dim IDArt As Integer = R1.Item("IDArt")
                Return IDArt
            Next
            If Trovato = True Then
                Return 0
            End If

        End If

        ' A three-character code is a direct code looked up in AllCodDirDT, not in the barcode
        ' table. Example: "007" becomes 7 and matches codDir = 7. A non-numeric code or a missing
        ' row returns 0 without trying the barcode scans below.
        If Codbar.Length = 3 Then
            If Not IsNumeric(Codbar) Then
                Return 0
            End If
            Dim ConvCodBar As Integer = CInt(Codbar)
            Dim Righe() As DataRow = AllCodDirDT.Select("codDir = " & ConvCodBar)
            If Righe.Length = 0 Then
                Return 0
            End If
            For Each R1 As DataRow In Righe
                Dim IDArt As Integer = R1.Item("ID")
                Return IDArt
            Next
            If Trovato = True Then
                Return 0
            End If
        End If
        ' For 18-character codes only the first 13 characters are used. The pattern has no
        ' wildcard, so the stored code must equal those 13 characters. No row falls through to the
        ' exact scan.
        If Codbar.Length = 18 Then
            Dim Righe() As DataRow = AllCodBarDT.Select("Codbar like '" & Codbar.Substring(0, 13) & "'")
            If Righe.Length > 0 Then
                Dim IDArt As Integer = Righe(0).Item("IDArt")
                Return IDArt
            End If
        End If
        Trovato = False
        ' Same exact-match rule as CodbarExist, against the full code.
        For Each R As DataRow In AllCodBarDT.Rows
            If R.Item("CodBar").ToString.Trim = Codbar Then
                Dim IDArt As Integer = R.Item("IDArt")
                Return IDArt
            End If
        Next
        If Trovato = False Then
            ' On a miss, the dataset's CodBarAll table is cleared and both caches are rebuilt from
            ' the database, then scanned once more so codes added since the last load are found.
            ' The rebuilt AllCodBarDT and AllCodDirDT replace the shared ones for every other
            ' caller.
            If Not IsNothing(Dbase.myDataSet.Tables("CodBarAll")) Then
                Dbase.myDataSet.Tables("CodBarAll").Clear()
            End If
            Dim q As New QueryGest("CodBarAll")
            AllCodBarDT = q.Dtable
            AllCodDirDT = New DataTable
            AllCodDirDT = Dbase.DatasetOpen("SELECT ID, codDir FROM Articolo WHERE codDir <> 0", "AllCodDir")
            For Each R As DataRow In AllCodBarDT.Rows
                If R.Item("CodBar").ToString.Trim = Codbar Then
                    Dim IDArt As Integer = R.Item("IDArt")
                    Return IDArt
                End If
            Next
        End If
    End Function


    ''' <summary>
    ''' Picks the start-up path: the modal first-run form while the Attivato setting is False,
    ''' otherwise the message texts and the main window.
    ''' </summary>
    Public Sub Controllo_Primo_Avvio_Versione()
        Try
            If SetConfig.Default.Attivato = False Then
                FrmPrimo.Icon = My.Resources._0521
                FrmPrimo.ShowDialog()
            Else

                ' msg is assigned only on this path; the first-run path leaves it as it was.
                msg = New ClsLanguage(ClsLanguage.TxtFileSezione.MsgBox)
                AvviaFrmMidi()
            End If
        Catch ex As System.InvalidOperationException
            MessageBox.Show(ex.Message, "Attenzione!!!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Attenzione!!!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the main window modelessly with its title from the NomeApplicazione setting; the call
    ''' returns at once.
    ''' </summary>
    Public Sub AvviaFrmMidi()
        Dim sa As SetApp = SetApp.Default
        MDIGo.Text = sa.NomeApplicazione
        MDIGo.Show()
        sa = Nothing
    End Sub

    ''' <summary>
    ''' Per-table state: a time, a status code and the open transaction.
    ''' </summary>
    Public Structure StrRistoTavolo
        Dim attesa As Date
        Dim Stato As Short
        Dim _Transazione As Transazioni
    End Structure
    ''' <summary>
    ''' Indexed by (room, table). VB array bounds are inclusive, so this holds 6 x 109 entries,
    ''' matching MAXNUMSALE and MaxTav.
    ''' </summary>
    Public _Tavoli(5, 108) As StrRistoTavolo

#Region "Funzioni Generali Aziendali"
    ''' <summary>
    ''' Shows the table count in a message box, then appends the name of each table in the shared
    ''' dataset to the list box without clearing it. Returns that same list box, typed as Object.
    ''' </summary>
    Public Function ReturnTablesDataset(ByVal listb As System.Windows.Forms.ListBox)
        MsgBox(Dbase.myDataSet.Tables.Count)
        For p As Short = 0 To Dbase.myDataSet.Tables.Count - 1
            listb.Items.Add(Dbase.myDataSet.Tables(p).TableName)
        Next
        Return listb
    End Function

    ''' <summary>
    ''' Accepts only eleven ASCII digits whose last digit matches the check digit computed from the
    ''' first ten. Example: for 1234567890, x = 40, y = 25, z = 2 and w = 67, giving remainder 7 and
    ''' check digit 3, so 12345678903 passes and 12345678904 fails.
    ''' </summary>
    Public Function CtrlPiva(ByVal piva As String) As Boolean
        If piva.Length <> 11 Then
            Return False
        End If
        ' Comparing chars rejects signs, spaces, points and non-ASCII digits, so every Substring
        ' below converts to a single digit.
        For Each c As Char In piva
            If c < "0"c OrElse c > "9"c Then Return False
        Next

        Dim Ia(10) As Integer
        'Array Ia che contiene i caratteri (digit) del numero
        Ia(0) = piva.Substring(0, 1)

        Ia(1) = piva.Substring(1, 1)

        Ia(2) = piva.Substring(2, 1)

        Ia(3) = piva.Substring(3, 1)

        Ia(4) = piva.Substring(4, 1)

        Ia(5) = piva.Substring(5, 1)

        Ia(6) = piva.Substring(6, 1)

        Ia(7) = piva.Substring(7, 1)

        Ia(8) = piva.Substring(8, 1)

        Ia(9) = piva.Substring(9, 1)

        Ia(10) = piva.Substring(10, 1)


        Dim x, y, z, w As Integer
        x = (Ia(1) + Ia(3) + Ia(5) + Ia(7) + Ia(9)) * 2
        y = Ia(0) + Ia(2) + Ia(4) + Ia(6) + Ia(8)
        z = 0
        ' z adds 1 for each odd-index digit of 5 or more. Doubling such a digit d gives two digits
        ' summing to 2d - 9, which has the same last digit as 2d + 1. The total modulo 10
        ' therefore equals the Luhn digit sum.
        If Ia(1) >= 5 Then z += 1
        If Ia(3) >= 5 Then z += 1
        If Ia(5) >= 5 Then z += 1
        If Ia(7) >= 5 Then z += 1
        If Ia(9) >= 5 Then z += 1
        w = x + y + z
        z = w Mod 10

        ' Reducing modulo 10 turns a remainder of 0 into check digit 0 instead of 10.
        w = 10 - z
        w = w Mod 10

        If Ia(10) = w Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Every free-text field of the upload file passes through Funzioni.TrovaApice before it is
    ''' written.
    ''' </summary>
    Private Function CtrlTesto(ByVal testo As String) As String
        Return Funzioni.TrovaApice(testo)
    End Function

    ''' <summary>
    ''' Registers this installation with the web host: it writes the customer data file, uploads it,
    ''' asks for an ID and stores the reply in the settings. It does nothing without a network or
    ''' when the ping fails. Any exception goes to the Catch, which only rewrites the local file
    ''' while the Attivato setting is False.
    ''' </summary>
    Public Sub InviaPrimaAttivazione()

        If My.Computer.Network.IsAvailable Then
            Try
                If My.Computer.Network.Ping(URLServerWeb) Then
                    ' Fourteen lines in fixed order: the SetUte fields, the NR setting, and
                    ' today's date as yyyy-MM-dd, built by hand so it does not depend on the
                    ' current culture.
                    Dim filestring(13) As String
                    With SetUte.Default
                        filestring(0) = CtrlTesto(.Ditta)
                        filestring(1) = CtrlTesto(.indirizzo)
                        filestring(2) = .cap
                        filestring(3) = CtrlTesto(.Citta)
                        filestring(4) = .prov
                        filestring(5) = .piva
                        filestring(6) = .CodFisc
                        filestring(7) = .telefono
                        filestring(8) = .cell
                        filestring(9) = .email
                        filestring(10) = .url
                        filestring(11) = .Fax
                        filestring(12) = SetApp.Default.NR
                        filestring(13) = CStr(Today.Year) & "-" & Format(Today.Month, "00") & "-" & Format(Today.Day, "00")
                        If System.IO.File.Exists(DatiLocal & .piva & ".txt") Then
                            System.IO.File.Delete(DatiLocal & .piva & ".txt")
                        End If
                        System.IO.File.WriteAllLines(DatiLocal & .piva & ".txt", filestring)
                    End With
                    ' FTP upload with the stored user and password, showing the framework's
                    ' progress dialog and a 2000 ms timeout. A failure throws into the Catch.
                    My.Computer.Network.UploadFile(DatiLocal & SetUte.Default.piva & ".txt", URLServerFTP & SetUte.Default.piva & ".txt", userFTP, passFTP, True, 2000)
                    Dim url As String = ""
                    ' A nonzero stored ID selects modifica.php and passes it along; zero selects
                    ' preattiva.php with the piva value only.
                    If SetApp.Default.ID <> 0 Then
                        url = "http://" & URLServerWeb & "/modifica.php?piva=" & SetUte.Default.piva & "&ID=" & SetApp.Default.ID
                    Else
                        url = "http://" & URLServerWeb & "/preattiva.php?piva=" & SetUte.Default.piva
                    End If
                    Dim Q As System.Net.WebRequest
                    Dim A As System.Net.WebResponse
                    Q = System.Net.WebRequest.Create(url)
                    A = Q.GetResponse()
                    Dim responserisposta As System.IO.StreamReader
                    responserisposta = New System.IO.StreamReader(A.GetResponseStream())
                    Dim stringarisposta As String = ""
                    Dim ConteggioNumRighe As Integer = 0
                    Dim Nid As String = "0"
                    ' Reads lines until the first non-empty numeric one, which Nid takes through
                    ' CLng; later lines are not read.
                    While Not stringarisposta Is Nothing
                        ConteggioNumRighe += 1
                        stringarisposta = responserisposta.ReadLine
                        If Not stringarisposta Is Nothing Then
                            If stringarisposta <> "" And IsNumeric(stringarisposta) Then
                                Nid = CLng(stringarisposta)
                                Exit While
                            End If
                        End If
                    End While
                    A.Close()
                    ' A numeric reply longer than six characters is saved to ute.csb and split by
                    ' position. Digits 0 and 1 are only read. Among digits 2 to 7, the last
                    ' nonzero one sets NumUtenreEstratto to its position minus 2. The rest from
                    ' index 8 becomes Nid. Example: 110010100042 has nonzero digits at 4 and 6,
                    ' giving 4, and 0042 gives Nid 42.
                    If IsNumeric(stringarisposta) And stringarisposta.Length > 6 Then
                        Dim filearray(0) As String
                        filearray(0) = stringarisposta
                        System.IO.File.WriteAllLines(DatiPath & "ute.csb", filearray)
                        Dim Chiave(8) As Short
                        Dim NumUtenreEstratto As Short = 0
                        Chiave(0) = CShort(stringarisposta.Substring(0, 1))
                        Chiave(1) = CShort(stringarisposta.Substring(1, 1))
                        Chiave(2) = CShort(stringarisposta.Substring(2, 1))
                        If Chiave(2) > 0 Then
                            NumUtenreEstratto = 0
                        End If
                        Chiave(3) = CShort(stringarisposta.Substring(3, 1))
                        If Chiave(3) > 0 Then
                            NumUtenreEstratto = 1
                        End If
                        Chiave(4) = CShort(stringarisposta.Substring(4, 1))
                        If Chiave(4) > 0 Then
                            NumUtenreEstratto = 2
                        End If
                        Chiave(5) = CShort(stringarisposta.Substring(5, 1))
                        If Chiave(5) > 0 Then
                            NumUtenreEstratto = 3
                        End If
                        Chiave(6) = CShort(stringarisposta.Substring(6, 1))
                        If Chiave(6) > 0 Then
                            NumUtenreEstratto = 4
                        End If
                        Chiave(7) = CShort(stringarisposta.Substring(7, 1))
                        If Chiave(7) > 0 Then
                            NumUtenreEstratto = 5
                        End If
                        ' CShort drops leading zeros and throws into the Catch when the tail is
                        ' above 32767.
                        Chiave(8) = CShort(stringarisposta.Substring(8, (stringarisposta.Length - 8)))
                        SetApp.Default.NR = NumUtenreEstratto
                        Nid = CStr(Chiave(8))
                        ' MsgBox returns 1 for OK; Cancel skips the ID check and the save below.
                        Dim UtentiGiàInstallati As Short = CShort(MsgBox("Questa Ditta ha già installato Talnevel:" & vbCr & "Se è una reistallazione sullo stesso PC o una postazione di rete continuare altrimenti premere Annulla", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel))
                        If UtentiGiàInstallati = 1 Then
                            Dim dlg As New FrmDialogIDMatricola
                            dlg.Label2.Text = "Inserire il Numero Identificativo del Cliente" & vbCr & "se non disponibile si prega di contattare la lanlara tel. 0123 456789"
                            dlg.ShowDialog()
                            Dim NumeroIDViaTel As String = ""
                            If dlg.DialogResult = Windows.Forms.DialogResult.OK Then
                                NumeroIDViaTel = dlg.TextBox1.Text
                                dlg.Close()
                            Else
                                Exit Sub
                            End If
                            ' A numeric entry is decoded with ReturnMatricola, which depends on
                            ' today's day, so the number must be produced for the same day. The
                            ' decoded text must then equal Nid exactly: for Nid 42 it has to
                            ' decode to 42, not 042.
                            If IsNumeric(NumeroIDViaTel) Then
                                NumeroIDViaTel = CStr(ReturnMatricola(NumeroIDViaTel))
                            End If

                            If NumeroIDViaTel <> Nid Then
                                MsgBox("Il Numero Inserito è errato, contattare la lanlara per la riattivazione!!!", MsgBoxStyle.Exclamation)
                                Exit Sub
                            End If
                            SetApp.Default.ID = CInt(Nid)
                            SetApp.Default.Save()
                        End If
                    Else
                        ' A shorter numeric reply takes this path. The first registration date is
                        ' stored once as yyMMdd, and the reply becomes the stored ID.
                        If SetDesktop.Default.dreg = "" Then
                            Dim Anno As String = Today.Year.ToString.Substring(2, 2)
                            Dim Mese As String = Format(Today.Month, "00")
                            Dim giorno As String = Format(Today.Day, "00")
                            Dim DataPrimaReg As String = Anno & Mese & giorno
                            SetDesktop.Default.dreg = DataPrimaReg
                            SetDesktop.Default.Save()
                        End If
                        SetApp.Default.ID = CInt(Nid)
                        SetApp.Default.Save()
                    End If


                End If
            Catch ex As Exception
                ' After a failure the data file is still rewritten locally, but only while
                ' Attivato is False, and it is not uploaded.
                If Not SetConfig.Default.Attivato Then
                    Dim filestring(13) As String
                    With SetUte.Default
                        filestring(0) = CtrlTesto(.Ditta)
                        filestring(1) = CtrlTesto(.indirizzo)
                        filestring(2) = .cap
                        filestring(3) = CtrlTesto(.Citta)
                        filestring(4) = .prov
                        filestring(5) = .piva
                        filestring(6) = .CodFisc
                        filestring(7) = .telefono
                        filestring(8) = .cell
                        filestring(9) = .email
                        filestring(10) = .url
                        filestring(11) = .Fax
                        filestring(12) = SetApp.Default.NR
                        filestring(13) = CStr(Today.Year) & "-" & Format(Today.Month, "00") & "-" & Format(Today.Day, "00")
                        If System.IO.File.Exists(DatiLocal & .piva & ".txt") Then
                            System.IO.File.Delete(DatiLocal & .piva & ".txt")
                        End If
                        System.IO.File.WriteAllLines(DatiLocal & .piva & ".txt", filestring)
                    End With
                End If
            End Try
        End If
    End Sub



    ''' <summary>
    ''' Refreshes the registration state at start-up. A network station reads the key in ute.csb and
    ''' takes its station number from CtrlNet.csb. Any other installation either registers through
    ''' InviaPrimaAttivazione when no ID is stored, or asks control.php for the current key, saves
    ''' it to ute.csb and reports to append.php. A failed ping or control request leaves the stored
    ''' settings unchanged.
    ''' </summary>
    Public Sub CtrlAttivo()
        If SetApp.Default.PostazionediRete Then
            If Not System.IO.File.Exists(DatiPath & "ute.csb") Then
                Exit Sub
            Else
                ' Key layout by position: digit 0 sets legal, digit 1 sets ass, and digits 2 to 7
                ' fill abilRapid, which is only local here. The first line must hold at least
                ' eight characters.
                Dim arraystring() As String = System.IO.File.ReadAllLines(DatiPath & "ute.csb")
                SetUte.Default.legal = CType(arraystring(0).Substring(0, 1), Integer)
                SetUte.Default.ass = CType(arraystring(0).Substring(1, 1), Integer)
                SetUte.Default.Save()
                Dim abilRapid(5) As Boolean

                abilRapid(0) = CType(arraystring(0).Substring(2, 1), Integer)
                abilRapid(1) = CType(arraystring(0).Substring(3, 1), Integer)
                abilRapid(2) = CType(arraystring(0).Substring(4, 1), Integer)
                abilRapid(3) = CType(arraystring(0).Substring(5, 1), Integer)
                abilRapid(4) = CType(arraystring(0).Substring(6, 1), Integer)
                abilRapid(5) = CType(arraystring(0).Substring(7, 1), Integer)
            End If
            ' CtrlNet.csb holds a station number and a computer name per row. A known name reuses
            ' its number; a new name is appended with one more than the highest number read.
            ' Example: rows 1 PC-A and 2 PC-B on computer PC-C append 3 PC-C and set NR to 3.
            If System.IO.File.Exists(DatiPath & "CtrlNet.csb") Then
                Dim FT As New FileText(DatiPath & "CtrlNet.csb")
                FT.Open()
                Dim CiclPc As Short = 0
                Dim FindPc As Boolean = False
                Dim NumPc As Short = 0
                For i As Short = 0 To FT.numeroRighe - 1
                    ' The highest number is complete only when the name is not found, which is the
                    ' only case that uses it.
                    If NumPc < FT.Riga(i, 0) Then NumPc = FT.Riga(i, 0)
                    If FT.Riga(i, 1) = My.Computer.Name Then
                        CiclPc = FT.Riga(i, 0)
                        FindPc = True
                        Exit For
                    End If
                Next
                If Not FindPc Then
                    Dim filestring(1) As String
                    filestring(0) = ((NumPc + 1))
                    filestring(1) = My.Computer.Name
                    FT.Append(filestring)
                    FT.save()
                    SetApp.Default.NR = NumPc + 1
                    SetApp.Default.Save()
                Else
                    SetApp.Default.NR = CiclPc
                    SetApp.Default.Save()
                End If
            Else
                ' With no list yet, this computer becomes station 1.
                Dim FT1 As New FileText(DatiPath & "CtrlNet.csb")
                Dim filestring(1) As String
                filestring(0) = CStr(1)
                filestring(1) = My.Computer.Name
                FT1.Append(filestring)
                SetApp.Default.NR = 1
                SetApp.Default.Save()
            End If
            ' A nonzero key digit for legal makes this condition true.
            If SetUte.Default.legal Then
                SetApp.Default.progstop = False
                SetApp.Default.CR = 15
                SetApp.Default.Save()
            End If
        Else
            If SetApp.Default.ID = 0 Then
                InviaPrimaAttivazione()
            Else
                Try
                    ' A failed ping or a ping exception ends the check quietly, keeping the
                    ' settings from the last successful run.
                    If Not My.Computer.Network.Ping(URLServerWeb) Then
                        Exit Sub
                    End If
                Catch ex As Exception
                    Exit Sub
                End Try

                Dim url As String = "http://" & URLServerWeb & "/control.php" & "?id=" & CStr(SetApp.Default.ID)
                Dim Q As System.Net.WebRequest
                Dim A As System.Net.WebResponse
                Q = System.Net.WebRequest.Create(url)
                Try
                    A = Q.GetResponse()
                Catch ex As Exception
                    Exit Sub
                End Try

                Dim responserisposta As System.IO.StreamReader
                responserisposta = New System.IO.StreamReader(A.GetResponseStream())
                Dim stringarisposta As String = ""
                Dim ConteggioNumRighe As Integer = 0
                ' Default key of eight zeros, kept when the reply has no numeric line.
                Dim Nid As String = "00000000"
                Dim Trovato As Boolean = False
                While Not stringarisposta Is Nothing
                    ConteggioNumRighe += 1
                    stringarisposta = responserisposta.ReadLine
                    If Not stringarisposta Is Nothing Then
                        If stringarisposta <> "" And IsNumeric(stringarisposta) Then
                            Nid = CStr(stringarisposta)
                            Trovato = True
                            Exit While
                        End If
                    End If
                End While
                ' With no numeric line, the stored ID is cleared so the next start goes through
                ' InviaPrimaAttivazione. OK also opens the first-run form modelessly at step 1,
                ' set to save and send the data.
                If Not Trovato Then
                    Dim Risposta As Short = CShort(MsgBox("Attenzione ID Utente non registrato, Ti preghiamo di inserire nuovamente i tuoi dati nella scheda Cliente.  " & vbCr & _
                                                        "Vuoi Registrarti nuovamente?", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel))
                    If SetApp.Default.ID <> 0 Then
                        SetApp.Default.ID = 0
                        SetApp.Default.Save()
                    End If
                    If Risposta = 1 Then
                        Dim Attivazione As New FrmPrimo
                        Attivazione.StatusStep = 1
                        Attivazione.SalvaDati = True
                        Attivazione.InviaALanlara = True
                        Attivazione.TopMost = False
                        Attivazione.Show()
                    End If

                End If
                Dim filestring(0) As String
                ' With the default key and legal already True, the stored state is kept and
                ' nothing is reported. Otherwise the key, which may be the eight zeros, overwrites
                ' ute.csb and the legal and ass settings.
                If Nid = "00000000" And SetUte.Default.legal = True Then
                    Exit Sub
                Else
                    filestring(0) = Nid
                    System.IO.File.WriteAllLines(DatiPath & "ute.csb", filestring)
                    SetUte.Default.legal = CType(Nid.Substring(0, 1), Integer)
                    SetUte.Default.ass = CType(Nid.Substring(1, 1), Integer)
                    SetUte.Default.Save()
                    If SetUte.Default.legal Then
                        SetApp.Default.progstop = False
                        SetApp.Default.CR = 15
                        SetApp.Default.Save()
                    End If
                    ' Report line: the ID padded to six digits (42 becomes 000042), then
                    ' PostazionediRete, legal and ass through CInt, then piva, hh:mm and the
                    ' computer name, joined by hyphens.
                    url = "http://" & URLServerWeb & "/append.php?ute=" & Format(SetApp.Default.ID, "000000") & "-" & CInt(SetApp.Default.PostazionediRete) & "-" & CInt(SetUte.Default.legal) & "-" & _
                                                                                        CInt(SetUte.Default.ass) & "-" & SetUte.Default.piva & "-" & Format(Now.Hour, "00") & ":" & Format(Now.Minute, "00") & "-" & _
                                                                                        My.Computer.Name
                    Q = System.Net.WebRequest.Create(url)
                    ' The reply is not read, and a failure of this request is not caught here, so
                    ' it reaches the caller.
                    A = Q.GetResponse()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Downloads urlmsg.txt from the web host and returns its lines in an array indexed by line
    ''' position. Returns Nothing when the request fails.
    ''' </summary>
    Public Function VerificaMessaggiServer() As String()

        Dim url As String = "http://" & URLServerWeb & "/urlmsg.txt"
        Dim Q As System.Net.WebRequest
        Dim A As System.Net.WebResponse
        Q = System.Net.WebRequest.Create(url)
        Try
            A = Q.GetResponse()
        Catch ex As Exception
            Exit Function
        End Try
        Dim responserisposta As System.IO.StreamReader
        responserisposta = New System.IO.StreamReader(A.GetResponseStream())
        Dim stringarisposta As String = ""
        Dim ConteggioNumRighe As Integer = 0
        Dim arrayMsg(4) As String
        ' Each non-empty line goes to the index of its position in the file. Blank lines leave
        ' Nothing at their index. The array starts with five slots and grows with ReDim Preserve.
        ' Example: lines A, blank, B give A, Nothing, B, Nothing, Nothing.
        While Not stringarisposta Is Nothing
            stringarisposta = responserisposta.ReadLine
            If Not stringarisposta Is Nothing Then
                If stringarisposta <> "" Then
                    If ConteggioNumRighe > arrayMsg.Length - 1 Then ReDim Preserve arrayMsg(ConteggioNumRighe)
                    arrayMsg(ConteggioNumRighe) = stringarisposta
                End If
            End If
            ConteggioNumRighe += 1
        End While
        responserisposta.Close()
        A.Close()
        Return arrayMsg
    End Function

    ''' <summary>
    ''' Rebuilds IvaClasse, ListCatego, Ubicatio, Listini, Reparti, AllCodBarDT, AllCodDirDT and
    ''' Fornitore from the database. DatasetNoCloseDB is held True for the whole batch and reset at
    ''' the end.
    ''' </summary>
    Public Sub AggiornaAllDtable()
        Dbase.DatasetNoCloseDB = True
        IvaClasse = New RoutForm.ClsIva
        ListCatego = New RoutForm.CategoSys
        Ubicatio = New RoutForm.Ubicazione
        Listini = New RoutForm.CLListini
        Reparti = New RoutForm.Clreparti
        ' The dataset's CodBarAll table is emptied first, so QueryGest refills it from an empty
        ' table.
        If Not IsNothing(Dbase.myDataSet.Tables("CodBarAll")) Then
            Dbase.myDataSet.Tables("CodBarAll").Clear()
        End If
        Dim q As New QueryGest("CodBarAll")
        AllCodBarDT = q.Dtable
        AllCodDirDT = New DataTable
        ' Only articles with a nonzero codDir are loaded, so a three-character code of 000 never
        ' resolves in CodbarIDArt.
        AllCodDirDT = Dbase.DatasetOpen("SELECT ID, codDir FROM Articolo WHERE codDir <> 0", "AllCodDir")
        Fornitore = New ClsIntestatario(ClsIntestatario.EnuTipology.Fornitori)
        Fornitore.Load()
        Dbase.DatasetNoCloseDB = False
    End Sub

    ''' <summary>
    ''' Goes from a category to its department through ListCatego and returns that department's rate
    ''' from Reparti. Both must be loaded by AggiornaAllDtable first.
    ''' </summary>
    Public Function FIvaVendita(ByVal IDCatego As Integer) As Double
        Dim IDReparto As Short = ListCatego.CategoField(IDCatego, RoutForm.CategoSys.campo.Reparto)
        Return Reparti.Iva(IDReparto)
    End Function

    ''' <summary>
    ''' Applies numbered database steps and records each as done in logupdate.csb, whose rows hold a
    ''' step number and a 0/1 flag between &lt; and &gt;. The log is padded to 13 rows, and the done
    ''' flags are collected into Aggiorn by step number. On a non-network station each step not yet
    ''' done runs in ascending order. Every done flag is then written back and the log saved.
    ''' </summary>
    Public Sub VerificaAggiornamentiSplash()
        'Aggiorna database

        Dim FtLog As FileText
        ' Closing the stream returned by File.Create releases the new file so FileText can open
        ' it.
        If Not System.IO.File.Exists(DatiLocal & "logupdate.csb") Then
            System.IO.File.Create(DatiLocal & "logupdate.csb").Close()
        End If
        FtLog = New FileText(DatiLocal & "logupdate.csb")
        FtLog.CharOpen = "<"
        FtLog.CharClose = ">"
        FtLog.Open()
        If FtLog.numeroRighe = 0 Then

            Dim filestringIniz(1) As String
            filestringIniz(0) = CStr(1)
            filestringIniz(1) = CStr(0)
            FtLog.Append(filestringIniz)
        End If
        ' Pads the log so steps up to 12 each have a row, with new rows marked not done.
        If FtLog.numeroRighe < 12 Then
            For AI As Short = FtLog.numeroRighe + 1 To 12
                Dim filestringIniz(1) As String
                filestringIniz(0) = CStr(AI)
                filestringIniz(1) = CStr(0)
                FtLog.Append(filestringIniz)
            Next

        End If
        ' Step 13 is added only when the log holds exactly twelve rows; a longer log is left as it
        ' is.
        If FtLog.numeroRighe = 12 Then
            Dim filestringIniz(1) As String
            filestringIniz(0) = CStr(13)
            filestringIniz(1) = CStr(0)
            FtLog.Append(filestringIniz)
        End If

        ' Repairs at most one row per start: the first row whose number is not its position plus
        ' one is removed and the log saved at once. Example: numbers 1, 2, 2, 3 lose the second 2.
        For i As Short = 0 To FtLog.numeroRighe - 1
            If FtLog.Riga(i, 0) <> i + 1 Then
                FtLog.RemoveAt(i)
                FtLog.save()
                Exit For
            End If
        Next
        ' Aggiorn is sized by the last step number so it can be indexed by step number directly;
        ' index 0 belongs to no step.
        Dim MaxAgg As Integer = CInt(FtLog.Riga(FtLog.numeroRighe - 1, 0))
        Dim Aggiorn(MaxAgg) As Boolean
        For i As Short = 0 To FtLog.numeroRighe - 1
            If FtLog.Riga(i, 1) = 1 Then

                Aggiorn(CInt(FtLog.Riga(i, 0))) = True

            End If
        Next
        ' Network stations never change the schema; they only write back the flags already read.
        If Not SetApp.Default.PostazionediRete Then
            For p As Short = 1 To Aggiorn.Length - 1
                If Not Aggiorn(p) Then
                    ' Step p runs Case p - 1, so step 1 is Case 0 and step 13 is Case 12. Case 11
                    ' needs the row that Case 10 inserts, so the ascending order matters. A step
                    ' that throws leaves the sub before the log is saved, so this run's steps are
                    ' not recorded and run again on the next start.
                    Select Case p - 1
                        Case 0
                            Dim CreaBarEti As DBNet.StrCreateTableField
                            CreaBarEti.NomeField = "etichetta"
                            CreaBarEti.TipoField = DBNet.TypoCampo._CHAR
                            CreaBarEti.Lunghezza = 80
                            CreaBarEti.ConsentiNull = True
                            Dbase.CreateField("Bar_Dosi", CreaBarEti)
                            Aggiorn(p) = True
                        Case 1
                            'Creazione della Colonna Movimentato Magazzino Acquisti

                            Dim FieldMovimentatoDetMovAcq As DBNet.StrCreateTableField
                            FieldMovimentatoDetMovAcq.NomeField = "movimentato"
                            FieldMovimentatoDetMovAcq.TipoField = DBNet.TypoCampo._BIT
                            ' The same field description is used for the purchase and the sales
                            ' article tables.
                            Dbase.CreateField("Doc_Acquisti_Articoli", FieldMovimentatoDetMovAcq)
                            'Creazione della Colonna Movimentato Magazzino Vendite
                            Dbase.CreateField("Doc_Vendita_Articoli", FieldMovimentatoDetMovAcq)
                            Aggiorn(p) = True
                        Case 2
                            Dim CreateFieldConvert As DBNet.StrCreateTableField
                            Dim VectorF(1) As DBNet.StrCreateTableField
                            CreateFieldConvert.NomeField = "IDDoc"
                            CreateFieldConvert.TipoField = DBNet.TypoCampo._INTEGER
                            CreateFieldConvert.Lunghezza = 4
                            CreateFieldConvert.ConsentiNull = True
                            VectorF(0) = CreateFieldConvert
                            CreateFieldConvert = New DBNet.StrCreateTableField
                            CreateFieldConvert.NomeField = "IDDocArts"
                            CreateFieldConvert.TipoField = DBNet.TypoCampo._INTEGER
                            CreateFieldConvert.Lunghezza = 4
                            CreateFieldConvert.ConsentiNull = True
                            VectorF(1) = CreateFieldConvert
                            Dim CreateField As DBNet.StrCreateTableRelazione
                            CreateField.NomeCampo = "IDDoc"
                            CreateField.NomeCampoDestinazione = "ID"
                            CreateField.NomeTabellaDestinazione = "Doc_Vendita"
                            'Creazione tabella Documenti Vendita Convertitit
                            Dbase.TableCreate("Doc_Vendita_Convertiti", VectorF, CreateField)
                            CreateField.NomeTabellaDestinazione = "Doc_Acquisti"
                            Dbase.TableCreate("Doc_Acquisti_Convertiti", VectorF, CreateField)
                            Aggiorn(p) = True
                        Case 3
                            'Creazione della Colonna CDeposito Edicola ArtikeAArtBol
                            Dim CreaFieldCDeposito As DBNet.StrCreateTableField
                            CreaFieldCDeposito.NomeField = "CDeposito"
                            CreaFieldCDeposito.TipoField = DBNet.TypoCampo._BIT
                            CreaFieldCDeposito.ConsentiNull = True
                            ' The column is created only when CommandBool reports False for a
                            ' query counting it. A failing CreateField is ignored, and the step is
                            ' still marked done.
                            If Not Dbase.CommandBool("select count(CDeposito) as conto from Edicola_ArtBol ") Then
                                Try
                                    Dbase.CreateField("Edicola_ArtBol", CreaFieldCDeposito)
                                Catch ex As Exception
                                End Try

                            End If
                            Aggiorn(p) = True
                        Case 4


                            ' This step makes no change but is still marked done.
                            Aggiorn(p) = True
                        Case 5
                            ' Deleting first keeps a single Consumo Interno row even if this step
                            ' runs again.
                            Dbase.EseguiComando("delete from operatori_TipoPermessi where Descrizione = 'Consumo Interno'")
                            Dbase.SQLField("Descrizione") = "Consumo Interno"
                            Dbase.SQLField("IDGruppoPermessi") = 1
                            Dbase.SQLAddrecord("operatori_TipoPermessi")
                            Aggiorn(p) = True

                        Case 6
                            Dim CreaFieldDifArtBolla As DBNet.StrCreateTableField
                            Dim VectorF(1) As DBNet.StrCreateTableField
                            CreaFieldDifArtBolla.NomeField = "IDEdicArtBol"
                            CreaFieldDifArtBolla.TipoField = DBNet.TypoCampo._INTEGER
                            CreaFieldDifArtBolla.Lunghezza = 4
                            CreaFieldDifArtBolla.ConsentiNull = False
                            VectorF(0) = CreaFieldDifArtBolla
                            CreaFieldDifArtBolla = New DBNet.StrCreateTableField
                            CreaFieldDifArtBolla.NomeField = "QC"
                            CreaFieldDifArtBolla.TipoField = DBNet.TypoCampo._SMALLINT
                            CreaFieldDifArtBolla.Lunghezza = 2
                            CreaFieldDifArtBolla.ConsentiNull = False
                            VectorF(1) = CreaFieldDifArtBolla
                            Dim StrDifBol As DBNet.StrCreateTableRelazione
                            StrDifBol.NomeCampo = "IDEdicArtBol"
                            StrDifBol.NomeCampoDestinazione = "ID"
                            StrDifBol.NomeTabellaDestinazione = "Edicola_ArtBol"
                            ' Both columns are non-null, and IDEdicArtBol is related to the ID of
                            ' Edicola_ArtBol.
                            Dbase.TableCreate("Edicola_Difformita", VectorF, StrDifBol)
                            StrDifBol.NomeTabellaDestinazione = "Edicola_ArtBol"
                            Aggiorn(p) = True

                        Case 7
                            Dim DescrSupp As DBNet.StrCreateTableField
                            Dim VectorF(2) As DBNet.StrCreateTableField
                            DescrSupp.NomeField = "ID"
                            DescrSupp.TipoField = DBNet.TypoCampo._INTEGER
                            DescrSupp.PrimariKey = True
                            DescrSupp.IdentitY = True
                            DescrSupp.Lunghezza = 4
                            DescrSupp.ConsentiNull = False
                            VectorF(0) = DescrSupp
                            DescrSupp = New DBNet.StrCreateTableField
                            DescrSupp.NomeField = "Descrizione"
                            DescrSupp.TipoField = DBNet.TypoCampo._CHAR
                            DescrSupp.Lunghezza = 80
                            DescrSupp.ConsentiNull = True
                            VectorF(1) = DescrSupp
                            DescrSupp = New DBNet.StrCreateTableField
                            DescrSupp.NomeField = "IDCatego"
                            DescrSupp.TipoField = DBNet.TypoCampo._INTEGER
                            DescrSupp.Lunghezza = 4
                            DescrSupp.ConsentiNull = False
                            VectorF(2) = DescrSupp
                            DescrSupp = New DBNet.StrCreateTableField
                            Dim RelForm As DBNet.StrCreateTableRelazione
                            RelForm.NomeCampo = "IDCatego"
                            RelForm.NomeCampoDestinazione = "ID"
                            RelForm.NomeTabellaDestinazione = "Categorie"
                            Dbase.TableCreate("Ristora_Formato", VectorF.Skip(1).ToArray, RelForm)
                            ' TableCreate makes the ID column itself (hence Skip(1)). FrmFormati also reads and writes each
                            ' format's portion: costosupp, Big, MezzaPorzio.
                            For Each NomeF As String In New String() {"costosupp", "Big", "MezzaPorzio"}
                                DescrSupp = New DBNet.StrCreateTableField
                                DescrSupp.NomeField = NomeF
                                DescrSupp.TipoField = DBNet.TypoCampo._INTEGER
                                DescrSupp.ConsentiNull = True
                                Dbase.CreateField("Ristora_Formato", DescrSupp)
                            Next
                            DescrSupp = New DBNet.StrCreateTableField
                            ReDim VectorF(2)
                            DescrSupp.NomeField = "ID"
                            DescrSupp.TipoField = DBNet.TypoCampo._INTEGER
                            DescrSupp.PrimariKey = True
                            DescrSupp.IdentitY = True
                            DescrSupp.Lunghezza = 4
                            DescrSupp.ConsentiNull = False
                            VectorF(0) = DescrSupp
                            DescrSupp = New DBNet.StrCreateTableField
                            DescrSupp.NomeField = "IDArticolo"
                            DescrSupp.TipoField = DBNet.TypoCampo._INTEGER
                            DescrSupp.Lunghezza = 4
                            DescrSupp.ConsentiNull = False
                            VectorF(1) = DescrSupp
                            DescrSupp = New DBNet.StrCreateTableField
                            DescrSupp.NomeField = "IDFormato"
                            DescrSupp.TipoField = DBNet.TypoCampo._INTEGER
                            DescrSupp.Lunghezza = 4
                            DescrSupp.ConsentiNull = False
                            VectorF(2) = DescrSupp
                            Dim relForm1 As DBNet.StrCreateTableRelazione
                            relForm1.NomeCampo = "IDFormato"
                            relForm1.NomeCampoDestinazione = "ID"
                            relForm1.NomeTabellaDestinazione = "Ristora_Formato"
                            ' TableCreate takes one relation, so the IDArticolo relation to
                            ' Articolo is added afterwards with CreaRelazione.
                            Dbase.TableCreate("Ristora_Formati", VectorF.Skip(1).ToArray, relForm1)
                            relForm1 = New DBNet.StrCreateTableRelazione
                            relForm1.NomeCampo = "IDArticolo"
                            relForm1.NomeCampoDestinazione = "ID"
                            relForm1.NomeTabellaDestinazione = "Articolo"
                            Dbase.CreaRelazione("Ristora_Formati", relForm1)
                            DescrSupp = New DBNet.StrCreateTableField
                            ' Eight entries for Ristora_Supplementi, where entry 0 describes the
                            ' ID that Skip(1) drops.
                            ReDim VectorF(7)
                            DescrSupp.NomeField = "ID"
                            DescrSupp.TipoField = DBNet.TypoCampo._INTEGER
                            DescrSupp.PrimariKey = True
                            DescrSupp.IdentitY = True
                            DescrSupp.Lunghezza = 4
                            DescrSupp.ConsentiNull = False
                            VectorF(0) = DescrSupp
                            'Descrizione
                            DescrSupp = New DBNet.StrCreateTableField
                            DescrSupp.NomeField = "Descrizione"
                            DescrSupp.TipoField = DBNet.TypoCampo._CHAR
                            DescrSupp.Lunghezza = 80
                            DescrSupp.ConsentiNull = True
                            VectorF(1) = DescrSupp
                            'Supplemento
                            DescrSupp = New DBNet.StrCreateTableField
                            DescrSupp.NomeField = "Supplemento"
                            DescrSupp.TipoField = DBNet.TypoCampo._BIT
                            DescrSupp.Lunghezza = 1
                            DescrSupp.ConsentiNull = False
                            VectorF(2) = DescrSupp
                            ' Escusione
                            DescrSupp = New DBNet.StrCreateTableField
                            DescrSupp.NomeField = "Esclusione"
                            DescrSupp.TipoField = DBNet.TypoCampo._BIT
                            DescrSupp.Lunghezza = 1
                            DescrSupp.ConsentiNull = False
                            VectorF(3) = DescrSupp
                            ' Prezzo Supplemento
                            DescrSupp = New DBNet.StrCreateTableField
                            DescrSupp.NomeField = "PrzSupp"
                            DescrSupp.TipoField = DBNet.TypoCampo._FLOAT
                            DescrSupp.Lunghezza = 8
                            DescrSupp.ConsentiNull = False
                            VectorF(4) = DescrSupp
                            'Categoria
                            DescrSupp = New DBNet.StrCreateTableField
                            DescrSupp.NomeField = "IDCatego"
                            DescrSupp.TipoField = DBNet.TypoCampo._INTEGER
                            DescrSupp.Lunghezza = 4
                            DescrSupp.ConsentiNull = True
                            VectorF(5) = DescrSupp
                            'Posizione Supplemento
                            DescrSupp = New DBNet.StrCreateTableField
                            DescrSupp.NomeField = "PosSupp"
                            DescrSupp.TipoField = DBNet.TypoCampo._SMALLINT
                            DescrSupp.Lunghezza = 2
                            DescrSupp.ConsentiNull = False
                            VectorF(6) = DescrSupp
                            'posizione Esclusioni
                            DescrSupp = New DBNet.StrCreateTableField
                            DescrSupp.NomeField = "PosEscl"
                            DescrSupp.TipoField = DBNet.TypoCampo._SMALLINT
                            DescrSupp.Lunghezza = 2
                            DescrSupp.ConsentiNull = False
                            VectorF(7) = DescrSupp
                            Dim relSupp As DBNet.StrCreateTableRelazione
                            Dbase.TableCreate("Ristora_Supplementi", VectorF.Skip(1).ToArray, relSupp)

                            Aggiorn(p) = True
                        Case 8
                            'Create Utile Clos
                            Dim CreaFieldUtil As DBNet.StrCreateTableField
                            CreaFieldUtil.NomeField = "Utili"
                            CreaFieldUtil.TipoField = DBNet.TypoCampo._FLOAT
                            CreaFieldUtil.ConsentiNull = True
                            Try
                                ' A failing CreateField is ignored, and the step still counts as
                                ' done.
                                Dbase.CreateField("Corrispettivi", CreaFieldUtil)
                            Catch ex As Exception
                            End Try

                            Aggiorn(p) = True

                        Case 9
                            'Create Operatore per ricevere i premi della Lotterie p9
                            Dim CreaFieldOpeLot As DBNet.StrCreateTableField
                            CreaFieldOpeLot.NomeField = "IDOperatore"
                            CreaFieldOpeLot.TipoField = DBNet.TypoCampo._INTEGER
                            CreaFieldOpeLot.ConsentiNull = True
                            Try
                                Dbase.CreateField("Lotterie_Vincite", CreaFieldOpeLot)
                            Catch ex As Exception
                            End Try

                            Aggiorn(p) = True

                        Case 10
                            'Iva Precedente
                            Dim Dt As DataTable
                            ' The insert is guarded by this select, so a rerun adds no second 21
                            ' row, and the two updates change nothing more when repeated.
                            Dt = Dbase.DatasetOpen("select Iva from Iva where Iva = 21")
                            If Dt.Rows.Count = 0 Then
                                Dbase.SQLField("Iva") = "21"
                                Dbase.SQLField("attivo") = True
                                Dbase.SQLAddrecord("Iva")
                            End If
                            Dbase.EseguiComando("UPDATE Iva set attivo = 0 where ID = 1")
                            Dbase.EseguiComando("UPDATE Reparti set IvaVendita = 21 where IvaVendita = 20")
                            Aggiorn(p) = True

                        Case 11
                            Dim ID_New As Integer = 1
                            ' A table of its own: DatasetOpen(sql) fills one shared table, whose first column is case 10's Iva.
                            Dim D As DataTable = Dbase.DatasetOpen("select ID from Iva where Iva = 21", "IvaNuova")
                            If D.Rows.Count > 0 Then
                                ID_New = D.Rows(0).Item(0).ToString()
                            End If
                            ' When no 21 row is found, ID_New stays 1, and the update rewrites
                            ' IDIva 1 to 1, changing nothing.
                            Dbase.EseguiComando("UPDATE Articolo set IDIva = " & ID_New & " where IDIva = 1")
                            Aggiorn(p) = True


                        Case 12
                            Dbase.EseguiComando("UPDATE Articolo set IDIva = 5 where IDIva = 21")

                            Aggiorn(p) = True
                    End Select
                End If
            Next
        End If
        ' Writes back every done flag, including ones already set, by finding the row whose number
        ' equals the index. The save below runs on network stations too.
        For i As Short = 0 To Aggiorn.Length - 1
            If Aggiorn(i) Then
                For k As Short = 0 To FtLog.numeroRighe - 1
                    If FtLog.Riga(k, 0) = i Then
                        FtLog.Riga(k, 1) = 1
                        Exit For
                    End If
                Next
            End If
        Next
        FtLog.save()
    End Sub
    ''' <summary>
    ''' Decodes a numeric string digit by digit against a ten-digit sequence that starts at the last
    ''' digit of today's day and counts up, wrapping after 9. Each digit becomes its position in
    ''' that sequence. Example on day 17: the sequence is 7,8,9,0,1,2,3,4,5,6, so 1234 becomes 4567.
    ''' Returns 0 for non-numeric input, otherwise a String of the same length.
    ''' </summary>
    Public Function ReturnMatricola(ByVal Matricola As String)
        If Not IsNumeric(Matricola) Then
            Return 0
        End If
        Dim ValMatrix(Matricola.Length - 1) As Char
        ValMatrix = Matricola.ToCharArray
        Dim Dt As Short = Today.Day
        ' Keeps only the last digit of the day: 17 gives 7, and 5 stays 5.
        If Dt.ToString.Length > 1 Then
            Dt = Dt.ToString.Substring(Dt.ToString.Length - 1, 1)

        End If
        Dim Matrix(9) As Short
        Matrix(0) = Dt
        Dim t As Short = 1
        ' Dt keeps counting past 9 (10, 11, ...) and only its last digit is stored, which makes
        ' the sequence wrap.
        For p As Short = 1 To 9
            Dt = Dt + 1
            Matrix(t) = Dt.ToString.Substring(Dt.ToString.Length - 1, 1)
            t += 1
        Next

        Dim MatricContrario(Matricola.Length - 1) As String
        Dim Rip As String
        ' Each of the ten digits occurs once in the sequence, so each input digit finds exactly
        ' one position.
        For p As Short = 0 To Matricola.Length - 1
            Rip = ValMatrix(p).ToString
            For k As Short = 0 To Matrix.Length - 1
                If Matrix(k) = CDbl(Rip) Then
                    MatricContrario(p) = CStr(k)
                    Exit For
                End If
            Next

        Next
        Dim risp As String = ""
        For p As Short = 0 To Matricola.Length - 1
            risp = risp & MatricContrario(p)
        Next
        Return risp
    End Function


#End Region

#Region "Stato Transazioni Ristoratori Enhancement"

    ''' <summary>
    ''' Replaces the content of Stato.csb with one row: transaction count, total, operator total,
    ''' and today's date as CStr writes it in the current culture.
    ''' </summary>
    Public Sub StatoTransazioniGeneraliSalva()
        Dim fileStato As FileText = New FileText(DatiLocal & "Stato.csb")
        With fileStato
            .CharOpen = "<"
            .CharClose = ">"
            .EraseMatrice()
            Dim stringR(3) As String
            stringR(0) = CStr(Talnevel.Stato.NumeroTransazioni)
            stringR(1) = CStr(Talnevel.Stato.ImportoTransazioni)
            stringR(2) = CStr(Talnevel.Stato.ImportoTransazioniOperatore)
            stringR(3) = CStr(Date.Today)
            .Append(stringR)
            .save()
        End With
    End Sub

    ''' <summary>
    ''' Restores the three totals only when the saved date is today; on another day Stato keeps
    ''' whatever it already holds. Date.Parse reads the date in the current culture, so saving and
    ''' reading must run under the same culture settings.
    ''' </summary>
    Public Sub StatoTransazioniGeneraliRecupera()
        Dim fileStato As FileText = New FileText(DatiLocal & "Stato.csb")
        With fileStato
            .CharOpen = "<"
            .CharClose = ">"
            .Open()
            If .numeroRighe > 0 Then
                If Date.Parse(.Riga(0, 3)) = Date.Today Then
                    Talnevel.Stato.NumeroTransazioni = CInt(.Riga(0, 0))
                    Talnevel.Stato.ImportoTransazioni = CDbl(.Riga(0, 1))
                    Talnevel.Stato.ImportoTransazioniOperatore = CDbl(.Riga(0, 2))
                End If
            End If
        End With
    End Sub

#End Region

    Public ArrayDbase() As String
    Public ArrayDbRete() As String

    Public Const CO_UPSERVER As String = "UpServer.txt"

    ''' <summary>
    ''' Shared database access used by the lookups, AggiornaAllDtable and
    ''' VerificaAggiornamentiSplash; it must be set before any of them runs.
    ''' </summary>
    Public Dbase As DBNet

    Public Const CNumFornitori As Short = 250
    Public Const CNumListini As Short = 20
    Public Const CNumOperatori As Short = 50

    Public SqlExpressStringConnection As String

    Public Reparti As RoutForm.Clreparti


    Public Listini As RoutForm.CLListini
    Public Fornitore As ClsIntestatario
    Public msg As ClsLanguage
    Public IvaClasse As RoutForm.ClsIva

    'Movimentazione Tavolo
    Public Const MAXNUMSALE As Short = 5
    Public COperatori As clsOperatori
    Public Const MaxTav As Int32 = 108


    ''' <summary>
    ''' Filled by AggiornaAllDtable and CodbarIDArt with the ID and codDir of articles whose codDir
    ''' is not 0.
    ''' </summary>
    Public AllCodDirDT As DataTable
    Public CBase As clsDbaseRistora

    Public Const MAX_NUM_OPERATORI As Short = 100
    Public Const MAX_NUM_REPARTI As Short = 100

End Module
