''' <summary>
''' Runs a SQL query read from a text file, turning its {Name} placeholders into fields that the
''' caller fills before running it. The constructor loads the file into _Query and builds one Campo
''' per distinct placeholder. The caller then sets each Valore through the default indexer and calls
''' DReader, Dtable or commandbool. Each of those resets the placeholder names, substitutes every
''' value into a fresh copy of the query through Sostituisci, and hands the text and its parameters
''' to Dbase. Table results go into the shared Dbase.myDataSet, which Kill clears and disposes by
''' table name.
''' </summary>
Public Class QueryGest

  Private _NameQ As String
  Private _Query As String
  Private DsArticolo As DataSet

  ''' <summary>
  ''' Holds one placeholder: NomeCampo keeps its braces, for example "{Cod}", and Valore is what
  ''' replaces it.
  ''' </summary>
  Public Class Campo

    Private _NomeCampo As String
    Private _Valore As Object

    Public Property NomeCampo() As String
      Get
        Return _NomeCampo
      End Get
      Set(ByVal value As String)
        _NomeCampo = value
      End Set
    End Property

    Public Property Valore() As Object
      Get
        Return _Valore
      End Get
      Set(ByVal value As Object)
        _Valore = value
      End Set
    End Property

  End Class

  Private _Campi() As Campo

  Public Const COpen As String = "{"
  Public Const CClose As String = "}"

  Private _NomeTabella As String
  ''' <summary>
  ''' With one argument, the query name also names the result table. FieldReturn reads the query
  ''' file here, so a missing file makes construction fail.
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

  Public Sub OpenDB()
    Dbase.openDB()
  End Sub

  Public Sub CloseDB()
    Dbase.closeDB()
  End Sub


  Default Public Property item(ByVal index As Int16) As Campo
    Get
      Return _Campi(index)
    End Get
    Set(ByVal value As Campo)
      _Campi(index) = value
    End Set
  End Property

  Public ReadOnly Property Count() As Int16
    Get
      Return _Campi.Length
    End Get
  End Property

  Public Function DReader() As SqlClient.SqlDataReader

    Dim stringNameQ As String = _NomeTabella
    Dim x() As String = CampiReturn(_Query)
    Dim i As Int16 = 0
    ' Names are read again from _Query in the same order FieldReturn used, so a Campo replaced
    ' through the indexer gets its placeholder back.
    For i = 0 To x.Length - 1
      _Campi(i).NomeCampo = x(i)
    Next
    Dim q As String = _Query
    ' All fields share one list, so parameter names run @Campo0, @Campo1 and so on without
    ' clashing.
    Dim parametri As New List(Of SqlClient.SqlParameter)
    For i = 0 To _Campi.Length - 1
      q = Sostituisci(q, _Campi(i).NomeCampo, _Campi(i).Valore, parametri)
    Next
    Return CType(Dbase.EseguiQuery(q, parametri.ToArray), SqlClient.SqlDataReader)

  End Function

  Private _Dtable As DataTable
  Public ReadOnly Property Dtable() As DataTable
    Get
      ' The table is built on first read and then cached, so Valore changes made later do not
      ' rerun the query through this property.
      If _Dtable Is Nothing Then _Dtable = FDTable()
      Return _Dtable
    End Get
  End Property
  Private Function FDTable() As DataTable
    Dim stringNameQ As String = _NomeTabella
    Dim x() As String
    Dim i As Int16 = 0
    ExistDTable(_NomeTabella)
    x = CampiReturn(_Query)

    For i = 0 To x.Length - 1
      _Campi(i).NomeCampo = x(i)
    Next
    Dim q As String = _Query
    Dim parametri As New List(Of SqlClient.SqlParameter)
    For i = 0 To _Campi.Length - 1
      q = Sostituisci(q, _Campi(i).NomeCampo, _Campi(i).Valore, parametri)
    Next
    Return Dbase.DatasetOpen(q, stringNameQ, parametri.ToArray)
  End Function

  Public Function commandbool() As Boolean

    Dim stringNameQ As String = _NameQ.ToString
    Dim x() As String
    Dim i As Int16 = 0
    ' Unlike FDTable, this clears the table named after the query rather than _NomeTabella.
    ExistDTable(stringNameQ)
    x = CampiReturn(_Query)

    For i = 0 To x.Length - 1
      _Campi(i).NomeCampo = x(i)
    Next
    Dim q As String = _Query
    Dim parametri As New List(Of SqlClient.SqlParameter)
    For i = 0 To _Campi.Length - 1
      q = Sostituisci(q, _Campi(i).NomeCampo, _Campi(i).Valore, parametri)
    Next

    Return Dbase.CommandBool(q, parametri.ToArray)

  End Function

  ' Il valore del campo sostituisce il suo nome nel testo della query, tranne fra apici: li entra come parametro,
  ' unito al testo fra apici che lo circonda, cosi' quel che contiene e' letto come valore e mai come SQL.
  ' Anche la QueryGest di Libreria sostituisce i suoi campi con questa.
  Public Shared Function Sostituisci(ByVal q As String, ByVal NomeCampo As String, ByVal Valore As Object, ByVal parametri As List(Of SqlClient.SqlParameter)) As String
    ' The name comes from the list length and is added only when used, so the numbering stays
    ' contiguous.
    Dim nome As String = "@Campo" & parametri.Count
    Dim testo As String = q
    ' Each match starts at a quote. An odd number of quotes before it means that quote closes an
    ' earlier literal, so the match is left unchanged. Otherwise "LIKE '{N}%'" with Valore "ab"
    ' becomes "LIKE @Campo0 + '%'", and an empty prefix or suffix is dropped.
    q = Text.RegularExpressions.Regex.Replace(q, "'([^']*)" & Text.RegularExpressions.Regex.Escape(NomeCampo) & "([^']*)'",
      Function(m As Text.RegularExpressions.Match) If(testo.Substring(0, m.Index).Split("'"c).Length Mod 2 = 0, m.Value,
        If(m.Groups(1).Value = "", "", "'" & m.Groups(1).Value & "' + ") & nome & If(m.Groups(2).Value = "", "", " + '" & m.Groups(2).Value & "'")))
    ' Dates keep their type; any other value is sent as its string form.
    If q <> testo Then parametri.Add(New SqlClient.SqlParameter(nome, If(TypeOf Valore Is Date, Valore, CStr(Valore))))
    ' Occurrences left outside quotes are replaced by the value's own text.
    Return q.Replace(NomeCampo, Valore)
  End Function

  Private Function FieldReturn() As Campo()

    ' Each line is joined with a leading space, so line breaks in the file act as whitespace.
    Dim lista() As String = IO.File.ReadAllLines(AppLocal & "\Query\" & _NameQ & ".txt")
    _Query = ""
    Dim campi() As String
    Dim j As Int16
    For j = 0 To lista.Length - 1
      _Query &= " " & lista(j).ToString
    Next
    campi = CampiReturn(_Query)

    Dim listaCampi(campi.Length - 1) As Campo
    Dim c As Campo
    Dim i As Int16

    For i = 0 To campi.Length - 1
      c = New Campo
      With c
        .NomeCampo = campi(i)
      End With
      listaCampi(i) = c
    Next

    Return listaCampi

  End Function

  Private Function CampiReturn(ByVal Query As String) As String()
    Dim array() As String = New String(500) {}
    Dim Open As Int16 = 0
    Dim Close As Int16 = 0
    Dim ApProva As Int16 = 0
    Dim CloseP As Int16 = 1
    Open = 1
    Dim prova As Boolean = False
    While Open <> 0
      Open = InStr(CloseP, Query, COpen)
      If Open = 0 Then Exit While
      CloseP = InStr(Open, Query, CClose)
      prova = False
      Dim a As String = Query.Substring(Open - 1, CloseP - Open + 1)
      array(ApProva) = Query.Substring(Open - 1, CloseP - Open + 1)
      ' Every occurrence of the found token is replaced, so a placeholder used twice is listed
      ' once: "A={X} OR B={X}" yields only "{X}". Scanning then resumes just after the marker.
      Query = Query.Replace(array(ApProva), "_REPLACED_")
      CloseP = Open + "_REPLACED_".Length
      ApProva += 1
    End While
    ' With no placeholders ApProva is 0, and this leaves an empty array.
    ReDim Preserve array(ApProva - 1)
    Return array

  End Function


  Private Sub ExistDTable(ByVal tabella As String)
    Dim tabelle As DataTableCollection = DsArticolo.Tables
    If tabelle.Contains(tabella) Then
      DsArticolo.Tables(tabella).Clear()
    End If
  End Sub

  Public Sub Kill()
    Dbase.myDataSet.Tables(_NomeTabella).Clear()
    Dbase.myDataSet.Tables(_NomeTabella).Dispose()
  End Sub


End Class
