' Loads either suppliers or customers, chosen by TipoIntestatario, into an array of
' StrIntestatario records and an array of article-to-holder id pairs. It then answers lookups by
' position, holder id or article id, and fills a ComboBox with company names. Load must run before
' Item, ReturnFornitore, ReturnIDFornitore or CaricaCombo, because those read the arrays and the
' DataTable that Load fills. Changing TipoIntestatario afterwards has no effect until Load is
' called again. The nested ClsSchedaIntestatario reads one holder's payment record from a table
' named after the same type.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Public Class ClsIntestatario
    ''' <summary>
    ''' Raw rows from the last load; CaricaCombo reads it directly rather than the MFornitori array.
    ''' </summary>
    Dim DTForn As DataTable
    Dim MFornIDArt() As IDFornVsIDArt
    Dim MFornitori() As StrIntestatario
    Dim _Count As Integer
    Dim _TipoAgente As EnuTipology = EnuTipology.Fornitori
    Enum EnuTipology
        Clienti
        Fornitori
    End Enum
    Private Structure IDFornVsIDArt
        Dim IDArt As Integer
        Dim IDForn As Integer
    End Structure
    Sub New(ByVal TipoIntestatario As EnuTipology)
        _TipoAgente = TipoIntestatario
    End Sub
    Sub New()
        _TipoAgente = EnuTipology.Fornitori
    End Sub
    Property TipoIntestatario() As EnuTipology
        Get
            Return _TipoAgente
        End Get
        Set(ByVal value As EnuTipology)
            _TipoAgente = value
        End Set
    End Property
    ''' <summary>
    ''' Both branches run the same Intestatario query and differ only in the value given to its
    ''' first item, so the type alone decides which holders come back.
    ''' </summary>
    Private Sub caricaTutti()
        Dim myQuery As QueryGest
        If _TipoAgente = EnuTipology.Fornitori Then
            myQuery = New QueryGest("Intestatario")
            myQuery(0).Valore = "Fornitori"
            DTForn = myQuery.Dtable
        Else
            myQuery = New QueryGest("Intestatario")
            myQuery(0).Valore = "Clienti"
            DTForn = myQuery.Dtable
        End If

        _Count = DTForn.Rows.Count
        ' The array is sized to the row count, so zero rows give an empty array and _Count 0. Each
        ' text column passes through NullStr and then RTrim, while ID is copied as is.
        ReDim MFornitori(DTForn.Rows.Count - 1)
        Dim mindex As Short = 0
        For Each xFornR As DataRow In DTForn.Rows
            Dim myForn As New StrIntestatario
            myForn.Amministrativo = RTrim(NullStr(xFornR("Amministrativo")))
            myForn.Citta = RTrim(NullStr(xFornR("DESCRIZIONE")))
            myForn.Cap = RTrim(NullStr(xFornR("COMUCAP")))
            myForn.CodFisc = RTrim(NullStr(xFornR("CodFisc")))
            myForn.Commerciale = RTrim(NullStr(xFornR("commerciale")))
            myForn.email = RTrim(NullStr(xFornR("email")))
            myForn.Fax = RTrim(NullStr(xFornR("fax")))
            myForn.ID = xFornR("ID")
            myForn.Indirizzo = RTrim(NullStr(xFornR("indirizzo")))
            myForn.PartitaIva = RTrim(NullStr(xFornR("p_iva")))
            myForn.Prov = RTrim(NullStr(xFornR("COMUPROV")))
            myForn.RagioneSociale = RTrim(NullStr(xFornR("RagioneSoc")))
            myForn.Rappresentante = RTrim(NullStr(xFornR("Rappresentante")))
            myForn.Telefono = RTrim(NullStr(xFornR("Telefono")))
            myForn.TelAmm = RTrim(NullStr(xFornR("TelAmm")))
            myForn.telcom = RTrim(NullStr(xFornR("telComm")))
            myForn.url = RTrim(NullStr(xFornR("url")))

            MFornitori(mindex) = myForn
            mindex += 1
        Next
    End Sub
    Structure StrIntestatario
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
#Region "TASK"
    ''' <summary>
    ''' Number of holders from the last load, returned as Object since no type is declared.
    ''' </summary>
    ReadOnly Property Count()
        Get
            Return _Count
        End Get
    End Property
    ''' <summary>
    ''' Indexes above the last one are clamped to it: with 5 holders, Item(9) returns the record at
    ''' index 4. Lower indexes are not adjusted.
    ''' </summary>
    Function Item(ByVal Index As Short) As StrIntestatario
        If Index > _Count - 1 Then Index = _Count - 1
        Return MFornitori(Index)
    End Function
#End Region
    ''' <summary>
    ''' Loads the holders first, then the article link query whose name depends on the type. Each
    ''' row's IDArt and IDFornitore are copied in row order, and the IDFornitore column is read for
    ''' customers too.
    ''' </summary>
    Sub Load()
        caricaTutti()
        Dim cx As Integer = 0
        Dim sql As String
        If _TipoAgente = EnuTipology.Fornitori Then
            sql = "IDFornitori_Articoli"
        Else : sql = "IDClienti_Articoli"
        End If
        Dim myForn As New QueryGest(sql)
        ReDim MFornIDArt(myForn.Dtable.Rows.Count - 1)

        For Each xFornR As DataRow In myForn.Dtable.Rows
            Dim id As Integer = cx
            MFornIDArt(id).IDArt = xFornR("IDArt")
            MFornIDArt(id).IDForn = xFornR("IDFornitore")
            cx = cx + 1
        Next
    End Sub


    ''' <summary>
    ''' Linear search by id. When no record matches, it returns an empty structure with ID 0 and
    ''' Nothing in every string.
    ''' </summary>
    Function ReturnFornitore(ByVal IDIntestatario As Integer) As StrIntestatario
        Dim xgg As StrIntestatario
        For cx As Short = 0 To MFornitori.Length - 1
            If MFornitori(cx).ID = IDIntestatario Then Return MFornitori(cx)
        Next
        Return xgg
    End Function

    ''' <summary>
    ''' Builds a new ClsSchedaIntestatario on each call, so the payment record is read from the
    ''' database every time.
    ''' </summary>
    Function returnScheda(ByVal IDIntestatario As Integer) As ClsSchedaIntestatario.StrScheda
        Dim myScheda As New ClsIntestatario.ClsSchedaIntestatario(IDIntestatario, _TipoAgente)
        Return myScheda.SchedaIntestatario
    End Function

    ''' <summary>
    ''' The first pair whose IDArt matches wins, and 0 means the article has no linked holder. The
    ''' return type is Object.
    ''' </summary>
    Function ReturnIDFornitore(ByVal IDArticolo As Integer)
        For cx As Integer = 0 To MFornIDArt.Length - 1
            If IDArticolo = MFornIDArt(cx).IDArt Then Return MFornIDArt(cx).IDForn
        Next
        Return 0
    End Function
    ''' <summary>
    ''' Items follow DTForn row order, so a combo index matches the Item index from the same load.
    ''' </summary>
    Sub CaricaCombo(ByVal combo As ComboBox)
        combo.Items.Clear()
        For Each x As DataRow In DTForn.Rows
            combo.Items.Add(x("RagioneSoc").ToString.Trim)
        Next
    End Sub
    Public Class ClsSchedaIntestatario
        Dim _Scheda As StrScheda
        ReadOnly Property SchedaIntestatario() As StrScheda
            Get
                Return _Scheda
            End Get
        End Property
        Public Structure StrScheda
            Dim IDScheda As Integer
            Dim IDZona As Integer
            Dim IDListino As Integer
            Dim IDAgente As Integer
            Dim ProvvAgente As Double
            Dim TrasportoaCura As Short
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
        Sub New(ByVal IDIntestatario As Integer, ByVal TipoIntestatario As EnuTipology)
            openScheda(IDIntestatario, TipoIntestatario)

        End Sub

        ''' <summary>
        ''' The table name is the type's enum name plus _SchedaPagamenti; for example, Clienti gives
        ''' Clienti_SchedaPagamenti, filtered by IDPadre. The shared SchedaIntestatario table in
        ''' Dbase.myDataSet is cleared before the read and again after it, so no rows stay behind
        ''' for other users of that dataset.
        ''' </summary>
        Private Sub openScheda(ByVal IDIntestatario As Integer, ByRef TipoIntestatario As EnuTipology)
            Dim tabellaTemp As DataTable
            Dim nometemp As String = "SchedaIntestatario"
            Dim myDset As DataSet = Dbase.myDataSet
            If myDset.Tables.Contains(nometemp) Then
                myDset.Tables(nometemp).Clear()
            End If
            tabellaTemp = CType(Dbase.DatasetOpen("select * from " & CStr(TipoIntestatario.ToString) & "_SchedaPagamenti where IDPadre = " & IDIntestatario, nometemp), DataTable)

            ' A null column leaves its field at 0 or False. With several rows the last one's
            ' values win, and with no rows _Scheda keeps all its defaults.
            For Each row As DataRow In tabellaTemp.Rows
                _Scheda.IDScheda = row("ID")
                If row("IDZona") IsNot DBNull.Value Then _Scheda.IDZona = row("IDZona")
                If row("IDListino") IsNot DBNull.Value Then _Scheda.IDListino = row("IDListino")
                If row("IDAgente") IsNot DBNull.Value Then _Scheda.IDAgente = row("IDAgente")
                If row("ProvvAgente") IsNot DBNull.Value Then _Scheda.ProvvAgente = row("ProvvAgente")
                If row("TrasportoaCura") IsNot DBNull.Value Then _Scheda.TrasportoaCura = row("TrasportoaCura")
                If row("IDVettore") IsNot DBNull.Value Then _Scheda.IDVettore = row("IDVettore")
                If row("maxFido") IsNot DBNull.Value Then _Scheda.maxFido = row("maxFido")
                If row("IDTipoPagamento") IsNot DBNull.Value Then _Scheda.IDTipoPagamento = row("IDTipoPagamento")
                If row("IDTempopagamento") IsNot DBNull.Value Then _Scheda.IDTempoPagamento = row("IDTempopagamento")
                If row("IDPeriodicita") IsNot DBNull.Value Then _Scheda.IDPeriodicita = row("IDPeriodicita")
                If row("NRate") IsNot DBNull.Value Then _Scheda.nrate = row("NRate")
                If row("GiorniScadenza") IsNot DBNull.Value Then _Scheda.giorniscadenza = row("GiorniScadenza")
                If row("FineMese") IsNot DBNull.Value Then _Scheda.finemese = row("FineMese")
                If row("DataFattura") IsNot DBNull.Value Then _Scheda.datafattura = row("DataFattura")
                If row("GiornoFisso") IsNot DBNull.Value Then _Scheda.giornofisso = row("GiornoFisso")
                If row("IvaEsente") IsNot DBNull.Value Then _Scheda.IvaEsente = row("IvaEsente")
                If row("Accompagnatoria") IsNot DBNull.Value Then _Scheda.accompagnatoria = row("Accompagnatoria")

            Next
            myDset.Tables(nometemp).Clear()
        End Sub
    End Class
End Class
