' Holds two nested helpers: Agenti manages sales agents and their commission rates, and Magazzini
' manages warehouses and per-warehouse article quantities. Agenti keeps the whole agent list and
' one current agent, _Agente; the indexer picks the current agent, and the properties, Save, Kill
' and the rate methods all act on it. An agent with ID 0 is new, so its rates are kept in memory
' until Save assigns an ID and Save_Provvigioni writes them. Magazzini reloads its warehouse list
' after each add or delete. Its quantity lookups filter a single table that is read once when the
' instance is built.
Partial Public Class ClsDocumenti

    Partial Public Class Agenti

        ''' <summary>
        ''' Type descriptions loaded by carica_TipoProvvigioni, one entry for each row of
        ''' Agenti_TipoProvvigioni.
        ''' </summary>
        Private _TipoProvvigioni() As StrTipoProvvigione
        ''' <summary>
        ''' The current agent: the last one read through the indexer, or one filled through the
        ''' setters. Properties, Save, Kill and the rate methods all act on this copy.
        ''' </summary>
        Private _Agente As StrAgente
        ''' <summary>
        ''' Rates added while the current agent has ID 0. They stay in memory until Save_Provvigioni
        ''' inserts them under the ID that Save assigned.
        ''' </summary>
        Private _NuovoAgenteImpostaProvvigioni() As StrSchemaProvvigioneAdd
        ''' <summary>
        ''' Full agent list built by Open. It is Nothing when the table has no rows, and
        ''' Agenti_Count treats that as 0.
        ''' </summary>
        Private _Agenti() As StrAgente


        ''' <summary>
        ''' Row of the commission type lookup table: the stored ID and its trimmed description.
        ''' </summary>
        Private Structure StrTipoProvvigione
            Dim ID As Integer
            Dim Descrizione As String
        End Structure
        ''' <summary>
        ''' Snapshot of one Agenti row. Provvigioni is filled only when VaritipiProvvigioni is True;
        ''' otherwise it stays Nothing.
        ''' </summary>
        Public Structure StrAgente
            Dim ID As Integer
            Dim Nome As String
            Dim Telefono As String
            Dim Telefono2 As String
            Dim email As String
            Dim ProvvigioneFissa As Double
            Dim TipoProvvigione As EnTipoProvvigioni
            Dim Provvigioni() As Agenti.StrProvvigioni
            Dim VaritipiProvvigioni As Boolean
            Dim attivo As Boolean

        End Structure

        ''' <summary>
        ''' Rebuilds _Agenti from the Agenti_Open query. Each agent's rates are loaded right away,
        ''' which costs one extra query for each agent with VaritipiProvvigioni set. Kill calls this
        ''' so the deleted agent drops out of the list.
        ''' </summary>
        Private Sub Open()

            Dim QAgent As New QueryGest("Agenti_Open")
            Dim r As DataRow
            Dim ritorno As StrAgente
            Dim c As Int16


            ' With no rows the list is emptied, so an agent deleted last is no longer listed.
            If QAgent.Dtable.Rows.Count = 0 Then _Agenti = Nothing : Exit Sub
            ' The array is sized to the row count, so c runs from 0 to Count - 1 with no empty
            ' slots.
            ReDim _Agenti(0 To QAgent.Dtable.Rows.Count - 1)
            c = 0

            For Each r In QAgent.Dtable.Rows

                ritorno = New StrAgente

                ritorno.ID = CInt(r("ID"))
                ritorno.Nome = CStr(r("Nome_Agente"))
                ritorno.Telefono = CStr(r("telefono"))
                ritorno.Telefono2 = CStr(r("telefono2"))
                ritorno.email = CStr(r("email"))
                ritorno.ProvvigioneFissa = CDbl(r("Provvigione_Fissa"))
                ' The column holds the stored type ID, so it goes through ReturnTProvv rather than
                ' a direct enum cast.
                ritorno.TipoProvvigione = ReturnTProvv(CInt(r("TipoProvvigione")))
                ritorno.VaritipiProvvigioni = CBool(r("VariTipoProvvigione"))
                ritorno.attivo = CBool(r("attivo"))


                ' Gives Nothing for agents without varied rate types, so callers must check before
                ' reading the array.
                ritorno.Provvigioni = CaricaProvvigioni(ritorno.ID, ritorno.VaritipiProvvigioni)

                _Agenti(c) = ritorno
                c += 1
            Next

        End Sub

        ''' <summary>
        ''' Fills _TipoProvvigioni from Agenti_TipoProvvigioni and trims each description.
        ''' </summary>
        Private Sub carica_TipoProvvigioni()
            Dim tablePRovv As DataTable
            Dim p As StrTipoProvvigione
            Dim r As DataRow
            Dim c As Int16

            tablePRovv = Dbase.DatasetOpen("select * from Agenti_TipoProvvigioni", "TipoProvvigioni")
            ReDim _TipoProvvigioni(0 To tablePRovv.Rows.Count)
            c = 0
            For Each r In tablePRovv.Rows
                p = New StrTipoProvvigione
                p.ID = r("ID")
                p.Descrizione = r("Descrizione_Provvigione").ToString.Trim

                _TipoProvvigioni(c) = p
                c = c + 1

            Next

            ' Clears the rows only after they have been copied into the structures.
            tablePRovv.Clear()

        End Sub

        ''' <summary>
        ''' Refreshes the current agent's fields from the Agenti row with _Agente.ID, then reloads
        ''' its rates. If no row matches, the fields keep their earlier values. attivo is not read
        ''' here.
        ''' </summary>
        Private Sub CaricaAgente()
            Dim t As DataTable
            Dim r As DataRow

            ' Looks up the agent by its ID, so _Agente.ID must be set before the call.
            t = Dbase.DatasetOpen("select * from Agenti where ID = " & _Agente.ID, "Agenti")
            For Each r In t.Rows

                _Agente.Nome = r("Nome_Agente").ToString.Trim
                _Agente.ProvvigioneFissa = r("Provvigione_Fissa")
                _Agente.Telefono = r("Telefono").ToString.Trim
                _Agente.Telefono2 = r("Telefono2").ToString.Trim
                _Agente.email = r("email").ToString.Trim
                _Agente.TipoProvvigione = ReturnTProvv(CInt(r("TipoProvvigione")))
                _Agente.VaritipiProvvigioni = CBool(r("VariTipoProvvigione"))

            Next

            t.Clear()

            ' Runs after the loop because the rate load depends on VaritipiProvvigioni, which the
            ' row has just set.
            CaricaProvvigioni()

        End Sub

        ''' <summary>
        ''' Reloads the current agent's rates in place. add_Provv, remove_Provv and Save_Provvigioni
        ''' call this after writing to the database so the rate array matches the table.
        ''' </summary>
        Private Sub CaricaProvvigioni()

            _Agente.Provvigioni = CaricaProvvigioni(_Agente.ID, _Agente.VaritipiProvvigioni)

        End Sub

        ''' <summary>
        ''' Builds one rate per Agenti_Provvigioni row of the agent. For each row it turns the
        ''' stored type ID into the enum, and the type then decides which name and ID columns fill
        ''' Riferimento and IDRiferimento.
        ''' </summary>
        Private Function CaricaProvvigioni(ByVal IDAgente As Integer, ByVal VaritipiProvv As Boolean) As Agenti.StrProvvigioni()
            Dim strAgenti() As Agenti.StrProvvigioni
            Dim s As Agenti.StrProvvigioni
            Dim Q As QueryGest
            Dim t As DataTable
            Dim r As DataRow
            Dim c As Int16
            Dim IDTipoProvv As Integer

            ' Agents without varied rate types have no rate list at all.
            If VaritipiProvv = True Then
                Q = New QueryGest("Agenti_Provvigioni")
                Q(0).Valore = IDAgente
                t = Q.Dtable

                strAgenti = Nothing
                ' An agent with varied types but no rate rows gets an array of length 0 here, not
                ' Nothing.
                ReDim strAgenti(0 To t.Rows.Count - 1)
                c = 0
                For Each r In t.Rows
                    s = New StrProvvigioni

                    s.ID = CInt(r("ID"))
                    s.Provvigione = CDbl(r("Provvigione"))
                    IDTipoProvv = CInt(r("IDTipoProvvigione"))
                    s.Tipo = ReturnTProvv(IDTipoProvv)

                    ' Example: a row with IDTipoProvvigione 6 maps to Cliente, so the Cliente and
                    ' IDCliente columns are read. Fissa rows match no case, so Riferimento and
                    ' IDRiferimento stay empty and 0.
                    Select Case s.Tipo

                        Case Agenti.EnTipoProvvigioni.Articolo
                            s.Riferimento = r("Articolo")
                            s.IDRiferimento = CInt(r("IDArticolo"))

                        Case Agenti.EnTipoProvvigioni.Categoria
                            s.Riferimento = CStr(r("Categoria"))
                            s.IDRiferimento = CInt(r("IDCategoria"))

                        Case Agenti.EnTipoProvvigioni.Fornitore
                            s.Riferimento = CStr(r("Fornitore"))
                            s.IDRiferimento = CInt(r("IDFornitore"))

                        Case Agenti.EnTipoProvvigioni.Cliente
                            s.Riferimento = CStr(r("Cliente"))
                            s.IDRiferimento = CInt(r("IDCliente"))

                        Case Agenti.EnTipoProvvigioni.Zona
                            s.Riferimento = CStr(r("Zona"))
                            s.IDRiferimento = CInt(r("IDZona"))


                    End Select

                    strAgenti(c) = s
                    c += 1
                Next


                Return strAgenti

            End If

            ' Reached only when VaritipiProvv is False.
            Return Nothing

        End Function

        ''' <summary>
        ''' Stored type IDs are not the enum values: Categoria is enum value 1 but stored as 2, Zona
        ''' is 4 in both, Cliente is 3 and stored as 6. Convert only through ReturnIDTProvv and
        ''' ReturnTProvv.
        ''' </summary>
        Private Function ReturnIDTProvv(ByVal Tipo As EnTipoProvvigioni) As Integer

            Select Case Tipo
                Case EnTipoProvvigioni.Fissa : Return 1
                Case EnTipoProvvigioni.Categoria : Return 2
                Case EnTipoProvvigioni.Fornitore : Return 3
                Case EnTipoProvvigioni.Zona : Return 4
                Case EnTipoProvvigioni.Articolo : Return 5
                Case EnTipoProvvigioni.Cliente : Return 6

            End Select


        End Function

        ''' <summary>
        ''' Reverse of ReturnIDTProvv. An ID outside 1 to 6 falls through and returns the enum
        ''' default, Fissa.
        ''' </summary>
        Private Function ReturnTProvv(ByVal ID As Integer) As EnTipoProvvigioni

            Select Case ID
                Case 1 : Return EnTipoProvvigioni.Fissa
                Case 2 : Return EnTipoProvvigioni.Categoria
                Case 3 : Return EnTipoProvvigioni.Fornitore
                Case 4 : Return EnTipoProvvigioni.Zona
                Case 5 : Return EnTipoProvvigioni.Articolo
                Case 6 : Return EnTipoProvvigioni.Cliente
            End Select


        End Function


        ''' <summary>
        ''' Counts the list built by Open and returns 0 when _Agenti is Nothing.
        ''' </summary>
        Public ReadOnly Property Agenti_Count As Integer
            Get
                If _Agenti Is Nothing Then Return 0
                Return _Agenti.Length
            End Get
        End Property
        ''' <summary>
        ''' Reading an item also makes it the current agent. A later Nome, Save or Kill therefore
        ''' acts on the agent read most recently.
        ''' </summary>
        Default Public ReadOnly Property Agenti_Items(ByVal index As Int16) As StrAgente
            Get
                ' StrAgente is a structure, so this is a copy. Setters change _Agente only, and
                ' _Agenti keeps the old values until Open runs again.
                _Agente = _Agenti(index)
                Return _Agenti(index)
            End Get
        End Property

        ''' <summary>
        ''' Read-only. It changes only through the indexer or through Save on a new agent.
        ''' </summary>
        Public ReadOnly Property ID As Integer
            Get
                Return _Agente.ID
            End Get
        End Property
        Public Property Nome As String
            Get
                Return _Agente.Nome
            End Get
            Set(ByVal value As String)
                _Agente.Nome = value
            End Set
        End Property
        Public Property Telefono As String
            Get
                Return _Agente.Telefono
            End Get
            Set(ByVal value As String)
                _Agente.Telefono = value
            End Set
        End Property
        Public Property Telefono2 As String
            Get
                Return _Agente.Telefono2
            End Get
            Set(ByVal value As String)
                _Agente.Telefono2 = value
            End Set
        End Property
        Public Property email As String
            Get
                Return _Agente.email
            End Get
            Set(ByVal value As String)
                _Agente.email = value
            End Set
        End Property
        Public Property ProvvigioneFissa As Double
            Get
                Return _Agente.ProvvigioneFissa
            End Get
            Set(ByVal value As Double)
                _Agente.ProvvigioneFissa = value
            End Set
        End Property
        Public Property TipoProvvigione As EnTipoProvvigioni
            Get
                Return _Agente.TipoProvvigione
            End Get
            Set(ByVal value As EnTipoProvvigioni)
                _Agente.TipoProvvigione = value
            End Set
        End Property

        ''' <summary>
        ''' Returns a StrSchemaProvvigioneAdd from the pending list when the current agent is new,
        ''' and a StrProvvigioni from the loaded rates otherwise. The untyped return covers both
        ''' kinds.
        ''' </summary>
        Public Function items_Provvigioni(ByVal Index As Int16)

            ' With Integer, comparing to Nothing means comparing to 0, so ID 0 marks an agent that
            ' Save has not yet inserted.
            If _Agente.ID = Nothing Then
                If _NuovoAgenteImpostaProvvigioni Is Nothing Then Return Nothing
                Return _NuovoAgenteImpostaProvvigioni(Index)

            Else

                If _Agente.Provvigioni Is Nothing Then Return Nothing
                Return _Agente.Provvigioni(Index)

            End If

        End Function
        ''' <summary>
        ''' Follows the same ID = 0 rule as items_Provvigioni. With no rates it is 0.
        ''' </summary>
        Public ReadOnly Property count_Provvs()
            Get

                If _Agente.ID = Nothing Then
                    If _NuovoAgenteImpostaProvvigioni Is Nothing Then Return 0
                    Return _NuovoAgenteImpostaProvvigioni.Length
                Else

                    If _Agente.Provvigioni Is Nothing Then Return 0
                    Return _Agente.Provvigioni.Length

                End If

            End Get
        End Property

        ''' <summary>
        ''' For a new agent it rebuilds the pending array without the entry at index. For a saved
        ''' agent it deletes that rate row and reloads the rates. Example: three pending entries and
        ''' index 1 leave entries 0 and 2, now at positions 0 and 1.
        ''' </summary>
        Public Sub remove_Provv(ByVal index As Int16)
            Dim r() As StrSchemaProvvigioneAdd
            Dim e As StrSchemaProvvigioneAdd
            Dim c As Int16
            Dim y As Int16

            If _Agente.ID = Nothing Then
                If _NuovoAgenteImpostaProvvigioni Is Nothing Then Exit Sub
                If _NuovoAgenteImpostaProvvigioni.Length = 0 Then Exit Sub

                ' The copy is one slot shorter. Removing the only entry makes an upper bound of
                ' -1, which is an empty array, not Nothing.
                ReDim r(0 To _NuovoAgenteImpostaProvvigioni.Length - 2)
                c = 0
                For y = 0 To _NuovoAgenteImpostaProvvigioni.Length - 1
                    If y <> index Then
                        e = New StrSchemaProvvigioneAdd
                        e = _NuovoAgenteImpostaProvvigioni(y)
                        r(c) = e
                        c = c + 1
                    End If
                Next

                _NuovoAgenteImpostaProvvigioni = r

            Else

                ' Deletes by the rate's own row ID taken from the loaded array, so the index must
                ' refer to _Agente.Provvigioni, not to the pending list.
                Dbase.SQLDelRecord("Agenti_Provvigioni", "ID = " & _Agente.Provvigioni(index).ID)
                CaricaProvvigioni()

            End If

        End Sub
        ''' <summary>
        ''' For a new agent it appends the rate to the pending array. For a saved agent it inserts
        ''' an Agenti_Provvigioni row at once and reloads the rates.
        ''' </summary>
        Public Sub add_Provv(ByVal Item_Provvigione As StrSchemaProvvigioneAdd)
            Dim Dimens As Integer

            ' Case Nothing is matched when the ID is 0, the same new-agent test used by the other
            ' rate methods.
            Select Case _Agente.ID
                Case Nothing
                    If _NuovoAgenteImpostaProvvigioni Is Nothing Then
                        ReDim _NuovoAgenteImpostaProvvigioni(0 To 0)
                        _NuovoAgenteImpostaProvvigioni(0) = Item_Provvigione
                    Else
                        Dimens = _NuovoAgenteImpostaProvvigioni.Length
                        ' Example: with two pending entries, Dimens is 2, so the array grows to
                        ' indexes 0 to 2 and the new item goes at 2.
                        ReDim Preserve _NuovoAgenteImpostaProvvigioni(0 To Dimens)
                        _NuovoAgenteImpostaProvvigioni(Dimens) = Item_Provvigione
                    End If
                Case Else
                    ' Field values are set one by one before the SQLAddrecord call that writes the
                    ' row. The type is stored through ReturnIDTProvv, not as the enum value.
                    Dbase.SQLField("IDAgente") = _Agente.ID
                    Dbase.SQLField("IDTipoProvvigione") = ReturnIDTProvv(Item_Provvigione.TipoProvvigione)

                    ' Only the reference column that matches the type is set. A Fissa rate sets
                    ' none.
                    Select Case Item_Provvigione.TipoProvvigione

                        Case Agenti.EnTipoProvvigioni.Articolo
                            Dbase.SQLField("IDArticolo") = Item_Provvigione.IDRiferimento

                        Case Agenti.EnTipoProvvigioni.Categoria
                            Dbase.SQLField("IDCategoria") = Item_Provvigione.IDRiferimento

                        Case Agenti.EnTipoProvvigioni.Cliente
                            Dbase.SQLField("IDCliente") = Item_Provvigione.IDRiferimento

                        Case Agenti.EnTipoProvvigioni.Fornitore
                            Dbase.SQLField("IDFornitore") = Item_Provvigione.IDRiferimento

                        Case Agenti.EnTipoProvvigioni.Zona
                            Dbase.SQLField("IDZona") = Item_Provvigione.IDRiferimento

                    End Select

                    Dbase.SQLField("provvigione") = Item_Provvigione.Provvigione
                    Dbase.SQLAddrecord("Agenti_Provvigioni")

                    CaricaProvvigioni()


            End Select

        End Sub

        ''' <summary>
        ''' Deletes the current agent's Agenti row and rebuilds the list. _Agente still holds the
        ''' deleted agent's values afterwards.
        ''' </summary>
        Public Sub Kill()

            Dbase.SQLDelRecord("Agenti", "ID=" & _Agente.ID)
            Open()

        End Sub
        ''' <summary>
        ''' Writes the current agent's fields. A new agent is inserted and then takes its ID from
        ''' LastID. An existing agent is updated by ID.
        ''' </summary>
        Public Sub Save()

            Dbase.SQLField("Nome_Agente") = _Agente.Nome
            Dbase.SQLField("Telefono") = _Agente.Telefono
            Dbase.SQLField("Telefono2") = _Agente.Telefono2
            Dbase.SQLField("email") = _Agente.email
            Dbase.SQLField("Provvigione_Fissa") = _Agente.ProvvigioneFissa
            Dbase.SQLField("TipoProvvigione") = _Agente.TipoProvvigione
            Dbase.SQLField("VariTipoProvvigione") = _Agente.VaritipiProvvigioni

            ' ID 0 means the agent is not yet stored, the same test the rate methods use.
            If _Agente.ID = Nothing Then
                Dbase.SQLAddrecord("Agenti")
                ' Needed before Save_Provvigioni, which writes this ID as IDAgente on each pending
                ' rate. Without it the pending rates would be inserted with IDAgente 0.
                _Agente.ID = Dbase.LastID("Agenti")
            Else
                Dbase.SQLUpdateRecord("Agenti", "ID = " & _Agente.ID)
            End If

        End Sub

        ''' <summary>
        ''' First updates each loaded rate row by its ID, then inserts each pending rate under
        ''' _Agente.ID. For a new agent, Save must run first so that ID is no longer 0.
        ''' </summary>
        Public Sub Save_Provvigioni()
            Dim f As String
            Dim c As Int16

            ' Skips both Nothing and a length of 0, which CaricaProvvigioni can return for an
            ' agent with varied types but no rates.
            If Not _Agente.Provvigioni Is Nothing AndAlso _Agente.Provvigioni.Length > 0 Then

                For c = 0 To _Agente.Provvigioni.Length - 1

                    Dbase.SQLField("IDTipoProvvigione") = ReturnIDTProvv(_Agente.Provvigioni(c).Tipo)
                    Dbase.SQLField("provvigione") = _Agente.Provvigioni(c).Provvigione

                    ' f is reset for each rate, so a type that matches no case leaves it as the
                    ' empty string rather than the previous rate's column.
                    f = ""
                    Select Case _Agente.Provvigioni(c).Tipo

                        Case Agenti.EnTipoProvvigioni.Articolo
                            f = "IDArticolo"

                        Case Agenti.EnTipoProvvigioni.Categoria
                            f = "IDCategoria"

                        Case Agenti.EnTipoProvvigioni.Cliente
                            f = "IDCliente"

                        Case Agenti.EnTipoProvvigioni.Fornitore
                            f = "IDFornitore"

                        Case Agenti.EnTipoProvvigioni.Zona
                            f = "IDZona"

                    End Select
                    ' Writes the reference ID into the column chosen above, then updates the row
                    ' by its own rate ID.
                    Dbase.SQLField(f) = _Agente.Provvigioni(c).IDRiferimento
                    Dbase.SQLUpdateRecord("Agenti_Provvigioni", "ID = " & _Agente.Provvigioni(c).ID)

                Next
            End If

            ' The pending list is read here but is not emptied, so a second call inserts the same
            ' entries again.
            If Not _NuovoAgenteImpostaProvvigioni Is Nothing AndAlso _NuovoAgenteImpostaProvvigioni.Length > 0 Then
                Dim s As StrSchemaProvvigioneAdd

                For Each s In _NuovoAgenteImpostaProvvigioni

                    ' The same field sequence as add_Provv, except that the rows are inserted
                    ' together after the agent exists.
                    Dbase.SQLField("IDAgente") = _Agente.ID
                    Dbase.SQLField("IDTipoProvvigione") = ReturnIDTProvv(s.TipoProvvigione)
                    Dbase.SQLField("provvigione") = s.Provvigione
                    f = ""
                    Select Case s.TipoProvvigione

                        Case Agenti.EnTipoProvvigioni.Articolo
                            f = "IDArticolo"

                        Case Agenti.EnTipoProvvigioni.Categoria
                            f = "IDCategoria"

                        Case Agenti.EnTipoProvvigioni.Cliente
                            f = "IDCliente"

                        Case Agenti.EnTipoProvvigioni.Fornitore
                            f = "IDFornitore"

                        Case Agenti.EnTipoProvvigioni.Zona
                            f = "IDZona"

                    End Select
                    Dbase.SQLField(f) = s.IDRiferimento
                    Dbase.SQLAddrecord("Agenti_Provvigioni")
                Next

                ' Reloads once after all inserts, so _Agente.Provvigioni also holds the new rows
                ' with their database IDs.
                CaricaProvvigioni()
            End If


        End Sub

        ''' <summary>
        ''' Enum values run from 0 (Fissa) to 5 (Articolo). These differ from the stored type IDs,
        ''' so convert through ReturnIDTProvv and ReturnTProvv.
        ''' </summary>
        Public Enum EnTipoProvvigioni
            Fissa
            Categoria
            Fornitore
            Cliente
            Zona
            Articolo
        End Enum

        Public Structure StrPrioritaProvvigioni
            Dim tipoProvvigione As EnTipoProvvigioni
            Dim Position As Int16
        End Structure
        ''' <summary>
        ''' One loaded rate. Riferimento holds the referenced name and IDRiferimento its ID, both
        ''' chosen by Tipo.
        ''' </summary>
        Public Structure StrProvvigioni
            Dim ID As Integer
            Dim Riferimento As String
            Dim Provvigione As Double
            Dim Tipo As EnTipoProvvigioni
            Dim IDRiferimento As Integer
        End Structure
        ''' <summary>
        ''' A rate waiting to be stored, or passed to add_Provv. It holds only the values written to
        ''' Agenti_Provvigioni.
        ''' </summary>
        Public Structure StrSchemaProvvigioneAdd
            Dim IDRiferimento As Integer
            Dim TipoProvvigione As EnTipoProvvigioni
            Dim Provvigione As Double
        End Structure


    End Class

    Partial Public Class Magazzini

        ''' <summary>
        ''' Warehouse list, rebuilt by CaricaMagazzini after each add or del. It is never Nothing
        ''' after construction.
        ''' </summary>
        Private _magazzini() As Magazzino
        ''' <summary>
        ''' Article quantity rows from the MagazziniArts query, read once in New. Writes made
        ''' through SaveMagaQu do not appear in later lookups on the same instance.
        ''' </summary>
        Private DTableAllArts As DataTable

        ''' <summary>
        ''' Loads the quantity table before the warehouse list. All later lookups filter these rows
        ''' in memory instead of querying again.
        ''' </summary>
        Public Sub New()

            Dim Q As New QueryGest("MagazziniArts")
            DTableAllArts = Q.Dtable

            CaricaMagazzini()

        End Sub

        ''' <summary>
        ''' Rebuilds _magazzini from the Magazzini table, with the description trimmed and
        ''' PuntoVendita read as a Boolean.
        ''' </summary>
        Private Sub CaricaMagazzini()
            Dim M As Magazzino
            Dim r As DataRow
            Dim c As Int16
            Dim t As DataTable = Dbase.DatasetOpen("select * from Magazzini", "magazzini")
            ' With no rows the list is empty, so count is 0 and a deleted last warehouse leaves it.
            If t.Rows.Count = 0 Then
                _magazzini = New Magazzino() {}
                Exit Sub
            End If

            ' The old array is dropped and a new one sized to the row count replaces it.
            _magazzini = Nothing
            ReDim _magazzini(0 To t.Rows.Count - 1)
            c = 0
            For Each r In t.Rows

                M = New Magazzino

                M.ID = r("ID")
                M.Descrizione = r("Descrizione").ToString.Trim
                M.PuntoVendita = CBool(r("PuntoVendita"))

                _magazzini(c) = M
                c = c + 1

            Next

            t.Clear()
        End Sub

        ''' <summary>
        ''' Safe to read with no rows, because CaricaMagazzini stores an empty array rather than
        ''' Nothing.
        ''' </summary>
        Public ReadOnly Property count As Integer
            Get
                Return _magazzini.Length
            End Get
        End Property
        ''' <summary>
        ''' Returns a copy of the Magazzino at index, read from the list as of its last reload.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Int16) As Magazzino
            Get
                Return _magazzini(index)
            End Get
        End Property

        ''' <summary>
        ''' Inserts when item.ID is 0 and otherwise updates that row. The list is reloaded either
        ''' way, so indexes can shift.
        ''' </summary>
        Public Sub add(ByVal item As Magazzino)

            Dbase.SQLField("Descrizione") = item.Descrizione
            Dbase.SQLField("Puntovendita") = item.PuntoVendita

            If item.ID = Nothing Then
                Dbase.SQLAddrecord("Magazzini")
            Else
                Dbase.SQLUpdateRecord("Magazzini", "ID = " & item.ID)
            End If

            CaricaMagazzini()


        End Sub
        ''' <summary>
        ''' The index refers to the current list. After the delete the list is reloaded, so later
        ''' indexes move down by one.
        ''' </summary>
        Public Sub del(ByVal Index As Int16)

            Dbase.SQLDelRecord("Magazzini", "ID = " & _magazzini(Index).ID)
            CaricaMagazzini()

        End Sub
        ''' <summary>
        ''' Writes one Magazzini_Qu row for each element, always with the given article and
        ''' warehouse IDs rather than the element's own. An element's ID is taken from the in-memory
        ''' row for that pair when one exists, so it updates that row; otherwise an ID of 0 inserts
        ''' a new one.
        ''' </summary>
        Public Sub SaveMagaQu(ByVal IDArt As Integer, ByVal IDMaga As Integer, ByVal MagazzinoQuArts() As MagazzinoQuantita)
            Dim m As MagazzinoQuantita
            Dim r As DataRow
            ' Already filtered on both IDs, so every row here has the matching IDMaga.
            Dim DrArt() As DataRow = DTableAllArts.Select("IDArt = " & IDArt & " and IDMaga = " & IDMaga)

            ' m is a copy of each element, so the ID found below affects only this pass and not
            ' the caller's array.
            For Each m In MagazzinoQuArts

                ' If more than one row matches, the last one's ID wins.
                For Each r In DrArt
                    If IDMaga = r("IDMaga") Then
                        m.ID = CInt(r("ID"))
                    End If
                Next

                Dbase.SQLField("IDArt") = IDArt
                Dbase.SQLField("IDMaga") = IDMaga
                Dbase.SQLField("Predefinito") = m.Predefinito
                Dbase.SQLField("Quantita") = m.Quantita

                ' ID 0 means no stored row was found and the element had none, so a new record is
                ' added.
                If m.ID = Nothing Then
                    Dbase.SQLAddrecord("Magazzini_Qu")
                Else
                    ' Only failed updates are reported. The message names the element's
                    ' DescMagazzino.
                    If Not Dbase.SQLUpdateEsito("Magazzini_Qu", "ID = " & m.ID) Then
                        MsgBox("Merce non inserita nel Magazzino " & m.DescMagazzino & ", Errore nell'inserimento", MsgBoxStyle.Exclamation)
                    End If
                End If

            Next

        End Sub
        ''' <summary>
        ''' IDArticolo lists the warehouses holding an article, and DescMagazzino gets the
        ''' warehouse name. IDMagazzino lists the articles in a warehouse, and DescMagazzino gets
        ''' the article name instead.
        ''' </summary>
        Public Function ReturnMagazzinoQu(ByVal IDRif As Integer, ByVal TipoRic As TipoRicerca) As MagazzinoQuantita()
            Dim res() As MagazzinoQuantita
            Dim m As MagazzinoQuantita
            Dim r As DataRow
            Dim c As Int16
            Dim c_ID As String = ""
            Dim Somma As String = ""

            ' The search type picks both the filter column and the description column. Any other
            ' value leaves both empty.
            Select Case TipoRic
                Case TipoRicerca.IDArticolo
                    c_ID = "IDArt"
                    Somma = "DescMaga"
                Case TipoRicerca.IDMagazzino
                    c_ID = "IDMaga"
                    Somma = "DescArt"
            End Select

            ' Example: IDArticolo with IDRif 12 filters on "IDArt = 12", and each result's
            ' DescMagazzino comes from DescMaga.
            Dim DrArt() As DataRow = DTableAllArts.Select(c_ID & " = " & IDRif)

            ' With no match it returns Nothing rather than an empty array, so callers must check
            ' for Nothing.
            If DrArt.Length = 0 Then Return Nothing

            ReDim res(0 To DrArt.Length - 1)
            c = 0
            For Each r In DrArt
                m = New MagazzinoQuantita

                m.ID = CInt(r("ID"))
                m.IDMagazzino = CInt(r("IDMaga"))
                m.IDArt = CInt(r("IDArt"))
                ' Somma names the description column chosen above, so this field holds either the
                ' warehouse or the article name.
                m.DescMagazzino = r(Somma).ToString.Trim
                m.PuntoVendita = CBool(r("PuntoVendita"))
                m.Quantita = CDbl(r("Quantita"))
                m.Predefinito = CBool(r("Predefinito"))

                res(c) = m
                c = c + 1

            Next

            Return res

        End Function
        ''' <summary>
        ''' Returns the quantity row for one warehouse and article pair, with article, category and
        ''' warehouse details. With no match it returns an empty MagazzinoQuantita whose ID is 0.
        ''' </summary>
        Public Function ReturnMagazzinoQSingle(ByVal IDMagazzino As Integer, ByVal IDart As Integer) As MagazzinoQuantita
            Dim M As New MagazzinoQuantita
            Dim c As Int16

            Dim DrArt() As DataRow = DTableAllArts.Select("IDMaga = " & IDMagazzino & " and IDArt = " & IDart)

            ' The empty result's ID of 0 is the same value SaveMagaQu treats as a row still to
            ' insert.
            If DrArt.Length = 0 Then Return M

            c = 0
            ' Returns from the first matching row, so any further matches are ignored.
            For Each r In DrArt
                Return New MagazzinoQuantita With {.ID = CInt(r("ID")),
                                    .IDArt = CInt(r("IDArt")),
                                    .codArt = r("CodiceArticolo").ToString.Trim,
                                    .IDMagazzino = CInt(r("IDMaga")),
                                    .IDCatego = CInt(r("IDCatego")),
                                    .IDSottoCatego = CInt(r("IDSottoCatego")),
                                    .DescMagazzino = r("DescMaga").ToString.Trim,
                                    .DescArt = r("DescArt").ToString.Trim,
                                    .categoria = r("categoria").ToString.Trim,
                                    .PuntoVendita = CBool(r("PuntoVendita")),
                                    .Quantita = CDbl(r("Quantita")),
                                    .Predefinito = CBool(r("Predefinito"))}
            Next

            Return M

        End Function
    End Class

End Class
