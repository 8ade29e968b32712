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

-- BN__STW4 job progress documents (GeneraFileBnpmprog, caller BNPMPROG)
-- Job types (table 291)
CREATE TABLE tabtcom (tb_codtcom INTEGER PRIMARY KEY, tb_destcom TEXT);
-- Jobs (commesse, table 290) of a customer; co_stato 0 offer to issue, 1 offer issued, 2 refused, 3 open, 4 closed
CREATE TABLE commess (codditt TEXT, co_comme INTEGER, co_descr TEXT, co_conto INTEGER, co_tcomm INTEGER, co_stato INTEGER,
  PRIMARY KEY (codditt, co_comme));
-- Estimates of the jobs; pv_tipo I internal, E external; pv_stato 0 in progress, 1 issued, 2 approved with reserve,
-- 3 approved, 4 refused, 5 cancelled
CREATE TABLE prevcom (codditt TEXT, pv_comme INTEGER, pv_numprev INTEGER, pv_descr TEXT, pv_tipo TEXT, pv_stato INTEGER,
  pv_importo DECIMAL, PRIMARY KEY (codditt, pv_comme, pv_numprev));
-- Protocol register of the documents written (year, series, number), with the calling program and its code
CREATE TABLE protdoc (codditt TEXT, pd_anno INTEGER, pd_serie TEXT, pd_numero INTEGER, pd_data DATE, pd_file TEXT,
  pd_prog TEXT, pd_codprog TEXT);
