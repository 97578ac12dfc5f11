''' <summary>
''' Holds the purchase prices and the sale prices of one article, with sale prices kept one per
''' price list. The constructor that takes an article ID loads both through QueryGest queries.
''' Purchase prices are only read, while sale prices can be added, changed, removed and saved.
''' Save_PrzV compares the in-memory sale prices with the table loaded last, keyed on IDListino and
''' article, to delete, update or insert rows of PrzVendita. It then re-queries that table, so the
''' next save compares against what the database holds.
''' </summary>
Public Class Prezzi

    Private _IDArt As Integer
    Private _PrzAcquisto() As _PrzA
    ''' <summary>
    ''' This is passed as the first parameter of the PrezziAcquisto query, ahead of the article ID.
    ''' </summary>
    Private _NumResultPrzA As Short = 3
    Private _PrzVendita() As _PrzV
    Private DtPrzA As DataTable
    ''' <summary>
    ''' These are the tables from the last load. Save_PrzV compares the sale prices with DtPrzV to
    ''' choose between deletes, updates and inserts.
    ''' </summary>
    Private DtPrzV As DataTable

    Public Property IDArt() As Integer
        Get
            Return Me._IDArt
        End Get
        Set(ByVal Value As Integer)
            Me._IDArt = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads sale prices before purchase prices. With ID 0, both loads are skipped.
    ''' </summary>
    Public Sub New(ByVal IDArticolo As Integer)

        Me._IDArt = IDArticolo
        Carica_PrezziVendita()
        Carica_PrezziAcquisto()

    End Sub

    Public Sub New()

        ' Nothing for an Integer is 0, so both loaders exit until IDArt is set.
        Me._IDArt = Nothing

    End Sub

    Public Sub Carica_PrezziAcquisto()
        If Me._IDArt = Nothing Then Exit Sub


        Dim Pa As New QueryGest("PrezziAcquisto")
        Pa(0).Valore = Me._NumResultPrzA
        Pa(1).Valore = Me._IDArt

        DtPrzA = Pa.Dtable

        ' With no rows, the current array is left untouched.
        If DtPrzA.Rows.Count = 0 Then Exit Sub

        ReDim Me._PrzAcquisto(DtPrzA.Rows.Count - 1)

        Dim r As DataRow
        Dim Pi As _PrzA
        Dim Idx As Short = 0

        For Each r In DtPrzA.Rows
            Pi = New _PrzA

            With Pi
                ' A missing supplier name becomes an empty string.
                If Not r("RagioneSoc") Is DBNull.Value Then
                    .Fornitore = CStr(r("RagioneSoc"))
                Else
                    .Fornitore = ""
                End If
                .IDArt = Me._IDArt
                .IDFornitore = CInt(r("IDFornitore"))
                .PrezzoAcquisto = CDec(r("Prezzo"))
            End With

            Me._PrzAcquisto(Idx) = Pi
            Idx = Idx + 1
        Next

    End Sub


    ''' <summary>
    ''' Drops every entry whose price and IDListino both match. For example, removing (list 2,
    ''' 12.00) from (list 1, 10.00), (list 2, 12.00) leaves one entry, while removing (list 2,
    ''' 11.00) leaves both.
    ''' </summary>
    Public Sub Remove_PrzV(ByVal PrezzoVendita As _PrzV)

        Dim y As Short
        y = 0
        ' The scratch array has 101 slots. The ReDim below trims it to the y entries kept, so
        ' removing the only entry leaves an empty array.
        Dim tmpPriVen(100) As _PrzV

        Dim Primo As Short
        For Primo = 0 To Me._PrzVendita.Length - 1

            If PrezzoVendita.PrezzoVendita = Me._PrzVendita(Primo).PrezzoVendita And _
               PrezzoVendita.IDListino = Me._PrzVendita(Primo).IDListino Then
            Else
                tmpPriVen(y) = Me._PrzVendita(Primo)
                y = y + 1
            End If
        Next

        ReDim Preserve tmpPriVen(y - 1)
        Me._PrzVendita = tmpPriVen
    End Sub

    ''' <summary>
    ''' With no As clause, the count is returned as Object, which is why Save_PrzV wraps it in CInt.
    ''' Nothing counts as 0.
    ''' </summary>
    Public Function Count_PrzV()
        If Me._PrzVendita Is Nothing Then Return 0
        Return Me._PrzVendita.Length
    End Function

    Public Function Count_PrzA()
        If Me._PrzAcquisto Is Nothing Then Return 0
        Return Me._PrzAcquisto.Length
    End Function

    ''' <summary>
    ''' When no sale prices exist, this returns Nothing and leaves the array unset. An index past
    ''' the end returns the last entry.
    ''' </summary>
    Public Function Item_PrzV(ByVal index As Short) As _PrzV

        'Se il prezzo di vendita è nothing restituisce nothing.
        If Me._PrzVendita Is Nothing Then Return Nothing


        If index > Me._PrzVendita.Length - 1 Then index = Me._PrzVendita.Length - 1

        Return Me._PrzVendita(index)
    End Function

    ''' <summary>
    ''' An index past the end is clamped to the last purchase price, as in Item_PrzV.
    ''' </summary>
    Public Function Item_PrzA(ByVal Index As Short) As _PrzA

        If Index > Me._PrzAcquisto.Length - 1 Then Index = Me._PrzAcquisto.Length - 1

        Return Me._PrzAcquisto(Index)
    End Function

    ''' <summary>
    ''' Both accessors return the internal arrays themselves, or Nothing when nothing has been
    ''' loaded or added.
    ''' </summary>
    Public Function PrezziAcquisto() As _PrzA()

        Return Me._PrzAcquisto
    End Function

    Public Function PrezziVendita() As _PrzV()

        Return Me._PrzVendita
    End Function

    ''' <summary>
    ''' After this, Save_PrzV with a loaded table finds no entry for any stored list and deletes
    ''' them all for this article.
    ''' </summary>
    Public Sub Clear_PrzV()
        Me._PrzVendita = Nothing
    End Sub


    ''' <summary>
    ''' Matches by list name, not by IDListino. For example, with list A at 10.00, adding list A at
    ''' 11.00 changes that entry's price and markup in place, while adding list B appends a new
    ''' entry.
    ''' </summary>
    Public Sub Add_PrzV(ByVal PrezzoVendita As _PrzV)

        Dim PrezziVend() As _PrzV
        If Not Me._PrzVendita Is Nothing Then
            PrezziVend = Me._PrzVendita

            Dim Primo As Short = 0
            Dim Trovato As Boolean = False
            Dim x As _PrzV
            For Each x In Me._PrzVendita

                ' Every entry with that name is updated. Because x is the stored object, its IDs
                ' stay as they were.
                If x.Listino = PrezzoVendita.Listino Then

                    x.PrezzoVendita = PrezzoVendita.PrezzoVendita
                    x.Ricarico = PrezzoVendita.Ricarico
                    PrezziVend(Primo) = x
                    Trovato = True
                Else
                    PrezziVend(Primo) = x
                End If
                Primo = Primo + 1
            Next

            Me._PrzVendita = PrezziVend
            If Trovato Then Exit Sub

        End If

        ' An empty array, such as one left by Remove_PrzV, is reset to one slot. Otherwise the
        ' array grows by one, and the new price fills the last slot.
        If Me._PrzVendita Is Nothing OrElse Me._PrzVendita.Length = 0 Then

            ReDim Me._PrzVendita(0)
        Else
            If Me._PrzVendita.Length > 0 Then
                ReDim Preserve Me._PrzVendita(Me._PrzVendita.Length)
            End If
        End If

        Me._PrzVendita(Me._PrzVendita.Length - 1) = PrezzoVendita
    End Sub


    Public Sub Carica_PrezziVendita()
        ' Exits for article 0. With no rows, the current array is left unchanged.
        If Me._IDArt = 0 Then Exit Sub

        Dim Idx As Short = 0
        Dim Pv As New QueryGest("PrezziVendita")

        Pv(0).Valore = Me._IDArt
        ' DtPrzV is kept for Save_PrzV. List names are trimmed as they are read.
        DtPrzV = Pv.Dtable

        If DtPrzV.Rows.Count = 0 Then Exit Sub

        ReDim Me._PrzVendita(DtPrzV.Rows.Count - 1)

        Dim Prz As _PrzV
        Dim r As DataRow
        Idx = 0
        For Each r In DtPrzV.Rows
            Prz = New _PrzV
            With Prz
                .ID = CInt(r("ID"))
                .IDArt = Me._IDArt
                .IDListino = CInt(r("IDListino"))
                .Listino = r("Listino").ToString.Trim
                .PrezzoVendita = CDec(r("PrzVendita"))
                .Ricarico = CDec(r("ricarico"))
            End With
            Me._PrzVendita(Idx) = Prz
            Idx = Idx + 1
        Next
    End Sub

    ''' <summary>
    ''' For example, stored rows for list 1 at 10 and list 2 at 12, against entries for list 1 at 11
    ''' and list 3 at 9, delete list 2, update list 1 and insert list 3.
    ''' </summary>
    Public Sub Save_PrzV()

        'Controllo
        If DtPrzV Is Nothing = False Then
            Dim r As DataRow
            Dim L As Integer = 0
            Dim Trovato As Boolean = False
            Dim PVDB() As PV
            Dim Idx As Short = 0

            ' PVDB holds the stored price of each list that is kept. Idx counts those lists, so
            ' only its first Idx slots are filled.
            ReDim PVDB(DtPrzV.Rows.Count - 1)

            For Each r In DtPrzV.Rows
                L = CInt(r("IDListino"))
                Trovato = False

                Dim Primo As Short
                For Primo = 0 To CInt(Count_PrzV()) - 1
                    If Me._PrzVendita(Primo).IDListino = L Then
                        Trovato = True
                        Exit For
                    End If
                Next

                If Trovato = False Then
                    ' A stored list that no entry refers to is deleted for this article.
                    Generale.Dbase.SQLDelRecord("PrzVendita", "IDListino = " & CStr(L) & " and IDArt = " & CStr(Me._IDArt))
                Else
                    PVDB(Idx).Prezzo = CDbl(r("PrzVendita"))
                    PVDB(Idx).IDlistino = CInt(r("IDListino"))
                    Idx = Idx + 1
                End If
            Next

            'Aggiornamento dati 
            Dim j As Short
            For j = 0 To CInt(Count_PrzV()) - 1
                Trovato = False
                Dim Primo As Short
                For Primo = 0 To Idx - 1
                    If PVDB(Primo).IDlistino = Me._PrzVendita(j).IDListino Then
                        Trovato = True
                        ' Only a price change triggers the update. A changed markup with the same
                        ' price is not written.
                        If PVDB(Primo).Prezzo <> CDbl(Me._PrzVendita(j).PrezzoVendita) Then
                            Generale.Dbase.SQLField("PrzVendita") = Me._PrzVendita(j).PrezzoVendita
                            Generale.Dbase.SQLField("Ricarico") = Me._PrzVendita(j).Ricarico
                            Generale.Dbase.SQLUpdateRecord("PrzVendita", "IDListino = " & Me._PrzVendita(j).IDListino & " and IDArt = " & Me._IDArt)
                        End If
                        Exit For
                    End If
                Next
                ' A list with no stored row is inserted, taking this object's article ID if the
                ' entry has none.
                If Trovato = False Then
                    Generale.Dbase.SQLField("PrzVendita") = Me._PrzVendita(j).PrezzoVendita
                    Generale.Dbase.SQLField("Ricarico") = Me._PrzVendita(j).Ricarico

                    If Me._PrzVendita(j).IDArt = Nothing Then Me._PrzVendita(j).IDArt = Me._IDArt

                    Generale.Dbase.SQLField("IDArt") = Me._PrzVendita(j).IDArt
                    Generale.Dbase.SQLField("IDListino") = Me._PrzVendita(j).IDListino
                    Generale.Dbase.SQLAddrecord("PrzVendita")
                End If
            Next

        Else
            'Inserimento di tutto
            Dim Primo As Short

            ' With no table loaded, every entry is inserted as new.
            For Primo = 0 To CInt(Count_PrzV()) - 1


                Generale.Dbase.SQLField("PrzVendita") = Me._PrzVendita(Primo).PrezzoVendita
                Generale.Dbase.SQLField("Ricarico") = Me._PrzVendita(Primo).Ricarico

                If Me._PrzVendita(Primo).IDArt = Nothing Then Me._PrzVendita(Primo).IDArt = Me._IDArt

                Generale.Dbase.SQLField("IDArt") = Me._PrzVendita(Primo).IDArt
                Generale.Dbase.SQLField("IDListino") = Me._PrzVendita(Primo).IDListino
                Generale.Dbase.SQLAddrecord("PrzVendita")
            Next
        End If
        ' The re-query updates DtPrzV only. The sale price array is not reloaded, so its entries
        ' keep the IDs they had.
        Dim PvAgg As New QueryGest("PrezziVendita")
        PvAgg(0).Valore = Me._IDArt
        DtPrzV = PvAgg.Dtable
    End Sub

    ''' <summary>
    ''' Snapshot of a stored row's list and price, taken before the update pass.
    ''' </summary>
    Private Structure PV
        Public Prezzo As Double
        Public IDlistino As Integer
    End Structure

    ''' <summary>
    ''' Purchase price of the article from one supplier, filled only by Carica_PrezziAcquisto.
    ''' </summary>
    Public Class _PrzA
        Private _IDArt As Integer
        Private _PrezzoAcquisto As Decimal
        Private _Fornitore As String
        Private _IDFornitore As Integer

        Public Property IDArt() As Integer
            Get
                IDArt = _IDArt
            End Get
            Set(ByVal value As Integer)
                _IDArt = value
            End Set
        End Property

        Public Property PrezzoAcquisto() As Decimal
            Get
                PrezzoAcquisto = _PrezzoAcquisto
            End Get
            Set(ByVal value As Decimal)
                _PrezzoAcquisto = value
            End Set
        End Property

        Public Property Fornitore() As String
            Get
                Fornitore = _Fornitore
            End Get
            Set(ByVal value As String)
                _Fornitore = value
            End Set

        End Property

        Public Property IDFornitore() As Integer
            Get
                IDFornitore = _IDFornitore
            End Get
            Set(ByVal value As Integer)
                _IDFornitore = value
            End Set
        End Property


    End Class

    ''' <summary>
    ''' Sale price of the article on one price list. ID is filled when loading, but saving keys on
    ''' IDListino and article instead.
    ''' </summary>
    Public Class _PrzV

        Private _IDListino As Integer
        Private _Listino As String
        Private _ricarico As Decimal
        Private _PrezzoVendita As Decimal
        Private _IDArt As Integer
        Private _ID As Integer

        Public Property ID() As Integer

            Get
                ID = _ID

            End Get
            Set(ByVal value As Integer)
                _ID = value

            End Set
        End Property

        Public Property IDListino() As Integer

            Get
                IDListino = _IDListino

            End Get
            Set(ByVal value As Integer)
                _IDListino = value

            End Set
        End Property


        Public Property Listino() As String
            Get
                Listino = _Listino
            End Get
            Set(ByVal value As String)
                _Listino = value
            End Set
        End Property


        Public Property Ricarico() As Decimal
            Get
                Ricarico = _ricarico
            End Get
            Set(ByVal value As Decimal)
                _ricarico = value
            End Set
        End Property

        Public Property PrezzoVendita() As Decimal
            Get
                PrezzoVendita = _PrezzoVendita
            End Get
            Set(ByVal value As Decimal)
                _PrezzoVendita = value
            End Set
        End Property

        Public Property IDArt() As Integer
            Get
                IDArt = _IDArt
            End Get
            Set(ByVal value As Integer)
                _IDArt = value
            End Set
        End Property

    End Class


End Class
