-- struc_db: the rows Sub MAIN needs before the main window opens.
INSERT INTO Tab_ProgrammParameter (Parameter, Wert) VALUES
  ('SpracheEingabe', 'D'), ('SpracheEingabeID', '0'), ('SpracheAusgabe', 'D'), ('SpracheAusgabeID', '0');

-- The active norm; Kennung is also the text of its norm menu item.
INSERT INTO Tab_Code (Kennung, Code, DB_Name, DB_NameLastannahmen, TabEinwirkungen) VALUES
  ('DIN 1052:2008', 1, 'Norm_DIN1052_2008', 'Lastannahmen_DIN1055', 'Tab_Einwirkungen');

-- Language columns of the fastener head forms (each is a column of VM Tab_Kopfform).
INSERT INTO Tab_SprachMatrix (Kennung) VALUES ('D'), ('GB'), ('I'), ('F');

-- Dialog rows stay inactive so that they are not offered as calculation modules.
INSERT INTO MELLENIA_Tab_Module (ModulIndex, TextIndex, Lev1Key, Aktiv, Visible, TabControls, TabLabels, PrintKey) VALUES
  ('PosVer01', NULL, NULL, 0, 0, NULL, NULL, NULL),
  ('Dialog01', 'Dialog01', NULL, 0, 0, NULL, NULL, NULL);

-- The 16 load groups of the load-group context menu; all groups may act together (1).
INSERT INTO Tab_LoadGrp (GrpID, LGrpBed, MatrixLine, D, GB, I, F) VALUES
  (0, 0, '1111111111111111', 'Lastgruppe 00', 'Load group 00', 'Gruppo di carico 00', 'Groupe de charges 00'),
  (1, 0, '1111111111111111', 'Lastgruppe 01', 'Load group 01', 'Gruppo di carico 01', 'Groupe de charges 01'),
  (2, 0, '1111111111111111', 'Lastgruppe 02', 'Load group 02', 'Gruppo di carico 02', 'Groupe de charges 02'),
  (3, 0, '1111111111111111', 'Lastgruppe 03', 'Load group 03', 'Gruppo di carico 03', 'Groupe de charges 03'),
  (4, 0, '1111111111111111', 'Lastgruppe 04', 'Load group 04', 'Gruppo di carico 04', 'Groupe de charges 04'),
  (5, 0, '1111111111111111', 'Lastgruppe 05', 'Load group 05', 'Gruppo di carico 05', 'Groupe de charges 05'),
  (6, 0, '1111111111111111', 'Lastgruppe 06', 'Load group 06', 'Gruppo di carico 06', 'Groupe de charges 06'),
  (7, 0, '1111111111111111', 'Lastgruppe 07', 'Load group 07', 'Gruppo di carico 07', 'Groupe de charges 07'),
  (8, 0, '1111111111111111', 'Lastgruppe 08', 'Load group 08', 'Gruppo di carico 08', 'Groupe de charges 08'),
  (9, 0, '1111111111111111', 'Lastgruppe 09', 'Load group 09', 'Gruppo di carico 09', 'Groupe de charges 09'),
  (10, 0, '1111111111111111', 'Lastgruppe 10', 'Load group 10', 'Gruppo di carico 10', 'Groupe de charges 10'),
  (11, 0, '1111111111111111', 'Lastgruppe 11', 'Load group 11', 'Gruppo di carico 11', 'Groupe de charges 11'),
  (12, 0, '1111111111111111', 'Lastgruppe 12', 'Load group 12', 'Gruppo di carico 12', 'Groupe de charges 12'),
  (13, 0, '1111111111111111', 'Lastgruppe 13', 'Load group 13', 'Gruppo di carico 13', 'Groupe de charges 13'),
  (14, 0, '1111111111111111', 'Lastgruppe 14', 'Load group 14', 'Gruppo di carico 14', 'Groupe de charges 14'),
  (15, 0, '1111111111111111', 'Lastgruppe 15', 'Load group 15', 'Gruppo di carico 15', 'Groupe de charges 15');

-- File dialogs for new, open and save-as (extension without the dot).
INSERT INTO Tab_StandarddialogMELLENIA (DialogIndex, TextIndexTitel, TextIndexDateiTyp, Extension) VALUES
  ('ProjectNew', 'DlgProjectNew', 'DlgProjectFiles', 'pbdb'),
  ('ProjectOpen', 'DlgProjectOpen', 'DlgProjectFiles', 'pbdb'),
  ('ProjectSaveAs', 'DlgProjectSaveAs', 'DlgProjectFiles', 'pbdb');

INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('Dialog01', 'Projektverwaltung', 'Project management', 'Gestione progetti', 'Gestion de projets'),
  ('DlgProjectNew', 'Neues Projekt anlegen', 'Create new project', 'Crea nuovo progetto', 'Créer un nouveau projet'),
  ('DlgProjectOpen', 'Projekt öffnen', 'Open project', 'Apri progetto', 'Ouvrir un projet'),
  ('DlgProjectSaveAs', 'Projekt speichern unter', 'Save project as', 'Salva progetto con nome', 'Enregistrer le projet sous'),
  ('DlgProjectFiles', 'Projektdateien', 'Project files', 'File di progetto', 'Fichiers de projet');
