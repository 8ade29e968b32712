-- Demo rows of the company PROVA (stand-in data for the README's start commands).
INSERT INTO tabditt VALUES ('PROVA', 'Prova S.r.l.', 'Via Roma 1', '20100', 'Milano', 'MI', '01234567890');

INSERT INTO anagra VALUES ('PROVA', 1001, 'Rossi Mario S.p.A.', 'Via Verdi 10', '10100', 'Torino', 'TO', 'amministrazione@rossi.example', '011555111', 'S', 1);
INSERT INTO anagra VALUES ('PROVA', 1002, 'Bianchi & C. S.n.c.', 'Corso Italia 5', '16100', 'Genova', 'GE', '', '010555222', 'X', 0);

INSERT INTO scaden VALUES ('PROVA', 1, 1001, 2026, 101, 101, '2026-01-15', '2026-02-28', 1200.50, 0);
INSERT INTO scaden VALUES ('PROVA', 2, 1001, 2026, 102, 102, '2026-02-10', '2026-03-31', 830.00, 1);
INSERT INTO scaden VALUES ('PROVA', 3, 1002, 2026, 103, 103, '2026-03-01', '2026-04-30', 455.20, 0);

INSERT INTO tabruaz VALUES ('AMM', 'Amministrazione');
INSERT INTO tabruaz VALUES ('COM', 'Commerciale');
INSERT INTO tabtmod VALUES (1, 'Solleciti di pagamento');

INSERT INTO opnome VALUES ('admin', 'admin@prova.example');
INSERT INTO tabtmodsol VALUES (1, 0, 'sollecito.dot');
INSERT INTO tabtmodsol VALUES (1, 1, 'sollecito2.dot');
INSERT INTO agenti VALUES ('PROVA', 1, 'Neri Luca', 'luca.neri@agenti.example');
INSERT INTO contatti VALUES ('PROVA', 1001, 'Anna Rossi', 'anna.rossi@rossi.example', 'AMM', 1);
INSERT INTO contatti VALUES ('PROVA', 1001, 'Paolo Rossi', 'paolo.rossi@rossi.example', 'COM', 2);

-- BN__STW3 order documents: two customer orders (order 1's referent Anna Rossi) and a delivery document (templates ordine.dot, bolla.dot)
INSERT INTO testord VALUES ('PROVA', 'O', 2026, 'A', 1, 0, '2026-11-20', 1001, 0, 1);
INSERT INTO testord VALUES ('PROVA', 'O', 2026, 'A', 2, 0, '2026-11-25', 1002, 0, 0);
INSERT INTO movord VALUES ('PROVA', 'O', 2026, 'A', 1, 1, 'ART01', 'Viti inox 4x40', 'PZ', 100, 0.12, 12.00);
INSERT INTO movord VALUES ('PROVA', 'O', 2026, 'A', 1, 2, 'ART02', 'Staffa zincata', 'PZ', 2.5, 45.00, 112.50);
INSERT INTO movord VALUES ('PROVA', 'O', 2026, 'A', 2, 1, 'ART03', 'Cavo elettrico 3x1,5', 'MT', 12.125, 1.80, 21.83);
INSERT INTO testmag VALUES ('PROVA', 'B', 2026, 'A', 15, '2026-12-01', 1001);
INSERT INTO movmag VALUES ('PROVA', 'B', 2026, 'A', 15, 1, 'ART01', 'Viti inox 4x40', 'PZ', 50, 0.12, 6.00);
INSERT INTO movmag VALUES ('PROVA', 'B', 2026, 'A', 15, 2, 'ART02', 'Staffa zincata', 'PZ', 2, 45.00, 90.00);

-- BN__STW4 job progress documents: job types, jobs, their estimates
INSERT INTO tabtcom VALUES (1, 'Impianti elettrici');
INSERT INTO tabtcom VALUES (2, 'Manutenzione');

INSERT INTO commess VALUES ('PROVA', 1, 'Impianto uffici Torino', 1001, 1, 3);
INSERT INTO commess VALUES ('PROVA', 2, 'Manutenzione sede Genova', 1002, 2, 3);
INSERT INTO commess VALUES ('PROVA', 3, 'Ampliamento magazzino Torino', 1001, 1, 1);
INSERT INTO commess VALUES ('PROVA', 4, 'Cablaggio reparto Torino', 1001, 2, 4);

INSERT INTO prevcom VALUES ('PROVA', 1, 1, 'Materiali e quadri', 'E', 3, 12500.00);
INSERT INTO prevcom VALUES ('PROVA', 1, 2, 'Manodopera interna', 'I', 3, 4800.00);
INSERT INTO prevcom VALUES ('PROVA', 1, 3, 'Variante quadro generale', 'E', 0, 1500.00);
INSERT INTO prevcom VALUES ('PROVA', 2, 1, 'Canone annuo', 'E', 3, 3600.00);
INSERT INTO prevcom VALUES ('PROVA', 3, 1, 'Offerta ampliamento', 'E', 1, 28000.00);
INSERT INTO prevcom VALUES ('PROVA', 4, 1, 'Cablaggio strutturato', 'E', 3, 7200.00);

-- BN__STW1 article price lists: suppliers, articles, general prices (conto 0) and prices of account 1001
INSERT INTO anagra VALUES ('PROVA', 2001, 'Ferramenta Nord S.r.l.', 'Via Milano 3', '24100', 'Bergamo', 'BG', 'ordini@fnord.example', '035555333', 'S', 0);
INSERT INTO anagra VALUES ('PROVA', 2002, 'Utensili Sud S.p.A.', 'Via Napoli 8', '80100', 'Napoli', 'NA', '', '081555444', 'X', 0);

INSERT INTO tabsgme VALUES (10, 'Viteria');
INSERT INTO tabsgme VALUES (20, 'Utensili manuali');
INSERT INTO tabmarc VALUES ('ACM', 'Acme');
INSERT INTO tabmarc VALUES ('TEC', 'Tecnoforge');
INSERT INTO tabfamp VALUES ('FIS', 'Fissaggio');
INSERT INTO tabfamp VALUES ('MAN', 'Manutenzione');

INSERT INTO artico VALUES ('PROVA', 'VITE-M6', 'Vite M6x20 zincata', 'PZ', 10, 2001, 'ACM', 'FIS');
INSERT INTO artico VALUES ('PROVA', 'DADO-M6', 'Dado M6 zincato', 'PZ', 10, 2001, 'TEC', 'FIS');
INSERT INTO artico VALUES ('PROVA', 'CHIAVE-10', 'Chiave a forchetta 10 mm', 'PZ', 20, 2002, 'TEC', 'MAN');
INSERT INTO artico VALUES ('PROVA', 'MARTELLO', 'Martello 500 g', 'PZ', 20, 2001, 'ACM', 'MAN');

INSERT INTO listini VALUES ('PROVA', 'VITE-M6', 0, 0.12);
INSERT INTO listini VALUES ('PROVA', 'DADO-M6', 0, 0.08);
INSERT INTO listini VALUES ('PROVA', 'CHIAVE-10', 0, 6.50);
INSERT INTO listini VALUES ('PROVA', 'MARTELLO', 0, 14.90);
INSERT INTO listini VALUES ('PROVA', 'VITE-M6', 1001, 0.10);
INSERT INTO listini VALUES ('PROVA', 'MARTELLO', 1001, 12.50);

-- BN__STW2 CRM letters to leads
INSERT INTO leads VALUES ('PROVA', 1, 'Verdi Impianti S.r.l.', 'Via Po 3', '10100', 'Torino', 'TO', 'info@verdi.example', '011555333', 'P', 0);
INSERT INTO leads VALUES ('PROVA', 2, 'Neri Costruzioni S.p.A.', 'Viale Europa 20', '40100', 'Bologna', 'BO', 'info@neri.example', '', 'P', 0);
INSERT INTO leads VALUES ('PROVA', 3, 'Gialli Trasporti', 'Via Emilia 7', '41100', 'Modena', 'MO', '', '059555444', 'C', 1002);
INSERT INTO leadcont VALUES ('PROVA', 1, 1, 'Anna Verdi', 'COM', 'anna@verdi.example', '');
INSERT INTO leadcont VALUES ('PROVA', 1, 2, 'Luca Verdi', 'AMM', 'luca@verdi.example', '');
INSERT INTO leadcont VALUES ('PROVA', 2, 1, 'Paolo Neri', 'AMM', 'paolo@neri.example', '');
INSERT INTO leadcont VALUES ('PROVA', 3, 1, 'Sara Gialli', 'COM', 'sara@gialli.example', '');
INSERT INTO leadsext VALUES ('PROVA', 1, 'Impiantistica', 25);
INSERT INTO anagraext VALUES ('PROVA', 1002, 'Giorgio Bianchi');
INSERT INTO leadsel VALUES ('PROVA', 'FIERA', 1);
INSERT INTO leadsel VALUES ('PROVA', 'FIERA', 3);
INSERT INTO leadsel VALUES ('PROVA', 'WEB', 2);
INSERT INTO crmacti VALUES ('PROVA', 1, 2, '2026-11-02', 'Telefonata di presentazione', 1, '2026-11-02', 10.30, 'admin', 0, 'E', '');
INSERT INTO tabcamp VALUES (1, 'Campagna autunno 2026');
INSERT INTO tabperv VALUES (1, 'Fiera');
INSERT INTO tabtaco VALUES (1, 'Telefonata');
INSERT INTO tabtaco VALUES (2, 'Visita');
INSERT INTO tabtopp VALUES (1, 'Nuovo cliente');
INSERT INTO opnome VALUES ('mario', 'mario@prova.example');

-- BN__STW5 job documents: job 1 (estimate 1, revision 0, variant 0) with tasks of several types, protocol blank series at 7 in 2026
INSERT INTO pmtask VALUES ('PROVA', 1, 1, 0, 0, 10, 'Progettazione esecutiva', 1, 'S', 'S', '2026-03-02', '2026-03-20', 4800.00);
INSERT INTO pmtask VALUES ('PROVA', 1, 1, 0, 0, 20, 'Acquisto quadri elettrici', 0, 'N', 'S', '2026-03-23', '2026-04-10', 12500.00);
INSERT INTO pmtask VALUES ('PROVA', 1, 1, 0, 0, 30, 'Cablaggio e posa', 1, 'N', 'N', '2026-04-13', '2026-05-29', 9600.00);
INSERT INTO pmtask VALUES ('PROVA', 1, 1, 0, 0, 40, 'Spedizione materiale in cantiere', 5, 'S', 'N', '2026-04-08', '2026-04-09', 350.00);
INSERT INTO pmtask VALUES ('PROVA', 1, 1, 0, 0, 50, 'Fattura di acconto', 7, 'N', 'N', '2026-04-30', '2026-04-30', 0);
INSERT INTO tabprot VALUES ('PROVA', ' ', 2026, 7);

-- BN__STW6 job equipment documents: task 30 of job 1 with three resources; the contact 1004 has neither e-mail nor fax
INSERT INTO anagra (codditt, an_conto, an_descr1, an_indir, an_cap, an_citta, an_prov, an_email, an_faxtlx) VALUES ('PROVA', 1003, 'Noleggi Nord S.r.l.', 'Via Po 3', '10100', 'Torino', 'TO', 'noleggi@nord.example', '');
INSERT INTO anagra (codditt, an_conto, an_descr1, an_indir, an_cap, an_citta, an_prov, an_email, an_faxtlx) VALUES ('PROVA', 1004, 'Gruppi Elettrogeni Sud', 'Via Etna 8', '95100', 'Catania', 'CT', '', '');
INSERT INTO risorse VALUES ('PROVA', 'PIATT', 'Piattaforma aerea 16 m', 1003);
INSERT INTO risorse VALUES ('PROVA', 'SQELE', 'Squadra elettricisti', 1002);
INSERT INTO risorse VALUES ('PROVA', 'GRUPPO', 'Gruppo elettrogeno 60 kVA', 1004);
INSERT INTO pmdota VALUES ('PROVA', 1, 30, 1, 'PIATT', 1, '2026-04-13', '2026-04-30', 'Consegna in cantiere');
INSERT INTO pmdota VALUES ('PROVA', 1, 30, 2, 'SQELE', 3, '2026-04-13', '2026-05-29', '');
INSERT INTO pmdota VALUES ('PROVA', 1, 30, 3, 'GRUPPO', 1, '2026-04-13', '2026-04-24', 'Con carburante');
