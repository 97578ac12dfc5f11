Imports System.IO
Imports System.Data.SqlClient
Imports System.Data

''' <summary>
''' Loads a SQL text from Query\&lt;name&gt;.txt under AppLocal and collects each {…} placeholder as
''' a Campo whose Valore is set through the default item property. It then runs the query through
''' Dbase as a DataTable, a reader or a command.
''' </summary>
Public Class QueryGest

    Private _NameQ As String
    Private _Query As String
    Dim DsArticolo As DataSet
    Public Const COpen = "{"
    Public Const CClose = "}"
#Region " Proprietà "
    ''' <summary>
    ''' Holds one Campo per distinct placeholder, in order of first appearance; NomeCampo keeps the
    ''' braces, for example "{id}".
    ''' </summary>
    Private _Campi() As Campo

    Private _NomeTabella As String
    Private _Dtable As DataTable
    Public Class Campo
        Public Property NomeCampo() As String
            Get
                Return _NomeCampo
            End Get
            Set(ByVal Valore As String)
                _NomeCampo = Valore
            End Set
        End Property
        Public Property Valore() As Object
            Get
                Return _Valore
            End Get
            Set(ByVal Value As Object)
                _Valore = Value
            End Set
        End Property
        Private _NomeCampo As String
        Private _Valore As Object
    End Class

    ''' <summary>
    ''' With a single argument the query name also names the DataTable in the shared dataset. The
    ''' query file is read here, so a missing file makes ReadAllLines throw at construction.
    ''' </summary>
    Public Sub New(ByVal NomeQuery As String)
        _NomeTabella = NomeQuery
        Dbase.DatasetNoCloseDB = True
        _NameQ = NomeQuery
        DsArticolo = Dbase.myDataSet
        _Campi = FieldReturn()
    End Sub
    Public Sub New(ByVal NomeQuery As String, ByVal NomeTabella As String)
        _NomeTabella = NomeTabella
        Dbase.DatasetNoCloseDB = True
        _NameQ = NomeQuery
        DsArticolo = Dbase.myDataSet
        _Campi = FieldReturn()
    End Sub

    ''' <summary>
    ''' The index is zero-based in the placeholder order built by FieldReturn, so for "a={x} AND
    ''' b={y}" index 0 is "{x}" and 1 is "{y}".
    ''' </summary>
    Default Public Property item(ByVal index As Short) As Campo
        Get
            Return _Campi(index)
        End Get
        Set(ByVal Value As Campo)
            _Campi(index) = Value
        End Set
    End Property

    Public ReadOnly Property Count() As Short
        Get
            Return _Campi.Length
        End Get
    End Property

    ''' <summary>
    ''' Runs the query only on first access and caches the result; later reads return the same table
    ''' even if field values have changed since.
    ''' </summary>
    Public ReadOnly Property Dtable() As DataTable
        Get
            If _Dtable Is Nothing Then
                _Dtable = FDTable()
            End If
            Return _Dtable
        End Get
    End Property
#End Region
    Private Function FDTable() As DataTable
        Dim appoggio() As String
        Dim tabella As String = _NomeTabella
        Dim i As Short = 0
        ' Clears the rows of a same-named table already in the dataset before the query runs
        ' again.
        ExistDTable(_NomeTabella)
        appoggio = CampiReturn(_Query)
        For i = 0 To CType(appoggio.Length - 1, Short)
            _Campi(i).NomeCampo = appoggio(i)
        Next
        Dim sql As String = _Query
        Dim parametri As New List(Of SqlParameter)
        For i = 0 To CType(_Campi.Length - 1, Short)
            ' Each placeholder is passed in turn with its value and the shared parameter list, and
            ' the returned string replaces sql. The list handed to Dbase is whatever those calls
            ' have accumulated.
            sql = GalvaLin.QueryGest.Sostituisci(sql, _Campi(i).NomeCampo, _Campi(i).Valore, parametri)
        Next
        Return Dbase.DatasetOpen(sql, tabella, parametri.ToArray)
    End Function


    Public Sub OpenDB()
        Dbase.openDB()
    End Sub
    Public Sub CloseDB()
        Dbase.closeDB()
    End Sub

    Public Function DReader() As SqlDataReader
        Dim Appoggio() As String
        Dim Tabella As String = _NomeTabella
        Appoggio = CampiReturn(_Query)
        Dim i As Short = 0
        For i = 0 To CType(Appoggio.Length - 1, Short)
            _Campi(i).NomeCampo = Appoggio(i)
        Next
        Dim sql As String = _Query
        Dim parametri As New List(Of SqlParameter)
        For i = 0 To CType(_Campi.Length - 1, Short)
            sql = GalvaLin.QueryGest.Sostituisci(sql, _Campi(i).NomeCampo, _Campi(i).Valore, parametri)
        Next
        Return Dbase.EseguiQuery(sql, parametri.ToArray)
    End Function

    Public Function commandbool() As Boolean
        Dim Appoggio() As String
        Dim Tabella As String = _NameQ.ToString
        Dim i As Short = 0
        ' Unlike FDTable, the table cleared here is the one named after the query, not
        ' _NomeTabella.
        ExistDTable(Tabella)
        Appoggio = CampiReturn(_Query)
        For i = 0 To CType(Appoggio.Length - 1, Short)
            _Campi(i).NomeCampo = Appoggio(i)
        Next
        Dim sql As String = _Query
        Dim parametri As New List(Of SqlParameter)
        For i = 0 To CType(_Campi.Length - 1, Short)
            sql = GalvaLin.QueryGest.Sostituisci(sql, _Campi(i).NomeCampo, _Campi(i).Valore, parametri)
        Next
        Return Dbase.CommandBool(sql, parametri.ToArray)
    End Function
#Region " FUNCTION "
    Private Function FieldReturn() As Campo()
        ' Each line is joined with a leading space, so a line break between two words never fuses
        ' them.
        Dim Righe() As String = IO.File.ReadAllLines(AppLocal & "\Query\" & _NameQ & ".txt")
        _Query = ""
        For i As Short = 0 To CType(Righe.Length - 1, Short)
            _Query = _Query & " " & Righe(i).ToString
        Next
        Dim appoggio() As String
        appoggio = CampiReturn(_Query)
        ' Each new Campo has only its name; Valore stays Nothing until set through item.
        Dim ValueMetod(0 To appoggio.Length - 1) As Campo
        Dim j As Short
        For j = 0 To CType(appoggio.Length - 1, Short)
            Dim Ampo As New Campo
            With Ampo
                .NomeCampo = appoggio(j)
            End With
            ValueMetod(j) = Ampo
        Next
        Return ValueMetod
    End Function
    ''' <summary>
    ''' Returns each distinct "{…}" substring, braces included, in order of first appearance. Every
    ''' "{" needs a "}" after it, because the substring length is computed from the closing
    ''' position.
    ''' </summary>
    Private Function CampiReturn(ByVal Query As String) As String()
        Dim i As Short
        ' Uses a fixed buffer of 501 slots that is trimmed at the end; with no placeholders, ReDim
        ' to Val(-1) leaves an empty array.
        Dim Val(500) As String
        Dim OpenBg As Short = 0
        Dim apertura As Short = 0
        i = 0
        apertura = 1
        OpenBg = 1
        Dim bclose As Boolean = False
        Do While OpenBg <> 0
            OpenBg = InStr(apertura, Query, "{") 'ricerco la prima parentesi aperta
            If OpenBg = 0 Then Exit Do           'se non la trovo esce dal ciclo
            apertura = InStr(OpenBg, Query, "}") 'se ho trovato la prima parentesi cerco la chiusura nella variabile apertura
            'l'index di apertura è ora diventato quello di chiusura nella stringa
            bclose = False                       'pulisco il controllo per la parentesi chiusa prima di quella aperta
            Dim appoggio As String = Query.Substring((OpenBg - 1), ((apertura - OpenBg) + 1))
            ' For example, in "a={x} b={x}" the first "{" is at 3 and the "}" at 5, so
            ' Substring(2, 3) gives "{x}".
            Val(i) = Query.Substring((OpenBg - 1), ((apertura - OpenBg) + 1)) 'salvo il valore trovato tra le due parentesi nell'array
            ' Replacing every occurrence makes a repeated placeholder count once, and the marker
            ' has no braces, so the search cannot find it again.
            Query = Query.Replace(Val(i), "_REPLACED_") 'elimino la stringa per evitare che reiteri e modifico con una sempre uguale
            apertura = OpenBg                    'riprendo la ricerca dal punto della sostituzione
            i = i + 1
        Loop
        ReDim Preserve Val(i - 1)                'cancello i valori successivi perche piè corti nell'array
        Return Val
    End Function

    Private Sub ExistDTable(ByVal tabella As String)
        If DsArticolo.Tables.Contains(tabella) Then
            DsArticolo.Tables(tabella).Clear()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Cancella dal dataset locale temporaneo la tabella della query provvedendo anche al disposing della tabella
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Kill()
        ' A table of this name must already be in the dataset, for example after Dtable has been
        ' read.
        Dbase.myDataSet.Tables(_NomeTabella).Clear()
        Dbase.myDataSet.Tables(_NomeTabella).Dispose()
    End Sub
End Class
