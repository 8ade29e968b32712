-- The company database in its plainest working form: the tables and columns that the "print to
-- Word" programs read or write (SQLite here, standing in for the installation's SQL Server).

-- Companies
CREATE TABLE tabditt (codditt TEXT PRIMARY KEY, dt_denom TEXT, dt_indir TEXT, dt_cap TEXT, dt_citta TEXT, dt_prov TEXT, dt_piva TEXT);

-- Customers and suppliers (accounts), with the channel for sending documents (an_tipinvio: S e-mail,
-- X N Z H fax) and their agent
CREATE TABLE anagra (codditt TEXT, an_conto INTEGER, an_descr1 TEXT, an_indir TEXT, an_cap TEXT, an_citta TEXT, an_prov TEXT,
  an_email TEXT, an_faxtlx TEXT, an_tipinvio TEXT, an_agente INTEGER, PRIMARY KEY (codditt, an_conto));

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

-- Template presets per template type and reminder number (payment reminders, file type P)
CREATE TABLE tabtmodsol (tb_codtmod INTEGER, tb_numsoll INTEGER, tb_modello TEXT, PRIMARY KEY (tb_codtmod, tb_numsoll));

-- Agents, and the accounts' contacts (cc_progr numbers them in the account) with their company role
CREATE TABLE agenti (codditt TEXT, ag_codage INTEGER, ag_descr TEXT, ag_email TEXT, PRIMARY KEY (codditt, ag_codage));
CREATE TABLE contatti (codditt TEXT, cc_conto INTEGER, cc_nome TEXT, cc_email TEXT, cc_ruolo TEXT, cc_progr INTEGER);
-- BN__STW3 order documents (FRM__STW3, FRM__STW3_F)
-- Orders (td_tipork: O customer order, H supplier order, ...; td_vers and td_codlead for the CRM offers; td_referente
-- the contact of the account, cc_progr, who is the order's referent) and their rows
CREATE TABLE testord (codditt TEXT, td_tipork TEXT, td_anno INTEGER, td_serie TEXT, td_numord INTEGER, td_vers INTEGER DEFAULT 0,
  td_datord DATE, td_conto INTEGER, td_codlead INTEGER DEFAULT 0, td_referente INTEGER DEFAULT 0, PRIMARY KEY (codditt, td_tipork, td_anno, td_serie, td_numord, td_vers));
CREATE TABLE movord (codditt TEXT, mo_tipork TEXT, mo_anno INTEGER, mo_serie TEXT, mo_numord INTEGER, mo_riga INTEGER, mo_codart TEXT,
  mo_descr TEXT, mo_unmis TEXT, mo_quant DECIMAL, mo_prezzo DECIMAL, mo_valore DECIMAL, PRIMARY KEY (codditt, mo_tipork, mo_anno, mo_serie, mo_numord, mo_riga));
-- Delivery documents (tm_tipork B) and their rows
CREATE TABLE testmag (codditt TEXT, tm_tipork TEXT, tm_anno INTEGER, tm_serie TEXT, tm_numdoc INTEGER, tm_datdoc DATE, tm_conto INTEGER,
  PRIMARY KEY (codditt, tm_tipork, tm_anno, tm_serie, tm_numdoc));
CREATE TABLE movmag (codditt TEXT, mm_tipork TEXT, mm_anno INTEGER, mm_serie TEXT, mm_numdoc INTEGER, mm_riga INTEGER, mm_codart TEXT,
  mm_descr TEXT, mm_unmis TEXT, mm_quant DECIMAL, mm_prezzo DECIMAL, mm_valore DECIMAL, PRIMARY KEY (codditt, mm_tipork, mm_anno, mm_serie, mm_numdoc, mm_riga));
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
-- BN__STW1 article price lists (BNMGLSAR, BNMGSTLI)
-- Articles with the four grouping fields: sottogruppo, fornitore (an account), marca, famiglia/linea
CREATE TABLE artico (codditt TEXT, ar_codart TEXT, ar_descr TEXT, ar_unmis TEXT, ar_sotgru INTEGER, ar_forn INTEGER,
  ar_codmarc TEXT, ar_famprod TEXT, PRIMARY KEY (codditt, ar_codart));
-- Prices of the articles: lc_conto 0 is the general price, another account has its own price
CREATE TABLE listini (codditt TEXT, lc_codart TEXT, lc_conto INTEGER, lc_prezzo DECIMAL, PRIMARY KEY (codditt, lc_codart, lc_conto));
-- Article sottogruppi, marche and famiglie/linee
CREATE TABLE tabsgme (tb_codsgme INTEGER PRIMARY KEY, tb_dessgme TEXT);
CREATE TABLE tabmarc (tb_codmarc TEXT PRIMARY KEY, tb_desmarc TEXT);
CREATE TABLE tabfamp (tb_codfamp TEXT PRIMARY KEY, tb_desfamp TEXT);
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
-- Campaigns (74), acquisition modes (223), action/contact types (268), opportunity types (280)
CREATE TABLE tabcamp (tb_codcamp INTEGER PRIMARY KEY, tb_descamp TEXT);
CREATE TABLE tabperv (tb_codperv INTEGER PRIMARY KEY, tb_desperv TEXT);
CREATE TABLE tabtaco (tb_codtaco INTEGER PRIMARY KEY, tb_destaco TEXT);
CREATE TABLE tabtopp (tb_codtopp INTEGER PRIMARY KEY, tb_destopp TEXT);
-- BN__STW5 job documents (BNPMGCOM)
-- The tasks of the jobs' estimates (preventivo, revisione, variante); pt_tipotask
-- 0..12 as the window's task types, pt_flevas fulfilled and pt_rilasciato released (S/N)
CREATE TABLE pmtask (codditt TEXT, pt_comme INTEGER, pt_prev INTEGER, pt_rev INTEGER, pt_var INTEGER, pt_task INTEGER, pt_descr TEXT,
  pt_tipotask INTEGER, pt_flevas TEXT DEFAULT 'N', pt_rilasciato TEXT DEFAULT 'N', pt_datini DATE, pt_datfin DATE, pt_importo DECIMAL,
  PRIMARY KEY (codditt, pt_comme, pt_prev, pt_rev, pt_var, pt_task));
-- Protocol numbers (BN__STW4, BN__STW5, BN__STW6): the last number of the automatic progressive per
-- series and year, and the register of the protocolled documents with the calling program and its code
CREATE TABLE tabprot (codditt TEXT, tb_serprot TEXT, tb_annprot INTEGER, tb_numprot INTEGER, PRIMARY KEY (codditt, tb_serprot, tb_annprot));
CREATE TABLE protdoc (codditt TEXT, pr_serie TEXT, pr_anno INTEGER, pr_numero INTEGER, pr_comme INTEGER, pr_data DATE, pr_file TEXT,
  pr_prog TEXT, pr_codprog TEXT);

-- BN__STW6 job equipment documents (BNPMDOTA)
-- Resources/contacts (equipment, teams, hired means: ri_conto the account they are sent to) and the
-- resources of the job tasks
CREATE TABLE risorse (codditt TEXT, ri_codris TEXT, ri_descr TEXT, ri_conto INTEGER, PRIMARY KEY (codditt, ri_codris));
CREATE TABLE pmdota (codditt TEXT, pd_comme INTEGER, pd_task INTEGER, pd_riga INTEGER, pd_codris TEXT, pd_quant DECIMAL, pd_datini DATE,
  pd_datfin DATE, pd_note TEXT, PRIMARY KEY (codditt, pd_comme, pd_task, pd_riga));
