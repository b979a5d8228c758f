-- BELLADEX_PROGEDIT.mdb: the tree's work table TMP_BAUM; eingang.CreateLinkedJetTable adds the links.
CREATE TABLE MSysObjects (Name TEXT COLLATE NOCASE, Type INTEGER, Database TEXT, ForeignName TEXT, SQL TEXT);
CREATE TABLE TMP_BAUM (ID_ALT INTEGER, RF INTEGER, VOR_ID INTEGER, EBENE INTEGER);
