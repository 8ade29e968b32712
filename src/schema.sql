-- The company database in its plainest working form: the tables and columns that the "print to
-- Word" programs read or write (SQLite here, standing in for the installation's SQL Server).

-- Companies
CREATE TABLE tabditt (codditt TEXT PRIMARY KEY, dt_denom TEXT, dt_indir TEXT, dt_cap TEXT, dt_citta TEXT, dt_prov TEXT, dt_piva TEXT);

-- Customers and suppliers (accounts)
CREATE TABLE anagra (codditt TEXT, an_conto INTEGER, an_descr1 TEXT, an_indir TEXT, an_cap TEXT, an_citta TEXT, an_prov TEXT,
  an_email TEXT, an_faxtlx TEXT, PRIMARY KEY (codditt, an_conto));

-- Due items (scadenze) of the accounts; sc_numsoll counts the reminders sent
CREATE TABLE scaden (codditt TEXT, sc_id INTEGER, sc_conto INTEGER, sc_annpar INTEGER, sc_numpar INTEGER, sc_numdoc INTEGER,
  sc_datdoc DATE, sc_datsca DATE, sc_importo DECIMAL, sc_numsoll INTEGER DEFAULT 0, PRIMARY KEY (codditt, sc_id));

-- Company roles (table 249) and Word template types (table 287)
CREATE TABLE tabruaz (tb_codruaz TEXT PRIMARY KEY, tb_desruaz TEXT);
CREATE TABLE tabtmod (tb_codtmod INTEGER PRIMARY KEY, tb_destmod TEXT);

-- Users of the program
CREATE TABLE opnome (opnome TEXT PRIMARY KEY, op_email TEXT);

-- Settings of the programs (ditta '' holds the general value)
CREATE TABLE settings (ditta TEXT, prog TEXT, sezione TEXT, sottosez TEXT, chiave TEXT, valore TEXT);

-- BN__STW2 CRM letters to leads (BNCRSTAM, BN__LSEL)
-- Leads (le_tipocl customer type, le_conto the account when the lead is already one) and their contacts with a company role
CREATE TABLE leads (codditt TEXT, le_codlead INTEGER, le_descr1 TEXT, le_indir TEXT, le_cap TEXT, le_citta TEXT, le_prov TEXT,
  le_email TEXT, le_faxtlx TEXT, le_tipocl TEXT, le_conto INTEGER DEFAULT 0, PRIMARY KEY (codditt, le_codlead));
CREATE TABLE leadcont (codditt TEXT, lc_codlead INTEGER, lc_progr INTEGER, lc_nome TEXT, lc_codruaz TEXT, lc_email TEXT, lc_faxtlx TEXT,
  PRIMARY KEY (codditt, lc_codlead, lc_progr));
-- Extended records of the leads and of the accounts (fields shown in the documents)
CREATE TABLE leadsext (codditt TEXT, lx_codlead INTEGER, lx_settore TEXT, lx_dipendenti INTEGER, PRIMARY KEY (codditt, lx_codlead));
CREATE TABLE anagraext (codditt TEXT, ax_conto INTEGER, ax_referente TEXT, PRIMARY KEY (codditt, ax_conto));
-- Lead selections of BN__LSEL
CREATE TABLE leadsel (codditt TEXT, ls_codlsel TEXT, ls_codlead INTEGER, PRIMARY KEY (codditt, ls_codlsel, ls_codlead));
-- Opportunities and CRM actions of the leads (ca_stato: A to do, E done)
CREATE TABLE crmopp (codditt TEXT, op_id INTEGER, op_codlead INTEGER, op_datains DATE, op_oggetto TEXT, op_codart TEXT, op_opinc TEXT,
  op_codperv INTEGER, op_codtopp INTEGER, op_codcamp INTEGER, op_codorga INTEGER, PRIMARY KEY (codditt, op_id));
CREATE TABLE crmacti (codditt TEXT, ca_id INTEGER, ca_codlead INTEGER, ca_datains DATE, ca_oggetto TEXT, ca_codtaco INTEGER, ca_dataprev DATE,
  ca_oraprev DECIMAL, ca_opincpr TEXT, ca_codorga INTEGER, ca_stato TEXT, ca_file TEXT, PRIMARY KEY (codditt, ca_id));
-- Articles (table 1), campaigns (74), acquisition modes (223), action/contact types (268), opportunity types (280)
CREATE TABLE artico (ar_codart TEXT PRIMARY KEY, ar_descr TEXT);
CREATE TABLE tabcamp (tb_codcamp INTEGER PRIMARY KEY, tb_descamp TEXT);
CREATE TABLE tabperv (tb_codperv INTEGER PRIMARY KEY, tb_desperv TEXT);
CREATE TABLE tabtaco (tb_codtaco INTEGER PRIMARY KEY, tb_destaco TEXT);
CREATE TABLE tabtopp (tb_codtopp INTEGER PRIMARY KEY, tb_destopp TEXT);
