-- BELLADEX_Fliesen.mdb: the Fliesen catalogue (a small sample). The build makes it with sqlite3.
.read Katalog.sql

INSERT INTO Gewerke VALUES (10, 'Fliesenarbeiten');

INSERT INTO arbeitszeit_richtwerte (ARID, GewerkID, Beschreibung, Vor_ARID, Wert, Einheit, POS, Extern) VALUES
 (1000, 10, 'Wandfliesen', NULL, NULL, 0, 1, 0),
 (1001, 10, 'Wandbeläge innen', 1000, NULL, 0, 1, 0),
 (1002, 10, 'Bäder', 1001, NULL, 0, 1, 0),
 (1010, 10, 'Fliesen im <b>Dünnbett</b>', 1002, 1.4, 1, 1, 0),
 (1011, 10, 'Fliesen im Mörtelbett', 1002, 1.8, 1, 2, 0),
 (1020, 10, 'Format bis 30 x 30 cm', 1010, 1.3, 1, 1, 0),
 (1021, 10, 'Format über 30 x 30 cm', 1010, 1.1, 1, 2, 0);

INSERT INTO tmp_suche VALUES
 (1010, 10, 1000, 1001, 1002, 'Bäder', 'Fliesen im <b>Dünnbett</b>', NULL, NULL, NULL, NULL, NULL, NULL, 2),
 (1011, 10, 1000, 1001, 1002, 'Bäder', 'Fliesen im Mörtelbett', NULL, NULL, NULL, NULL, NULL, NULL, 3),
 (1020, 10, 1000, 1001, 1002, 'Bäder', 'Fliesen im <b>Dünnbett</b>', 'Format bis 30 x 30 cm', NULL, NULL, NULL, NULL, NULL, 4),
 (1021, 10, 1000, 1001, 1002, 'Bäder', 'Fliesen im <b>Dünnbett</b>', 'Format über 30 x 30 cm', NULL, NULL, NULL, NULL, NULL, 5);
