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
INSERT INTO artico VALUES ('SERV01', 'Servizio di consulenza');
INSERT INTO tabcamp VALUES (1, 'Campagna autunno 2026');
INSERT INTO tabperv VALUES (1, 'Fiera');
INSERT INTO tabtaco VALUES (1, 'Telefonata');
INSERT INTO tabtaco VALUES (2, 'Visita');
INSERT INTO tabtopp VALUES (1, 'Nuovo cliente');
INSERT INTO opnome VALUES ('mario', 'mario@prova.example');
