' Holds the article lines of a purchase order for a category and works out suggested order
' quantities. CaricaArticoli fills the shared article array from a query and sets consumption and
' order to zero. CaricaConsumi then reads consumption for the reference date into each line.
' CaricaOrdineAuto turns consumption and reorder settings into an order quantity, so the three are
' meant to run in that order. clsOrdArticoliTabacchi instead reloads the lines of an existing
' order. Add, Del, Item and Clear edit the same array, and the sort methods reorder it in place.
Partial Public Class ClsDocumenti

   Partial Public Class ClsOrdArticoli

      ''' <summary>
      ''' One order line. Quantita is the quantity read from the query, Consumi the consumption
      ''' filled by CaricaConsumi, and Ordine the quantity to order. Confezione is the pack size
      ''' that suggested orders are rounded to, and Integrativo lets Add keep two lines of the same
      ''' article apart.
      ''' </summary>
      Public Structure StrOrdArticolo
         Dim ID As Integer
         Dim Descrizione As String
         Dim IDSottoCatego As Integer
         Dim SottoCatego As String
         Dim Codice As String
         Dim Quantita As Double
         Dim Prezzo As Double
         Dim Consumi As Double
         Dim Ordine As Double
         Dim IDIvaAcquisto As Integer
         Dim IDIvaVendita As Integer
         Dim IDTipoArticolo As Integer
         Dim IDTipologia As Integer
         Dim Integrativo As Boolean
         Dim Rapporto As Double
         Dim Confezione As Double
         Dim Scorta As StrScorta
      End Structure

      ''' <summary>
      ''' Reorder settings of an article. CaricaOrdineAuto reads the four Riord flags, ScortaMinima,
      ''' RMaxScortaMin and RMaxScortaMax; the period flags are loaded but not used by these
      ''' methods.
      ''' </summary>
      Public Structure StrScorta
         Dim ScortaMinima As Double
         Dim RiordConsSM As Boolean
         Dim Riordmax As Boolean
         Dim RiordConsumo As Boolean
         Dim RiordNone As Boolean
         Dim RMaxScortaMin As Double
         Dim RMaxScortaMax As Double
         Dim CSettimanale As Boolean
         Dim BSettimanale As Boolean
         Dim Mensile As Boolean
         Dim Bimestrale As Boolean
         Dim Trimestrale As Boolean
         Dim Quadrimestrale As Boolean
         Dim Annuale As Boolean
         Dim Giorni As Boolean
      End Structure

      Public Sub CaricaArticoli()
         Dim RIsArticoli As DataTable
         Dim X As Short
         Dim row As DataRow

         Dim qForn As QueryGest
         ' The query's first parameter is the category, so only articles of _IDCatego are loaded.
         qForn = New QueryGest("ORDINI_ArticoliNoMov")
         qForn.Item(0).Valore = _IDCatego
         RIsArticoli = qForn.Dtable

         ' The array is sized to the row count up front. With no rows this gives an empty array
         ' rather than Nothing, so Count returns 0.
         ReDim _OrdArticoli(RIsArticoli.Rows.Count - 1)

         Dim Scorta As StrScorta
         Dim OrdArt As StrOrdArticolo
         ''Carica sulla GRIGLIA gli articoli che debbono essere ORDINATI
         X = 0
         For Each row In RIsArticoli.Rows
            With OrdArt
               .ID = row("ID")
               .Descrizione = row("Descrizione").ToString.Trim
               .Codice = row("CodiceArticolo").ToString.Trim
               .IDSottoCatego = CInt(row("IDSottocatego"))
               .SottoCatego = row("Sottocategoria").ToString.Trim
               .IDIvaAcquisto = CInt(row("IDIva"))
               If row("Quantita") Is DBNull.Value Then
                  .Quantita = 0
               Else
                  .Quantita = CDbl(row("Quantita"))
               End If
               ' A price from a document wins; without one, the fallback purchase price column is
               ' used.
               If Not row("prezzodoc") Is DBNull.Value Then
                  .Prezzo = CDbl(row("prezzodoc"))
               Else
                  .Prezzo = CDbl(row("PrzAcquistoNoDoc"))
               End If
               ' For these lines a zero purchase price is replaced by the selling price: Prezzo 0
               ' and PrzVendita 4.5 give Prezzo 4.5.
               If .IDTipoArticolo = 6 Or .IDIvaAcquisto = 4 Then
                  If .Prezzo = 0 Then _
                     .Prezzo = CDbl(row("PrzVendita"))
               End If
               ' A missing pack size means single units. Category 6 also forces 1, so its orders
               ' are never rounded to packs.
               If row("ConfDoc") Is DBNull.Value Then
                  .Confezione = 1
               Else
                  .Confezione = CDbl(row("ConfDoc"))
                  If row("IDCatego") = 6 Then _
                    .Confezione = 1
               End If
               ' Rapporto takes the Iva column here, while clsOrdArticoliTabacchi reads it from a
               ' Rapporto column.
               .Rapporto = CDbl(row("Iva"))
               ' Consumption and order start at zero, and CaricaConsumi and CaricaOrdineAuto fill
               ' them later.
               .Consumi = 0
               .Ordine = 0

               Scorta.CSettimanale = NullNum(row("CSettimanale"), 0)
               Scorta.BSettimanale = NullNum(row("BiSettimanale"), 0)
               Scorta.Mensile = NullNum(row("Mensile"), 0)
               Scorta.Bimestrale = NullNum(row("Bimestrale"), 0)
               Scorta.Trimestrale = NullNum(row("Trimestrale"), 0)
               Scorta.Quadrimestrale = NullNum(row("Quadrimestrale"), 0)
               Scorta.Annuale = NullNum(row("Annuale"), 0)
               Scorta.Giorni = NullNum(row("Giorni"), 0)

               Scorta.RiordConsumo = NullNum(row("RiordConsumo"), 0)
               Scorta.RiordConsSM = NullNum(row("RiordConsSM"), 0)
               Scorta.Riordmax = NullNum(row("Riordmax"), 0)
               Scorta.RiordNone = NullNum(row("RiordNone"), 0)
               Scorta.RMaxScortaMin = NullNum(row("RiordScortaMinima"), 0)
               Scorta.RMaxScortaMax = NullNum(row("RiordScortaMax"), 0)
               Scorta.ScortaMinima = NullNum(row("ScortaMinima"), 0)
               .Scorta = Scorta

               _OrdArticoli(X) = OrdArt

               X += 1
            End With
         Next

         ' _Count records the rows loaded, while the Count property reports the array length
         ' instead.
         _Count = X
      End Sub

      ''' <summary>
      ''' Computes Ordine for every line from its reorder method. The flags are tested in a fixed
      ''' order, so a later true flag overrides an earlier one: RiordNone beats Riordmax, which
      ''' beats RiordConsSM, which beats RiordConsumo. With no flag set, consumption-based ordering
      ''' is used.
      ''' </summary>
      Public Sub CaricaOrdineAuto()
         Dim Consigliato As Double = 0
         Dim metodo As Short = 0
         For i As Short = 0 To _OrdArticoli.Length - 1

            metodo = 0
            If _OrdArticoli(i).Scorta.RiordConsumo Then metodo = 1
            If _OrdArticoli(i).Scorta.RiordConsSM Then metodo = 2
            If _OrdArticoli(i).Scorta.Riordmax Then metodo = 3
            If _OrdArticoli(i).Scorta.RiordNone Then metodo = 4
            If metodo = 0 Then metodo = 1
            Dim Descrizione As String = _OrdArticoli(i).Descrizione
            Consigliato = 0
            ' A zero pack size is set to 1 in the array itself, which keeps the divisions below
            ' from dividing by zero.
            If _OrdArticoli(i).Confezione = 0 Then _OrdArticoli(i).Confezione = 1

            Select Case metodo
               Case 1
                  ' Consumption is rounded to whole packs with CInt, which rounds halves to even.
                  ' Consumi 25 with Confezione 10 gives 2.5, then 2 packs and Ordine 20; Consumi
                  ' 35 gives 3.5, then 4 packs and Ordine 40.
                  Consigliato = CInt(_OrdArticoli(i).Consumi / _OrdArticoli(i).Confezione)
                  _OrdArticoli(i).Ordine = Consigliato * _OrdArticoli(i).Confezione

               Case 2
                  Consigliato = CInt(_OrdArticoli(i).Consumi / _OrdArticoli(i).Confezione)
                  _OrdArticoli(i).Ordine = Consigliato * _OrdArticoli(i).Confezione
                  ' If stock plus that order is below the minimum, the order becomes the minimum
                  ' itself rather than the shortfall. Quantita 5, Ordine 20 and ScortaMinima 30
                  ' give 25 < 30, so Ordine becomes 30.
                  If _OrdArticoli(i).Quantita + _OrdArticoli(i).Ordine < _OrdArticoli(i).Scorta.ScortaMinima Then
                     _OrdArticoli(i).Ordine = _OrdArticoli(i).Scorta.ScortaMinima
                  End If

               Case 3
                  ' Only stock below the lower threshold orders the upper amount. Otherwise Ordine
                  ' keeps its previous value, which is 0 right after CaricaArticoli.
                  If _OrdArticoli(i).Quantita < _OrdArticoli(i).Scorta.RMaxScortaMin Then _
                     _OrdArticoli(i).Ordine = _OrdArticoli(i).Scorta.RMaxScortaMax

               Case 4
                  _OrdArticoli(i).Ordine = 0

               Case 0
                  _OrdArticoli(i).Ordine = 0
            End Select


         Next
      End Sub

      ''' <summary>
      ''' Sets Consumi for each loaded line from a query on the reference date and category, and
      ''' lines without a matching row get 0. It walks the existing array, so it must follow
      ''' CaricaArticoli.
      ''' </summary>
      Public Sub CaricaConsumi()
         ''-------------------CARICO CONSUMI------------------------
         Dim i As Short
         Dim Datiosort As DataTable
         Dim dati As DataRow()
         Dim qForn As QueryGest

         qForn = New QueryGest("ORDINI_TabacchiConsumi")
         qForn.Item(0).Valore = _dataConsumo
         qForn.Item(1).Valore = _IDCatego
         Datiosort = qForn.Dtable

         i = 0
         For X As Short = 0 To _OrdArticoli.Length - 1
            _OrdArticoli(X).Consumi = 0
            ' DataTable.Select filters by the article ID, and only the first matching row is used
            ' if several match.
            dati = Datiosort.Select("ID = " & _OrdArticoli(X).ID)
            If dati.Length > 0 Then
               _OrdArticoli(X).Consumi = dati(0).Item("Consumi")

            Else
               _OrdArticoli(X).Consumi = 0
            End If
         Next
      End Sub

      Public Property IDCategoria() As Integer
         Get
            Return _IDCatego
         End Get
         Set(ByVal value As Integer)
            _IDCatego = value
         End Set
      End Property

      Public Property DataRiferimento() As Date
         Get
            Return _dataConsumo
         End Get
         Set(ByVal value As Date)
            _dataConsumo = value
         End Set
      End Property

      ''' <summary>
      ''' Reading Length of a Nothing array throws, so after Clear or before any load the Catch
      ''' returns 0.
      ''' </summary>
      Public ReadOnly Property Count() As Integer
         Get
            Try
               Return _OrdArticoli.Length
            Catch ex As Exception
               Return 0
            End Try
         End Get
      End Property

      ''' <summary>
      ''' Lines are structures, so Get returns a copy, and changes reach the array only when written
      ''' back through Set.
      ''' </summary>
      Default Public Property Item(ByVal Index As Integer) As StrOrdArticolo
         Get
            Return _OrdArticoli(Index)
         End Get
         Set(ByVal value As StrOrdArticolo)
            _OrdArticoli(Index) = value
         End Set
      End Property

      ''' <summary>
      ''' A line with the same ID and the same Integrativo flag replaces the existing one in place;
      ''' otherwise the array grows by one and the line goes last. For example, ID 5 with
      ''' Integrativo True next to an ID 5 line with False is appended as a second line.
      ''' </summary>
      Public Sub Add(ByVal OrdArt As StrOrdArticolo)
         Dim i As Short
         If _OrdArticoli Is Nothing Then
            ReDim _OrdArticoli(0)
        Else
            For i = 0 To _OrdArticoli.Length - 1
               If _OrdArticoli(i).ID = OrdArt.ID And OrdArt.Integrativo = _OrdArticoli(i).Integrativo Then
                  _OrdArticoli(i) = OrdArt
                  Exit Sub
               End If

            Next
            ReDim Preserve _OrdArticoli(_OrdArticoli.Length)
        End If
        _OrdArticoli(_OrdArticoli.Length - 1) = OrdArt
      End Sub

      ''' <summary>
      ''' Indexes past the end are ignored. Otherwise the remaining lines are copied, in order, into
      ''' an array one element shorter.
      ''' </summary>
      Public Sub Del(ByVal Index As Short)
         If Index > _OrdArticoli.Length - 1 Then Exit Sub

         Dim tmpOrd(_OrdArticoli.Length - 2) As StrOrdArticolo
            Dim j As Short = 0
            Dim articolo As StrOrdArticolo
         For i As Short = 0 To _OrdArticoli.Length - 1
            If Not i = Index Then
               articolo = _OrdArticoli(i)
               tmpOrd(j) = articolo
               j = j + 1
            End If

         Next

         _OrdArticoli = tmpOrd

      End Sub

      ''' <summary>
      ''' Lines are matched by ID only, ignoring Integrativo, so every line of the article goes. The
      ''' new array is trimmed to the lines kept; the ID must be present.
      ''' </summary>
      Public Sub Del(ByVal OrdArt As StrOrdArticolo)
         ' With lines of IDs 3, 5, 5, 8 and ID 5 given, the temporary array has 3 slots, j ends at
         ' 2, and the trim leaves IDs 3 and 8.
         Dim tmpOrd(_OrdArticoli.Length - 2) As StrOrdArticolo
         Dim j As Short = 0
         Dim articolo As StrOrdArticolo
         For i As Short = 0 To _OrdArticoli.Length - 1
            If _OrdArticoli(i).ID <> OrdArt.ID Then
               articolo = _OrdArticoli(i)
               tmpOrd(j) = articolo
               j = j + 1
            End If

         Next

         ReDim Preserve tmpOrd(j - 1)
         _OrdArticoli = tmpOrd
      End Sub
      Public Sub Clear()
         ' After this, Count returns 0 and Add starts a fresh one-element array.
         _OrdArticoli = Nothing
      End Sub
      Public Class SortArrayDescrizione
         Implements System.Collections.Generic.IComparer(Of StrOrdArticolo)
         Public Function Compare(ByVal x As StrOrdArticolo, ByVal y As StrOrdArticolo) As Integer Implements System.Collections.Generic.IComparer(Of StrOrdArticolo).Compare
            ' Uses VB string operators, so the order follows the file's Option Compare setting,
            ' and equal descriptions compare as 0.
            If x.Descrizione > y.Descrizione Then
               Return 1
            ElseIf x.Descrizione < y.Descrizione Then
               Return -1
            Else
               Return 0
            End If
         End Function
      End Class




   End Class

   Partial Public Class clsOrdArticoliTabacchi

      ''' <summary>
      ''' Line array shared by the methods. It is Nothing until it is loaded or added to.
      ''' </summary>
      Private _OrdArticoli() As StrOrdArticolo
      Private _Count As Integer = 0
      ''' <summary>
      ''' By default the reference date is midnight seven days before the object is created.
      ''' </summary>
      Private _dataConsumo As Date = Date.Now.AddDays(-7).Date
      Private _IDCatego As Integer = 1
      Private DTArticoli As DataTable

      ''' <summary>
      ''' Sets the category and reference date used by the loading queries.
      ''' </summary>
      Public Sub New(ByVal IDCatego As Integer, ByVal dataConsumo As Date)
         _IDCatego = IDCatego
         _dataConsumo = dataConsumo
      End Sub

      Public Sub New()
      End Sub

      ''' <summary>
      ''' Reloads the lines of a saved order given by IDOrdine, keeping the stored Ordine and
      ''' Integrativo values. Rows whose Rapporto is null are dropped, and a warning box is shown
      ''' for each one.
      ''' </summary>
      Public Sub CaricaArticoli(ByVal IDOrdine As Integer)
         Dim row As DataRow
         Dim RIsArticoli As DataTable
      Dim qForn As QueryGest
      Dim ArtInv As Boolean

      qForn = New QueryGest("Ordini_Open")
       qForn.Item(0).Valore = IDOrdine
      RIsArticoli = qForn.Dtable

      ReDim _OrdArticoli(RIsArticoli.Rows.Count - 1)

      Dim gestArt As New RoutForm.ClsGestTabacos

        'Carica sulla GRIGLIA gli articoli che debbono essere ORDINATI
        Dim Articolo As StrOrdArticolo
        Dim Scorta As StrScorta
        ' Setting the structure to Nothing clears every field before the loop.
        Articolo = Nothing
        Dim i As Short = 0
        For Each row In RIsArticoli.Rows
            With Articolo
               .ID = row("IDArt")
               .Codice = row("Codice").ToString.Trim
               .Descrizione = row("Descrizione").ToString.Trim
               If row("quantita") Is DBNull.Value Then
                  .Quantita = 0
               Else
                  .Quantita = CDbl(row("quantita"))
               End If
               .Prezzo = CDbl(row("Prezzo"))
               If row("Confezione") Is DBNull.Value Then
                  .Confezione = 1
               Else
                  .Confezione = CDbl(row("Confezione"))
               End If

               .Integrativo = CBool(row("Integrativo"))

               ''------caricamento scorta--------

               ArtInv = False
               If row("Rapporto") Is DBNull.Value Then
                  MsgBox("Attenzione, alcuni articoli, inseriti nel documento sono stati rimossi, e non saranno pertanto inseriti!", MsgBoxStyle.Exclamation)
                  ''controllo se gestito nella corrispondenza di tabacchi, se non lo è allora è un art normale e non va caricato
                  ArtInv = True
               Else
                  .Rapporto = CDbl(row("Rapporto"))
                  .Consumi = 0
                  .Ordine = CDbl(row("Ordine"))

                  Scorta.CSettimanale = NullNum(row("CSettimanale"), 0)
                  Scorta.BSettimanale = NullNum(row("BiSettimanale"), 0)
                  Scorta.Mensile = NullNum(row("Mensile"), 0)
                  Scorta.Bimestrale = NullNum(row("Bimestrale"), 0)
                  Scorta.Trimestrale = NullNum(row("Trimestrale"), 0)
                  Scorta.Quadrimestrale = NullNum(row("Quadrimestrale"), 0)
                  Scorta.Annuale = NullNum(row("Annuale"), 0)
                  Scorta.Giorni = NullNum(row("Giorni"), 0)

                  Scorta.RiordConsumo = NullNum(row("RiordConsumo"), 0)
                  Scorta.RiordConsSM = NullNum(row("RiordConsSM"), 0)
                  Scorta.Riordmax = NullNum(row("Riordmax"), 0)
                  Scorta.RiordNone = NullNum(row("RiordNone"), 0)
                  Scorta.RMaxScortaMin = NullNum(row("RiordScortaMinima"), 0)
                  Scorta.RMaxScortaMax = NullNum(row("RiordScortaMax"), 0)
                  Scorta.ScortaMinima = NullNum(row("ScortaMinima"), 0)
                  .Scorta = Scorta
               End If

               ' Kept lines are packed from index 0 and i counts them, so dropped rows leave no
               ' gaps.
               If Not ArtInv Then
                  _OrdArticoli(i) = Articolo

                     i += 1
               End If

            End With

      Next
      ' The array was sized for all rows, so it is trimmed to the i lines kept. If every row was
      ' dropped, it becomes empty.
      If _OrdArticoli.Length > i Then
         ReDim Preserve _OrdArticoli(i - 1)
      End If
      _Count = i

   End Sub

   ''' <summary>
   ''' Array.Sort reorders in place, so positions used with Item or Del(Index) change after sorting.
   ''' </summary>
   Public Sub sort()
      Array.Sort(_OrdArticoli, New SortArrayDescrizioneTabacchi)

   End Sub
   Public Sub sort(ByVal colonna As clsOrdArticoliTabacchi.Type_OrdArt)
      Array.Sort(_OrdArticoli, New SortArrayDescrizioneTabacchi(colonna))
   End Sub

End Class

End Class
