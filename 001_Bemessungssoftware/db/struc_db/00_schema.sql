-- struc_db.pbdb, the program database (formerly a Jet/Access file, now SQLite through the OleDb stand-in).
-- Shared tables only; a table that one module or library alone needs is created in its owner's file.
-- Types: TEXT/MEMO text, INT long, DOUBLE number, BOOLEAN Yes/No (0/1, NOT NULL DEFAULT 0 like Jet).
CREATE TABLE Tab_ProgrammParameter (Parameter TEXT PRIMARY KEY, Wert TEXT);
CREATE TABLE Tab_Language (TextIndex TEXT PRIMARY KEY, D MEMO, GB MEMO, I MEMO, F MEMO);
CREATE TABLE MELLENIA_Tab_MenuLanguage (MenuItem TEXT PRIMARY KEY, D TEXT, GB TEXT, I TEXT, F TEXT,
  Aktiv BOOLEAN NOT NULL DEFAULT 0, Enabled BOOLEAN NOT NULL DEFAULT 0, Checked BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Tab_ContextMenuLanguage (MenuID TEXT, MenuItem TEXT, D TEXT, GB TEXT, I TEXT, F TEXT,
  Aktiv BOOLEAN NOT NULL DEFAULT 0, Enabled BOOLEAN NOT NULL DEFAULT 0, Checked BOOLEAN NOT NULL DEFAULT 0,
  PRIMARY KEY (MenuID, MenuItem));
CREATE TABLE Tab_Code (Kennung TEXT PRIMARY KEY, Code BOOLEAN NOT NULL DEFAULT 0, DB_Name TEXT,
  DB_NameLastannahmen TEXT, TabEinwirkungen TEXT);
CREATE TABLE Tab_MainStructure (Lev1Key TEXT PRIMARY KEY, TextIndex TEXT,
  Aktiv BOOLEAN NOT NULL DEFAULT 0, Visible BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE MELLENIA_Tab_Module (ModulIndex TEXT PRIMARY KEY, TextIndex TEXT, Lev1Key TEXT,
  Aktiv BOOLEAN NOT NULL DEFAULT 0, Visible BOOLEAN NOT NULL DEFAULT 0, TabControls TEXT, TabLabels TEXT, PrintKey TEXT);
CREATE TABLE Tab_Einwirkungen (EinwirkungID INT PRIMARY KEY, LED INT, xi0 DOUBLE, xi1 DOUBLE, xi2 DOUBLE, TextID TEXT);
CREATE TABLE Tab_LoadGrp (GrpID INT PRIMARY KEY, LGrpBed INT, MatrixLine TEXT, D TEXT, GB TEXT, I TEXT, F TEXT);
CREATE TABLE Tab_SprachMatrix (Kennung TEXT PRIMARY KEY);
CREATE TABLE Tab_ProjektListe (ProjektName TEXT, ProjektVerzeichnis TEXT, Flag BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Tab_StandarddialogMELLENIA (DialogIndex TEXT PRIMARY KEY, TextIndexTitel TEXT, TextIndexDateiTyp TEXT, Extension TEXT);
CREATE TABLE Tab_ErrProvider (TextIndex INT PRIMARY KEY, D TEXT, GB TEXT, I TEXT, F TEXT);
CREATE TABLE Tab_TextCodeForOutput (TextKey TEXT PRIMARY KEY, TextCode MEMO);
CREATE TABLE Tab_ModulMatKombi (ModulIndex TEXT, Nr INT, MaterialNr INT);
-- One column per project template version, holding that version's column name (see file_temp TemplateVersion).
CREATE TABLE Tab_KonvertPosData (Tabelle TEXT, [V-MELLENIA-01-01-2009] TEXT);
CREATE TABLE MELLENIA_Tab_Distribution (LandesID TEXT PRIMARY KEY, Aktiv BOOLEAN NOT NULL DEFAULT 0, MainText MEMO NOT NULL, Mail TEXT, MailLink TEXT,
  Web1 TEXT, WebLink1 TEXT, Web2 TEXT, WebLink2 TEXT);
CREATE TABLE sollavoTab_Distribution (LandesID TEXT PRIMARY KEY, Aktiv BOOLEAN NOT NULL DEFAULT 0);
