-- Norm_DIN1052_2008.pbdb, the norm database named by Tab_Code.DB_Name (formerly a Jet/Access file, now SQLite
-- through the OleDb stand-in). Empty tables only; the rows follow in the material files of this folder.
-- Types: TEXT/MEMO text, INT long, DOUBLE number, BOOLEAN Yes/No (0/1, NOT NULL DEFAULT 0 like Jet).
CREATE TABLE MaterialKlassen (IndexMatGrp INT PRIMARY KEY, D TEXT, GB TEXT, I TEXT, F TEXT, IndexTabM1 INT, IndexTabM2 INT,
  Spaltgefahr BOOLEAN NOT NULL DEFAULT 0, HWS BOOLEAN NOT NULL DEFAULT 0, [Default] INT, BETA_KSL DOUBLE, Mindestdicke DOUBLE);
CREATE TABLE FestigkeitenTeil1 (IndexMatGrp INT, IndexNr INT, FKL_D TEXT, FKL_GB TEXT, FKL_I TEXT, FKL_F TEXT,
  Teil2 BOOLEAN NOT NULL DEFAULT 0, MaxNKL INT, f_mk DOUBLE, f_t0k DOUBLE, f_t90k DOUBLE, f_c0k DOUBLE, f_c90k DOUBLE,
  f_vk DOUBLE, E_0mean DOUBLE, E_005 DOUBLE, ROH DOUBLE, PRIMARY KEY (IndexMatGrp, IndexNr));
CREATE TABLE Tab_DIN1055_cp (Dachform INT, DN DOUBLE,
  c_pe0_10 DOUBLE, c_pe1_10 DOUBLE, c_pe2_10 DOUBLE, c_pe3_10 DOUBLE, c_pe4_10 DOUBLE, c_pe5_10 DOUBLE, c_pe6_10 DOUBLE, c_pe7_10 DOUBLE, c_pe8_10 DOUBLE, c_pe9_10 DOUBLE, c_pe10_10 DOUBLE,
  c_pe0_01 DOUBLE, c_pe1_01 DOUBLE, c_pe2_01 DOUBLE, c_pe3_01 DOUBLE, c_pe4_01 DOUBLE, c_pe5_01 DOUBLE, c_pe6_01 DOUBLE, c_pe7_01 DOUBLE, c_pe8_01 DOUBLE, c_pe9_01 DOUBLE, c_pe10_01 DOUBLE);
CREATE TABLE Tab_StahlbauProfile (ProfilGrpID INT, ProfilName TEXT PRIMARY KEY, h DOUBLE, b DOUBLE, s DOUBLE, A DOUBLE,
  Iy DOUBLE, Wy DOUBLE, Sy DOUBLE);
CREATE TABLE Tab_Formeln (FormelNr TEXT PRIMARY KEY, FormelCode MEMO);
