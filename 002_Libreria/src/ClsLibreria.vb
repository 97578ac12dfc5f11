' Keeps in memory the author and publisher lists read from Lib_Autore and Lib_Editore, and reads
' and writes the author/publisher pair linked to an article in Lib_ArtAE. The constructor loads
' both lists, and each insert or delete reloads the list it touched, so Autori, Editori and the
' IFExist lookups show the table after the change. Open fills the shared _Libreria value and save
' writes it back, so a caller either opens an article or sets Libreria before calling save.
Imports System.Data.SqlClient
Public Class ClsLibreria
    ''' <summary>
    ''' Current author/publisher pair; Open and the Libreria setter fill it, and save reads it.
    ''' </summary>
    Dim _Libreria As StrLibreria
    Public Structure Agenti
        Dim ID As Integer
        Dim Nome As String
    End Structure
    Sub New()
        caricaAutori()
        caricaEditori()
    End Sub
    ''' <summary>
    ''' Holds Nothing when the table has no rows; otherwise it is sized exactly to the rows read, so
    ''' callers must check for Nothing before using Autori.
    ''' </summary>
    Private _autori() As Agenti
    ReadOnly Property Autori() As Agenti()
        Get
            Return _autori
        End Get
    End Property
    Private _editori() As Agenti
    ReadOnly Property Editori() As Agenti()
        Get
            Return _editori
        End Get
    End Property
    Private Sub caricaAutori()
        Dim scx As String = "select * from Lib_Autore order by ID"
        Try
            ' A failure of the query itself goes to the outer Catch, which calls CreaDBLibreria.
            Dim myruc As SqlDataReader = Dbase.EseguiQuery(scx)

            ' With no rows the array is set to Nothing, as on a first load.
            If myruc.HasRows = False Then
                _autori = Nothing : myruc.Close() : Exit Sub
            Else
                ' Room for 10001 entries. If a row does not fit or fails to convert, the inner
                ' Catch ends the fill, and the resize below trims the array to the rows stored.
                ' For example, 3 rows leave cx = 3, and the array ends with indices 0 to 2.
                ReDim _autori(10000)
                Dim cx As Short = 0
                Try
                    While myruc.Read()
                        Dim indice As Integer = cx
                        _autori(indice).ID = CInt(myruc.GetValue(0))
                        _autori(indice).Nome = CStr(myruc.GetValue(1))
                        cx = cx + 1
                    End While
                Catch ex As Exception
                End Try
                ' Keeps the cx slots that were read.
                ReDim Preserve _autori(cx - 1)
            End If
            myruc.Close()
        Catch ex As Exception
            CreaDBLibreria()
        End Try

    End Sub
    ''' <summary>
    ''' Loads Lib_Editore the same way caricaAutori loads authors, except that a failed query is
    ''' swallowed and _editori keeps its previous contents.
    ''' </summary>
    Private Sub caricaEditori()
        Try
            Dim sqlstr As String = "select * from Lib_Editore order by ID"
            Dim myruc As SqlDataReader = Dbase.EseguiQuery(sqlstr)

            If myruc.HasRows = False Then
                _editori = Nothing : myruc.Close() : Exit Sub
            Else
                ReDim _editori(10000)
                Dim cx As Short = 0
                Try
                    While myruc.Read()
                        Dim indice As Integer = cx
                        _editori(indice).ID = CInt(myruc.GetValue(0))
                        _editori(indice).Nome = CStr(myruc.GetValue(1))
                        cx = cx + 1
                    End While
                Catch ex As Exception
                End Try
                ReDim Preserve _editori(cx - 1)
            End If
            myruc.Close()
        Catch ex As Exception
        End Try

    End Sub
    Structure StrLibreria
        Dim Autore As String
        Dim IDAutore As String
        Dim Editore As String
        Dim IDEditore As String
    End Structure
    Property Libreria() As StrLibreria
        Get
            Return _Libreria
        End Get
        Set(ByVal value As StrLibreria)
            _Libreria = value
        End Set
    End Property
    ''' <summary>
    ''' Tries an update of the article's row first. When EseguiCommandF returns 0, a new row is
    ''' inserted instead, so one call covers both linked and unlinked articles. Single quotes are
    ''' doubled so that a value containing an apostrophe stays inside its SQL literal.
    ''' </summary>
    Sub save(ByVal _IDArt As Integer)
        Dim ris As Short
        ris = Dbase.EseguiCommandF("update Lib_ArtAE set IDAutore = '" & Replace(_Libreria.IDAutore, "'", "''") & "', IDEditore = '" & Replace(_Libreria.IDEditore, "'", "''") & "' where IDArt = " & _IDArt)
        If ris = 0 Then
            Dbase.EseguiComando("INSERT INTO Lib_ArtAE  (IDAutore,IDEditore, IDArt) VALUES ('" & Replace(_Libreria.IDAutore, "'", "''") & "', '" & Replace(_Libreria.IDEditore, "'", "''") & "', '" & _IDArt & "')")
        End If
    End Sub


    ''' <summary>
    ''' Both joins are inner, so an article whose author or publisher id has no match returns no
    ''' row. With no row, or on an error, the result is an empty StrLibreria while _Libreria keeps
    ''' its earlier values. With several rows the last one wins. Names are trimmed and ids are kept
    ''' as text.
    ''' </summary>
    Function Open(ByVal IDArticolo As Integer) As StrLibreria
        Dim xSstr As String = "SELECT Lib_ArtAE.IDAutore, Lib_ArtAE.IDEditore, Lib_Autore.Autore, Lib_Editore.Editore, Lib_ArtAE.IDArt FROM Lib_ArtAE INNER JOIN Lib_Autore ON Lib_ArtAE.IDAutore = Lib_Autore.ID INNER JOIN Lib_Editore ON Lib_ArtAE.IDEditore = Lib_Editore.ID WHERE(Lib_ArtAE.IDArt = " & IDArticolo & ")"
        Dim myruc As SqlDataReader = Nothing
        Try
            myruc = Dbase.EseguiQuery(xSstr)

            If myruc.HasRows = False Then
                myruc.Close() : Exit Function
            Else
                While myruc.Read()
                    _Libreria.IDAutore = CStr(myruc.GetValue(0))
                    _Libreria.Autore = myruc.GetValue(2).ToString.Trim
                    _Libreria.IDEditore = CStr(myruc.GetValue(1))
                    _Libreria.Editore = myruc.GetValue(3).ToString.Trim
                End While
            End If
            myruc.Close()
            Return _Libreria
        Catch ex As Exception
            If myruc IsNot Nothing Then myruc.Close()
        End Try
    End Function
    ''' <summary>
    ''' Reloads the list after the insert so that IFExistAutore finds the new name at once.
    ''' </summary>
    Sub SalvaAutore(ByVal Autore As String)
        Dbase.EseguiComando("INSERT INTO Lib_Autore (Autore) VALUES ('" & Replace(Autore, "'", "''") & "')")
        caricaAutori()
    End Sub
    Sub SalvaEditore(ByVal Editore As String)
        Dbase.EseguiComando("INSERT INTO Lib_Editore  (Editore) VALUES ('" & Replace(Editore, "'", "''") & "')")
        caricaEditori()
    End Sub

    ''' <summary>
    ''' The stored name is lowercased and trimmed, but the argument is compared as given, so callers
    ''' must pass it lowercased and trimmed. A list that was never
    ''' loaded throws; the Catch turns that into 0, which is also the not-found result.
    ''' </summary>
    Function IFExistAutore(ByVal autore As String) As Integer
        Try
            For cx As Short = 0 To _autori.Length - 1
                If _autori(cx).Nome.ToLower.Trim = autore.ToLower.Trim Then Return _autori(cx).ID
            Next
            Return 0
        Catch : Return 0
        End Try
    End Function

    ''' <summary>
    ''' Lowercases and trims both sides and returns the id of the first match. It returns 0 when
    ''' nothing matches, and also when _editori is Nothing, because the loop then throws and the
    ''' Catch returns 0.
    ''' </summary>
    Function IFExistEditore(ByVal Editore As String) As Integer
        Try
            For cx As Short = 0 To _editori.Length - 1
                If _editori(cx).Nome.ToLower.Trim = Editore.ToLower.Trim Then Return _editori(cx).ID
            Next
            Return 0
        Catch : Return 0
        End Try
    End Function

    ''' <summary>
    ''' Reloads the list so the deleted author leaves Autori; if the table becomes empty, Autori
    ''' becomes Nothing.
    ''' </summary>
    Sub DelAutore(ByVal ID As Integer)
        Dbase.EseguiComando("DELETE FROM Lib_Autore WHERE ID = " & ID)
        caricaAutori()
    End Sub

    Sub DelEditore(ByVal ID As Integer)
        Dbase.EseguiComando("DELETE FROM Lib_Editore WHERE ID = " & ID)
        caricaEditori()
    End Sub
End Class
