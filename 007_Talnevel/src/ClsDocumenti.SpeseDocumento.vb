' Keeps in-memory arrays of document expense lines, expense types, legislative references and
' customer delivery destinations, and sets up transport data by document mode. Loaders run a named
' QueryGest query, size the array to its row count and copy each row into a structure. Save
' methods queue columns with Dbase.SQLField, then insert rows whose ID is 0 and store the new key
' from LastID, or update by ID otherwise. ReturnRifLex searches _TipiSpesa, so expense types must
' be loaded before OpenSpesedoc runs, and several removals delete in the database and then reload
' the whole array.
Imports System.Data.OleDb

Partial Public Class ClsDocumenti

#Region "Spese"


    Partial Public Class ClsSpeseDocumento

        ''' <summary>
        ''' One expense line of a payment record; ID 0 marks a line not yet stored, which Save
        ''' inserts, and RifLex is copied from the matching expense type rather than read from the
        ''' line's own row.
        ''' </summary>
        Public Structure StrSpesaDoc
            Dim ID As Integer
            Dim IDSchedaPagamento As Integer
            Dim IDSpesa As Integer
            Dim Importo As Double
            Dim Esente As Boolean
            Dim DescrizioneInFatt As String
            Dim IVA As Double
            Dim InTabella As Boolean
            Dim RifLex As String
        End Structure

        ''' <summary>
        ''' An entry of the expense type catalogue; Iva, RiferimentoNormativo and
        ''' DescrizioneInElenco are filled on load but SaveTipoSpesa never writes them back.
        ''' </summary>
        Public Structure StrTipoSpesa
            Dim ID As Integer
            Dim Descrizione As String
            Dim esenteIva As Boolean
            Dim IDRifLex As Integer
            Dim IDIva As Integer
            Dim VisualizzaInTabella As Boolean
            Dim DescrizioneInFattura As String
            Dim RiferimentoNormativo As String
            Dim DescrizioneInElenco As String
            Dim Iva As Double
            Dim Attivo As Boolean

        End Structure

        ''' <summary>
        ''' A legislative reference entry, loaded by CaricaRifLex and written by RifLex_save.
        ''' </summary>
        Public Structure StrVoceLegislativa
            Dim ID As Integer
            Dim Descrizione As String
            Dim DescrizioneInElenco As String
            Dim Attivo As Boolean
        End Structure


        Public Enum TypeRicercaSpese
            Cliente
            Fornitore
        End Enum

        ''' <summary>
        ''' Upsert keyed on IDSpesa, not on ID: if a line for the same expense type exists, only
        ''' Importo and IDSchedaPagamento are overwritten and the rest is kept. For example, with
        ''' IDSpesa 5 held at Importo 10, adding IDSpesa 5 at 12 leaves one line at 12.
        ''' </summary>
        Public WriteOnly Property Add() As StrSpesaDoc
            Set(ByVal Value As StrSpesaDoc)
                If _Spese Is Nothing Then
                    ReDim _Spese(0)
                    _Spese(0) = Value
                Else
                    For i As Int16 = 0 To _Spese.Length - 1
                        If _Spese(i).IDSpesa = Value.IDSpesa Then
                            _Spese(i).Importo = Value.Importo
                            _Spese(i).IDSchedaPagamento = Value.IDSchedaPagamento
                            Exit Property
                        End If
                    Next
                    ' The new upper bound equals the old length, so the array grows by exactly
                    ' one: length 3 becomes bounds 0 to 3 and the new value lands at index 3.
                    ReDim Preserve _Spese(_Spese.Length)
                    _Spese(_Spese.Length - 1) = Value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Untyped, so it returns Object; a Nothing array reads as 0.
        ''' </summary>
        Public ReadOnly Property Count()
            Get
                If _Spese Is Nothing Then Return 0

                Return _Spese.Length
            End Get
        End Property

        ''' <summary>
        ''' Loads the lines for the current table and payment record. ReturnRifLex is called per
        ''' row, so _TipiSpesa must already hold the types or the lookup finds nothing.
        ''' </summary>
        Private Sub OpenSpesedoc()
            Dim singSpesa As StrSpesaDoc
            Dim q As New QueryGest("Doc_SpeseIDDoc")
            q(0).Valore = _tabella
            q(1).Valore = _IDSchedaPagamento

            ' With no rows this gives an empty array rather than Nothing, so Count is 0 but Add
            ' then takes its Else branch.
            ReDim _Spese(q.Dtable.Rows.Count - 1)

            Dim i As Int16 = 0
            For Each row As DataRow In q.Dtable.Rows
                ' singSpesa is reused across rows without a reset; this is harmless only because
                ' every field is assigned on each pass.
                singSpesa.ID = row("ID")
                singSpesa.IDSchedaPagamento = _IDSchedaPagamento
                singSpesa.IDSpesa = row("IDSpesa")
                singSpesa.Importo = row("Importo")
                singSpesa.Esente = row("esenteIVA")
                singSpesa.DescrizioneInFatt = row("DescrizioneInFatt").ToString.Trim
                singSpesa.IVA = row("IVA")
                singSpesa.InTabella = row("VisualizzaTabella")
                singSpesa.RifLex = ReturnRifLex(singSpesa.IDSpesa)
                _Spese(i) = singSpesa
                i += 1
            Next

            ' All rows are copied into _Spese before the query object is killed.
            q.Kill()

        End Sub

        ''' <summary>
        ''' Requires _TipiSpesa to be loaded; CaricaServizi leaves at least an empty array.
        ''' </summary>
        Public ReadOnly Property TipoSpesaCount() As Integer
            Get
                Return _TipiSpesa.Length
            End Get
        End Property

        Public Property TipoSpesaItem(ByVal Index As Integer) As StrTipoSpesa
            Get
                Return _TipiSpesa(Index)
            End Get
            Set(ByVal Value As StrTipoSpesa)
                _TipiSpesa(Index) = Value
            End Set
        End Property

        ''' <summary>
        ''' Unlike Add, there is no Nothing check, so the catalogue must be loaded first; the new
        ''' item keeps ID 0 until SaveTipoSpesa inserts it.
        ''' </summary>
        Public Sub TipoSpesaAdd(ByVal Item As StrTipoSpesa)

            ReDim Preserve _TipiSpesa(_TipiSpesa.Length)
            _TipiSpesa(_TipiSpesa.Length - 1) = Item

        End Sub

        ''' <summary>
        ''' Writes every type in the catalogue, not only changed ones, inserting into Spese when ID
        ''' is 0 and storing the new key so a second call updates instead of inserting again.
        ''' </summary>
        Public Sub SaveTipoSpesa()

            For i As Int16 = 0 To _TipiSpesa.Length - 1

                Dbase.SQLField("Attivo") = _TipiSpesa(i).Attivo
                Dbase.SQLField("Descrizione") = _TipiSpesa(i).Descrizione
                Dbase.SQLField("esenteIVA") = _TipiSpesa(i).esenteIva
                Dbase.SQLField("IDIVA") = _TipiSpesa(i).IDIva
                ' IDRifLex is queued only for exempt types; for others the column is left out, so
                ' an update keeps the stored value and an insert leaves the column's default.
                If _TipiSpesa(i).esenteIva = True Then Dbase.SQLField("IDRifLex") = _TipiSpesa(i).IDRifLex
                Dbase.SQLField("VisualizzaTabella") = _TipiSpesa(i).VisualizzaInTabella
                Dbase.SQLField("DescrizioneInFatt") = _TipiSpesa(i).DescrizioneInFattura

                If _TipiSpesa(i).ID = 0 Then

                    Dbase.SQLAddrecord("Spese")
                    _TipiSpesa(i).ID = Dbase.LastID("Spese")
                Else
                    Dbase.SQLUpdateRecord("spese", "ID=" & _TipiSpesa(i).ID)
                End If

            Next

        End Sub

        ''' <summary>
        ''' Does nothing when no lines are held; the target table name is built from _tabella, so
        ''' the same code serves each document table.
        ''' </summary>
        Public Sub Save()

            If _Spese Is Nothing Then Exit Sub
            For i As Int16 = 0 To _Spese.Length - 1
                ' Fields queued with SQLField are consumed by the next add or update call, so
                ' they must all be set before the branch below.
                Dbase.SQLField("IDSchedaPaga") = _Spese(i).IDSchedaPagamento
                Dbase.SQLField("IDSpesa") = _Spese(i).IDSpesa
                Dbase.SQLField("Importo") = _Spese(i).Importo
                If _Spese(i).ID = 0 Then
                    Dbase.SQLAddrecord("Spese_SchedaPagamenti_" & _tabella)
                    _Spese(i).ID = Dbase.LastID("Spese_SchedaPagamenti_" & _tabella)
                Else
                    Dbase.SQLUpdateEsito("Spese_SchedaPagamenti_" & _tabella, "ID=" & _Spese(i).ID)
                End If

            Next

        End Sub

        ''' <summary>
        ''' Stores the same lines as customer-level settings in the table named Intestatari &amp;
        ''' "_Spese", writing IDSchedaPagamento into IDPadre. Requires _Spese to be non-Nothing,
        ''' since there is no guard as in Save.
        ''' </summary>
        Public Sub Save_ImpostazioniSpeseCliente()

            For i As Int16 = 0 To _Spese.Length - 1
                Dbase.SQLField("IDPadre") = _Spese(i).IDSchedaPagamento
                Dbase.SQLField("IDSpesa") = _Spese(i).IDSpesa
                Dbase.SQLField("Importo") = _Spese(i).Importo
                If _Spese(i).ID = 0 Then
                    Dbase.SQLAddrecord(Intestatari & "_Spese")
                    _Spese(i).ID = Dbase.LastID(Intestatari & "_Spese")
                Else
                    Dbase.SQLUpdateRecord(Intestatari & "_Spese", "ID=" & _Spese(i).ID)
                End If

            Next

        End Sub

        Public Sub Remove_ImpostazioniSpeseCliente(ByVal IDVoce As Integer)
            Dbase.SQLDelRecord(Me.Intestatari & "_Spese", "ID=" & IDVoce)
        End Sub

        ''' <summary>
        ''' Deletes the stored line by ID, then drops every in-memory entry with that ID.
        ''' </summary>
        Public Sub Remove(ByVal IDVoce As Integer)

            Dbase.SQLDelRecord("Spese_SchedaPagamenti_" & _tabella, "ID=" & IDVoce)

            If _Spese.Length > 1 Then
                ' t starts as large as _Spese and is trimmed to the kept count: 3 entries with one
                ' match give ii = 2 and a 2-element array; with no match the length stays 3.
                Dim t(_Spese.Length - 1) As StrSpesaDoc
                Dim ii As Int16 = 0
                For i As Int16 = 0 To _Spese.Length - 1
                    If _Spese(i).ID <> IDVoce Then
                        t(ii) = _Spese(i)
                        ii += 1
                    End If
                Next
                ReDim Preserve t(ii - 1)
                _Spese = t
            ElseIf _Spese.Length = 1 Then
                _Spese = Nothing
            End If

        End Sub

        ''' <summary>
        ''' After deleting, the catalogue is reloaded from the database, so unsaved edits in
        ''' _TipiSpesa are lost.
        ''' </summary>
        Public Sub TipoRemove(ByVal IDTipoSpesa As Integer)

            Dbase.SQLDelRecord("Spese", "ID=" & IDTipoSpesa)
            CaricaServizi()

        End Sub

        ''' <summary>
        ''' Chooses Doc_SpeseAll when _RiportaCampoAttivo is set and Doc_Spese otherwise, and reads
        ''' the Attivo column only with the former.
        ''' </summary>
        Private Sub CaricaServizi()
            Dim qstring As String
            Dim singSpesa As StrTipoSpesa

            If Me._RiportaCampoAttivo = False Then
                qstring = "Doc_Spese"
            Else
                qstring = "Doc_SpeseAll"
            End If

            Dim q As New QueryGest(qstring)
            ReDim _TipiSpesa(q.Dtable.Rows.Count - 1)

            Dim i As Int16 = 0
            For Each row As DataRow In q.Dtable.Rows

                ' The reset is needed because IDRifLex, RiferimentoNormativo and
                ' DescrizioneInElenco are assigned only when not DBNull; without it a row with
                ' nulls would inherit the previous row's values.
                singSpesa = Nothing

                singSpesa.ID = row("ID")
                singSpesa.Descrizione = row("Descrizione").ToString.Trim
                singSpesa.esenteIva = row("esenteIVA")

                If Not (row("IDRifLex") Is DBNull.Value) Then singSpesa.IDRifLex = row("IDRifLex")
                singSpesa.IDIva = row("IDIva")
                singSpesa.VisualizzaInTabella = row("VisualizzaTabella")
                singSpesa.DescrizioneInFattura = row("DescrizioneinFatt").ToString.Trim
                If Not (row("Riferimento") Is DBNull.Value) Then singSpesa.RiferimentoNormativo = row("Riferimento").ToString.Trim
                singSpesa.Iva = row("Iva")
                If Not (row("DescRif") Is DBNull.Value) Then singSpesa.DescrizioneInElenco = row("DescRif").ToString.Trim

                ' When loaded without the Attivo column, every type reads as not active, and
                ' SaveTipoSpesa would then write that False back for all of them.
                If Me._RiportaCampoAttivo = True Then
                    singSpesa.Attivo = row("Attivo")
                Else
                    singSpesa.Attivo = False
                End If

                _TipiSpesa(i) = singSpesa

                i += 1
            Next

            q.Kill()

        End Sub

        ''' <summary>
        ''' Rebuilds _VociRifLex from Doc_Spese_Rif; a fresh structure per row means no values carry
        ''' over between rows.
        ''' </summary>
        Private Sub CaricaRifLex()

            Dim q As New QueryGest("Doc_Spese_Rif")
            ReDim _VociRifLex(q.Dtable.Rows.Count - 1)

            Dim i As Int16 = 0
            For Each row As DataRow In q.Dtable.Rows

                Dim singRif As New StrVoceLegislativa

                singRif.ID = row("ID")
                singRif.Descrizione = row("Descrizione").ToString.Trim
                singRif.DescrizioneInElenco = row("DescRif").ToString.Trim
                singRif.Attivo = row("Attivo")

                _VociRifLex(i) = singRif

                i += 1
            Next

            q.Kill()


        End Sub

        ''' <summary>
        ''' Linear search by type ID; returns Nothing when no loaded type matches.
        ''' </summary>
        Private Function ReturnRifLex(ByVal IDSpesa As Integer) As String
            For i As Int16 = 0 To _TipiSpesa.Length - 1
                If _TipiSpesa(i).ID = IDSpesa Then
                    Return _TipiSpesa(i).RiferimentoNormativo
                End If
            Next
            Return Nothing
        End Function

        Public Property RifLex_Item(ByVal Index As Int16) As StrVoceLegislativa
            Get
                Return _VociRifLex(Index)
            End Get
            Set(ByVal Value As StrVoceLegislativa)
                _VociRifLex(Index) = Value
            End Set

        End Property

        Public ReadOnly Property RifLex_Count() As Integer
            Get
                Return _VociRifLex.Length
            End Get
        End Property

        ''' <summary>
        ''' Handles an unloaded array by creating it; otherwise grows it by one. New items keep ID 0
        ''' until RifLex_save.
        ''' </summary>
        Public Sub RifLex_add(ByVal item As StrVoceLegislativa)
            If _VociRifLex Is Nothing Then
                ReDim _VociRifLex(0)
                _VociRifLex(0) = item
            Else
                ReDim Preserve _VociRifLex(_VociRifLex.Length)
                _VociRifLex(_VociRifLex.Length - 1) = item
            End If
        End Sub

        ''' <summary>
        ''' Changes only the in-memory entry; RifLex_save must run to store it.
        ''' </summary>
        Public Sub RifLex_Disabilita(ByRef Index As Int16)
            _VociRifLex(Index).Attivo = False
        End Sub

        ''' <summary>
        ''' Deletes by the entry's current ID, then reloads every reference, discarding unsaved
        ''' changes.
        ''' </summary>
        Public Sub RifLex_Elimina(ByRef Index As Int16)
            Dbase.SQLDelRecord("Spese_RiferimentiLex", "ID=" & _VociRifLex(Index).ID)
            CaricaRifLex()
        End Sub

        ''' <summary>
        ''' Same insert-or-update pattern as the other saves, applied to every reference entry.
        ''' </summary>
        Public Sub RifLex_save()
            For i As Integer = 0 To _VociRifLex.Length - 1
                Dbase.SQLField("Descrizione") = _VociRifLex(i).Descrizione
                Dbase.SQLField("DescRif") = _VociRifLex(i).DescrizioneInElenco
                Dbase.SQLField("attivo") = _VociRifLex(i).Attivo
                If _VociRifLex(i).ID = 0 Then
                    Dbase.SQLAddrecord("Spese_RiferimentiLex")
                    _VociRifLex(i).ID = Dbase.LastID("Spese_RiferimentiLex")
                Else
                    Dbase.SQLUpdateRecord("Spese_RiferimentiLex", "ID = " & _VociRifLex(i).ID)
                End If
            Next
        End Sub

    End Class

#End Region

    ''' <summary>
    ''' Delivery destinations of one customer, loaded when constructed and saved to
    ''' Clienti_Destinazioni.
    ''' </summary>
    Public Class Destinazioni

        ''' <summary>
        ''' comune and prov come only from the load query and are not written by save.
        ''' </summary>
        Public Structure StrDestinazione
            Dim ID As Integer
            Dim IDCliente As Integer
            Dim Descrizione As String
            Dim indirizzo As String
            Dim IDComune As Integer
            Dim telefono As String
            Dim fax As String
            Dim comune As String
            Dim prov As String
            Dim cap As String
            Dim note As String
        End Structure

        ''' <summary>
        ''' Input shape for add; it carries no comune or prov.
        ''' </summary>
        Public Structure StrAddDestinazione
            Dim ID As Integer
            Dim IDCliente As Integer
            Dim Descrizione As String
            Dim indirizzo As String
            Dim IDComune As Integer
            Dim telefono As String
            Dim fax As String
            Dim CAP As String
            Dim note As String
        End Structure

        Private _IDCliente As Integer
        Private _Destinazioni As StrDestinazione()

        Public Sub New(ByVal IDCliente As Integer)
            _IDCliente = IDCliente
            Open()
        End Sub

        ''' <summary>
        ''' Replaces the whole array with the rows of the Destinazione query for _IDCliente; a reset
        ''' per row keeps values from leaking between rows.
        ''' </summary>
        Private Sub Open()
            Dim singDest As StrDestinazione
            Dim q As New QueryGest("Destinazione")
            q(0).Valore = _IDCliente

            ReDim _Destinazioni(q.Dtable.Rows.Count - 1)

            Dim i As Int16 = 0
            For Each row As DataRow In q.Dtable.Rows
                singDest = Nothing
                With singDest
                    .ID = row("ID")
                    .IDCliente = _IDCliente
                    .Descrizione = row("Descrizione").ToString.Trim
                    .IDComune = row("IDCOMUNE")

                    ' When the destination's own cap is empty, including a null column, the
                    ' comucap column is used instead.
                    If row("cap").ToString = "" Then
                        .cap = row("comucap").ToString.Trim

                    Else
                        .cap = row("cap").ToString.Trim
                    End If

                    .comune = row("comune").ToString.Trim
                    .indirizzo = row("indirizzo").ToString.Trim
                    .prov = row("prov").ToString.Trim
                    .telefono = row("telefono").ToString.Trim
                    .fax = row("fax").ToString.Trim
                    .note = row("Note").ToString.Trim

                End With
                _Destinazioni(i) = singDest
                i += 1
            Next

            q.Kill()

        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return _Destinazioni.Length
            End Get
        End Property

        Default Public Property Item(ByVal index As Int16) As StrDestinazione
            Get
                Return _Destinazioni(index)
            End Get

            Set(ByVal Value As StrDestinazione)
                _Destinazioni(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns the internal array itself, so changes made through it alter this collection.
        ''' </summary>
        Public ReadOnly Property b() As StrDestinazione()
            Get
                Return _Destinazioni
            End Get
        End Property

        ''' <summary>
        ''' Updates an entry only when Value.ID is nonzero and both ID and Descrizione match.
        ''' Otherwise a new entry with ID 0 is appended, which save inserts; for example ID 7 with a
        ''' changed Descrizione adds a new row and leaves entry 7 as it was.
        ''' </summary>
        Public WriteOnly Property add() As StrAddDestinazione
            Set(ByVal Value As StrAddDestinazione)

                For i As Int16 = 0 To _Destinazioni.Length - 1
                    If Value.ID <> 0 And _Destinazioni(i).ID = Value.ID And _Destinazioni(i).Descrizione = Value.Descrizione Then
                        With _Destinazioni(i)
                            .IDCliente = Value.IDCliente
                            .Descrizione = Value.Descrizione
                            .indirizzo = Value.indirizzo
                            .IDComune = Value.IDComune
                            .telefono = Value.telefono
                            .fax = Value.fax
                            .cap = Value.CAP
                            .note = Value.note
                        End With
                        Exit Property
                    End If
                Next

                ReDim Preserve _Destinazioni(_Destinazioni.Length)
                Dim d As New StrDestinazione
                With d
                    .IDCliente = Value.IDCliente
                    .Descrizione = Value.Descrizione
                    .indirizzo = Value.indirizzo
                    .IDComune = Value.IDComune
                    .telefono = Value.telefono
                    .fax = Value.fax
                    .cap = Value.CAP
                    .note = Value.note
                End With

                _Destinazioni(_Destinazioni.Length - 1) = d

            End Set
        End Property

        ''' <summary>
        ''' The ID is read before the array is compacted, because the index no longer points to it
        ''' afterwards; the final Open reloads from the database, so unsaved entries are lost.
        ''' </summary>
        Public Sub RemoveAt(ByVal Index As Int16)

            Dim id As Integer = _Destinazioni(Index).ID
            If _Destinazioni.Length = 1 Then
                _Destinazioni = Nothing
            Else
                ' Sized one smaller than the current array, since exactly one index is skipped.
                Dim t((_Destinazioni.Length - 2)) As StrDestinazione
                Dim ii As Int16 = 0
                For i As Int16 = 0 To _Destinazioni.Length - 1
                    If i <> Index Then
                        t(ii) = _Destinazioni(i)
                        ii += 1
                    End If
                Next

                _Destinazioni = t
            End If

            Dbase.SQLDelRecord("Clienti_Destinazioni", "ID = " & id)
            Open()

        End Sub

        ''' <summary>
        ''' Requires a non-Nothing array; Open always leaves at least an empty one.
        ''' </summary>
        Public Sub save()

            For i As Int16 = 0 To _Destinazioni.Length - 1

                Dbase.SQLField("IDCliente") = _Destinazioni(i).IDCliente
                Dbase.SQLField("Descrizione") = _Destinazioni(i).Descrizione
                Dbase.SQLField("indirizzo") = _Destinazioni(i).indirizzo
                Dbase.SQLField("IDComune") = _Destinazioni(i).IDComune
                Dbase.SQLField("telefono") = _Destinazioni(i).telefono
                Dbase.SQLField("fax") = _Destinazioni(i).fax
                Dbase.SQLField("CAP") = _Destinazioni(i).cap
                Dbase.SQLField("note") = _Destinazioni(i).note

                If _Destinazioni(i).ID = 0 Then
                    Dbase.SQLAddrecord("Clienti_Destinazioni")
                    _Destinazioni(i).ID = Dbase.LastID("Clienti_Destinazioni")

                Else
                    Dbase.SQLUpdateRecord("Clienti_Destinazioni", "ID = " & _Destinazioni(i).ID)
                End If
            Next

        End Sub

    End Class

    Partial Public Class ClsTrasporto

        Private _Trasporto As StrTrasporto

        Private Const ConstNumCharNote As Int16 = 30

        Private _Vettori As StrVal()
        Private _AspettoBeni As StrVal()
        Private _porto As StrVal()
        Private _modalita As TypeDocModalita
        Private _tabella As String

        ''' <summary>
        ''' _tabella is set before carica_Trasporto runs: Acquisto maps to Acquisti and any other
        ''' mode to Vendita.
        ''' </summary>
        Public Sub New(ByVal IDDoc As Integer, ByVal Modalita As TypeDocModalita)

            _modalita = Modalita

            Select Case _modalita

                Case Is = TypeDocModalita.Acquisto
                    _tabella = "Acquisti"

                Case Else
                    _tabella = "Vendita"
            End Select

            _Trasporto.IDDOC = IDDoc
            carica_Trasporto()
        End Sub

        ''' <summary>
        ''' Sets only the mode and table; no IDDOC is assigned and nothing is loaded, so _Trasporto
        ''' keeps its default values.
        ''' </summary>
        Public Sub New(ByVal Modalita As TypeDocModalita)

            _modalita = Modalita

            Select Case Modalita

                Case Is = TypeDocModalita.Acquisto
                    _tabella = "Acquisti"
                Case Else
                    _tabella = "Vendita"
            End Select
        End Sub

    End Class

End Class
