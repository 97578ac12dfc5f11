' Holds the program-wide state (database connection, folder paths, in-memory lookup tables, the
' single supplier record) and the routines that fill and query it. Inizio must run first: it
' derives the folders from the user's application-data path, loads settings from ConfProg.ini,
' then opens the database named in DbServer.csb, or a remote server from RetePC.csb on a network
' station. AggiornaAllDtable then loads the barcode and direct-code tables. CodbarExist and
' CodbarIDArt search only those tables, so they see rows as of the last reload. CreaDBLibreria
' needs the open Dbase.
Imports System.Data
Imports System.Math
Imports System.IO
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Module Generale
    'variabile, array e oggetto Fornitore, che è utilizzato come fornitore unico (ne è l'unica anagrafica prevista)
    Public Fornitore As ClsIntestatario
    ''' <summary>
    ''' ID and codDir of every article whose codDir is not 0; CodbarIDArt reads it for
    ''' three-character codes.
    ''' </summary>
    Public AllCodDirDT As DataTable
    ''' <summary>
    ''' Rows from QueryGest("CodBarAll"); the lookups read its CodBar, Descrizione, IDArt and
    ''' IDTipologia columns.
    ''' </summary>
    Public AllCodBarDT As DataTable
    Public Dbase As DBNet
    ''' <summary>
    ''' These defaults are overwritten by Inizio whenever it opens the database.
    ''' </summary>
    Public DBServer As String = ".\SQLEXPRESS"
    Public DBNome As String = "TalnevelArch"
    Public DBPwd As String = ""
    Public ArrayDbase() As String
    ''' <summary>
    ''' Element 0 is the server host, element 1 its SQL instance.
    ''' </summary>
    Public ArrayDbRete() As String 'contiene i dati della postazione di rete se la configurazione è in rete
    Public IsPostazioneRete As Boolean = False
    'oggetto IvaClasse
    Public IvaClasse As RoutForm.ClsIva
    'oggetto che contiene le categorie da proporre come suggerimento quando viene creato un articolo
    Public ListCatego As RoutForm.CategoSys
    Public DatiPath As String
    Public AppPath As String
    Public AppLocal As String
    Public DatiLocal As String

    ''' <summary>
    ''' Set only when the network server answers the ping.
    ''' </summary>
    Private ImgPath As String

    ''' <summary>
    ''' Needs DatiLocal already set; copies rows 0 to 5 of ConfProg.ini into the two settings stores
    ''' and saves each, so Inizio reads PostazionediRete from the file.
    ''' </summary>
    Private Sub recuperaImpostazioniTalnevel()
        Dim fileconfreg As New FileText(DatiLocal & "ConfProg.ini")
        fileconfreg.CharOpen = "<"
        fileconfreg.CharClose = ">"
        fileconfreg.Open()
        SetApp.Default.PostazionediRete = fileconfreg.Riga(0, 1)
        SetApp.Default.GestioneOperatori = fileconfreg.Riga(1, 1)
        SetApp.Default.legal = fileconfreg.Riga(4, 1)
        SetApp.Default.ass = fileconfreg.Riga(5, 1)
        SetApp.Default.Save()

        SetCodBar.Default.ContatoreCodbarGenerale = fileconfreg.Riga(2, 1)
        SetCodBar.Default.NumeriInizialiGenerico = fileconfreg.Riga(3, 1)
        SetCodBar.Default.Save()

        fileconfreg = Nothing

    End Sub

    Public Sub Inizio()
        Dim ind As Integer = InStr(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "Libreria")
        Dim Stringa As String
        If ind > 0 Then
            Stringa = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData.Substring(0, ind - 2)
        Else
            ind = InStr(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "Lanlara Software")
            Stringa = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData.Substring(0, ind - 2)
        End If
        ' All four paths share one base; the network branch later replaces AppPath and DatiPath
        ' but leaves the Local ones.
        Dim PathBase As String = Stringa & "\Lanlara\Talnevel"
        DatiPath = PathBase & "\Dati\"
        AppPath = PathBase & "\"
        AppLocal = PathBase & "\"
        DatiLocal = PathBase & "\Dati\"
        recuperaImpostazioniTalnevel()
        ' Runs once; later calls keep the existing connection and tables.
        If Dbase Is Nothing Then
            ArrayDbase = File.ReadAllLines(DatiLocal & "DbServer.csb")
            'creo istanza di database se non esiste
            DBServer = My.Computer.Name & "\" & ArrayDbase(0)
            DBNome = ArrayDbase(1)
            If SetApp.Default.PostazionediRete Then
                'è postazione server
                IsPostazioneRete = True
                ' Only a warning; execution continues to the ping.
                If Not My.Computer.Network.IsAvailable Then
                    MsgBox("Attenzione, Rete non disponibile, verificare le condizioni della rete", MsgBoxStyle.Critical)
                End If
                ArrayDbRete = File.ReadAllLines(DatiLocal & "RetePC.csb")
                Try
                    If My.Computer.Network.Ping(ArrayDbRete(0)) Then
                        DBServer = ArrayDbRete(0) & "\" & ArrayDbRete(1)
                        ' For host "PC1": AppPath "\\PC1\Talnevel\", DatiPath
                        ' "\\PC1\Talnevel\Dati\".
                        AppPath = "\\" & ArrayDbRete(0) & "\" & "Talnevel\"
                        DatiPath = AppPath & "Dati\"
                        ImgPath = AppPath & TouchForm.Default.PathImg & "\"
                    Else
                        MsgBox("Attenzione, La postazione Server non è disponibile, verificare la rete prima di continuare!" & Chr(13) & _
                        "Il Programma verrà eseguito in locale, tutte le operazioni di vendita non verranno salvate", MsgBoxStyle.Exclamation)
                        ' Changed in memory without Save, and the local DBServer from DbServer.csb
                        ' stays in use.
                        SetApp.Default.PostazionediRete = False
                    End If
                Catch ex As Exception
                    MsgBox("Attenzione, La postazione Server non è disponibile, verificare la rete prima di continuare!" & Chr(13) & _
                    "Il Programma verrà eseguito in locale, tutte le operazioni di vendita non verranno salvate", MsgBoxStyle.Exclamation)
                    SetApp.Default.PostazionediRete = False
                End Try
            End If
            DBPwd = ""
            Dbase = New DBNet(DBNome, DBServer, DBPwd)
            Dbase.openDB()
            AggiornaAllDtable()
            ' GalvaLin's screens that open from here (stock, collections) work on GalvaLin's
            ' Generale, whose Inizio finds no "GalvaLin" nor "Lanlara Software" in Libreria's path:
            ' it gets these folders and this server.
            GalvaLin.Generale.DatiPath = DatiPath
            GalvaLin.Generale.AppPath = AppPath
            GalvaLin.Generale.AppLocal = AppLocal
            GalvaLin.Generale.DatiLocal = DatiLocal
            GalvaLin.Generale.DBServer = DBServer
            GalvaLin.Generale.DBNome = DBNome
            ' A separate connection object for the other module, pointed at the same server and
            ' database.
            GalvaLin.Generale.Dbase = New GalvaLin.DBNet(DBNome, DBServer, DBPwd)
            GalvaLin.Generale.AggiornaAllDtable()
        End If

    End Sub

    ''' <summary>
    ''' DatasetNoCloseDB keeps one connection open across the several loads below; it is reset and
    ''' the connection closed at the end. IvaClasse, ListCatego and the supplier are rebuilt on each
    ''' call.
    ''' </summary>
    Public Sub AggiornaAllDtable()
        'aggiorno la tabella contenente le codBar, utilizzata per verificare che il codbar non esistano doppioni
        Dbase.openDB()
        
        Dbase.DatasetNoCloseDB = True
        IvaClasse = New RoutForm.ClsIva
        ListCatego = New RoutForm.CategoSys
        ' Empties any earlier CodBarAll table in the shared dataset before it is queried again.
        If Not Dbase.myDataSet.Tables("CodBarAll") Is Nothing Then
            Dbase.myDataSet.Tables("CodBarAll").Clear()
        End If
        Dim QueryAll As New QueryGest("CodBarAll")
        AllCodBarDT = QueryAll.Dtable
        AllCodDirDT = New DataTable
        AllCodDirDT = Dbase.DatasetOpen("SELECT ID, codDir FROM Articolo WHERE codDir <> 0", "AllCodDir")
        Fornitore = New ClsIntestatario(ClsIntestatario.EnuTipology.Fornitori)
        Fornitore.Load()

        Dbase.DatasetNoCloseDB = False
        Dbase.closeDB()
    End Sub

    ''' <summary>
    ''' Linear scan with exact match against the trimmed stored code; returns the trimmed
    ''' description, or an empty string when no row matches.
    ''' </summary>
    Public Function CodbarExist(ByVal CodBar As String) As String
        For Each riga As DataRow In AllCodBarDT.Rows
            If riga.Item("CodBar").ToString.Trim = CodBar Then
                Return riga.Item("Descrizione").ToString.Trim
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Chooses the search by code length (24, 3, 18, other) and returns the article ID, or 0 when
    ''' nothing matches.
    ''' </summary>
    Public Function CodbarIDArt(ByVal Codbar As String) As Integer
        Dim RigheSel() As DataRow
        Dim IsTrovatoSel As Boolean = False
        If Codbar.Length = 24 Then
            'Codbar vendita, i primi 4 caratteri identificano il codice, gli altri sono quelli dei grammi, oppure pezzi se secondo separatore è non 0
            RigheSel = AllCodBarDT.Select("Codbar like '" & Codbar.Substring(0, 4).Replace("'", "''") & "%' and IDTipologia = 11")
            For Each riga As DataRow In RigheSel
                Return CInt(riga.Item("IDArt"))
            Next
            If IsTrovatoSel Then
                Return 0
            End If
        ElseIf Codbar.Length = 3 Then
            'codbar diretto, verifica se 3 caratteri sono un codice diretto, non posso verificare la presenza nel dataTable allcodDir di cosa
            'abbiano generato e associato gli altri utenti.

            If Not IsNumeric(Codbar) Then
                ' A non-numeric three-character code returns 0 at once, skipping the generic
                ' search.
                Return 0
            End If
            'effettuo il controllo sul codDir
            RigheSel = AllCodDirDT.Select("codDir = " & CStr(CInt(Codbar)))
            If RigheSel.Length = 0 Then
                ' An unknown direct code also returns 0 without the generic search.
                Return 0
            End If
            For Each riga As DataRow In RigheSel
                Return CInt(riga.Item("ID"))
            Next
            If IsTrovatoSel Then
                Return 0
            End If
        ElseIf Codbar.Length = 18 Then 'cerco un codBar senza grammature, quindi come dei kg
            ' The first 13 characters with no wildcard, so LIKE works as an equality test; with no
            ' row, control falls through to the generic search.
            RigheSel = AllCodBarDT.Select("Codbar like '" & Codbar.Substring(0, 13).Replace("'", "''") & "'")
            If RigheSel.Length > 0 Then
                Return CInt(RigheSel(0).Item("IDArt"))
            End If
        End If
        ' Prefix filter narrows the rows, then the trimmed equality check demands an exact code;
        ' quotes are doubled for the filter syntax.
        RigheSel = AllCodBarDT.Select("CodBar like '" & Codbar.Replace("'", "''") & "%'")
        For Each riga As DataRow In RigheSel
            If riga.Item("CodBar").ToString.Trim = Codbar Then
                Return CInt(riga.Item("IDArt"))
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Creates three tables through Dbase: authors and publishers, each a single non-null
    ''' 80-character text field, and Lib_ArtAE linking an article to an author and a publisher.
    ''' </summary>
    Public Sub CreaDBLibreria()
        Dim strutture() As DBNet.StrCreateTableField
        Dim definit As New DBNet.StrCreateTableField
        ' ReDim without Preserve discards the previous contents; (0) gives one slot.
        ReDim strutture(0)
        definit.NomeField = "Autore"
        definit.TipoField = DBNet.TypoCampo._CHAR
        definit.Lunghezza = 80
        definit.ConsentiNull = False
        strutture(0) = definit

        ' Left empty, it is used for the first two tables, so they are created with no relation.
        Dim rel As New DBNet.StrCreateTableRelazione

        Dbase.TableCreate("Lib_Autore", strutture, rel)
        ReDim strutture(0)
        definit = New DBNet.StrCreateTableField
        definit.NomeField = "Editore"
        definit.TipoField = DBNet.TypoCampo._CHAR
        definit.Lunghezza = 80
        definit.ConsentiNull = False
        strutture(0) = definit

        Dbase.TableCreate("Lib_Editore", strutture, rel)
        ' Three slots, one for each integer ID field below.
        ReDim strutture(2)
        definit = New DBNet.StrCreateTableField
        definit.NomeField = "IDArt"
        definit.TipoField = DBNet.TypoCampo._INTEGER
        definit.Lunghezza = 4
        definit.ConsentiNull = False
        strutture(0) = definit
        definit = New DBNet.StrCreateTableField
        definit.NomeField = "IDAutore"
        definit.TipoField = DBNet.TypoCampo._INTEGER
        definit.Lunghezza = 4
        definit.ConsentiNull = False
        strutture(1) = definit
        definit = New DBNet.StrCreateTableField
        definit.NomeField = "IDEditore"
        definit.TipoField = DBNet.TypoCampo._INTEGER
        definit.Lunghezza = 4
        definit.ConsentiNull = False
        strutture(2) = definit
        ' Only IDArt is related, to Articolo.ID; IDAutore and IDEditore get no relation here.
        rel = New DBNet.StrCreateTableRelazione
        rel.NomeCampo = "IDArt"
        rel.NomeCampoDestinazione = "ID"
        rel.NomeTabellaDestinazione = "Articolo"

        Dbase.TableCreate("Lib_ArtAE", strutture, rel)
    End Sub

End Module
