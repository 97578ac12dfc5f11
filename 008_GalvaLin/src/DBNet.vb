Public Class DBNet
#Region " PROPRIETA' PRIVATE "

    ' contiene la stringa di connessione esterna a database se richiesta
    Private StringaConn As String
    Private StringConnNoDB As String
    Private NomeDatab As String
    Private DBase As SqlClient.SqlConnection
    Private sql As String
    Private mySqlDataAdapter As SqlClient.SqlDataAdapter
    ' contine l'elenco dei nomi e dei valori da salvare o utilizzati per un update
    Private objCFields As Hashtable

    Private PassDb As String = ""

    ' contine la lista dei campi relativi ad una query 
    Private objCQueryFields As Hashtable

    ' Ritornano i dati di tutte le query fatte
    ' Contiene il DataSet
    Public myDataSet As New DataSet
    ' controlla se il dataset è da aprire senza chiudere il database
    Private DTNCDbase As Boolean
    ' controlla se il comando SQL Ha avuto esito positivo nella modifica record
    Private _SQLUpdateResult As Boolean = False
    ' serve ad evitare che il oggetto object field venga svuotato quando si fa un update prima 
    ' del salvataggio del record in SQLUpdateEsito
    Private _NoSvuotaObjectField As Boolean = False
    ' percorso del file del database da agganciare
    Private PercorsoFileDatabase As String = Generale.DatiLocal & "TalnevelDB\TalnevelArch_dat.mdf"

#End Region

#Region " STRUTTURE "

    ' Possibilita di creazione del field tramite elenco
    Enum TypoCampo
        _BIT
        _CHAR
        _DATETIME
        _INTEGER
        _DECIMAL
        _SMALLINT
        _FLOAT
        _IMAGE
        _BINARY
    End Enum

    ' we can now declare a new StrCreateTableField structure
    Structure StrCreateTableField
        ' campi che riguardano il nome e l'eventuale lunghezza
        Public NomeField As String
        ' Campo che contiene il tipo del field sql
        Public TipoField As TypoCampo
        ' eventuale lunghezza
        Public Lunghezza As Short
        ' campo che identifica se può essere inserito NULL
        Public ConsentiNull As Boolean
        ' campo che definisce se è un campo incrementale
        Public IdentitY As Boolean
        ' definisce se il field è una chiave primaria
        Public PrimariKey As Boolean

    End Structure


    'we declare the strucutre that contains relations to other tables
    Public Structure StrCreateTableRelazione
        Public NomeCampo As String
        Public NomeTabellaDestinazione As String
        Public NomeCampoDestinazione As String

    End Structure

    Public Enum typeField
        Intero
        Stringa
        Decimale
        Boleano
        Data
    End Enum
#End Region

#Region "COSTRUTTORI"

    ' SERVE PER CREARE UN DATABASE CON LA COMPACIONE SBACKHEND


    Public Sub New(ByVal NomeDatabase As String, ByVal ServerDB As String, ByVal PasswordDB As String)
        ' apro la connessione al db i campi
        StringaConn = "data source=" & ServerDB & ";integrated security=true;persist security info=true;database=" & _
                    NomeDatabase

        NomeDatab = NomeDatabase

        ' Definisco un nuovo objcts field
        objCFields = New Hashtable
        objCQueryFields = New Hashtable
    End Sub
    ' DATABASE IN DTNET
    Public Sub New(ByVal NomeDatabase As String, ByVal ServerDB As String)

        ' apro la connessione al db i campi
        StringaConn = "data source=" & ServerDB & ";integrated security=true;persist security info=true;database=" & _
                    NomeDatabase

        NomeDatab = NomeDatabase

        ' Definisco un nuovo objcts field
        objCFields = New Hashtable
        objCQueryFields = New Hashtable
    End Sub

#End Region

#Region "METODI"

#Region "Commands SQL"

    ' ESEGUO UN COMANDO SQL FORZANDO SU UNA TRANSAZIONE CON CONTROLLO DI CORRETTA ESECUZIONE SUL DB
    ' ritorna l'effettivo numero di righe modificate sulla tabella corrente
    Function EseguiCommandF(ByVal stringSql As String) As Integer
        Dim SqlCmd As SqlClient.SqlCommand
        Dim t As SqlClient.SqlTransaction
        ' conta quante righe vengono modificate sulla tabella
        Dim cpm As Integer

        Dim ControlValue As Short = 0

        If DBase Is Nothing OrElse DBase.State = ConnectionState.Closed Then
            openDB()
        End If


        Try
            ' configuro l'oggetto command
            t = DBase.BeginTransaction()
            If DBase.State = ConnectionState.Closed Then
                openDB()
            End If
            SqlCmd = New SqlClient.SqlCommand(stringSql, DBase, t)

            cpm = SqlCmd.ExecuteNonQuery()

            ' ritorna un risultato
            If cpm = 0 Then
                ControlValue = 0
                t.Rollback()
            Else : ControlValue = 1
                t.Commit()
            End If
            Return ControlValue

        Catch sqlex As SqlClient.SqlException
            ' restituisco un messaggio
            If t IsNot Nothing AndAlso t.Connection IsNot Nothing Then t.Rollback()
            Return ControlValue
        Catch ex As Exception
            If t IsNot Nothing AndAlso t.Connection IsNot Nothing Then t.Rollback()
            Return ControlValue
        End Try
    End Function

#End Region

    ' ELENCO DEI METODI PER EFFETTURARE LE VARIE OPERAZIONI SUL DATABASE

    Function CommandBool(ByVal stringSql As String, Optional ByVal parametri As SqlClient.SqlParameter() = Nothing) As Boolean
        EseguiComando(stringSql, parametri)
        Return _SQLUpdateResult
    End Function

    Sub EseguiComando(ByVal stringSql As String)
        EseguiComando(stringSql, Nothing)
    End Sub

    Private Sub EseguiComando(ByVal stringSql As String, ByVal parametri As SqlClient.SqlParameter())
        If DBase Is Nothing OrElse DBase.State = ConnectionState.Closed Then
            openDB()
        End If

        Try
            Dim intScrivi As Integer       ' righe modificate dal comando


            Dim SqlCmd As SqlClient.SqlCommand
            Dim t As SqlClient.SqlTransaction


            ' configuro l'oggetto command

            t = DBase.BeginTransaction()

            SqlCmd = New SqlClient.SqlCommand(stringSql, DBase, t)
            If parametri IsNot Nothing Then
                SqlCmd.Parameters.AddRange(parametri)
            End If
            intScrivi = SqlCmd.ExecuteNonQuery()
            _SQLUpdateResult = False

            ' ritorna un risultato
            If intScrivi = 0 Then
                _SQLUpdateResult = False
                t.Rollback()

            Else
                _SQLUpdateResult = True
                t.Commit()

            End If


        Catch sqlex As SqlClient.SqlException
            ' restituisco un messaggio
            _SQLUpdateResult = False
            MsgBox(sqlex.Message, MsgBoxStyle.Critical, "SQL Error")
            closeDB()

        Catch ex As Exception
            _SQLUpdateResult = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
            closeDB()

        End Try


    End Sub

#Region "QUERY"
    ' CARICA DATI
    Sub QueryReturn(ByVal Tabella As String, ByVal Query As String)
        ' svuoto l'oggetto collection
        objCQueryFields.Clear()
        openDB()
        Dim SqlCmd As SqlClient.SqlCommand
        Dim sqlQuery As String
        sqlQuery = "select * from " & Tabella & " where " _
        & Query & ";"

        Try
            ' configuro l'oggetto command
            SqlCmd = New SqlClient.SqlCommand(sqlQuery, DBase)

            ' ritorna un risultato 
            Dim objQrows As SqlClient.SqlDataReader
            objQrows = SqlCmd.ExecuteReader

            If Not objQrows.HasRows Then
                objQrows.Close()
                Exit Sub
            End If


            ' leggo i dati header
            Dim Cntr As Short = 0
            Dim Cntr2 As Short
            Try
                If objQrows.Read Then

                    Cntr2 = 0
                    ' popolo la mia struttura
                    Do

                        objCQueryFields.Add(objQrows.GetName(Cntr), objQrows.GetValue(Cntr))
                        Cntr = Cntr + 1
                        Cntr2 = Cntr2 + 1
                    Loop Until Cntr2 >= objQrows.FieldCount
                End If


            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
            End Try
            objQrows.Close()

            ' chiudo db
            If Not DTNCDbase Then
                closeDB()
            End If

        Catch sqlex As SqlClient.SqlException

            MsgBox(sqlex.Message, MsgBoxStyle.Critical, "SQL Error")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try
    End Sub

#End Region


    ' ELENCO DELLE QUERY CHE RITORNANO VALORI

    Function LastID(ByVal Tabella As String)
        openDB()
        Dim SqlCmd As SqlClient.SqlCommand
        Dim Risultato As Object
        Dim sqlQuery As String

        sqlQuery = "SELECT  TOP 1 ID AS PrimoID From " & Tabella & " ORDER BY ID DESC"

        Try
            ' configuro l'oggetto command
            SqlCmd = New SqlClient.SqlCommand(sqlQuery, DBase)

            ' ritorna un risultato 
            Dim objQrows As SqlClient.SqlDataReader
            objQrows = SqlCmd.ExecuteReader
            Dim varResult As String = ""
            If objQrows.HasRows Then
                ' leggo i dati header
                Do While objQrows.Read
                    varResult = objQrows("PrimoID").ToString
                Loop
                objQrows.Close()
                objQrows = Nothing


                SqlCmd = Nothing

                Return (varResult)

            Else
                objQrows.Close()
            End If

        Catch sqlex As SqlClient.SqlException

            MsgBox(sqlex.Message, MsgBoxStyle.Critical, "SQL Error")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try

        Return System.DBNull.Value
    End Function

    ' esegue una query e ritorna un values
    Function EseguiQuery(ByVal stringSql As String, Optional ByVal parametri As SqlClient.SqlParameter() = Nothing)

        openDB()
        Dim SqlCmd As SqlClient.SqlCommand
        Dim Risultato As Object

        Try
            ' configuro l'oggetto command
            SqlCmd = New SqlClient.SqlCommand(stringSql, DBase)
            If parametri IsNot Nothing Then SqlCmd.Parameters.AddRange(parametri)

            ' ritorna un risultato 
            Dim objQrows As SqlClient.SqlDataReader
            objQrows = SqlCmd.ExecuteReader

            Return objQrows

        Catch sqlex As SqlClient.SqlException

            MsgBox(sqlex.Message, MsgBoxStyle.Critical, "SQL Error")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try

        Return System.DBNull.Value
    End Function

#Region "METODI PER QUERY"
    ' Esito del comando sql
    Public ReadOnly Property SQLCommandResult() As Boolean
        Get
            Return _SQLUpdateResult
        End Get
    End Property

    ' ritorna il valore del singolo campo
    Default Public ReadOnly Property QueryField(ByVal fieldName As String)
        Get
            Return objCQueryFields.Item(fieldName)

        End Get
    End Property

    ' Definisco il set field, definisce il campo da utilizzare per la query
    Public WriteOnly Property SQLFieldTypeValue(ByVal fieldName As String) As Object
        Set(ByVal Value As Object)

            ' controllo il value
            If TypeOf Value Is Boolean Then


            ElseIf TypeOf Value Is Double Then
                Value = CDbl(Value)

            ElseIf TypeOf Value Is Integer Then
                Value = CInt(Value)

            ElseIf TypeOf Value Is Short Then
                Value = CShort(Value)

            Else

            End If

            ' carico il fiel 
            If Not objCFields.Contains(fieldName.ToUpper) Then
                ' non esiste lo aggiungo
                objCFields.Add(fieldName.ToUpper, Value)
            Else
                objCFields.Item(fieldName.ToUpper) = Value
                ' esiste lo update
            End If

        End Set
    End Property

    ' Definisco il set field, i valori numerici vengono salvati come double
    Public WriteOnly Property SQLField(ByVal fieldName As String) As Object
        Set(ByVal Value As Object)

            ' controllo il value
            If TypeOf Value Is Boolean Then

            ElseIf IsNumeric(Value) Then
                Value = CDbl(Value)

            Else

            End If

            ' carico il fiel 
            If Not objCFields.Contains(fieldName.ToUpper) Then
                ' non esiste lo aggiungo
                objCFields.Add(fieldName.ToUpper, Value)
            Else
                objCFields.Item(fieldName.ToUpper) = Value
                ' esiste lo update
            End If

        End Set
    End Property

    ' Definisco il set field convertendo il valore nel tipo richiesto
    Public WriteOnly Property SQLField(ByVal fieldName As String, ByVal Tipo As typeField) As Object
        Set(ByVal Value As Object)

            If Tipo = typeField.Boleano Then
                Value = CBool(Value)
            End If

            If Tipo = typeField.Data Then
                Try
                    Value = CDate(Value)
                Catch ex As Exception

                End Try
            End If

            If Tipo = typeField.Decimale Then
                Value = CDbl(Value)
            End If

            If Tipo = typeField.Intero Then
                Value = CInt(Value)
            End If

            If Tipo = typeField.Stringa Then
                Value = Value.ToString
            End If

            ' carico il fiel 
            If Not objCFields.Contains(fieldName.ToUpper) Then
                ' non esiste lo aggiungo
                objCFields.Add(fieldName.ToUpper, Value)
            Else
                objCFields.Item(fieldName.ToUpper) = Value
                ' esiste lo update
            End If

        End Set
    End Property

#End Region
    ' espone l'oggetto conn del database
    Public ReadOnly Property ConnDB()
        Get
            Return Me.DBase
        End Get
    End Property
    ' raistamente Apre il database e lo lascia aperto per successivi procesing
    Public Function OpenDBReturn(ByVal Percorso As String) As Boolean
        PercorsoFileDatabase = Percorso
        Return OpenDBReturn()
    End Function

    ' raistamente Apre il database e lo lascia aperto per successivi procesing
    Public Function OpenDBReturn() As Boolean

        StringaConn = "data source=" & Generale.DBServer & ";integrated security=true;persist security info=true;database=" & Generale.DBNome
        ' dichiaro il database
        Dim Connessione As New SqlClient.SqlConnection(StringaConn)
        DBase = Connessione
        Try
            DBase.Open()

        Catch sqlex As SqlClient.SqlException
            ' restituisco un messaggio

            Return False
        Catch ex As Exception
            ' eccezione
            Return False
        End Try


        Return True
    End Function
    ' controlla lo stato a aperto del database se è aperto true
    Function Stato() As Boolean
        If (DBase Is Nothing) Then
            Return False
        ElseIf DBase.State = ConnectionState.Open Then
            Return True
        End If

        Return False
    End Function

    'Apre il database o setta la classe per il database da utilizzare
    Sub openDB()

        ' Se è gia aperto non lo faccio aprire
        If Not DBase Is Nothing Then
            If DBase.State = ConnectionState.Open Then

                Exit Sub
            End If
        End If

        ' altrimenti configuro la classe
        StringaConn = "data source=" & Generale.DBServer & ";integrated security=true;persist security info=true;database=" & Generale.DBNome
        ' dichiaro il database
        Dim Connessione As New SqlClient.SqlConnection(StringaConn)
        DBase = Connessione
        Try
            DBase.Open()

        Catch sqlex As SqlClient.SqlException
            ' restituisco un messaggio
            MsgBox("Impossibile collegarsi al database, messaggio:" & sqlex.Message, MsgBoxStyle.Critical, "General Error")
            MsgBox((sqlex.Message & " " & sqlex.ErrorCode), MsgBoxStyle.Critical, "General Error")
        Catch ex As Exception
            ' eccezione
            MsgBox("Problemi collegarsi al database, messaggio:" & ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try
    End Sub

    Sub closeDB()
        ' sucssessivamente svuoto l'oggetto data reader che contiene le modifiche da fare dopo aver salvato il record

        objCFields.Clear()
        ' chiudo il database
        Try
            If DBase.State = ConnectionState.Closed Then
                Exit Sub
            End If
            DBase.Close()
        Catch ex As Exception

        End Try

    End Sub

    ' distrugge il database sql 
    Sub DBaseKill()

        StringConnNoDB = "data source=" & Generale.DBServer & ";integrated security=true;persist security info=true"
        Dim sql As String = "IF EXISTS (SELECT * FROM master..sysdatabases WHERE Name = '" + NomeDatab + "')" + Chr(13) + Chr(10) + "DROP DATABASE " + _
                    NomeDatab + ""
        Dim Connessione As New SqlClient.SqlConnection(StringConnNoDB)
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(sql, Connessione)
        Connessione.Open()

        ' definisco la stringa di connessione e la connessione stessa al database principale 
        ' e non all'eltab as db [es master]

        ' apro la connessione e inizio l'operazione
        Try
            cmd.ExecuteNonQuery()
        Finally
            Connessione.Close()
        End Try
        MsgBox("Database " & NomeDatab & " Distrutto!", MsgBoxStyle.Information)

    End Sub

    Public Sub AgganciaDatabase()
        If PercorsoFileDatabase <> "" Then
            AgganciaDatabase(PercorsoFileDatabase)
        End If
    End Sub

    ' Sottoprogramma che crea e aggancia il database all'SQL
    Sub AgganciaDatabase(ByVal PathDBMdf As String)
        ' aggancio il database con i files 
        Dim PathDBLdf As String = IO.Path.GetDirectoryName(PathDBMdf) & "\TalnevelArch_dat_log.LDF"

        StringConnNoDB = "Data Source=" & Generale.DBServer & ";Integrated Security=True"
        Dim sql As String = "IF NOT EXISTS (SELECT * FROM master..sysdatabases WHERE Name = '" & _
                         NomeDatab & "')" + Chr(13) + Chr(10) & _
                         "EXECUTE sp_attach_db @dbname = N'" & NomeDatab & "' " & Chr(13) & Chr(10) & _
                         ",@filename1 = N'" & PathDBMdf & "' " & _
                         Chr(13) & Chr(10) & ",@filename2 = N'" & PathDBLdf & "'"


        Dim Connessione As New SqlClient.SqlConnection(StringConnNoDB)
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(sql, Connessione)
        Try
            Connessione.Open()
            cmd.ExecuteNonQuery()
            Connessione.Close()
            MsgBox("Database " & NomeDatab & " Agganciato!", MsgBoxStyle.Information)
        Catch sqlex As SqlClient.SqlException
            MsgBox("SqlException")
            ' restituisco un messaggio
            MsgBox(sqlex.Message, MsgBoxStyle.Critical, "SQL Error")
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try

    End Sub

    Private Sub AgganciaDatabaseTmp()
        Dim NomeDb As String = "TalnevelArch"

        Dim Server As String = My.Computer.Name + "\BARTAB"
        Dim PercorsoDb As String = "C:\Programmi\bartab\dati\MSSQL$BARTAB\Data\TalnevelArch.mdf"

        ' aggancio il database se non è agganciato
        Try
            Dim DbNet1 As DBNet = New DBNet(NomeDb, Server, "<password>")
            DbNet1.AgganciaDatabase(PercorsoDb)
        Catch sqlex As SqlClient.SqlException
            ' restituisco un messaggio
            MsgBox(sqlex.Message, MsgBoxStyle.Critical, "SQL Error")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try


    End Sub

    Sub DBaseCreate()
        AgganciaDatabaseTmp()
    End Sub
    ' ATTIVA IL GUEST DELL'SQL
    Sub GuestActivate()
        Dim sql As String

        sql = "USE " & NomeDatab & Chr(13) & Chr(10) & "GRANT CONNECT TO guest"

        StringConnNoDB = "Data Source=" & Generale.DBServer & ";Integrated Security=True"
        Dim Connessione As New SqlClient.SqlConnection(StringConnNoDB)
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(sql, Connessione)
        Try
            Connessione.Open()
            cmd.ExecuteNonQuery()
            Connessione.Close()
            MsgBox("Utente Guest Aggiunto!", MsgBoxStyle.Information)
        Catch sqlex As SqlClient.SqlException
            MsgBox("SqlException")
            ' restituisco un messaggio
            MsgBox(sqlex.Message, MsgBoxStyle.Critical, "SQL Error")
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try
    End Sub

    ' COMPATTA IL DATABASE dbshrinkdatabase
    Sub CompattaDB()
        closeDB()

        StringConnNoDB = "Data Source=" & Generale.DBServer & ";Integrated Security=True"
        Dim sql As String = "DBCC SHRINKDATABASE (" & NomeDatab & ", 10);"

        Dim Connessione As New SqlClient.SqlConnection(StringConnNoDB)
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(sql, Connessione)
        Try
            Connessione.Open()
            cmd.ExecuteNonQuery()
            Connessione.Close()

        Catch sqlex As SqlClient.SqlException
            MsgBox("SqlException")
            ' restituisco un messaggio
            MsgBox(sqlex.Message, MsgBoxStyle.Critical, "SQL Error")
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        Finally
            Connessione.Dispose()
        End Try
    End Sub

#Region "Dataset"

    ' flag che controlla la maniera in cui è aperto il dataset
    Public Property DatasetNoCloseDB() As Boolean
        Get
            Return DTNCDbase
        End Get
        Set(ByVal Value As Boolean)
            DTNCDbase = Value
        End Set
    End Property

    Public Function DTabProcedure(ByVal NomeProcedura As String, ByVal NomeParametro As String, ByVal Valore_Parametro As String, ByVal NameTableDestination As String, ByVal Tipo As typeField)

        openDB()

        ' Definisco l'oggetto che servirà a trasferire i record dalla base sul dataset
        Dim mySqlCommand As SqlClient.SqlCommand
        Dim mySqlDataAdapter As SqlClient.SqlDataAdapter
        Dim myDataTable As DataTable
        Dim TableName As String = NameTableDestination


        Dim stType As SqlDbType

        ' definisco gli oggetti necessari a caricare il dataset
        With Tipo
            Select Case Tipo
                Case typeField.Stringa
                    stType = SqlDbType.Text

                Case typeField.Intero
                    stType = SqlDbType.Int

                Case typeField.Decimale
                    stType = SqlDbType.Decimal
                Case typeField.Boleano
                    stType = SqlDbType.Bit
                Case typeField.Data
                    stType = SqlDbType.DateTime

            End Select


            mySqlCommand = New SqlClient.SqlCommand(NomeProcedura, DBase)

            mySqlCommand.CommandType = CommandType.StoredProcedure
            mySqlCommand.Parameters.Add(New SqlClient.SqlParameter(NomeParametro, stType))
            mySqlCommand.Parameters(NomeParametro).Value = Valore_Parametro

            mySqlDataAdapter = New SqlClient.SqlDataAdapter(mySqlCommand)

            mySqlDataAdapter.Fill(myDataSet, NameTableDestination)

        End With
        myDataTable = myDataSet.Tables(TableName)

        If DTNCDbase = False Then
            closeDB()
        End If
        Return myDataTable
    End Function

    'Carica il dataset con i record selezionati e chiude il database
    Function DatasetOpen(ByVal sql As String, ByVal Tabella As String, Optional ByVal parametri As SqlClient.SqlParameter() = Nothing)
        ' apre il database
        openDB()
        If myDataSet.Tables(Tabella) Is Nothing = False Then
            myDataSet.Tables(Tabella).Clear()
        End If
        Try

            Using mySqlCommand As New SqlClient.SqlCommand(sql, Me.DBase)
                If parametri IsNot Nothing Then mySqlCommand.Parameters.AddRange(parametri)
                ' carica il dataset con i record selezionati e chiude il database

                mySqlDataAdapter = New SqlClient.SqlDataAdapter

                mySqlDataAdapter.SelectCommand = mySqlCommand

                ' DatasetUpdate() updates through the default mapping ("Table"): it names this table.
                mySqlDataAdapter.TableMappings.Add("Table", Tabella)
                mySqlDataAdapter.Fill(myDataSet, Tabella)

                ' Close the connection.
                If DTNCDbase = False Then
                    closeDB()
                End If
                Return myDataSet.Tables(Tabella)
            End Using

        Catch ex As SqlClient.SqlException
            MessageBox.Show(ex.Message)

        Catch ex As InvalidOperationException
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return myDataSet.Tables(Tabella)

    End Function

    'Carica il dataset con i record selezionati
    Function DatasetOpen(ByVal sql As String)
        ' apre il database
        openDB()

        Try
            Dim Tabella As String = "Tabella"
            If myDataSet.Tables(Tabella) Is Nothing = False Then
                myDataSet.Tables(Tabella).Clear()
            End If

            Using mySqlCommand As New SqlClient.SqlCommand(sql, Me.DBase)
                ' carica il dataset con i record selezionati

                mySqlDataAdapter = New SqlClient.SqlDataAdapter

                mySqlDataAdapter.SelectCommand = mySqlCommand

                ' DatasetUpdate() updates through the default mapping ("Table"): it names this table.
                mySqlDataAdapter.TableMappings.Add("Table", Tabella)
                mySqlDataAdapter.Fill(myDataSet, Tabella)
                Return myDataSet.Tables(Tabella)
            End Using

        Catch ex As SqlClient.SqlException
            MessageBox.Show(ex.Message)

        Catch ex As InvalidOperationException
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return myDataSet.Tables("Tabella")
    End Function

    ' update con specificata il nome di una tabella
    Sub DatasetUpdate(ByVal dt As DataTable)
        Dim sqlbuil As New SqlClient.SqlCommandBuilder(mySqlDataAdapter)
        mySqlDataAdapter.Update(dt)
        dt.AcceptChanges()

    End Sub

    ' update senza definire il nome di una tabella
    Sub DatasetUpdate()

        Dim sqlbuil As New SqlClient.SqlCommandBuilder(mySqlDataAdapter)
        mySqlDataAdapter.Update(myDataSet)

    End Sub
#End Region
#Region "Sales"
    ' deifinisce in un record nella table in modo incrementale
    Sub SQLAddrecord(ByVal NomeTabella As String)

        ' scorro tutti i campi da inserire nella tabella  e faccio il controllo di rito
        Try
            ' definisco il comando
            Dim strInsert As String
            strInsert = "INSERT INTO " & NomeTabella & " ("
            ' definisc il loop e sistemo i vari campi
            For Each currEntry As DictionaryEntry In objCFields
                strInsert = String.Concat(strInsert, currEntry.Key.ToString, ", ")
            Next
            ' levo la virgola isolata
            strInsert = strInsert.Substring(0, strInsert.Length - 2)
            ' termino la stand
            strInsert += ") VALUES ("

            ' scorro tutti i campi da inserire nella tabella  e faccio il controllo di rito
            Dim valueType As Type
            Dim valueString As String
            For Each currEntry As DictionaryEntry In objCFields
                If (currEntry.Value Is Nothing) = True Then
                    valueString = "NULL"
                Else
                    valueType = currEntry.Value.GetType

                    If valueType Is GetType(System.DateTime) Then

                        valueString = "'" & Convert.ToDateTime(currEntry.Value).ToString("yyyy-MM-ddTHH:mm:ss", Globalization.CultureInfo.InvariantCulture) & "'"

                        ' caso boleano
                    ElseIf valueType Is GetType(Boolean) Then
                        Dim myValue As Boolean = Convert.ToBoolean(currEntry.Value)

                        Select Case myValue
                            Case True
                                valueString = "1"
                            Case False
                                valueString = "0"
                        End Select

                    ElseIf valueType Is GetType(System.Double) OrElse _
                            valueType Is GetType(System.Decimal) OrElse _
                            valueType Is GetType(System.Single) Then

                        valueString = Replace(Convert.ToDouble(currEntry.Value), ",", ".")


                    ElseIf valueType Is GetType(System.String) Then
                        valueString = "'" & currEntry.Value.ToString.Replace("'", "''") & "'"

                    Else
                        valueString = currEntry.Value.ToString()
                    End If

                End If
                ' definizione del field da passare nella query che deve essere unico
                strInsert = String.Concat(strInsert, valueString, ", ")
            Next
            ' levo l'ultima virgola
            openDB()
            strInsert = strInsert.Substring(0, strInsert.Length - 2) & ")"

            ' termino la query

            ' effettuo il comando
            EseguiComando(strInsert)
            objCFields.Clear()
        Catch sqlex As SqlClient.SqlException
            ' restituisco un messaggio
            Throw New ApplicationException(sqlex.Message)
        Catch ex As Exception
            Throw New ApplicationException(ex.Message)
        End Try

    End Sub
    ' deifinisce in un record nella table in modo incrementale
    'Sarà comuque necessario definire l'ID per tutti i dati a esclusione dei pagamenti
    Sub SQLAddrecord(ByVal NomeTabella As String, ByVal MField() As String, ByVal MValue() As String)
        ' scorro tutti i campi da inserire nella tabella  e faccio il controllo di rito
        Dim Prog As Short = 0

        Dim ordine2 As String = "", valori As String = ""
        While MValue(Prog) <> ""
            Dim numero As String

            If Prog = 0 Then
                numero = ""

            Else
                numero = ", "
            End If
            valori = valori & numero & MValue(Prog)
            ' definisco il nuovo ordine conun carattere divisore e una virgola in piu
            Prog += 1
        End While

        Prog = 0
        While MField(Prog) <> ""
            Dim numero As String

            If Prog = 0 Then
                numero = ""
            Else
                numero = ", "
            End If
            ordine2 = ordine2 & numero & MField(Prog)
            ' definisco il nuovo ordine conun carattere divisore e una virgola in piu
            Prog += 1
        End While

        ' termino il calcolo dell'ordine
        Dim sql As String = "INSERT INTO " & NomeTabella & " (" & ordine2 & _
            ") VALUES (" & valori & ")"
        EseguiComando(sql)

    End Sub

    ' cancella un record nella tabella 
    ' PErmette di cancellare un comando nella tabella selezionata
    Sub SQLDelRecord(ByVal NomeTabella As String, ByVal Query As String)

        Dim sql As String
        sql = "delete from " & NomeTabella & " where " & Query & ""
        EseguiComando(sql)

    End Sub


    ' aggiorna il record commutando un comando sql
    Sub SQLUpdateRecord(ByVal NomeTabella As String, ByVal MField() As String, ByVal MValue() As String, ByVal Query As String)
        ' scorro tutti i campi da aggiotnare nella tabella  e faccio il controllo di rito
        Dim Prog As Short = 0

        Dim ordine2 As String = ""
        Dim parametri As New System.Collections.Generic.List(Of SqlClient.SqlParameter)

        While MField(Prog) <> ""
            Dim numero As String

            If Prog = 0 Then
                numero = ""
            Else
                numero = ", "
            End If
            Dim nomeParametro As String = "@valore" & Prog
            ordine2 = ordine2 & numero & MField(Prog) & "=" & nomeParametro
            Dim parametro As New SqlClient.SqlParameter(nomeParametro, SqlDbType.NVarChar)
            parametro.Value = If(MValue(Prog), String.Empty)
            parametri.Add(parametro)
            ' definisco il nuovo ordine conun carattere divisore e una virgola in piu
            Prog += 1
        End While

        ' termino il calcolo dell'ordine
        Dim sql As String = "UPDATE " & NomeTabella & " SET " & ordine2 & _
            " where " & Query
        EseguiComando(sql, parametri.ToArray())

    End Sub
    ' Update e prova se la tabella è stata modificata
    Public Function SQLUpdateEsito(ByVal NomeTabella As String, ByVal Query As String) As Boolean
        _NoSvuotaObjectField = True
        SQLUpdateRecord(NomeTabella, Query)
        _NoSvuotaObjectField = False
        If _SQLUpdateResult Then
            Return _SQLUpdateResult
        End If
        SQLAddrecord(NomeTabella)
        Return _SQLUpdateResult

    End Function

    ' aggiorna il record commutando un comando sql da passare Solo Object
    Sub SQLUpdateRecord(ByVal NomeTabella As String, ByVal Query As String)
        ' scorro tutti i campi da aggiotnare nella tabella  e faccio il controllo di rito

        Dim ordine2 As String = ""

        ' verifica errore se non trova dati
        Try
            Dim strUpdate As String
            strUpdate = "UPDATE " & NomeTabella & " SET  "

            ' definisco il loop e sistemo i vari campi
            Dim valueString As String
            For Each currEntry As DictionaryEntry In objCFields


                If (currEntry.Value Is Nothing) = True Then
                    valueString = "NULL"
                Else
                    Dim valueType As Type
                    valueType = currEntry.Value.GetType
                    If valueType Is GetType(System.DateTime) Then
                        valueString = Convert.ToDateTime(currEntry.Value).ToString("yyyy-MM-ddTHH:mm:ss", Globalization.CultureInfo.InvariantCulture)
                        ' caso boleano


                    ElseIf valueType Is GetType(Boolean) Then
                        Dim myValue As Boolean = Convert.ToBoolean(currEntry.Value)

                        Select Case myValue
                            Case True
                                valueString = "1"
                            Case False
                                valueString = "0"
                        End Select

                    ElseIf valueType Is GetType(System.Double) OrElse _
                            valueType Is GetType(System.Decimal) OrElse _
                            valueType Is GetType(System.Single) Then

                        valueString = Replace(Convert.ToDouble(CType(currEntry.Value, Object)), ",", ".")

                    ElseIf valueType Is GetType(System.String) Then
                        valueString = currEntry.Value.ToString.Replace("'", "''")

                    Else
                        valueString = currEntry.Value.ToString()
                    End If
                End If

                strUpdate = String.Concat(strUpdate, currEntry.Key.ToString, "=", If(currEntry.Value Is Nothing, valueString, "'" & valueString & "'"), ", ")

            Next

            ' levo la virgola isolata
            strUpdate = strUpdate.Substring(0, strUpdate.Length - 2)
            strUpdate = strUpdate & " where " & Query

            openDB()

            EseguiComando(strUpdate)

            If _NoSvuotaObjectField = False Or _SQLUpdateResult Then
                objCFields.Clear()
            End If
        Catch sqlex As SqlClient.SqlException
            ' restituisco un messaggio
            Throw New ApplicationException(sqlex.Message)
        Catch ex As Exception
            Throw New ApplicationException(ex.Message)
        End Try
    End Sub

#End Region

#Region "CREATE DATABASES"

    ' crea la tabella nel database
    ' definisce la struttuar per la creazione
    Sub TableCreate(ByVal NomeTabella As String, ByVal Fields() As StrCreateTableField, ByVal Relazione As StrCreateTableRelazione)
        On Error GoTo errore

        ' Tipo di campo
        ' Define the command
        ' Define the campo direzione della query


        Dim mySqlCommand As SqlClient.SqlCommand

        ' Crea il campo elenco dei campi
        ' il primo campo è per forza l'ID della tabella incrementale
        Dim fieldNames As String = "ID INTEGER PRIMARY KEY IDENTITY NOT NULL, "
        ' Crea il valore del comando 
        Dim stringSQL As String
        Dim ctlRows As String = ""
        ' definisce un valore di default per il field type
        Dim TipoSql As String = "CHAR(50)"

        openDB()

        ' definisco la stringa del tipo char e la lunghezza
        Dim lunghezzaTipo As String = ""


        ' scorro il loop di definizione delle campi
        ' in formazione di un log univoco di definizione dei field disponibili
        Dim K As Short
        ' definisco la stringa di comando
        Dim CommandoCampoChiaveEsterna As String

        For K = 0 To Fields.Length - 1

            TipoSql = "CHAR(50)"
            Dim xx As Integer = K
            If Fields(xx).Lunghezza > 0 Then
                lunghezzaTipo = "(" & CStr(Fields(xx).Lunghezza) & ")"
            End If

            With Fields(xx)
                Select Case .TipoField
                    Case TypoCampo._BINARY
                        TipoSql = "BINARY" & lunghezzaTipo
                    Case TypoCampo._BIT
                        TipoSql = "BIT"
                    Case TypoCampo._CHAR
                        TipoSql = "CHAR" & lunghezzaTipo
                    Case TypoCampo._DATETIME
                        TipoSql = "DATETIME"
                    Case TypoCampo._DECIMAL
                        ' DECIMAL(total number of places to the left and right of  decimal ,number of places to  right) 
                        ' DECIMAL(3,1) per definire 13.2 Cmq lunghezzaTipo salva tutto
                        TipoSql = "DECIMAL" & lunghezzaTipo
                    Case TypoCampo._FLOAT
                        TipoSql = "FLOAT"
                    Case TypoCampo._IMAGE
                        TipoSql = "IMAGE" & lunghezzaTipo
                    Case TypoCampo._INTEGER
                        TipoSql = "INTEGER"
                    Case TypoCampo._SMALLINT
                        TipoSql = "SMALLINT"

                End Select

                ' chiave primaria
                If .PrimariKey Then
                    TipoSql = TipoSql & " PRIMARY KEY"
                End If
                ' identity = incrementale
                If .IdentitY Then
                    TipoSql = TipoSql & " IDENTITY"
                End If
                ' elimino il lunghezza tipo e definisco che non può mettere Null
                lunghezzaTipo = ""
                If .ConsentiNull = False Then
                    TipoSql = TipoSql & " NOT NULL"
                End If


                ' controllo la stringa variabile
                If .NomeField = "" Then
                    Exit For
                End If

                ' poi mostro il comando di creazione della query
                If K = 0 Then
                    ctlRows = ""
                Else
                    ctlRows = ", "
                End If

                ' aggiungo il valore
                fieldNames = fieldNames & ctlRows & .NomeField & " " & TipoSql
                ctlRows = ", "
            End With
        Next

        ' definisco la creazione del campo per la definizione della chiave esterna

        If Not Relazione.NomeCampo Is Nothing Then

            CommandoCampoChiaveEsterna = ", CONSTRAINT Vl_" & NomeTabella & "_" & Relazione.NomeTabellaDestinazione & _
            "_" & Relazione.NomeCampoDestinazione & " FOREIGN KEY (" & Relazione.NomeCampo & _
            ") REFERENCES " & Relazione.NomeTabellaDestinazione & "(" & Relazione.NomeCampoDestinazione & ")"

            ' aggiungo il comando costruito in precedenza al field
            fieldNames = fieldNames & CommandoCampoChiaveEsterna
        End If

        ' define tha stringa di creazione del database
        stringSQL = "Create Table " & NomeTabella & " (" & fieldNames & ")"

        ' definisco il comando sql
        EseguiComando(stringSQL)

        ' eseguiamo l'esecuzione finale
        closeDB()
        Exit Sub
errore:
        Dim Risposta As Short

        Risposta = MsgBox("Errore:" & Err.Description & " num. " & Err.Number, MsgBoxStyle.OkCancel + MsgBoxStyle.Critical)

    End Sub

    'Distrugge una tabella sul database
    Sub TableDelete(ByVal NomeTabella As String)
        openDB()

        ' deinisco il comando sql per la distruzione della tabella
        Dim SQLCommand As String = "drop Table " & NomeTabella

        ' eseguo il comando
        EseguiComando(SQLCommand)
        closeDB()
    End Sub

    ' definisce il comando di creazione di un  nuovo campo all'interno di una tabella

    Sub CreateField(ByVal tabella As String, ByVal Field As StrCreateTableField)

        openDB()

        ' definisco la stringa del tipo char e la lunghezza
        Dim lunghezzaTipo As String = ""
        Dim TipoSql As String

        If Field.Lunghezza > 0 Then
            lunghezzaTipo = "(" & CStr(Field.Lunghezza) & ")"
        End If

        With Field

            Select Case .TipoField
                Case TypoCampo._BINARY
                    TipoSql = "BINARY" & lunghezzaTipo
                Case TypoCampo._BIT
                    TipoSql = "BIT"
                Case TypoCampo._CHAR
                    TipoSql = "CHAR" & lunghezzaTipo
                Case TypoCampo._DATETIME
                    TipoSql = "DATETIME"
                Case TypoCampo._DECIMAL
                    ' DECIMAL(total number of places to the left and right of  decimal ,number of places to  right) 
                    ' DECIMAL(3,1) per definire 13.2 Cmq lunghezzaTipo salva tutto
                    TipoSql = "DECIMAL" & lunghezzaTipo
                Case TypoCampo._FLOAT
                    TipoSql = "FLOAT"
                Case TypoCampo._IMAGE
                    TipoSql = "IMAGE" & lunghezzaTipo
                Case TypoCampo._INTEGER
                    TipoSql = "INTEGER"
                Case TypoCampo._SMALLINT
                    TipoSql = "SMALLINT"
                Case Else
                    TipoSql = "CHAR" & lunghezzaTipo

            End Select

        End With

        Dim SQLCommand As String = "ALTER TABLE " & tabella & " ADD " & Field.NomeField & " " & TipoSql
        Try
            EseguiComando(SQLCommand)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try


        closeDB()
    End Sub

#End Region


#End Region


End Class
