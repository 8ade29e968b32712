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
