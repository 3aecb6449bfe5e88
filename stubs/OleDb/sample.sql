-- Sample data for the SQLite file behind the System.Data.OleDb stand-in (OleDb.vb), loaded after schema.sql
-- when the file is missing: a few rows for every job of the service.
INSERT INTO VARIAB VALUES ('Sklad Vzor s.r.o.', 'Průmyslová 12', 'Brno', 'Česká republika', '60200', 'CZ', 'sklad@vzor.cz', '+420541000111');
INSERT INTO USER VALUES (1, 'Jan Novák'), (2, 'Petra Svobodová');
INSERT INTO VYROBCI VALUES (10, 'Nářadí Alfa'), (20, 'Spojovací Beta');
INSERT INTO SKLAD VALUES ('VRT-100', 10, 1, 'Vrtačka 500 W', 's příklepem', 1290, 'A-01-1', 5, 1, 4),
  ('SRB-4X40', 20, 1, 'Šrouby 4x40', 'balení 100 ks', 89.5, 'B-02-3', 120, 20, 100),
  ('KLADIVO-1', 10, 1, 'Kladivo 500 g', '', 249, 'A-03-2', 12, 0, 12);
INSERT INTO BARCODE VALUES ('VRT-100', 10, '8590000000017'), ('SRB-4X40', 20, '8590000000024'), ('KLADIVO-1', 10, '8590000000031');
INSERT INTO DODBALKODY VALUES ('SRB-4X40', 20, 'K10', '8590000001014', '8590000001021');
INSERT INTO DOPRAVY VALUES (1, 'Česká pošta'), (2, 'Osobní odběr');
INSERT INTO ADRESAR VALUES (500, 'Trasa 1 Morava'), (600, '');
INSERT INTO OBJED_HL VALUES (1, 5001, 'Stavebniny Horák', 'Nádražní', '15', 'Olomouc', 1, 'E-1001'),
  (2, 5002, 'Dílna Kovář', 'Polní', '3', 'Zlín', 2, 'E-1002');
INSERT INTO OBJED_PL VALUES ('OPL1', 1, 'OB-5001', 500, 'VRT-100', 10, 2, '2026-12-01', '', '', 0),
  ('OPL2', 1, 'OB-5001', 500, 'SRB-4X40', 20, 3, '2026-12-01', '', '', 0),
  ('OPL3', 2, 'OB-5002', 600, 'VRT-100', 10, 1, '2026-12-03', '', '', 0);
INSERT INTO FAKT_HL VALUES (7001, 2026001, 1, 'E-1001');
INSERT INTO EXPED_HL (AI, K_DOKLAD, K_DRUH, PARTNER, FIRMA, ULICE, DUMCISLO, MESTO, PSC, ZEME, KOD_ZEME, POZNAMKA, DOPRAVA,
  PRIPR_TISK, PRIPR_STAV, BALIC_STAV, P_TELEFON, P_EMAIL, P_MENA, POJ_CENA, POJ_MENA) VALUES
  (1, 7001, 'FAK', 500, 'Stavebniny Horák', 'Nádražní', '15', 'Olomouc', '77900', 'Česká republika', 'CZ', 'Volat předem',
   1, 'ANO', 2, 1, '+420585000222', 'nakup@horak.cz', 'CZK', 2500, 'CZK');
-- Expedition 2 is prepared and packed in one parcel, ready to be sent through NeoShip.
INSERT INTO EXPED_HL (AI, K_DOKLAD, K_DRUH, PARTNER, FIRMA, ULICE, DUMCISLO, MESTO, PSC, ZEME, KOD_ZEME, DOPRAVA,
  PRIPR_STAV, BALIC_STAV, BALIKU, P_TELEFON, P_EMAIL) VALUES
  (2, 5002, 'OBJ', 600, 'Dílna Kovář', 'Polní', '3', 'Zlín', '76001', 'Česká republika', 'CZ', 2, 4, 4, 1, '+420577000333', 'dilna@kovar.cz');
INSERT INTO EXPED_PL (ID, HL_AI, JKPOV, DODAL, NAZEV, MNOZSTVI, SKLAD) VALUES ('EPL3', 2, 'VRT-100', 10, 'Vrtačka 500 W', 1, 1);
INSERT INTO EXPED_BL (ID, HL_AI, POR_BAL, KOD_BALENI, KG_BRUTTO, DELKA_CM, SIRKA_CM, VYSKA_CM, STOH, BARCODE)
  VALUES ('EBL1', 2, 1, 'KRABICE-S', 2.4, 30, 20, 15, 1, 'EBL1');
INSERT INTO EXPED_PL (ID, HL_AI, JKPOV, DODAL, NAZEV, NAZEV2, MNOZSTVI, SKLAD) VALUES
  ('EPL1', 1, 'VRT-100', 10, 'Vrtačka 500 W', 's příklepem', 1, 1), ('EPL2', 1, 'SRB-4X40', 20, 'Šrouby 4x40', 'balení 100 ks', 20, 1);
INSERT INTO EXPED_KB VALUES ('KB1', 'KRABICE-S', 'Krabice malá', 'KBS', 0, 1, 0.3, 30, 20, 15),
  ('KB2', 'PALETA', 'Paleta EUR', 'KBP', 1, 0, 25, 120, 80, 14.4);
INSERT INTO PRIJ_HL (DOKLAD, DAVKA, PARTNER, FIRMA, POZNAMKA, DOD_FAK) VALUES (3001, 'P-01', 600, 'Nářadí Alfa a.s.', '', 'FV-2026-118');
INSERT INTO PRIJ_PL (ID, DOKLAD, JKPOV, DODAL, NAZEV, MNOZSTVI, SKLAD) VALUES ('PPL1', 3001, 'VRT-100', 10, 'Vrtačka 500 W', 3, 1),
  ('PPL2', 3001, 'KLADIVO-1', 10, 'Kladivo 500 g', 10, 1);
INSERT INTO PREDP_HL VALUES (4001, 'PP-01', 600, 'Spojovací Beta s.r.o.', 'Dodávka do pátku', 'FV-2026-130', 0);
INSERT INTO PREDP_PL (ID, DOKLAD, JKPOV, DODAL, NAZEV, OCEKAVANO, SKLAD) VALUES ('PDL1', 4001, 'SRB-4X40', 20, 'Šrouby 4x40', 50, 1),
  ('PDL2', 4001, 'KLADIVO-1', 10, 'Kladivo 500 g', 5, 1);
INSERT INTO BARININV VALUES ('INV1', 'VRT-100', 10, '8590000000017'), ('INV2', 'SRB-4X40', 20, '8590000000024');
INSERT INTO BARCODETYPES VALUES ('EAN-13', 1, 13), ('Kód zboží v GS1-128', 3, 14);
