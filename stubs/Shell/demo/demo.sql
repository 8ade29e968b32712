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
