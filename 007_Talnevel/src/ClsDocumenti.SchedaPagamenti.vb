' Groups helper classes for documents. Magazzini turns rows of an article table, filtered by
' warehouse ID, into MagazzinoQuantita values. ClsSchedaPagamenti fills four lookup lists from
' text files under Generale.AppLocal, then loads or writes one payment schedule per document in a
' table whose name depends on the purchase or sale mode. ClsSpeseDocumento gathers expense lines
' for a customer, a supplier or a payment schedule, with the table and holder names fixed by the
' mode before anything is read. Lookups in the lists either search by stored ID, falling back to
' the first entry, or map an enum member straight to an array position.
Partial Public Class ClsDocumenti
#Region "Classi di appoggio"

#Region "Magazzini"
    Partial Public Class Magazzini
        ''' <summary>
        ''' Filters DTableAllArts with a DataTable.Select expression on IDMaga and copies each
        ''' matching row into a new array, one element per row and in Select order. No match returns
        ''' Nothing rather than an empty array, so callers must test for Nothing. Text columns pass
        ''' through ToString, so a DBNull there becomes an empty string. A DBNull in a numeric or
        ''' Boolean column makes the implicit conversion throw.
        ''' </summary>
        Function ReturnMagazzinoQuArts(ByVal IDMagazzino As Integer) As MagazzinoQuantita()
            Dim d() As DataRow = DTableAllArts.Select("IDMaga = " & IDMagazzino), i As Short
            Dim appMagQu As MagazzinoQuantita
            If d.Length = 0 Then Return Nothing

            ReDim ReturnMagazzinoQuArts(d.Length - 1)
            i = 0
            For Each dr As DataRow In d
                ' The structure is a value type, so assigning Nothing resets every field to its
                ' default before the row is copied in. No field from the previous row can leak
                ' into this element.
                appMagQu = Nothing
                appMagQu.ID = dr("ID")
                appMagQu.IDArt = dr("IDArt")
                appMagQu.codArt = dr("CodiceArticolo").ToString.Trim
                appMagQu.IDMagazzino = dr("IDMaga")
                appMagQu.IDCatego = dr("IDCatego")
                appMagQu.IDSottoCatego = dr("IDSottoCatego")
                appMagQu.DescMagazzino = dr("DescMaga").ToString.Trim
                appMagQu.DescArt = dr("DescArt").ToString.Trim
                appMagQu.categoria = dr("categoria").ToString.Trim
                appMagQu.PuntoVendita = dr("PuntoVendita")
                appMagQu.Quantita = dr("Quantita")
                appMagQu.Predefinito = dr("Predefinito")
                ' SetValue stores a copy of the structure, so reusing appMagQu on the next pass
                ' does not change elements already stored.
                ReturnMagazzinoQuArts.SetValue(appMagQu, i)
                i += 1
            Next

        End Function

        Enum TipoRicerca
            IDArticolo
            IDMagazzino
        End Enum
        Public Structure Magazzino
            Dim ID As Integer
            Dim Descrizione As String
            Dim PuntoVendita As Boolean
        End Structure
        ''' <summary>
        ''' One article's stock in one warehouse, as built by ReturnMagazzinoQuArts from a single
        ''' row; ID is that row's own key, distinct from IDArt and IDMagazzino.
        ''' </summary>
        Public Structure MagazzinoQuantita
            Dim ID As Integer
            Dim IDMagazzino As Integer
            Dim IDArt As Integer
            Dim codArt As String
            Dim DescArt As String
            Dim DescMagazzino As String
            Dim categoria As String
            Dim IDCatego As Integer
            Dim IDSottoCatego As Integer
            Dim PuntoVendita As Boolean
            Dim Quantita As Double
            Dim Predefinito As Boolean
        End Structure

    End Class
#End Region

#Region "Listini"
#End Region

#Region "Schede pagamenti"


    Partial Public Class ClsSchedaPagamenti
        ''' <summary>
        ''' Reads Cadenza.csb through FileText with "&lt;" and "&gt;" as field delimiters. Each row
        ''' becomes one StructVal, taking field 0 as ID, 1 as Nome and 2 as attivo. The array is
        ''' sized to the row count, so positions follow the file's row order. The enum overload of
        ''' SchedaPagamentoPeriodico indexes this array by position.
        ''' </summary>
        Private Sub CaricaPeriodico()
            Dim F As New FileText(Generale.AppLocal & "Documenti\Cadenza.csb")
            F.CharOpen = "<"
            F.CharClose = ">"
            F.Open()
            ReDim Periodici(F.numeroRighe - 1)
            Dim appID As Short = 0
            For i = 0 To F.numeroRighe - 1
                Periodici(appID).ID = F.Riga(i, 0)
                Periodici(appID).Nome = F.Riga(i, 1)
                Periodici(appID).attivo = F.Riga(i, 2)
                appID += 1
            Next
        End Sub
        Dim Periodici() As StructVal
        ''' <summary>
        ''' Searches Periodici for an entry whose stored ID equals the argument and returns the
        ''' first match. When nothing matches it returns element 0 instead of failing. An Integer
        ''' argument, as CaricaScheda passes, picks this overload; an enum member picks the
        ''' positional one below.
        ''' </summary>
        Default ReadOnly Property SchedaPagamentoPeriodico(ByVal ID As Integer) As StructVal
            Get
                Dim n As Short = 0
                For Each s As StructVal In Periodici
                    If s.ID = ID Then
                        Return Periodici(n)
                    End If
                    n += 1
                Next
                Return Periodici(0)

            End Get
        End Property
        ''' <summary>
        ''' Maps the enum to an array position, not to a stored ID, and the mapping does not follow
        ''' the enum's declared order. For example, Settimanale has enum value 1 but reads
        ''' Periodici(2), and Personalizzati, declared last with value 9, reads Periodici(1). This
        ''' holds only if the file rows come in that order and number at least ten.
        ''' </summary>
        Default ReadOnly Property SchedaPagamentoPeriodico(ByVal PagamentoPeriodico As TypeSchedaPagamentoPeriodico) As StructVal
            Get
                Dim ID As Short = 0
                Select Case PagamentoPeriodico
                    Case TypeSchedaPagamentoPeriodico.Mensile
                        ID = 0
                    Case TypeSchedaPagamentoPeriodico.Personalizzati
                        ID = 1
                    Case TypeSchedaPagamentoPeriodico.Settimanale
                        ID = 2
                    Case TypeSchedaPagamentoPeriodico.quindicinale
                        ID = 3
                    Case TypeSchedaPagamentoPeriodico.Bimestrale
                        ID = 4
                    Case TypeSchedaPagamentoPeriodico.Trimestrale
                        ID = 5
                    Case TypeSchedaPagamentoPeriodico.Quadrimestrale
                        ID = 6
                    Case TypeSchedaPagamentoPeriodico.Pentamestrale
                        ID = 7
                    Case TypeSchedaPagamentoPeriodico.Semestrale
                        ID = 8
                    Case TypeSchedaPagamentoPeriodico.Annuale
                        ID = 9
                End Select
                Return Periodici(ID)
            End Get
        End Property


        ''' <summary>
        ''' One entry per row of TipoPagamento.csb, filled by CaricaTipiPagamento; the
        ''' SchedaTipoPagamento overloads read it.
        ''' </summary>
        Dim TipiPagamenti() As StructVal
        Private Sub CaricaTipiPagamento()
            Dim F As New FileText(Generale.AppLocal & "Documenti\TipoPagamento.csb")
            F.CharOpen = "<"
            F.CharClose = ">"
            F.Open()
            ReDim TipiPagamenti(F.numeroRighe - 1)
            Dim appID As Short = 0
            For i = 0 To F.numeroRighe - 1
                TipiPagamenti(appID).ID = F.Riga(i, 0)
                TipiPagamenti(appID).Nome = F.Riga(i, 1)
                TipiPagamenti(appID).attivo = F.Riga(i, 2)
                appID += 1
            Next
        End Sub
        ''' <summary>
        ''' Returns the first entry whose ID equals the argument, or element 0 if none does. Only a
        ''' Short argument selects this overload. A plain Integer argument binds to the overload
        ''' that returns the enum, so pass a Short to get a StructVal.
        ''' </summary>
        Function SchedaTipoPagamento(ByVal ID As Short) As StructVal
            Dim n As Short = 0
            For Each s As StructVal In TipiPagamenti
                If s.ID = ID Then
                    Return TipiPagamenti(n)
                End If
                n += 1
            Next
            Return TipiPagamenti(0)
        End Function
        ''' <summary>
        ''' Maps each member to a fixed array position. The two transferable-cheque members are
        ''' swapped relative to their declared order: Assegno_Bancario_Non_Trasferibile, enum value
        ''' 4, reads position 5. Assegno_Bancario_Trasferibile, enum value 5, reads position 4. A
        ''' value matching no Case keeps position 0.
        ''' </summary>
        Function SchedaTipoPagamento(ByVal TipoPagamento As TypeSchedaTipoPagamento) As StructVal
            Dim ID As Short = 0
            Select Case TipoPagamento
                Case TypeSchedaTipoPagamento.Contanti
                    ID = 0
                Case TypeSchedaTipoPagamento.Rimessa_Diretta
                    ID = 1
                Case TypeSchedaTipoPagamento.Assegno_Circolare
                    ID = 2
                Case TypeSchedaTipoPagamento.Assegno_Bancario
                    ID = 3
                Case TypeSchedaTipoPagamento.Assegno_Bancario_Non_Trasferibile
                    ID = 5
                Case TypeSchedaTipoPagamento.Assegno_Bancario_Trasferibile
                    ID = 4
                Case TypeSchedaTipoPagamento.Finanziamento
                    ID = 6
                Case TypeSchedaTipoPagamento.Ricevuta_Bancaria
                    ID = 7
                Case TypeSchedaTipoPagamento.Avviso_Bancario
                    ID = 8
                Case TypeSchedaTipoPagamento.RID
                    ID = 9
                Case TypeSchedaTipoPagamento.Bonifico
                    ID = 10
                Case TypeSchedaTipoPagamento.Tratta
                    ID = 11
                Case TypeSchedaTipoPagamento.Cessioni
                    ID = 12
            End Select
            Return TipiPagamenti(ID)
        End Function
        ''' <summary>
        ''' Inverse of the enum-to-position mapping above, so a position read from the list
        ''' round-trips. For example, 4 returns Assegno_Bancario_Trasferibile, which the enum
        ''' overload maps back to position 4. Any ID outside 0 to 12 yields Rimessa_Diretta.
        ''' </summary>
        Function SchedaTipoPagamento(ByVal ID As Integer) As TypeSchedaTipoPagamento
            Dim x As Short = 0
            Select Case ID
                Case 0
                    Return TypeSchedaTipoPagamento.Contanti
                Case 1
                    Return TypeSchedaTipoPagamento.Rimessa_Diretta
                Case 2
                    Return TypeSchedaTipoPagamento.Assegno_Circolare
                Case 3
                    Return TypeSchedaTipoPagamento.Assegno_Bancario
                Case 4
                    Return TypeSchedaTipoPagamento.Assegno_Bancario_Trasferibile
                Case 5
                    Return TypeSchedaTipoPagamento.Assegno_Bancario_Non_Trasferibile
                Case 6
                    Return TypeSchedaTipoPagamento.Finanziamento
                Case 7
                    Return TypeSchedaTipoPagamento.Ricevuta_Bancaria
                Case 8
                    Return TypeSchedaTipoPagamento.Avviso_Bancario
                Case 9
                    Return TypeSchedaTipoPagamento.RID
                Case 10
                    Return TypeSchedaTipoPagamento.Bonifico
                Case 11
                    Return TypeSchedaTipoPagamento.Tratta
                Case 12
                    Return TypeSchedaTipoPagamento.Cessioni
                Case Else
                    Return TypeSchedaTipoPagamento.Rimessa_Diretta
            End Select
        End Function
        ''' <summary>
        ''' One entry per row of TempoPagamento.csb, loaded by CaricaTempiPagamento the same way as
        ''' the other lists.
        ''' </summary>
        Dim TempiPagamenti() As StructVal
        Private Sub CaricaTempiPagamento()
            Dim F As New FileText(Generale.AppLocal & "Documenti\TempoPagamento.csb")
            F.CharOpen = "<"
            F.CharClose = ">"
            F.Open()
            ReDim TempiPagamenti(F.numeroRighe - 1)
            Dim appID As Short = 0
            For i = 0 To F.numeroRighe - 1
                TempiPagamenti(appID).ID = F.Riga(i, 0)
                TempiPagamenti(appID).Nome = F.Riga(i, 1)
                TempiPagamenti(appID).attivo = F.Riga(i, 2)
                appID += 1
            Next
        End Sub
        ''' <summary>
        ''' Searches by stored ID and falls back to element 0. As with SchedaTipoPagamento, only a
        ''' Short argument reaches this overload; an Integer binds to the one returning the enum.
        ''' </summary>
        Function SchedaTempoPagamento(ByVal ID As Short) As StructVal
            Dim n As Short = 0
            For Each s As StructVal In TempiPagamenti
                If s.ID = ID Then
                    Return TempiPagamenti(n)
                End If
                n += 1
            Next
            Return TempiPagamenti(0)
        End Function
        ''' <summary>
        ''' Here positions follow the declared order, 0 for A_Vista through 5 for Come_Convenuto.
        ''' The list file therefore needs at least six rows.
        ''' </summary>
        Function SchedaTempoPagamento(ByVal TempoPagamento As TypeSchedaTempoPagamento) As StructVal
            Dim ID As Short = 0
            Select Case TempoPagamento
                Case TypeSchedaTempoPagamento.A_Vista
                    ID = 0
                Case TypeSchedaTempoPagamento.Contrassegno
                    ID = 1
                Case TypeSchedaTempoPagamento.Dilazionato
                    ID = 2
                Case TypeSchedaTempoPagamento.Anticipato
                    ID = 3
                Case TypeSchedaTempoPagamento.Differito
                    ID = 4
                Case TypeSchedaTempoPagamento.Come_Convenuto
                    ID = 5
            End Select
            Return TempiPagamenti(ID)
        End Function
        ''' <summary>
        ''' Turns a stored position back into the enum. Any value outside 0 to 5 falls back to
        ''' Come_Convenuto, the same result as 5.
        ''' </summary>
        Function SchedaTempoPagamento(ByVal IDTempoPagamento As Integer) As TypeSchedaTempoPagamento
            Select Case IDTempoPagamento
                Case 0
                    Return TypeSchedaTempoPagamento.A_Vista
                Case 1
                    Return TypeSchedaTempoPagamento.Contrassegno
                Case 2
                    Return TypeSchedaTempoPagamento.Dilazionato
                Case 3
                    Return TypeSchedaTempoPagamento.Anticipato
                Case 4
                    Return TypeSchedaTempoPagamento.Differito
                Case 5
                    Return TypeSchedaTempoPagamento.Come_Convenuto
                Case Else
                    Return TypeSchedaTempoPagamento.Come_Convenuto
            End Select
        End Function

        ''' <summary>
        ''' One entry per row of PrimaRata.csb. It is reached only by position, through
        ''' SchedaPrimaRata, since no ID search exists for this list.
        ''' </summary>
        Private PrimeRate() As StructVal
        Private Sub CaricaPrimaRata()
            Dim F As New FileText(Generale.AppLocal & "Documenti\PrimaRata.csb")
            F.CharOpen = "<"
            F.CharClose = ">"
            F.Open()
            ReDim PrimeRate(F.numeroRighe - 1)
            Dim appID As Short = 0
            For i = 0 To F.numeroRighe - 1
                PrimeRate(appID).ID = F.Riga(i, 0)
                PrimeRate(appID).Nome = F.Riga(i, 1)
                PrimeRate(appID).attivo = F.Riga(i, 2)
                appID += 1
            Next
        End Sub

        ''' <summary>
        ''' Maps the first-instalment kind to a position that matches the declared enum order, 0 to
        ''' 6. The file needs at least seven rows.
        ''' </summary>
        Function SchedaPrimaRata(ByVal PrimaRata As TypeSchedaPrimaRata) As StructVal
            Dim appID As Short = 0
            Select Case PrimaRata
                Case TypeSchedaPrimaRata.Normale
                    appID = 0
                Case TypeSchedaPrimaRata.Imponibile
                    appID = 1
                Case TypeSchedaPrimaRata.Iva_Compresa
                    appID = 2
                Case TypeSchedaPrimaRata.Solo_IVA
                    appID = 3
                Case TypeSchedaPrimaRata.IVA_piuSpese
                    appID = 4
                Case TypeSchedaPrimaRata.Con_Spese
                    appID = 5
                Case TypeSchedaPrimaRata.Con_Spese_piuIVA
                    appID = 6

            End Select
            Return PrimeRate(appID)
        End Function

        Public Enum TypeSchedaPrimaRata
            Normale
            Imponibile
            Iva_Compresa
            Solo_IVA
            IVA_piuSpese
            Con_Spese
            Con_Spese_piuIVA
        End Enum

        ''' <summary>
        ''' One document's payment schedule. save writes, and CaricaScheda reads back, every field
        ''' except Prima_Rata, periodicita and PagamentiGiorniFissi. periodicita is rebuilt from
        ''' IDPeriodico on load, and PagamentiGiorniFissi comes from a separate table. A Date field
        ''' equal to Nothing, which is Date.MinValue, counts as unset.
        ''' </summary>
        Public Structure StrucSchedaPagamento
            Dim ID As Integer
            Dim IDDoc As Integer
            Dim IDTipoPagamento As Integer
            Dim IDTempoPagamento As Integer
            Dim Prima_Rata As TypeSchedaPrimaRata
            Dim periodicita As StructVal
            Dim IDPeriodico As Integer
            Dim PagamentiGiorniFissi() As StrucSchedaPagamentoaGiornoFisso
            Dim NumRate As Short
            Dim NumeroGiorniGiornoFisso As Short
            Dim DataFattura As Boolean
            Dim FineMese As Boolean
            Dim GiornoFisso As Date
            Dim Acconto As Double
            Dim DataAcconto As Date
        End Structure
        Public Structure StrucSchedaPagamentoaGiornoFisso
            Dim ID As Integer
            Dim Importo As Double
            Dim Datapagamento As Date
            Dim pagato As Boolean
        End Structure
        ''' <summary>
        ''' Filled by returnPagamentiGiorniFissi. The array is also what the loaded schedule's
        ''' PagamentiGiorniFissi refers to, so changing an element through either one shows in both.
        ''' </summary>
        Public SchedaPagamentiGiornoFisso() As StrucSchedaPagamentoaGiornoFisso
        Public Enum TypeSchedaPagamentoPeriodico
            Mensile
            Settimanale
            quindicinale
            Bimestrale
            Trimestrale
            Quadrimestrale
            Pentamestrale
            Semestrale
            Annuale
            Personalizzati
        End Enum
        Public Enum TypeSchedaTempoPagamento
            A_Vista
            Contrassegno
            Dilazionato
            Anticipato
            Differito
            Come_Convenuto
        End Enum
        Public Enum TypeSchedaTipoPagamento
            Contanti
            Rimessa_Diretta
            Assegno_Circolare
            Assegno_Bancario
            Assegno_Bancario_Non_Trasferibile
            Assegno_Bancario_Trasferibile
            Finanziamento
            Ricevuta_Bancaria
            Avviso_Bancario
            RID
            Bonifico
            Tratta
            Cessioni
        End Enum
        ''' <summary>
        ''' One row of a .csb list: field 0 is ID, field 1 is Nome and field 2 is attivo.
        ''' </summary>
        Structure StructVal
            Dim ID As Short
            Dim Nome As String
            Dim attivo As Boolean
        End Structure

        Overloads Property SchedaPagamento() As StrucSchedaPagamento
            Get
                Return _schedaPagamento
            End Get
            Set(ByVal Value As StrucSchedaPagamento)
                _schedaPagamento = Value
            End Set
        End Property
        Dim _modalita As ClsDocumenti.TypeDocModalita
        Dim _schedaPagamento As StrucSchedaPagamento
        Dim Tabella As String

        ReadOnly Property IDScheda() As Integer
            Get
                Return _schedaPagamento.ID
            End Get
        End Property
        Dim TipoPagamento As TypeSchedaTipoPagamento
        Dim TempoPagamento As TypeSchedaTempoPagamento
        Overloads Sub save()
            save(_schedaPagamento)
        End Sub
        ''' <summary>
        ''' Impostazioni_Iniziali must run first: it sets the table name and loads the frequency
        ''' list, and CaricaScheda needs both.
        ''' </summary>
        ''' <summary>
        ''' Writes the schedule into Doc_&lt;Tabella&gt;_SchedaPagamenti with the columns CaricaScheda
        ''' reads: a schedule with an ID updates its row, one without is added and takes the new ID.
        ''' </summary>
        Overloads Sub save(ByVal Scheda As StrucSchedaPagamento)
            ' Sets each column value on the shared Generale.Dbase before choosing insert or
            ' update. The two dates are set only when not Date.MinValue, so an unset date puts no
            ' value into that column on this call.
            With Generale.Dbase
                .SQLField("IDDoc") = Scheda.IDDoc
                .SQLField("IDTipoPagamento") = Scheda.IDTipoPagamento
                .SQLField("IDTempoPagamento") = Scheda.IDTempoPagamento
                .SQLField("IDPeriodicita") = Scheda.IDPeriodico
                .SQLField("GiorniScadenza") = Scheda.NumeroGiorniGiornoFisso
                .SQLField("NRate") = Scheda.NumRate
                .SQLField("Finemese") = Scheda.FineMese
                .SQLField("DataFattura") = Scheda.DataFattura
                If Scheda.GiornoFisso <> Nothing Then .SQLField("GiornoFisso") = Scheda.GiornoFisso
                .SQLField("Acconto") = Scheda.Acconto
                If Scheda.DataAcconto <> Nothing Then .SQLField("DataAcconto") = Scheda.DataAcconto
                ' ID 0 marks a schedule never stored. It is inserted, and LastID supplies the key
                ' it received. Any other ID updates the row with that key in the table for the
                ' current mode.
                If Scheda.ID = 0 Then
                    .SQLAddrecord("Doc_" & Tabella & "_SchedaPagamenti")
                    Scheda.ID = .LastID("Doc_" & Tabella & "_SchedaPagamenti")
                Else
                    .SQLUpdateRecord("Doc_" & Tabella & "_SchedaPagamenti", "ID = " & Scheda.ID)
                End If
            End With
            ' Scheda is a ByVal copy, so the caller's own structure never receives the new ID.
            ' Read it back through SchedaPagamento or IDScheda after saving.
            _schedaPagamento = Scheda
        End Sub
        ''' <summary>
        ''' Sets the mode, prepares the table name and lists, then loads the schedule stored for the
        ''' given document.
        ''' </summary>
        Sub New(ByVal IDDocumento As Integer, ByVal Modalita As TypeDocModalita)
            _modalita = Modalita
            Impostazioni_Iniziali()
            CaricaScheda(IDDocumento)
        End Sub

        ''' <summary>
        ''' Runs the stored query Doc_SchedaPagamento with the table name and document ID as its two
        ''' parameters. Every returned row overwrites _schedaPagamento, so with several rows the
        ''' last one wins. With no row, the structure keeps its defaults, ID 0 included, and a later
        ''' save inserts a new record.
        ''' </summary>
        Private Sub CaricaScheda(ByVal IDDocumento As Integer)
            Dim Q As New QueryGest("Doc_SchedaPagamento")
            Q(0).Valore = "Doc_" & Tabella & "_SchedaPagamenti"
            Q(1).Valore = IDDocumento
            For Each dr As DataRow In Q.Dtable.Rows
                _schedaPagamento.ID = dr("ID")
                _schedaPagamento.IDDoc = IDDocumento
                ' ID and IDDoc are already set when a row with no payment type stops the load. The
                ' query is released and the other fields keep their earlier values.
                If dr("IDTipoPagamento") Is DBNull.Value Then
                    Q.Kill()
                    Return
                End If
                _schedaPagamento.IDTipoPagamento = dr("IDTipoPagamento")
                _schedaPagamento.IDTempoPagamento = dr("IDTempoPagamento")
                _schedaPagamento.IDPeriodico = dr("IDPeriodicita")
                _schedaPagamento.NumeroGiorniGiornoFisso = dr("GiorniScadenza")
                _schedaPagamento.NumRate = dr("NRate")

                _schedaPagamento.FineMese = dr("Finemese")
                _schedaPagamento.DataFattura = dr("DataFattura")
                If Not dr("GiornoFisso") Is DBNull.Value Then _schedaPagamento.GiornoFisso = dr("GiornoFisso")
                _schedaPagamento.Acconto = dr("Acconto")
                If Not dr("DataAcconto") Is DBNull.Value Then _schedaPagamento.DataAcconto = dr("DataAcconto")
                _schedaPagamento.PagamentiGiorniFissi = returnPagamentiGiorniFissi(IDDocumento)
                ' IDPeriodico is an Integer, so this binds to the ID-search overload of the
                ' default property. An unknown ID yields the first frequency entry.
                _schedaPagamento.periodicita = SchedaPagamentoPeriodico(_schedaPagamento.IDPeriodico)
            Next
            Q.Kill()

        End Sub

        ''' <summary>
        ''' Reads the fixed-date instalments for the document from
        ''' Doc_&lt;Tabella&gt;_PagamentiDilazionati through a stored query. With no row it returns
        ''' Nothing and leaves the public SchedaPagamentiGiornoFisso array as it was. Otherwise it
        ''' replaces that array with one element per row and returns that same array.
        ''' </summary>
        Private Function returnPagamentiGiorniFissi(ByVal IDDocumento As Integer) As StrucSchedaPagamentoaGiornoFisso()
            Dim Q As New QueryGest("Doc_SchedaPagamento_GiorniFissi"), n As Short
            Q(0).Valore = "Doc_" & Tabella & "_PagamentiDilazionati"
            Q(1).Valore = IDDocumento
            If Q.Dtable.Rows.Count = 0 Then Q.Kill() : Return Nothing
            ReDim SchedaPagamentiGiornoFisso(Q.Dtable.Rows.Count - 1)
            n = 0
            For Each dr As DataRow In Q.Dtable.Rows
                Dim PGF As StrucSchedaPagamentoaGiornoFisso
                PGF.ID = dr("ID")
                PGF.Datapagamento = dr("Datapagamento")
                PGF.Importo = dr("importo")
                PGF.pagato = dr("pagato")
                SchedaPagamentiGiornoFisso(n) = PGF
                n += 1

            Next
            Q.Kill()
            Return SchedaPagamentiGiornoFisso
        End Function

        ''' <summary>
        ''' Prepares the table name and lists without loading. The schedule stays at its defaults
        ''' with ID 0, so save inserts it.
        ''' </summary>
        Sub New(ByVal Modalita As ClsDocumenti.TypeDocModalita)
            _modalita = Modalita
            Impostazioni_Iniziali()
        End Sub
        ''' <summary>
        ''' Tabella is set only for Acquisto and Vendita, and every table name built later depends
        ''' on it. The four lists are loaded here, and each lookup indexes them, so none may be
        ''' called before this runs.
        ''' </summary>
        Private Sub Impostazioni_Iniziali()
            Select Case _modalita
                Case ClsDocumenti.TypeDocModalita.Acquisto
                    Tabella = "Acquisti"
                Case ClsDocumenti.TypeDocModalita.Vendita
                    Tabella = "Vendita"
            End Select
            CaricaPeriodico()
            CaricaTipiPagamento()
            CaricaTempiPagamento()
            CaricaPrimaRata()
        End Sub
    End Class

#End Region


#Region "Spese articoli generate"
    Partial Public Class ClsSpeseDocumento
        Private _TipiSpesa() As StrTipoSpesa
        Private _Spese() As StrSpesaDoc
        Private _VociRifLex() As StrVoceLegislativa
        ''' <summary>
        ''' ID of the payment schedule whose expenses this instance holds. It is set before
        ''' OpenSpesedoc runs.
        ''' </summary>
        Private _IDSchedaPagamento As Integer 'ID Schedapagamenti che conserva l'id delle spese legate ad un documento
        Private _tabella As String
        ''' <summary>
        ''' Set only by the constructor that takes RiportaCampoAttivo; otherwise False.
        ''' </summary>
        Private _RiportaCampoAttivo As Boolean = False
        Private Intestatari As String 'Dove cercare il rif Lex
        ''' <summary>
        ''' Cliente selects sale mode and Fornitore purchase mode. Any other value leaves Modalita
        ''' at its default. ImpostazioniIniziali must run before the expense query because it sets
        ''' Intestatari, which that query uses as its first parameter.
        ''' </summary>
        Sub New(ByVal Riferimento As TypeRicercaSpese, ByVal IDRiferimento As Integer)
            Dim Modalita As ClsDocumenti.TypeDocModalita
            If Riferimento = TypeRicercaSpese.Cliente Then Modalita = ClsDocumenti.TypeDocModalita.Vendita
            If Riferimento = TypeRicercaSpese.Fornitore Then Modalita = ClsDocumenti.TypeDocModalita.Acquisto
            ImpostazioniIniziali(Modalita)
            ImpostazioniSpeseClienteFornitore(IDRiferimento)
        End Sub
        ''' <summary>
        ''' Loads the holder's expense lines through the stored query Intestatario_SchedaSpese. The
        ''' query's first parameter is the holder table name and its second is the holder ID. With
        ''' no row, ReDim to -1 produces an empty array rather than Nothing, so Items can be looped
        ''' safely. The parent ID read from each row goes into IDSchedaPagamento.
        ''' </summary>
        Private Sub ImpostazioniSpeseClienteFornitore(ByVal IDRiferimento As Integer)

            Dim Q As New QueryGest("Intestatario_SchedaSpese"), n As Short
            Q(0).Valore = Intestatari
            Q(1).Valore = IDRiferimento
            ReDim _Spese(Q.Dtable.Rows.Count - 1)
            n = 0
            For Each dr As DataRow In Q.Dtable.Rows
                Dim str As StrSpesaDoc
                str.ID = dr("ID")
                str.IDSchedaPagamento = dr("IDPadre")
                str.IDSpesa = dr("IDSpesa")
                str.Importo = dr("Importo")
                str.Esente = dr("esenteIVA")
                str.DescrizioneInFatt = dr("DescrizioneInFatt").ToString.Trim
                str.IVA = dr("IVA")
                str.InTabella = dr("VisualizzaTabella")
                ' Each line gets its reference through ReturnRifLex keyed by the expense ID.
                str.RifLex = ReturnRifLex(str.IDSpesa)
                _Spese(n) = str
                n += 1
            Next
            Q.Kill()

        End Sub
        Sub New(ByVal IDSchedaPagamento As Integer, ByVal Modalita As ClsDocumenti.TypeDocModalita)
            _IDSchedaPagamento = IDSchedaPagamento
            ImpostazioniIniziali(Modalita)
            OpenSpesedoc()
        End Sub


        ''' <summary>
        ''' These two constructors load no expense lines. _Spese stays Nothing, so Items returns
        ''' Nothing and the item indexer throws until something fills the array.
        ''' </summary>
        Sub New(ByVal Modalita As ClsDocumenti.TypeDocModalita)
            ImpostazioniIniziali(Modalita)
        End Sub
        Sub New(ByVal Modalita As ClsDocumenti.TypeDocModalita, ByVal RiportaCampoAttivo As Boolean)
            _RiportaCampoAttivo = RiportaCampoAttivo
            ImpostazioniIniziali(Modalita)
        End Sub
        ''' <summary>
        ''' Sets the document table and the holder table name for the mode, then loads the expense
        ''' kinds and the references the lines draw on.
        ''' </summary>
        Private Sub ImpostazioniIniziali(ByVal modalita As ClsDocumenti.TypeDocModalita)
            Select Case modalita
                Case ClsDocumenti.TypeDocModalita.Acquisto
                    _tabella = "Acquisti"
                    Intestatari = "Fornitori"
                Case ClsDocumenti.TypeDocModalita.Vendita
                    _tabella = "Vendita"
                    Intestatari = "Clienti"
            End Select
            CaricaServizi()
            CaricaRifLex()
        End Sub
        ''' <summary>
        ''' Returns the internal array itself, not a copy. Replacing an element through it changes
        ''' this instance's data.
        ''' </summary>
        ReadOnly Property Items() As StrSpesaDoc()
            Get
                Return _Spese
            End Get
        End Property
        ''' <summary>
        ''' StrSpesaDoc is read as a copy, so changing a field of item(i) has no effect until the
        ''' whole value is assigned back through this setter. An index outside the array throws.
        ''' </summary>
        Default Property item(ByVal Index As Integer) As StrSpesaDoc
            Get
                item = _Spese(Index)
            End Get
            Set(ByVal Value As StrSpesaDoc)
                _Spese(Index) = Value
            End Set
        End Property


    End Class
#End Region

#End Region


#Region "Magazzino articolo"

#End Region
End Class
