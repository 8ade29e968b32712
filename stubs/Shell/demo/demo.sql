-- Demo rows of the company PROVA (stand-in data for the README's start commands).
INSERT INTO tabditt VALUES ('PROVA', 'Prova S.r.l.', 'Via Roma 1', '20100', 'Milano', 'MI', '01234567890');

INSERT INTO anagra VALUES ('PROVA', 1001, 'Rossi Mario S.p.A.', 'Via Verdi 10', '10100', 'Torino', 'TO', 'amministrazione@rossi.example', '011555111');
INSERT INTO anagra VALUES ('PROVA', 1002, 'Bianchi & C. S.n.c.', 'Corso Italia 5', '16100', 'Genova', 'GE', '', '010555222');

INSERT INTO scaden VALUES ('PROVA', 1, 1001, 2026, 101, 101, '2026-01-15', '2026-02-28', 1200.50, 0);
INSERT INTO scaden VALUES ('PROVA', 2, 1001, 2026, 102, 102, '2026-02-10', '2026-03-31', 830.00, 1);
INSERT INTO scaden VALUES ('PROVA', 3, 1002, 2026, 103, 103, '2026-03-01', '2026-04-30', 455.20, 0);

INSERT INTO tabruaz VALUES ('AMM', 'Amministrazione');
INSERT INTO tabruaz VALUES ('COM', 'Commerciale');
INSERT INTO tabtmod VALUES (1, 'Solleciti di pagamento');

INSERT INTO opnome VALUES ('admin', 'admin@prova.example');

-- BN__STW5 job documents: job 1 (estimate 1, revision 0, variant 0) with tasks of several types, protocol blank series at 7 in 2026
INSERT INTO commess VALUES ('PROVA', 1, 'Impianto elettrico capannone Torino', 1001);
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
