''' <summary>
''' Loads the account holders of one kind, Clienti or Fornitori as set by TipoIntestatario, from a
''' QueryGest query into an array of StrIntestatario, then loads a second table pairing article IDs
''' with holder IDs. Load must run before Item, ReturnFornitore, ReturnIDFornitore or CaricaCombo,
''' because those read the arrays and the DTForn table that Load fills. The type must be chosen
''' before Load, since it picks both the query parameter and the pairing table. returnScheda builds
''' a nested ClsSchedaIntestatario, which reads one holder's payment record through the shared Dbase
''' dataset.
''' </summary>
Public Class ClsIntestatario


    ''' <summary>
    ''' Raw table from the last caricaTutti call, kept so CaricaCombo can read it; it stays Nothing
    ''' until Load runs.
    ''' </summary>
    Private DTForn As DataTable

    Private Structure IDFornVsIDArt
        Dim IDArt As Integer
        Dim IDForn As Integer
    End Structure

    Public Structure StrIntestatario
        Dim RagioneSociale As String
        Dim ID As Integer
        Dim Rappresentante As String
        Dim Commerciale As String
        Dim Amministrativo As String
        Dim PartitaIva As String
        Dim email As String
        Dim telcom As String
        Dim TelAmm As String
        Dim Telefono As String
        Dim Fax As String
        Dim CodFisc As String
        Dim Citta As String
        Dim Cap As String
        Dim Prov As String
        Dim Indirizzo As String
        Dim url As String

    End Structure

   
    ''' <summary>
    ''' Filled by Load, one element per row of the pairing table; ReturnIDFornitore scans it in
    ''' order.
    ''' </summary>
    Private MFornIDArt() As IDFornVsIDArt
    Private MFornitori() As StrIntestatario
    Private _Count As Integer
    ''' <summary>
    ''' Declared without a type, so it returns Object; caricaTutti sets it to the row count.
    ''' </summary>
    Public ReadOnly Property Count()
        Get
            Return _Count
        End Get
    End Property
    ''' <summary>
    ''' Defaults to Fornitori, so the parameterless constructor loads Fornitori unless
    ''' TipoIntestatario is changed first.
    ''' </summary>
    Private _TipoAgente As EnuTipology = EnuTipology.Fornitori

    Public Sub New(ByVal TipoIntestatario As EnuTipology)
        _TipoAgente = TipoIntestatario
    End Sub

    Public Sub New()

    End Sub

    Public Property TipoIntestatario() As EnuTipology
        Get
            Return _TipoAgente
        End Get
        Set(ByVal value As EnuTipology)
            Me._TipoAgente = value
        End Set
    End Property

    Public Enum EnuTipology
        Clienti
        Fornitori
    End Enum

    ''' <summary>
    ''' Sets the query's first parameter to the enum name, then copies every row into MFornitori in
    ''' table order, which keeps Item(i) aligned with row i of DTForn.
    ''' </summary>
    Private Sub caricaTutti()
        Dim Q As New QueryGest("Intestatario")
        If _TipoAgente = EnuTipology.Fornitori Then
            Q.Item(0).Valore = "Fornitori"
        Else
            Q.Item(0).Valore = "Clienti"
        End If

        DTForn = Q.Dtable
        _Count = DTForn.Rows.Count
        ' With zero rows this becomes ReDim (-1), an empty array, and Count is 0.
        ReDim MFornitori(DTForn.Rows.Count - 1)

        Dim StrIntestatario As StrIntestatario
        ' Int16 counter, so the loop can index at most 32767 rows before the increment overflows.
        Dim Indice As Int16 = 0
        For Each row As DataRow In DTForn.Rows
            StrIntestatario = New StrIntestatario
            ' Each text column goes through NullStr and then RTrim, so padded values from the
            ' database lose trailing spaces.
            StrIntestatario.Amministrativo = RTrim(NullStr(row.Item("Amministrativo")))
            StrIntestatario.Citta = RTrim(NullStr(row.Item("DESCRIZIONE")))
            StrIntestatario.Cap = RTrim(NullStr(row.Item("COMUCAP")))
            StrIntestatario.CodFisc = RTrim(NullStr(row.Item("CodFisc")))
            StrIntestatario.Commerciale = RTrim(NullStr(row.Item("commerciale")))
            StrIntestatario.email = RTrim(NullStr(row.Item("email")))
            StrIntestatario.Fax = RTrim(NullStr(row.Item("fax")))
            ' ID is cast without a null check, so a row whose ID is DBNull throws here.
            StrIntestatario.ID = CType(row.Item("ID"), Integer)
            StrIntestatario.Indirizzo = RTrim(NullStr(row.Item("indirizzo")))
            StrIntestatario.PartitaIva = RTrim(NullStr(row.Item("p_iva")))
            StrIntestatario.Prov = RTrim(NullStr(row.Item("COMUPROV")))
            StrIntestatario.RagioneSociale = RTrim(NullStr(row.Item("RagioneSoc")))
            StrIntestatario.Rappresentante = RTrim(NullStr(row.Item("Rappresentante")))
            StrIntestatario.Telefono = RTrim(NullStr(row.Item("Telefono")))
            StrIntestatario.TelAmm = RTrim(NullStr(row.Item("TelAmm")))
            StrIntestatario.telcom = RTrim(NullStr(row.Item("telComm")))
            StrIntestatario.url = RTrim(NullStr(row.Item("url")))

            MFornitori(Indice) = StrIntestatario
            Indice = Indice + 1
        Next row
    End Sub


    ''' <summary>
    ''' An index past the end is clamped to the last element: with Count 5, Item(9) returns element
    ''' 4. Negative indexes are not clamped, and with Count 0 the clamp gives -1.
    ''' </summary>
    Public Function Item(ByVal Index As Int16) As StrIntestatario
        If Index > _Count - 1 Then Index = _Count - 1
        Return MFornitori(Index)
    End Function

    ''' <summary>
    ''' The holder list is loaded first, then the pairing table is chosen by the same type:
    ''' IDFornitori_Articoli or IDClienti_Articoli.
    ''' </summary>
    Public Sub Load()
        caricaTutti()
        Dim Q As QueryGest, I As Integer
        Dim Tab As String

        If _TipoAgente = EnuTipology.Fornitori Then
            Tab = "IDFornitori_Articoli"
        Else
            Tab = "IDClienti_Articoli"
        End If
        Q = New QueryGest(Tab)
        ' An empty pairing table gives an empty array, so ReturnIDFornitore then returns 0 for
        ' every article.
        ReDim MFornIDArt(Q.Dtable.Rows.Count - 1)
        I = 0
        For Each row As DataRow In Q.Dtable.Rows
            With MFornIDArt(I)
                .IDArt = CType(row.Item("IDArt"), Integer)
                ' The holder column is read as IDFornitore for both types.
                .IDForn = CType(row.Item("IDFornitore"), Integer)
            End With
            I = I + 1

        Next row
    End Sub

    ''' <summary>
    ''' Returns the first holder whose ID matches; when none matches, the function falls off the end
    ''' and returns a default StrIntestatario with ID 0 and Nothing strings.
    ''' </summary>
    Public Function ReturnFornitore(ByVal IDIntestatario As Integer) As StrIntestatario
        Dim I As Int16

        For I = 0 To MFornitori.Length - 1
            If MFornitori(I).ID = IDIntestatario Then
                Return MFornitori(I)
            End If
        Next

    End Function

    Public Function returnScheda(ByVal IDIntestatario As Integer) As ClsSchedaIntestatario.StrScheda
        ' Each call creates a new ClsSchedaIntestatario, which queries the database again; nothing
        ' is cached.
        Dim C As New ClsSchedaIntestatario(IDIntestatario, Me._TipoAgente)
        Return C.SchedaIntestatario


    End Function

    ''' <summary>
    ''' Declared without a return type, so the result is Object. It gives the holder of the first
    ''' pairing whose IDArt matches, or 0 when no pairing matches.
    ''' </summary>
    Public Function ReturnIDFornitore(ByVal IDArticolo As Integer)
        Dim I As Integer

        For I = 0 To MFornIDArt.Length - 1
            If IDArticolo = MFornIDArt(I).IDArt Then
                Return MFornIDArt(I).IDForn
            End If
        Next

        Return 0

    End Function

    ''' <summary>
    ''' Entries are added in DTForn row order, so a combo's SelectedIndex matches the index used by
    ''' Item.
    ''' </summary>
    Public Sub CaricaCombo(ByVal combo As System.Windows.Forms.ComboBox)
        combo.Items.Clear()
        For Each row As DataRow In DTForn.Rows
            combo.Items.Add(row.Item("RagioneSoc").ToString.Trim)
        Next



    End Sub

    ''' <summary>
    ''' Reads a single holder's payment settings when it is constructed; the result is then only
    ''' read back through SchedaIntestatario.
    ''' </summary>
    Public Class ClsSchedaIntestatario
        Private _Scheda As StrScheda

        Public Structure StrScheda
            Dim IDScheda As Integer
            Dim IDZona As Integer
            Dim IDListino As Integer
            Dim IDAgente As Integer
            Dim ProvvAgente As Double
            Dim TrasportoaCura As Int16
            Dim IDVettore As Integer
            Dim maxFido As Double
            Dim IDTipoPagamento As Integer
            Dim IDTempoPagamento As Integer
            Dim IDPeriodicita As Integer
            Dim nrate As Integer
            Dim giorniscadenza As Integer
            Dim finemese As Boolean
            Dim datafattura As Boolean
            Dim giornofisso As Boolean
            Dim accompagnatoria As Boolean
            Dim IvaEsente As Boolean

        End Structure

        Public Sub New(ByVal IDIntestatario As Integer, ByVal TipoIntestatario As EnuTipology)
            openScheda(IDIntestatario, TipoIntestatario)
        End Sub

        ''' <summary>
        ''' The table name is built from the enum name, so Clienti reads Clienti_SchedaPagamenti.
        ''' The ID is joined directly into the SQL text.
        ''' </summary>
        Private Sub openScheda(ByVal IDIntestatario As Integer, ByRef TipoIntestatario As EnuTipology)
            With Dbase.myDataSet
                Dim dTab As DataTable, Dtabnome As String
                Dtabnome = "SchedaIntestatario"
                With .Tables
                    ' Empties any table of this name already in the shared dataset before the
                    ' query reuses the name.
                    If .Contains(Dtabnome) Then .Item(Dtabnome).Clear()
                End With

                dTab = Dbase.DatasetOpen("select * from " & TipoIntestatario.ToString & "_SchedaPagamenti where IDPadre = " & IDIntestatario, Dtabnome)
                ' If several rows match, later rows overwrite earlier values. A field that is
                ' DBNull in a later row keeps the value from an earlier row. With no rows, every
                ' field stays at 0 or False.
                For Each riga As DataRow In dTab.Rows
                    _Scheda.IDScheda = CType(riga.Item("ID"), Integer)

                    ' Each column is assigned only when it is not DBNull, because casting DBNull
                    ' would throw.
                    If riga.Item("IDZona") IsNot DBNull.Value Then _Scheda.IDZona = CType(riga.Item("IDZona"), Integer)
                    If riga.Item("IDListino") IsNot DBNull.Value Then _Scheda.IDListino = CType(riga.Item("IDListino"), Integer)
                    If riga.Item("IDAgente") IsNot DBNull.Value Then _Scheda.IDAgente = CType(riga.Item("IDAgente"), Integer)
                    If riga.Item("ProvvAgente") IsNot DBNull.Value Then _Scheda.ProvvAgente = CType(riga.Item("ProvvAgente"), Double)
                    If riga.Item("TrasportoaCura") IsNot DBNull.Value Then _Scheda.TrasportoaCura = CType(riga.Item("TrasportoaCura"), Int16)
                    If riga.Item("IDVettore") IsNot DBNull.Value Then _Scheda.IDVettore = CType(riga.Item("IDVettore"), Int32)
                    If riga.Item("maxFido") IsNot DBNull.Value Then _Scheda.maxFido = CType(riga.Item("maxFido"), Double)
                    If riga.Item("IDTipoPagamento") IsNot DBNull.Value Then _Scheda.IDTipoPagamento = CType(riga.Item("IDTipoPagamento"), Integer)
                    If riga.Item("IDTempopagamento") IsNot DBNull.Value Then _Scheda.IDTempoPagamento = CType(riga.Item("IDTempopagamento"), Integer)
                    If riga.Item("IDPeriodicita") IsNot DBNull.Value Then _Scheda.IDPeriodicita = CType(riga.Item("IDPeriodicita"), Integer)
                    If riga.Item("NRate") IsNot DBNull.Value Then _Scheda.nrate = CType(riga.Item("NRate"), Integer)
                    If riga.Item("GiorniScadenza") IsNot DBNull.Value Then _Scheda.giorniscadenza = CType(riga.Item("GiorniScadenza"), Integer)
                    If riga.Item("FineMese") IsNot DBNull.Value Then _Scheda.finemese = CType(riga.Item("FineMese"), Boolean)
                    If riga.Item("DataFattura") IsNot DBNull.Value Then _Scheda.datafattura = CType(riga.Item("DataFattura"), Boolean)
                    If riga.Item("GiornoFisso") IsNot DBNull.Value Then _Scheda.giornofisso = CType(riga.Item("GiornoFisso"), Boolean)
                    If riga.Item("IvaEsente") IsNot DBNull.Value Then _Scheda.IvaEsente = CType(riga.Item("IvaEsente"), Boolean)
                    If riga.Item("Accompagnatoria") IsNot DBNull.Value Then _Scheda.accompagnatoria = CType(riga.Item("Accompagnatoria"), Boolean)

                Next riga
                ' The table is emptied after reading, so the data lives on only in _Scheda.
                .Tables(Dtabnome).Clear()
            End With
        End Sub

        Public ReadOnly Property SchedaIntestatario() As StrScheda
            Get
                Return Me._Scheda
            End Get
        End Property


    End Class


End Class
