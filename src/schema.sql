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

-- Agents, and the accounts' contacts with their company role
CREATE TABLE agenti (codditt TEXT, ag_codage INTEGER, ag_descr TEXT, ag_email TEXT, PRIMARY KEY (codditt, ag_codage));
CREATE TABLE contatti (codditt TEXT, cc_conto INTEGER, cc_nome TEXT, cc_email TEXT, cc_ruolo TEXT);
