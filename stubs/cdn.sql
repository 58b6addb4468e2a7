-- Stand-in for the ERP's SQL Server database (schema CDN), on PostgreSQL: the tables and views that
-- the program's SQL names, with a small company to try each mode on. Loading it again starts anew.
SET client_min_messages = warning;
DROP SCHEMA IF EXISTS cdn CASCADE;
DROP SCHEMA IF EXISTS dbo CASCADE;
CREATE SCHEMA cdn;
CREATE SCHEMA dbo;
-- T-SQL joins strings with +
DROP OPERATOR IF EXISTS + (text, text);
CREATE OPERATOR + (leftarg = text, rightarg = text, function = textcat);

CREATE TABLE cdn.DefAtrybuty (DeA_DeAId serial PRIMARY KEY, DeA_Kod varchar(40) NOT NULL, DeA_Typ int NOT NULL, DeA_Format int NOT NULL);
CREATE TABLE cdn.DefAtrElem (DAE_DAEId serial PRIMARY KEY, DAE_DeAId int NOT NULL, DAE_Wartosc varchar(100) NOT NULL);
CREATE TABLE cdn.TwrGrupy (TwG_TwGId serial PRIMARY KEY, TwG_GIDTyp int NOT NULL, TwG_GIDNumer int NOT NULL, TwG_GrOTyp int NOT NULL,
  TwG_GrONumer int NOT NULL, TwG_Kod varchar(40) NOT NULL DEFAULT '');
CREATE TABLE cdn.Towary (Twr_TwrId serial PRIMARY KEY, Twr_Kod varchar(50) NOT NULL, Twr_Nazwa varchar(255) NOT NULL, Twr_EAN varchar(40) NOT NULL DEFAULT '',
  Twr_NumerKat varchar(40) NOT NULL DEFAULT '', Twr_Typ int NOT NULL DEFAULT 1, Twr_NieAktywny int NOT NULL DEFAULT 0, Twr_TwGGIDNumer int NOT NULL DEFAULT 0);
CREATE TABLE cdn.TwrAtrybuty (TwA_TwAId serial PRIMARY KEY, TwA_TwrId int NOT NULL, TwA_DeAId int NOT NULL, TwA_WartoscTxt varchar(100) NOT NULL DEFAULT '');
CREATE TABLE cdn.Kontrahenci (Knt_KntId serial PRIMARY KEY, Knt_Kod varchar(50) NOT NULL, Knt_Nazwa1 varchar(100) NOT NULL DEFAULT '',
  Knt_Nazwa2 varchar(100) NOT NULL DEFAULT '', Knt_Nazwa3 varchar(100) NOT NULL DEFAULT '', Knt_Miasto varchar(50) NOT NULL DEFAULT '');
CREATE TABLE cdn.TraNag (TrN_TrNID serial PRIMARY KEY, TrN_Rodzaj int NOT NULL, TrN_TypDokumentu int NOT NULL, TrN_NumerPelny varchar(50) NOT NULL,
  TrN_DataDok date NOT NULL DEFAULT CURRENT_DATE, TrN_PodID int NOT NULL, TrN_MagZrdId int NOT NULL, TrN_Bufor int NOT NULL DEFAULT 1,
  TrN_ZwroconoCalaIlosc int NOT NULL DEFAULT 1);
CREATE TABLE cdn.TraElem (TrE_TrEID serial PRIMARY KEY, TrE_TrNId int NOT NULL, TrE_TwrId int NOT NULL, TrE_TwrKod varchar(50) NOT NULL,
  TrE_TwrNazwa varchar(255) NOT NULL, TrE_IloscJM numeric(12,4) NOT NULL);
CREATE TABLE cdn.TraSElem (TrS_TrSId serial PRIMARY KEY, TrS_TrEId int NOT NULL, TrS_Ilosc numeric(12,4) NOT NULL, TrS_TrEIdWydania int NOT NULL DEFAULT 0, TrS_ZwrId int);
CREATE TABLE cdn.TraSElemDost (TsD_TsDId serial PRIMARY KEY, TsD_TrEId int NOT NULL, TsD_TwrId int NOT NULL, TsD_MagId int NOT NULL,
  TsD_NumerPelny varchar(50) NOT NULL, TsD_NumerObcy varchar(50) NOT NULL DEFAULT '', TsD_DataOpe date NOT NULL DEFAULT CURRENT_DATE,
  TsD_Ilosc numeric(12,4) NOT NULL, TsD_IloscDostepna numeric(12,4) NOT NULL,
  TsD_Cecha1_DeAId int NOT NULL DEFAULT 0, TsD_Cecha1_Wartosc varchar(100) NOT NULL DEFAULT '', TsD_Cecha2_DeAId int NOT NULL DEFAULT 0, TsD_Cecha2_Wartosc varchar(100) NOT NULL DEFAULT '',
  TsD_Cecha3_DeAId int NOT NULL DEFAULT 0, TsD_Cecha3_Wartosc varchar(100) NOT NULL DEFAULT '', TsD_Cecha4_DeAId int NOT NULL DEFAULT 0, TsD_Cecha4_Wartosc varchar(100) NOT NULL DEFAULT '',
  TsD_Cecha5_DeAId int NOT NULL DEFAULT 0, TsD_Cecha5_Wartosc varchar(100) NOT NULL DEFAULT '', TsD_Cecha6_DeAId int NOT NULL DEFAULT 0, TsD_Cecha6_Wartosc varchar(100) NOT NULL DEFAULT '',
  TsD_Cecha7_DeAId int NOT NULL DEFAULT 0, TsD_Cecha7_Wartosc varchar(100) NOT NULL DEFAULT '', TsD_Cecha8_DeAId int NOT NULL DEFAULT 0, TsD_Cecha8_Wartosc varchar(100) NOT NULL DEFAULT '',
  TsD_Cecha9_DeAId int NOT NULL DEFAULT 0, TsD_Cecha9_Wartosc varchar(100) NOT NULL DEFAULT '', TsD_Cecha10_DeAId int NOT NULL DEFAULT 0, TsD_Cecha10_Wartosc varchar(100) NOT NULL DEFAULT '');
-- The attributes of the lots (ten slots), as the ERP keeps them beside the deliveries.
CREATE VIEW cdn.TraSElemCechy AS SELECT TsD_TsDId AS TsC_TsCId,
  TsD_Cecha1_DeAId AS TsC_Cecha1_DeAId, TsD_Cecha1_Wartosc AS TsC_Cecha1_Wartosc, TsD_Cecha2_DeAId AS TsC_Cecha2_DeAId, TsD_Cecha2_Wartosc AS TsC_Cecha2_Wartosc,
  TsD_Cecha3_DeAId AS TsC_Cecha3_DeAId, TsD_Cecha3_Wartosc AS TsC_Cecha3_Wartosc, TsD_Cecha4_DeAId AS TsC_Cecha4_DeAId, TsD_Cecha4_Wartosc AS TsC_Cecha4_Wartosc,
  TsD_Cecha5_DeAId AS TsC_Cecha5_DeAId, TsD_Cecha5_Wartosc AS TsC_Cecha5_Wartosc, TsD_Cecha6_DeAId AS TsC_Cecha6_DeAId, TsD_Cecha6_Wartosc AS TsC_Cecha6_Wartosc,
  TsD_Cecha7_DeAId AS TsC_Cecha7_DeAId, TsD_Cecha7_Wartosc AS TsC_Cecha7_Wartosc, TsD_Cecha8_DeAId AS TsC_Cecha8_DeAId, TsD_Cecha8_Wartosc AS TsC_Cecha8_Wartosc,
  TsD_Cecha9_DeAId AS TsC_Cecha9_DeAId, TsD_Cecha9_Wartosc AS TsC_Cecha9_Wartosc, TsD_Cecha10_DeAId AS TsC_Cecha10_DeAId, TsD_Cecha10_Wartosc AS TsC_Cecha10_Wartosc
  FROM cdn.TraSElemDost;
-- The product groups (GIDTyp -16) as a tree: level 0 is the main group, Sciezka the path of codes.
CREATE VIEW cdn.TwrGrupyView AS WITH RECURSIVE g AS (
  SELECT TwG_GIDNumer AS GIDNumer, TwG_GrONumer AS GrONumer, TwG_Kod AS Kod, TwG_Kod::text AS Sciezka, 0 AS Poziom
    FROM cdn.TwrGrupy WHERE TwG_GIDTyp = -16 AND TwG_GIDNumer = 0
  UNION ALL
  SELECT t.TwG_GIDNumer, t.TwG_GrONumer, t.TwG_Kod, g.Sciezka || '\' || t.TwG_Kod, g.Poziom + 1
    FROM cdn.TwrGrupy t JOIN g ON t.TwG_GrONumer = g.GIDNumer WHERE t.TwG_GIDTyp = -16 AND t.TwG_GIDNumer <> 0)
  SELECT * FROM g;

INSERT INTO cdn.DefAtrybuty VALUES (3, 'LOKALIZACJA', 1, 1), (12, 'KOLOR', 1, 1), (55, 'PRODUCENT', 1, 1), (60, 'POLKA', 1, 3), (70, 'WAGA', 1, 2);
INSERT INTO cdn.DefAtrElem (DAE_DeAId, DAE_Wartosc) VALUES (60, 'P1'), (60, 'P2');
INSERT INTO cdn.TwrGrupy (TwG_GIDTyp, TwG_GIDNumer, TwG_GrOTyp, TwG_GrONumer, TwG_Kod) VALUES
  (-16, 0, -16, 0, 'Grupa główna'), (-16, 1, -16, 0, 'NARZEDZIA'), (-16, 2, -16, 1, 'MLOTKI'), (-16, 3, -16, 0, 'ELEKTRYKA'),
  (16, 4, -16, 3, '');
INSERT INTO cdn.Towary (Twr_TwrId, Twr_Kod, Twr_Nazwa, Twr_EAN, Twr_NumerKat, Twr_Typ, Twr_NieAktywny, Twr_TwGGIDNumer) VALUES
  (1, 'MLOTEK-01', 'Młotek stalowy 500g', '5900000000011', 'M-500', 1, 0, 2),
  (2, 'WKRETAK-02', 'Wkrętak płaski', '5900000000028', 'W-2', 1, 0, 1),
  (3, 'KABEL-03', 'Kabel 3x1,5', '5900000000035', 'K-315', 1, 0, 3),
  (4, 'ZLACZKA-04', 'Złączka kablowa', '5900000000042', 'Z-4', 1, 0, 1),
  (5, 'STARY-05', 'Młotek wycofany', '5900000000059', 'S-5', 1, 1, 2),
  (6, 'BEZLOK-06', 'Młotek bez lokalizacji', '5900000000066', 'B-6', 1, 0, 2),
  (7, 'USLUGA-07', 'Usługa montażu', '', '', 0, 0, 1);
INSERT INTO cdn.TwrAtrybuty (TwA_TwrId, TwA_DeAId, TwA_WartoscTxt) VALUES
  (1, 3, ''), (2, 3, ''), (3, 3, ''), (4, 3, ''), (5, 3, ''), (7, 3, ''), (1, 12, 'CZERWONY'), (3, 55, 'ELTRAX');
INSERT INTO cdn.Kontrahenci (Knt_KntId, Knt_Kod, Knt_Nazwa1, Knt_Nazwa2, Knt_Miasto) VALUES
  (1, '!NIEOKREŚLONY!', '', '', ''), (2, 'ALFA', 'Hurtownia', 'Alfa', 'Kraków'), (3, 'BETA', 'Sklep', 'Beta', 'Warszawa');
INSERT INTO cdn.TraNag (TrN_TrNID, TrN_Rodzaj, TrN_TypDokumentu, TrN_NumerPelny, TrN_PodID, TrN_MagZrdId, TrN_Bufor, TrN_ZwroconoCalaIlosc) VALUES
  (1, 307000, 307, 'PZ/1/2026', 2, 1, 0, 1), (2, 309000, 309, 'ZD/1/2026', 2, 1, 0, 1),
  (3, 308000, 308, 'RO/1/2026', 3, 1, 0, 1), (4, 308000, 308, 'RO/2/2026', 3, 1, 1, 1);
INSERT INTO cdn.TraElem (TrE_TrEID, TrE_TrNId, TrE_TwrId, TrE_TwrKod, TrE_TwrNazwa, TrE_IloscJM) VALUES
  (1, 1, 1, 'MLOTEK-01', 'Młotek stalowy 500g', 3), (2, 1, 2, 'WKRETAK-02', 'Wkrętak płaski', 2), (3, 1, 3, 'KABEL-03', 'Kabel 3x1,5', 2),
  (4, 2, 1, 'MLOTEK-01', 'Młotek stalowy 500g', 5), (5, 2, 3, 'KABEL-03', 'Kabel 3x1,5', 2),
  (6, 3, 1, 'MLOTEK-01', 'Młotek stalowy 500g', 2), (7, 3, 3, 'KABEL-03', 'Kabel 3x1,5', 1),
  (8, 4, 1, 'MLOTEK-01', 'Młotek stalowy 500g', 1);
-- What is still to be realised of the orders' lines.
INSERT INTO cdn.TraSElem (TrS_TrEId, TrS_Ilosc, TrS_TrEIdWydania, TrS_ZwrId) VALUES (4, 4, 0, NULL), (5, 2, 0, NULL), (6, 2, 0, NULL), (7, 1, 0, NULL), (8, 1, 0, NULL);
INSERT INTO cdn.TraSElemDost (TsD_TrEId, TsD_TwrId, TsD_MagId, TsD_NumerPelny, TsD_NumerObcy, TsD_Ilosc, TsD_IloscDostepna,
  TsD_Cecha1_DeAId, TsD_Cecha1_Wartosc, TsD_Cecha2_DeAId, TsD_Cecha2_Wartosc) VALUES
  (1, 1, 1, 'PZ/1/2026', 'F/100', 1, 1, 3, 'A-01-02', 0, ''),
  (1, 1, 1, 'PZ/1/2026', 'F/100', 2, 2, 3, 'A-01-01', 12, 'CZERWONY'),
  (1, 1, 1, 'PZ/1/2026', 'F/100', 1, 0, 3, 'A-09-09', 0, ''),
  (2, 2, 1, 'PZ/1/2026', 'F/100', 2, 2, 3, 'B-02-01', 0, ''),
  (2, 2, 2, 'PZ/1/2026', 'F/100', 1, 1, 3, 'Z-99-99', 0, ''),
  (3, 3, 1, 'PZ/1/2026', 'F/100', 2, 2, 12, 'SZARY', 3, 'C-03-01');
SELECT setval(pg_get_serial_sequence('cdn.towary', 'twr_twrid'), 7);
SELECT setval(pg_get_serial_sequence('cdn.kontrahenci', 'knt_kntid'), 3);
SELECT setval(pg_get_serial_sequence('cdn.tranag', 'trn_trnid'), 4);
SELECT setval(pg_get_serial_sequence('cdn.traelem', 'tre_treid'), 8);
