-- VM_B1_0_0.pbdb, the fastener database (formerly a Jet/Access file, now SQLite through the OleDb stand-in).
-- Geometry in mm. Types: TEXT text, INT long, DOUBLE number.
CREATE TABLE Tab_Kopfform (Form TEXT PRIMARY KEY, D TEXT, GB TEXT, I TEXT, F TEXT);
CREATE TABLE Tab_SrTyp (SrTyp TEXT PRIMARY KEY, VM_ID INT, VM_Grp INT, f_1k DOUBLE, f_2k DOUBLE, g_M DOUBLE,
  Min_lad_ZU_d DOUBLE, a2c DOUBLE, TFK_Schaft INT, TFK_Kopf INT, ZulNr TEXT, D TEXT, GB TEXT, I TEXT, F TEXT);
CREATE TABLE Tab_Kombi_ModulTyp (ModulIndex TEXT, SrTyp TEXT);
CREATE TABLE Tab_Kombi_ModulTypDurchmesser (ModulIndex TEXT, SrTyp TEXT, Kopfform TEXT, Durchmesser DOUBLE,
  M_yk DOUBLE, f_uk DOUBLE);
CREATE TABLE Tab_Schrauben (ArtNr TEXT, SrTyp TEXT, Kopfform TEXT, d_1 DOUBLE, l_s DOUBLE, d_s DOUBLE, d_2 DOUBLE,
  d_k DOUBLE, k DOUBLE, P DOUBLE, b DOUBLE, bKopf DOUBLE, t_1 DOUBLE, Antrieb TEXT, NKL TEXT);
