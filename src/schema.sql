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

-- BN__STW5 job documents (BNPMGCOM)
-- Jobs (commesse) and the tasks of their estimates (preventivo, revisione, variante); pt_tipotask
-- 0..12 as the window's task types, pt_flevas fulfilled and pt_rilasciato released (S/N)
CREATE TABLE commess (codditt TEXT, co_comme INTEGER, co_descr TEXT, co_conto INTEGER, PRIMARY KEY (codditt, co_comme));
CREATE TABLE pmtask (codditt TEXT, pt_comme INTEGER, pt_prev INTEGER, pt_rev INTEGER, pt_var INTEGER, pt_task INTEGER, pt_descr TEXT,
  pt_tipotask INTEGER, pt_flevas TEXT DEFAULT 'N', pt_rilasciato TEXT DEFAULT 'N', pt_datini DATE, pt_datfin DATE, pt_importo DECIMAL,
  PRIMARY KEY (codditt, pt_comme, pt_prev, pt_rev, pt_var, pt_task));
-- Protocol numbers: the last number of the automatic progressive per series and year, and the
-- register of the protocolled documents
CREATE TABLE tabprot (codditt TEXT, tb_serprot TEXT, tb_annprot INTEGER, tb_numprot INTEGER, PRIMARY KEY (codditt, tb_serprot, tb_annprot));
CREATE TABLE protdoc (codditt TEXT, pr_serie TEXT, pr_anno INTEGER, pr_numero INTEGER, pr_comme INTEGER, pr_data DATE, pr_file TEXT);

-- BN__STW6 job equipment documents (BNPMDOTA)
-- Resources/contacts (equipment, teams, hired means: ri_conto the account they are sent to) and the
-- resources of the job tasks
CREATE TABLE risorse (codditt TEXT, ri_codris TEXT, ri_descr TEXT, ri_conto INTEGER, PRIMARY KEY (codditt, ri_codris));
CREATE TABLE pmdota (codditt TEXT, pd_comme INTEGER, pd_task INTEGER, pd_riga INTEGER, pd_codris TEXT, pd_quant DECIMAL, pd_datini DATE,
  pd_datfin DATE, pd_note TEXT, PRIMARY KEY (codditt, pd_comme, pd_task, pd_riga));
