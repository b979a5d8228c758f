-- BELLADEX_Hochbau.mdb: the Hochbau catalogue (a small sample). The build makes it with sqlite3.
.read Katalog.sql

INSERT INTO Gewerke VALUES (1, 'Mauerarbeiten'), (2, 'Betonarbeiten');

INSERT INTO arbeitszeit_richtwerte (ARID, GewerkID, Beschreibung, Vor_ARID, Wert, Einheit, POS, Extern) VALUES
 (100, 1, 'Mauerwerk', NULL, NULL, 0, 1, 0),
 (101, 1, 'Wände', 100, NULL, 0, 1, 0),
 (102, 1, 'Innenwände', 101, NULL, 0, 1, 0),
 (103, 1, 'Sonderleistungen', 101, NULL, 0, 2, -1),
 (110, 1, 'Mauerwerk aus <b>Kalksandstein</b>', 102, 1.2, 1, 1, 0),
 (111, 1, 'Mauerwerk aus Ziegel', 102, 1.5, 1, 2, 0),
 (120, 1, 'Wanddicke 11,5 cm', 110, 0.8, 1, 1, 0),
 (121, 1, 'Wanddicke 17,5 cm', 110, 1.0, 1, 2, 0),
 (122, 1, 'Wanddicke 24 cm', 111, 1.6, 1, 1, 0),
 (130, 1, 'Dünnbettmörtel', 121, 0.9, 1, 1, 0),
 (131, 1, 'Normalmörtel', 121, 1.1, 1, 2, 0),
 (140, 1, 'Steinformat <b>2DF</b>', 130, 0.95, 1, 1, 0),
 (141, 1, 'Steinformat 3DF', 130, 0.85, 1, 2, 0),
 (150, 1, 'Höhe bis 2,50 m', 140, 1.0, 1, 1, 0),
 (151, 1, 'Höhe über 2,50 m', 140, 1.2, 1, 2, 0),
 (160, 1, 'mit Aussparungen', 150, 1.1, 1, 1, 0),
 (161, 1, 'ohne Aussparungen', 150, 0, 0, 2, 0),
 (162, 1, 'mit Arbeitsgerüst', 151, 1.4, 1, 1, 0),
 (170, 1, 'Aussparung bis 0,5 m²', 160, 0.3, 3, 1, 0),
 (171, 1, 'Aussparung über 0,5 m²', 160, 0.5, 3, 2, 0),
 (200, 2, 'Beton', NULL, NULL, 0, 1, 0),
 (201, 2, 'Ortbeton', 200, NULL, 0, 1, 0),
 (202, 2, 'Decken', 201, NULL, 0, 1, 0),
 (210, 2, 'Deckenplatte <b>C20/25</b>', 202, 0.6, 2, 1, 0),
 (211, 2, 'Deckenplatte C25/30', 202, 0.7, 2, 2, 0),
 (220, 2, 'Plattendicke bis 20 cm', 210, 0.5, 2, 1, 0);

INSERT INTO tmp_suche VALUES
 (110, 1, 100, 101, 102, 'Innenwände', 'Mauerwerk aus <b>Kalksandstein</b>', NULL, NULL, NULL, NULL, NULL, NULL, 2),
 (111, 1, 100, 101, 102, 'Innenwände', 'Mauerwerk aus Ziegel', NULL, NULL, NULL, NULL, NULL, NULL, 3),
 (120, 1, 100, 101, 102, 'Innenwände', 'Mauerwerk aus <b>Kalksandstein</b>', 'Wanddicke 11,5 cm', NULL, NULL, NULL, NULL, NULL, 4),
 (121, 1, 100, 101, 102, 'Innenwände', 'Mauerwerk aus <b>Kalksandstein</b>', 'Wanddicke 17,5 cm', NULL, NULL, NULL, NULL, NULL, 5),
 (122, 1, 100, 101, 102, 'Innenwände', 'Mauerwerk aus Ziegel', 'Wanddicke 24 cm', NULL, NULL, NULL, NULL, NULL, 6),
 (130, 1, 100, 101, 102, 'Innenwände', 'Mauerwerk aus <b>Kalksandstein</b>', 'Wanddicke 17,5 cm', 'Dünnbettmörtel', NULL, NULL, NULL, NULL, 7),
 (131, 1, 100, 101, 102, 'Innenwände', 'Mauerwerk aus <b>Kalksandstein</b>', 'Wanddicke 17,5 cm', 'Normalmörtel', NULL, NULL, NULL, NULL, 8),
 (140, 1, 100, 101, 102, 'Innenwände', 'Mauerwerk aus <b>Kalksandstein</b>', 'Wanddicke 17,5 cm', 'Dünnbettmörtel', 'Steinformat <b>2DF</b>', NULL, NULL, NULL, 9),
 (141, 1, 100, 101, 102, 'Innenwände', 'Mauerwerk aus <b>Kalksandstein</b>', 'Wanddicke 17,5 cm', 'Dünnbettmörtel', 'Steinformat 3DF', NULL, NULL, NULL, 10),
 (150, 1, 100, 101, 102, 'Innenwände', 'Mauerwerk aus <b>Kalksandstein</b>', 'Wanddicke 17,5 cm', 'Dünnbettmörtel', 'Steinformat <b>2DF</b>', 'Höhe bis 2,50 m', NULL, NULL, 11),
 (151, 1, 100, 101, 102, 'Innenwände', 'Mauerwerk aus <b>Kalksandstein</b>', 'Wanddicke 17,5 cm', 'Dünnbettmörtel', 'Steinformat <b>2DF</b>', 'Höhe über 2,50 m', NULL, NULL, 12),
 (160, 1, 100, 101, 102, 'Innenwände', 'Mauerwerk aus <b>Kalksandstein</b>', 'Wanddicke 17,5 cm', 'Dünnbettmörtel', 'Steinformat <b>2DF</b>', 'Höhe bis 2,50 m', 'mit Aussparungen', NULL, 13),
 (161, 1, 100, 101, 102, 'Innenwände', 'Mauerwerk aus <b>Kalksandstein</b>', 'Wanddicke 17,5 cm', 'Dünnbettmörtel', 'Steinformat <b>2DF</b>', 'Höhe bis 2,50 m', 'ohne Aussparungen', NULL, 14),
 (162, 1, 100, 101, 102, 'Innenwände', 'Mauerwerk aus <b>Kalksandstein</b>', 'Wanddicke 17,5 cm', 'Dünnbettmörtel', 'Steinformat <b>2DF</b>', 'Höhe über 2,50 m', 'mit Arbeitsgerüst', NULL, 15),
 (170, 1, 100, 101, 102, 'Innenwände', 'Mauerwerk aus <b>Kalksandstein</b>', 'Wanddicke 17,5 cm', 'Dünnbettmörtel', 'Steinformat <b>2DF</b>', 'Höhe bis 2,50 m', 'mit Aussparungen', 'Aussparung bis 0,5 m²', 16),
 (171, 1, 100, 101, 102, 'Innenwände', 'Mauerwerk aus <b>Kalksandstein</b>', 'Wanddicke 17,5 cm', 'Dünnbettmörtel', 'Steinformat <b>2DF</b>', 'Höhe bis 2,50 m', 'mit Aussparungen', 'Aussparung über 0,5 m²', 17),
 (210, 2, 200, 201, 202, 'Decken', 'Deckenplatte <b>C20/25</b>', NULL, NULL, NULL, NULL, NULL, NULL, 18),
 (211, 2, 200, 201, 202, 'Decken', 'Deckenplatte C25/30', NULL, NULL, NULL, NULL, NULL, NULL, 19),
 (220, 2, 200, 201, 202, 'Decken', 'Deckenplatte <b>C20/25</b>', 'Plattendicke bis 20 cm', NULL, NULL, NULL, NULL, NULL, 20);

INSERT INTO PDF_zu_ar VALUES
 (1, NULL, 'Vorbemerkungen Mauerarbeiten.pdf', 'C:\BELLADEX\PDF\'),
 (2, 100, 'Vorbemerkungen Mauerwerk.pdf', 'C:\BELLADEX\PDF\'),
 (3, 101, 'Vorbemerkungen Waende.pdf', 'C:\BELLADEX\PDF\'),
 (4, 102, 'Vorbemerkungen Innenwaende.pdf', 'C:\BELLADEX\PDF\'),
 (5, 110, 'Erlaeuterungen Kalksandstein.pdf', 'C:\BELLADEX\PDF\');
INSERT INTO PDF_zu_GEWERK VALUES (1, 1);
