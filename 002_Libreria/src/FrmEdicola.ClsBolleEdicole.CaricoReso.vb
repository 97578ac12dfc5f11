' Keeps two in-memory arrays of article records for the current bolla: BollaCaricoTmp for loads
' and BollaResoTmp for returns. The Add properties grow an array by one slot at a time, and the
' Remove methods shrink it by copying the remaining entries into a smaller array. Adding an entry
' that matches an existing one replaces it in place instead of appending. For loads, a replacement
' can also sum the quantities and is reported through the modificatoCaricoArt and
' modificatoCaricoArticolo properties. ResoSave writes the return array to the database: it first
' deletes stored returns of this bolla that are no longer in the array, then inserts or updates
' every entry and recomputes the article totals.
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FrmEdicola
    Inherits System.Windows.Forms.Form

    Partial Public Class ClsBolleEdicole

        Public Enum EnuTipoRicercaIDArticolo
            CodBar = 0
            Testo = 1
            CodiceArticolo = 2
        End Enum

#Region " CARICO PROPRIETA E FUNZIONI"

#Region " AGGIUNGERE "
        ''' <summary>
        ''' A load entry matches when it has the same IDArt and Uscita. For example, with summing
        ''' on, a stored entry with QBolla 5, QConsegnata 5 and QMagazzino 5 plus an incoming QBolla
        ''' of 3 becomes 8, 8 and 8. The incoming QConsegnata and QMagazzino are ignored and rebuilt
        ''' from the incoming QBolla.
        ''' </summary>
        Public WriteOnly Property CaricoAdd() As ClsEdicola.StrArticoloEdicola
            Set(ByVal value As ClsEdicola.StrArticoloEdicola)
                Dim i As Short

                ' The first add creates a one-element array.
                If BollaCaricoTmp Is Nothing Then
                    ReDim BollaCaricoTmp(0)
                    BollaCaricoTmp(0) = value
                Else
                    For i = 0 To BollaCaricoTmp.Length - 1
                        If BollaCaricoTmp(i).IDArt = value.IDArt And BollaCaricoTmp(i).Uscita = value.Uscita Then
                            If SetEdicola.Default.CaricoStessoArtsommaqu Then
                                value.QConsegnata = value.QBolla + BollaCaricoTmp(i).QConsegnata
                                value.QMagazzino = value.QBolla + BollaCaricoTmp(i).QMagazzino
                                value.QBolla += BollaCaricoTmp(i).QBolla
                            End If
                            BollaCaricoTmp(i) = value
                            ' Only the replace path sets the flag and records the article, so
                            ' callers can tell a merge from a new row. Nothing here clears the
                            ' flag again; callers reset it through modificatoCaricoArt.
                            _modificatoCaricoArt = True
                            _artModificato = value
                            Exit Property
                        End If
                    Next

                    ' ReDim Preserve with the current Length as the new upper bound grows the
                    ' array by exactly one slot, so 3 elements (0..2) become 4 (0..3), and the
                    ' value goes in the new last slot.
                    ReDim Preserve BollaCaricoTmp(BollaCaricoTmp.Length)
                    BollaCaricoTmp(BollaCaricoTmp.Length - 1) = value
                End If

            End Set
        End Property


#End Region

#Region " MODIFICATO"
        Public Property modificatoCaricoArt() As Boolean
            Get
                Return _modificatoCaricoArt
            End Get
            Set(ByVal Value As Boolean)
                _modificatoCaricoArt = Value
            End Set
        End Property
        Public Property modificatoCaricoArticolo() As ClsEdicola.StrArticoloEdicola
            Get
                Return _artModificato
            End Get
            Set(ByVal Value As ClsEdicola.StrArticoloEdicola)
                _artModificato = Value
            End Set
        End Property

#End Region

#Region " RIMUOVI"
        ''' <summary>
        ''' Copies every entry except the one at Index into a new array, keeping their order. If the
        ''' removed entry is already stored (ID not zero), its Edicola_ArtBol row is deleted, and so
        ''' is its Edicola_Resi row when IDReso is set.
        ''' </summary>
        Public Sub CaricoRemove(ByVal Index As Short)
            Dim i As Short
            Dim j As Short
            Dim myarray() As ClsEdicola.StrArticoloEdicola

            If BollaCaricoTmp.Length = 0 Then Exit Sub

            ' An upper bound of Length - 2 gives one element fewer; with a single entry the result
            ' is an empty array.
            ReDim myarray(BollaCaricoTmp.Length - 2)

            j = 0
            For i = 0 To BollaCaricoTmp.Length - 1
                If i <> Index Then
                    myarray(j) = BollaCaricoTmp(i)
                    j += 1
                Else
                    If BollaCaricoTmp(i).ID <> 0 Then
                        Generale.Dbase.SQLDelRecord("Edicola_ArtBol", "ID = " & BollaCaricoTmp(i).ID)
                        If BollaCaricoTmp(i).IDReso <> 0 Then
                            Generale.Dbase.SQLDelRecord("Edicola_Resi", "ID = " & BollaCaricoTmp(i).IDReso)
                        End If
                    End If
                End If
            Next
            BollaCaricoTmp = myarray
        End Sub

        ''' <summary>
        ''' After this, the next CaricoAdd starts a fresh one-element array.
        ''' </summary>
        Public Sub Carico_Clear()
            BollaCaricoTmp = Nothing
        End Sub

#End Region

#Region " RICHIAMA"
        ''' <summary>
        ''' The getter returns the array reference itself, so element changes a caller makes through
        ''' it are seen here.
        ''' </summary>
        Public Property CaricoArticoliTmp() As ClsEdicola.StrArticoloEdicola()
            Get
                Return BollaCaricoTmp
            End Get
            Set(ByVal value As ClsEdicola.StrArticoloEdicola())
                BollaCaricoTmp = value
            End Set
        End Property
#End Region

#End Region

#Region " RESO PROPRIETA E FUNZIONI"
#Region " AGGIUNGI"
        ''' <summary>
        ''' A return entry matches only when ID, IDArt and Uscita are all equal. It is replaced as
        ''' is, with no quantity summing and no modified flag. Unsaved entries all have ID 0, so two
        ''' of them with the same IDArt and Uscita replace each other.
        ''' </summary>
        Public WriteOnly Property ResoAdd() As ClsEdicola.StrArticoloEdicola

            Set(ByVal value As ClsEdicola.StrArticoloEdicola)
                Dim i As Short

                If BollaResoTmp Is Nothing Then
                    ReDim BollaResoTmp(0)
                    BollaResoTmp(0) = value
                Else
                    For i = 0 To BollaResoTmp.Length - 1
                        If BollaResoTmp(i).ID = value.ID And BollaResoTmp(i).IDArt = value.IDArt And BollaResoTmp(i).Uscita = value.Uscita Then
                            BollaResoTmp(i) = value
                            Exit Property
                        End If
                    Next

                    ReDim Preserve BollaResoTmp(BollaResoTmp.Length)
                    BollaResoTmp(BollaResoTmp.Length - 1) = value
                End If

            End Set
        End Property
#End Region

#Region " SALVA"
        ''' <summary>
        ''' Runs in two passes: it removes stored returns that are gone from the array, then writes
        ''' each array entry. It does nothing when the array is Nothing.
        ''' </summary>
        Public Sub ResoSave()
            Dim i As Short
            Dim k As Short
            Dim m As Integer
            Dim TmpRows() As DataRow
            Dim ValoreResoArt As Boolean
            Dim TmpDtb As New DataTable
            Dim TmpReso As DataTable
            Dim ValoreRowResoArt As DataRow

            If BollaResoTmp Is Nothing Then Exit Sub

            ' When the setting is on, the ID, IDArt, QM and QResa values of Edicola_ArtBol rows
            ' are loaded once. The first pass reads them to give returned quantities back to QM.
            If SetEdicola.Default.RipristinaQuMagaResiIfModifica Then
                TmpDtb = Generale.Dbase.DatasetOpen("select ID, IDArt, QM, QResa from Edicola_ArtBol where Scadenza > '01/01/2009'", "AllArtsEdicArtBol")
            End If
            ' Empties any earlier contents of the BollaResoTmp table in myDataSet before it is
            ' reloaded.
            If Not Generale.Dbase.myDataSet.Tables("BollaResoTmp") Is Nothing Then
                Generale.Dbase.myDataSet.Tables("BollaResoTmp").Clear()
            End If
            TmpReso = Generale.Dbase.DatasetOpen("select IDArtbol from Edicola_Resi where IDBolla = " & _Bolla.ID, "BollaResoTmp")
            ValoreResoArt = False
            If TmpReso.Rows.Count > 0 Then

                ' A stored return whose IDArtBol matches no ID in the array is no longer wanted.
                For Each ValoreRowResoArt In TmpReso.Rows
                    ValoreResoArt = False
                    For k = 0 To BollaResoTmp.Length - 1
                        If BollaResoTmp(k).ID = ValoreRowResoArt.Item("IDArtBol") Then
                            ValoreResoArt = True
                            Exit For
                        End If
                    Next
                    If ValoreResoArt = False Then
                        'Cancella reso e mette quantità a zero su edicola artbol.
                        Generale.Dbase.SQLDelRecord("Edicola_Resi", "IDBolla= " & _Bolla.ID & " and IDArtBol = " & ValoreRowResoArt.Item("IDArtBol"))
                        ' Fields are staged through SQLField and then used by the following
                        ' SQLUpdateRecord or SQLAddrecord call.
                        Generale.Dbase.SQLField("Reso") = 0
                        Generale.Dbase.SQLUpdateRecord("Edicola_ArtBol", "ID = " & ValoreRowResoArt.Item("IDArtBol"))
                        'Qui riporto la quantità resa nella quantità di magazzino
                        If SetEdicola.Default.RipristinaQuMagaResiIfModifica Then
                            'recupero la quantita di magazzino edicola_artbol
                            TmpRows = TmpDtb.Select("ID = " & ValoreRowResoArt.Item("IDArtBol"))

                            m = CInt(TmpRows(0).Item("IDArt"))

                            ' Adds the stored QResa back to QM and zeroes QResa. For example, QM 4
                            ' with QResa 2 becomes QM 6 with QResa 0.
                            Generale.Dbase.EseguiComando("update Edicola_ArtBol set QM = QM + " & TmpRows(0).Item("QResa") & ", QResa = 0 where ID = " & ValoreRowResoArt.Item("IDArtBol"))
                        End If

                    End If
                Next
            End If

            If SetEdicola.Default.RipristinaQuMagaResiIfModifica Then
                Generale.Dbase.myDataSet.Tables("AllArtsEdicArtBol").Clear()
            End If

            Generale.Dbase.myDataSet.Tables("BollaResoTmp").Clear()

            For i = 0 To BollaResoTmp.Length - 1
                k = i
                Generale.Dbase.SQLField("QResa") = BollaResoTmp(k).QResa
                Generale.Dbase.SQLField("IDArt") = BollaResoTmp(k).IDArt
                ' Uses the entry's own IDBolla when it is positive; otherwise it uses the current
                ' bolla's ID.
                If BollaResoTmp(k).IDBolla > 0 Then
                    Generale.Dbase.SQLField("IDBolla") = BollaResoTmp(k).IDBolla
                Else
                    Generale.Dbase.SQLField("IDBolla") = _Bolla.ID
                End If
                ' For a new return (IDReso 0), the stored QM is QMagazzino minus QResa, for
                ' example 10 - 3 = 7. An existing return writes QMagazzino unchanged, because that
                ' value was already reduced when the return was first saved, so saving twice
                ' subtracts QResa only once.
                If BollaResoTmp(k).IDReso = 0 Then
                    Generale.Dbase.SQLField("QM") = BollaResoTmp(k).QMagazzino - BollaResoTmp(k).QResa
                Else
                    Generale.Dbase.SQLField("QM") = BollaResoTmp(k).QMagazzino
                End If
                Generale.Dbase.SQLField("Reso") = 1
                Generale.Dbase.SQLField("IDSottoCatego") = BollaResoTmp(k).IDSottoCategoria
                Generale.Dbase.SQLField("IDCadenza") = BollaResoTmp(k).Cadenza
                Generale.Dbase.SQLField("Descrizione") = BollaResoTmp(k).Descrizione
                Generale.Dbase.SQLField("Uscita") = BollaResoTmp(k).Uscita
                Generale.Dbase.SQLField("PrzVendita") = BollaResoTmp(k).PrzVendita
                Generale.Dbase.SQLField("PrzAcquisto") = BollaResoTmp(k).PrzAcquisto
                Generale.Dbase.SQLField("Sottotitolo") = BollaResoTmp(k).SottoTitolo
                Generale.Dbase.SQLField("QB") = BollaResoTmp(k).QBolla
                ' A Scadenza that is not a date or is too early is replaced by the result of
                ' ReturnCadenza for the entry's Cadenza. The new value is also stored back in the
                ' array.
                If Not IsDate(BollaResoTmp(k).Scadenza) Or BollaResoTmp(k).Scadenza < CDate("01/01/1900") Then
                    BollaResoTmp(k).Scadenza = ReturnCadenza(BollaResoTmp(k).Cadenza)
                End If
                Generale.Dbase.SQLField("Scadenza") = BollaResoTmp(k).Scadenza
                Generale.Dbase.SQLField("CDeposito") = BollaResoTmp(k).ContoDeposito
                ' ID 0 means the entry is not stored yet. The new ID is read back through LastID
                ' so that the Edicola_Resi row and later saves refer to it.
                If BollaResoTmp(k).ID = 0 Then
                    Generale.Dbase.SQLAddrecord("Edicola_ArtBol")
                    BollaResoTmp(k).ID = Generale.Dbase.LastID("Edicola_ArtBol")
                Else
                    Generale.Dbase.SQLUpdateRecord("Edicola_ArtBol", "ID = " & BollaResoTmp(k).ID)
                End If
                Generale.Dbase.SQLField("IDArtBol") = BollaResoTmp(k).ID
                ' The Edicola_Resi row always points to the current bolla, even when the
                ' Edicola_ArtBol row above took the entry's own IDBolla.
                Generale.Dbase.SQLField("IDBolla") = _Bolla.ID
                If BollaResoTmp(k).IDReso = 0 Then
                    Generale.Dbase.SQLAddrecord("Edicola_Resi")
                    BollaResoTmp(k).IDReso = Generale.Dbase.LastID("Edicola_Resi")
                    ' Keeps the in-memory QMagazzino equal to the QM just written.
                    BollaResoTmp(k).QMagazzino = BollaResoTmp(k).QMagazzino - BollaResoTmp(k).QResa
                Else
                    Generale.Dbase.SQLUpdateRecord("Edicola_Resi", "ID = " & BollaResoTmp(k).IDReso)
                End If

                ' After each entry is written, sets Qu_Ordinario.Quantita for the article to the
                ' sum of QM over all Edicola_ArtBol rows with that IDArt.
                Generale.Dbase.EseguiComando("UPDATE dbo.Qu_Ordinario SET " & _
                             " Quantita = " & _
                             "(SELECT SUM(QM) AS QuArts FROM  dbo.Edicola_ArtBol " & _
                             "GROUP BY IDArt HAVING (IDArt = " & BollaResoTmp(k).IDArt & ")) " & _
                             "WHERE (IDArt = " & BollaResoTmp(k).IDArt & ")")


            Next

        End Sub
#End Region
#Region " RIMUOVI"
        ''' <summary>
        ''' Only rebuilds the array. Stored rows of the removed entry are deleted by the next
        ''' ResoSave, whose first pass no longer finds their IDArtBol in the array.
        ''' </summary>
        Public Sub ResoRemove(ByVal index As Short)
            Dim i As Short
            Dim j As Short
            Dim myarray() As ClsEdicola.StrArticoloEdicola

            If BollaResoTmp.Length = 0 Then Exit Sub

            ReDim myarray(BollaResoTmp.Length - 2)
            j = 0
            For i = 0 To BollaResoTmp.Length - 1
                If i <> index Then
                    myarray(j) = BollaResoTmp(i)
                    j += 1
                End If
            Next

            BollaResoTmp = myarray
        End Sub
#End Region
#Region " RECUPERO"
        ''' <summary>
        ''' The getter returns the array reference itself, so a caller's element changes are kept
        ''' here.
        ''' </summary>
        Public Property ResoArticoliTmp() As ClsEdicola.StrArticoloEdicola()
            Get
                Return BollaResoTmp
            End Get
            Set(ByVal value As ClsEdicola.StrArticoloEdicola())
                BollaResoTmp = value
            End Set
        End Property

#End Region
        ''' <summary>
        ''' After clearing, ResoSave returns at once and no stored returns are deleted.
        ''' </summary>
        Public Sub ResoClear()
            BollaResoTmp = Nothing
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' Orders articles by Descrizione in ascending order, using the Visual Basic string operators,
    ''' so case handling follows the Option Compare setting. Equal descriptions compare as 0.
    ''' </summary>
    Public Class SortArrayDescrizione
        Implements System.Collections.Generic.IComparer(Of ClsEdicola.StrArticoloEdicola)
        Public Function Compare(ByVal x As ClsEdicola.StrArticoloEdicola, ByVal y As ClsEdicola.StrArticoloEdicola) As Integer Implements System.Collections.Generic.IComparer(Of ClsEdicola.StrArticoloEdicola).Compare
            If x.Descrizione > y.Descrizione Then
                Return 1
            End If
            If x.Descrizione < y.Descrizione Then
                Return -1
            End If
            Return 0
        End Function
    End Class

End Class
