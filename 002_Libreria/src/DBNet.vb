Imports System.Data.SqlClient
Imports System.IO
''' <summary>
''' Wraps one shared SQL Server connection for a desktop application. Callers pass SQL text, which
''' is run through transactional non-query helpers, through readers, or by filling a shared DataSet;
''' most failures are shown in message boxes rather than raised. Column values for INSERT and UPDATE
''' are first staged in a hashtable keyed by upper-case column name through the SQLField setters,
''' and SQLAddrecord or SQLUpdateRecord then turn them into one statement. openDB opens the
''' connection lazily, and closeDB both closes it and empties the staged values. Server-level tasks
''' (attach, drop, shrink, guest grant) use their own short-lived connections with no database
''' selected.
''' </summary>
Public Class DBNet

#Region "Private Variables"
    ''' <summary>
    ''' Connection string used by openDB. Both constructors set it, and OpenDBReturn rebuilds it
    ''' from the Generale settings.
    ''' </summary>
    Private StringaConn As String
    ''' <summary>
    ''' Connection string with no database. Each administrative method rebuilds it so that its
    ''' command runs at server level.
    ''' </summary>
    Private StringConnNoDB As String
    ''' <summary>
    ''' Database name used by the drop, attach and shrink statements.
    ''' </summary>
    Private NomeDatab As String
    ''' <summary>
    ''' Shared connection. openDB replaces it with a new SqlConnection whenever it is missing or not
    ''' open.
    ''' </summary>
    Private DBase As SqlConnection
    Private sql As String
    Private mySqlDataAdapter As SqlDataAdapter
    ''' <summary>
    ''' Staged column values for SQLAddrecord and SQLUpdateRecord, keyed by upper-case column name.
    ''' closeDB empties it, so any close discards pending values.
    ''' </summary>
    Private objCFields As Hashtable
    Private PassDb As String = ""
    ''' <summary>
    ''' Column name to value map filled by QueryReturn and read through the default QueryField
    ''' property.
    ''' </summary>
    Private objCQueryFields As Hashtable
    ''' <summary>
    ''' Shared by every DatasetOpen and DTabProcedure call. Named tables persist between calls.
    ''' </summary>
    Public myDataSet As New DataSet
    ''' <summary>
    ''' When True, the fill methods leave the connection open after they finish.
    ''' </summary>
    Private DTNCDbase As Boolean
    ''' <summary>
    ''' Outcome of the last EseguiComando. It is True only when the statement affected a nonzero row
    ''' count and was committed.
    ''' </summary>
    Private _SQLUpdateResult As Boolean = False
    ''' <summary>
    ''' Set only by SQLUpdateEsito, so that an update matching no row keeps the staged fields for
    ''' the insert that follows.
    ''' </summary>
    Private _NoSvuotaObjectField As Boolean = False
    ''' <summary>
    ''' File attached by AgganciaDatabase(). OpenDBReturn(Percorso) replaces it.
    ''' </summary>
    Private PercorsoFileDatabase As String = Generale.DatiLocal & "TalnevelDB\TalnevelArch_dat.mdf"
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Builds an integrated-security connection string for the given server and database. Nothing
    ''' is opened until a method calls openDB.
    ''' </summary>
    Public Sub New(ByVal NomeDatabase As String, ByVal ServerDB As String, ByVal PasswordDB As String)
        StringaConn = "data source=" + ServerDB + ";integrated security=true;persist security info=true;database=" + NomeDatabase
        NomeDatab = NomeDatabase
        objCFields = New Hashtable
        objCQueryFields = New Hashtable
    End Sub
    Public Sub New(ByVal NomeDatabase As String, ByVal ServerDB As String)
        StringaConn = "data source=" + ServerDB + ";integrated security=true;persist security info=true;database=" + NomeDatabase
        NomeDatab = NomeDatabase
        objCFields = New Hashtable
        objCQueryFields = New Hashtable
    End Sub
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Runs one statement inside a transaction and returns 1 when it committed, otherwise 0.
    ''' Exceptions are swallowed: the connection is closed, which also clears the staged fields, and
    ''' the current Result is returned.
    ''' </summary>
    Function EseguiCommandF(ByVal stringSql As String) As Integer
        Dim rowsEffected As Integer
        Dim Result As Short = 0
        If DBase Is Nothing OrElse DBase.State = ConnectionState.Closed Then openDB()
        Try
            Dim trans As SqlTransaction
            trans = DBase.BeginTransaction()
            If DBase.State = ConnectionState.Closed Then openDB()
            Dim command As New SqlCommand(stringSql, DBase, trans)
            rowsEffected = command.ExecuteNonQuery()
            ' ExecuteNonQuery returns -1 for statements that are not INSERT, UPDATE or DELETE,
            ' such as CREATE TABLE. That value is nonzero, so those commit and return 1. An UPDATE
            ' matching no row returns 0, is rolled back and yields 0.
            If rowsEffected = 0 Then
                Result = Nothing
                trans.Rollback()
            Else
                Result = 1
                trans.Commit()
            End If
            Return Result
        Catch x As SqlException
            closeDB()
            Return Result
        Catch ex As Exception
            closeDB()
            Return Result
        End Try
    End Function
    ''' <summary>
    ''' Returns the flag that EseguiComando leaves in _SQLUpdateResult for this statement.
    ''' </summary>
    Function CommandBool(ByVal stringSql As String, Optional ByVal parametri As SqlParameter() = Nothing) As Boolean
        Call EseguiComando(stringSql, parametri)
        Return _SQLUpdateResult
    End Function
    ''' <summary>
    ''' Central executor used by every add, update, delete and table helper below. Errors are shown
    ''' here and not rethrown, so callers' own Catch blocks never see SQL errors raised by the
    ''' statement.
    ''' </summary>
    Sub EseguiComando(ByVal stringSql As String, Optional ByVal parametri As SqlParameter() = Nothing)
        If DBase Is Nothing OrElse DBase.State = ConnectionState.Closed Then openDB()
        Try
            Dim rowsEffected As Integer
            Dim trans As SqlTransaction
            trans = DBase.BeginTransaction()
            Dim command As New SqlCommand(stringSql, DBase, trans)
            If parametri IsNot Nothing Then command.Parameters.AddRange(parametri)
            rowsEffected = command.ExecuteNonQuery()
            _SQLUpdateResult = False
            ' Same rule as EseguiCommandF: 0 rows means rollback and False, while -1 from DDL
            ' means commit and True.
            If rowsEffected = 0 Then
                _SQLUpdateResult = False
                trans.Rollback()
            Else
                _SQLUpdateResult = True
                trans.Commit()
            End If
        Catch x As SqlException
            ' Closing the connection ends the pending transaction. It also empties objCFields, so
            ' nothing staged survives a failed statement.
            _SQLUpdateResult = False
            MsgBox(x.Message, MsgBoxStyle.Critical, "SQL Error")
            closeDB()
        Catch ex As Exception
            _SQLUpdateResult = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
            closeDB()
        End Try
    End Sub
    ''' <summary>
    ''' Reads the matching rows into objCQueryFields. Callers then read columns by name through the
    ''' default property, for example db("NOME").
    ''' </summary>
    Public Sub QueryReturn(ByVal Tabella As String, ByVal Query As String)
        ' Cleared first, so no value from an earlier query remains. When nothing matches, the map
        ' stays empty and QueryField returns Nothing.
        objCQueryFields.Clear()
        openDB()
        Dim stringa As String = "select * from " & Tabella & " where " & Query & ";"
        Try
            Dim Localcommand As New SqlCommand(stringa, DBase)
            Dim RLocalcommand As SqlDataReader = Localcommand.ExecuteReader()
            If Not RLocalcommand.HasRows Then
                RLocalcommand.Close()
                Exit Sub
            End If
            ' Info is the column ordinal and is never reset. The inner loop adds columns until
            ' GetName throws past the last one, and the empty Catch then ends the whole While.
            ' With 3 columns, ordinals 0 to 2 are stored, ordinal 3 throws, and only the first row
            ' is captured.
            Dim Info As Short = 0
            Try
                While RLocalcommand.Read()
                    Dim y As Short = 0
                    For y = 0 To 1000
                        objCQueryFields.Add(RLocalcommand.GetName(Info), RLocalcommand.GetValue(Info))
                        Info += CShort(1)
                    Next y
                End While
            Catch x As Exception
            End Try
            RLocalcommand.Close()
            ' The connection stays open when DatasetNoCloseDB is True.
            If Not DTNCDbase Then closeDB()
        Catch x As SqlException
            MsgBox(x.Message, MsgBoxStyle.Critical, "SQL Error")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Returns the highest ID of the table as a String. It returns DBNull.Value when the table is
    ''' empty or an error occurs, so callers must test for DBNull. The connection is left open.
    ''' </summary>
    Public Function LastID(ByVal Tabella As String)
        openDB()
        Dim str As String = "SELECT  TOP 1 ID AS PrimoID From " & Tabella & " ORDER BY ID DESC"
        Try
            Dim sqlcmd As New SqlCommand(str, DBase)
            Dim reader As SqlDataReader = sqlcmd.ExecuteReader()
            Dim PrimoID As String = ""
            If reader.HasRows Then
                ' TOP 1 means the loop runs at most once.
                While reader.Read()
                    PrimoID = reader("PrimoID").ToString
                End While
                reader.Close()
                reader = Nothing
                sqlcmd = Nothing
                Return PrimoID
            End If
            reader.Close()
        Catch x As SqlException
            MsgBox(x.Message, MsgBoxStyle.Critical, "SQL Error")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try
        Return DBNull.Value
    End Function
    ''' <summary>
    ''' Returns an open SqlDataReader on the shared connection. The caller must close it before
    ''' another command runs on DBase, because this connection string does not enable multiple
    ''' active result sets. On error the method returns DBNull.Value, so test the result with TypeOf
    ''' before using it.
    ''' </summary>
    Public Function EseguiQuery(ByVal stringSql As String, Optional ByVal parametri As SqlParameter() = Nothing)
        openDB()
        Try
            Dim localcommand As New SqlCommand(stringSql, DBase)
            If parametri IsNot Nothing Then localcommand.Parameters.AddRange(parametri)
            Dim reader As SqlDataReader = localcommand.ExecuteReader()
            Return reader
        Catch x As SqlException
            MsgBox(x.Message, MsgBoxStyle.Critical, "SQL Error")
            Return DBNull.Value
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try
        Return DBNull.Value
    End Function
#End Region

#Region "Properties"
    ''' <summary>
    ''' Exposes the outcome of the last EseguiComando.
    ''' </summary>
    Public ReadOnly Property SQLCommandResult() As Boolean
        Get
            Return _SQLUpdateResult
        End Get
    End Property

    ''' <summary>
    ''' Default property, so db("col") reads from the last QueryReturn. Hashtable lookup is
    ''' case-sensitive, so the key must match the name as GetName returned it.
    ''' </summary>
    Default Public ReadOnly Property QueryField(ByVal fieldName As String)
        Get
            Return objCQueryFields.Item(fieldName)
        End Get
    End Property
    ''' <summary>
    ''' Stages a value under the upper-case column name, replacing any earlier value for that
    ''' column.
    ''' </summary>
    Public WriteOnly Property SQLFieldTypeValue(ByVal fieldName As String) As Object
        Set(ByVal Value As Object)
            ' Each branch converts to the type it just tested, so the runtime type is kept. That
            ' type later decides how SQLAddrecord formats and quotes the value.
            If TypeOf Value Is Boolean Then
            ElseIf TypeOf Value Is Double Then
                Value = CDbl(Value)
            ElseIf TypeOf Value Is Integer Then
                Value = CInt(Value)
            ElseIf TypeOf Value Is Short Then
                Value = CShort(Value)
            ElseIf TypeOf Value Is String Then
            End If
            If Not objCFields.Contains(fieldName.ToUpper) Then
                objCFields.Add(fieldName.ToUpper, Value)
            Else
                objCFields.Item(fieldName.ToUpper) = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Any numeric-looking value becomes a Double, including strings. For example, "007" is stored
    ''' as 7 and written unquoted by SQLAddrecord. Booleans are kept as they are.
    ''' </summary>
    Public WriteOnly Property SQLField(ByVal fieldName As String) As Object
        Set(ByVal Value As Object)
            If TypeOf Value Is Boolean Then
            ElseIf IsNumeric(Value) Then
                Value = CDbl(Value)
            ElseIf TypeOf Value Is String Then
            End If
            If Not objCFields.Contains(fieldName.ToUpper) Then
                objCFields.Add(fieldName.ToUpper, Value)
            Else
                objCFields.Item(fieldName.ToUpper) = Value
            End If
        End Set
    End Property
    Public WriteOnly Property SQLField(ByVal fieldName As String, ByVal TipoDato As typeField) As Object
        Set(ByVal Value As Object)
            ' Converts according to TipoDato. A value that CDate cannot parse is kept with its
            ' original value and type, because the conversion error is ignored.
            If TipoDato = typeField.Boleano Then Value = CBool(Value)
            If TipoDato = typeField.Data Then
                Try
                    Value = CDate(Value)
                Catch ex As Exception

                End Try
            End If
            If TipoDato = typeField.Decimale Then Value = CDbl(Value)
            If TipoDato = typeField.Intero Then Value = CInt(Value)
            If TipoDato = typeField.Stringa Then Value = Value.ToString
            ' Keys are upper-cased, so "Nome" and "NOME" name the same entry and the later value
            ' wins.
            If Not objCFields.Contains(fieldName.ToUpper) Then
                objCFields.Add(fieldName.ToUpper, Value)
            Else
                objCFields.Item(fieldName.ToUpper) = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Exposes the shared connection. It is Nothing until a method has called openDB.
    ''' </summary>
    Public ReadOnly Property ConnDB()
        Get
            Return DBase
        End Get
    End Property
    ''' <summary>
    ''' Stores the path used by AgganciaDatabase() and then opens the connection.
    ''' </summary>
    Public Function OpenDBReturn(ByVal Percorso As String) As Boolean
        PercorsoFileDatabase = Percorso
        Return OpenDBReturn()
    End Function
    ''' <summary>
    ''' Always rebuilds the string from the Generale settings, replacing the one set by the
    ''' constructor. Failure is reported as False instead of a message box.
    ''' </summary>
    Public Function OpenDBReturn() As Boolean
        StringaConn = "data source=" + Generale.DBServer + ";integrated security=true;persist security info=true;database=" + Generale.DBNome
        DBase = New SqlConnection(StringaConn)
        Try
            DBase.Open()
        Catch x As SqlException
            Return False
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' True only when a connection exists and is open.
    ''' </summary>
    Public Function Stato() As Boolean
        If DBase Is Nothing Then Return False
        If DBase.State = ConnectionState.Open Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region "Functions"
    ''' <summary>
    ''' Reuses an open connection, otherwise creates and opens a new one. On failure it only shows
    ''' messages. DBase is then left closed, and the caller's next command throws inside the
    ''' caller's own Try.
    ''' </summary>
    Sub openDB()
        If Not DBase Is Nothing Then
            If DBase.State = ConnectionState.Open Then Exit Sub
        End If
        If StringaConn = "" Then StringaConn = "data source=" + Generale.DBServer + ";integrated security=true;persist security info=true;database=" + Generale.DBNome
        DBase = New SqlConnection(StringaConn)
        Try
            DBase.Open()
        Catch x As SqlException
            MsgBox("Impossibile collegarsi al database, messaggio:" & x.Message, MsgBoxStyle.Critical, "General Error")
            MsgBox(x.Message & " " & x.ErrorCode, MsgBoxStyle.Critical, "General Error")
        Catch ex As Exception
            MsgBox("Problemi collegarsi al database, messaggio:" & ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try
    End Sub
    ''' <summary>
    ''' Empties the staged fields before closing. Every method that calls this, including
    ''' TableCreate, TableDelete, CompattaDB and the fills, discards pending SQLField values. If
    ''' DBase is Nothing, the resulting exception is swallowed.
    ''' </summary>
    Sub closeDB()
        objCFields.Clear()
        Try
            If DBase.State = ConnectionState.Closed Then Exit Sub
            DBase.Close()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
#End Region

#Region "Database Management"

    ''' <summary>
    ''' Drops the database named in the constructor over a server-level connection. There is no
    ''' Catch, so SQL errors propagate to the caller; Finally still closes the connection.
    ''' </summary>
    Public Sub DBaseKill()
        StringConnNoDB = "data source=" + Generale.DBServer + ";integrated security=true;persist security info=true"
        Dim stringa As String = "IF EXISTS (SELECT * FROM master..sysdatabases WHERE Name = '" & NomeDatab & "')" & vbCrLf & "DROP DATABASE " & NomeDatab & ""
        Dim cnCREATE_DATABASE As New SqlConnection(StringConnNoDB)
        Dim cmCREATE_DATABASE As New SqlCommand(stringa, cnCREATE_DATABASE)
        Try
            cnCREATE_DATABASE.Open()
            cmCREATE_DATABASE.ExecuteNonQuery()
        Finally
            cnCREATE_DATABASE.Close()
        End Try
        MsgBox("Database " & NomeDatab & " Distrutto!", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Attaches PercorsoFileDatabase, unless the path is empty.
    ''' </summary>
    Public Sub AgganciaDatabase()
        If PercorsoFileDatabase <> "" Then Call AgganciaDatabase(PercorsoFileDatabase)
    End Sub

    ''' <summary>
    ''' Attaches the .mdf with sp_attach_db, and only when no database with this name exists. The
    ''' log is taken from a fixed file name in the same folder, so "D:\Dati\a.mdf" pairs with
    ''' "D:\Dati\" plus that fixed name. The success message also appears when the database already
    ''' existed.
    ''' </summary>
    Public Sub AgganciaDatabase(ByVal PathDBMdf As String)
        Dim PathLDf As String = Path.GetDirectoryName(PathDBMdf) & "\TalnevelArch_dat_log.LDF"
        StringConnNoDB = "Data Source=" & Generale.DBServer & ";Integrated Security=True"
        Dim stringa As String = "IF NOT EXISTS (SELECT * FROM master..sysdatabases WHERE Name = '" & NomeDatab & "')" & vbCrLf & _
                                "EXECUTE sp_attach_db @dbname = N'" & NomeDatab & "' " & vbCrLf & _
                                ",@filename1 = N'" & PathDBMdf & "' " & vbCrLf & _
                                ",@filename2 = N'" & PathLDf & "'"
        Dim cnCREATE_DATABASE As New SqlConnection(StringConnNoDB)
        Dim cmCREATE_DATABASE As New SqlCommand(stringa, cnCREATE_DATABASE)
        Try
            cnCREATE_DATABASE.Open()
            cmCREATE_DATABASE.ExecuteNonQuery()
            cnCREATE_DATABASE.Close()
            MsgBox("Database " & NomeDatab & " Agganciato!", MsgBoxStyle.Information)
        Catch ex As SqlException
            MsgBox("SqlException")
            MsgBox(ex.Message, MsgBoxStyle.Critical, "SQL Error")
        Catch x As Exception
            MsgBox(x.Message, MsgBoxStyle.Critical, "General Error")
        Finally
            cnCREATE_DATABASE.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds a separate DBNet for a fixed database name on a named instance of the local machine,
    ''' and attaches a fixed file path. The new object's fields do not touch this instance.
    ''' </summary>
    Private Sub AgganciaDatabaseTmp()
        Dim MyNomeDb As String = "TalnevelArch"
        Dim MyNomeServer As String = My.Computer.Name & "\BARTAB"
        Dim MyFile As String = "C:\Programmi\bartab\dati\MSSQL$BARTAB\Data\TalnevelArch.mdf"
        Try
            Dim DBaseTmp As New DBNet(MyNomeDb, MyNomeServer, "<password>")
            DBaseTmp.AgganciaDatabase(MyFile)
        Catch ex As SqlException
            MsgBox(ex.Message, MsgBoxStyle.Critical, "SQL Error")
        Catch x As Exception
            MsgBox(x.Message, MsgBoxStyle.Critical, "General Error")
        End Try
    End Sub

    ''' <summary>
    ''' Delegates to AgganciaDatabaseTmp.
    ''' </summary>
    Public Sub DBaseCreate()
        Call AgganciaDatabaseTmp()
    End Sub
    ''' <summary>
    ''' Runs GRANT CONNECT TO guest on a connection that names no database. The grant therefore
    ''' applies to the login's default database.
    ''' </summary>
    Public Sub GuestActivate()
        Dim stringa As String = "GRANT CONNECT TO guest"
        StringConnNoDB = "Data Source=" + Generale.DBServer + ";Integrated Security=True"
        Dim cnCREATE_DATABASE As New SqlConnection(StringConnNoDB)
        Dim cmCREATE_DATABASE As New SqlCommand(stringa, cnCREATE_DATABASE)
        Try
            cnCREATE_DATABASE.Open()
            cmCREATE_DATABASE.ExecuteNonQuery()
            cnCREATE_DATABASE.Close()
            MsgBox("Utente Guest Aggiunto!", MsgBoxStyle.Information)
        Catch ex As SqlException
            MsgBox("SqlException")
            MsgBox(ex.Message, MsgBoxStyle.Critical, "SQL Error")
        Catch x As Exception
            MsgBox(x.Message, MsgBoxStyle.Critical, "General Error")
        Finally
            cnCREATE_DATABASE.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Closes the shared connection first, which also clears the staged fields. It then runs DBCC
    ''' SHRINKDATABASE with a target of 10 percent free space.
    ''' </summary>
    Public Sub CompattaDB()
        closeDB()
        StringConnNoDB = "Data Source=" + Generale.DBServer + ";Integrated Security=True"
        Dim stringa As String = "DBCC SHRINKDATABASE (" & NomeDatab & ", 10);"
        Dim cnCREATE_DATABASE As New SqlConnection(StringConnNoDB)
        Dim cmCREATE_DATABASE As New SqlCommand(stringa, cnCREATE_DATABASE)
        Try
            cnCREATE_DATABASE.Open()
            cmCREATE_DATABASE.ExecuteNonQuery()
            cnCREATE_DATABASE.Close()
        Catch ex As SqlException
            MsgBox("SqlException")
            MsgBox(ex.Message, MsgBoxStyle.Critical, "SQL Error")
        Catch x As Exception
            MsgBox(x.Message, MsgBoxStyle.Critical, "General Error")
        Finally
            cnCREATE_DATABASE.Close()
        End Try
    End Sub

#End Region

#Region "Stored Procedure"

    ''' <summary>
    ''' When True, QueryReturn, DTabProcedure and the first DatasetOpen overload leave the
    ''' connection open. This lets calls in a row reuse it, and the caller must call closeDB later.
    ''' DatasetOpen(sql) never closes the connection, whatever this is set to.
    ''' </summary>
    Public Property DatasetNoCloseDB() As Boolean
        Get
            Return DTNCDbase
        End Get
        Set(ByVal Value As Boolean)
            DTNCDbase = Value
        End Set
    End Property

    ''' <summary>
    ''' Runs a stored procedure with one parameter, fills the named table of myDataSet and returns
    ''' that table. The value is passed as a String, and SqlClient converts it to the chosen
    ''' SqlDbType when the command executes.
    ''' </summary>
    Public Function DTabProcedure(ByVal NomeProcedura As String, ByVal NomeParametro As String, ByVal Valore_Parametro As String, ByVal NameTableDestination As String, ByVal Tipo As typeField)
        openDB()
        Dim CMDsearch As SqlCommand
        Dim DTAdapter As SqlDataAdapter
        Dim RisultatoDT As DataTable
        Dim TypoSql As SqlDbType
        ' A Tipo outside the five cases leaves TypoSql at its default of 0, which is
        ' SqlDbType.BigInt.
        Select Case Tipo
            Case typeField.Boleano
                TypoSql = SqlDbType.Bit
            Case typeField.Decimale
                TypoSql = SqlDbType.Decimal
            Case typeField.Intero
                TypoSql = SqlDbType.Int
            Case typeField.Stringa
                TypoSql = SqlDbType.Text
            Case typeField.Data
                TypoSql = SqlDbType.DateTime
        End Select
        CMDsearch = New SqlCommand(NomeProcedura, DBase)
        CMDsearch.CommandType = CommandType.StoredProcedure
        CMDsearch.Parameters.Add(New SqlParameter(NomeParametro, TypoSql))
        CMDsearch.Parameters(NomeParametro).Value = Valore_Parametro
        DTAdapter = New SqlDataAdapter(CMDsearch)
        ' The table is not cleared first. A second call with the same destination therefore adds
        ' its rows to the earlier ones, unless the table has a primary key.
        DTAdapter.Fill(myDataSet, NameTableDestination)
        RisultatoDT = myDataSet.Tables(NameTableDestination)
        If Not DTNCDbase Then closeDB()
        Return RisultatoDT
    End Function

#End Region

#Region "DataSet"

    ''' <summary>
    ''' Fills the named table and keeps the adapter in mySqlDataAdapter for DatasetUpdate, so only
    ''' the latest call can be written back. On error the message is shown and the table is returned
    ''' as it stands, which may be Nothing.
    ''' </summary>
    Public Function DatasetOpen(ByVal sql As String, ByVal Tabella As String, Optional ByVal parametri As SqlParameter() = Nothing)
        openDB()
        ' Clearing first makes a repeated open replace the rows rather than append to them.
        If Not myDataSet.Tables(Tabella) Is Nothing Then myDataSet.Tables(Tabella).Clear()
        Try
            Using cmd As New SqlCommand(sql, DBase)
                If parametri IsNot Nothing Then cmd.Parameters.AddRange(parametri)
                mySqlDataAdapter = New SqlDataAdapter
                mySqlDataAdapter.SelectCommand = cmd
                ' DatasetUpdate() updates through the default mapping ("Table"): it names this table.
                mySqlDataAdapter.TableMappings.Add("Table", Tabella)
                mySqlDataAdapter.Fill(myDataSet, Tabella)
                If Not DTNCDbase Then closeDB()
                Return myDataSet.Tables(Tabella)
            End Using
        Catch ex As SqlException
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Catch ex As InvalidOperationException
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
        Return myDataSet.Tables(Tabella)
    End Function

    ''' <summary>
    ''' Same as the first overload, but with the fixed table name "Tabella" and no parameters.
    ''' </summary>
    Public Function DatasetOpen(ByVal sql As String)
        openDB()
        Try
            Dim Tabella As String = "Tabella"
            If Not myDataSet.Tables(Tabella) Is Nothing Then myDataSet.Tables(Tabella).Clear()
            Using cmd As New SqlCommand(sql, DBase)
                mySqlDataAdapter = New SqlDataAdapter
                mySqlDataAdapter.SelectCommand = cmd
                ' DatasetUpdate() updates through the default mapping ("Table"): it names this table.
                mySqlDataAdapter.TableMappings.Add("Table", Tabella)
                mySqlDataAdapter.Fill(myDataSet, Tabella)
                Return myDataSet.Tables(Tabella)
            End Using
        Catch ex As SqlException
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Catch ex As InvalidOperationException
            System.Windows.Forms.MessageBox.Show(ex.Message)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
        Return myDataSet.Tables("Tabella")
    End Function

    ''' <summary>
    ''' SqlCommandBuilder derives INSERT, UPDATE and DELETE from the SELECT of the last DatasetOpen.
    ''' That SELECT must return a primary key or unique column, or Update throws on changed and
    ''' deleted rows.
    ''' </summary>
    Public Sub DatasetUpdate(ByVal dt As DataTable)
        Dim builder As New SqlCommandBuilder(mySqlDataAdapter)
        mySqlDataAdapter.Update(dt)
        dt.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Writes back whatever the adapter maps: the table named by the last DatasetOpen.
    ''' </summary>
    Public Sub DatasetUpdate()
        Dim builder As New SqlCommandBuilder(mySqlDataAdapter)
        mySqlDataAdapter.Update(myDataSet)
    End Sub

#End Region

#Region "Record Add/Del/Updt"
    ''' <summary>
    ''' Builds one INSERT from the staged fields. For example, NOME="a'b" and PREZZO=2.5 give INSERT
    ''' INTO T (NOME, PREZZO) VALUES ('a''b', 2.5). Hashtable order is not fixed, but both loops
    ''' walk the same unchanged table, so columns and values line up.
    ''' </summary>
    Sub SQLAddrecord(ByVal NomeTabella As String)
        Try
            Dim queryInsert As String
            queryInsert = "INSERT INTO " & NomeTabella & " ("
            For Each DE As DictionaryEntry In objCFields
                queryInsert += DE.Key.ToString & ", "
            Next
            ' Removes the trailing ", ". With no staged fields it removes " (" instead, and the
            ' server rejects the statement, which is reported through EseguiComando.
            queryInsert = queryInsert.Substring(0, queryInsert.Length - 2)
            queryInsert += ") VALUES ("
            Dim Info As String
            For Each DE As DictionaryEntry In objCFields
                If DE.Value Is Nothing Then
                    Info = "NULL"
                Else
                    Dim type As Type = DE.Value.GetType()
                    If type Is GetType(DateTime) Then
                        ' ISO form with a T and invariant culture, so the server parses the date
                        ' whatever its language setting.
                        Info = "'" & Convert.ToDateTime(DE.Value).ToString("yyyy-MM-ddTHH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'"
                    ElseIf type Is GetType(Boolean) Then
                        Dim Valore As Boolean = Convert.ToBoolean(DE.Value)
                        If Valore Then
                            Info = "1"
                        Else
                            Info = "0"
                        End If
                    ElseIf (type Is GetType(Double)) OrElse _
                        (type Is GetType(Decimal)) OrElse _
                        (type Is GetType(Single)) Then
                        ' Changes only the first comma, so 2,5 formatted under a comma-decimal
                        ' culture becomes 2.5.
                        Info = Replace(CStr(Convert.ToDouble(DE.Value)), ",", ".", 1)
                    ElseIf type Is GetType(String) Then
                        ' Doubling single quotes keeps the literal intact: O'Neil becomes
                        ' 'O''Neil'.
                        Info = "'" & DE.Value.ToString.Replace("'", "''") & "'"
                    Else
                        ' Integer, Short and other types are written unquoted with their default
                        ' ToString.
                        Info = DE.Value.ToString
                    End If
                End If
                queryInsert += Info & ", "
            Next
            openDB()
            queryInsert = queryInsert.Substring(0, queryInsert.Length - 2)
            queryInsert += ")"
            ' SQL errors are handled inside EseguiComando and never reach the Catch below. Only
            ' errors raised while formatting become an ApplicationException.
            Call EseguiComando(queryInsert)
            objCFields.Clear()
        Catch ex As SqlException
            Throw New ApplicationException(ex.Message)
        Catch ex As Exception
            Throw New ApplicationException(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Values are inserted verbatim, so the caller must quote strings. Both arrays are read up to
    ''' the first empty element, and a Nothing element also stops the loop because VB compares it
    ''' equal to "". Without such a terminator, the index runs past the end and throws. For example,
    ''' {"1","'x'",""} gives 1, 'x'.
    ''' </summary>
    Sub SQLAddrecord(ByVal NomeTabella As String, ByVal MField() As String, ByVal MValue() As String)
        Dim i As Short = 0
        Dim ValoreDaInserire As String = ""

        Do While MValue(i) <> ""
            Dim Separatore As String
            If i = 0 Then
                Separatore = ""
            Else
                Separatore = ", "

            End If
            ValoreDaInserire = ValoreDaInserire & Separatore & MValue(i)
            i += CShort(1)
        Loop
        i = 0
        Dim CampoDaInserire As String = ""
        Do While MField(i) <> ""
            Dim Separatore As String
            If i = 0 Then
                Separatore = ""
            Else
                Separatore = ", "
            End If
            CampoDaInserire += Separatore & MField(i)
            i += CShort(1)
        Loop
        Dim stringa As String = "INSERT INTO " & NomeTabella & " (" & CampoDaInserire & ") VALUES (" & ValoreDaInserire & ")"
        Call EseguiComando(stringa)
    End Sub
    ''' <summary>
    ''' Query is the condition text only; the method adds "where".
    ''' </summary>
    Sub SQLDelRecord(ByVal NomeTabella As String, ByVal Query As String)
        Dim stringa As String = "delete from " & NomeTabella & " where " & Query & ""
        Call EseguiComando(stringa)
    End Sub
    ''' <summary>
    ''' Every value is written as a quoted literal with doubled quotes, and the server converts it
    ''' to the column type. For example, MField {"A","B",""} and MValue {"1","o'k"} give SET A='1',
    ''' B='o''k'. Only MField's terminator stops the loop, so MValue needs at least as many entries.
    ''' </summary>
    Sub SQLUpdateRecord(ByVal NomeTabella As String, ByVal MField() As String, ByVal MValue() As String, ByVal Query As String)
        Dim i As Short = 0
        Dim ValoreDaInserire As String = ""
        Do While MField(i) <> ""
            Dim Separatore As String
            If i = 0 Then
                Separatore = ""
            Else
                Separatore = ", "
            End If

            ValoreDaInserire = ValoreDaInserire + Separatore + MField(i) + "='" + Replace(MValue(i), "'", "''") + "'"
            i += CShort(1)
        Loop
        Dim stringa As String = "UPDATE " & NomeTabella & " SET " & ValoreDaInserire & " where " & Query
        Call EseguiComando(stringa)
    End Sub
    ''' <summary>
    ''' Updates the rows matching Query with the staged fields, and inserts them instead when no row
    ''' was affected. If the update raised an error, closeDB has already emptied the fields, so the
    ''' insert has nothing to write.
    ''' </summary>
    Public Function SQLUpdateEsito(ByVal NomeTabella As String, ByVal Query As String) As Boolean
        _NoSvuotaObjectField = True
        Call SQLUpdateRecord(NomeTabella, Query)
        _NoSvuotaObjectField = False
        If _SQLUpdateResult Then Return True
        Call SQLAddrecord(NomeTabella)
        Return _SQLUpdateResult
    End Function
    ''' <summary>
    ''' Builds SET col='value' for each staged field, with NULL left unquoted. All other values are
    ''' quoted, so PREZZO=2.5 and ATTIVO=True become PREZZO='2.5', ATTIVO='1'.
    ''' </summary>
    Sub SQLUpdateRecord(ByVal NomeTabella As String, ByVal Query As String)
        Dim Campi As String = ""
        Try
            Dim queryInsert As String
            queryInsert = "UPDATE " & NomeTabella & " SET  "
            Dim Info As String
            For Each DE As DictionaryEntry In objCFields
                If DE.Value Is Nothing Then
                    Info = "NULL"
                Else
                    Dim type As Type = DE.Value.GetType()
                    If type Is GetType(DateTime) Then
                        ' No quotes are added here, because the SET clause below wraps every
                        ' non-null value in them.
                        Info = Convert.ToDateTime(DE.Value).ToString("yyyy-MM-ddTHH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
                    ElseIf type Is GetType(Boolean) Then
                        Dim Valore As Boolean = Convert.ToBoolean(DE.Value)
                        If Valore Then
                            Info = "1"
                        Else
                            Info = "0"
                        End If
                    ElseIf (type Is GetType(Double)) OrElse _
                        (type Is GetType(Decimal)) OrElse _
                        (type Is GetType(Single)) Then
                        Info = Replace(CStr(Convert.ToDouble(DE.Value)), ",", ".", 1)
                    ElseIf type Is GetType(String) Then
                        Info = DE.Value.ToString.Replace("'", "''")
                    Else
                        Info = DE.Value.ToString
                    End If
                End If
                If DE.Value Is Nothing Then
                    queryInsert += DE.Key.ToString & "=" & Info & ", "
                Else
                    queryInsert += DE.Key.ToString & "='" & Info & "', "
                End If
            Next
            ' With no staged fields, the trim leaves "UPDATE T SET", and the statement fails
            ' inside EseguiComando.
            queryInsert = queryInsert.Substring(0, queryInsert.Length - 2)
            queryInsert += " where " & Query
            openDB()
            Call EseguiComando(queryInsert)
            ' Clears the fields unless SQLUpdateEsito asked to keep them and the update hit no
            ' row. With the flag False they are always cleared; with the flag True they are
            ' cleared on success and kept on 0 rows.
            If Not _NoSvuotaObjectField Or _SQLUpdateResult Then objCFields.Clear()
        Catch ex As SqlException
            Throw New ApplicationException(ex.Message)
        Catch ex As Exception
            Throw New ApplicationException(ex.Message)
        End Try
    End Sub
#End Region

#Region "Table Add/Del"
    ''' <summary>
    ''' Tags the typed SQLField setter and selects the parameter type in DTabProcedure.
    ''' </summary>
    Public Enum typeField
        Intero = 0
        Stringa = 1
        Decimale = 2
        Boleano = 3
        Data = 4
    End Enum
    ''' <summary>
    ''' Column description used by TableCreate and CreateField. A Lunghezza of 0 means no length
    ''' suffix.
    ''' </summary>
    Public Structure StrCreateTableField
        Dim NomeField As String
        Dim TipoField As TypoCampo
        Dim Lunghezza As Short
        Dim ConsentiNull As Boolean
        Dim IdentitY As Boolean
        Dim PrimariKey As Boolean
    End Structure
    ''' <summary>
    ''' A single foreign key. A NomeCampo of Nothing means no constraint is added.
    ''' </summary>
    Public Structure StrCreateTableRelazione
        Dim NomeCampo As String
        Dim NomeTabellaDestinazione As String
        Dim NomeCampoDestinazione As String
    End Structure
    ''' <summary>
    ''' Maps to SQL type names in TableCreate and CreateField.
    ''' </summary>
    Public Enum TypoCampo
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
    ''' <summary>
    ''' Creates a table that always starts with an identity INTEGER primary key named ID, followed
    ''' by the listed fields. Errors raised here jump to bug and are shown with their number.
    ''' </summary>
    Sub TableCreate(ByVal NomeTabella As String, ByVal Fields() As StrCreateTableField, ByVal Relazione As StrCreateTableRelazione)
        On Error GoTo bug
        Dim i As Short
        Dim stringaControlloRel As String
        Dim ValorePK As String = "ID INTEGER PRIMARY KEY IDENTITY NOT NULL, "
        Dim QUERYCreazioneTabella As String
        Dim sep As String = ""
        Call openDB()
        Dim TipoField As String = "CHAR(50)"
        Dim Lunghezza As String = ""
        For i = 0 To Fields.Length - 1
            ' The type is reset for each field. A TipoField matching no case stays CHAR(50).
            TipoField = "CHAR(50)"
            With Fields(i)
                ' Lunghezza 30 with _CHAR gives CHAR(30). With 0, a bare CHAR gives a
                ' one-character column. The value is cleared after use, so a length never carries
                ' over to the next field.
                If .Lunghezza > 0 Then Lunghezza = "(" & .Lunghezza & ")"
                Select Case .TipoField
                    Case TypoCampo._BINARY
                        TipoField = "BINARY" + Lunghezza
                    Case TypoCampo._BIT
                        TipoField = "BIT"
                    Case TypoCampo._CHAR
                        TipoField = "CHAR" + Lunghezza
                    Case TypoCampo._DATETIME
                        TipoField = "DATETIME"
                    Case TypoCampo._DECIMAL
                        TipoField = "DECIMAL" + Lunghezza
                    Case TypoCampo._FLOAT
                        TipoField = "FLOAT"
                    Case TypoCampo._IMAGE
                        TipoField = "IMAGE" + Lunghezza
                    Case TypoCampo._INTEGER
                        TipoField = "INTEGER"
                    Case TypoCampo._SMALLINT
                        TipoField = "SMALLINT"
                End Select
                If .PrimariKey Then
                    TipoField += " PRIMARY KEY"
                End If
                If .IdentitY Then
                    TipoField += " IDENTITY"
                End If
                Lunghezza = ""
                If Not .ConsentiNull Then
                    TipoField += " NOT NULL"
                End If
                ' An empty name ends the list, so arrays may carry unused trailing entries. The
                ' check runs after the type text is built, so that text is simply discarded.
                If .NomeField = "" Then Exit For
                ' ValorePK already ends with ", ", so the first field needs no separator. One
                ' field NOME, _CHAR, 30, not null, gives "ID INTEGER PRIMARY KEY IDENTITY NOT
                ' NULL, NOME CHAR(30) NOT NULL".
                If i = 0 Then sep = "" Else sep = ", "
                ValorePK += sep & .NomeField + " " + TipoField
                sep = ", "

            End With
        Next


        If Not Relazione.NomeCampo Is Nothing Then
            ' The constraint name joins the table, target table and target column, for example
            ' Vl_Ordini_Clienti_ID.
            stringaControlloRel = ", CONSTRAINT Vl_" + NomeTabella + "_" + Relazione.NomeTabellaDestinazione + "_" + Relazione.NomeCampoDestinazione + " FOREIGN KEY (" + Relazione.NomeCampo + ")" + " REFERENCES " + Relazione.NomeTabellaDestinazione + "(" + Relazione.NomeCampoDestinazione + ")"
            ValorePK += stringaControlloRel
        End If
        QUERYCreazioneTabella = "Create Table " + NomeTabella + " (" + ValorePK + ")"
        ' CREATE TABLE returns -1 from ExecuteNonQuery, so EseguiComando commits it and reports
        ' success.
        Call EseguiComando(QUERYCreazioneTabella)
        Call closeDB()
        Exit Sub
bug:
        Dim errorNumber As Integer = Err.Number
        Dim msg As String = "Errore:" + Err.Description + " num. " & Err.Number
        Dim rispostbug As Short = CShort(MsgBox(msg, MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel))
    End Sub
    ''' <summary>
    ''' Closing afterwards also clears any staged fields.
    ''' </summary>
    Sub TableDelete(ByVal NomeTabella As String)
        Call openDB()
        Dim stringa As String = "drop Table " & NomeTabella
        Call EseguiComando(stringa)
        Call closeDB()
    End Sub

    ''' <summary>
    ''' Adds one column with ALTER TABLE ADD. Unlike TableCreate, an unmatched type falls back to
    ''' CHAR with the given length, and no NULL, key or identity clause is written.
    ''' </summary>
    Sub CreateField(ByVal tabella As String, ByVal Field As StrCreateTableField)
        Call openDB()
        Dim Lunghezza As String = ""
        If Field.Lunghezza > 0 Then Lunghezza = "(" & Field.Lunghezza & ")"
        Dim TipoField As String
        Select Case Field.TipoField
            Case TypoCampo._BINARY
                TipoField = "BINARY" + Lunghezza
            Case TypoCampo._BIT
                TipoField = "BIT"
            Case TypoCampo._CHAR
                TipoField = "CHAR" + Lunghezza
            Case TypoCampo._DATETIME
                TipoField = "DATETIME"
            Case TypoCampo._DECIMAL
                TipoField = "DECIMAL" + Lunghezza
            Case TypoCampo._FLOAT
                TipoField = "FLOAT"
            Case TypoCampo._IMAGE
                TipoField = "IMAGE" + Lunghezza
            Case TypoCampo._INTEGER
                TipoField = "INTEGER"
            Case TypoCampo._SMALLINT
                TipoField = "SMALLINT"
            Case Else
                TipoField = "CHAR" + Lunghezza
        End Select
        ' For example, a field "NOTE" of _CHAR with length 100 gives ALTER TABLE T ADD NOTE
        ' CHAR(100).
        Dim stringa As String = "ALTER TABLE " & tabella & " ADD " & Field.NomeField & " " & TipoField
        ' EseguiComando shows SQL errors itself, so this Catch only sees errors raised outside the
        ' statement.
        Try
            Call EseguiComando(stringa)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
        Call closeDB()

    End Sub
#End Region

End Class
