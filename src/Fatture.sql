-- Schema of the database that the calling program fills and the library reads (SQLite form of
-- the Access file). Columns are read by position: keep their order. The last column of the order,
-- contract, convention, receipt and linked-invoice tables (idOrdine ... idFattColl) holds the id
-- of the Testata row that the row belongs to.

CREATE TABLE Generali (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  dt_Tr_IdPaese TEXT,
  dt_Tr_IdCodice TEXT,
  dt_ProgressivoInvio TEXT,
  dt_FormatoTrasmissione TEXT,
  dt_CodiceDestinatario TEXT,
  dt_ct_Telefono TEXT,
  dt_ct_Mail TEXT,
  cp_da_if_IdPaese TEXT,
  cp_da_if_IdCodice TEXT,
  cp_da_CodiceFiscale TEXT,
  cp_da_a_Denominazione TEXT,
  cp_da_a_Nome TEXT,
  cp_da_a_Cognome TEXT,
  cp_da_a_Titolo TEXT,
  cp_da_a_CodEORI TEXT,
  cp_da_AlboProfessionale TEXT,
  cp_da_ProvinciaAlbo TEXT,
  cp_da_NumeroIscrizioneAlbo TEXT,
  cp_da_DataIscrizioneAlbo DATE,
  cp_da_RegimeFiscale TEXT,
  cp_sede_Indirizzo TEXT,
  cp_sede_NumeroCivico TEXT,
  cp_sede_CAP TEXT,
  cp_sede_Comune TEXT,
  cp_sede_Provincia TEXT,
  cp_sede_Nazione TEXT,
  cp_so_Indirizzo TEXT,
  cp_so_NumeroCivico TEXT,
  cp_so_CAP TEXT,
  cp_so_Comune TEXT,
  cp_so_Provincia TEXT,
  cp_so_Nazione TEXT,
  cp_rea_Ufficio TEXT,
  cp_rea_NumeroREA TEXT,
  cp_rea_CapitaleSociale SINGLE DEFAULT 0,
  cp_rea_SocioUnico TEXT,
  cp_rea_StatoLiquidazione TEXT,
  cp_con_Telefono TEXT,
  cp_con_Fax TEXT,
  cp_con_Email TEXT,
  cp_RiferimentoAmministrazione TEXT,
  rf_da_fi_IdPaese TEXT,
  rf_da_fi_IdCodice TEXT,
  rf_da_CodiceFiscale TEXT,
  rf_da_a_Denominazione TEXT,
  rf_da_a_Nome TEXT,
  rf_da_a_Cognome TEXT,
  rf_da_a_Titolo TEXT,
  rf_da_a_CodEORI TEXT,
  cc_da_fi_IdPaese TEXT,
  cc_da_fi_IdCodice TEXT,
  cc_da_CodiceFiscale TEXT,
  cc_da_a_Denominazione TEXT,
  cc_da_a_Nome TEXT,
  cc_da_a_Cognome TEXT,
  cc_da_a_Titolo TEXT,
  cc_da_a_CodEORI TEXT,
  cc_sede_Indirizzo TEXT,
  cc_sede_NumeroCivico TEXT,
  cc_sede_CAP TEXT,
  cc_sede_Comune TEXT,
  cc_sede_Provincia TEXT,
  cc_sede_Nazione TEXT,
  ti_da_fi_IdPaese TEXT,
  ti_da_fi_IdCodice TEXT,
  ti_da_CodiceFiscale TEXT,
  ti_da_a_Denominazione TEXT,
  ti_da_a_Nome TEXT,
  ti_da_a_Cognome TEXT,
  ti_da_a_Titolo TEXT,
  ti_da_a_CodEORI TEXT,
  SoggettoEmittente TEXT,
  ProgressivoUnivocoFile TEXT,
  CartellaFileXml TEXT
);

CREATE TABLE DestinatarioFt (
  CodDestinatario TEXT,
  CodClienteInterno TEXT,
  IdPaese TEXT,
  IdCodice TEXT,
  CodiceFisc TEXT,
  Denominazione TEXT,
  Nome TEXT,
  Cognome TEXT,
  Titolo TEXT,
  CodEORI TEXT,
  Indirizzo TEXT,
  NumeroCivico TEXT,
  CAP TEXT,
  Comune TEXT,
  Provincia TEXT,
  Nazione TEXT
);

CREATE TABLE Testata (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  dg_dgd_TipoDocumento TEXT,
  dg_dgd_Divisa TEXT,
  dg_dgd_Data DATE,
  dg_dgd_Numero TEXT,
  dg_dgd_dr_TipoRitenuta TEXT,
  dg_dgd_dr_ImportoRitenuta NUMERIC DEFAULT 0,
  dg_dgd_dr_AliquotaRitenuta NUMERIC DEFAULT 0,
  dg_dgd_dr_CausalePagamento TEXT,
  dg_dgd_db_NumeroBollo TEXT,
  dg_dgd_db_ImportoBollo NUMERIC DEFAULT 0,
  dg_dgd_ImportoTotaleDocumento NUMERIC DEFAULT 0,
  dg_dgd_Arrotondamento NUMERIC DEFAULT 0,
  dg_dgd_Causale TEXT,
  dg_dgd_Art73 BOOLEAN DEFAULT 0,
  dg_dt_dav_fi_IdPaese TEXT,
  dg_dt_dav_fi_IdCodice TEXT,
  dg_dt_dav_CodiceFiscale TEXT,
  dg_dt_dav_a_Denominazione TEXT,
  dg_dt_dav_a_Nome TEXT,
  dg_dt_dav_a_Cognome TEXT,
  dg_dt_dav_a_Titolo TEXT,
  dg_dt_dav_a_CodEORI TEXT,
  dg_dt_dav_NumeroLicenzaGuida TEXT,
  dg_dt_MezzoTrasporto TEXT,
  dg_dt_CausaleTrasporto TEXT,
  dg_dt_NumeroColli NUMERIC DEFAULT 0,
  dg_dt_Descrizione TEXT,
  dg_dt_UnitaMisuraPeso TEXT,
  dg_dt_PesoLordo NUMERIC DEFAULT 0,
  dg_dt_PesoNetto NUMERIC DEFAULT 0,
  dg_dt_DataOraRitiro DATE,
  dg_dt_DataInizioTrasporto DATE,
  dg_dt_TipoResa TEXT,
  dg_dt_ir_Indirizzo TEXT,
  dg_dt_ir_NumeroCivico TEXT,
  dg_dt_ir_CAP TEXT,
  dg_dt_ir_Comune TEXT,
  dg_dt_ir_Provincia TEXT,
  dg_dt_ir_Nazione TEXT,
  dg_dt_DataOraConsegna DATE,
  dg_NormaDiRiferimento TEXT,
  dg_fp_NumeroFatturaPrincipale TEXT,
  dg_fp_DataFatturaPrincipale DATE,
  dv_Data DATE,
  dv_TotalePercorso TEXT
);

CREATE TABLE Movimenti (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  idFattura INTEGER,
  ddt_NumeroDDT TEXT,
  ddt_DataDDT DATE,
  ddt_RiferimentoNumeroLinea NUMERIC DEFAULT 0,
  dbs_dl_NumeroLinea INTEGER,
  dbs_dl_TipoCessionePrestazione TEXT,
  dbs_dl_ca_CodiceTipo TEXT,
  dbs_dl_ca_CodiceValore TEXT,
  dbs_dl_Descrizione TEXT,
  dbs_dl_Quantita NUMERIC DEFAULT 0,
  dbs_dl_UnitaMisura TEXT,
  dbs_dl_DataInizioPeriodo DATE,
  dbs_dl_DataFinePeriodo DATE,
  dbs_dl_PrezzoUnitario NUMERIC DEFAULT 0,
  dbs_dl_PrezzoTotale NUMERIC DEFAULT 0,
  dbs_dl_AliquotaIVA NUMERIC DEFAULT 0,
  dbs_dl_Ritenuta BOOLEAN DEFAULT 0,
  dbs_dl_Natura TEXT,
  dbs_dl_RiferimentoAmministrazione TEXT
);

CREATE TABLE DatiRiepilogo (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  AliquotaIVA NUMERIC DEFAULT 0,
  Natura TEXT,
  SpeseAccessorie NUMERIC DEFAULT 0,
  Arrotondamento NUMERIC DEFAULT 0,
  ImponibileImporto NUMERIC DEFAULT 0,
  Imposta NUMERIC DEFAULT 0,
  EsigibilitaIVA TEXT,
  RiferimentoNormativo TEXT,
  idFattura INTEGER
);

CREATE TABLE DatiPagamento (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  CondizioniPagamento TEXT,
  Beneficiario TEXT,
  ModalitaPagamento TEXT,
  DataRiferimentoTerminiPagamento DATE,
  GiorniTerminiPagamento NUMERIC DEFAULT 0,
  DataScadenzaPagamento DATE,
  ImportoPagamento NUMERIC DEFAULT 0,
  CodUfficioPostale TEXT,
  CognomeQuietanzante TEXT,
  NomeQuietanzante TEXT,
  CFQuietanzante TEXT,
  TitoloQuietanzante TEXT,
  IstitutoFinanziario TEXT,
  IBAN TEXT,
  ABI TEXT,
  CAB TEXT,
  BIC TEXT,
  ScontoPagamentoAnticipato NUMERIC DEFAULT 0,
  DataLimitePagamentoAnticipato DATE,
  PenalitaPagamentiRitardati NUMERIC DEFAULT 0,
  DataDecorrenzaPenale DATE,
  CodicePagamento TEXT,
  idFatt INTEGER
);

CREATE TABLE Allegati (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  NomeAttachment TEXT,
  AlgoritmoCompressione TEXT,
  FormatoAttachment TEXT,
  DescrizioneAttachment TEXT,
  idFt INTEGER
);

CREATE TABLE DatiCassaPrevidenziale (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  TipoCassa TEXT,
  AlCassa NUMERIC DEFAULT 0,
  ImportoContributoCassa NUMERIC DEFAULT 0,
  ImponibileCassa NUMERIC DEFAULT 0,
  AliquotaIVA NUMERIC DEFAULT 0,
  Ritenuta BOOLEAN DEFAULT 0,
  Natura TEXT,
  RiferimentoAmministrazione TEXT,
  idFattura INTEGER
);

CREATE TABLE ScontoMaggiorazioneFattura (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  tipo TEXT,
  Percentuale NUMERIC DEFAULT 0,
  Importo NUMERIC DEFAULT 0,
  idFt INTEGER
);

CREATE TABLE ScontoMaggiorazioneRiga (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  tipo TEXT,
  Percentuale NUMERIC DEFAULT 0,
  Importo NUMERIC DEFAULT 0,
  idLinea INTEGER
);

CREATE TABLE AltriDatiGestionali (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  tipoDato TEXT,
  RiferimentoTesto TEXT,
  RiferimentoNumerico NUMERIC DEFAULT 0,
  RiferimentoData DATE,
  idLinea INTEGER
);

CREATE TABLE DatiSAL (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  RiferimentoFase TEXT,
  idFt INTEGER
);

CREATE TABLE DatiOrdineAcquisto (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  RiferimentoNumeroLinea NUMERIC DEFAULT 0,
  idDocumento TEXT,
  Data DATE,
  NumItem TEXT,
  CodiceCommessaConvenzione TEXT,
  CodiceCUP TEXT,
  CodiceCIG TEXT,
  idOrdine INTEGER
);

CREATE TABLE DatiContratto (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  RiferimentoNumeroLinea NUMERIC DEFAULT 0,
  idDocumento TEXT,
  Data DATE,
  NumItem TEXT,
  CodiceCommessaConvenzione TEXT,
  CodiceCUP TEXT,
  CodiceCIG TEXT,
  idContratto INTEGER
);

CREATE TABLE DatiConvenzione (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  RiferimentoNumeroLinea NUMERIC DEFAULT 0,
  idDocumento TEXT,
  Data DATE,
  NumItem TEXT,
  CodiceCommessaConvenzione TEXT,
  CodiceCUP TEXT,
  CodiceCIG TEXT,
  idConvenzione INTEGER
);

CREATE TABLE DatiRicezione (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  RiferimentoNumeroLinea NUMERIC DEFAULT 0,
  idDocumento TEXT,
  Data DATE,
  NumItem TEXT,
  CodiceCommessaConvenzione TEXT,
  CodiceCUP TEXT,
  CodiceCIG TEXT,
  idRicezione INTEGER
);

CREATE TABLE DatiFattureCollegate (
  id INTEGER PRIMARY KEY AUTOINCREMENT,
  RiferimentoNumeroLinea NUMERIC DEFAULT 0,
  idDocumento TEXT,
  Data DATE,
  NumItem TEXT,
  CodiceCommessaConvenzione TEXT,
  CodiceCUP TEXT,
  CodiceCIG TEXT,
  idFattColl INTEGER
);
