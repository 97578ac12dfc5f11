' Loads either customer or supplier master records, depending on TipoIntestatario, into a cached
' array, and loads a table linking articles to those parties. caricaTutti fills MFornitori, DTForn
' and _Count, which Item, Count and CaricaCombo read, so Load or ReturnFornitore must run before
' them. Load also fills MFornIDArt, which ReturnIDFornitore needs. ReturnFornitore searches the
' cache and reloads it once when the ID is missing. The nested ClsSchedaIntestatario builds one
' party's payment and discount sheet, and ClsArray is a comparer that sorts in reverse, ignoring
' case.
Imports System.Data.OleDb


Public Class ClsIntestatario
    Public Enum EnuTipology
        Clienti = 0
        Fornitori = 1
    End Enum

    'copiato dataset dbase
    Dim DTForn As DataTable
    ''' <summary>
    ''' Article/party pairs, filled only by Load.
    ''' </summary>
    Dim MFornIDArt() As IDFornVsIDArt
    Dim MFornitori() As StrIntestatario
    Dim _Count As Integer
    ''' <summary>
    ''' Defaults to suppliers when the parameterless constructor is used.
    ''' </summary>
    Dim _TipoAgente As EnuTipology = EnuTipology.Fornitori
#Region " Interfaccia "

    ''' <summary>
    ''' Stays 0 until caricaTutti has run.
    ''' </summary>
    Public ReadOnly Property Count()
        Get
            Return _Count
        End Get
    End Property

    ''' <summary>
    ''' Only stores the type; nothing is read from the database until Load or ReturnFornitore is
    ''' called.
    ''' </summary>
    Sub New(ByVal TipoIntestatario As EnuTipology)
        _TipoAgente = TipoIntestatario
    End Sub

#End Region

    Sub New()
    End Sub


    Public Property TipoIntestatario() As EnuTipology
        Get
            Return _TipoAgente
        End Get
        Set(ByVal Value As EnuTipology)
            _TipoAgente = Value
        End Set
    End Property

    Private Sub caricaTutti()
        Dim QueryG As QueryGest
        Dim O As StrIntestatario
        Dim X As Short
        QueryG = New QueryGest("Intestatario")
        ' The query's first parameter gets the enum member's name as text, selecting the supplier
        ' or the customer rows.
        If _TipoAgente = EnuTipology.Fornitori Then
            QueryG(0).Valore = Costanti.EnuFornCli_Tab.Fornitori.ToString
        Else
            QueryG(0).Valore = Costanti.EnuFornCli_Tab.Clienti.ToString
        End If
        DTForn = QueryG.Dtable
        _Count = DTForn.Rows.Count
        ' With zero rows this becomes ReDim(-1), an empty array, and the loop below does not run.
        ReDim MFornitori(DTForn.Rows.Count - 1)
        For Each R As DataRow In DTForn.Rows
            O = New StrIntestatario
            ' Each text column is passed through NullStr and then RTrim, so padded fixed-width
            ' values come back without trailing spaces. ID is copied as is.
            O.Amministrativo = RTrim(NullStr(R.Item("Amministrativo")))
            O.Citta = RTrim(NullStr(R.Item("DESCRIZIONE")))
            O.Cap = RTrim(NullStr(R.Item("COMUCAP")))
            O.CodFisc = RTrim(NullStr(R.Item("CodFisc")))
            O.Commerciale = RTrim(NullStr(R.Item("commerciale")))
            O.email = RTrim(NullStr(R.Item("email")))
            O.Fax = RTrim(NullStr(R.Item("fax")))
            O.ID = R.Item("ID")
            O.Indirizzo = RTrim(NullStr(R.Item("indirizzo")))
            O.PartitaIva = RTrim(NullStr(R.Item("p_iva")))
            O.Prov = RTrim(NullStr(R.Item("COMUPROV")))
            O.RagioneSociale = RTrim(NullStr(R.Item("RagioneSoc")))
            O.Rappresentante = RTrim(NullStr(R.Item("Rappresentante")))
            O.Telefono = RTrim(NullStr(R.Item("Telefono")))
            O.TelAmm = RTrim(NullStr(R.Item("TelAmm")))
            O.telcom = RTrim(NullStr(R.Item("telComm")))
            O.url = RTrim(NullStr(R.Item("url")))

            MFornitori(X) = O
            X += 1
        Next


    End Sub

    ''' <summary>
    ''' Clamps only from above: with Count 5, Index 9 returns element 4. Indexes below zero are not
    ''' adjusted.
    ''' </summary>
    Public Function Item(ByVal Index As Short) As StrIntestatario
        If Index > _Count - 1 Then Index = _Count - 1
        Return MFornitori(Index)
    End Function


    ''' <summary>
    ''' Reloads the party list, then the article link table whose name matches the current type.
    ''' </summary>
    Public Sub Load()
        Dim Q As QueryGest
        Dim L As String
        caricaTutti()
        If _TipoAgente = EnuTipology.Fornitori Then
            L = "IDFornitori_Articoli"
        Else
            L = "IDClienti_Articoli"
        End If
        Q = New QueryGest(L)

        Dim I As Integer
        ' Sized to the row count, so each row fills one element by position I.
        ReDim MFornIDArt(Q.Dtable.Rows.Count - 1)
        For Each R As DataRow In Q.Dtable.Rows
            ' Assigns into the array element itself, not into a copy of the structure.
            With MFornIDArt(I)
                .IDArt = R.Item("IDArt")
                .IDForn = R.Item("IDFornitore")
            End With
            I += 1
        Next
    End Sub


    Private Structure IDFornVsIDArt
        Dim IDArt As Integer
        Dim IDForn As Integer
    End Structure

#Region "strutture"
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
#End Region

#Region "Ricerca"

    Public Function ReturnFornitore(ByVal IDIntestatario As Integer) As StrIntestatario
        ' An empty array makes the first search find nothing, so the first call triggers a load.
        If MFornitori Is Nothing Then ReDim MFornitori(-1)
        For X As Short = 0 To MFornitori.Length - 1
            If MFornitori(X).ID = IDIntestatario Then Return MFornitori(X)
        Next
        ' On a miss the whole cache is reloaded once and searched again. If the ID is still
        ' absent, the function ends without Return and yields a default structure with ID 0.
        caricaTutti()
        For X As Short = 0 To MFornitori.Length - 1
            If MFornitori(X).ID = IDIntestatario Then Return MFornitori(X)
        Next
    End Function
    ''' <summary>
    ''' Builds a fresh sheet on each call; nothing is cached.
    ''' </summary>
    Public Function returnScheda(ByVal IDIntestatario As Integer) As ClsSchedaIntestatario.StrScheda
        Dim c As New ClsSchedaIntestatario(IDIntestatario, _TipoAgente)
        Return c.SchedaIntestatario
    End Function

    ''' <summary>
    ''' Returns the party of the first pair that matches the article, or 0 if no pair does. Load
    ''' must have run first.
    ''' </summary>
    Public Function ReturnIDFornitore(ByVal IDArticolo As Integer)

        For I As Integer = 0 To MFornIDArt.Length - 1
            If IDArticolo = MFornIDArt(I).IDArt Then Return MFornIDArt(I).IDForn
        Next

        Return 0
    End Function

    ''' <summary>
    ''' Replaces the combo's items with the trimmed company names, in DTForn row order.
    ''' </summary>
    Public Sub CaricaCombo(ByVal combo As System.Windows.Forms.ComboBox)
        combo.Items.Clear()
        For Each C As DataRow In DTForn.Rows
            combo.Items.Add(C.Item("RagioneSoc").ToString.Trim)
        Next
    End Sub

#End Region


    ''' <summary>
    ''' Reads one party's payment terms, discounts and delivery destinations when it is constructed.
    ''' </summary>
    Public Class ClsSchedaIntestatario
        Private _Scheda As StrScheda
        Sub New(ByVal IDIntestatario As Integer, ByVal TipoIntestatario As EnuTipology)
            openScheda(IDIntestatario, TipoIntestatario)
        End Sub

        Private Sub openScheda(ByVal IDIntestatario As Integer, ByRef TipoIntestatario As EnuTipology)
            Dim dSet As DataSet = Dbase.myDataSet
            Dim TbName As String = "SchedaIntestatario"
            ' The table lives in the shared Dbase.myDataSet, so old rows are cleared first to keep
            ' them out of this read.
            If dSet.Tables.Contains(TbName) Then
                dSet.Tables(TbName).Clear()
            End If
            Dim DtT As DataTable
            ' The table name comes from the enum name: for Clienti it is Clienti_SchedaPagamenti.
            ' The filter is on IDPadre.
            DtT = Dbase.DatasetOpen("select * from " & TipoIntestatario.ToString & "_SchedaPagamenti where IDPadre = " & IDIntestatario, TbName)
            For Each R As DataRow In DtT.Rows
                ' Each row overwrites the fields, so with several rows the last row wins. A column
                ' that is DBNull keeps the earlier row's value, or zero/False if there was none.
                ' With no rows the sheet stays all defaults.
                _Scheda.IDScheda = R("ID")
                If Not R("IDZona") Is DBNull.Value Then _Scheda.IDZona = R("IDZona")
                If Not R("IDListino") Is DBNull.Value Then _Scheda.IDListino = R("IDListino")
                If Not R("IDAgente") Is DBNull.Value Then _Scheda.IDAgente = R("IDAgente")
                If Not R("ProvvAgente") Is DBNull.Value Then _Scheda.ProvvAgente = R("ProvvAgente")
                If Not R("TrasportoaCura") Is DBNull.Value Then _Scheda.TrasportoaCura = R("TrasportoaCura")
                If Not R("IDVettore") Is DBNull.Value Then _Scheda.IDVettore = R("IDVettore")
                If Not R("maxFido") Is DBNull.Value Then _Scheda.maxFido = R("maxFido")
                If Not R("IDTipoPagamento") Is DBNull.Value Then _Scheda.IDTipoPagamento = R("IDTipoPagamento")
                If Not R("IDTempopagamento") Is DBNull.Value Then _Scheda.IDTempoPagamento = R("IDTempopagamento")
                If Not R("IDPeriodicita") Is DBNull.Value Then _Scheda.IDPeriodicita = R("IDPeriodicita")
                If Not R("NRate") Is DBNull.Value Then _Scheda.nrate = R("NRate")
                If Not R("GiorniScadenza") Is DBNull.Value Then _Scheda.giorniscadenza = R("GiorniScadenza")
                If Not R("FineMese") Is DBNull.Value Then _Scheda.finemese = R("FineMese")
                If Not R("DataFattura") Is DBNull.Value Then _Scheda.datafattura = R("DataFattura")
                If Not R("GiornoFisso") Is DBNull.Value Then _Scheda.giornofisso = R("GiornoFisso")
                If Not R("IvaEsente") Is DBNull.Value Then _Scheda.IvaEsente = R("IvaEsente")
                If Not R("Accompagnatoria") Is DBNull.Value Then _Scheda.accompagnatoria = R("Accompagnatoria")
                ' sconto1-5 fill the document-level discounts, and scart01-05 below fill the
                ' article-level ones.
                If Not R("sconto1") Is DBNull.Value Then _Scheda.scontoDoc.sconto1 = R("sconto1")
                If Not R("sconto2") Is DBNull.Value Then _Scheda.scontoDoc.sconto2 = R("sconto2")
                If Not R("sconto3") Is DBNull.Value Then _Scheda.scontoDoc.sconto3 = R("sconto3")
                If Not R("sconto4") Is DBNull.Value Then _Scheda.scontoDoc.sconto4 = R("sconto4")
                If Not R("sconto5") Is DBNull.Value Then _Scheda.scontoDoc.sconto5 = R("sconto5")
                If Not R("scart01") Is DBNull.Value Then _Scheda.scontoArt.sconto1 = R("scart01")
                If Not R("scart02") Is DBNull.Value Then _Scheda.scontoArt.sconto2 = R("scart02")
                If Not R("scart03") Is DBNull.Value Then _Scheda.scontoArt.sconto3 = R("scart03")
                If Not R("scart04") Is DBNull.Value Then _Scheda.scontoArt.sconto4 = R("scart04")
                If Not R("scart05") Is DBNull.Value Then _Scheda.scontoArt.sconto5 = R("scart05")

                ' Destinations are looked up by the party ID, once for each sheet row.
                Dim D As New ClsDocumenti.Destinazioni(IDIntestatario)
                _Scheda.Destinazioni = D.b
            Next
            ' Empties the shared table again after its values have been copied out.
            dSet.Tables(TbName).Clear()
        End Sub

        Public ReadOnly Property SchedaIntestatario() As StrScheda
            Get
                Return _Scheda
            End Get
        End Property

        ''' <summary>
        ''' Holds the values copied from one _SchedaPagamenti row, plus the party's destinations.
        ''' </summary>
        Structure StrScheda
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
            Dim scontoDoc As ClsDocumenti.Structsconto
            Dim scontoArt As ClsDocumenti.Structsconto
            Dim IvaEsente As Boolean
            Dim Destinazioni() As ClsDocumenti.Destinazioni.StrDestinazione
        End Structure

    End Class
End Class

Public Class ClsArray : Implements IComparer

    ''' <summary>
    ''' The arguments are passed in swapped order: Compare("b","A") calls the comparer with
    ''' ("A","b"), which returns a negative value, so "b" sorts before "A".
    ''' </summary>
    Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        'Invia in ordine inverso
        Return New CaseInsensitiveComparer().Compare(y, x)
    End Function
End Class
