' Keeps the barcodes of one article as an in-memory array of _CBarSingle entries, loaded from the
' database through the CodBarList query and written back by save. Each entry is flagged as a
' single item or a pack and carries its own record ID, where 0 means the entry is not yet stored.
' The DataTable kept from the last load is the snapshot that SalvaCodici compares against. Loaded
' rows whose ID no longer appears in the array are deleted, entries with ID 0 are inserted and the
' rest are updated. The codes are then reloaded so that new entries get their IDs.
Option Strict Off
Option Explicit On

Public Class CodBar
    Private _IDArt As Integer = 0
    Private _IDConf As Integer = 0
	''' <summary>
	''' Backing array. It is Nothing until a code is added or loaded, and Clear sets it back to
	''' Nothing.
	''' </summary>
	Private _CodBar() As _CBarSingle
    ''' <summary>
    ''' Rows from the last load, kept so SalvaCodici can tell which stored records have been removed
    ''' from the array.
    ''' </summary>
    Private DtCodBar As DataTable

#Region "Proprieta"

    Public ReadOnly Property Count() As Short
        Get
            ' Reading Length on a Nothing array throws, so an empty collection reports 0 through
            ' the Catch.
            Try
                Count = _CodBar.Length
            Catch ex As Exception
                Count = 0
            End Try
        End Get
    End Property

#End Region

#Region "Constructor"

    Public Sub New()
        _IDArt = 0
    End Sub

    ''' <summary>
    ''' Loads the article's stored codes at once. With ID 0, CaricaCodici does nothing and the
    ''' collection stays empty.
    ''' </summary>
    Public Sub New(ByVal IDArticolo As Integer)
        _IDArt = IDArticolo
        CaricaCodici()
    End Sub


#End Region

#Region "Metodi"

    ''' <summary>
    ''' Adds an entry keyed by its pack ID. It is ignored if a code with the same trimmed text
    ''' already belongs to a pack (IDConfezione not 0). Otherwise every existing entry with the same
    ''' IDConfezione takes the new code and nothing is appended; the entry is appended only when
    ''' none matches. Example: with entries for IDConfezione 5 and 7, adding IDConfezione 7 with
    ''' code X rewrites the code of the second entry, while adding IDConfezione 9 gives three
    ''' entries.
    ''' </summary>
    Public Sub Add(ByVal CodBarSingle As _CBarSingle)
        Dim TmpCodBar() As _CBarSingle
        If _CodBar Is Nothing Then
            ReDim TmpCodBar(0)
            TmpCodBar(0) = CodBarSingle
            _CodBar = TmpCodBar
            Exit Sub
        End If
        Dim NewCodBar() As _CBarSingle
        Dim Dx As Short, MP As Boolean

        'Articolo sono di dx (singolo articolo)
        For Each z As _CBarSingle In _CodBar
            If z.CodiceBarre.Trim = CodBarSingle.CodiceBarre.Trim And z.IDConfezione <> 0 Then Exit Sub
        Next

        'Modifica quantità, codici a barre doppioni
        TmpCodBar = _CodBar
        Dx = 0
        MP = False
        ' _CBarSingle is a class, so assigning CodiceBarre changes the stored entry itself, and
        ' TmpCodBar refers to the same array as _CodBar, so the copy loop rewrites the same slots.
        For Each CB As _CBarSingle In _CodBar
            If CB.IDConfezione = CodBarSingle.IDConfezione Then
                CB.CodiceBarre = CodBarSingle.CodiceBarre
                MP = True
            End If
            TmpCodBar(Dx) = CB
            Dx = Dx + 1
        Next

        If MP Then
            _CodBar = TmpCodBar
            Exit Sub
        End If

		' ReDim with the old length as upper bound leaves one spare slot at the end for the new
		' entry.
		ReDim NewCodBar(TmpCodBar.Length)
		Dim i As Short
		For i = 0 To TmpCodBar.Length - 1
			NewCodBar(i) = TmpCodBar(i)
        Next

		NewCodBar(TmpCodBar.Length) = CodBarSingle
		_CodBar = NewCodBar
	End Sub

	''' <summary>
	''' Sets the code of the first entry of the given kind and leaves the others untouched; any
	''' value other than Singolo counts as a pack. If no entry of that kind exists, nothing changes.
	''' On an empty collection it creates one entry with only the code and kind set, so its IDs stay
	''' 0 and save inserts it.
	''' </summary>
	Public Sub AddAggio(ByVal Codbar As String, ByVal confezione As TypeCod)
		Dim Conf As Boolean = False
		If confezione = TypeCod.Singolo Then
			Conf = False
		Else
			Conf = True
		End If
		If _CodBar IsNot Nothing Then
            Dim I As Short
			For I = 0 To _CodBar.Length - 1
				If _CodBar(I).Confezione = Conf Then
					_CodBar(I).CodiceBarre = Codbar
					Exit For
				End If
			Next
		Else
			ReDim _CodBar(0)
			Dim NuovoCodBar As New _CBarSingle
			NuovoCodBar.CodiceBarre = Codbar
			NuovoCodBar.Confezione = Conf
			_CodBar(0) = NuovoCodBar
        End If
    End Sub

	''' <summary>
	''' Adds a code of the given kind for the current article. A code equal to an existing trimmed
	''' code is ignored; the argument itself is not trimmed before the comparison.
	''' </summary>
	Public Sub Add(ByVal Codbar As String, ByVal confezione As TypeCod)
		Dim TmpCodBar() As _CBarSingle
		Dim NewTmpCodBar() As _CBarSingle
		Dim CodBar1 As New _CBarSingle
		With CodBar1
			.CodiceBarre = Codbar
			If confezione = TypeCod.Confezione Then
				.Confezione = True
			Else
				.Confezione = False
            End If
            .IDArticolo = _IDArt
            .IDConfezione = _IDConf
        End With
        If _CodBar Is Nothing Then
            'InitCodBar
            ReDim TmpCodBar(0)
            TmpCodBar(0) = CodBar1

            _CodBar = TmpCodBar
            Exit Sub
        End If
        'Controllo codici a barre doppi
        For Each z As _CBarSingle In _CodBar
            If z.CodiceBarre.Trim = Codbar Then
                Exit Sub
            End If
        Next

        'doppioni gestiti
        TmpCodBar = _CodBar
        'Rivedo metodo di rimozione duplicati 04/07/2006
        ReDim NewTmpCodBar(TmpCodBar.Length)
        ' NewTmpCodBar has one slot more than the old array, which is room for every kept entry
        ' plus the new one. Dx counts the kept entries.
        Dim Dx As Short = 0
        For i As Short = 0 To TmpCodBar.Length - 1
            'se codice a barre non inserito, confezione = true e quantita = 1, non inserisco codice
            If TmpCodBar(i).CodiceBarre = "" And _
                TmpCodBar(i).Confezione = True And _
                TmpCodBar(i).ConfezioneNum = 1 Then
                ' Entries of this shape are left out of the rebuilt array, so on save their stored
                ' records are deleted. Within this class only CaricaCodici sets ConfezioneNum, so
                ' entries built in memory keep 0 and are not dropped by this test.
                Continue For
            End If


            'Se il cod bar è vuoto lo è anche quello della conf ed il codice è da singolo allora risettato a quest ultimo 04/07/2006
            If TmpCodBar(i).CodiceBarre = "" And _
                confezione = TypeCod.Singolo And _
                TmpCodBar(i).Confezione = False And _
                TmpCodBar(i).ID <> 0 Then
                ' A stored single entry with an empty code is replaced rather than kept. The new
                ' entry takes over its ID, so save updates that record instead of inserting a
                ' second one.
                TmpCodBar(i).CodiceBarre = Codbar
                CodBar1.ID = TmpCodBar(i).ID
                'non mi interessa ricopiare il record , ma modificare quello già presente!!!!!!!!!!!
            Else
                NewTmpCodBar(Dx) = TmpCodBar(i)
                Dx = Dx + 1
            End If
        Next
        NewTmpCodBar(Dx) = CodBar1
        ' Trims the spare slots. Example: with three old entries, one dropped and one replaced, Dx
        ' ends at 1; the new entry goes to slot 1 and the array ends with two entries.
        ReDim Preserve NewTmpCodBar(Dx)
        _CodBar = NewTmpCodBar
    End Sub

    Public Sub remove(ByVal CodBarSingle As _CBarSingle)
        ' The result keeps the entries that do not match the trimmed code. Removing the last
        ' entry leaves an empty array, not Nothing. With no codes loaded there is nothing to remove.
        If _CodBar Is Nothing Then Exit Sub
        Dim TmpCodBar(_CodBar.Length - 1) As _CBarSingle, j As Short = 0

        For i As Short = 0 To _CodBar.Length - 1
            If _CodBar(i).CodiceBarre.Trim <> CodBarSingle.CodiceBarre.Trim Then
                TmpCodBar(j) = _CodBar(i)
                j = j + 1
            End If
        Next
        ReDim Preserve TmpCodBar(j - 1)
        _CodBar = TmpCodBar
    End Sub

    ''' <summary>
    ''' Works like the overload above but matches a plain string. Both sides are trimmed, so " 123 "
    ''' removes "123", and every matching entry is removed, not only the first.
    ''' </summary>
    Public Sub remove(ByVal CodBar As String)
        If _CodBar Is Nothing Then Exit Sub
        Dim TmpCodBar(_CodBar.Length - 1) As _CBarSingle, j As Short = 0

        For i As Short = 0 To _CodBar.Length - 1
            If _CodBar(i).CodiceBarre.Trim <> CodBar.Trim Then
                TmpCodBar(j) = _CodBar(i)
                j = j + 1
            End If
        Next

        ReDim Preserve TmpCodBar(j - 1)
        _CodBar = TmpCodBar
    End Sub

    Public Sub Clear()
        _CodBar = Nothing
    End Sub

    ''' <summary>
    ''' Only an index past the end is clamped, to the last entry. With no codes the result is
    ''' Nothing.
    ''' </summary>
    Public Function Item(ByVal Index As Short) As _CBarSingle

        If _CodBar Is Nothing Then Return Nothing

        If Index > (_CodBar.Length - 1) Then Index = _CodBar.Length - 1

        Return _CodBar(Index)
    End Function


    ''' <summary>
    ''' Returns the internal array itself, so changes made through it affect this collection. It is
    ''' Nothing when no codes are held.
    ''' </summary>
    Public Function Items() As _CBarSingle()
        Return _CodBar
    End Function

    ''' <summary>
    ''' Picks the Index-th entry among those of one kind and clamps Index to the last match.
    ''' Example: with entries [single, pack, pack], Item(5, Confezione) collects two packs, Index
    ''' becomes 1 and the second pack is returned. With no entry of that kind the result is Nothing.
    ''' </summary>
    Public Function Item(ByVal Index As Short, ByVal Confezione As TypeCod) As _CBarSingle

        If Index > (_CodBar.Length - 1) Then Index = _CodBar.Length - 1

        Dim Dx As Short = 0, MP As Boolean = False

        If Confezione = TypeCod.Confezione Then MP = True
		Dim Tmpcodbar(_CodBar.Length) As _CBarSingle
		Dim i As Short
		For i = 0 To _CodBar.Length - 1
            If _CodBar(i).Confezione = MP Then
                Tmpcodbar(Dx) = _CodBar(i)
                Dx = Dx + 1
            End If
        Next

        'mod 09/06/04
        If Dx = 0 Then Return Nothing
        If Index > (Dx - 1) Then Index = Dx - 1

        Return Tmpcodbar(Index)
    End Function

#End Region

#Region "Funzioni Private"

    ''' <summary>
    ''' Runs the CodBarList query with the article ID as its first parameter. When it returns no
    ''' rows, DtCodBar is still replaced but the array is left as it was. A null Confezione column
    ''' is read as a pack size of 1.
    ''' </summary>
    Private Sub CaricaCodici()
        If _IDArt = 0 Then Exit Sub

        Dim q As New QueryGest("CodBarList")
        q.Item(0).Valore = _IDArt

        DtCodBar = q.Dtable

        If DtCodBar.Rows.Count = 0 Then Exit Sub

        ReDim _CodBar(DtCodBar.Rows.Count - 1)

        Dim Dx As Short = 0
        Dim b As _CBarSingle
        For Each r As DataRow In DtCodBar.Rows
            b = New _CBarSingle
            With b
                .CodiceBarre = r("CodBar").ToString.Trim
                .Confezione = r("conf")
                .IDArticolo = r("IDArt")
                .ID = r("ID")
                .IDConfezione = r("IDConf")
                If r("Confezione") Is DBNull.Value Then
                    ._ConfNum = 1
                Else
                    ._ConfNum = r("Confezione")
                End If
            End With

            _CodBar(Dx) = b
            Dx = Dx + 1
        Next

    End Sub

#End Region

#Region "Salvataggio"
    ''' <summary>
    ''' Setting the article ID first lets entries created without one be inserted under it.
    ''' </summary>
    Public Sub save(ByVal IDArticolo As Integer)
        _IDArt = IDArticolo
        SalvaCodici()
    End Sub
    Public Sub save()
        SalvaCodici()
    End Sub

    ''' <summary>
    ''' The first pass deletes every loaded row whose ID is no longer in the array. Count is 0 when
    ''' the array is Nothing, so after Clear all loaded rows are deleted.
    ''' </summary>
    Private Sub SalvaCodici()
        Dim IDBar As Integer = 0
        Dim Trovato As Boolean = False
        If Not DtCodBar Is Nothing Then


            For Each r As DataRow In DtCodBar.Rows
                'Controllo ID Record a barre
                IDBar = r("ID")
                Trovato = False
                For i As Short = 0 To Count - 1
                    If _CodBar(i).ID = IDBar Then
                        Trovato = True
                        Exit For
                    End If
                Next
                'se trovato non devo fare niente
                If Not Trovato Then
                    'Cancello quelli Non trovati
                    Dbase.SQLDelRecord("Codbar", "ID = " & IDBar)
                End If
            Next
        End If

        ' The second pass writes each entry: ID 0 means insert, and any other ID updates that
        ' record. The article ID is written only on insert.
        If _CodBar Is Nothing Then Exit Sub
        For i As Short = 0 To _CodBar.Length - 1
            Dbase.SQLFieldTypeValue("Codbar") = _CodBar(i).CodiceBarre
            Dbase.SQLFieldTypeValue("conf") = _CodBar(i).Confezione
            Dbase.SQLFieldTypeValue("IDConf") = _CodBar(i).IDConfezione
            If _CodBar(i).ID = 0 Then


                If _CodBar(i).IDArticolo = 0 Then _CodBar(i).IDArticolo = _IDArt
                'inserita verifica associazione articolo per ricordare di settarlo

                If _CodBar(i).IDArticolo = 0 Then
                    ' Stops at the first new entry that has no article ID. Entries before it are
                    ' already written, and the reload at the end is skipped.
                    MsgBox("Impossibile salvare i codici a barre, occorre associare l'ID Articolo a questa proprietà!")
                    Exit Sub
                End If


                Dbase.SQLField("IDArt") = _CodBar(i).IDArticolo
                Dbase.SQLAddrecord("codbar")
            Else
                Dbase.SQLUpdateRecord("codbar", "ID = " & _CodBar(i).ID)
            End If
        Next
        ' Reloading gives inserted entries their database IDs and refreshes the snapshot, so a
        ' later save updates them instead of inserting them again.
        CaricaCodici()
    End Sub
#End Region

#Region "Struttura"
    ''' <summary>
    ''' Singolo marks a single-item code and Confezione a pack code. Both Add overloads and AddAggio
    ''' map this value onto the Confezione flag of an entry.
    ''' </summary>
    Public Enum TypeCod
		Singolo
		Confezione
	End Enum

    'classe per codici a barre multipli
    Public Class _CBarSingle
        ''' <summary>
        ''' ID 0 marks an entry not yet stored; SalvaCodici inserts such entries and updates the
        ''' others.
        ''' </summary>
        Private _ID As Integer
        Private _IDArt As Integer
        Private _CBar As String
        Private _Conf As Boolean = False
        Private _IDConf As Integer = 0
        ''' <summary>
        ''' Pack size. It is Friend, so only code in the same assembly can set it; in this class
        ''' only CaricaCodici does, so entries built in memory keep 0.
        ''' </summary>
        Friend _ConfNum As Double = 0

        Public Property ID() As Integer
            Get
                Return _ID
            End Get
            Set(ByVal value As Integer)
                _ID = value
            End Set
        End Property

        Public Property IDArticolo() As Integer
            Get
                Return _IDArt
            End Get
            Set(ByVal value As Integer)
                _IDArt = value
            End Set
        End Property

        Public Property CodiceBarre() As String
            Get
                Return _CBar
            End Get
            Set(ByVal value As String)
                _CBar = value
            End Set
        End Property

        Public Property Confezione() As Boolean
            Get
                Return _Conf
            End Get
            Set(ByVal value As Boolean)
                _Conf = value
            End Set
        End Property

        Public Property IDConfezione() As Integer
            Get
                Return _IDConf
            End Get
            Set(ByVal value As Integer)
                _IDConf = value
            End Set
        End Property

        Public ReadOnly Property ConfezioneNum() As Double
            Get
                Return _ConfNum
            End Get
        End Property
    End Class


#End Region
End Class
