' Finds the shared Talnevel folder under the user's application-data path and copies setup values
' from ConfProg.ini into the settings. It then opens the database, switching to a remote server
' when the station is set as a network post and that server answers a ping. Inizio must run first:
' it fills the path fields, creates Dbase once and calls AggiornaAllDtable. That call caches
' barcode, direct-code and supplier data in shared fields, which CodbarExist and CodbarIDArt then
' search in memory.
Imports RoutForm
Imports System.IO
Imports System.Data
Public Module Generale
    Public DBServer As String = ".\SQLEXPRESS"
    Public DBNome As String = "TalnevelArch"
    Public DBPwd As String = ""
    Public DatiPath, AppPath, AppLocal, DatiLocal As String

    Public Fornitore As ClsIntestatario
    Public AllCodDirDT As DataTable
    Public AllCodBarDT As DataTable

    Public Dbase As DBNet
    Public IsPostazioneRete As Boolean = False

    Public IvaClasse As ClsIva
    Public ListCatego As CategoSys
    Public ArrayDbase() As String
    Public ArrayDbRete() As String
    Private ImgPath As String


    ''' <summary>
    ''' Needs DatiLocal already set, so it runs only after Inizio builds the paths. Fields are
    ''' delimited by &lt; and &gt;, and Riga(n, 1) takes the second field of row n: rows 0, 1, 4 and
    ''' 5 go to SetApp, rows 2 and 3 to SetCodBar, and each group is saved.
    ''' </summary>
    Private Sub recuperaImpostazioniTalnevel()
        'recupera impostazioni di setup di TALNEVEL
        Dim fconfProg As New FileText(DatiLocal & "ConfProg.ini")
        With fconfProg
            .CharOpen = "<"
            .CharClose = ">"
            .Open()
            'recupera impostaizoni del gestore
            SetApp.Default.PostazionediRete = .Riga(0, 1)
            SetApp.Default.GestioneOperatori = .Riga(1, 1)
            SetApp.Default.legal = .Riga(4, 1)
            SetApp.Default.ass = .Riga(5, 1)
            SetApp.Default.Save()

            SetCodBar.Default.ContatoreCodbarGenerale = .Riga(2, 1)
            SetCodBar.Default.NumeriInizialiGenerico = .Riga(3, 1)
            SetCodBar.Default.Save()

        End With

    End Sub

    Sub Inizio()
        Dim apPath As String
        ' InStr is 1-based, so Substring(0, Incap - 2) also drops the separator before the folder
        ' name: for "C:\X\GalvaLin", Incap is 6 and the result is "C:\X".
        Dim Incap As Integer = InStr(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "GalvaLin")
        Dim Ctt As String
        If Incap > 0 Then
            Ctt = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData.Substring(0, Incap - 2)
        Else
            Incap = InStr(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "Lanlara Software")
            Ctt = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData.Substring(0, Incap - 2)
        End If
        apPath = Ctt & "\Lanlara\Talnevel"
        DatiPath = apPath & "\Dati\"
        AppPath = apPath & "\"
        AppLocal = apPath & "\"
        DatiLocal = apPath & "\Dati\"
        recuperaImpostazioniTalnevel()
        ' The connection is built only on the first call; later calls recompute the paths and
        ' settings but keep the existing Dbase.
        If Dbase Is Nothing Then
            ArrayDbase = System.IO.File.ReadAllLines(DatiLocal & "DbServer.csb")
            DBServer = My.Computer.Name() & "\" & ArrayDbase(0)
            DBNome = ArrayDbase(1)
            If SetApp.Default.PostazionediRete Then
                IsPostazioneRete = True
                If Not My.Computer.Network.IsAvailable Then
                    MsgBox("Attenzione, Rete non disponibile, verificare le condizioni della rete", MsgBoxStyle.Critical)
                End If
                ArrayDbRete = System.IO.File.ReadAllLines(DatiLocal & "RetePC.csb")
                Try
                    If My.Computer.Network.Ping(ArrayDbRete(0)) Then
                        DBServer = ArrayDbRete(0) & "\" & ArrayDbRete(1)
                        AppPath = "\\" & ArrayDbRete(0) & "\Talnevel\"
                        DatiPath = AppPath & "Dati\"
                        ImgPath = AppPath & TouchForm.Default.PathImg & "\"
                    Else
                        MsgBox("Attenzione, La postazione Server non è disponibile, verificare la rete prima di continuare!" & vbCr & _
                               "Il Programma verrà eseguito in locale, tutte le operazioni di vendita non verranno salvate", MsgBoxStyle.Exclamation)
                        SetApp.Default.PostazionediRete = False
                    End If
                Catch ex As Exception
                    MsgBox("Attenzione, La postazione Server non è disponibile, verificare la rete prima di continuare!" & vbCr & _
                           "Il Programma verrà eseguito in locale, tutte le operazioni di vendita non verranno salvate", MsgBoxStyle.Exclamation)
                    SetApp.Default.PostazionediRete = False
                End Try
            End If
            DBPwd = ""
            Dbase = New DBNet(DBNome, DBServer, DBPwd)
            Dbase.openDB()

            AggiornaAllDtable()
        End If

    End Sub

  
    Sub AggiornaAllDtable()
        Dbase.openDB()
        ' Keeps the connection open across the several loads below; it is reset and closed at the
        ' end.
        Dbase.DatasetNoCloseDB = True
        IvaClasse = New ClsIva()
        ListCatego = New CategoSys()

        ' Empties the cached table before QueryGest fills it again, so a refresh starts from no
        ' rows.
        If Not Dbase.myDataSet.Tables("CodBarAll") Is Nothing Then
            Dbase.myDataSet.Tables("CodBarAll").Clear()
        End If

        Dim gestCodB As New QueryGest("CodBarAll")

        AllCodBarDT = gestCodB.Dtable

        AllCodDirDT = New DataTable()
        ' Only articles with a nonzero direct code are loaded.
        AllCodDirDT = Dbase.DatasetOpen("SELECT ID, codDir FROM Articolo WHERE codDir <> 0", "AllCodDir")

        Fornitore = New ClsIntestatario(ClsIntestatario.EnuTipology.Fornitori)
        Fornitore.Load()
        Dbase.DatasetNoCloseDB = False
        Dbase.closeDB()

    End Sub


    ''' <summary>
    ''' Linear scan with trimmed comparison; returns the description of the first match, or "" when
    ''' none matches.
    ''' </summary>
    Function CodbarExist(ByVal CodBar As String) As String
        For Each dr As DataRow In AllCodBarDT.Rows
            If dr("CodBar").ToString.Trim = CodBar Then
                Return dr("Descrizione").ToString.Trim
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Chooses the lookup by length: 24 is a scale code matched on its first 4 characters with
    ''' IDTipologia 11, 3 is a numeric direct code, and 18 is matched on its first 13 characters.
    ''' Returns the article ID, or 0 when nothing matches.
    ''' </summary>
    Function CodbarIDArt(ByVal Codbar As String) As Integer
        Dim drho() As DataRow
        Dim esegui As Boolean

        If Codbar.Length = 24 Then
            '**** Codice Bilancia Regionale ****
            ' Codice 5 00005Prezzo07000 Peso 084770
            drho = AllCodBarDT.Select("Codbar like '" & Codbar.Substring(0, 4) & "%' and IDTipologia = 11")
            For Each dr As DataRow In drho
                Return CInt(dr("IDArt"))
            Next
            If esegui Then
                Exit Function
            End If

        ElseIf Codbar.Length = 3 Then
            '**** Codice Direzionale ****
            ' 186  Prezzo020  Peso180000       
            If Not IsNumeric(Codbar) Then
                Return 0
            End If

            Dim dirrho() As DataRow = AllCodDirDT.Select("codDir = " & CInt(Codbar))
            ' A 3-character code never reaches the standard lookup: it returns 0 here or the first
            ' matching ID below.
            If dirrho.Length = 0 Then Return 0

            For Each dr As DataRow In dirrho
                Return CInt(dr("ID"))
            Next
            If esegui Then
                Exit Function
            End If

        ElseIf Codbar.Length = 18 Then
            '**** Codice Bilancia Comunale ****
            '2135000200 1270000500 00050
            drho = AllCodBarDT.Select("Codbar like '" & Codbar.Substring(0, 13) & "'")
            If drho.Length > 0 Then
                Return CInt(drho(0)("IDArt"))
            End If
        End If

        '**** Codice a Barre Standard ****
        drho = AllCodBarDT.Select("CodBar like '" & Codbar & "%'")
        For Each dr As DataRow In drho
            If dr("CodBar").ToString.Trim = Codbar Then
                Return CInt(dr("IDArt"))
            End If
        Next

        Return 0

    End Function


End Module
