-- TalnevelArch: the database of the suite, as a T-SQL creation script.
-- The tables and columns are those that the code of 002, 005, 007 and 008 reads and writes.
-- Columns and tables that 007's migrations (Generale.VerificaAggiornamentiSplash) add later are left
-- out: Bar_Dosi.etichetta, Doc_*_Articoli.movimentato, Doc_*_Convertiti, Edicola_Difformita,
-- Corrispettivi.Utili, Lotterie_Vincite.IDOperatore, Ristora_Formato, Ristora_Formati, Ristora_Supplementi.
-- Edicola_ArtBol.CDeposito is here: its migration adds it only where probing for it fails.
-- The SQL Server stand-in runs it when sp_attach_db names a data file that does not exist yet
-- (SQLSERVER_CREATE_SCRIPT, scripts/steps/20-sqlserver.sh); AddDB.exe does that attach.

-- Articles
CREATE TABLE Articolo (ID int IDENTITY(1,1) PRIMARY KEY, CodiceArticolo nvarchar(50) NULL, Descrizione nvarchar(200) NULL,
  IDCatego int NULL, IDSottoCatego int NULL, UM nvarchar(10) NULL, IDTipologia int NULL DEFAULT 0, IDTipoProduzione int NULL DEFAULT 0,
  IDTipoVendita int NULL DEFAULT 0, IDTipoArticolo int NULL DEFAULT 0, IDGaranzia int NULL DEFAULT 0, FuoriProduzione bit NULL DEFAULT 0,
  Sospeso bit NULL DEFAULT 0, Attivo bit NULL DEFAULT 1, NumSerie nvarchar(50) NULL, IDUbicazione int NULL DEFAULT 0,
  rapporto float NULL DEFAULT 1, visibile bit NULL DEFAULT 1, codDir nvarchar(50) NULL, IDIva int NULL, PrzAcquistoNoDoc float NULL DEFAULT 0)
CREATE TABLE Touch_Img (ID int IDENTITY(1,1) PRIMARY KEY, IDArt int NULL, img nvarchar(255) NULL, Etichetta nvarchar(50) NULL, Position int NULL DEFAULT 99)
CREATE TABLE Qu_Ordinario (ID int IDENTITY(1,1) PRIMARY KEY, IDArt int NULL, Quantita float NULL DEFAULT 0)
CREATE TABLE CodBar (ID int IDENTITY(1,1) PRIMARY KEY, IDArt int NULL, CodBar nvarchar(50) NULL, conf float NULL DEFAULT 1, IDConf int NULL DEFAULT 0)
CREATE TABLE Art_Confezioni (ID int IDENTITY(1,1) PRIMARY KEY, IDArt int NULL, Confezione float NULL, IDCodBar int NULL)
CREATE TABLE PrzVendita_Listini (ID int IDENTITY(1,1) PRIMARY KEY, Listino nvarchar(50) NULL)
CREATE TABLE PrzVendita (ID int IDENTITY(1,1) PRIMARY KEY, IDArt int NULL, IDListino int NULL, PrzVendita float NULL DEFAULT 0, Ricarico float NULL DEFAULT 0)
CREATE TABLE Categorie (ID int IDENTITY(1,1) PRIMARY KEY, Categoria nvarchar(50) NULL, IDReparto int NULL, IDTipologia int NULL DEFAULT 0,
  Aggio float NULL, Nofiscale bit NULL DEFAULT 0, invisibile bit NULL DEFAULT 0, abilita bit NULL DEFAULT 1, ImgIndex int NULL DEFAULT 0,
  Posizione int NULL DEFAULT 0, etichetta nvarchar(50) NULL DEFAULT '')
CREATE TABLE Sottocatego (ID int IDENTITY(1,1) PRIMARY KEY, IDCatego int NULL, Sottocategoria nvarchar(50) NULL, IDReparto int NULL,
  StTabacchi bit NULL DEFAULT 0, visibile bit NULL DEFAULT 1, Posizione int NULL DEFAULT 0)
CREATE TABLE Reparti (ID int IDENTITY(1,1) PRIMARY KEY, Reparto int NULL, Desc_Reparto nvarchar(50) NULL, IvaVendita float NULL)
CREATE TABLE Iva (ID int IDENTITY(1,1) PRIMARY KEY, Iva float NULL, attivo bit NULL DEFAULT 1)
CREATE TABLE Tipologia (ID int IDENTITY(1,1) PRIMARY KEY, tipologia nvarchar(50) NULL, chiave nvarchar(50) NULL, Attiva bit NULL DEFAULT 1)
CREATE TABLE TipoVendita (ID int IDENTITY(1,1) PRIMARY KEY, TipoVendita nvarchar(50) NULL)
CREATE TABLE Ubicazione (ID int IDENTITY(1,1) PRIMARY KEY, Descrizione nvarchar(50) NULL)
CREATE TABLE Garanzia (ID int IDENTITY(1,1) PRIMARY KEY, Garanzia nvarchar(50) NULL, anno int NULL DEFAULT 0, giorno int NULL DEFAULT 0)
CREATE TABLE Aggio_Variabile (ID int IDENTITY(1,1) PRIMARY KEY, IDCatego int NULL, Aggio float NULL)
CREATE TABLE Riordino (ID int IDENTITY(1,1) PRIMARY KEY, IDArt int NULL, ScortaMinima float NULL DEFAULT 0, Giorni int NULL DEFAULT 0,
  RiordMax bit NULL DEFAULT 0, RiordConsumo bit NULL DEFAULT 0, RiordConsSM bit NULL DEFAULT 0, RiordNone bit NULL DEFAULT 0,
  RiordScortaMax float NULL DEFAULT 0, RiordScortaMinima float NULL DEFAULT 0, CSettimanale bit NULL DEFAULT 0, Bisettimanale bit NULL DEFAULT 0,
  Mensile bit NULL DEFAULT 0, Bimestrale bit NULL DEFAULT 0, Trimestrale bit NULL DEFAULT 0, Quadrimestrale bit NULL DEFAULT 0, Annuale bit NULL DEFAULT 0)
CREATE TABLE Magazzini (ID int IDENTITY(1,1) PRIMARY KEY, Descrizione nvarchar(50) NULL, PuntoVendita bit NULL DEFAULT 0)
CREATE TABLE Magazzini_Qu (ID int IDENTITY(1,1) PRIMARY KEY, IDArt int NULL, IDMaga int NULL, Quantita float NULL DEFAULT 0, Predefinito bit NULL DEFAULT 0)

-- Bar: portions and composed articles
CREATE TABLE Bar_Dose (ID int IDENTITY(1,1) PRIMARY KEY, IDArt int NULL, DoseIntera float NULL, AbbinaDosi bit NULL DEFAULT 0)
CREATE TABLE Bar_Dosi (ID int IDENTITY(1,1) PRIMARY KEY, IDose int NULL, Descrizione nvarchar(80) NULL, Dose float NULL, img nvarchar(255) NULL,
  Posizione int NULL DEFAULT 99, visibile bit NULL DEFAULT 1)
CREATE TABLE Bar_Dosi_PrzVendita (ID int IDENTITY(1,1) PRIMARY KEY, IDDosi int NULL, IDListino int NULL, PrzVendita float NULL DEFAULT 0)
CREATE TABLE Bar_Composti (ID int IDENTITY(1,1) PRIMARY KEY, IDArt int NULL, IDArtIntero int NULL, IDDose int NULL)

-- Sales, cash book of the till
CREATE TABLE Movimenti (ID int IDENTITY(1,1) PRIMARY KEY, IDArt int NULL, Articolo nvarchar(200) NULL, Qu float NULL, Importo float NULL,
  Operatore nvarchar(50) NULL, DataMov datetime NULL, conto bit NULL DEFAULT 0, ConsInt bit NULL DEFAULT 0, scaricato bit NULL DEFAULT 0)
CREATE TABLE Corrispettivi (ID int IDENTITY(1,1) PRIMARY KEY, Importo float NULL, Aliquota float NULL, Reparto int NULL, Operatore nvarchar(50) NULL,
  Datacorri datetime NULL, conto bit NULL DEFAULT 0, ConsInt bit NULL DEFAULT 0)
CREATE TABLE Lotterie_Vincite (ID int IDENTITY(1,1) PRIMARY KEY, IDArt int NULL, Seriale nvarchar(50) NULL, Importo float NULL, Data datetime NULL)

-- Customers, suppliers, agents
CREATE TABLE Comuni (ID int IDENTITY(1,1) PRIMARY KEY, CODICE nvarchar(10) NULL, DESCRIZIONE nvarchar(80) NULL, COMUPROV nvarchar(5) NULL,
  COMUCAP nvarchar(10) NULL, COMUCAT nvarchar(10) NULL)
CREATE TABLE Clienti (ID int IDENTITY(1,1) PRIMARY KEY, RagioneSoc nvarchar(100) NULL, Amministrativo nvarchar(50) NULL, Rappresentante nvarchar(50) NULL,
  Commerciale nvarchar(50) NULL, IDComune int NULL, indirizzo nvarchar(100) NULL, url nvarchar(100) NULL, email nvarchar(100) NULL,
  telComm nvarchar(30) NULL, TelAmm nvarchar(30) NULL, Telefono nvarchar(30) NULL, fax nvarchar(30) NULL, cell nvarchar(30) NULL,
  p_iva nvarchar(20) NULL, CodFisc nvarchar(20) NULL, note nvarchar(500) NULL)
CREATE TABLE Fornitori (ID int IDENTITY(1,1) PRIMARY KEY, RagioneSoc nvarchar(100) NULL, Amministrativo nvarchar(50) NULL, Rappresentante nvarchar(50) NULL,
  Commerciale nvarchar(50) NULL, IDComune int NULL, indirizzo nvarchar(100) NULL, url nvarchar(100) NULL, email nvarchar(100) NULL,
  telComm nvarchar(30) NULL, TelAmm nvarchar(30) NULL, Telefono nvarchar(30) NULL, fax nvarchar(30) NULL, cell nvarchar(30) NULL,
  p_iva nvarchar(20) NULL, CodFisc nvarchar(20) NULL, note nvarchar(500) NULL)
CREATE TABLE Clienti_SchedaPagamenti (ID int IDENTITY(1,1) PRIMARY KEY, IDPadre int NULL, IDZona int NULL DEFAULT 0, IDListino int NULL, IDAgente int NULL,
  ProvvAgente float NULL DEFAULT 0, maxFido float NULL DEFAULT 0, IDVettore int NULL, TrasportoaCura int NULL DEFAULT 0, IDTipoPagamento int NULL,
  IDTempoPagamento int NULL, IDPeriodicita int NULL, Accompagnatoria bit NULL DEFAULT 0, DataFattura bit NULL DEFAULT 0, Finemese bit NULL DEFAULT 0,
  GiornoFisso bit NULL DEFAULT 0, GiorniScadenza int NULL DEFAULT 0, NRate int NULL DEFAULT 0,
  scart01 float NULL DEFAULT 0, scart02 float NULL DEFAULT 0, scart03 float NULL DEFAULT 0, scart04 float NULL DEFAULT 0, scart05 float NULL DEFAULT 0,
  sconto1 float NULL DEFAULT 0, sconto2 float NULL DEFAULT 0, sconto3 float NULL DEFAULT 0, sconto4 float NULL DEFAULT 0, sconto5 float NULL DEFAULT 0)
CREATE TABLE Fornitori_SchedaPagamenti (ID int IDENTITY(1,1) PRIMARY KEY, IDPadre int NULL, IDZona int NULL DEFAULT 0, IDListino int NULL, IDAgente int NULL,
  ProvvAgente float NULL DEFAULT 0, maxFido float NULL DEFAULT 0, IDVettore int NULL, TrasportoaCura int NULL DEFAULT 0, IDTipoPagamento int NULL,
  IDTempoPagamento int NULL, IDPeriodicita int NULL, Accompagnatoria bit NULL DEFAULT 0, DataFattura bit NULL DEFAULT 0, Finemese bit NULL DEFAULT 0,
  GiornoFisso bit NULL DEFAULT 0, GiorniScadenza int NULL DEFAULT 0, NRate int NULL DEFAULT 0,
  scart01 float NULL DEFAULT 0, scart02 float NULL DEFAULT 0, scart03 float NULL DEFAULT 0, scart04 float NULL DEFAULT 0, scart05 float NULL DEFAULT 0,
  sconto1 float NULL DEFAULT 0, sconto2 float NULL DEFAULT 0, sconto3 float NULL DEFAULT 0, sconto4 float NULL DEFAULT 0, sconto5 float NULL DEFAULT 0)
CREATE TABLE Clienti_Spese (ID int IDENTITY(1,1) PRIMARY KEY, IDPadre int NULL, IDSpesa int NULL, Importo float NULL DEFAULT 0)
CREATE TABLE Fornitori_Spese (ID int IDENTITY(1,1) PRIMARY KEY, IDPadre int NULL, IDSpesa int NULL, Importo float NULL DEFAULT 0)
CREATE TABLE Clienti_Destinazioni (ID int IDENTITY(1,1) PRIMARY KEY, IDCliente int NULL, Descrizione nvarchar(100) NULL, indirizzo nvarchar(100) NULL,
  IDComune int NULL, CAP nvarchar(10) NULL, telefono nvarchar(30) NULL, fax nvarchar(30) NULL, note nvarchar(500) NULL)
CREATE TABLE Zone_Vendita (ID int IDENTITY(1,1) PRIMARY KEY, Descrizione nvarchar(50) NULL, Spese_Bolli float NULL DEFAULT 0, Spese_Incasso float NULL DEFAULT 0,
  Spese_Trasporto float NULL DEFAULT 0, Spese_Varie float NULL DEFAULT 0)
CREATE TABLE Agenti (ID int IDENTITY(1,1) PRIMARY KEY, Nome_Agente nvarchar(80) NULL, email nvarchar(100) NULL, Telefono nvarchar(30) NULL,
  Telefono2 nvarchar(30) NULL, TipoProvvigione int NULL DEFAULT 0, VariTipoProvvigione bit NULL DEFAULT 0, Provvigione_Fissa float NULL DEFAULT 0,
  attivo bit NULL DEFAULT 1)
CREATE TABLE Agenti_TipoProvvigioni (ID int IDENTITY(1,1) PRIMARY KEY, Descrizione_Provvigione nvarchar(80) NULL)
CREATE TABLE Agenti_Provvigioni (ID int IDENTITY(1,1) PRIMARY KEY, IDAgente int NULL, IDTipoProvvigione int NULL, IDArticolo int NULL, IDCategoria int NULL,
  IDCliente int NULL, IDFornitore int NULL, IDZona int NULL, provvigione float NULL DEFAULT 0)

-- Operators and their permissions
CREATE TABLE Operatori (ID int IDENTITY(1,1) PRIMARY KEY, NomeOperatore nvarchar(50) NULL, Password nvarchar(50) NULL, IDGruppoOperatori int NULL DEFAULT 1,
  abilita bit NULL DEFAULT 1)
CREATE TABLE Operatori_Gruppi (ID int IDENTITY(1,1) PRIMARY KEY, Descrizione nvarchar(50) NULL, abilita bit NULL DEFAULT 1)
CREATE TABLE operatori_TipoPermessi (ID int IDENTITY(1,1) PRIMARY KEY, Descrizione nvarchar(80) NULL, IDGruppoPermessi int NULL, [default] bit NULL DEFAULT 1)
CREATE TABLE Operatori_AssoPermessi (ID int IDENTITY(1,1) PRIMARY KEY, IDGruppoOperatore int NULL, IDPermesso int NULL, abilitato bit NULL DEFAULT 1)

-- Documents (Vendita = sales, Acquisti = purchases)
CREATE TABLE Doc_Vendita (ID int IDENTITY(1,1) PRIMARY KEY, IDTipoDoc int NULL, NumDoc int NULL, LettDoc nvarchar(10) NULL, DataDoc datetime NULL,
  IDFornitore int NULL, Immediata bit NULL DEFAULT 0, Accompagnatoria bit NULL DEFAULT 0, differita bit NULL DEFAULT 0, NotadiCredito bit NULL DEFAULT 0,
  pagato datetime NULL, evaso datetime NULL, spedito datetime NULL, caricato datetime NULL, Convertito bit NULL DEFAULT 0, IDConvertito int NULL DEFAULT 0,
  Sconto1 float NULL DEFAULT 0, Sconto2 float NULL DEFAULT 0, Sconto3 float NULL DEFAULT 0, Sconto4 float NULL DEFAULT 0, Sconto5 float NULL DEFAULT 0,
  protocollo nvarchar(50) NULL, IDMagazzino int NULL, IDAgente int NULL, IDCausale int NULL, Imponibile float NULL DEFAULT 0, Imposta float NULL DEFAULT 0,
  Totale float NULL DEFAULT 0, Abbuono float NULL DEFAULT 0)
CREATE TABLE Doc_Acquisti (ID int IDENTITY(1,1) PRIMARY KEY, IDTipoDoc int NULL, NumDoc int NULL, LettDoc nvarchar(10) NULL, DataDoc datetime NULL,
  IDFornitore int NULL, Immediata bit NULL DEFAULT 0, Accompagnatoria bit NULL DEFAULT 0, differita bit NULL DEFAULT 0, NotadiCredito bit NULL DEFAULT 0,
  pagato datetime NULL, evaso datetime NULL, spedito datetime NULL, caricato datetime NULL, Convertito bit NULL DEFAULT 0, IDConvertito int NULL DEFAULT 0,
  Sconto1 float NULL DEFAULT 0, Sconto2 float NULL DEFAULT 0, Sconto3 float NULL DEFAULT 0, Sconto4 float NULL DEFAULT 0, Sconto5 float NULL DEFAULT 0,
  protocollo nvarchar(50) NULL, IDMagazzino int NULL, IDAgente int NULL, IDCausale int NULL, Imponibile float NULL DEFAULT 0, Imposta float NULL DEFAULT 0,
  Totale float NULL DEFAULT 0, Abbuono float NULL DEFAULT 0)
CREATE TABLE Doc_Vendita_Articoli (ID int IDENTITY(1,1) PRIMARY KEY, IDDoc int NULL, IDArt int NULL, Codice nvarchar(50) NULL, Descrizione nvarchar(200) NULL,
  Prezzo float NULL DEFAULT 0, Quantita float NULL DEFAULT 0, Confezione float NULL DEFAULT 0, Sconto_Articolo1 float NULL DEFAULT 0,
  Sconto_Articolo2 float NULL DEFAULT 0, Sconto_Articolo3 float NULL DEFAULT 0, Sconto_Articolo4 float NULL DEFAULT 0, Sconto_Articolo5 float NULL DEFAULT 0,
  Integrativo bit NULL DEFAULT 0, PzConf float NULL DEFAULT 0, PzColli float NULL DEFAULT 0, IDMagazzino int NULL, TipoCaricoPezzi int NULL DEFAULT 0,
  IDIvaAcquisto int NULL, IDIvaVendita int NULL, IDServizio int NULL DEFAULT 0, Scadenza datetime NULL, GaranziaData datetime NULL)
CREATE TABLE Doc_Acquisti_Articoli (ID int IDENTITY(1,1) PRIMARY KEY, IDDoc int NULL, IDArt int NULL, Codice nvarchar(50) NULL, Descrizione nvarchar(200) NULL,
  Prezzo float NULL DEFAULT 0, Quantita float NULL DEFAULT 0, Confezione float NULL DEFAULT 0, Sconto_Articolo1 float NULL DEFAULT 0,
  Sconto_Articolo2 float NULL DEFAULT 0, Sconto_Articolo3 float NULL DEFAULT 0, Sconto_Articolo4 float NULL DEFAULT 0, Sconto_Articolo5 float NULL DEFAULT 0,
  Integrativo bit NULL DEFAULT 0, PzConf float NULL DEFAULT 0, PzColli float NULL DEFAULT 0, IDMagazzino int NULL, TipoCaricoPezzi int NULL DEFAULT 0,
  IDIvaAcquisto int NULL, IDIvaVendita int NULL, IDServizio int NULL DEFAULT 0, Scadenza datetime NULL, GaranziaData datetime NULL)
CREATE TABLE Doc_Vendita_SchedaPagamenti (ID int IDENTITY(1,1) PRIMARY KEY, IDDoc int NULL, IDTipoPagamento int NULL, IDTempoPagamento int NULL,
  IDPeriodicita int NULL, DataFattura bit NULL DEFAULT 0, Finemese bit NULL DEFAULT 0, GiornoFisso bit NULL DEFAULT 0, GiorniScadenza int NULL DEFAULT 0,
  NRate int NULL DEFAULT 0, Acconto float NULL DEFAULT 0, DataAcconto datetime NULL)
CREATE TABLE Doc_Acquisti_SchedaPagamenti (ID int IDENTITY(1,1) PRIMARY KEY, IDDoc int NULL, IDTipoPagamento int NULL, IDTempoPagamento int NULL,
  IDPeriodicita int NULL, DataFattura bit NULL DEFAULT 0, Finemese bit NULL DEFAULT 0, GiornoFisso bit NULL DEFAULT 0, GiorniScadenza int NULL DEFAULT 0,
  NRate int NULL DEFAULT 0, Acconto float NULL DEFAULT 0, DataAcconto datetime NULL)
CREATE TABLE Doc_Vendita_PagamentiDilazionati (ID int IDENTITY(1,1) PRIMARY KEY, IDDoc int NULL, DataPagamento datetime NULL, Importo float NULL DEFAULT 0, pagato datetime NULL)
CREATE TABLE Doc_Acquisti_PagamentiDilazionati (ID int IDENTITY(1,1) PRIMARY KEY, IDDoc int NULL, DataPagamento datetime NULL, Importo float NULL DEFAULT 0, pagato datetime NULL)
CREATE TABLE Doc_Trasporto_Vendita (ID int IDENTITY(1,1) PRIMARY KEY, IDDoc int NULL, IDDestinazione int NULL, IDVettore int NULL, TipoVettore int NULL,
  IDAspetto int NULL, IDPorto int NULL, NumColli int NULL, Peso float NULL, dataTrasporto datetime NULL, ora nvarchar(10) NULL,
  recapiti nvarchar(200) NULL, Annotazioni nvarchar(500) NULL)
CREATE TABLE Doc_Trasporto_Acquisti (ID int IDENTITY(1,1) PRIMARY KEY, IDDoc int NULL, IDDestinazione int NULL, IDVettore int NULL, TipoVettore int NULL,
  IDAspetto int NULL, IDPorto int NULL, NumColli int NULL, Peso float NULL, dataTrasporto datetime NULL, ora nvarchar(10) NULL,
  recapiti nvarchar(200) NULL, Annotazioni nvarchar(500) NULL)
CREATE TABLE Spese_RiferimentiLex (ID int IDENTITY(1,1) PRIMARY KEY, Descrizione nvarchar(80) NULL, DescRif nvarchar(200) NULL, attivo bit NULL DEFAULT 1)
CREATE TABLE Spese (ID int IDENTITY(1,1) PRIMARY KEY, Descrizione nvarchar(80) NULL, DescrizioneInFatt nvarchar(200) NULL, IDIVA int NULL,
  esenteIVA bit NULL DEFAULT 0, IDRifLex int NULL, VisualizzaTabella bit NULL DEFAULT 1, Attivo bit NULL DEFAULT 1)
CREATE TABLE Spese_SchedaPagamenti_Vendita (ID int IDENTITY(1,1) PRIMARY KEY, IDSchedaPaga int NULL, IDSpesa int NULL, Importo float NULL DEFAULT 0)
CREATE TABLE Spese_SchedaPagamenti_Acquisti (ID int IDENTITY(1,1) PRIMARY KEY, IDSchedaPaga int NULL, IDSpesa int NULL, Importo float NULL DEFAULT 0)

-- Cash book (prima nota)
CREATE TABLE PrimaNota (ID int IDENTITY(1,1) PRIMARY KEY, DataRegistrazione datetime NULL, DataOperazione datetime NULL, IDTipoOperazione int NULL,
  IDcategoria int NULL, IDSottoCategoria int NULL, IDConto int NULL, IDContoDa int NULL, IDContoA int NULL, IDBanca int NULL, IDCarta int NULL,
  IDDocumento int NULL, IDTitolo int NULL, Numero nvarchar(50) NULL, SerieTitolo nvarchar(50) NULL, DataConsegnaTitolo datetime NULL,
  Beneficiario nvarchar(100) NULL, Importo float NULL DEFAULT 0, Iva float NULL DEFAULT 0, Entrata bit NULL DEFAULT 0, Uscita bit NULL DEFAULT 0,
  Trasferimento bit NULL DEFAULT 0, Prelievo bit NULL DEFAULT 0, Bancomat bit NULL DEFAULT 0, CartaCredito bit NULL DEFAULT 0,
  Suddivisione bit NULL DEFAULT 0, Controllato bit NULL DEFAULT 0, Note nvarchar(500) NULL)
CREATE TABLE PrimaNota_Banche (ID int IDENTITY(1,1) PRIMARY KEY, Banca nvarchar(80) NULL, Sede nvarchar(80) NULL, conto nvarchar(50) NULL,
  IBAN nvarchar(50) NULL, fido float NULL DEFAULT 0, Principale bit NULL DEFAULT 0, attivo bit NULL DEFAULT 1)
CREATE TABLE PrimaNota_Carte (ID int IDENTITY(1,1) PRIMARY KEY, Descrizione nvarchar(80) NULL, fido float NULL DEFAULT 0, Principale bit NULL DEFAULT 0)
CREATE TABLE PrimaNota_Conti (ID int IDENTITY(1,1) PRIMARY KEY, Descrizione nvarchar(80) NULL, IDTipo int NULL, IDBanca int NULL, IDCarta int NULL,
  Principale bit NULL DEFAULT 0, sistema bit NULL DEFAULT 0, attivo bit NULL DEFAULT 1)
CREATE TABLE PrimaNota_Categorie (ID int IDENTITY(1,1) PRIMARY KEY, Descrizione nvarchar(80) NULL, entrata bit NULL DEFAULT 0)
CREATE TABLE PrimaNota_Sottocatego (ID int IDENTITY(1,1) PRIMARY KEY, IDCategoria int NULL, Descrizione nvarchar(80) NULL)
CREATE TABLE PrimaNota_Suddividi (ID int IDENTITY(1,1) PRIMARY KEY, IDPrimaNota int NULL, IDCatego int NULL, IDSottoCatego int NULL,
  Descrizione nvarchar(200) NULL, Importo float NULL DEFAULT 0, Iva float NULL DEFAULT 0)
CREATE TABLE PrimaNota_Trasferimenti (ID int IDENTITY(1,1) PRIMARY KEY, IDDa int NULL, IDA int NULL)

-- Newsagent (edicola) and bookshop
CREATE TABLE Edicola_Bolle (ID int IDENTITY(1,1) PRIMARY KEY, NumBolla int NULL, DataBolla datetime NULL, IDFornitore int NULL,
  TipoBolla bit NULL DEFAULT 0, ResaBolla bit NULL DEFAULT 0)
CREATE TABLE Edicola_ArtBol (ID int IDENTITY(1,1) PRIMARY KEY, IDBolla int NULL, IDArt int NULL, Descrizione nvarchar(200) NULL, SottoTitolo nvarchar(200) NULL,
  Uscita int NULL, IDCadenza int NULL, IDSottoCatego int NULL, PrzAcquisto float NULL DEFAULT 0, PrzVendita float NULL DEFAULT 0,
  QB float NULL DEFAULT 0, QM float NULL DEFAULT 0, QResa float NULL DEFAULT 0, Reso bit NULL DEFAULT 0, Scadenza datetime NULL, CDeposito bit NULL DEFAULT 0)
CREATE TABLE Edicola_Resi (ID int IDENTITY(1,1) PRIMARY KEY, IDBolla int NULL, IDArtBol int NULL)
CREATE TABLE Edicola_Provvisori (ID int IDENTITY(1,1) PRIMARY KEY, IDArt int NULL, Descrizione nvarchar(200) NULL, Uscita int NULL,
  PrzAcquisto float NULL DEFAULT 0, PrzVendita float NULL DEFAULT 0, Qu float NULL DEFAULT 0)
CREATE TABLE Edicola_Rapporto (ID int IDENTITY(1,1) PRIMARY KEY, IDFornitore int NULL, Rapporto float NULL DEFAULT 1)
CREATE TABLE Edicola_Collezione (ID int IDENTITY(1,1) PRIMARY KEY, IDArt int NULL, IDCliente int NULL)
CREATE TABLE Edicola_StatoCollezioni (ID int IDENTITY(1,1) PRIMARY KEY, IDCollect int NULL, Uscita int NULL, Evaso bit NULL DEFAULT 0)
CREATE TABLE Lib_Autore (ID int IDENTITY(1,1) PRIMARY KEY, Autore nvarchar(100) NULL)
CREATE TABLE Lib_Editore (ID int IDENTITY(1,1) PRIMARY KEY, Editore nvarchar(100) NULL)
CREATE TABLE Lib_ArtAE (ID int IDENTITY(1,1) PRIMARY KEY, IDArt int NULL, IDAutore int NULL, IDEditore int NULL)

-- Restaurant
CREATE TABLE Ristora_Tav_Sale (ID int IDENTITY(1,1) PRIMARY KEY, Descrizione nvarchar(50) NULL)
CREATE TABLE Ristora_Tav_Camerieri (ID int IDENTITY(1,1) PRIMARY KEY, Nome nvarchar(50) NULL)
CREATE TABLE Ristora_Transazioni_Elenco (ID int IDENTITY(1,1) PRIMARY KEY, DataT datetime NULL, Ora nvarchar(10) NULL, Minuti int NULL DEFAULT 0,
  Cliente nvarchar(100) NULL, Operatore nvarchar(50) NULL, Domicilio bit NULL DEFAULT 0, Differita bit NULL DEFAULT 0, Note nvarchar(500) NULL)
CREATE TABLE Ristora_Transazioni (ID int IDENTITY(1,1) PRIMARY KEY, IDTrans int NULL, IDArticolo int NULL, Descrizione nvarchar(200) NULL,
  Prezzo float NULL DEFAULT 0, Qu float NULL DEFAULT 0, Sconto float NULL DEFAULT 0, Reparto int NULL, Operatore nvarchar(50) NULL,
  Big bit NULL DEFAULT 0, Mini bit NULL DEFAULT 0, Porzio bit NULL DEFAULT 0)
CREATE TABLE Ristora_Trans_Supple (ID int IDENTITY(1,1) PRIMARY KEY, IDTransazione int NULL, IDSupple int NULL, Descrizione nvarchar(80) NULL,
  Prezzo float NULL DEFAULT 0, Aggiunta bit NULL DEFAULT 0)
GO

-- Reference rows that the code looks up by value: the VAT rates (the migrations turn ID 1, 20%, off
-- and add 21%); the category types by ID (ClsArticolo.ReturnTipology) and name (BAR, FERRAMENTA, ...);
-- the first price list (DETTAGLIO, ID 1: the till's default, which FrmListini does not delete) and warehouse;
-- the register's ten departments (ECR\MicrelecRep.txt has a line for each; FrmReparti only renames them; ID N is
-- department N, as the categories' screen selects it) at the VAT rates (the migrations turn 20% into 21%);
-- the system categories (CategoSys.CategoSistema) at the IDs that the code names, in insertion order: 1 TABACCHI
-- (FrmSchedaOrdineTabacchi, FrmUpdate), 6 LOTTERIE (FrmVincite pays on its first subcategory's articles),
-- 8 EDICOLA (Libreria's articles and genres), 9 VARIE (the till's discount, surcharge and service lines), each with
-- its type, a department and its name as the till's button label; abilita as SetConfig's sector flags are by default
-- (an activated start copies it there); the administrators' group (ID 1, which skips permission checks) and
-- an operator in it (Splash takes the first operator when operator management is off).
INSERT INTO Iva (Iva, attivo) VALUES (20, 1)
INSERT INTO Iva (Iva, attivo) VALUES (10, 1)
INSERT INTO Iva (Iva, attivo) VALUES (4, 1)
INSERT INTO Iva (Iva, attivo) VALUES (0, 1)
INSERT INTO Tipologia (tipologia, chiave, Attiva) VALUES ('ORDINARIO', 'ORDINARIO', 1)
INSERT INTO Tipologia (tipologia, chiave, Attiva) VALUES ('TABACCHI', 'TABACCHI', 1)
INSERT INTO Tipologia (tipologia, chiave, Attiva) VALUES ('BAR', 'BAR', 1)
INSERT INTO Tipologia (tipologia, chiave, Attiva) VALUES ('EDICOLA', 'EDICOLA', 1)
INSERT INTO Tipologia (tipologia, chiave, Attiva) VALUES ('LIBRERIA', 'LIBRERIA', 1)
INSERT INTO Tipologia (tipologia, chiave, Attiva) VALUES ('RISTORANTE', 'RISTORANTE', 1)
INSERT INTO Tipologia (tipologia, chiave, Attiva) VALUES ('PIZZERIA', 'PIZZERIA', 1)
INSERT INTO Tipologia (tipologia, chiave, Attiva) VALUES ('ALIMENTARI', 'ALIMENTARI', 1)
INSERT INTO Tipologia (tipologia, chiave, Attiva) VALUES ('PESO', 'PESO', 1)
INSERT INTO Tipologia (tipologia, chiave, Attiva) VALUES ('FERRAMENTA', 'FERRAMENTA', 1)
INSERT INTO Tipologia (tipologia, chiave, Attiva) VALUES ('LOTTERIE', 'LOTTERIE', 1)
INSERT INTO Tipologia (tipologia, chiave, Attiva) VALUES ('AGGIO', 'AGGIO', 1)
INSERT INTO Tipologia (tipologia, chiave, Attiva) VALUES ('POSTALI', 'POSTALI', 1)
INSERT INTO Tipologia (tipologia, chiave, Attiva) VALUES ('COMPLESSO', 'COMPLESSO', 1)
INSERT INTO Tipologia (tipologia, chiave, Attiva) VALUES ('ABBIGLIAMENTO', 'ABBIGLIAMENTO', 1)
INSERT INTO PrzVendita_Listini (Listino) VALUES ('DETTAGLIO')
INSERT INTO Reparti (Reparto, Desc_Reparto, IvaVendita) VALUES (1, 'REPARTO 1', 20)
INSERT INTO Reparti (Reparto, Desc_Reparto, IvaVendita) VALUES (2, 'REPARTO 2', 10)
INSERT INTO Reparti (Reparto, Desc_Reparto, IvaVendita) VALUES (3, 'REPARTO 3', 4)
INSERT INTO Reparti (Reparto, Desc_Reparto, IvaVendita) VALUES (4, 'REPARTO 4', 0)
INSERT INTO Reparti (Reparto, Desc_Reparto, IvaVendita) VALUES (5, 'REPARTO 5', 20)
INSERT INTO Reparti (Reparto, Desc_Reparto, IvaVendita) VALUES (6, 'REPARTO 6', 20)
INSERT INTO Reparti (Reparto, Desc_Reparto, IvaVendita) VALUES (7, 'REPARTO 7', 20)
INSERT INTO Reparti (Reparto, Desc_Reparto, IvaVendita) VALUES (8, 'REPARTO 8', 20)
INSERT INTO Reparti (Reparto, Desc_Reparto, IvaVendita) VALUES (9, 'REPARTO 9', 20)
INSERT INTO Reparti (Reparto, Desc_Reparto, IvaVendita) VALUES (10, 'REPARTO 10', 20)
INSERT INTO Categorie (Categoria, IDReparto, IDTipologia, abilita, etichetta) VALUES ('TABACCHI', 4, 2, 0, 'TABACCHI')
INSERT INTO Categorie (Categoria, IDReparto, IDTipologia, abilita, etichetta) VALUES ('BAR', 2, 3, 0, 'BAR')
INSERT INTO Categorie (Categoria, IDReparto, IDTipologia, abilita, etichetta) VALUES ('LIBRERIA', 3, 5, 0, 'LIBRERIA')
INSERT INTO Categorie (Categoria, IDReparto, IDTipologia, abilita, etichetta) VALUES ('FERRAMENTA', 1, 10, 0, 'FERRAMENTA')
INSERT INTO Categorie (Categoria, IDReparto, IDTipologia, abilita, etichetta) VALUES ('RISTORANTE', 2, 6, 0, 'RISTORANTE')
INSERT INTO Categorie (Categoria, IDReparto, IDTipologia, abilita, etichetta) VALUES ('LOTTERIE', 4, 11, 0, 'LOTTERIE')
INSERT INTO Categorie (Categoria, IDReparto, IDTipologia, abilita, etichetta) VALUES ('PIZZERIA', 2, 7, 0, 'PIZZERIA')
INSERT INTO Categorie (Categoria, IDReparto, IDTipologia, abilita, etichetta) VALUES ('EDICOLA', 4, 4, 0, 'EDICOLA')
INSERT INTO Categorie (Categoria, IDReparto, IDTipologia, abilita, etichetta) VALUES ('VARIE', 1, 1, 1, 'VARIE')
INSERT INTO Categorie (Categoria, IDReparto, IDTipologia, abilita, etichetta) VALUES ('ABBIGLIAMENTO', 1, 15, 0, 'ABBIGLIAMENTO')
INSERT INTO Categorie (Categoria, IDReparto, IDTipologia, abilita, etichetta) VALUES ('ALIMENTARI', 3, 8, 0, 'ALIMENTARI')
INSERT INTO Sottocatego (IDCatego, Sottocategoria, IDReparto) VALUES (1, 'SIGARETTE', 0)
INSERT INTO Sottocatego (IDCatego, Sottocategoria, IDReparto) VALUES (6, 'GRATTA E VINCI', 0)
INSERT INTO Sottocatego (IDCatego, Sottocategoria, IDReparto) VALUES (8, 'QUOTIDIANI', 0)
INSERT INTO Magazzini (Descrizione, PuntoVendita) VALUES ('Punto vendita', 1)
INSERT INTO Operatori_Gruppi (Descrizione, abilita) VALUES ('Amministratori', 1)
INSERT INTO Operatori (NomeOperatore, Password, IDGruppoOperatori, abilita) VALUES ('Amministratore', '', 1, 1)
-- Comuni: the provinces' chief towns, so that the province list (FrmNewComune, the parties' municipality) is not empty
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('AGRIGENTO', 'AG', '92100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('ALESSANDRIA', 'AL', '15100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('ANCONA', 'AN', '60100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('AOSTA', 'AO', '11100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('AREZZO', 'AR', '52100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('ASCOLI PICENO', 'AP', '63100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('ASTI', 'AT', '14100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('AVELLINO', 'AV', '83100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('BARI', 'BA', '70100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('BARLETTA', 'BT', '76121')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('BELLUNO', 'BL', '32100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('BENEVENTO', 'BN', '82100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('BERGAMO', 'BG', '24100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('BIELLA', 'BI', '13900')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('BOLOGNA', 'BO', '40100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('BOLZANO', 'BZ', '39100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('BRESCIA', 'BS', '25100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('BRINDISI', 'BR', '72100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('CAGLIARI', 'CA', '09100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('CALTANISSETTA', 'CL', '93100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('CAMPOBASSO', 'CB', '86100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('CASERTA', 'CE', '81100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('CATANIA', 'CT', '95100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('CATANZARO', 'CZ', '88100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('CHIETI', 'CH', '66100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('COMO', 'CO', '22100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('COSENZA', 'CS', '87100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('CREMONA', 'CR', '26100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('CROTONE', 'KR', '88900')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('CUNEO', 'CN', '12100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('ENNA', 'EN', '94100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('FERMO', 'FM', '63900')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('FERRARA', 'FE', '44100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('FIRENZE', 'FI', '50100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('FOGGIA', 'FG', '71100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('FORLÌ', 'FC', '47121')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('FROSINONE', 'FR', '03100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('GENOVA', 'GE', '16100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('GORIZIA', 'GO', '34170')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('GROSSETO', 'GR', '58100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('IMPERIA', 'IM', '18100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('ISERNIA', 'IS', '86170')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('LA SPEZIA', 'SP', '19100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('L''AQUILA', 'AQ', '67100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('LATINA', 'LT', '04100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('LECCE', 'LE', '73100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('LECCO', 'LC', '23900')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('LIVORNO', 'LI', '57100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('LODI', 'LO', '26900')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('LUCCA', 'LU', '55100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('MACERATA', 'MC', '62100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('MANTOVA', 'MN', '46100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('MASSA', 'MS', '54100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('MATERA', 'MT', '75100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('MESSINA', 'ME', '98100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('MILANO', 'MI', '20100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('MODENA', 'MO', '41100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('MONZA', 'MB', '20900')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('NAPOLI', 'NA', '80100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('NOVARA', 'NO', '28100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('NUORO', 'NU', '08100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('ORISTANO', 'OR', '09170')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('PADOVA', 'PD', '35100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('PALERMO', 'PA', '90100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('PARMA', 'PR', '43100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('PAVIA', 'PV', '27100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('PERUGIA', 'PG', '06100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('PESARO', 'PU', '61121')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('PESCARA', 'PE', '65100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('PIACENZA', 'PC', '29100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('PISA', 'PI', '56100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('PISTOIA', 'PT', '51100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('PORDENONE', 'PN', '33170')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('POTENZA', 'PZ', '85100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('PRATO', 'PO', '59100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('RAGUSA', 'RG', '97100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('RAVENNA', 'RA', '48100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('REGGIO CALABRIA', 'RC', '89100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('REGGIO EMILIA', 'RE', '42100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('RIETI', 'RI', '02100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('RIMINI', 'RN', '47921')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('ROMA', 'RM', '00100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('ROVIGO', 'RO', '45100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('SALERNO', 'SA', '84100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('SASSARI', 'SS', '07100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('SAVONA', 'SV', '17100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('SIENA', 'SI', '53100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('SIRACUSA', 'SR', '96100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('SONDRIO', 'SO', '23100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('CARBONIA', 'SU', '09013')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('TARANTO', 'TA', '74100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('TERAMO', 'TE', '64100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('TERNI', 'TR', '05100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('TORINO', 'TO', '10100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('TRAPANI', 'TP', '91100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('TRENTO', 'TN', '38100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('TREVISO', 'TV', '31100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('TRIESTE', 'TS', '34100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('UDINE', 'UD', '33100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('VARESE', 'VA', '21100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('VENEZIA', 'VE', '30100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('VERBANIA', 'VB', '28921')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('VERCELLI', 'VC', '13100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('VERONA', 'VR', '37100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('VIBO VALENTIA', 'VV', '89900')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('VICENZA', 'VI', '36100')
INSERT INTO Comuni (DESCRIZIONE, COMUPROV, COMUCAP) VALUES ('VITERBO', 'VT', '01100')
