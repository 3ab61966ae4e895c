-- file_temp.pbdb, the project template (formerly a Jet/Access file, now SQLite through the OleDb stand-in).
-- Every new project is a copy of this file. Tab_ProjektEigenschaften keeps exactly two columns (name/value layout).
CREATE TABLE Tab_ProjektEigenschaften (ProjektEigenschaft TEXT PRIMARY KEY, Wert TEXT);
CREATE TABLE Tab_ProjektVerwaltung (PositionName TEXT PRIMARY KEY, PosBeschreibung TEXT, ModulIndex TEXT,
  StatusBerechnung INT DEFAULT 0, StatusNachweis INT DEFAULT 0, ErgebnisText MEMO);
CREATE TABLE Tab_PosDaten (PositionName TEXT PRIMARY KEY,
  [T10-01] TEXT, [T10-02] TEXT, [T10-03] TEXT, [T10-04] TEXT, [T10-05] TEXT, [T10-06] TEXT, [T10-07] TEXT, [T10-08] TEXT, [T10-09] TEXT, [T10-10] TEXT,
  [T10-11] TEXT, [T10-12] TEXT, [T10-13] TEXT, [T10-14] TEXT, [T10-15] TEXT, [T10-16] TEXT, [T10-17] TEXT, [T10-18] TEXT, [T10-19] TEXT, [T10-20] TEXT,
  [T10-21] TEXT, [T10-22] TEXT, [T10-23] TEXT, [T10-24] TEXT, [T10-25] TEXT, [T10-26] TEXT, [T10-27] TEXT, [T10-28] TEXT, [T10-29] TEXT, [T10-30] TEXT,
  [T10-31] TEXT, [T10-32] TEXT, [T10-33] TEXT, [T10-34] TEXT, [T10-35] TEXT, [T10-36] TEXT, [T10-37] TEXT, [T10-38] TEXT, [T10-39] TEXT, [T10-40] TEXT,
  [T10-41] TEXT, [T10-42] TEXT, [T10-43] TEXT, [T10-44] TEXT, [T10-45] TEXT, [T10-46] TEXT, [T10-47] TEXT, [T10-48] TEXT, [T10-49] TEXT, [T10-50] TEXT,
  [T50-01] TEXT, [T50-02] TEXT, [T50-03] TEXT, [T50-04] TEXT, [T50-05] TEXT, [T50-06] TEXT, [T50-07] TEXT, [T50-08] TEXT, [T50-09] TEXT, [T50-10] TEXT,
  [T50-11] TEXT, [T50-12] TEXT, [T50-13] TEXT, [T50-14] TEXT, [T50-15] TEXT, [T50-16] TEXT, [T50-17] TEXT, [T50-18] TEXT, [T50-19] TEXT, [T50-20] TEXT,
  [T50-21] TEXT, [T50-22] TEXT, [T50-23] TEXT, [T50-24] TEXT, [T50-25] TEXT,
  [MEM-01] MEMO, [MEM-02] MEMO, [MEM-03] MEMO, [MEM-04] MEMO);
