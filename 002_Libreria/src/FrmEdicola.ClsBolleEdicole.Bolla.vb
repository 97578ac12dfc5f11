' Loads newspaper delivery-note article rows from named queries into ClsEdicola.StrArticoloEdicola
' values, and saves a delivery note with its rows back to the database. The query methods each set
' three parameters, run a QueryGest query and pass the resulting DataRow array to the shared
' converter ReturnArtsResi, which returns Nothing when there are no rows. ApriBolla fills the
' class-level _Bolla header and gathers the loaded rows, delivered-quantity differences and
' returned rows. CaricoSave writes _Bolla and the BollaCaricoTmp array back, so _Bolla and
' BollaCaricoTmp must be set before it is called; an ID of 0 means a new record. Named tables in
' Dbase.myDataSet are cleared after use so that later loads into the same table names start empty.
Partial Public Class FrmEdicola
    Inherits System.Windows.Forms.Form

    Partial Public Class ClsBolleEdicole

        ''' <summary>
        ''' Runs the query with 1, a lower date bound eight months before today, and the load-row
        ''' ID, and reads only the first row; it returns Nothing when no row matches. Unlike
        ''' ReturnArtsResi, it forces Reso to False instead of reading it, does not read
        ''' CodiceArticolo or QResa, and leaves QConsegnata unset.
        ''' </summary>
        Public Function ReturnArticoloNonReso(ByVal IDArtBol As Integer) As ClsEdicola.StrArticoloEdicola
            Dim Artk As New ClsEdicola.StrArticoloEdicola
            Dim Qr As QueryGest
            Qr = New QueryGest("Edicola_ArtNoResiIDArtBol")
            Qr(0).Valore = 1
            Qr(1).Valore = DateAdd(DateInterval.Month, -8, Date.Today)
            Qr(2).Valore = IDArtBol
            Dim Dtbl As DataTable = Qr.Dtable
            If Dtbl.Rows.Count = 0 Then
                Return Nothing
            End If

            Dim i As Short = 0
            Dim dr As DataRow = Dtbl.Rows(0)
            Artk.ID = CInt(dr("ID"))
            Artk.IDArt = CInt(dr("IDArt"))
            Artk.IDBolla = CInt(dr("IDBolla"))
            Artk.BollaNum = CInt(dr("NumBolla"))
            Artk.BollaData = CDate(dr("DataBolla"))
            Artk.IDFornitore = CInt(dr("IDFornitore"))

            ' A null IDReso leaves the field at its default value.
            If dr("IDReso") IsNot DBNull.Value Then
                Artk.IDReso = CInt(dr("IDReso"))
            End If
            Artk.Descrizione = dr("Descrizione").ToString.Trim
            Artk.Uscita = CInt(dr("uscita"))
            Artk.QMagazzino = CInt(dr("QM"))
            Artk.QBolla = CInt(dr("QB"))
            Artk.Reso = False
            ' CType to an enum does not check the value, so an IDCadenza outside EnuTipoCadenza is
            ' still stored without error.
            Artk.Cadenza = CType(CInt(dr("IDCadenza")), ClsEdicola.EnuTipoCadenza)
            Dim ContoDeposito As Boolean = False
            ' A null CDeposito is treated as not on consignment.
            If dr("CDeposito") Is DBNull.Value Then
                ContoDeposito = False
            Else
                ContoDeposito = CBool(dr("CDeposito"))
            End If
            Artk.ContoDeposito = ContoDeposito
            Artk.IDBolla = CInt(dr("IDBolla"))
            Artk.IDSottoCategoria = CInt(dr("IDSottoCatego"))
            Artk.PrzAcquisto = CDbl(dr("PrzAcquisto"))
            Artk.PrzVendita = CDbl(dr("PrzVendita"))
            Artk.Scadenza = CDate(dr("scadenza"))

            ' If the subcategory lookup throws, the first subcategory in ListCatego is used
            ' instead; ReturnArtsResi uses an empty string in the same case.
            Try
                Artk.SottoCategoria = ListCatego.SottoCategoriaByID(Artk.IDSottoCategoria).ToString.Trim
            Catch ex As Exception
                Artk.SottoCategoria = ListCatego.SottoCategoria(0).ToString.Trim
            End Try

            Artk.SottoTitolo = dr("sottotitolo").ToString.Trim

            ' Only the first entry that CodBar returns for the article supplies the barcode.
            Dim rs As New CodBar(Artk.IDArt)
            Artk.CodiceBarre = rs.Item(0).CodiceBarre
            Return Artk

        End Function

        ''' <summary>
        ''' The query takes _TipoBolla, the eight-month lower bound and the article ID. The
        ''' in-memory Select on IDArt then keeps only rows for that article, even if the query
        ''' returns others.
        ''' </summary>
        Public Function ReturnAltriArticoli(ByVal IDArticolo As Integer) As ClsEdicola.StrArticoloEdicola()
            Dim Qr As New QueryGest("Edicola_ArtNoResiAltri")
            Qr(0).Valore = _TipoBolla
            Qr(1).Valore = DateAdd(DateInterval.Month, -8, Date.Today)
            Qr(2).Valore = IDArticolo
            Dim DtblArt As DataTable = Qr.Dtable
            Dim dRows() As DataRow
            dRows = DtblArt.Select("IDArt = " & IDArticolo)
            Return ReturnArtsResi(dRows)
        End Function

        Public Function ReturnAltriArticoli(ByVal testo As String, ByVal TipoRicerca As EnuTipoRicercaIDArticolo) As ClsEdicola.StrArticoloEdicola()
            ' Empty text returns Nothing.
            If testo = "" Then Return Nothing

            ' Testo passes the text straight to the query. CodiceArticolo first turns the code
            ' into an article ID and then uses the ID overload. Any other search type returns
            ' Nothing.
            Select Case TipoRicerca
                Case EnuTipoRicercaIDArticolo.Testo
                    Dim Qr As New QueryGest("Edicola_ArtNoResiTxt")
                    ' This overload passes the literal 1 in the first parameter, where the ID
                    ' overload passes _TipoBolla.
                    Qr(0).Valore = 1
                    Qr(1).Valore = DateAdd(DateInterval.Month, -8, Date.Today)
                    Qr(2).Valore = testo
                    Dim DtblArt As DataTable = Qr.Dtable
                    Dim dRows() As DataRow
                    dRows = DtblArt.Select()
                    Return ReturnArtsResi(dRows)
                Case EnuTipoRicercaIDArticolo.CodiceArticolo
                    Dim ID As Integer = ReturnIDArticolo(testo, EnuTipoRicercaIDArticolo.CodiceArticolo)
                    Return ReturnAltriArticoli(ID)
            End Select

            Return Nothing


        End Function

        ''' <summary>
        ''' The date window runs from three months before today up to tomorrow.
        ''' </summary>
        Public Function ReturnArticoliNoResiScaduti() As ClsEdicola.StrArticoloEdicola()
            Dim Qr As New QueryGest("Edicola_ArtNoResiScaduti")
            Qr(0).Valore = _TipoBolla
            Qr(1).Valore = DateAdd(DateInterval.Month, -3, Date.Today)
            Qr(2).Valore = DateAdd(DateInterval.Day, +1, Date.Today)
            Dim Dtbl As DataTable = Qr.Dtable
            Dim dRows() As DataRow
            dRows = Dtbl.Select()
            Return ReturnArtsResi(dRows)
        End Function

        ''' <summary>
        ''' The date window runs from eight months before today up to seven days after today.
        ''' </summary>
        Public Function ReturnArticoliNoResiCDEposito() As ClsEdicola.StrArticoloEdicola()
            Dim Qr As New QueryGest("Edicola_ArtNoResiCDep")
            Qr(0).Valore = _TipoBolla
            Qr(1).Valore = DateAdd(DateInterval.Month, -8, Date.Today)
            Qr(2).Valore = DateAdd(DateInterval.Day, +7, Date.Today)
            Dim Dtbl As DataTable = Qr.Dtable
            Dim dRows() As DataRow
            dRows = Dtbl.Select()
            Return ReturnArtsResi(dRows)
        End Function

        ''' <summary>
        ''' Converts each row into one structure, keeping the row order, and returns Nothing for an
        ''' empty array. It sets QConsegnata equal to QBolla, so ApriBolla only needs to overwrite
        ''' rows that have a recorded difference. The Short loop counter limits the input to 32,767
        ''' rows.
        ''' </summary>
        Private Function ReturnArtsResi(ByVal dr() As DataRow) As ClsEdicola.StrArticoloEdicola()
            Dim Artk As ClsEdicola.StrArticoloEdicola
            If dr.Length > 0 Then
                Dim ArrRes(dr.Length - 1) As ClsEdicola.StrArticoloEdicola
                For i As Short = 0 To dr.Length - 1
                    Artk = New ClsEdicola.StrArticoloEdicola
                    Artk.ID = CInt(dr(i)("ID"))
                    Artk.IDArt = CInt(dr(i)("IDArt"))
                    Artk.IDBolla = CInt(dr(i)("IDBolla"))
                    Artk.CodiceArticolo = dr(i)("CodiceArticolo").ToString.Trim
                    Artk.BollaNum = CInt(dr(i)("NumBolla"))
                    Artk.BollaData = CDate(dr(i)("DataBolla"))
                    Artk.IDFornitore = CInt(dr(i)("IDFornitore"))
                    ' Any error while reading IDReso, such as a result set without that column, is
                    ' ignored and leaves IDReso at its default.
                    Try

                        If dr(i)("IDReso") IsNot DBNull.Value Then
                            Artk.IDReso = CInt(dr(i)("IDReso"))
                        End If
                    Catch ex As Exception

                    End Try
                    Artk.Descrizione = dr(i)("Descrizione").ToString.Trim
                    Artk.Uscita = CInt(dr(i)("uscita"))
                    Artk.QMagazzino = CInt(dr(i)("QM"))
                    Artk.QResa = CInt(dr(i)("QResa"))
                    Artk.Cadenza = CType(CInt(dr(i)("IDCadenza")), ClsEdicola.EnuTipoCadenza)
                    Dim ContoDeposito As Boolean = False
                    If dr(i)("CDeposito") Is DBNull.Value Then
                        ContoDeposito = False
                    Else
                        ContoDeposito = CBool(dr(i)("CDeposito"))
                    End If
                    Artk.ContoDeposito = ContoDeposito
                    Artk.IDBolla = CInt(dr(i)("IDBolla"))
                    Artk.IDSottoCategoria = CInt(dr(i)("IDSottoCatego"))
                    Artk.PrzAcquisto = CDbl(dr(i)("PrzAcquisto"))
                    Artk.PrzVendita = CDbl(dr(i)("PrzVendita"))
                    Artk.QBolla = CInt(dr(i)("QB"))
                    Artk.QConsegnata = Artk.QBolla
                    Artk.Reso = CBool(dr(i)("Reso"))
                    Artk.Scadenza = CDate(dr(i)("scadenza"))
                    Try

                        Artk.SottoCategoria = ListCatego.SottoCategoriaByID(Artk.IDSottoCategoria).ToString.Trim
                    Catch ex As Exception
                        Artk.SottoCategoria = ""
                    End Try

                    Artk.SottoTitolo = dr(i)("sottotitolo").ToString.Trim

                    Dim rs As New CodBar(Artk.IDArt)
                    Artk.CodiceBarre = rs.Item(0).CodiceBarre

                    ArrRes(i) = Artk
                Next

                Return ArrRes
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Writes the header into the shared _Bolla, so opening a note also sets the note that
        ''' CaricoSave will save. An ID of 0 returns the default StrOpenBolla without querying.
        ''' </summary>
        Public Function ApriBolla(ByVal IDBolla As Integer) As ClsEdicola.StrOpenBolla
            Dim ret As ClsEdicola.StrOpenBolla
            If IDBolla = 0 Then Exit Function

            ret = New ClsEdicola.StrOpenBolla
            ' Rows(0) requires the ID to exist; no empty-table check is made.
            Dim DtB As DataTable = Dbase.DatasetOpen("select * from Edicola_Bolle where ID = " & IDBolla, "DTOpenBol")
            _Bolla.ID = CInt(DtB.Rows(0)("ID"))
            _Bolla.IDFornitore = CInt(DtB.Rows(0)("IDFornitore"))
            _Bolla.Num = CInt(DtB.Rows(0)("NumBolla"))
            _Bolla.DataBolla = CDate(DtB.Rows(0)("dataBolla"))
            ' TipoBolla is stored as a bit. True maps to Libreria and False maps to Quotidiani.
            Dim tpb As Boolean = CBool(DtB.Rows(0)("TipoBolla"))
            If tpb = True Then
                _Bolla.TipoBolla = ClsEdicola.EnuTipoBolla.Libreria
            Else
                _Bolla.TipoBolla = ClsEdicola.EnuTipoBolla.Quotidiani
            End If
            _Bolla.ResaBolla = CBool(DtB.Rows(0)("ResaBolla"))
            ret.Bolla = _Bolla
            Dbase.myDataSet.Tables("DTOpenBol").Clear()

            Dim Qr As New QueryGest("Edicola_ApriBollaCaricoAncheResi", "DTOpenArtsBolla")
            Qr(0).Valore = IDBolla
            Dim DtbArts As DataTable = Qr.Dtable
            ' Exit Function returns the function's implicit result, not ret. A note with no
            ' article rows therefore yields the default value, even though _Bolla is already
            ' filled.
            If DtbArts.Rows.Count = 0 Then
                Exit Function
            End If

            ' The rows are copied into an array because ReturnArtsResi takes a DataRow array.
            Dim dr(DtbArts.Rows.Count - 1) As DataRow
            Dim i As Short = 0

            For Each rd As DataRow In DtbArts.Rows
                dr(i) = rd
                i += 1
            Next
            Dim Artsp() As ClsEdicola.StrArticoloEdicola
            Artsp = ReturnArtsResi(dr)
            Dbase.myDataSet.Tables("DTOpenArtsBolla").Clear()
            ret.ArtsCarico = Artsp

            ' Arrays are reference types, so ret.ArtsCarico is the same array as Artsp and sees
            ' these QConsegnata updates. For example, a row with QB 10 and a difference row with
            ' QC 8 ends with QBolla 10 and QConsegnata 8.
            If Not Dbase.myDataSet.Tables("DtDifformita") Is Nothing Then Dbase.myDataSet.Tables("DtDifformita").Clear()
            Qr = New QueryGest("Edicola_DifformitaOpenBol", "DtDifformita")
            Qr(0).Valore = _Bolla.ID
            If Qr.Dtable.Rows.Count > 0 Then
                For Each rd As DataRow In Qr.Dtable.Rows
                    For j As Short = 0 To Artsp.Length - 1
                        If rd("IDEdicArtBol") = Artsp(j).ID Then
                            Artsp(j).QConsegnata = CInt(rd("QC"))
                            Exit For
                        End If
                    Next
                Next
            End If


            ' ret.ArtsReso stays unset when the note has no returned rows.
            If Not Dbase.myDataSet.Tables("ArtsBollaResi") Is Nothing Then Dbase.myDataSet.Tables("ArtsBollaResi").Clear()
            Qr = New QueryGest("Edicola_ApriBollaResi", "ArtsBollaResi")
            Qr(0).Valore = IDBolla
            Dim DtbResiBolla As DataTable = Qr.Dtable
            If DtbResiBolla.Rows.Count > 0 Then
                Dim ArtsReso(DtbResiBolla.Rows.Count - 1) As DataRow
                i = 0
                For Each rd As DataRow In DtbResiBolla.Rows
                    ArtsReso(i) = rd
                    i += 1
                Next
                Dim Artsp2() As ClsEdicola.StrArticoloEdicola
                Artsp2 = ReturnArtsResi(ArtsReso)
                Dbase.myDataSet.Tables("ArtsBollaResi").Clear()
                ret.ArtsReso = Artsp2
            End If

            Return ret
        End Function

        ''' <summary>
        ''' Does nothing when BollaCaricoTmp is Nothing. Otherwise it inserts or updates the header,
        ''' then each article row, removes matching provisional rows, records quantity differences
        ''' and missing collection status rows, refreshes stock totals, and writes two XML
        ''' snapshots.
        ''' </summary>
        Public Sub CaricoSave()

            Dim NewArt As Boolean = False

            If BollaCaricoTmp Is Nothing Then
                Exit Sub
            End If

            ' Collections and their status rows are loaded once, before the loop, and are then
            ' searched in memory for each article.
            If Not Dbase.myDataSet.Tables("DTAllCollezioni") Is Nothing Then Dbase.myDataSet.Tables("DTAllCollezioni").Clear()
            Dim DtAllCollezioni As DataTable = Dbase.DatasetOpen("SELECT * from Edicola_Collezione", "DTAllCollezioni")
            Dim DtStatoCollezioni As DataTable = Dbase.DatasetOpen("SELECT IDCollect, Uscita from Edicola_StatoCollezioni", "DTStatoCollezioni")

            ' The type is always saved as 1, which ApriBolla reads back as Libreria.
            Dbase.SQLField("TipoBolla") = 1
            Dbase.SQLField("IDFornitore") = _Bolla.IDFornitore
            Dbase.SQLField("NumBolla") = _Bolla.Num
            Dbase.SQLField("DataBolla") = _Bolla.DataBolla
            Dbase.SQLField("ResaBolla") = _Bolla.ResaBolla
            ' A header ID of 0 is inserted and the new ID is read back with LastID. Any other ID
            ' is updated in place, and NewArt is set to True.
            If _Bolla.ID = 0 Then
                Dbase.SQLAddrecord("Edicola_Bolle")
                _Bolla.ID = Dbase.LastID("Edicola_Bolle")
            Else
                Dbase.SQLUpdateRecord("Edicola_Bolle", "ID = " & _Bolla.ID)
                NewArt = True
            End If
            Dim DtBOpen As DataTable = Dbase.DatasetOpen("select * from Edicola_Bolle where ID = " & _Bolla.ID, "DTOpenBol")
            ' The file name pads the ID to ten digits. For example, ID 42 becomes
            ' 0000000042Bolla.xml under AppPath\Edicola\Bolle.
            DtBOpen.WriteXml(AppPath & "\Edicola\Bolle\" & Format(_Bolla.ID, "###0000000000") & "Bolla.xml")
            DtBOpen.Clear()


            Dim DTOldArtsCaricoBolla As New DataTable
            Dim DtProv As DataTable
            ' For an existing header, the rows already saved are loaded so that their stored QM
            ' can be reused below.
            If NewArt Then
                If DTOldArtsCaricoBolla.Rows.Count > 0 Then DTOldArtsCaricoBolla.Rows.Clear()
                DTOldArtsCaricoBolla = Dbase.DatasetOpen("select * from Edicola_ArtBol where IDBolla = " & _Bolla.ID, "OldArtsCaricoBolla")
                DtProv = Dbase.DatasetOpen("select * from Edicola_Provvisori", "AllProvvisori")
            Else
                DtProv = Dbase.DatasetOpen("select * from Edicola_Provvisori", "AllProvvisori")
            End If

            Dim rp() As DataRow
            For i As Short = 0 To BollaCaricoTmp.Length - 1
                Dim ii As Integer = i
                Dim Delprovvisori As Short = 0
                If Not DtProv Is Nothing Then
                    ' Provisional rows for the same article and issue are counted and then
                    ' deleted, and the count is subtracted from QM. For example, QMagazzino 10
                    ' with 2 provisional rows is saved as QM 8.
                    rp = DtProv.Select("IDArt = " & BollaCaricoTmp(ii).IDArt & " and uscita = " & BollaCaricoTmp(ii).Uscita)
                    If rp.Length > 0 Then
                        Delprovvisori = rp.Length
                        Dbase.SQLDelRecord("Edicola_Provvisori", "IDArt = " & BollaCaricoTmp(ii).IDArt & " and uscita = " & BollaCaricoTmp(ii).Uscita)
                    End If
                End If


                Dbase.SQLField("IDBolla") = _Bolla.ID
                Dbase.SQLField("IDArt") = BollaCaricoTmp(ii).IDArt
                Dbase.SQLField("IDSottoCatego") = BollaCaricoTmp(ii).IDSottoCategoria
                Dbase.SQLField("IDCadenza") = BollaCaricoTmp(ii).Cadenza
                Dbase.SQLField("Descrizione") = BollaCaricoTmp(ii).Descrizione
                Dbase.SQLField("Uscita") = BollaCaricoTmp(ii).Uscita
                Dbase.SQLField("PrzAcquisto") = BollaCaricoTmp(ii).PrzAcquisto
                Dbase.SQLField("PrzVendita") = BollaCaricoTmp(ii).PrzVendita
                Dbase.SQLField("QB") = BollaCaricoTmp(ii).QBolla

                ' For an existing header, a row that already has an ID takes its stored QM as
                ' QMagazzino, so a QMagazzino edited in BollaCaricoTmp is not saved. Any error
                ' here is ignored, and the in-memory value is kept.
                If NewArt Then
                    Try
                        If BollaCaricoTmp(ii).ID <> 0 Then
                            Dim rsGet() As DataRow = DTOldArtsCaricoBolla.Select("ID = " & BollaCaricoTmp(ii).ID)
                            Dim QMOld As Short = 0
                            If rsGet.Length > 0 Then
                                QMOld = CShort(rsGet(0)("QM"))
                                BollaCaricoTmp(i).QMagazzino = QMOld
                            End If
                        End If

                    Catch ex As Exception

                    End Try

                End If
                Dbase.SQLField("QM") = BollaCaricoTmp(i).QMagazzino - Delprovvisori
                Dbase.SQLField("QResa") = BollaCaricoTmp(i).QResa
                Dbase.SQLField("Reso") = BollaCaricoTmp(i).Reso
                ' When Scadenza is not a valid date, it is computed from the cadence with
                ' ReturnCadenza and also written back into BollaCaricoTmp.
                If IsDate(BollaCaricoTmp(i).Scadenza) Then
                    Try
                        Dbase.SQLField("Scadenza") = BollaCaricoTmp(i).Scadenza
                    Catch ex As Exception

                    End Try

                Else
                    BollaCaricoTmp(i).Scadenza = ReturnCadenza(BollaCaricoTmp(i).Cadenza)
                    Dbase.SQLField("Scadenza") = BollaCaricoTmp(i).Scadenza
                End If
                Dbase.SQLField("SottoTitolo") = BollaCaricoTmp(i).SottoTitolo
                Dbase.SQLField("CDeposito") = BollaCaricoTmp(i).ContoDeposito
                ' The new row ID is captured here so that the difference record below can refer to
                ' it.
                If BollaCaricoTmp(i).ID = 0 Then
                    Dbase.SQLAddrecord("Edicola_ArtBol")
                    BollaCaricoTmp(i).ID = Dbase.LastID("Edicola_ArtBol")
                Else
                    Dbase.SQLUpdateRecord("Edicola_ArtBol", "ID = " & BollaCaricoTmp(i).ID)
                End If

                ' When the delivered quantity differs from QBolla, the difference row is updated,
                ' or added if the update reports failure. Otherwise QConsegnata is aligned to
                ' QBolla, and for an existing header any old difference row is deleted.
                If BollaCaricoTmp(i).QBolla <> BollaCaricoTmp(i).QConsegnata Then
                    Dbase.SQLField("IDEdicArtBol") = BollaCaricoTmp(i).ID
                    Dbase.SQLField("QC") = BollaCaricoTmp(i).QConsegnata
                    If Not Dbase.SQLUpdateEsito("Edicola_Difformita", "IDEdicArtBol = " & BollaCaricoTmp(i).ID) Then
                        Dbase.SQLAddrecord("Edicola_Difformita")
                    End If
                Else
                    BollaCaricoTmp(i).QConsegnata = BollaCaricoTmp(i).QBolla
                    If NewArt Then Dbase.SQLDelRecord("Edicola_Difformita", "IDEdicArtBol = " & BollaCaricoTmp(i).ID)
                End If

                ' One status row with Evaso 0 is added, when missing, for this issue in every
                ' collection that includes the article.
                If BollaCaricoTmp(i).CopieCollezione > 0 Then
                    Dim rw() As DataRow = DtAllCollezioni.Select("IDArt = " & BollaCaricoTmp(i).IDArt)

                    For ArtCollez As Short = 0 To rw.Length - 1
                        If DtStatoCollezioni.Select("IDCollect = " & rw(ArtCollez)("ID") & " and Uscita = " & BollaCaricoTmp(i).Uscita).Length = 0 Then
                            Dbase.SQLField("IDCollect") = rw(ArtCollez)("ID")
                            Dbase.SQLField("Uscita") = BollaCaricoTmp(i).Uscita
                            Dbase.SQLField("Evaso") = 0
                            Dbase.SQLAddrecord("Edicola_StatoCollezioni")
                        End If
                    Next
                End If

                ' Single quotes in the code are doubled before being placed in the SQL literal.
                If BollaCaricoTmp(i).CodiceArticolo <> "" Then
                    Dbase.EseguiComando("UPDATE Articolo SET CodiceArticolo = '" & Replace(BollaCaricoTmp(i).CodiceArticolo, "'", "''") & "' where ID = " & BollaCaricoTmp(i).IDArt)
                End If

                ' Sets the article's Qu_Ordinario quantity to the sum of QM over all its load rows
                ' in every note. For example, rows with QM 3 and 5 give 8.
                Dbase.EseguiComando("UPDATE dbo.Qu_Ordinario SET  Quantita = (SELECT SUM(QM) AS QuArts FROM " & _
                        " dbo.Edicola_ArtBol GROUP BY IDArt HAVING (IDArt = " & BollaCaricoTmp(i).IDArt & _
                       ")) WHERE (IDArt = " & BollaCaricoTmp(i).IDArt & ")")
            Next


            If Not Dbase.myDataSet.Tables("AllProvvisori") Is Nothing Then Dbase.myDataSet.Tables("AllProvvisori").Clear()
            If Not Dbase.myDataSet.Tables("OldArtsCaricoBolla") Is Nothing Then Dbase.myDataSet.Tables("OldArtsCaricoBolla").Clear()

            ' Reloads the saved rows and writes them as the ID-padded Arts.xml snapshot next to
            ' the header file.
            Dim Qr As New QueryGest("Edicola_ApriBollaCarico", "DTOpenArtsBolla")
            Qr(0).Valore = _Bolla.ID
            DtbOpen = Qr.Dtable
            DtbOpen.WriteXml(AppPath & "\Edicola\Bolle\" & Format(_Bolla.ID, "###0000000000") & "Arts.xml")
            Qr.Kill()
            Dbase.myDataSet.Tables("DTAllCollezioni").Clear()
        End Sub

    End Class
End Class
