-- PROJDATA.mdb: the projects, their entries, the company values and the own structures.
CREATE TABLE MSysObjects (Name TEXT COLLATE NOCASE, Type INTEGER, Database TEXT, ForeignName TEXT, SQL TEXT);
CREATE TABLE Projekthead (Interne_Nr INTEGER PRIMARY KEY, Projektname TEXT COLLATE NOCASE, Leistungsschein_Nr TEXT COLLATE NOCASE, Leistungsvereinbarung TEXT COLLATE NOCASE, Leistungsv_Datum DATETIME, Leistungsgruppe TEXT COLLATE NOCASE, Baustelle TEXT COLLATE NOCASE);
CREATE TABLE [Projekt Arbeitszeit_Richtwerte] (PARID INTEGER PRIMARY KEY, ARID INTEGER, Wert DOUBLE, Menge DOUBLE, Beschreibung TEXT COLLATE NOCASE, Projektid INTEGER, Gewerk TEXT COLLATE NOCASE, Einheit INTEGER, soll DOUBLE, typ TEXT COLLATE NOCASE);
CREATE TABLE Arbeitszeit_Richtwerte_Kunde (ARID INTEGER, Wert DOUBLE, LKZ INTEGER DEFAULT 0, LKZ_Datum DATETIME, typ TEXT COLLATE NOCASE);
CREATE TABLE arbeitszeit_richtwerte (ARID INTEGER PRIMARY KEY, GewerkID INTEGER, Beschreibung TEXT COLLATE NOCASE, Vor_ARID INTEGER, Wert DOUBLE, Einheit INTEGER, POS INTEGER, LKZ INTEGER DEFAULT 0, Extern INTEGER DEFAULT 0, LKZ_Datum DATETIME, IZB_ARID INTEGER, typ TEXT COLLATE NOCASE);

INSERT INTO Projekthead VALUES (1, 'Musterhaus Lindenstraße', 'LS-2026-001', 'Rohbau Einfamilienhaus', '2026-11-30', 'Mauer- und Betonarbeiten', 'Lindenstraße 12, Musterstadt');

INSERT INTO [Projekt Arbeitszeit_Richtwerte] VALUES
 (1, 120, 0.8, 10, 'Innenwände \ Mauerwerk aus Kalksandstein \ Wanddicke 11,5 cm ', 1, 'Mauerarbeiten', 1, 8, 'I'),
 (2, 210, 0.6, 5, 'Decken \ Deckenplatte C20/25 ', 1, 'Betonarbeiten', 2, 3, 'I');
