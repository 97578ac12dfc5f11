' Holds two price lists for one article. Purchase prices by supplier are loaded from the
' PrezziAcquisto query and only read. Sales prices per price list are loaded from the
' PrezziVendita query, edited in memory and written back by Save_PrzV. The sales DataTable from
' the last load is the snapshot Save_PrzV compares against, matching rows by price-list ID: lists
' that have disappeared are deleted, changed prices are updated and new lists are inserted.
' Without a loaded snapshot, every entry is inserted.
Option Strict Off
Option Explicit On

Public Class Prezzi

	Public Class _PrzA
		Private _IDArt As Integer
		Private _PrezzoAcquisto As Decimal
		Private _Fornitore As String
		Private _IDFornitore As Integer

		Public Property IDArt() As Integer
			Get
				Return _IDArt
			End Get
			Set(ByVal value As Integer)
				_IDArt = value
			End Set
		End Property

		Public Property PrezzoAcquisto() As Decimal
			Get
				Return _PrezzoAcquisto
			End Get
			Set(ByVal value As Decimal)
				_PrezzoAcquisto = value
			End Set
		End Property

		Public Property Fornitore() As String
			Get
				Return _Fornitore
			End Get
			Set(ByVal value As String)
				_Fornitore = value
			End Set
		End Property

		Public Property IDFornitore() As Integer
			Get
				Return _IDFornitore
			End Get
			Set(ByVal value As Integer)
				_IDFornitore = value
			End Set
		End Property
	End Class

	Public Class _PrzV
		Private _IDListino As Integer
		Private _Listino As String
		Private _ricarico As Decimal
		Private _PrezzoVendita As Decimal
		Private _IDArt As Integer
		Private _ID As Integer

		Public Property ID() As Integer
			Get
				Return _ID
			End Get
			Set(ByVal value As Integer)
				_ID = value
			End Set
		End Property

		Public Property IDListino() As Integer
			Get
				Return _IDListino
			End Get
			Set(ByVal value As Integer)
				_IDListino = value
			End Set
		End Property

		Public Property Listino() As String
			Get
				Return _Listino
			End Get
			Set(ByVal value As String)
				_Listino = value
			End Set
		End Property

		Public Property Ricarico() As Decimal
			Get
				Return _ricarico
			End Get
			Set(ByVal value As Decimal)
				_ricarico = value
			End Set
		End Property

		Public Property PrezzoVendita() As Decimal
			Get
				Return _PrezzoVendita
			End Get
			Set(ByVal value As Decimal)
				_PrezzoVendita = value
			End Set
		End Property

		Public Property IDArt() As Integer
			Get
				Return _IDArt
			End Get
			Set(ByVal value As Integer)
				_IDArt = value
			End Set
		End Property
	End Class

	Private _IDArt As Integer
	Private _PrzAcquisto() As _PrzA
	''' <summary>
	''' Passed as the first parameter of the PrezziAcquisto query, before the article ID.
	''' </summary>
	Private _NumResultPrzA As Short = 3
	Private _PrzVendita() As _PrzV

	Private DtPrzA As DataTable
	Private DtPrzV As DataTable


	Public Property IDArt() As Integer
		Get
			IDArt = _IDArt
		End Get
		Set(ByVal Value As Integer)
			_IDArt = Value
		End Set
	End Property

#Region "Data"
    ''' <summary>
    ''' Loads both lists. With article ID 0 both loaders exit and the arrays stay Nothing.
    ''' </summary>
    Public Sub New(ByVal IDArticolo As Integer)
        Me._IDArt = IDArticolo
        Carica_PrezziVendita()
        Carica_PrezziAcquisto()
    End Sub

#End Region

    Public Sub New()
        _IDArt = 0
    End Sub

    ''' <summary>
    ''' With no rows the existing array is kept. A null supplier name becomes an empty string.
    ''' </summary>
    Public Sub Carica_PrezziAcquisto()
        If Me._IDArt = 0 Then Exit Sub

        Dim q As New QueryGest("PrezziAcquisto")
        q.Item(0).Valore = _NumResultPrzA
        q.Item(1).Valore = Me._IDArt

        DtPrzA = q.Dtable

        If DtPrzA.Rows.Count = 0 Then Exit Sub

        ReDim _PrzAcquisto(DtPrzA.Rows.Count - 1)
        Dim i As Short = 0

        For Each r As DataRow In DtPrzA.Rows
            Dim p As New _PrzA
            With p
                If r("RagioneSoc") IsNot DBNull.Value Then .Fornitore = r("RagioneSoc") Else .Fornitore = ""
                .IDArt = _IDArt
                .IDFornitore = r("IDFornitore")
                .PrezzoAcquisto = r("Prezzo")
            End With
            _PrzAcquisto(i) = p
            i = i + 1
        Next

    End Sub


    'Metodi
    Public Sub Remove_PrzV(ByVal PrezzoVendita As _PrzV)
        'Articolo uso di dx (singolo articolo)
        Dim j As Short = 0, TmpPrzV(100) As _PrzV
        ' Keeps every entry that does not match both the price and the price-list ID of the
        ' argument, so all such duplicates are removed at once. The result is trimmed to the kept
        ' count, which gives an empty array if none remain.
        For i As Short = 0 To _PrzVendita.Length - 1
            If PrezzoVendita.PrezzoVendita = _PrzVendita(i).PrezzoVendita And PrezzoVendita.IDListino = _PrzVendita(i).IDListino Then
            Else
                TmpPrzV(j) = _PrzVendita(i)
                j = j + 1
            End If
        Next

        ReDim Preserve TmpPrzV(j - 1)

        _PrzVendita = TmpPrzV
    End Sub

    Public Function Count_PrzV()
        If _PrzVendita Is Nothing Then
            Return 0
        Else
            Return (_PrzVendita.Length)
        End If
    End Function
    Public Function Count_PrzA()
        If _PrzAcquisto Is Nothing Then
            Return 0
        Else
            Return (_PrzAcquisto.Length)
        End If
    End Function

    ''' <summary>
    ''' With no sales prices, this creates a one-slot array holding Nothing and returns Nothing;
    ''' Add_PrzV recognises that placeholder and discards it. An index past the end is clamped to
    ''' the last entry.
    ''' </summary>
    Public Function Item_PrzV(ByVal index As Short) As _PrzV

        If _PrzVendita Is Nothing Then
            ReDim _PrzVendita(0)
        End If

        If index > (_PrzVendita.Length - 1) Then index = _PrzVendita.Length - 1
        Return _PrzVendita(index)
    End Function

    ''' <summary>
    ''' Clamps an index past the end to the last purchase price.
    ''' </summary>
    Public Function Item_PrzA(ByVal Index As Short) As _PrzA
        If Index > (_PrzAcquisto.Length - 1) Then Index = _PrzAcquisto.Length - 1

        Return _PrzAcquisto(Index)
    End Function

    ''' <summary>
    ''' Both array getters return the internal arrays, so edits made through them reach this object.
    ''' </summary>
    Public Function PrezziAcquisto() As _PrzA()
        Return Me._PrzAcquisto
    End Function

    Public Function PrezziVendita() As _PrzV()
        Return Me._PrzVendita
    End Function

    Public Sub Clear_PrzV()
        _PrzVendita = Nothing
    End Sub


    ''' <summary>
    ''' Adds or updates a sales price keyed by the price-list name, not its ID. An entry with the
    ''' same Listino gets the new price and mark-up in place, and nothing is appended; otherwise the
    ''' array grows by one. Example: with entries for lists A and B, adding B at 12.50 changes B's
    ''' price, while adding C gives three entries.
    ''' </summary>
    Public Sub Add_PrzV(ByVal PrezzoVendita As _PrzV)
        ' Drops the one-Nothing placeholder left by Item_PrzV so it is not kept as a real entry.
        If _PrzVendita IsNot Nothing AndAlso _PrzVendita.Length = 1 AndAlso _PrzVendita(0) Is Nothing Then _PrzVendita = Nothing
        If _PrzVendita IsNot Nothing Then
        Dim NewPrzV() As _PrzV = _PrzVendita
        Dim i As Short = 0
        Dim esiste As Boolean = False

        For Each r2 As _PrzV In _PrzVendita
            If r2.Listino = PrezzoVendita.Listino Then

                r2.PrezzoVendita = PrezzoVendita.PrezzoVendita
                r2.Ricarico = PrezzoVendita.Ricarico

                NewPrzV(i) = r2
                esiste = True
            Else
                NewPrzV(i) = r2
            End If
            i = i + 1
        Next

        _PrzVendita = NewPrzV

        If esiste Then Exit Sub
        End If

        If _PrzVendita Is Nothing Then
            ReDim _PrzVendita(0)
        Else
            ReDim Preserve Me._PrzVendita(_PrzVendita.Length)
        End If

        _PrzVendita(_PrzVendita.Length - 1) = PrezzoVendita
    End Sub

    'carica prezzi vendita
    Public Sub Carica_PrezziVendita()
        If _IDArt = 0 Then Exit Sub

        Dim Dx As Short = 0
        ' The query takes the article ID as its first parameter, and list names are trimmed on
        ' load. With no rows the previous array is kept.
        Dim q As New QueryGest("PrezziVendita")
        q.Item(0).Valore = Me._IDArt

        DtPrzV = q.Dtable

        If DtPrzV.Rows.Count = 0 Then Exit Sub

        ReDim _PrzVendita(DtPrzV.Rows.Count - 1)
        Dx = 0

        For Each r As DataRow In DtPrzV.Rows
            Dim Prod As New _PrzV
            With Prod
                .ID = r("ID")
                .IDArt = _IDArt
                .IDListino = r("IDListino")
                .Listino = r("Listino").ToString.Trim
                .PrezzoVendita = r("PrzVendita")
                .Ricarico = r("ricarico")
            End With
            _PrzVendita(Dx) = Prod
            Dx = Dx + 1
        Next

    End Sub


    ''' <summary>
    ''' Stored price and list ID of a loaded row that still has a matching entry, used to choose
    ''' between update and insert.
    ''' </summary>
    Private Structure PV
        Public Prezzo As Double
        Public IDlistino As Integer
    End Structure

    ''' <summary>
    ''' The first pass walks the loaded rows. A list no longer present in memory is deleted for this
    ''' article, and one still present is copied into tmpPR. When _PrzVendita is Nothing the loop
    ''' bound is -1, so every loaded list is deleted.
    ''' </summary>
    Public Sub Save_PrzV()
        Dim i As Short, j As Short = 0, IdL As Integer = 0, trovato As Boolean = False
        If DtPrzV IsNot Nothing Then
            ' Sized to the loaded row count; j counts the rows copied into it.
            Dim tmpPR(DtPrzV.Rows.Count - 1) As PV

            For Each r As DataRow In DtPrzV.Rows
                IdL = r("IDListino")
                trovato = False
                For h As Short = 0 To If(_PrzVendita Is Nothing, 0, _PrzVendita.Length) - 1
                    If _PrzVendita(h).IDListino = IdL Then
                        trovato = True
                        Exit For
                    End If
                Next
                If Not trovato Then
                    'cancella prezzo di vendita assente
                    Dbase.SQLDelRecord("PrzVendita", "IDListino = " & IdL & " and IDArt = " & _IDArt)
                Else
                    'prezzi caricati se ce ne sono
                    tmpPR(j).Prezzo = r("PrzVendita")
                    tmpPR(j).IDlistino = r("IDListino")
                    j = j + 1
                End If

            Next

            'inserimento prezzi

            'j primo elemento libero del tmp array
            For i = 0 To If(_PrzVendita Is Nothing, 0, _PrzVendita.Length) - 1
                ' A matched list is updated only when the stored price differs from the in-memory
                ' one, so a change to Ricarico alone is not written. Unmatched entries are
                ' inserted, with the article ID filled in when it is missing.
                trovato = False
                For g As Int16 = 0 To j - 1
                    'record già esistente , devo accertarmi che il prezzo sia invariato
                    If tmpPR(g).IDlistino = _PrzVendita(i).IDListino Then
                        trovato = True

                        'se i prezzi sono uguali non lo devo modificare
                        If tmpPR(g).Prezzo = _PrzVendita(i).PrezzoVendita Then Exit For

                        Dbase.SQLField("PrzVendita") = _PrzVendita(i).PrezzoVendita
                        Dbase.SQLField("Ricarico") = _PrzVendita(i).Ricarico

                        Dbase.SQLUpdateRecord("PrzVendita", "IDListino = " & _PrzVendita(i).IDListino & " and IDArt = " & _IDArt)
                        Exit For
                    End If
                Next
                If Not trovato Then
                    Dbase.SQLField("PrzVendita") = _PrzVendita(i).PrezzoVendita
                    Dbase.SQLField("Ricarico") = _PrzVendita(i).Ricarico
                    If _PrzVendita(i).IDArt = 0 Then _PrzVendita(i).IDArt = _IDArt
                    Dbase.SQLField("IDArt") = _PrzVendita(i).IDArt
                    Dbase.SQLField("IDListino") = _PrzVendita(i).IDListino
                    Dbase.SQLAddrecord("PrzVendita")
                End If

            Next
        Else
            ' No snapshot means nothing was loaded, so every entry is inserted as new.
            For i = 0 To If(_PrzVendita Is Nothing, 0, _PrzVendita.Length) - 1
                Dbase.SQLField("PrzVendita") = _PrzVendita(i).PrezzoVendita
                Dbase.SQLField("Ricarico") = _PrzVendita(i).Ricarico
                If _PrzVendita(i).IDArt = 0 Then _PrzVendita(i).IDArt = _IDArt
                Dbase.SQLField("IDArt") = _PrzVendita(i).IDArt
                Dbase.SQLField("IDListino") = _PrzVendita(i).IDListino
                Dbase.SQLAddrecord("PrzVendita")
            Next
        End If
    End Sub
End Class
