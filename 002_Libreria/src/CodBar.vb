''' <summary>
''' Keeps the barcodes of one article in memory, loads them from the database and writes changes
''' back. The constructor that takes an article ID runs the CodBarList query through CaricaCodici,
''' which keeps both the result table and an array of _CBarSingle entries. The Add, AddAggio, remove
''' and Clear methods change only that array. Saving compares the array with the table loaded last:
''' rows whose ID is gone from the array are deleted, entries with ID 0 are inserted and the rest
''' are updated, and then the codes are reloaded.
''' </summary>
Public Class CodBar

    ''' <summary>
    ''' Article ID that new entries are stamped with and that is passed to the query; 0 means there
    ''' is nothing to load.
    ''' </summary>
    Private _IDArt As Integer = 0
    ''' <summary>
    ''' This is never reassigned in this class, so entries built by Add(String, TypeCod) get package
    ''' ID 0.
    ''' </summary>
    Private _IDConf As Integer = 0
    ''' <summary>
    ''' Nothing until codes are loaded or added; Count reads Nothing as 0.
    ''' </summary>
    Private _CodBar() As _CBarSingle

    ''' <summary>
    ''' Table from the last CodBarList query. SalvaCodici deletes each of its rows whose ID no
    ''' longer appears in the array.
    ''' </summary>
    Private DtCodBar As DataTable

    Public ReadOnly Property Count() As Short
        Get
            ' The Try turns the exception from reading Length of a Nothing array into 0.
            Try : Return _CodBar.Length : Catch ex As Exception : Return 0 : End Try
        End Get
    End Property



    Public Sub New()
        Me._IDArt = 0
    End Sub

    ''' <summary>
    ''' Loads the article's codes at once. With ID 0 nothing is loaded.
    ''' </summary>
    Public Sub New(ByVal IDArticolo As Integer)
        Me._IDArt = IDArticolo
        CaricaCodici()
    End Sub

    ''' <summary>
    ''' Merges by package ID. For example, with entries of package IDs 0 and 5, adding one with ID 5
    ''' replaces the code of the second entry, while adding one with ID 7 appends a third entry.
    ''' </summary>
    Public Sub Add(ByVal CodBarSingle As _CBarSingle)

        If Me._CodBar Is Nothing = True Then
            ReDim Me._CodBar(0)
            Me._CodBar(0) = CodBarSingle
        Else
            Dim CB As _CBarSingle
            For Each CB In Me._CodBar
                ' A code already held by an entry with a nonzero package ID blocks the add. The
                ' same code on a package-0 entry does not.
                If CB.CodiceBarre.Trim = CodBarSingle.CodiceBarre.Trim And _
                   CB.IDConfezione <> 0 Then
                    Exit Sub
                End If
            Next

            'Cerco il codice da sostituire
            Dim Base() As _CBarSingle = Me._CodBar
            Dim idx As Short = 0
            Dim Found As Boolean = False


            ' Base is the same array as _CodBar and its entries are objects, so setting
            ' CodiceBarre changes the stored entries directly. Every entry with a matching package
            ' ID is updated, not only the first.
            For Each CB In Me._CodBar
                If CB.IDConfezione = CodBarSingle.IDConfezione Then
                    CB.CodiceBarre = CodBarSingle.CodiceBarre
                    Found = True
                End If
                Base(idx) = CB
                idx = idx + 1
            Next

            If Found = True Then
                Me._CodBar = Base
                Exit Sub
            End If

            '---------------------------------------
            Dim ArrCod(Base.Length) As _CBarSingle
            Dim Primo As Short

            ' ArrCod has one more slot than Base; the old entries fill the front and the new one
            ' takes the last slot.
            For Primo = 0 To Base.Length - 1
                ArrCod(Primo) = Base(Primo)
            Next
            ArrCod(Base.Length) = CodBarSingle
            Me._CodBar = ArrCod
        End If
    End Sub

    Public Enum TypeCod
        Singolo = 0
        Confezione = 1
    End Enum


    ''' <summary>
    ''' Overwrites the code of the first entry whose Confezione flag matches, and leaves the list
    ''' unchanged if none matches. Only an empty list gets a new entry, with its IDs left at 0.
    ''' </summary>
    Public Sub AddAggio(ByVal Codbar As String, ByVal confezione As TypeCod)
        Dim bConf As Boolean = False


        If confezione = TypeCod.Singolo Then
            bConf = False
        Else
            bConf = True
        End If


        If Not Me._CodBar Is Nothing Then
            Dim Pos As Short
            For Pos = 0 To Me._CodBar.Length - 1
                If Me._CodBar(Pos).Confezione = bConf Then
                    Me._CodBar(Pos).CodiceBarre = Codbar
                    Exit For
                End If
            Next
        Else
            ReDim Me._CodBar(0)
            Dim C As New _CBarSingle
            C.CodiceBarre = Codbar
            C.Confezione = bConf
            Me._CodBar(0) = C
        End If
    End Sub

    ''' <summary>
    ''' Appends a new code stamped with this object's article ID. The code is skipped if the trimmed
    ''' code of any entry equals Codbar, which is compared untrimmed.
    ''' </summary>
    Public Sub Add(ByVal Codbar As String, ByVal confezione As TypeCod)
        Dim C As New _CBarSingle
        Dim bConf As Boolean = False

        With C
            .CodiceBarre = Codbar

            If confezione = TypeCod.Confezione Then
                bConf = True
            Else
                bConf = False
            End If
            .Confezione = bConf
            .IDArticolo = Me._IDArt
            .IDConfezione = Me._IDConf
        End With

        If Not Me._CodBar Is Nothing Then


            Dim k As _CBarSingle
            For Each k In Me._CodBar
                If k.CodiceBarre.Trim = Codbar Then
                    Exit Sub
                End If
            Next

            Dim BaseArr() As _CBarSingle = Me._CodBar


            Dim ArrCod(BaseArr.Length) As _CBarSingle
            Dim Primo As Short
            Dim Secondo As Short = 0

            For Primo = 0 To BaseArr.Length - 1
                ' A placeholder entry is dropped while copying. For example, three entries with
                ' one placeholder copy two, put the new code at index 2 and shrink the array to
                ' three entries.
                If BaseArr(Primo).CodiceBarre = "" And BaseArr(Primo).Confezione = True And BaseArr(Primo).ConfezioneNum = 1 Then
                    'Il codbar appena inserito sostituirà quella ereditata dal padre
                Else
                    ArrCod(Secondo) = BaseArr(Primo)
                    Secondo = Secondo + 1
                End If
            Next

            ArrCod(Secondo) = C


            ReDim Preserve ArrCod(Secondo)
            Me._CodBar = ArrCod

        Else
            ReDim Me._CodBar(0)
            Me._CodBar(0) = C
        End If
    End Sub

    ''' <summary>
    ''' The result keeps only the entries that do not match, so a code not in the list leaves
    ''' every entry. Removing the only entry leaves an empty array, not Nothing, so Count returns 0.
    ''' With no codes loaded there is nothing to remove.
    ''' </summary>
    Public Sub remove(ByVal CodBarSingle As _CBarSingle)
        If Me._CodBar Is Nothing Then Exit Sub
        Dim ArrCod(Me._CodBar.Length - 1) As _CBarSingle
        Dim Primo, Secondo As Short
        Secondo = 0
        For Primo = 0 To Me._CodBar.Length - 1

            ' Matching uses the trimmed code only, so every entry carrying it is dropped whatever
            ' its IDs are.
            If Me._CodBar(Primo).CodiceBarre.Trim <> CodBarSingle.CodiceBarre.Trim Then
                ArrCod(Secondo) = Me._CodBar(Primo)
                Secondo = Secondo + 1
            End If
        Next

        ReDim Preserve ArrCod(Secondo - 1)
        Me._CodBar = ArrCod
    End Sub

    ''' <summary>
    ''' Same filter as the overload above, against the trimmed string. Removing the last match
    ''' leaves an empty array.
    ''' </summary>
    Public Sub remove(ByVal CodBar As String)
        If Me._CodBar Is Nothing Then Exit Sub
        Dim ArrCod(Me._CodBar.Length - 1) As _CBarSingle
        Dim Primo, Secondo As Short
        Secondo = 0
        For Primo = 0 To Me._CodBar.Length - 1

            If Me._CodBar(Primo).CodiceBarre.Trim <> CodBar.Trim Then
                ArrCod(Secondo) = Me._CodBar(Primo)
                Secondo = Secondo + 1
            End If
        Next

        ReDim Preserve ArrCod(Secondo - 1)
        Me._CodBar = ArrCod
    End Sub

    ''' <summary>
    ''' After this, a save deletes every row loaded earlier and writes nothing.
    ''' </summary>
    Public Sub Clear()
        Me._CodBar = Nothing
    End Sub


    ''' <summary>
    ''' Returns Nothing when no codes exist. An index past the end returns the last entry, so
    ''' Item(7) on three entries returns index 2.
    ''' </summary>
    Public Function Item(ByVal Index As Short) As _CBarSingle

        If Me._CodBar Is Nothing Then Return Nothing

        If Index > Me._CodBar.Length - 1 Then Index = Me._CodBar.Length - 1

        Return Me._CodBar(Index)
    End Function

    ''' <summary>
    ''' Returns the internal array itself, so changes to its elements change this list.
    ''' </summary>
    Public Function Items() As _CBarSingle()

        Return Me._CodBar
    End Function

    ''' <summary>
    ''' Returns the Index-th entry among those with the requested flag. With entries single,
    ''' package, package, Item(5, Confezione) finds two matches, clamps Index to 1 and returns the
    ''' third entry. With no matches, Index becomes -1 and Nothing is returned.
    ''' </summary>
    Public Function Item(ByVal Index As Short, ByVal Confezione As TypeCod) As _CBarSingle

        If Index > Me._CodBar.Length - 1 Then Index = Me._CodBar.Length - 1

        Dim Conf As Boolean
        If Confezione = TypeCod.Confezione Then Conf = True Else Conf = False

        Dim CbarConf() As _CBarSingle
        ReDim CbarConf(Me._CodBar.Length)

        Dim Primo, Secondo As Short
        Secondo = 0

        For Primo = 0 To Me._CodBar.Length - 1
            If Me._CodBar(Primo).Confezione = Conf Then
                CbarConf(Secondo) = Me._CodBar(Primo)
                Secondo = Secondo + 1
            End If
        Next

        If Index > Secondo - 1 Then Index = Secondo - 1
        If Index < 0 Then Return Nothing

        Return CbarConf(Index)

    End Function

    ''' <summary>
    ''' A single barcode row. ID 0 marks an entry that is not yet stored, which SalvaCodici inserts
    ''' rather than updates.
    ''' </summary>
    Public Class _CBarSingle
        Private _ID As Integer
        Private _IDArt As Integer
        Private _CBar As String
        Private _Conf As Boolean = False
        Private _IDConf As Integer = 0
        ''' <summary>
        ''' This is Friend so that CaricaCodici can fill it while ConfezioneNum stays read-only.
        ''' Entries built in code keep 0.
        ''' </summary>
        Friend _ConfNum As Double = 0


        Public Property ID() As Integer
            Get
                Return Me._ID
            End Get
            Set(ByVal Value As Integer)
                Me._ID = Value
            End Set
        End Property

        Public Property IDArticolo() As Integer
            Get
                Return Me._IDArt
            End Get
            Set(ByVal Value As Integer)
                Me._IDArt = Value
            End Set
        End Property

        Public Property CodiceBarre() As String
            Get
                Return Me._CBar
            End Get
            Set(ByVal Value As String)
                Me._CBar = Value
            End Set
        End Property

        Public Property Confezione() As Boolean
            Get
                Return Me._Conf
            End Get
            Set(ByVal Value As Boolean)
                Me._Conf = Value
            End Set
        End Property

        Public Property IDConfezione() As Integer
            Get
                Return Me._IDConf
            End Get
            Set(ByVal Value As Integer)
                Me._IDConf = Value
            End Set
        End Property

        Public ReadOnly Property ConfezioneNum() As Double
            Get
                Return Me._ConfNum
            End Get
        End Property

    End Class

    Private Sub CaricaCodici()
        If Me._IDArt = Nothing Then Exit Sub
        Dim CB As New QueryGest("CodBarList")

        ' The article ID is the first query parameter.
        CB(0).Valore = Me._IDArt
        DtCodBar = CB.Dtable

        ' With no rows, the current array is left as it was.
        If DtCodBar.Rows.Count = 0 Then Exit Sub

        ReDim Me._CodBar(DtCodBar.Rows.Count - 1)
        Dim Idx As Short = 0
        Dim C As _CBarSingle
        Dim r As DataRow
        For Each r In DtCodBar.Rows
            C = New _CBarSingle

            With C
                .CodiceBarre = r("CodBar").ToString.Trim
                .Confezione = CBool(r("conf"))
                .IDArticolo = CInt(r("IDArt"))
                .ID = CInt(r("ID"))
                .IDConfezione = CInt(r("IDConf"))
                ' A null package quantity reads as 1, the value that Add(String, TypeCod) looks
                ' for when it drops a placeholder.
                If r("Confezione") Is DBNull.Value = True Then
                    ._ConfNum = 1
                Else
                    ._ConfNum = CDbl(r("Confezione"))
                End If
            End With
            Me._CodBar(Idx) = C
            Idx = Idx + 1
        Next

    End Sub

    ''' <summary>
    ''' Sets the article ID first, so new entries without one are saved under it.
    ''' </summary>
    Public Sub save(ByVal IDArticolo As Integer)
        Me._IDArt = IDArticolo
        SalvaCodici()
    End Sub

    Public Sub save()
        SalvaCodici()
    End Sub


    Private Sub SalvaCodici()
        Dim IDc As Integer = 0
        Dim Trovato As Boolean = False


        ' For example, loaded rows 10 and 11 against entries with IDs 10 and 0 delete row 11.
        If Not Me.DtCodBar Is Nothing Then
            Dim r As DataRow
            For Each r In DtCodBar.Rows
                IDc = CInt(r("ID"))
                Trovato = False

                Dim Primo As Short
                For Primo = 0 To Me.Count - 1
                    If Me._CodBar(Primo).ID = IDc Then
                        Trovato = True
                        Exit For
                    End If
                Next

                If Not Trovato Then
                    Generale.Dbase.SQLDelRecord("Codbar", "ID = " & CStr(IDc))
                End If
            Next
        End If


        ' After Clear, only the deletes above take effect.
        If Me._CodBar Is Nothing Then Exit Sub


        Dim Primo2 As Short

        For Primo2 = 0 To Me._CodBar.Length - 1
            Generale.Dbase.SQLFieldTypeValue("Codbar") = Me._CodBar(Primo2).CodiceBarre
            Generale.Dbase.SQLFieldTypeValue("conf") = Me._CodBar(Primo2).Confezione
            Generale.Dbase.SQLFieldTypeValue("IDConf") = Me._CodBar(Primo2).IDConfezione

            ' A new entry uses its own article ID or, failing that, this object's.
            If Me._CodBar(Primo2).ID = Nothing Then
                If Me._CodBar(Primo2).IDArticolo = Nothing Then Me._CodBar(Primo2).IDArticolo = Me._IDArt
                If Me._CodBar(Primo2).IDArticolo = Nothing Then
                    ' Saving stops here: entries already written stay written, and the reload
                    ' below does not run.
                    MsgBox("Impossibile salvare i codici a barre, occorre associare l'ID Articolo a questa proprietà!")
                    Exit Sub
                End If

                Generale.Dbase.SQLField("IDArt") = Me._CodBar(Primo2).IDArticolo
                Generale.Dbase.SQLAddrecord("codbar")
            Else
                Generale.Dbase.SQLUpdateRecord("codbar", "ID = " & Me._CodBar(Primo2).ID)
            End If

        Next
        ' Reloading gives inserted entries their new IDs and refreshes DtCodBar, so the next save
        ' compares against what was written.
        CaricaCodici()

    End Sub

End Class
