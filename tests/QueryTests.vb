Imports System.Data.SqlClient
Imports System.IO
Imports System.Threading
Imports Xunit

' The named queries: every Query\<name>.txt that the setup step lays out under <AppLocal>\Query runs once
' through GalvaLin's QueryGest against TalnevelArch (made by AddDB from the schema), with the values its
' callers put in item(0), item(1), ...: selects through Dtable, commands through commandbool. QueryGest reports a
' SQL error in a message box, so each query is first run here without it, with the same substitution (each
' {placeholder}, in order of first appearance, replaced as text), and the QueryGest run has a time limit.
Public Class QueryTests

    ' name | the values the callers put in item(0), item(1), ... | the columns the callers read from the result
    Private Shared ReadOnly Casi() As String = {
        "Agenti_Open||ID,Nome_Agente,Provvigione_Fissa,TipoProvvigione,VariTipoProvvigione,attivo,email,telefono,telefono2",
        "Agenti_Provvigioni|1|Articolo,Categoria,Cliente,Fornitore,ID,IDArticolo,IDCategoria,IDCliente,IDFornitore,IDTipoProvvigione,IDZona,Provvigione,Zona",
        "ArtDosi||ID,Descrizione",
        "Art_Composti|1|DescArt,Descrizione,Dose,ID,IDArt,IDArtIntero,IDDose",
        "Art_Confezioni|1|CodBar,ID,IDCodBar,confezione",
        "Articoli_Categoria|1;True;dbo.Articolo.Descrizione|ID,Descrizione",
        "Articoli_CodbarST||CodiceArticolo,Descrizione,PrzVendita,IDArt,IDSottocatego",
        "Articoli_SottoCategoria|1;AND (dbo.Articolo.visibile = 1);dbo.Touch_Img.Position|ID,IDTipoArticolo",
        "Articolo|1|Attivo,CodiceArticolo,Descrizione,FuoriProduzione,IDCatego,IDGaranzia,IDIva,IDSottocatego,IDTipoArticolo,IDTipoProduzione,IDTipoVendita,IDTipologia,IDUbicazione,Img,Iva,NumSerie,PrzAcquistoNoDoc,Sospeso,TipoVendita,UM,Ubicazione,categoria,codDir,etichetta,position,quantita,rapporto,sottocategoria,visibile",
        "Articolo_Tutti|1|ID,Attivo,CodiceArticolo,Descrizione,FuoriProduzione,IDCatego,IDGaranzia,IDIva,IDSottocatego,IDTipoArticolo,IDTipoProduzione,IDTipoVendita,IDTipologia,IDUbicazione,Img,Iva,NumSerie,PrzAcquistoNoDoc,Sospeso,TipoVendita,UM,Ubicazione,categoria,codDir,etichetta,position,quantita,rapporto,sottocategoria,visibile",
        "Bar_Dose|1|ID,DoseIntera,AbbinaDosi",
        "Bar_Dosi|1|Descrizione,ID,Img,Posizione,dose,etichetta,visibile",
        "Bar_Dosi_Prezzi|1|ID,IDDosi,IDListino,PrzVendita",
        "CategoAll||ID,Categoria,Reparto,IVAVendita,Aggio,Nofiscale,invisibile,ImgIndex,Posizione",
        "Categorie||abilita,Categoria,chiaveTipologia,Desc_Reparto,Etichetta,ID,IDReparto,IDTipologia,ImgIndex,invisibile,IvaVendita,NoFiscale,Posizione,Reparto,Tipologia,TipologiaAttiva",
        "CodBarAll||CodBar,CodiceArticolo,Descrizione,IDArt,IDCatego,IDTipologia,Conf",
        "CodBarList|1|CodBar,Confezione,ID,IDArt,IDConf,conf",
        "CountIDST|1|",
        "Destinazione|1|Descrizione,ID,IDCOMUNE,Note,cap,comucap,comune,fax,indirizzo,prov,telefono",
        "Doc_Num_Acquisti|1;01/01/2026;1|LettDoc,NumMax",
        "Doc_Num_NoForn|Vendita;01/01/2026;1|LettDoc,NumMax",
        "Doc_Num_Vendita|1;01/01/2026;1|LettDoc,NumMax",
        "Doc_Open|Doc_Vendita;1|Abbuono,Evaso,ID,IDAgente,IDCausale,IDConvertito,IDFornitore,IDMagazzino,IDTipoDoc,Imponibile,Imposta,LettDoc,NotadiCredito,NumDoc,Totale,accompagnatoria,caricato,convertito,datadoc,differita,immediata,pagato,protocollo,sconto1,sconto2,sconto3,sconto4,sconto5,spedito",
        "Doc_Open_Arts|Doc_Vendita_Articoli;1|Codice,Confezione,Descrizione,GaranziaData,ID,IDArt,IDIvaAcquisto,IDIvaVendita,IDMagazzino,IDServizio,Integrativo,Prezzo,PzColli,PzConf,Quantita,Scadenza,Sconto_Articolo1,Sconto_Articolo2,Sconto_Articolo3,Sconto_Articolo4,Sconto_Articolo5,TipoCaricoPezzi,movimentato",
        "Doc_Open_Arts_Converti|Doc_Acquisti_Articoli;Doc_Acquisti_Convertiti;1|Codice,Confezione,Descrizione,GaranziaData,ID,IDArt,IDIvaAcquisto,IDIvaVendita,IDMagazzino,IDServizio,Integrativo,Prezzo,PzColli,PzConf,Quantita,Scadenza,TipoCaricoPezzi,movimentato",
        "Doc_SchedaPagamento|Doc_Vendita_SchedaPagamenti;1|Acconto,DataAcconto,DataFattura,Finemese,GiorniScadenza,GiornoFisso,ID,IDPeriodicita,IDTempoPagamento,IDTipoPagamento,NRate",
        "Doc_SchedaPagamento_GiorniFissi|Doc_Acquisti_PagamentiDilazionati;1|Datapagamento,ID,importo,pagato",
        "Doc_Spese||Attivo,DescRif,Descrizione,DescrizioneinFatt,ID,IDIva,IDRifLex,Iva,Riferimento,VisualizzaTabella,esenteIVA",
        "Doc_SpeseAll||Attivo,DescRif,Descrizione,DescrizioneinFatt,ID,IDIva,IDRifLex,Iva,Riferimento,VisualizzaTabella,esenteIVA",
        "Doc_SpeseIDDoc|Vendita;1|DescrizioneInFatt,ID,IDSpesa,IVA,Importo,VisualizzaTabella,esenteIVA",
        "Doc_Spese_Rif||Attivo,DescRif,Descrizione,ID",
        "Doc_Trasporto|Acquisti;1|Annotazioni,ID,IDAspetto,IDDestinazione,IDPorto,IDVettore,NumColli,Peso,TipoVettore,dataTrasporto,ora,recapiti",
        "Doc_Vedo_DocConvertito|Doc_Vendita;Doc_Vendita_Convertiti;1|DataDoc,ID,IDDocArts,IDTipoDoc,LettDoc,NumDoc",
        "Docs_ElencoArtsDoc|01/01/2026;12/31/2026|",
        "Docs_ElencoDocumenti|Acquisti;Fornitori;01/01/2026;12/31/2026;1;5;1;P1;1|ID,IDFornitore,NumDoc,LettDoc,datadoc,accompagnatoria,immediata,differita,NotadiCredito,pagato,Evaso,spedito,caricato,convertito,IDConvertito,protocollo,IDTipoDoc,IDMagazzino,IDAgente,IDCausale,Imponibile,Imposta,Totale,Abbuono",
        "EdicolaSearchArt|gazzetta|Cadenza,CodBar,CodiceArticolo,Descrizione,ID,IDArt,IDSottoCatego,PrzAcquisto,PrzVendita,Rapporto",
        "Edicola_AllAnagrafe||ID,CodiceArticolo,Descrizione,IDSottoCatego,PrzAcquistoNoDoc",
        "Edicola_ApriBollaCarico|1|ID,IDArt,IDBolla,CodiceArticolo,Descrizione,Uscita,QM,QB,QResa,IDCadenza,CDeposito,IDSottoCatego,PrzAcquisto,PrzVendita,Reso,Scadenza,SottoTitolo",
        "Edicola_ApriBollaCaricoAncheResi|1|ID,IDArt,IDBolla,CodiceArticolo,Descrizione,Uscita,QM,QB,QResa,IDCadenza,CDeposito,IDSottoCatego,PrzAcquisto,PrzVendita,Reso,Scadenza,SottoTitolo,IDReso",
        "Edicola_ApriBollaResi|1|ID,IDArt,IDBolla,CodiceArticolo,Descrizione,Uscita,QM,QB,QResa,IDCadenza,CDeposito,IDSottoCatego,PrzAcquisto,PrzVendita,Reso,Scadenza,SottoTitolo,IDReso",
        "Edicola_ArtNoResi|1;06/14/2026|CDeposito,CodiceArticolo,DataBolla,Descrizione,ID,IDArt,IDBolla,IDCadenza,IDFornitore,IDReso,IDSottoCatego,NumBolla,PrzAcquisto,PrzVendita,QB,QM,QResa,Reso,scadenza,sottotitolo,uscita",
        "Edicola_ArtNoResiAltri|1;04/14/2026;1|CDeposito,CodiceArticolo,DataBolla,Descrizione,ID,IDArt,IDBolla,IDCadenza,IDFornitore,IDReso,IDSottoCatego,NumBolla,PrzAcquisto,PrzVendita,QB,QM,QResa,Reso,scadenza,sottotitolo,uscita",
        "Edicola_ArtNoResiCDep|1;04/14/2026;12/21/2026|CDeposito,CodiceArticolo,DataBolla,Descrizione,ID,IDArt,IDBolla,IDCadenza,IDFornitore,IDReso,IDSottoCatego,NumBolla,PrzAcquisto,PrzVendita,QB,QM,QResa,Reso,scadenza,sottotitolo,uscita",
        "Edicola_ArtNoResiIDArtBol|1;04/14/2026;1|CDeposito,DataBolla,Descrizione,ID,IDArt,IDBolla,IDCadenza,IDFornitore,IDReso,IDSottoCatego,NumBolla,PrzAcquisto,PrzVendita,QB,QM,scadenza,sottotitolo,uscita",
        "Edicola_ArtNoResiScaduti|1;09/14/2026;12/15/2026|CDeposito,CodiceArticolo,DataBolla,Descrizione,ID,IDArt,IDBolla,IDCadenza,IDFornitore,IDReso,IDSottoCatego,NumBolla,PrzAcquisto,PrzVendita,QB,QM,QResa,Reso,scadenza,sottotitolo,uscita",
        "Edicola_ArtNoResiTxt|1;04/14/2026;gazzetta|CDeposito,CodiceArticolo,DataBolla,Descrizione,ID,IDArt,IDBolla,IDCadenza,IDFornitore,IDReso,IDSottoCatego,NumBolla,PrzAcquisto,PrzVendita,QB,QM,QResa,Reso,scadenza,sottotitolo,uscita",
        "Edicola_Difformita||DataBolla,Descrizione,IDArt,IDEdicArtBol,NumBolla,QB,QC,QM,Uscita",
        "Edicola_DifformitaOpenBol|1|IDEdicArtBol,QC",
        "Edicola_Inforiv_Resi|1;06/14/2026|CDeposito,CodiceArticolo,DataBolla,Descrizione,ID,IDArt,IDBolla,IDCadenza,IDFornitore,IDReso,IDSottoCatego,NumBolla,PrzAcquisto,PrzVendita,QB,QM,QResa,Reso,scadenza,sottotitolo,uscita",
        "Edicola_Mov|2;1|",
        "Edicola_VenditaCollezioni||IDSTCollect,RagioneSoc,uscita",
        "Garanzia||Garanzia,ID,anno,giorno",
        "IDClienti_Articoli||IDArt,IDFornitore",
        "IDFornitori_Articoli||IDArt,IDFornitore",
        "Intestatario|Fornitori|Amministrativo,COMUCAP,COMUPROV,CodFisc,DESCRIZIONE,ID,RagioneSoc,Rappresentante,TelAmm,Telefono,commerciale,email,fax,indirizzo,p_iva,telComm,url",
        "Intestatario_Scheda|Clienti;1|Amministrativo,CodFisc,Commerciale,ID,RagioneSoc,Rappresentante,TelAmm,Telefono,cell,comune,email,fax,indirizzo,note,p_iva,prov,telComm,url",
        "Intestatario_SchedaPagamenti|Fornitori;1|Accompagnatoria,Datafattura,FineMese,GiorniScadenza,Giornofisso,IDAgente,IDListino,IDPeriodicita,IDTempoPagamento,IDTipoPagamento,IDVettore,IDZona,MaxFido,NRate,Trasportoacura,scart01,scart02,scart03,scart04,scart05,sconto1,sconto2,sconto3,sconto4,sconto5",
        "Intestatario_SchedaPagati|Vendita;1|Acconto,DataAcconto,DataDoc,DataPagamento,ID,IDDilazionato,IDSchedaPago,Importo,LettDoc,NumDoc,PagoDilazio,Totale,pagato",
        "Intestatario_SchedaSpese|Clienti;1|DescrizioneInFatt,ID,IDPadre,IDSpesa,IVA,Importo,VisualizzaTabella,esenteIVA",
        "Intestatario_Visualizzazione|Clienti;COMUNI.DESCRIZIONE|ID,RagioneSoc,DESCRIZIONE,COMUPROV,Telefono,fax,cell,email",
        "Intestatario_Visualizzazione_Filtro_Comune|Clienti;ROMA;ROMA|ID,RagioneSoc,DESCRIZIONE,COMUPROV,Telefono,fax,cell,email",
        "Intestatario_Visualizzazione_Filtro_RagioneSoc|Fornitori;ROSSI;ROSSI;ROSSI;ROSSI|ID,RagioneSoc,DESCRIZIONE,COMUPROV,Telefono,fax,cell,email",
        "Intestatario_Visualizzazione_Filtro_pIVA|Clienti;0123;0123|ID,RagioneSoc,DESCRIZIONE,COMUPROV,Telefono,fax,cell,email",
        "Intestatario_Visualizzazione_Prov|Clienti;RM|ID,RagioneSoc,DESCRIZIONE,COMUPROV,Telefono,fax,cell,email",
        "Iva||ID,Iva",
        "LibreriaSearchArt_NoArtBol|gazzetta|Cadenza,CodBar,CodiceArticolo,Descrizione,ID,IDArt,IDSottoCatego,PrzAcquisto,PrzVendita,Rapporto",
        "Listini||ID,Listino",
        "Lotterie_Vendite_02|12/14/2026|Descrizione,IDArt,Impo",
        "Lotterie_Vendite_03|12/14/2026;Mario|Descrizione,IDArt,Impo",
        "Lotterie_Vincite_02|12/14/2026|Descrizione,IDArt,Impo",
        "Lotterie_Vincite_03|12/14/2026;1|Descrizione,IDArt,Impo",
        "MagazziniArts||ID,IDArt,IDMaga,Quantita,Predefinito,DescMaga,DescArt,PuntoVendita,CodiceArticolo,IDCatego,IDSottoCatego,categoria",
        "MagazzinoUpdateQuArt|1.5;1;1|",
        "ORDINI_ArticoliNoMov|1|Annuale,BiSettimanale,Bimestrale,CSettimanale,CodiceArticolo,ConfDoc,Descrizione,Giorni,ID,IDCatego,IDIva,IDSottocatego,Iva,Mensile,PrzAcquistoNoDoc,PrzVendita,Quadrimestrale,Quantita,RiordConsSM,RiordConsumo,RiordNone,RiordScortaMax,RiordScortaMinima,Riordmax,ScortaMinima,Sottocategoria,Trimestrale,prezzodoc",
        "ORDINI_TabacchiConsumi|12/07/2026;1|ID,Consumi",
        "ORDINI_TabacchiNoMov|1|Annuale,BiSettimanale,Bimestrale,CSettimanale,CodiceArticolo,Confezione,Descrizione,Giorni,ID,IDSottocatego,Mensile,PrzVendita,Quadrimestrale,Quantita,Rapporto,RiordConsSM,RiordConsumo,RiordNone,RiordScortaMax,RiordScortaMinima,Riordmax,ScortaMinima,Sottocategoria,Trimestrale",
        "Opera_AssoPermessi||Descrizione,IDGruppoOperatore,IDPermesso,abilitato",
        "Opera_Gruppi||Descrizione,ID,abilita",
        "Opera_Permessi||Descrizione,ID,IDGruppoPermessi,default",
        "Operatori||ID,IDGruppoOperatori,NomeOperatore,Password",
        "Ordini_Open|1|Annuale,BiSettimanale,Bimestrale,CSettimanale,Codice,Confezione,Descrizione,Giorni,IDArt,IDIvaAcquisto,Integrativo,Mensile,Ordine,Prezzo,Quadrimestrale,Rapporto,RiordConsSM,RiordConsumo,RiordNone,RiordScortaMax,RiordScortaMinima,Riordmax,ScortaMinima,Trimestrale,quantita",
        "Pagamenti_AllDocs|Vendita;Clienti|ID,IDFornitore,IDTipoDoc,NumDoc,LettDoc,DataDoc,RagioneSoc,Totale,AccontiPagati,Acconti",
        "Pagamenti_AllIntestatari|Fornitori;Acquisti|AccontiPagati,Comune,ContiAcconti,IDFornitore,ImpDovuto,Prov,RagioneSoc,TelAmm,TelComm,Telefono,fax",
        "PrezziAcquisto|5;1|IDFornitore,Prezzo,RagioneSoc",
        "PrezziVendita|1|ID,IDListino,Listino,PrzVendita,ricarico",
        "PrimaNota_All||Banca,Bancomat,Beneficiario,Carta,CartaCredito,Categoria,Conto,Controllato,DataConsegnaTitolo,DataOperazione,DataRegistrazione,Entrata,ID,IDBanca,IDCarta,IDCategoria,IDConto,IDContoA,IDContoDa,IDDocumento,IDSottoCategoria,IDTipoOperazione,IDTitolo,Importo,Iva,Note,Numero,Prelievo,SerieTitolo,SottoCategoria,Trasferimento,Uscita,suddivisione",
        "PrimaNota_Docs|Acquisti;Fornitori|ID,RagioneSoc,IDTipoDoc,NumDoc,LettDoc,DataDoc",
        "PrimaNota_SuddivisioniAll||ID,IDPrimaNota,categoria,SottoCategoria,IDCatego,IDSottoCatego,Descrizione,Importo,IVA",
        "Reparti||Desc_Reparto,ID,IvaVendita,Reparto",
        "Ristora_CercaPrezzo|1;1;1|Prezzo",
        "Scorte|1|Annuale,Bimestrale,Bisettimanale,CSettimanale,Giorni,ID,IDArt,Mensile,Quadrimestrale,RiordConsSM,RiordConsumo,RiordMax,RiordScortaMax,RiordScortaMinima,ScortaMinima,Trimestrale",
        "ScorteCatego|1;12/07/2026|Annuale,Bimestrale,Bisettimanale,CSettimanale,CodiceArticolo,Consumo,Descrizione,Giorni,ID,IDArt,Mensile,Quadrimestrale,Quantita,RiordConsSM,RiordConsumo,RiordMax,RiordScortaMax,RiordScortaMinima,ScortaMinima,Trimestrale,rapporto",
        "Sottocategoria||ID,IDCatego,Sottocategoria,Posizione,visibile",
        "Tipologia||Attiva,ID,chiave,tipologia",
        "UPDATEQu_Ord|1.5;1|",
        "Ubicazione||ID,Descrizione",
        "UpdateCorr|2.5;0.5;1;Mario;12/14/2026;0;0|",
        "UpdateMov|2.5;1;1;Mario;12/14/2026;0;1|"}

    ' The columns and tables that 007's migrations (Generale.VerificaAggiornamentiSplash) add on a new database,
    ' as its DBNet.CreateField / TableCreate write them; they are not in the schema script.
    Private Shared ReadOnly Migrazioni() As String = {
        "ALTER TABLE Bar_Dosi ADD etichetta CHAR(80)",
        "ALTER TABLE Doc_Acquisti_Articoli ADD movimentato BIT",
        "ALTER TABLE Doc_Vendita_Articoli ADD movimentato BIT",
        "Create Table Doc_Vendita_Convertiti (ID INTEGER PRIMARY KEY IDENTITY NOT NULL, IDDoc INTEGER, IDDocArts INTEGER)",
        "Create Table Doc_Acquisti_Convertiti (ID INTEGER PRIMARY KEY IDENTITY NOT NULL, IDDoc INTEGER, IDDocArts INTEGER)",
        "Create Table Edicola_Difformita (ID INTEGER PRIMARY KEY IDENTITY NOT NULL, IDEdicArtBol INTEGER NOT NULL, QC SMALLINT NOT NULL)",
        "ALTER TABLE Corrispettivi ADD Utili FLOAT",
        "ALTER TABLE Lotterie_Vincite ADD IDOperatore INTEGER"}

    ' What GalvaLin's Generale.Inizio sets for QueryGest: <AppLocal> and the connection (Dbase).
    Friend Shared Sub ImpostaGenerale()
        ' GalvaLin's Generale is reached by name from QueryGest's assembly and its shared fields
        ' are set through reflection, so the test needs no reference to that type. Both fields
        ' must be set before any QueryGest is built in ConQueryGest.
        Dim g As Type = GetType(GalvaLin.QueryGest).Assembly.GetType("GalvaLin.Generale")
        ' AppLocal() returns the folder with no trailing separator, so a backslash is appended
        ' here. The value stored is that folder followed by "\".
        g.GetField("AppLocal").SetValue(Nothing, AppLocal() & "\")
        ' Each call stores a new DBNet for the TalnevelArch database on the local SQLEXPRESS
        ' instance. It is built with two arguments, where PrimaNotaProva's Main passes a third,
        ' empty one.
        g.GetField("Dbase").SetValue(Nothing, New GalvaLin.DBNet("TalnevelArch", ".\SQLEXPRESS"))
    End Sub

    ' One run through QueryGest: Nothing when it gives the columns, else what went wrong.
    Private Shared Function ConQueryGest(ByVal nome As String, ByVal valori() As String, ByVal colonne() As String, ByVal comando As Boolean) As String
        ' The timeout text is the preset answer. If the worker thread has not finished when Join
        ' gives up after 30000 ms, this value is returned unchanged.
        Dim esito As String = "no answer within 30 s"
        ' QueryGest runs on its own thread so that a blocked run cannot hold up the test. The
        ' lambda writes the captured esito, which the caller reads after Join. A thread still
        ' running after a timeout may write it later, but by then the function has already
        ' returned.
        Dim t As New Thread(Sub()
                                Try
                                    ' The query is built from its name. Its Count is the number of
                                    ' parameters QueryGest found, which the next line checks
                                    ' against the values the callers supply.
                                    Dim q As New GalvaLin.QueryGest(nome)
                                    ' A count that differs from the values given ends the run with
                                    ' that count as the answer. For example, "Doc_Open" supplies
                                    ' two values, "Doc_Vendita" and "1", so QueryGest must find
                                    ' exactly two.
                                    If q.Count <> valori.Length Then esito = "QueryGest finds " & q.Count & " parameters" : Return
                                    ' The indexer is addressed with Short indexes, hence CShort.
                                    ' With no values the upper bound is CShort(-1), so the loop
                                    ' does not run and the query runs unparameterised.
                                    For i As Short = 0 To CShort(valori.Length - 1)
                                        q(i).Valore = valori(i)
                                    Next
                                    ' comando comes from the caller, which sets it when the
                                    ' substituted text starts with "update". Commands are only
                                    ' executed, and no columns are checked for them.
                                    If comando Then
                                        q.commandbool()
                                    Else
                                        ' Every expected column must be present in Dtable, while
                                        ' extra columns are ignored. The first missing column ends
                                        ' the run and is named in the answer.
                                        Dim dt As DataTable = q.Dtable
                                        For Each col As String In colonne
                                            If Not dt.Columns.Contains(col) Then esito = "QueryGest gives no column " & col : Return
                                        Next
                                    End If
                                    ' This line is reached only when no check returned early and
                                    ' nothing threw. Nothing here tells ConQueryGest's caller that
                                    ' the run succeeded.
                                    esito = Nothing
                                Catch ex As Exception
                                    ' Any exception, not only a SQL one, is turned into its type
                                    ' name and message, so a failure inside QueryGest becomes a
                                    ' reported error rather than a crashed thread.
                                    esito = ex.GetType().Name & ": " & ex.Message
                                End Try
                            End Sub)
        ' As a background thread, a run still blocked after the timeout does not keep the test
        ' process alive when it ends.
        t.IsBackground = True
        t.Start()
        ' Join's Boolean result is ignored. Whether the run finished shows only in esito, which
        ' still holds the timeout text if it did not.
        t.Join(30000)
        Return esito
    End Function

    Friend Shared Function AppLocal() As String
        ' The folder is derived from the HOME environment variable. If HOME is unset, Path.Combine
        ' receives Nothing and throws ArgumentNullException.
        Dim home As String = Environment.GetEnvironmentVariable("HOME")
        ' The result is HOME/.config followed by two fixed folder names, with no trailing
        ' separator. It is the root under which the Query folder and the Cassa journal are looked
        ' up.
        Return Path.Combine(home, ".config", "Lanlara", "Talnevel")
    End Function

    Friend Shared Function Connessione() As SqlConnection
        ' The connection uses integrated security on the local SQLEXPRESS instance and the
        ' TalnevelArch database. It is opened before it is returned, and the caller owns it and
        ' must dispose it, as every shown caller does with Using.
        Dim c As New SqlConnection("data source=.\SQLEXPRESS;integrated security=true;database=TalnevelArch")
        c.Open()
        Return c
    End Function

    ' QueryGest.FieldReturn and CampiReturn: the file's lines joined with spaces, the placeholders in order.
    Private Shared Function Segnaposti(ByVal sql As String) As List(Of String)
        ' The list keeps each placeholder once, in order of first appearance. That order is the
        ' order in which values are paired with placeholders.
        Dim l As New List(Of String)
        ' The pattern takes a "{", any characters other than "}", and the closing "}". For
        ' example, "{A} and {B} or {A}" yields "{A}" and then "{B}". An empty "{}" also counts as
        ' a placeholder.
        For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(sql, "\{[^}]*\}")
            ' A placeholder used twice in a query needs only one value from the callers, because
            ' later repeats are skipped here.
            If Not l.Contains(m.Value) Then l.Add(m.Value)
        Next
        Return l
    End Function

    <Fact>
    Public Sub OgniQuery_GiraConIParametriDeiChiamanti_EDaLeColonneCheLeggono()
        ' GalvaLin's Generale must be set first, because every ConQueryGest call below builds a
        ' QueryGest that relies on it.
        ImpostaGenerale()
        Using c As SqlConnection = Connessione()
            ' The migrations are applied to bring the database up to date. A SqlException, such as
            ' a column or table that already exists from an earlier run, is swallowed so the
            ' remaining statements still run. Other exceptions end the test.
            For Each m As String In Migrazioni
                Try
                    Call New SqlCommand(m, c).ExecuteNonQuery()
                Catch ex As SqlException
                End Try
            Next
            ' Every problem is collected rather than failing at the first one, so a single run
            ' reports all faulty queries together.
            Dim errori As New List(Of String)
            ' The list holds the names of all query files present. Each case below removes its own
            ' name, and whatever is left at the end has no case.
            Dim file As New List(Of String)
            For Each f As String In Directory.GetFiles(Path.Combine(AppLocal(), "Query"), "*.txt")
                file.Add(Path.GetFileNameWithoutExtension(f))
            Next
            For Each caso As String In Casi
                Dim p() As String = caso.Split("|"c)
                Dim nome As String = p(0)
                ' List.Remove returns False when the name is absent. So a missing file is
                ' reported, and so is a name listed twice in Casi, because its second removal
                ' fails.
                If Not file.Remove(nome) Then errori.Add(nome & ": no Query\" & nome & ".txt") : Continue For
                ' Each line is prefixed with a space, so the text starts with one and line breaks
                ' become spaces.
                Dim sql As String = ""
                For Each riga As String In IO.File.ReadAllLines(Path.Combine(AppLocal(), "Query", nome & ".txt"))
                    sql &= " " & riga
                Next
                ' An empty second field gives no values. Splitting "" would give one empty string
                ' and wrongly count as one value.
                Dim valori() As String = If(p(1) = "", New String() {}, p(1).Split(";"c))
                Dim campi As List(Of String) = Segnaposti(sql)
                ' The counts must match exactly. For example, the "_Filtro_RagioneSoc" case
                ' supplies "ROSSI" four times, so its file must hold four distinct placeholders.
                If campi.Count <> valori.Length Then errori.Add(nome & ": " & campi.Count & " placeholders, the callers set " & valori.Length) : Continue For
                For i As Integer = 0 To campi.Count - 1
                    ' String.Replace swaps every occurrence of a placeholder, so a repeated one
                    ' receives the same value. Values go in unquoted, so any quoting has to be in
                    ' the query file itself.
                    sql = sql.Replace(campi(i), valori(i))
                Next
                ' Empty entries are dropped, so a case with an empty third field, such as
                ' "CountIDST|1|", checks no columns.
                Dim colonne() As String = p(2).Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
                ' Only text that starts with "update" in any letter case, after the leading space
                ' added above, is treated as a command. Everything else, whatever its verb, is
                ' filled into a table.
                Dim comando As Boolean = sql.TrimStart().StartsWith("update", StringComparison.OrdinalIgnoreCase)
                Try
                    If comando Then
                        ' Commands really run against TalnevelArch, and the QueryGest run below
                        ' runs them a second time.
                        Call New SqlCommand(sql, c).ExecuteNonQuery()
                    Else
                        Dim dt As New DataTable
                        ' The adapter uses the already open connection and fills a fresh table for
                        ' each case.
                        Call New SqlDataAdapter(sql, c).Fill(dt)
                        For Each col As String In colonne
                            ' Each missing column is recorded on its own. The QueryGest run still
                            ' follows, because the query itself ran.
                            If Not dt.Columns.Contains(col) Then errori.Add(nome & ": no column " & col)
                        Next
                    End If
                Catch ex As SqlException
                    ' A query that fails here is recorded with SQL Server's message. It then skips
                    ' the QueryGest run, which would report the same error in a message box and
                    ' block.
                    errori.Add(nome & ": " & ex.Message)
                    Continue For
                End Try
                ' QueryGest receives the original values, not the substituted text, and does its
                ' own substitution. Its answer is checked against the same expected columns.
                Dim esito As String = ConQueryGest(nome, valori, colonne, comando)
                If esito IsNot Nothing Then errori.Add(nome & ": " & esito)
            Next
            ' Names still in the list are query files that no case covers, and each is recorded as
            ' an error.
            For Each f As String In file
                errori.Add(f & ".txt: no caller listed here")
            Next
            ' The test passes only with no errors. On failure the assertion shows the collected
            ' messages.
            Assert.Empty(errori)
        End Using
    End Sub
End Class
