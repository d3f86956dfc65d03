-- Test data: company DEMO with two customers, two suppliers, their open due items, banks and tables.
INSERT INTO tabanaz VALUES ('DEMO', 'Demo S.r.l.', 'Via Roma 1', '20100', 'Milano', 'MI', '01234567890', '01234567890',
  2026, 2025, '001', 'A1B2C', '12345678', 'IT66ZZZ0000001234567890');
INSERT INTO tabesco VALUES ('DEMO', 2025, 'Esercizio 2025', '2025-01-01', '2025-12-31'), ('DEMO', 2026, 'Esercizio 2026', '2026-01-01', '2026-12-31');
INSERT INTO tabvalu VALUES ('DEMO', 0, 'Euro', 2), ('DEMO', 1, 'Dollaro USA', 2);
INSERT INTO tabcamb VALUES ('DEMO', 1, '2026-01-02', 1.10), ('DEMO', 1, '2026-06-01', 1.15);
INSERT INTO tabpecg VALUES ('DEMO', 1, 10);
INSERT INTO tabcauc VALUES ('DEMO', 10, 'Distinta incassi', 0, 0), ('DEMO', 20, 'Distinta pagamenti', 0, 0);
INSERT INTO tabbanc VALUES ('DEMO', 1, 'Banca Demo', 3069, 1600, '000000123456', 'X', 'IT60X0306901600000000123456', 'BCITITMM'),
  ('DEMO', 2, 'Banca senza coordinate', 0, 0, '', '', '', '');
INSERT INTO abi VALUES ('DEMO', 3069, 'Intesa Sanpaolo', 0), ('DEMO', 1030, 'Monte dei Paschi', 0), ('DEMO', 5034, 'Banco BPM', 1);
INSERT INTO cab VALUES ('DEMO', 3069, 1600, 'Milano sede', 0), ('DEMO', 3069, 1601, 'Milano ag. 1', 0),
  ('DEMO', 1030, 1000, 'Siena', 0), ('DEMO', 5034, 1200, 'Verona', 1);
INSERT INTO anagra (codditt, an_conto, an_descr1, an_tipo, an_flci, an_indir, an_cap, an_citta, an_prov, an_codfis, an_pariva) VALUES
  ('DEMO', 1000, 'Rossi Mario S.p.A.', 'C', '', 'Via Verdi 2', '10100', 'Torino', 'TO', '11111111111', '11111111111'),
  ('DEMO', 1001, 'Bianchi Luigi S.r.l.', 'C', '', 'Corso Italia 5', '00100', 'Roma', 'RM', '22222222222', '22222222222'),
  ('DEMO', 2000, 'Verdi Forniture S.r.l.', 'F', '', 'Via Po 3', '40100', 'Bologna', 'BO', '33333333333', '33333333333'),
  ('DEMO', 2001, 'Neri Trasporti S.n.c.', 'F', '', 'Via Dante 9', '50100', 'Firenze', 'FI', '44444444444', '44444444444'),
  ('DEMO', 5000, 'Banca Demo c/c', 'S', '', '', '', '', '', '', ''),
  ('DEMO', 5100, 'Spese bancarie', 'S', 'S', '', '', '', '', '', '');
-- RIBA to collect (side A) from the two customers, one in dollars; transfers to pay (side D) to the two suppliers
INSERT INTO scaden (codditt, sc_datsca, sc_conto, sc_annpar, sc_alfpar, sc_numpar, sc_numrata, sc_importoda, sc_impvalda,
  sc_codpaga, sc_tippaga, sc_abi, sc_cab, sc_banc1, sc_banc2, sc_descr, sc_darave, sc_datreg, sc_numreg, sc_datdoc, sc_numdoc,
  sc_codvalu, sc_cambio, sc_iban, sc_swift) VALUES
  ('DEMO', '2026-12-31', 1000, 2026, '', 101, 1, 1000.00, 0, 1, 2, 3069, 1601, 'Intesa Sanpaolo', 'Milano ag. 1', 'Fatt. 101', 'A', '2026-10-01', 11, '2026-10-01', 101, 0, 0, '', ''),
  ('DEMO', '2026-12-31', 1001, 2026, '', 102, 1, 500.00, 0, 1, 2, 1030, 1000, 'Monte dei Paschi', 'Siena', 'Fatt. 102', 'A', '2026-10-02', 12, '2026-10-02', 102, 0, 0, '', ''),
  ('DEMO', '2026-12-31', 1000, 2026, '', 103, 1, 100.00, 110.00, 1, 2, 3069, 1601, 'Intesa Sanpaolo', 'Milano ag. 1', 'Fatt. 103', 'A', '2026-10-03', 13, '2026-10-03', 103, 1, 1.10, '', ''),
  ('DEMO', '2026-11-30', 2000, 2026, '', 201, 1, 300.00, 0, 2, 5, 0, 0, '', '', 'Fatt. fornitore 201', 'D', '2026-09-01', 21, '2026-09-01', 201, 0, 0, 'IT02A0301503200000003517230', 'BCITITMM'),
  ('DEMO', '2026-11-30', 2001, 2026, '', 202, 1, 200.00, 0, 2, 5, 0, 0, '', '', 'Fatt. fornitore 202', 'D', '2026-09-02', 22, '2026-09-02', 202, 0, 0, 'IT40S0542811101000000123456', 'BPMOIT22');
