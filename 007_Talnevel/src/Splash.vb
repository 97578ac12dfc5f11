Imports RoutForm
Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Startup form. Load runs any pending update, opens the database and chooses local or network
''' paths. Timer1 then animates the bar and loads the shared lookup data before the form hides
''' itself.
''' </summary>
Public NotInheritable Class Splash
    Dim alfa As Integer
    Private PercorsoDBSetup As String
    Private Class ControlloIstanzeProgramma

        Declare Function OpenIcon Lib "user32" Alias "OpenIcon" (ByVal hwnd As IntPtr) As Integer

        Declare Function setforegroundwindow Lib "user32" Alias "setforegroundwindow" (ByVal hwnd As IntPtr) As Integer

        Public Shared Function IsAlreadyOpen(ByVal sApp As String) As Boolean
            Dim uProcess() As Process = Process.GetProcessesByName(sApp)
            ' The running process is counted too, so one match means only this instance is
            ' running. Two or more means another copy is open.
            If uProcess.Length > 1 Then
                Return True
            Else
                Return False
            End If
        End Function
        Public Shared Sub ActivatePrevIstance()
            Try
                Dim prevProcess As Process = Nothing
                Dim lHwnd As IntPtr
                Dim lret As Integer
                Dim curProcess As Process = Process.GetCurrentProcess()
                For Each p As Process In Process.GetProcessesByName(curProcess.ProcessName)
                    If p.Id <> curProcess.Id Then prevProcess = p
                Next
                If prevProcess Is Nothing Then Exit Sub
                lHwnd = prevProcess.MainWindowHandle

                If lHwnd = IntPtr.Zero Then Exit Sub


                lret = OpenIcon(lHwnd)
                lret = setforegroundwindow(lHwnd)


            Catch ex As Exception
                MsgBox(ex.Message)

            End Try
        End Sub

    End Class


    Private Sub Splash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '*****************CONTROLLO GESTIONALE AGGIORNATO **************
        If SetUpdate.Default.aggiornaEXE = True Then
            Dim YN As Int16
            ' Choosing Cancel skips the update and starts normally. The flag stays set, so the
            ' prompt appears again at the next launch.
            YN = MsgBox("Attenzione!!! L'aggiornamento di Talnevel richiede il riavvio del programma, procedere?", vbInformation + vbOKCancel)
            If YN = MsgBoxResult.Ok Then
                Dim filesetup As String = (DatiLocal & "Temp\setup.exe")
                System.Diagnostics.Process.Start(filesetup)
                ' The flags are cleared and saved before End, which stops the process at once. The
                ' next launch then neither prompts again nor reruns the setup.
                SetUpdate.Default.aggiornaEXE = False
                SetUpdate.Default.DaAvviareSetupUpdateCambioPicture = False
                SetUpdate.Default.Save()

                End
            End If

        End If
        '*******************************************

        'LEGGIAMO IL FILE CON I DATI DI ACCESSO NEL DATABASE: LOCALE
        ArrayDbase = File.ReadAllLines(DatiLocal & "DbServer.csb")
        'CONVERTIAMO I DATI 
        DBServer = My.Computer.Name & "\" & ArrayDbase(0)
        ' DbServer.csb needs at least two lines: the SQL instance name, then the database name.
        ' For example, instance SQLEXPRESS on computer PC01 gives DBServer "PC01\SQLEXPRESS".
        DBNome = ArrayDbase(1)

        'SE MI TROVO IN POSTAZIONE DI RETE DOVRO' PRIMA VERIFICARE CHE LA RETE SIA OK
        If SetApp.Default.PostazionediRete = True Then
            IsPostazioneRete = True
            ' A missing network only warns here. The ping below still decides whether to use the
            ' server.
            If My.Computer.Network.IsAvailable = False Then
                MsgBox("Attenzione, Rete non disponibile, verificare le condizioni della rete", vbCritical)
            End If
            'SE E' OK CONTROLLO SE IL DB SERVER ESISTE LEGGENDO il file RetePC presente eseguendo il Ping sulla Postazione di Rete
            ArrayDbRete = File.ReadAllLines(DatiLocal & "RetePC.csb")
            Try
                If My.Computer.Network.Ping(ArrayDbRete(0)) = True Then
                    DBServer = ArrayDbRete(0) & "\" & ArrayDbRete(1)
                    AppPath = "\\" & ArrayDbRete(0) & "\Talnevel\"
                    DatiPath = AppPath & "Dati\"
                    ImgPath = AppPath & TouchForm.Default.PathImg & "\"
                    'NON C'E' BISOGNO DI CREARE LE DIRECTORY PERCHE' NEL CLIENT SONO DI RETE E GIA ESISTONO
                Else
                    MsgBox("Attenzione, La postazione Server non è disponibile, verificare la rete prima di continuare!" & vbCr _
                           & "Il Programma verrà eseguito in locale, tutte le operazioni di vendita non verranno salvate", MsgBoxStyle.Exclamation)
                    ' Only the setting changes, and it is not saved here. DBServer stays on the
                    ' local instance and IsPostazioneRete stays True.
                    SetApp.Default.PostazionediRete = False
                End If

            Catch ex As Exception
                MsgBox("Attenzione, La postazione Server non è disponibile, verificare la rete prima di continuare!" & vbCr _
                   & "Il Programma verrà eseguito in locale, tutte le operazioni di vendita non verranno salvate", MsgBoxStyle.Exclamation)

                SetApp.Default.PostazionediRete = False
            End Try
        End If
        'LEGGIAMO PASSWORD

        DBPwd = ""

        'AGGANCIAMO IL DB
        Dbase = New DBNet(DBNome, DBServer, DBPwd)
        Dbase.openDB()
        ' VEDIAMO SE E' TUTTO OK
        If Not Dbase.Stato Then
            MsgBox("Database non raggiungibile, verificare se SQL Server è correttamente installato, poi agganciare il database dal menu Start di windows selezionando la voce corrispondente.", MsgBoxStyle.Exclamation)
            End
        End If

        ' GalvaLin's classes that Talnevel uses (QueryGest, RoutForm, its screens) read GalvaLin's Generale:
        ' it gets these folders and this connection (DBNet's own connections, as the migrations', read its server and name).
        GalvaLin.Generale.DatiPath = DatiPath : GalvaLin.Generale.AppPath = AppPath
        GalvaLin.Generale.AppLocal = AppLocal : GalvaLin.Generale.DatiLocal = DatiLocal
        GalvaLin.Generale.DBServer = DBServer : GalvaLin.Generale.DBNome = DBNome
        GalvaLin.Generale.Dbase = Dbase
        GalvaLin.Generale.AggiornaAllDtable()
        VerificaAggiornamentiSplash()
        '*******PRIMO AVVIO
        '***PREPARAZIONE DATI AL PRIMO AVVIO******
        If SetConfig.Default.Attivato = False Then
            '***PREPARAZIONE DATI AL PRIMO AVVIO******
            PreparaPrimoAvvioDirectory()
        End If
        '*********
        'SE ABILITO LA GESTIONE OPERATORE LO ISTANZIO PRIMA COSI ALL'AVVIO DEL PROGRAMMA LO
        'CHIEDO
        COperatori = New clsOperatori
        ' With operator management off, the first operator is used automatically. Otherwise the
        ' operator is left as Nothing so it is asked for when the program starts.
        If SetApp.Default.GestioneOperatori = False Then
            _Operatore = COperatori(0)
        Else
            _Operatore = Nothing
        End If
        '************
        Timer1.Enabled = True
        ' Set up the dialog text at runtime according to the application's assembly information.  

        ''Titolo dell'Applicazione
        'se esiste la variabile la prende dalle setting al caricamento del programma
        If SetApp.Default.NomeApplicazione <> "" Then
            ' A custom name also loads a custom splash image from AppLocal. Image.FromFile throws
            ' if that file is missing.
            ApplicationTitle.Text = SetApp.Default.NomeApplicazione
            'carica Immagine SplashScreen a seconda delle impostazioni di TouchStart
            MainLayoutPanel.BackgroundImage = Image.FromFile(AppLocal & "Sfondi\SplashScreen\" & SetApp.Default.SplashScreen)
        Else
            If My.Application.Info.Title <> "" Then
                ApplicationTitle.Text = My.Application.Info.Title
            Else
                ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
            End If
        End If
        ''Numero Versione
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, _
            My.Application.Info.Version.Minor)
        ''Copyright
        Copyright.Text = My.Application.Info.Copyright & vbCr & "Fornitore Esempio"

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The first 16 ticks only advance the bar from 1 to 16. On the 17th tick, when alfa is 16,
        ' all loading runs in a single pass.
        If alfa > 15 Then
            'VERIFICO SE IL PRONGRAMMA E' GIA APERTO
            If ControlloIstanzeProgramma.IsAlreadyOpen(Application.ProductName) = True Then
                Timer1.Enabled = False
                Dim rta As Int16 = MessageBox.Show("Il programma " & Application.ProductName & " è già aperto. Chiudere il Programma?", "Error: Applicazione già aperta. ", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If rta = MsgBoxResult.Yes Then End


            End If
            ' Disabled before the slow loads so no further Tick can start the loading a second
            ' time.
            Timer1.Enabled = False

            If Not Dbase.Stato Then
                If Not Dbase.OpenDBReturn Then
                    Timer1.Enabled = False

                    MsgBox("Impossibile collegarsi al Database, Controllare la stringa di connessione...", MsgBoxStyle.Critical, "General Error")
                    End
                Else
                    Timer1.Enabled = True
                End If
            End If
            ' Set for the whole lookup load and cleared again near the end. An End between the two
            ' leaves it set.
            Dbase.DatasetNoCloseDB = True

            IvaClasse = New ClsIva
            ' The bar keeps its default Maximum of 100, so every value assigned here must stay
            ' between 0 and 100.
            ProgressBar1.Value = 15

            Reparti = New Clreparti
            ProgressBar1.Value = 18

            Ubicatio = New Ubicazione
            ProgressBar1.Value = 22

            Listini = New CLListini
            ProgressBar1.Value = 35

            ListCatego = New CategoSys()
            ProgressBar1.Value = 52
            '''''''''''''QUERY per riduzione tempo apertura gestione
            '''''''Creazione Dataset, Datatable utilizzato nella classe SelectArt
            '''''''''riduzione tempo di caricamento mettendolo globale e non locale
            Dim QueryCodBarAll As New QueryGest("CodBarAll")
            AllCodBarDT = QueryCodBarAll.Dtable
            AllCodDirDT = New DataTable
            ' Only articles with a non-zero codDir are kept.
            AllCodDirDT = Dbase.DatasetOpen("SELECT ID, codDir FROM Articolo WHERE codDir <> 0", "AllCodDir")
            ProgressBar1.Value = 75

            Fornitore = New ClsIntestatario
            Fornitore.Load()
            ProgressBar1.Value = 89
            'VERIFICA CONFIGURAZIONE
            If SetConfig.Default.Attivato = True Then verificaconfigurazione()

            Dbase.DatasetNoCloseDB = False
            ProgressBar1.Value = 100
            Timer1.Enabled = False
            Controllo_Primo_Avvio_Versione()
            ' The form is hidden, not closed, so it and its fields stay alive; a start that is not activated ends
            ' here, with its activation window (the program ends when all its forms are closed).
            If SetConfig.Default.Attivato Then Me.Hide() Else Me.Close()

        Else
            alfa = alfa + 1
            ProgressBar1.Value = alfa
        End If
    End Sub
    ''' <summary>
    ''' Copies each category's abilita flag from the category table into the settings. Categories
    ''' missing from the table are switched off.
    ''' </summary>
    Private Sub verificaconfigurazione()
        '--RUOTO LA CLASSE CATEGORIA CONTROLLANDO LA specifica Categ.
        '--'SE ABILITATA mostro tale categoria nel menu principale
        Dim IsAbilit As Boolean = False
        ' 11 slots, indices 0 to 10, one per category below. A slot records that the category was
        ' found, not that it is enabled.
        Dim IsAbilitato(10) As Boolean
        Dim I As Int16
        For I = 0 To ListCatego.count - 1 'Categorie.
            If ListCatego.CategoField(I, CategoSys.campo.abilita) = True Then IsAbilit = True Else IsAbilit = False
            ' Names that match none of these cases are ignored. If a category appears twice, the
            ' last row's abilita wins.
            Select Case ListCatego.CategoField(I, CategoSys.campo.Categoria)
                Case "TABACCHI"
                    SetConfig.Default.Tabacchi = IsAbilit
                    IsAbilitato(0) = True
                Case "BAR"
                    SetConfig.Default.Bar = IsAbilit
                    IsAbilitato(1) = True
                Case "RISTORANTE"
                    SetConfig.Default.Ristorante = IsAbilit
                    IsAbilitato(2) = True
                Case "PIZZERIA"
                    SetConfig.Default.Pizzeria = IsAbilit
                    IsAbilitato(3) = True
                Case "EDICOLA"
                    SetConfig.Default.Edicola = IsAbilit
                    IsAbilitato(4) = True
                Case "LIBRERIA"
                    SetConfig.Default.Libreria = IsAbilit
                    IsAbilitato(5) = True
                Case "ABBIGLIAMENTO"
                    SetConfig.Default.Abbigliamento = IsAbilit
                    IsAbilitato(6) = True
                Case "LOTTERIE"
                    SetConfig.Default.Lotterie = IsAbilit
                    IsAbilitato(7) = True
                Case "FERRAMENTA"
                    SetConfig.Default.Ferramenta = IsAbilit
                    IsAbilitato(8) = True
                Case "VARIE"
                    SetConfig.Default.Varie = IsAbilit
                    IsAbilitato(9) = True
                Case "ALIMENTARI"
                    SetConfig.Default.Alimentari = IsAbilit
                    IsAbilitato(10) = True
            End Select
        Next
        'SPEGNO LE CATEGORIE che non sono presenti nella tabella categorie, di default rimangono attivi.
        For I = 0 To 10
            ' A slot still False means the category had no row, so its setting is forced off.
            If IsAbilitato(I) = False Then
                Select Case I
                    Case 0 : SetConfig.Default.Tabacchi = False
                    Case 1 : SetConfig.Default.Bar = False
                    Case 2 : SetConfig.Default.Ristorante = False
                    Case 3 : SetConfig.Default.Pizzeria = False
                    Case 4 : SetConfig.Default.Edicola = False
                    Case 5 : SetConfig.Default.Libreria = False
                    Case 6 : SetConfig.Default.Abbigliamento = False
                    Case 7 : SetConfig.Default.Lotterie = False
                    Case 8 : SetConfig.Default.Ferramenta = False
                    Case 9 : SetConfig.Default.Varie = False
                    Case 10 : SetConfig.Default.Alimentari = False
                End Select
            End If
        Next
        SetConfig.Default.Save()
    End Sub
    '***** PRIMO AVVIO PREPARAZIONE DIRECTORY
    Private Sub PreparaPrimoAvvioDirectory()
        ' Uses Windows integrated authentication, so DBPwd plays no part in this check.
        Dim Provconn As String = "data source=" & DBServer & ";integrated security=true;persist security info=true;database=" & DBNome
        Dim Dbconnect As New SqlConnection(Provconn)

        Try
            ' A SqlException ends the program with a hint to attach the database. Any other
            ' exception is swallowed and startup continues.
            Dbconnect.Open()
        Catch ex As SqlClient.SqlException
            MsgBox("Avviare l'Applicazione Aggancia Database prima di continuare", MsgBoxStyle.Information)
            Dbconnect.Close()
            End
        Catch ex As Exception
        End Try
        Dbconnect.Close()
        PercorsoDBSetup = DatiLocal & "TalnevelDB\TalnevelArch_dat.mdf"

    End Sub


End Class
