Imports System.Data.SqlClient

''' <summary>
''' Wraps a single SqlConnection kept in DBase and opened lazily by openDB. Statements go through
''' EseguiComando, which runs each one in its own transaction and records the outcome in
''' _SQLUpdateResult. Single-row reads land in objCQueryFields. Values staged through SQLField
''' collect in objCFields until SQLAddrecord or SQLUpdateRecord turns them into SQL text.
''' </summary>
Public Class DBNet
    ''' <summary>
    ''' The constructors build StringaConn. DBaseKill and AgganciaDatabase rebuild StringConnNoDB to
    ''' reach the server without selecting a database. NomeDatab names the database those two act
    ''' on.
    ''' </summary>
    Private StringaConn, StringConnNoDB, NomeDatab As String
    ''' <summary>
    ''' Declared As Object, so members such as state, Open and BeginTransaction are bound at run
    ''' time. openDB stores a SqlConnection here.
    ''' </summary>
    Private DBase As Object
    Private sql As String
    ''' <summary>
    ''' Each DatasetOpen call replaces this adapter and DatasetUpdate reuses it, so an update always
    ''' goes through the query opened last.
    ''' </summary>
    Dim mySqlDataAdapter As SqlDataAdapter
    ''' <summary>
    ''' Holds column values staged by SQLField, keyed by upper-cased name. closeDB and successful
    ''' inserts or updates empty it.
    ''' </summary>
    Private objCFields As Hashtable
    Private PassDb As String = ""
    ''' <summary>
    ''' Holds the row read by the last QueryReturn, keyed by column name exactly as the reader
    ''' returns it. The default QueryField property reads it.
    ''' </summary>
    Private objCQueryFields As Hashtable
    ''' <summary>
    ''' Shared by DTabProcedure and both DatasetOpen overloads. Tables collect here under the names
    ''' the callers give.
    ''' </summary>
    Public myDataSet As New DataSet
    ''' <summary>
    ''' When True, QueryReturn, DTabProcedure and DatasetOpen(sql, Tabella) leave the connection
    ''' open after reading.
    ''' </summary>
    Dim DTNCDbase As Boolean
    ''' <summary>
    ''' Outcome of the last EseguiComando: True only when at least one row was affected and the
    ''' transaction committed.
    ''' </summary>
    Private _SQLUpdateResult As Boolean = False
    ''' <summary>
    ''' True only while SQLUpdateEsito runs, so a failed update keeps the staged fields for the
    ''' fallback insert.
    ''' </summary>
    Private _NoSvuotaObjectField As Boolean = False
    ''' <summary>
    ''' Path of the .mdf file used by the parameterless AgganciaDatabase. When empty or Nothing, no
    ''' attach happens.
    ''' </summary>
    Public PercorsoFileDatabase As String

    ''' <summary>
    ''' Builds a Windows-authentication connection string for a named local instance. For example,
    ''' ServerDB "SQLEXPRESS" with NomeDatabase "Shop" gives data
    ''' source=.\SQLEXPRESS;...;database=Shop. No connection opens until openDB.
    ''' </summary>
    Sub New(ByVal NomeDatabase As String, ByVal ServerDB As String, ByVal PasswordDB As String)
        StringaConn = "data source=.\" & ServerDB & ";integrated security=true;persist security info=true;database=" & NomeDatabase

        NomeDatab = NomeDatabase
        objCFields = New Hashtable
        objCQueryFields = New Hashtable
    End Sub

    ''' <summary>
    ''' Same connection string and dictionaries as the three-argument constructor.
    ''' </summary>
    Sub New(ByVal NomeDatabase As String, ByVal ServerDB As String)
        StringaConn = "data source=.\" & ServerDB & ";integrated security=true;persist security info=true;database=" & NomeDatabase

        NomeDatab = NomeDatabase
        objCFields = New Hashtable
        objCQueryFields = New Hashtable

    End Sub

    ''' <summary>
    ''' Runs a statement in a transaction and returns 1 when rows changed and the work committed. It
    ''' returns 0 when no row changed (rolled back) or on any exception, and shows no message box,
    ''' unlike EseguiComando.
    ''' </summary>
    Overloads Function EseguiCommandF(ByVal stringSql As String)
        Dim comandoSql As SqlCommand
        Dim Item As SqlTransaction
        Dim righeModificate As Integer
        Dim blnRowMod As Short = False
        ' openDB also returns early on an open connection. This check only avoids the call when
        ' one already exists and is open.
        If DBase Is Nothing OrElse DBase.state = ConnectionState.Closed Then openDB()
        Try
            Item = DBase.BeginTransaction
            If DBase.state = ConnectionState.Closed Then openDB()
            comandoSql = New SqlCommand(stringSql, DBase, Item)
            righeModificate = comandoSql.ExecuteNonQuery
            ' Zero affected rows counts as failure and is rolled back. For example, an UPDATE
            ' whose WHERE matches nothing returns 0.
            If righeModificate = 0 Then
                blnRowMod = False
                Item.Rollback()
            Else
                blnRowMod = 1
                Item.Commit()
            End If
            EseguiCommandF = blnRowMod
        Catch Ex As SqlException
            EseguiCommandF = blnRowMod
            ' After a commit or rollback a SqlTransaction's Connection becomes Nothing. This test
            ' therefore rolls back only a transaction that is still pending.
            If Item IsNot Nothing AndAlso Item.Connection IsNot Nothing Then Item.Rollback()

        Catch Ex As Exception
            EseguiCommandF = blnRowMod
            If Item IsNot Nothing AndAlso Item.Connection IsNot Nothing Then Item.Rollback()
        End Try
    End Function
    ''' <summary>
    ''' Runs stringSql through EseguiComando and returns the flag it left behind.
    ''' </summary>
    Function CommandBool(ByVal stringSql As String) As Boolean
        EseguiComando(stringSql)
        Return _SQLUpdateResult
    End Function
    ''' <summary>
    ''' Executes a statement in a transaction and stores the outcome in _SQLUpdateResult instead of
    ''' returning it. Callers read it through CommandBool, SQLCommandResult or the field itself. On
    ''' error it shows a message box and calls closeDB, which also empties objCFields.
    ''' </summary>
    Overloads Sub EseguiComando(ByVal stringSql As String)
        Dim comandoSql As SqlCommand
        Dim Item As SqlTransaction
        Dim righeModificate As Integer
        Dim blnRowMod As Boolean

        If DBase Is Nothing OrElse DBase.state = ConnectionState.Closed Then openDB()

        Try
            Item = DBase.BeginTransaction
            comandoSql = New SqlCommand(stringSql, DBase, Item)
            righeModificate = comandoSql.ExecuteNonQuery
            ' The flag is reset before the branch, so a True from an earlier call never carries
            ' over.
            blnRowMod = False
            _SQLUpdateResult = blnRowMod
            ' ExecuteNonQuery returns -1 for statements such as CREATE TABLE, so those take the
            ' commit branch. Only a real count of 0 rolls back.
            If righeModificate = 0 Then
                _SQLUpdateResult = blnRowMod
                Item.Rollback()
                Exit Sub
            Else
                _SQLUpdateResult = True
                Item.Commit()
            End If
        Catch Ex As SqlException
            _SQLUpdateResult = False
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "SQL Error")
            ' Because closeDB clears objCFields, staged values are lost after a failed command.
            closeDB()
        Catch ex As Exception
            _SQLUpdateResult = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
            closeDB()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the first row matching a WHERE clause into objCQueryFields, to be read afterwards as
    ''' db("COLUMN"). When no row matches, the dictionary stays empty and every lookup returns
    ''' Nothing.
    ''' </summary>
    Overloads Sub QueryReturn(ByVal Tabella As String, ByVal Query As String)
        Dim sqlReader As SqlDataReader
        Dim sqlCmd As SqlCommand
        Dim I, K As Short

        ' Cleared first so values from an earlier row never survive a new query.
        objCQueryFields.Clear()
        openDB()
        ' Tabella and Query are joined as SQL text, so Query must be a complete condition such as
        ' "ID = 5".
        Dim Sqlcmd11 As String = "select * from " & _
                    Tabella & " where " & _
                    Query & ";"
        Try
            sqlCmd = New SqlCommand(Sqlcmd11, DBase)
            sqlReader = sqlCmd.ExecuteReader
            If sqlReader.HasRows = False Then
                sqlReader.Close()
                Exit Sub
            End If

            I = 0
            Try
                If sqlReader.Read Then
                    For K = 0 To sqlReader.FieldCount - 1
                        ' Hashtable.Add throws on a repeated key. Two result columns with the same
                        ' name therefore end in the inner message box, with only the columns
                        ' before the repeat stored.
                        objCQueryFields.Add(sqlReader.GetName(I), sqlReader.GetValue(I))
                        I = I + 1
                    Next
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
            End Try

            sqlReader.Close()
            ' The reader is closed first because the connection is released only after it. With
            ' DatasetNoCloseDB True, the connection stays open for the next call.
            If DTNCDbase = False Then
                closeDB()
            End If

        Catch Ex As SqlException
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "SQL Error")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the highest ID in Tabella as a string; for example, IDs 3, 7 and 12 give "12". An
    ''' empty table or any error returns DBNull.Value. The query needs a column named ID, which
    ''' TableCreate always adds.
    ''' </summary>
    Public Function LastID(ByVal Tabella As String) As Object
        Dim sqlCmd As SqlCommand
        Dim sqlReader As SqlDataReader
        Dim ValoreID As String
        openDB()
        Dim sql As String = "SELECT  TOP 1 ID AS PrimoID From " & Tabella & " ORDER BY ID DESC"
        Try
            sqlCmd = New SqlCommand(sql, DBase)
            sqlReader = sqlCmd.ExecuteReader
            ValoreID = ""
            If sqlReader.HasRows Then
                ' TOP 1 limits this loop to at most one row.
                While sqlReader.Read
                    ValoreID = sqlReader.Item("PrimoID").ToString
                End While
                sqlReader.Close()
                sqlReader = Nothing
                sqlCmd = Nothing
                Return ValoreID
            End If
            ' Reached only when the query returned no rows.
            sqlReader.Close()
        Catch Ex As SqlException
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "SQL Error")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try
        Return DBNull.Value
    End Function
    ''' <summary>
    ''' Hands back an open SqlDataReader on the shared connection, and the caller must close it. On
    ''' error it returns DBNull.Value, so callers must check the type before casting.
    ''' </summary>
    Public Function EseguiQuery(ByVal stringSql As String) As Object
        Dim comandoSql As SqlCommand
        Dim sqlReader As SqlDataReader
        openDB()
        Try
            comandoSql = New SqlCommand(stringSql, DBase)
            sqlReader = comandoSql.ExecuteReader()
            Return sqlReader
        Catch Ex As SqlException
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "SQL Error")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try
        Return DBNull.Value
    End Function

    ''' <summary>
    ''' Reflects the last EseguiComando, including those run by SQLAddrecord, SQLUpdateRecord,
    ''' SQLDelRecord and TableCreate.
    ''' </summary>
    Public ReadOnly Property SQLCommandResult() As Boolean
        Get
            SQLCommandResult = _SQLUpdateResult
        End Get
    End Property

    ''' <summary>
    ''' Hashtable lookups are case-sensitive and return Nothing for a missing key. Unlike SQLField
    ''' names, these keys are not upper-cased.
    ''' </summary>
    Default Public ReadOnly Property QueryField(ByVal fieldName As String) As Object
        Get
            Return objCQueryFields.Item(fieldName)
        End Get
    End Property
    ''' <summary>
    ''' Stages a value for the next SQLAddrecord or SQLUpdateRecord. Names are upper-cased, so
    ''' "nome" and "NOME" share one entry and the last value set wins.
    ''' </summary>
    Public WriteOnly Property SQLField(ByVal fieldName As String) As Object
        Set(ByVal Value As Object)
            If TypeOf (Value) Is Boolean Then
            Else
                ' A numeric value whose text does not start with "0" becomes a Double: "42" is
                ' stored as 42.0 and written unquoted by SQLAddrecord. "007" and "0.5" keep their
                ' original type, so leading zeros survive. A Boolean skips this test and stays
                ' Boolean.
                If IsNumeric(Value) AndAlso Value.ToString.Substring(0, 1) <> "0" Then
                    Value = CDbl(Value)
                Else
                End If
            End If
            If Not objCFields.Contains(fieldName.ToUpper) Then
                objCFields.Add(fieldName.ToUpper, Value)
            Else
                objCFields(fieldName.ToUpper) = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the connection object, or Nothing before the first openDB.
    ''' </summary>
    Public ReadOnly Property ConnDB() As Object
        Get
            ConnDB = DBase
        End Get
    End Property
    ''' <summary>
    ''' True only when a connection exists and its state is Open.
    ''' </summary>
    Public Function Stato() As Boolean
        If DBase Is Nothing = True Then
            Return False
        End If

        If DBase.state = ConnectionState.Open Then
            Stato = True
        Else
            Stato = False
        End If
    End Function
    ''' <summary>
    ''' Reuses an open connection, otherwise replaces DBase with a new SqlConnection from
    ''' StringaConn. A failure to open only shows message boxes, so callers go on with a closed
    ''' connection and fail at their own command.
    ''' </summary>
    Public Sub openDB()
        Dim Ndb As SqlConnection
        If DBase Is Nothing = False Then
            If DBase.state = ConnectionState.Open Then
                Exit Sub
            End If
        End If
        Ndb = New SqlConnection(StringaConn)

        DBase = Ndb
        Try
            DBase.Open()
        Catch sqlex As SqlException
            MsgBox("Impossibile collegarsi al database, messaggio:" & sqlex.Message, MsgBoxStyle.Critical, "General Error")
            MsgBox(sqlex.Message & " " & sqlex.ErrorCode, MsgBoxStyle.Critical, "General Error")
        Catch ex As Exception
            MsgBox("Problemi collegarsi al database, messaggio:" & ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try
    End Sub

    ''' <summary>
    ''' Staged SQLField values are cleared on every call, even when the connection is already
    ''' closed.
    ''' </summary>
    Public Sub closeDB()
        objCFields.Clear()
        If DBase.state = ConnectionState.Closed Then Exit Sub
        DBase.Close()
    End Sub

    ''' <summary>
    ''' Connects to the SQLEXPRESS instance without choosing a database and drops NomeDatab if it is
    ''' registered. The instance name here is fixed and does not come from the constructor's
    ''' ServerDB. Errors propagate after Finally closes the connection, and the message box shows
    ''' only on success.
    ''' </summary>
    Public Sub DBaseKill()
        StringConnNoDB = "data source=.\SQLEXPRESS;integrated security=true;persist security info=true"
        ' NomeDatab is placed in both the existence check and the DROP statement.
        Dim strsql As String = "IF EXISTS (SELECT * FROM master..sysdatabases WHERE Name = '" & NomeDatab & "')" & vbCrLf & _
        "DROP DATABASE " & NomeDatab & ""
        Dim sqlCon As New SqlConnection(StringConnNoDB)
        Dim sqlcmd As New SqlCommand(strsql, sqlCon)
        Try
            sqlCon.Open()
            sqlcmd.ExecuteNonQuery()
        Finally
            sqlCon.Close()
        End Try
        MsgBox("Database " & NomeDatab & " Distrutto!", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' VB treats Nothing as equal to "", so an unset path also skips the attach.
    ''' </summary>
    Public Sub AgganciaDatabase()
        If PercorsoFileDatabase <> "" Then
            AgganciaDatabase(PercorsoFileDatabase)
        End If
    End Sub
    ''' <summary>
    ''' Attaches an .mdf file as NomeDatab through sp_attach_db, unless a database with that name is
    ''' already registered. The log file is expected in the .mdf's folder under a fixed file name;
    ''' for example, D:\Data\X.mdf gives a log path beginning D:\Data\.
    ''' </summary>
    Public Sub AgganciaDatabase(ByVal PathDBMdf As String)
        Dim LogDBName As String = IO.Path.GetDirectoryName(PathDBMdf) & "\" & "TalnevelArch_dat_log.LDF"
        StringConnNoDB = "Data Source=.\SQLEXPRESS;Integrated Security=True"
        Dim strsql As String = "IF NOT EXISTS (SELECT * FROM master..sysdatabases WHERE Name = '" & NomeDatab & "')" & vbCrLf & _
            "EXECUTE sp_attach_db @dbname = N'" & NomeDatab & "' " & vbCrLf & _
            ",@filename1 = N'" & PathDBMdf & "' " & vbCrLf & _
            ",@filename2 = N'" & LogDBName & "'"
        Dim sqlCon As New SqlConnection(StringConnNoDB)
        Dim sqlcmd As New SqlCommand(strsql, sqlCon)
        Try
            sqlCon.Open()
            sqlcmd.ExecuteNonQuery()
            ' The connection is closed here and again in Finally, and calling Close on an already
            ' closed SqlConnection is allowed.
            sqlCon.Close()
            MsgBox("Database " & NomeDatab & " Agganciato!", MsgBoxStyle.Information)
        Catch Ex As SqlException
            MsgBox("SqlException")
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "SQL Error")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        Finally
            sqlCon.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a separate DBNet with a fixed database name, server and file path, then attaches
    ''' that file. This instance's own connection settings play no part.
    ''' </summary>
    Private Sub AgganciaDatabaseTmp()
        Dim NomeDBC As String = "TalnevelArch"
        Dim ServerDBC As String = My.Computer.Name & "\" & "BARTAB"
        Dim NomeDBaseM As String = "C:\Programmi\bartab\dati\MSSQL$BARTAB\Data\TalnevelArch.mdf"
        Try

            Dim dbx As New DBNet(NomeDBC, ServerDBC, "<DB_PASSWORD>")
            dbx.AgganciaDatabase(NomeDBaseM)
        Catch Ex As SqlException
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "SQL Error")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "General Error")
        End Try
    End Sub
    ''' <summary>
    ''' This is the only public route to AgganciaDatabaseTmp.
    ''' </summary>
    Public Sub DBaseCreate()
        AgganciaDatabaseTmp()
    End Sub
    ''' <summary>
    ''' Controls whether the dataset and QueryReturn methods close the connection after reading.
    ''' </summary>
    Public Property DatasetNoCloseDB() As Boolean
        Get
            DatasetNoCloseDB = DTNCDbase
        End Get
        Set(ByVal Value As Boolean)
            DTNCDbase = Value
        End Set
    End Property
    ''' <summary>
    ''' Runs a stored procedure with one typed parameter and fills its result into myDataSet under
    ''' NameTableDestination, returning that DataTable. If the table already exists, Fill merges the
    ''' new rows into it instead of replacing it.
    ''' </summary>
    Public Function DTabProcedure(ByVal NomeProcedura As String, ByVal NomeParametro As String, ByVal Valore_Parametro As String, ByVal NameTableDestination As String, ByVal Tipo As typeField) As Object
        Dim typeSql As SqlDbType
        openDB()

        ' A Tipo outside the four listed cases leaves typeSql at its default value,
        ' SqlDbType.BigInt (0).
        Select Case Tipo
            Case typeField.Boleano
                typeSql = SqlDbType.Bit
            Case typeField.Decimale
                typeSql = SqlDbType.Decimal
            Case typeField.Intero
                typeSql = SqlDbType.Int
            Case typeField.Stringa
                typeSql = SqlDbType.Text
        End Select

        Dim mySqlCommand As New SqlCommand(NomeProcedura, DBase)
        mySqlCommand.CommandType = CommandType.StoredProcedure

        mySqlCommand.Parameters.Add(New SqlParameter(NomeParametro, typeSql))
        ' The value arrives as a string and the provider converts it to typeSql when the command
        ' runs.
        mySqlCommand.Parameters(NomeParametro).Value = Valore_Parametro

        Dim myDataAdapter As New SqlDataAdapter(mySqlCommand)

        Dim dTable2 As DataTable
        myDataAdapter.Fill(myDataSet, NameTableDestination)
        dTable2 = myDataSet.Tables(NameTableDestination)
        If DTNCDbase = False Then
            closeDB()
        End If
        Return (dTable2)
    End Function
    ''' <summary>
    ''' Fills myDataSet.Tables(Tabella) from sql and keeps the adapter for DatasetUpdate. Calling
    ''' again with the same Tabella adds rows to the existing table.
    ''' </summary>
    Public Function DatasetOpen(ByVal sql As String, ByVal Tabella As String) As Object
        openDB()
        Try
            Using command As New SqlCommand(sql, DBase)
                mySqlDataAdapter = New SqlDataAdapter()
                mySqlDataAdapter.SelectCommand = command
                ' DatasetUpdate() updates through the default mapping ("Table"): it names this table.
                mySqlDataAdapter.TableMappings.Add("Table", Tabella)
                mySqlDataAdapter.Fill(myDataSet, Tabella)
                If DTNCDbase = False Then
                    closeDB()
                End If
                Return myDataSet.Tables(Tabella)
            End Using
        Catch ex As SqlException
            MessageBox.Show(ex.Message)
        Catch ex As InvalidOperationException
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Always fills a table named "Tabella" and leaves the connection open whatever
    ''' DatasetNoCloseDB says.
    ''' </summary>
    Public Function DatasetOpen(ByVal sql As String) As Object
        openDB()
        Try
            Dim Tabella As String = "Tabella"
            ' Removing the old table first makes each call return only this query's rows;
            ' otherwise Fill would add them to the previous result.
            If myDataSet.Tables.Contains(Tabella) Then myDataSet.Tables.Remove(Tabella)
            Using command As New SqlCommand(sql, DBase)
                mySqlDataAdapter = New SqlDataAdapter()
                mySqlDataAdapter.SelectCommand = command
                ' DatasetUpdate() updates through the default mapping ("Table"): it names this table.
                mySqlDataAdapter.TableMappings.Add("Table", Tabella)
                mySqlDataAdapter.Fill(myDataSet, Tabella)
                Return myDataSet.Tables(Tabella)
            End Using
        Catch ex As SqlException
            MessageBox.Show(ex.Message)
        Catch ex As InvalidOperationException
            MessageBox.Show(ex.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes dt's pending changes through commands that SqlCommandBuilder generates from the last
    ''' DatasetOpen query. The builder needs that query to return a key column to produce UPDATE and
    ''' DELETE. AcceptChanges then marks every row unchanged, so a repeat call sends nothing.
    ''' </summary>
    Public Sub DatasetUpdate(ByVal dt As DataTable)
        ' Creating the builder is enough: it attaches to the adapter and supplies the INSERT,
        ' UPDATE and DELETE commands when Update needs them.
        Dim commandBuilder As New SqlCommandBuilder(mySqlDataAdapter)
        mySqlDataAdapter.Update(dt)
        dt.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Passing the whole DataSet writes only the table that the last DatasetOpen mapped.
    ''' </summary>
    Public Sub DatasetUpdate()

        Dim commandBuilder As New SqlCommandBuilder(mySqlDataAdapter)
        mySqlDataAdapter.Update(myDataSet)
    End Sub
    ''' <summary>
    ''' Builds an INSERT from the staged fields, choosing each literal's form from its runtime type.
    ''' For example, NOME="O'Hara" and PREZZO=12.5 give INSERT INTO T (NOME, PREZZO) VALUES
    ''' ('O''Hara', 12.5). Both loops enumerate the same unchanged Hashtable, so names and values
    ''' line up.
    ''' </summary>
    Sub SQLAddrecord(ByVal NomeTabella As String)
        Dim dbTyp As Type
        Dim sql As String
        Dim MyValue As String
        Try
            Dim KeyHash As DictionaryEntry

            sql = "INSERT INTO " & NomeTabella & " ("
            For Each KeyHash In objCFields
                sql = sql & KeyHash.Key.ToString & ", "
            Next
            ' Removes the trailing ", " left by the loop.
            sql = sql.Substring(0, sql.Length - 2)
            sql = sql & ") VALUES ("

            Dim eee As DictionaryEntry

            For Each eee In objCFields
                If eee.Value Is Nothing Then
                    MyValue = "NULL"
                Else

                    dbTyp = eee.Value.GetType()
                    If dbTyp Is GetType(System.DateTime) Then
                        ' An ISO 8601 format in the invariant culture keeps the literal readable
                        ' whatever the date settings of the client or server.
                        MyValue = "'" & Convert.ToDateTime(eee.Value).ToString("yyyy-MM-ddTHH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'"
                    ElseIf dbTyp Is GetType(Boolean) Then
                        Dim MyTempVar As Boolean = Convert.ToBoolean(eee.Value)
                        If MyTempVar Then
                            MyValue = "1"
                        Else
                            MyValue = "0"
                        End If
                    ElseIf dbTyp Is GetType(Double) OrElse dbTyp Is GetType(Decimal) OrElse dbTyp Is GetType(Single) Then
                        ' Double.ToString follows the current culture, so "12,5" on a
                        ' comma-decimal locale becomes 12.5 here.
                        MyValue = Replace(CType(Convert.ToDouble(eee.Value), String), ",", ".")
                    ElseIf dbTyp Is GetType(String) Then

                        MyValue = "'" & (eee.Value.ToString()).Replace("'", "''") & "'"
                    Else

                        ' Integers and other types are written unquoted through ToString.
                        MyValue = eee.Value.ToString
                    End If
                End If
                sql = sql & MyValue & ", "
            Next
            openDB()
            sql = sql.Substring(0, sql.Length - 2) & ")"
            ' EseguiComando reports SQL errors itself and does not throw, so the staged fields end
            ' up cleared whether or not the insert succeeded.
            EseguiComando(sql)
            objCFields.Clear()
        Catch Ex As SqlException
            ' Rethrown as ApplicationException carrying only the original message.
            Throw New System.ApplicationException(Ex.Message)
        Catch Ex As Exception
            Throw New System.ApplicationException(Ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Writes MValue items exactly as given, so string values must carry their own quotes. For
    ''' example, MField {"NOME","ETA",""} and MValue {"'Anna'","30",""} give INSERT INTO T (NOME,
    ''' ETA) VALUES ('Anna', 30).
    ''' </summary>
    Sub SQLAddrecord(ByVal NomeTabella As String, ByVal MField() As String, ByVal MValue() As String)
        Dim i As Short = 0
        Dim Sql As String, StrDB As String = ""
        Dim McolV As String = ""
        Dim SeparatoreNome As String
        ' Each array is read up to its first "" or Nothing element. Without such a terminator the
        ' loop runs past the end and raises IndexOutOfRangeException.
        While MValue(i) <> ""
            If i = 0 Then SeparatoreNome = "" Else SeparatoreNome = ", "
            StrDB = StrDB & SeparatoreNome & MValue(i)
            i = i + 1
        End While
        i = 0
        While MField(i) <> ""
            If i = 0 Then SeparatoreNome = "" Else SeparatoreNome = ", "
            McolV = McolV & SeparatoreNome & MField(i)
            i = i + 1
        End While
        Sql = "INSERT INTO " & NomeTabella & " (" & McolV & ") VALUES (" & StrDB & ")"
        EseguiComando(Sql)
    End Sub
    ''' <summary>
    ''' Deletes the rows matching Query. SQLCommandResult is False when no row matched.
    ''' </summary>
    Public Sub SQLDelRecord(ByVal NomeTabella As String, ByVal Query As String)
        Dim sql As String = "delete from " & NomeTabella & " where " & Query & ""
        EseguiComando(sql)
    End Sub

    'Aggiornamento Tabella
    Sub SQLUpdateRecord(ByVal NomeTabella As String, ByVal MField() As String, ByVal MValue() As String, ByVal Query As String)
        ' Builds col='value' pairs, quoting every value and doubling its apostrophes, so numbers
        ' go as text for SQL Server to convert. MField ends at its first "" entry, and MValue
        ' needs at least that many items; for example, {"ETA",""} with {"30"} gives ETA='30'.
        Dim i As Short = 0
        Dim Sql As String, StrDB As String = ""
        Dim separatore As String
        While Not MField(i) = ""
            If i = 0 Then separatore = "" Else separatore = ", "
            StrDB = StrDB & separatore & MField(i) & "='" & Replace(MValue(i), "'", "''") & "'"
            i = i + 1
        End While
        Sql = "UPDATE " & NomeTabella & " SET " & StrDB & " where " & Query
        EseguiComando(Sql)

    End Sub
    ''' <summary>
    ''' Tries an UPDATE with the staged fields and, when no row matches, INSERTs the same fields.
    ''' The insert only contains the key columns from Query if they were also staged through
    ''' SQLField.
    ''' </summary>
    Public Function SQLUpdateEsito(ByVal NomeTabella As String, ByVal Query As String) As Boolean
        _NoSvuotaObjectField = True
        ' The flag must be set before the update, because SQLUpdateRecord clears objCFields
        ' whenever it is False.
        SQLUpdateRecord(NomeTabella, Query)
        _NoSvuotaObjectField = False
        If _SQLUpdateResult = True Then
            Return True
        End If
        SQLAddrecord(NomeTabella)
        Return _SQLUpdateResult
    End Function


    ''' <summary>
    ''' Builds an UPDATE from the staged fields, quoting every non-null value, including numbers and
    ''' booleans as '1' or '0', so SQL Server converts them. A Nothing value becomes col=NULL.
    ''' </summary>
    Sub SQLUpdateRecord(ByVal NomeTabella As String, ByVal Query As String)
        Dim dbTyp As Type
        Dim sql As String
        Dim MyValue As String = ""
        Try
            sql = "UPDATE " & NomeTabella & " SET "
            Dim KeyHash As DictionaryEntry
            For Each KeyHash In objCFields
                If KeyHash.Value Is Nothing Then
                    MyValue = "NULL"
                Else
                    dbTyp = KeyHash.Value.GetType()
                    If dbTyp Is GetType(System.DateTime) Then
                        ' No quotes are added here; the statement below adds them to every
                        ' non-null value.
                        MyValue = Convert.ToDateTime(KeyHash.Value).ToString("yyyy-MM-ddTHH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)
                    ElseIf dbTyp Is GetType(Boolean) Then
                        Dim MyTempVar As Boolean = Convert.ToBoolean(KeyHash.Value)
                        If MyTempVar Then
                            MyValue = "1"
                        Else
                            MyValue = "0"
                        End If
                    ElseIf dbTyp Is GetType(Double) OrElse dbTyp Is GetType(Decimal) OrElse dbTyp Is GetType(Single) Then
                        MyValue = Replace(CType(Convert.ToDouble(KeyHash.Value), String), ",", ".")
                    ElseIf dbTyp Is GetType(String) Then
                        MyValue = KeyHash.Value.ToString().Replace("'", "''")
                    Else
                        MyValue = KeyHash.Value.ToString
                    End If
                End If
                If KeyHash.Value Is Nothing Then sql = sql & KeyHash.Key.ToString & "=NULL, " Else sql = sql & KeyHash.Key.ToString & "='" & MyValue & "', "
            Next
            sql = sql.Substring(0, sql.Length - 2)
            sql = sql & " where " & Query
            openDB()
            EseguiComando(sql)
            ' Fields are cleared after any success, and after a failure too unless SQLUpdateEsito
            ' is running.
            If _NoSvuotaObjectField = False Or _SQLUpdateResult = True Then
                objCFields.Clear()
            End If
        Catch Ex As SqlException
            Throw New System.ApplicationException(Ex.Message)
        Catch Ex As Exception
            Throw New System.ApplicationException(Ex.Message)
        End Try

    End Sub

    'Crea Tabella e Definizione Campi 
    Sub TableCreate(ByVal NomeTabella As String, ByVal MField() As String, ByVal MType() As String)
        ' Any runtime error jumps to ErrMsg and shows an OK/Cancel box. The table always starts
        ' with ID INTEGER PRIMARY KEY IDENTITY; for example, MField {"NOME",""} with MType
        ' {"varchar(50)",""} gives Create Table T (ID INTEGER PRIMARY KEY IDENTITY, NOME
        ' VARCHAR(50)).
        On Error GoTo ErrMsg
        Dim ValueMS As String = "ID INTEGER PRIMARY KEY IDENTITY, "
        Dim Sql As String, StrDB As String = "", Messaggio As Short
        openDB()
        Dim i As Short = 0
        While 1
            ' Or evaluates both sides, so MType must be at least as long as MField. The loop stops
            ' at the first empty entry in either array.
            If MField(i) = "" Or MType(i) = "" Then Exit While
            If i = 0 Then
                StrDB = ""
            Else
                StrDB = ", "
            End If
            ValueMS = ValueMS & StrDB & MField(i) & " " & UCase(MType(i))
            StrDB = ", "
            i = i + 1
            ' Columns 0 through 100 are added before this exit, so at most 101 columns follow ID.
            If i > 100 Then Exit While
        End While
        Sql = "Create Table " & NomeTabella & " (" & ValueMS & ")"
        ' CREATE TABLE makes ExecuteNonQuery return -1, so EseguiComando commits and reports True.
        EseguiComando(Sql)
        closeDB()
        Exit Sub
ErrMsg:
        Dim ErrMsg1 As Integer = Err.Number
        Messaggio = MsgBox("Errore:" & Err.Description & " num. " & Err.Number, MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical)
    End Sub
    'Elimina Tabella 
    Sub TableDelete(ByVal NomeTabella As String)
        ' Drops the table, then closes the connection, which also empties the staged fields.
        openDB()
        Dim Sql As String = "drop Table " & NomeTabella
        EseguiComando(Sql)
        closeDB()
    End Sub
    'TypeField
    Enum typeField
        ''' <summary>
        ''' DTabProcedure maps these values as Intero→Int, Stringa→Text, Decimale→Decimal and
        ''' Boleano→Bit.
        ''' </summary>
        Intero = 0
        Stringa = 1
        Decimale = 2
        Boleano = 3
    End Enum
End Class
