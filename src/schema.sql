-- Database of SytaVan (PostgreSQL): the tables the distinte incassi/pagamenti program reads and writes.

-- Program settings (GetSettingBus) and control rules (section GCTL, name "control.Visible|Enabled|Default")
CREATE TABLE settings (prog varchar(30), sect varchar(30), subsect varchar(30), name varchar(60), value varchar(250),
  PRIMARY KEY (prog, sect, subsect, name));
-- Instance ids of the temporary tables (GetTblInstId)
CREATE SEQUENCE tblinstid_seq;

-- Company
CREATE TABLE tabanaz (codditt varchar(12) PRIMARY KEY, tb_azrags varchar(60) NOT NULL DEFAULT '',
  tb_azindir varchar(60) NOT NULL DEFAULT '', tb_azcap varchar(5) NOT NULL DEFAULT '', tb_azcitta varchar(40) NOT NULL DEFAULT '',
  tb_azprov varchar(2) NOT NULL DEFAULT '', tb_azcodfis varchar(16) NOT NULL DEFAULT '', tb_azpariva varchar(11) NOT NULL DEFAULT '',
  tb_escomp int NOT NULL DEFAULT 0, tb_escompp int NOT NULL DEFAULT 0, tb_azcodpcon varchar(3) NOT NULL DEFAULT '',
  tb_azsia varchar(5) NOT NULL DEFAULT '', tb_azcuc varchar(8) NOT NULL DEFAULT '', tb_azcredid varchar(35) NOT NULL DEFAULT '');
-- Fiscal years
CREATE TABLE tabesco (codditt varchar(12), tb_codesco int, tb_desesco varchar(30) NOT NULL DEFAULT '',
  tb_dtinesc date, tb_dtfiesc date, PRIMARY KEY (codditt, tb_codesco));
-- Currencies (0 = euro) and their exchange rates by date (units of currency for one euro)
CREATE TABLE tabvalu (codditt varchar(12), tb_codvalu int, tb_desvalu varchar(30) NOT NULL DEFAULT '',
  tb_ndec int NOT NULL DEFAULT 2, PRIMARY KEY (codditt, tb_codvalu));
CREATE TABLE tabcamb (codditt varchar(12), tb_codvalu int, tb_datcamb date, tb_cambio numeric(18,6) NOT NULL,
  PRIMARY KEY (codditt, tb_codvalu, tb_datcamb));
-- Accounting parameters (record 1): default reason
CREATE TABLE tabpecg (codditt varchar(12), tb_codpecg int, tb_caupref int NOT NULL DEFAULT 0, PRIMARY KEY (codditt, tb_codpecg));
-- Accounting reasons, with the analytic allocation codes for each side
CREATE TABLE tabcauc (codditt varchar(12), tb_codcauc int, tb_descauc varchar(40) NOT NULL DEFAULT '',
  tb_codcacad int NOT NULL DEFAULT 0, tb_codcacaa int NOT NULL DEFAULT 0, PRIMARY KEY (codditt, tb_codcauc));
-- The company's banks
CREATE TABLE tabbanc (codditt varchar(12), tb_codbanc int, tb_desbanc varchar(40) NOT NULL DEFAULT '',
  tb_abi int NOT NULL DEFAULT 0, tb_cab int NOT NULL DEFAULT 0, tb_numcc varchar(12) NOT NULL DEFAULT '',
  tb_cin varchar(1) NOT NULL DEFAULT '', tb_iban varchar(34) NOT NULL DEFAULT '', tb_bic varchar(11) NOT NULL DEFAULT '',
  PRIMARY KEY (codditt, tb_codbanc));
-- ABI and CAB registers (check flag 1 = code to be checked)
CREATE TABLE abi (codditt varchar(12), abiabi int, abides varchar(60) NOT NULL DEFAULT '', abiabichk int NOT NULL DEFAULT 0,
  PRIMARY KEY (codditt, abiabi));
CREATE TABLE cab (codditt varchar(12), abcabi int, abccab int, abcdes varchar(60) NOT NULL DEFAULT '',
  abcabichk int NOT NULL DEFAULT 0, PRIMARY KEY (codditt, abcabi, abccab));
-- Accounts (an_tipo C customer, F supplier, S general ledger; an_flci analytic allocation flag)
CREATE TABLE anagra (codditt varchar(12), an_conto int, an_descr1 varchar(60) NOT NULL DEFAULT '',
  an_tipo varchar(1) NOT NULL DEFAULT 'S', an_flci varchar(1) NOT NULL DEFAULT '', an_indir varchar(60) NOT NULL DEFAULT '',
  an_cap varchar(5) NOT NULL DEFAULT '', an_citta varchar(40) NOT NULL DEFAULT '', an_prov varchar(2) NOT NULL DEFAULT '',
  an_codfis varchar(16) NOT NULL DEFAULT '', an_pariva varchar(11) NOT NULL DEFAULT '', PRIMARY KEY (codditt, an_conto));

-- Due items. sc_flsaldato/sc_dtsaldato/sc_rgsaldato: settled by that registration; sc_fldis and
-- sc_tippaga/sc_annodist/sc_numdist/sc_dtdist/sc_opdist/sc_codbanc: in that slip
CREATE TABLE scaden (sc_id serial PRIMARY KEY, codditt varchar(12) NOT NULL,
  sc_datsca date, sc_conto int NOT NULL DEFAULT 0, sc_controp int NOT NULL DEFAULT 0,
  sc_annpar int NOT NULL DEFAULT 0, sc_alfpar varchar(2) NOT NULL DEFAULT '', sc_numpar int NOT NULL DEFAULT 0,
  sc_numrata int NOT NULL DEFAULT 0, sc_flsaldato varchar(1) NOT NULL DEFAULT 'N', sc_fldis varchar(1) NOT NULL DEFAULT 'N',
  sc_impvalda numeric(18,2) NOT NULL DEFAULT 0, sc_importoda numeric(18,2) NOT NULL DEFAULT 0,
  sc_codpaga int NOT NULL DEFAULT 0, sc_tippaga int NOT NULL DEFAULT 0,
  sc_abi int NOT NULL DEFAULT 0, sc_cab int NOT NULL DEFAULT 0, sc_banc1 varchar(50) NOT NULL DEFAULT '',
  sc_banc2 varchar(50) NOT NULL DEFAULT '', sc_numcc varchar(12) NOT NULL DEFAULT '', sc_cin varchar(1) NOT NULL DEFAULT '',
  sc_descr varchar(60) NOT NULL DEFAULT '', sc_dtsaldato date, sc_rgsaldato int NOT NULL DEFAULT 0,
  sc_insolu varchar(1) NOT NULL DEFAULT 'N', sc_darave varchar(1) NOT NULL DEFAULT 'A',
  sc_datreg date, sc_numreg int NOT NULL DEFAULT 0, sc_datdoc date, sc_alfdoc varchar(2) NOT NULL DEFAULT '',
  sc_numdoc int NOT NULL DEFAULT 0, sc_commeca int NOT NULL DEFAULT 0, sc_subcommeca int NOT NULL DEFAULT 0,
  sc_codvalu int NOT NULL DEFAULT 0, sc_cambio numeric(18,6) NOT NULL DEFAULT 0,
  sc_cauval varchar(3) NOT NULL DEFAULT '', sc_tipcvs varchar(1) NOT NULL DEFAULT '',
  sc_prefiban varchar(4) NOT NULL DEFAULT '', sc_iban varchar(34) NOT NULL DEFAULT '', sc_swift varchar(11) NOT NULL DEFAULT '',
  sc_tiporid varchar(4) NOT NULL DEFAULT '', sc_tiposeqrid varchar(4) NOT NULL DEFAULT '', sc_dtmandrid date,
  sc_idmandrid varchar(35) NOT NULL DEFAULT '', sc_cup varchar(15) NOT NULL DEFAULT '', sc_cig varchar(10) NOT NULL DEFAULT '',
  sc_riferimpa varchar(60) NOT NULL DEFAULT '',
  sc_annodist int NOT NULL DEFAULT 0, sc_numdist int NOT NULL DEFAULT 0, sc_dtdist date,
  sc_opdist varchar(20) NOT NULL DEFAULT '', sc_codbanc int NOT NULL DEFAULT 0);

-- Accounting registrations: one line each (pn_tiporiga S due item, C counterpart, E expenses)
CREATE TABLE prinot (codditt varchar(12), pn_datreg date, pn_numreg int, pn_riga int,
  pn_conto int NOT NULL, pn_darave varchar(1) NOT NULL, pn_importo numeric(18,2) NOT NULL DEFAULT 0,
  pn_impval numeric(18,2) NOT NULL DEFAULT 0, pn_codvalu int NOT NULL DEFAULT 0, pn_cambio numeric(18,6) NOT NULL DEFAULT 0,
  pn_codcaus int NOT NULL DEFAULT 0, pn_descr varchar(60) NOT NULL DEFAULT '', pn_escomp int NOT NULL DEFAULT 0,
  pn_flint varchar(1) NOT NULL DEFAULT 'N', pn_datval date, pn_datdoc date, pn_numdoc int NOT NULL DEFAULT 0,
  pn_tiporiga varchar(1) NOT NULL, PRIMARY KEY (codditt, pn_datreg, pn_numreg, pn_riga));
-- Notes of a registration
CREATE TABLE pnnote (codditt varchar(12), py_datreg date, py_numreg int,
  py_note_1 varchar(40) NOT NULL DEFAULT '', py_note_2 varchar(40) NOT NULL DEFAULT '', py_note_3 varchar(40) NOT NULL DEFAULT '',
  py_note_4 varchar(40) NOT NULL DEFAULT '', py_note_5 varchar(40) NOT NULL DEFAULT '', py_note_6 varchar(40) NOT NULL DEFAULT '',
  py_note_7 varchar(40) NOT NULL DEFAULT '', py_note_8 varchar(40) NOT NULL DEFAULT '', PRIMARY KEY (codditt, py_datreg, py_numreg));

-- Temporary tables, rows grouped by instance id
CREATE TABLE ttscaden2 (codditt varchar(12), instid int, sc_datsca date, sc_conto int, xx_conto varchar(60),
  sc_annpar int, sc_alfpar varchar(2), sc_numpar int, sc_numrata int, sc_importoda numeric(18,2), sc_impvalda numeric(18,2),
  sc_abi int, sc_cab int, sc_banc1 varchar(50), sc_banc2 varchar(50), sc_datdoc date, sc_numdoc int, sc_descr varchar(60));
CREATE TABLE ttproesec (codditt varchar(12), instid int);
CREATE TABLE tttasks (codditt varchar(12), instid int);
