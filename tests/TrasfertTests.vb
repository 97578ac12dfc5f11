Imports System.Data.SqlClient
Imports Trasfert
Imports Xunit

' Trasfert's DBNet (013) against the SQL Server stand-in (stubs/SqlServer), which
' scripts/steps/20-sqlserver.sh starts. Each test works in a database of its own.
Public Class TrasfertTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own database, named "Prova" plus the first 8 hex digits of a GUID. xUnit
    ''' builds a new instance of the class for every test, so no test sees another's rows.
    ''' </summary>
    Private ReadOnly NomeDB As String = "Prova" & Guid.NewGuid().ToString("N").Substring(0, 8)
    ''' <summary>
    ''' The DBNet under test, bound to NomeDB in the constructor; every test's reads and writes go
    ''' through it.
    ''' </summary>
    Private ReadOnly Db As DBNet

    ''' <summary>
    ''' Runs before each test: it creates the database from master, then the Articoli table. Each
    ''' name and type list ends with an empty entry, as every field list in these tests does. The
    ''' assertions read an ID column that these lists do not name, starting at 1.
    ''' </summary>
    Public Sub New()
        Master("CREATE DATABASE " & NomeDB)
        Db = New DBNet(NomeDB, "SQLEXPRESS")
        Db.TableCreate("Articoli", {"Codice", "Descrizione", "Prezzo", "Attivo", ""}, {"varchar(20)", "varchar(50)", "decimal(10,2)", "bit", ""})
    End Sub

    ''' <summary>
    ''' Pooled connections to NomeDB are cleared first; without that, the database would still be in
    ''' use and DROP DATABASE would fail.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        SqlConnection.ClearAllPools()
        Master("DROP DATABASE " & NomeDB)
    End Sub

    ''' <summary>
    ''' Runs one statement on the server's default database and closes the connection at once.
    ''' CREATE, DROP and attach therefore run without any connection to the database they act on.
    ''' </summary>
    Friend Shared Sub Master(ByVal sql As String)
        Using c As New SqlConnection("Data Source=.\SQLEXPRESS;Integrated Security=True")
            c.Open()
            Call New SqlCommand(sql, c).ExecuteNonQuery()
        End Using
    End Sub

    ' The rows of a query, read through EseguiQuery as the callers do.
    Private Function Righe(ByVal sql As String) As List(Of Object())
        ' The reader comes from DBNet itself, so these rows show what its callers get.
        Dim r As SqlDataReader = Db.EseguiQuery(sql)
        Dim l As New List(Of Object())
        While r.Read()
            ' The array is sized to the column count; GetValues fills it in column order, with
            ' DBNull for null columns.
            Dim v(r.FieldCount - 1) As Object
            r.GetValues(v)
            l.Add(v)
        End While
        ' The reader is closed before returning, so the test's next command finds none left open.
        r.Close()
        Return l
    End Function

    <Fact>
    Public Sub SQLAddrecord_EseguiQuery_DatasetUpdate()
        ' The values are set by column name and then inserted as one row. The apostrophe in the
        ' description is read back unchanged, so the insert keeps quoted text intact.
        Db.SQLField("Codice") = "0123"
        Db.SQLField("Descrizione") = "Pane d'oro"
        Db.SQLField("Prezzo") = 1.5
        Db.SQLField("Attivo") = True
        Db.SQLAddrecord("Articoli")
        Assert.True(Db.SQLCommandResult)

        Dim r As List(Of Object()) = Righe("select ID, Codice, Descrizione, Prezzo, Attivo from Articoli")
        ' The decimal(10,2) column reads back as Decimal, hence 1.5D; the first identity is 1.
        Assert.Equal({CObj(1), "0123", "Pane d'oro", 1.5D, True}, r(0))

        Dim dt As DataTable = Db.DatasetOpen("select * from Articoli", "Art")
        dt.Rows(0)("Descrizione") = "Pane nero"
        ' Nothing is passed for ID, so the server assigns it; the read below expects 2.
        dt.Rows.Add(Nothing, "77", "Latte", 0.9D, False)
        Db.DatasetUpdate(dt)
        r = Righe("select ID, Descrizione, Prezzo from Articoli order by ID")
        Assert.Equal({CObj(1), "Pane nero", 1.5D}, r(0))
        Assert.Equal({CObj(2), "Latte", 0.9D}, r(1))

        ' the pair without a table's name: the update finds the table that the open filled
        dt = Db.DatasetOpen("select * from Articoli")
        ' Only the row with code 77 changes, from 0.9 to 1.1; row 1 stays as it was.
        dt.Select("Codice = '77'")(0)("Prezzo") = 1.1D
        Db.DatasetUpdate()
        Assert.Equal({CObj(2), "Latte", 1.1D}, Righe("select ID, Descrizione, Prezzo from Articoli order by ID")(1))
    End Sub

    <Fact>
    Public Sub SQLAddrecordAndSQLUpdateRecord_FieldLists()
        ' values go in as the caller writes them; the update quotes them itself
        Db.SQLAddrecord("Articoli", {"Codice", "Descrizione", "Prezzo", ""}, {"'A1'", "'Uno'", "2.5", ""})
        ' This row names no Prezzo, so it reads back as DBNull.
        Db.SQLAddrecord("Articoli", {"Codice", "Descrizione", ""}, {"'A2'", "'Due'", ""})
        ' The values go in unquoted, "L'uno" with its apostrophe included. The filter's lowercase
        ' 'a1' is expected to match the row stored as 'A1', and "3" reads back as 3D.
        Db.SQLUpdateRecord("Articoli", {"Descrizione", "Prezzo", ""}, {"L'uno", "3", ""}, "Codice = 'a1'")
        Assert.True(Db.SQLCommandResult)
        Dim r As List(Of Object()) = Righe("select Codice, Descrizione, Prezzo from Articoli order by Codice")
        Assert.Equal({CObj("A1"), "L'uno", 3D}, r(0))
        Assert.Equal({CObj("A2"), "Due", DBNull.Value}, r(1))

        ' No row has code A3, so the result is expected to be False when the update touches
        ' nothing.
        Db.SQLUpdateRecord("Articoli", {"Descrizione", ""}, {"Tre", ""}, "Codice = 'A3'")
        Assert.False(Db.SQLCommandResult)
    End Sub

    <Fact>
    Public Sub LastID_HighestIDAsTextOrDBNull()
        ' An empty table gives DBNull. After two inserts the result is "2", as text. Once ID 2 is
        ' deleted it is "1", so the value follows the highest ID still present.
        Assert.Equal(DBNull.Value, Db.LastID("Articoli"))
        Db.SQLAddrecord("Articoli", {"Codice", ""}, {"'A'", ""})
        Db.SQLAddrecord("Articoli", {"Codice", ""}, {"'B'", ""})
        Assert.Equal("2", Db.LastID("Articoli"))
        Db.SQLDelRecord("Articoli", "ID = 2")
        Assert.Equal("1", Db.LastID("Articoli"))
    End Sub

    <Fact>
    Public Sub CommandBool_TrueOnRowsFalseOnNoneAndOnError()
        ' One row inserted gives True; a delete that matches nothing gives False; the connection
        ' is still up afterwards.
        Assert.True(Db.CommandBool("insert into Articoli (Codice) values ('X')"))
        Assert.False(Db.CommandBool("delete from Articoli where Codice = 'Y'"))
        Assert.True(Db.Stato())

        ' a failing command shows the server's message in a box and closes the connection
        Dim box As String = Nothing
        ' A Forms timer ticks through the message loop, which the modal error box keeps pumping.
        ' The handler therefore runs while the box is open and closes it.
        Dim t As New Timer With {.Interval = 10}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Text = "SQL Error" Then box = f.Text : f.Close() : Exit For
                               Next
                           End Sub
        t.Start()
        Dim esito As Boolean = Db.CommandBool("update NonEsiste set Codice = 'Z'")
        t.Stop()
        Assert.False(esito)
        Assert.Equal("SQL Error", box)
        ' After the failure Stato is False, yet Righe is still expected to read the single row
        ' inserted at the start.
        Assert.False(Db.Stato())
        Assert.Single(Righe("select * from Articoli"))
    End Sub

    <Fact>
    Public Sub AgganciaDatabase_AgainOnTheAttachedDatabase_KeepsItsData()
        ' as AddDB attaches TalnevelArch: the stand-in makes the data file from the script the first time
        Dim nome As String = "Agg" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' A file under a fresh temp folder named after the database; it does not exist before the
        ' first attach.
        Dim mdf As String = IO.Path.Combine(IO.Path.GetTempPath(), nome, "Dati.mdf")
        Dim aggancio As New DBNet(nome, "SQLEXPRESS")
        ' the box that tells it is attached
        Dim t As New Timer With {.Interval = 10}
        ' Each tick closes the first open form, which here is the box that reports the attach.
        AddHandler t.Tick, Sub() If Application.OpenForms.Count > 0 Then Application.OpenForms(0).Close()
        t.Start()
        Try
            aggancio.AgganciaDatabase(mdf)
            aggancio.TableCreate("Note", {"Testo", ""}, {"varchar(20)", ""})
            aggancio.SQLAddrecord("Note", {"Testo", ""}, {"'tenuta'", ""})
            ' run again as a program of its own, with no connection of this one left open
            aggancio.closeDB()
            SqlConnection.ClearAllPools()
            aggancio.AgganciaDatabase(mdf)
            ' The row is looked up by ID 1 and its field read through the indexer; "tenuta" shows
            ' the data outlived the re-attach.
            aggancio.QueryReturn("Note", "ID = 1")
            Assert.Equal("tenuta", aggancio("Testo"))
        Finally
            t.Stop()
            SqlConnection.ClearAllPools()
            ' The drop is guarded by the existence check, since a failed attach leaves no database
            ' to drop.
            Master("IF EXISTS (SELECT * FROM master..sysdatabases WHERE Name = '" & nome & "') DROP DATABASE " & nome)
        End Try
    End Sub
End Class

' 008's copy of DBNet (GalvaLin), which connects to Generale's DBServer and DBNome (.\SQLEXPRESS,
' TalnevelArch, which the setup steps attach), in a table of its own.
Public Class GalvaLinDBNetTests

    <Fact>
    Public Sub SQLAddrecord_EseguiQuery_DatasetUpdate()
        ' TalnevelArch is shared, so the table gets a unique name; the Finally block deletes it
        ' even when an assertion fails.
        Dim tabella As String = "Gl" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim db As New GalvaLin.DBNet("TalnevelArch", ".\SQLEXPRESS")
        Dim campi() As GalvaLin.DBNet.StrCreateTableField = {
            New GalvaLin.DBNet.StrCreateTableField With {.NomeField = "Nome", .TipoField = GalvaLin.DBNet.TypoCampo._CHAR, .Lunghezza = 30, .ConsentiNull = True},
            New GalvaLin.DBNet.StrCreateTableField With {.NomeField = "Prezzo", .TipoField = GalvaLin.DBNet.TypoCampo._FLOAT, .ConsentiNull = True}}
        ' An empty relation structure is passed, so the table is created with no relation.
        db.TableCreate(tabella, campi, New GalvaLin.DBNet.StrCreateTableRelazione)
        Try
            db.SQLField("Nome") = "Pane"
            db.SQLField("Prezzo") = 1.2
            db.SQLAddrecord(tabella)
            Assert.True(db.SQLCommandResult)

            Dim r As SqlDataReader = db.EseguiQuery("select ID, Nome, Prezzo from " & tabella)
            Assert.True(r.Read())
            ' The float column reads back as Double 1.2 and the identity starts at 1.
            Assert.Equal({CObj(1), "Pane", 1.2}, {r(0), r(1), r(2)})
            r.Close()

            Dim dt As DataTable = db.DatasetOpen("select * from " & tabella, "T")
            dt.Rows(0)("Prezzo") = 1.35
            db.DatasetUpdate(dt)
            ' The lowercase 'pane' is expected to match the stored 'Pane'.
            r = db.EseguiQuery("select Prezzo from " & tabella & " where Nome = 'pane'")
            Assert.True(r.Read())
            Assert.Equal(1.35, r(0))
            r.Close()
            ' the update without a table's name finds the table that the open filled
            dt.Rows(0)("Prezzo") = 1.5
            db.DatasetUpdate()
            r = db.EseguiQuery("select Prezzo from " & tabella)
            Assert.True(r.Read())
            Assert.Equal(1.5, r(0))
            r.Close()
        Finally
            db.TableDelete(tabella)
        End Try
    End Sub
End Class
