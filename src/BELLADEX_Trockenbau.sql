-- BELLADEX_Trockenbau.mdb: the Trockenbau catalogue (a small sample). The build makes it with sqlite3.
.read Katalog.sql

INSERT INTO Gewerke VALUES (30, 'Trockenbauarbeiten');

INSERT INTO arbeitszeit_richtwerte (ARID, GewerkID, Beschreibung, Vor_ARID, Wert, Einheit, POS, Extern) VALUES
 (3000, 30, 'Ständerwände', NULL, NULL, 0, 1, 0),
 (3001, 30, 'Metallständerwände', 3000, NULL, 0, 1, 0),
 (3002, 30, 'Einfachständerwerk', 3001, NULL, 0, 1, 0),
 (3010, 30, 'Beplankung <b>einlagig</b>', 3002, 0.7, 1, 1, 0),
 (3011, 30, 'Beplankung doppellagig', 3002, 1.0, 1, 2, 0),
 (3020, 30, 'Wandhöhe bis 3 m', 3010, 0.65, 1, 1, 0);

INSERT INTO tmp_suche VALUES
 (3010, 30, 3000, 3001, 3002, 'Einfachständerwerk', 'Beplankung <b>einlagig</b>', NULL, NULL, NULL, NULL, NULL, NULL, 2),
 (3011, 30, 3000, 3001, 3002, 'Einfachständerwerk', 'Beplankung doppellagig', NULL, NULL, NULL, NULL, NULL, NULL, 3),
 (3020, 30, 3000, 3001, 3002, 'Einfachständerwerk', 'Beplankung <b>einlagig</b>', 'Wandhöhe bis 3 m', NULL, NULL, NULL, NULL, NULL, 4);
