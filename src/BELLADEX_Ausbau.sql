-- BELLADEX_Ausbau.mdb: the Ausbau catalogue (a small sample). The build makes it with sqlite3.
.read Katalog.sql

INSERT INTO Gewerke VALUES (40, 'Estricharbeiten');

INSERT INTO arbeitszeit_richtwerte (ARID, GewerkID, Beschreibung, Vor_ARID, Wert, Einheit, POS, Extern) VALUES
 (4000, 40, 'Estriche', NULL, NULL, 0, 1, 0),
 (4001, 40, 'Zementestriche', 4000, NULL, 0, 1, 0),
 (4002, 40, 'Schwimmende Estriche', 4001, NULL, 0, 1, 0),
 (4010, 40, 'Estrich <b>CT-C25-F4</b>', 4002, 0.5, 1, 1, 0),
 (4011, 40, 'Estrich CT-C30-F5', 4002, 0.55, 1, 2, 0),
 (4020, 40, 'Dicke bis 5 cm', 4010, 0.45, 1, 1, 0);

INSERT INTO tmp_suche VALUES
 (4010, 40, 4000, 4001, 4002, 'Schwimmende Estriche', 'Estrich <b>CT-C25-F4</b>', NULL, NULL, NULL, NULL, NULL, NULL, 2),
 (4011, 40, 4000, 4001, 4002, 'Schwimmende Estriche', 'Estrich CT-C30-F5', NULL, NULL, NULL, NULL, NULL, NULL, 3),
 (4020, 40, 4000, 4001, 4002, 'Schwimmende Estriche', 'Estrich <b>CT-C25-F4</b>', 'Dicke bis 5 cm', NULL, NULL, NULL, NULL, NULL, 4);
