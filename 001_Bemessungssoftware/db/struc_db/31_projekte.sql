-- struc_db: labels and controls tables of the project and position dialogs (Dialog01 start-up project
-- dialog, Dialog03 new position, Dialog05 position save-as, Dialog06 engineer) and of the position
-- manager PosVer01. Their module rows come from 10_startup.sql and 30_ui.sql, so this file sorts after
-- both and names the tables there. Labels take the plain form font; the name fields are text (Type 1).
CREATE TABLE Tab_Labels_Dialog01 (ControlName TEXT, TextIndex TEXT, Visible BOOLEAN NOT NULL DEFAULT 1,
  Enable BOOLEAN NOT NULL DEFAULT 1, Font TEXT DEFAULT 'Microsoft Sans Serif', Size DOUBLE DEFAULT 8.25,
  Bold BOOLEAN NOT NULL DEFAULT 0, Italic BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Tab_Labels_Dialog03 (ControlName TEXT, TextIndex TEXT, Visible BOOLEAN NOT NULL DEFAULT 1,
  Enable BOOLEAN NOT NULL DEFAULT 1, Font TEXT DEFAULT 'Microsoft Sans Serif', Size DOUBLE DEFAULT 8.25,
  Bold BOOLEAN NOT NULL DEFAULT 0, Italic BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Tab_Labels_Dialog05 (ControlName TEXT, TextIndex TEXT, Visible BOOLEAN NOT NULL DEFAULT 1,
  Enable BOOLEAN NOT NULL DEFAULT 1, Font TEXT DEFAULT 'Microsoft Sans Serif', Size DOUBLE DEFAULT 8.25,
  Bold BOOLEAN NOT NULL DEFAULT 0, Italic BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Tab_Labels_Dialog06 (ControlName TEXT, TextIndex TEXT, Visible BOOLEAN NOT NULL DEFAULT 1,
  Enable BOOLEAN NOT NULL DEFAULT 1, Font TEXT DEFAULT 'Microsoft Sans Serif', Size DOUBLE DEFAULT 8.25,
  Bold BOOLEAN NOT NULL DEFAULT 0, Italic BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Tab_Labels_PosVer01 (ControlName TEXT, TextIndex TEXT, Visible BOOLEAN NOT NULL DEFAULT 1,
  Enable BOOLEAN NOT NULL DEFAULT 1, Font TEXT DEFAULT 'Microsoft Sans Serif', Size DOUBLE DEFAULT 8.25,
  Bold BOOLEAN NOT NULL DEFAULT 0, Italic BOOLEAN NOT NULL DEFAULT 0);
-- Dialog03 and Dialog05 share one form (frm_Dialog03) and so one controls table.
CREATE TABLE Tab_Controls_Dialog03 (ControlName TEXT, GrpIndex INT DEFAULT 0, Format TEXT, Type INT DEFAULT 1,
  MustInput BOOLEAN NOT NULL DEFAULT 0, Linked TEXT, [Default] TEXT, MinDef DOUBLE DEFAULT 0, MaxDef DOUBLE DEFAULT 0,
  MinDefInclude BOOLEAN NOT NULL DEFAULT 0, MaxDefInclude BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Tab_Controls_Dialog06 (ControlName TEXT, GrpIndex INT DEFAULT 0, Format TEXT, Type INT DEFAULT 1,
  MustInput BOOLEAN NOT NULL DEFAULT 0, Linked TEXT, [Default] TEXT, MinDef DOUBLE DEFAULT 0, MaxDef DOUBLE DEFAULT 0,
  MinDefInclude BOOLEAN NOT NULL DEFAULT 0, MaxDefInclude BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Tab_Controls_PosVer01 (ControlName TEXT, GrpIndex INT DEFAULT 0, Format TEXT, Type INT DEFAULT 1,
  MustInput BOOLEAN NOT NULL DEFAULT 0, Linked TEXT, [Default] TEXT, MinDef DOUBLE DEFAULT 0, MaxDef DOUBLE DEFAULT 0,
  MinDefInclude BOOLEAN NOT NULL DEFAULT 0, MaxDefInclude BOOLEAN NOT NULL DEFAULT 0);

UPDATE MELLENIA_Tab_Module SET TabLabels='Tab_Labels_' || ModulIndex WHERE ModulIndex IN ('Dialog01', 'Dialog03', 'Dialog05', 'Dialog06', 'PosVer01');
UPDATE MELLENIA_Tab_Module SET TabControls='Tab_Controls_' || ModulIndex WHERE ModulIndex IN ('Dialog03', 'Dialog06', 'PosVer01');
UPDATE MELLENIA_Tab_Module SET TabControls='Tab_Controls_Dialog03' WHERE ModulIndex='Dialog05';

-- The project list button has no handler: the menu item "project list" opens this dialog itself.
INSERT INTO Tab_Labels_Dialog01 (ControlName, TextIndex, Visible) VALUES
  ('btn_ProjektNeu', 'PrjNeu', 1), ('btn_ProjektOeffnen', 'PrjOeffnen', 1), ('btn_ProjektListe', 'PrjListe', 0),
  ('btn_ProjektEnde', 'PrjEnde', 1);
-- Save-as keeps the module, so its module choice is hidden.
INSERT INTO Tab_Labels_Dialog03 (ControlName, TextIndex) VALUES ('lab_PositionBezeichnung', 'PosName'),
  ('lab_PositionBeschreibung', 'PosBeschreibung'), ('lab_ModulName', 'PosModul'), ('btn_OK', 'DlgOK'), ('btn_Cancel', 'DlgAbbrechen');
INSERT INTO Tab_Labels_Dialog05 (ControlName, TextIndex, Visible) VALUES ('lab_PositionBezeichnung', 'PosName', 1),
  ('lab_PositionBeschreibung', 'PosBeschreibung', 1), ('lab_ModulName', 'PosModul', 0), ('btn_OK', 'DlgOK', 1),
  ('btn_Cancel', 'DlgAbbrechen', 1);
INSERT INTO Tab_Labels_Dialog06 (ControlName, TextIndex) VALUES ('lab_t11head', 'SbName'), ('lab_t12head', 'SbTel'),
  ('lab_t13head', 'SbFax'), ('btn_OK', 'DlgOK'), ('btn_Cancel', 'DlgAbbrechen');
INSERT INTO Tab_Labels_PosVer01 (ControlName, TextIndex) VALUES ('lab_CurPosName', 'PosName'),
  ('lab_CurPosBeschreibung', 'PosBeschreibung'), ('lab_CurPosStatusBerechnung', 'PosStatusBerechnung'),
  ('lab_CurPosStatusNachweise', 'PosStatusNachweis'), ('lab_CurPosErgebnisse', 'PosErgebnis');
-- A position needs a name: an empty one keeps the OK button of Dialog03/05 disabled (error 3).
INSERT INTO Tab_Controls_Dialog03 (ControlName, MustInput) VALUES ('txt_PositionBezeichnung', 1), ('txt_PositionBeschreibung', 0);
INSERT INTO Tab_Controls_Dialog06 (ControlName) VALUES ('txt_Name'), ('txt_Tel'), ('txt_Fax');
INSERT INTO Tab_Controls_PosVer01 (ControlName) VALUES ('txt_CurPosName'), ('txt_CurPosBeschreibung'), ('txt_CurPosStatusBerechnung'),
  ('txt_CurPosStatusNachweise'), ('txt_CurPosErgebnisse');

INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('PrjNeu', 'Neues Projekt anlegen...', 'Create a new project...', 'Crea un nuovo progetto...', 'Créer un nouveau projet...'),
  ('PrjOeffnen', 'Projekt öffnen...', 'Open a project...', 'Apri un progetto...', 'Ouvrir un projet...'),
  ('PrjListe', 'Projektliste', 'Project list', 'Elenco progetti', 'Liste des projets'),
  ('PrjEnde', 'Programm beenden', 'Exit the program', 'Esci dal programma', 'Quitter le programme'),
  ('PosName', 'Positionsname', 'Position name', 'Nome della posizione', 'Nom de la position'),
  ('PosBeschreibung', 'Beschreibung', 'Description', 'Descrizione', 'Description'),
  ('PosModul', 'Berechnungsmodul', 'Calculation module', 'Modulo di calcolo', 'Module de calcul'),
  ('PosStatusBerechnung', 'Status Berechnung', 'Calculation status', 'Stato del calcolo', 'État du calcul'),
  ('PosStatusNachweis', 'Status Nachweise', 'Verification status', 'Stato delle verifiche', 'État des vérifications'),
  ('PosErgebnis', 'Ergebnis', 'Result', 'Risultato', 'Résultat'),
  ('SbName', 'Name', 'Name', 'Nome', 'Nom'),
  ('SbTel', 'Telefon', 'Phone', 'Telefono', 'Téléphone'),
  ('SbFax', 'Fax', 'Fax', 'Fax', 'Fax'),
  ('DlgOK', 'OK', 'OK', 'OK', 'OK'),
  ('DlgAbbrechen', 'Abbrechen', 'Cancel', 'Annulla', 'Annuler');
