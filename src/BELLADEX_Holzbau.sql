-- BELLADEX_Holzbau.mdb: the Holzbau catalogue (a small sample). The build makes it with sqlite3.
.read Katalog.sql

INSERT INTO Gewerke VALUES (20, 'Zimmererarbeiten');

INSERT INTO arbeitszeit_richtwerte (ARID, GewerkID, Beschreibung, Vor_ARID, Wert, Einheit, POS, Extern) VALUES
 (2000, 20, 'Dachkonstruktion', NULL, NULL, 0, 1, 0),
 (2001, 20, 'Dachstühle', 2000, NULL, 0, 1, 0),
 (2002, 20, 'Sparrendächer', 2001, NULL, 0, 1, 0),
 (2010, 20, 'Sparren <b>abbinden</b>', 2002, 0.9, 4, 1, 0),
 (2011, 20, 'Sparren aufstellen', 2002, 0.6, 4, 2, 0),
 (2020, 20, 'Querschnitt bis 8/16 cm', 2010, 0.8, 4, 1, 0);

INSERT INTO tmp_suche VALUES
 (2010, 20, 2000, 2001, 2002, 'Sparrendächer', 'Sparren <b>abbinden</b>', NULL, NULL, NULL, NULL, NULL, NULL, 2),
 (2011, 20, 2000, 2001, 2002, 'Sparrendächer', 'Sparren aufstellen', NULL, NULL, NULL, NULL, NULL, NULL, 3),
 (2020, 20, 2000, 2001, 2002, 'Sparrendächer', 'Sparren <b>abbinden</b>', 'Querschnitt bis 8/16 cm', NULL, NULL, NULL, NULL, NULL, 4);
