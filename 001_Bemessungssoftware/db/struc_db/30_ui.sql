-- struc_db: the user interface at start-up: menu texts, the module tree, the module rows, the actions
-- (load-duration context menu) and the input error hints.

-- Main menu. MenuItem is the item's designer text; Aktiv=0 hides an item. The norm items must carry
-- the Tab_Code.Kennung of their norm; MELLENIA offers DIN 1052:2008 only, the other norm items stay hidden.
INSERT INTO MELLENIA_Tab_MenuLanguage (MenuItem, D, GB, I, F, Aktiv, Enabled, Checked) VALUES
  ('MenuItem_0100', '&Projekt', '&Project', '&Progetto', '&Projet', 1, 1, 0),
  ('MenuItem_0101', '&Neu', '&New', '&Nuovo', '&Nouveau', 1, 1, 0),
  ('MenuItem_0102', '&Öffnen...', '&Open...', '&Apri...', '&Ouvrir...', 1, 1, 0),
  ('MenuItem_0103', '&Speichern', '&Save', '&Salva', '&Enregistrer', 1, 1, 0),
  ('MenuItem_0104', 'Speichern &unter...', 'Save &as...', 'Salva &con nome...', 'Enregistrer &sous...', 1, 1, 0),
  ('MenuItem_0105', 'Projekt&liste', 'Project &list', '&Elenco progetti', '&Liste des projets', 1, 1, 0),
  ('MenuItem_0106', '&Beenden', 'E&xit', '&Esci', '&Quitter', 1, 1, 0),
  ('MenuItem_0100_A', '-', '-', '-', '-', 0, 0, 0),
  ('MenuItem_0200', 'P&osition', 'P&osition', 'P&osizione', 'P&osition', 1, 1, 0),
  ('MenuItem_0201', '&Neu...', '&New...', '&Nuova...', '&Nouvelle...', 1, 1, 0),
  ('MenuItem_0202', '&Öffnen', '&Open', '&Apri', '&Ouvrir', 1, 1, 0),
  ('MenuItem_0203', '&Speichern', '&Save', '&Salva', '&Enregistrer', 1, 1, 0),
  ('MenuItem_0204', 'Speichern &unter...', 'Save &as...', 'Salva &con nome...', 'Enregistrer &sous...', 1, 1, 0),
  ('MenuItem_0205', '&Löschen', '&Delete', '&Elimina', '&Supprimer', 1, 1, 0),
  ('MenuItem_0206', '&Umbenennen', '&Rename', '&Rinomina', '&Renommer', 1, 1, 0),
  ('MenuItem_0207', 'S&chließen', '&Close', '&Chiudi', '&Fermer', 1, 1, 0),
  ('MenuItem_0200_A', '-', '-', '-', '-', 0, 0, 0),
  ('MenuItem_0300', '&Bearbeiter', '&Engineer', 'P&rogettista', '&Ingénieur', 1, 1, 0),
  ('MenuItem_0301', '&Sachbearbeiter...', '&Engineer''s details...', '&Dati del progettista...', '&Coordonnées de l''ingénieur...', 1, 1, 0),
  ('MenuItem_0400', '&Drucken', 'P&rint', '&Stampa', '&Imprimer', 1, 1, 0),
  ('MenuItem_0401', '&Drucken...', '&Print...', '&Stampa...', '&Imprimer...', 1, 0, 0),
  ('MenuItem_0402', 'Druck&vorschau / Export...', 'Print pre&view / export...', '&Anteprima di stampa / esporta...', '&Aperçu / exporter...', 1, 0, 0),
  ('MenuItem_0500', '&Einstellungen', '&Settings', '&Impostazioni', 'P&aramètres', 1, 1, 0),
  ('MenuItem_0501', '&Sprache', '&Language', '&Lingua', '&Langue', 1, 1, 0),
  ('MenuItem_050101', '&Eingabe', '&Input', '&Immissione', '&Saisie', 1, 1, 0),
  ('MenuItem_05010101', 'Deutsch', 'German', 'Tedesco', 'Allemand', 1, 1, 0),
  ('MenuItem_05010102', 'Englisch', 'English', 'Inglese', 'Anglais', 1, 1, 0),
  ('MenuItem_05010103', 'Italienisch', 'Italian', 'Italiano', 'Italien', 1, 1, 0),
  ('MenuItem_05010104', 'Französisch', 'French', 'Francese', 'Français', 1, 1, 0),
  ('MenuItem_050102', '&Ausgabe', '&Output', '&Stampa', 'S&ortie', 1, 1, 0),
  ('MenuItem_05010201', 'Deutsch', 'German', 'Tedesco', 'Allemand', 1, 1, 0),
  ('MenuItem_05010202', 'Englisch', 'English', 'Inglese', 'Anglais', 1, 1, 0),
  ('MenuItem_05010203', 'Italienisch', 'Italian', 'Italiano', 'Italien', 1, 1, 0),
  ('MenuItem_05010204', 'Französisch', 'French', 'Francese', 'Français', 1, 1, 0),
  ('MenuItem_0502', '&Norm', 'S&tandard', '&Norma', '&Norme', 1, 1, 0),
  ('MenuItem_050201', 'DIN 1052:2008', 'DIN 1052:2008', 'DIN 1052:2008', 'DIN 1052:2008', 1, 1, 0),
  ('MenuItem_050202', NULL, NULL, NULL, NULL, 0, 0, 0),
  ('MenuItem_050203', NULL, NULL, NULL, NULL, 0, 0, 0),
  ('MenuItem_05020301', NULL, NULL, NULL, NULL, 0, 0, 0),
  ('MenuItem_05020302', NULL, NULL, NULL, NULL, 0, 0, 0),
  ('MenuItem_0600', '&Hilfe', '&Help', '&Aiuto', '&Aide', 1, 1, 0),
  ('MenuItem_0601', 'Nach Programm-&Update suchen...', 'Check for program &update...', 'Cerca &aggiornamenti...', 'Rechercher une &mise à jour...', 1, 1, 0);

-- Context menu of the module tree (MenuItem04 has no handler and stays hidden).
INSERT INTO Tab_ContextMenuLanguage (MenuID, MenuItem, D, GB, I, F, Aktiv, Enabled, Checked) VALUES
  ('Structure', 'MenuItem01', 'Neue Position', 'New position', 'Nuova posizione', 'Nouvelle position', 1, 1, 0),
  ('Structure', 'MenuItem02', 'Position öffnen', 'Open position', 'Apri posizione', 'Ouvrir la position', 1, 1, 0),
  ('Structure', 'MenuItem03', 'Position löschen', 'Delete position', 'Elimina posizione', 'Supprimer la position', 1, 1, 0),
  ('Structure', 'MenuItem04', '-', '-', '-', '-', 0, 0, 0);

-- The module tree: level 1 groups, then the MELLENIA modules below them. A module's TextIndex is
-- its tree text and form title; PrintKey names its Tab_TextCodeForOutput template; TabLabels and
-- TabControls name its labels and controls tables. Dialog rows stay inactive (no tree node, not
-- offered as a module by the new-position dialog).
INSERT INTO Tab_MainStructure (Lev1Key, TextIndex, Aktiv, Visible) VALUES
  ('Grp01', 'Grp01', 1, 1),
  ('Grp02', 'Grp02', 1, 1),
  ('Grp03', 'Grp03', 1, 1),
  ('Grp04', 'Grp04', 1, 1);

INSERT INTO MELLENIA_Tab_Module (ModulIndex, TextIndex, Lev1Key, Aktiv, Visible, TabControls, TabLabels, PrintKey) VALUES
  ('Modul01', 'Modul01', 'Grp01', 1, 1, 'Tab_Controls_Modul01', 'Tab_Labels_Modul01', 'M01-D-DIN1052-08'),
  ('Modul03', 'Modul03', 'Grp02', 1, 1, 'Tab_Controls_Modul03', 'Tab_Labels_Modul03', 'M03-D-DIN1052-08'),
  ('Modul06', 'Modul06', 'Grp02', 1, 1, 'Tab_Controls_Modul06', 'Tab_Labels_Modul06', 'M06-D-DIN1052-08'),
  ('Modul07', 'Modul07', 'Grp02', 1, 1, 'Tab_Controls_Modul07', 'Tab_Labels_Modul07', 'M07-D-DIN1052-08'),
  ('Modul08', 'Modul08', 'Grp03', 1, 1, 'Tab_Controls_Modul08', 'Tab_Labels_Modul08', 'M08-D-DIN1052-08'),
  ('Modul10', 'Modul10', 'Grp03', 1, 1, 'Tab_Controls_Modul10', 'Tab_Labels_Modul10', 'M10-D-DIN1052-08'),
  ('Modul12', 'Modul12', 'Grp03', 1, 1, 'Tab_Controls_Modul12', 'Tab_Labels_Modul12', 'M12-D-DIN1052-08'),
  ('Modul13', 'Modul13', 'Grp03', 1, 1, 'Tab_Controls_Modul13', 'Tab_Labels_Modul13', 'M13-D-DIN1052-08'),
  ('Modul14', 'Modul14', 'Grp03', 1, 1, 'Tab_Controls_Modul14', 'Tab_Labels_Modul14', 'M14-D-DIN1052-08'),
  ('eks001', 'eks001', 'Grp04', 1, 1, 'Tab_Controls_eks001', 'Tab_Labels_eks001', NULL),
  ('Dialog03', 'Dialog03', NULL, 0, 0, NULL, NULL, NULL),
  ('Dialog05', 'Dialog05', NULL, 0, 0, NULL, NULL, NULL),
  ('Dialog06', 'Dialog06', NULL, 0, 0, NULL, NULL, NULL);

INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('Grp01', 'Dach', 'Roof', 'Tetto', 'Toiture'),
  ('Grp02', 'Verbindungen', 'Connections', 'Collegamenti', 'Assemblages'),
  ('Grp03', 'Verstärkungen', 'Reinforcements', 'Rinforzi', 'Renforcements'),
  ('Grp04', 'Statik', 'Structural analysis', 'Statica', 'Statique'),
  ('Modul01', 'Befestigung von Aufsparrendämmungen', 'Fastening of on-rafter insulation', 'Fissaggio di isolamenti sopra i travetti', 'Fixation d''isolants sur chevrons'),
  ('Modul03', 'Schraubenverbindung Holz-Holz / Stahl-Holz', 'Screwed connection timber-timber / steel-timber', 'Collegamento a viti legno-legno / acciaio-legno', 'Assemblage vissé bois-bois / acier-bois'),
  ('Modul06', 'Haupt-/Nebenträgeranschluss', 'Main beam / secondary beam connection', 'Collegamento trave principale / secondaria', 'Assemblage poutre principale / solive'),
  ('Modul07', 'Schraubenverbindung auf Zug und Abscheren', 'Screwed connection in tension and shear', 'Collegamento a viti a trazione e taglio', 'Assemblage vissé en traction et cisaillement'),
  ('Modul08', 'Verstärkung von Ausklinkungen', 'Reinforcement of notched beams', 'Rinforzo di travi intagliate', 'Renforcement des entailles'),
  ('Modul10', 'Querzugverstärkung bei Queranschlüssen', 'Reinforcement of connections loaded perpendicular to the grain', 'Rinforzo a trazione perpendicolare alla fibratura', 'Renforcement en traction transversale'),
  ('Modul12', 'Auflagerverstärkung (Querdruck)', 'Support reinforcement (compression perpendicular to the grain)', 'Rinforzo dell''appoggio (compressione perpendicolare)', 'Renforcement d''appui (compression transversale)'),
  ('Modul13', 'Trägerverstärkung durch aufgeschraubte Lage', 'Beam strengthening by a screwed second layer', 'Rinforzo della trave con strato avvitato', 'Renforcement de poutre par couche vissée'),
  ('Modul14', 'Seitliche Trägerverstärkung', 'Lateral beam reinforcement', 'Rinforzo laterale della trave', 'Renforcement latéral de poutre'),
  ('eks001', 'Einfeld- und Durchlaufträger', 'Single-span and continuous beam', 'Trave semplice e continua', 'Poutre sur deux appuis et continue'),
  ('Dialog03', 'Neue Position', 'New position', 'Nuova posizione', 'Nouvelle position'),
  ('Dialog05', 'Position speichern unter', 'Save position as', 'Salva posizione con nome', 'Enregistrer la position sous'),
  ('Dialog06', 'Sachbearbeiter', 'Engineer', 'Progettista', 'Ingénieur');

-- Actions of the load-duration context menu (DIN 1055-100 Tab. A.2 combination factors psi0, psi1, psi2;
-- load-duration class LED per DIN 1052:2008 Tab. 4: 1 permanent, 2 long-term, 3 medium-term, 4 short-term,
-- 5 very short). EinwirkungID names the context-menu item MenuItem<ID as 4 digits>.
INSERT INTO Tab_Einwirkungen (EinwirkungID, LED, xi0, xi1, xi2, TextID) VALUES
  (201, 1, 1.0, 1.0, 1.0, 'Einw0201'),
  (301, 3, 0.7, 0.5, 0.3, 'Einw0301'),
  (302, 3, 0.7, 0.5, 0.3, 'Einw0302'),
  (303, 4, 0.7, 0.7, 0.6, 'Einw0303'),
  (304, 4, 0.7, 0.7, 0.6, 'Einw0304'),
  (305, 2, 1.0, 0.9, 0.8, 'Einw0305'),
  (306, 4, 0.7, 0.7, 0.6, 'Einw0306'),
  (307, 4, 0.7, 0.5, 0.3, 'Einw0307'),
  (308, 4, 0.0, 0.0, 0.0, 'Einw0308'),
  (309, 4, 0.7, 0.5, 0.3, 'Einw0309'),
  (310, 1, 1.0, 1.0, 1.0, 'Einw0310'),
  (311, 4, 0.6, 0.5, 0.0, 'Einw0311'),
  (312, 4, 0.8, 0.7, 0.5, 'Einw0312'),
  (401, 4, 0.5, 0.2, 0.0, 'Einw0401'),
  (501, 4, 0.6, 0.5, 0.0, 'Einw0501'),
  (601, 3, 0.7, 0.5, 0.2, 'Einw0601'),
  (602, 5, 1.0, 1.0, 1.0, 'Einw0602');

INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('Einw0201', 'Eigenlast', 'Self-weight', 'Peso proprio', 'Poids propre'),
  ('Einw0301', 'Nutzlast Kat. A: Wohnräume', 'Imposed load cat. A: residential', 'Carico d''esercizio cat. A: abitazioni', 'Charge d''exploitation cat. A : habitation'),
  ('Einw0302', 'Nutzlast Kat. B: Büros', 'Imposed load cat. B: offices', 'Carico d''esercizio cat. B: uffici', 'Charge d''exploitation cat. B : bureaux'),
  ('Einw0303', 'Nutzlast Kat. C: Versammlungsräume', 'Imposed load cat. C: assembly areas', 'Carico d''esercizio cat. C: locali di riunione', 'Charge d''exploitation cat. C : lieux de réunion'),
  ('Einw0304', 'Nutzlast Kat. D: Verkaufsräume', 'Imposed load cat. D: shopping areas', 'Carico d''esercizio cat. D: locali commerciali', 'Charge d''exploitation cat. D : commerces'),
  ('Einw0305', 'Nutzlast Kat. E: Lager', 'Imposed load cat. E: storage', 'Carico d''esercizio cat. E: magazzini', 'Charge d''exploitation cat. E : stockage'),
  ('Einw0306', 'Verkehrslast Kat. F: Fahrzeuge bis 30 kN', 'Traffic load cat. F: vehicles up to 30 kN', 'Carico cat. F: veicoli fino a 30 kN', 'Charge cat. F : véhicules jusqu''à 30 kN'),
  ('Einw0307', 'Verkehrslast Kat. G: Fahrzeuge 30 bis 160 kN', 'Traffic load cat. G: vehicles 30 to 160 kN', 'Carico cat. G: veicoli da 30 a 160 kN', 'Charge cat. G : véhicules de 30 à 160 kN'),
  ('Einw0308', 'Nutzlast Kat. H: Dächer', 'Imposed load cat. H: roofs', 'Carico d''esercizio cat. H: coperture', 'Charge d''exploitation cat. H : toitures'),
  ('Einw0309', 'Horizontale Nutzlast', 'Horizontal imposed load', 'Carico d''esercizio orizzontale', 'Charge d''exploitation horizontale'),
  ('Einw0310', 'Baugrundsetzungen', 'Settlements of the subsoil', 'Cedimenti del terreno', 'Tassements du sol'),
  ('Einw0311', 'Temperatur', 'Temperature', 'Temperatura', 'Température'),
  ('Einw0312', 'Sonstige Einwirkung', 'Other action', 'Altra azione', 'Autre action'),
  ('Einw0401', 'Schnee (bis NN + 1000 m)', 'Snow (up to 1000 m above sea level)', 'Neve (fino a 1000 m s.l.m.)', 'Neige (jusqu''à 1000 m d''altitude)'),
  ('Einw0501', 'Wind', 'Wind', 'Vento', 'Vent'),
  ('Einw0601', 'Schnee (über NN + 1000 m)', 'Snow (above 1000 m above sea level)', 'Neve (oltre 1000 m s.l.m.)', 'Neige (au-dessus de 1000 m d''altitude)'),
  ('Einw0602', 'Außergewöhnliche Einwirkung', 'Accidental action', 'Azione eccezionale', 'Action accidentelle'),
  ('optLED1', 'ständig', 'permanent', 'permanente', 'permanente'),
  ('optLED2', 'lang', 'long-term', 'lunga durata', 'long terme'),
  ('optLED3', 'mittel', 'medium-term', 'media durata', 'moyen terme'),
  ('optLED4', 'kurz', 'short-term', 'breve durata', 'court terme'),
  ('optLED5', 'sehr kurz', 'very short', 'istantaneo', 'instantanée');

-- Input error hints shown beside a text box (ErrorNr of MyTextBox). 1-3 are the general checks (0, no error,
-- has no row: its hint is empty; frm_Modul_St01 lists TextIndex<=3 behind a leading "|" as the TabCells' hints
-- 0-3); 2 gets the allowed range appended by the program. The others are set by the module forms named.
INSERT INTO Tab_ErrProvider (TextIndex, D, GB, I, F) VALUES
  (1, 'Bitte eine Zahl eingeben.', 'Please enter a number.', 'Inserire un numero.', 'Veuillez saisir un nombre.'),
  (2, 'Der Wert liegt außerhalb des zulässigen Bereichs', 'The value is outside the permitted range', 'Il valore è fuori dal campo ammesso', 'La valeur est hors de la plage admise'),
  (3, 'Eingabe erforderlich.', 'Input required.', 'Immissione obbligatoria.', 'Saisie obligatoire.'),
  (4, 'Bitte einen Namen eingeben.', 'Please enter a name.', 'Inserire un nome.', 'Veuillez saisir un nom.'),
  (101, 'Über NN + 1500 m bitte die Schneelast eingeben.', 'Above 1500 m please enter the snow load.', 'Oltre 1500 m inserire il carico neve.', 'Au-dessus de 1500 m, veuillez saisir la charge de neige.'),
  (301, 'V_d und N_d dürfen nicht beide null sein.', 'V_d and N_d must not both be zero.', 'V_d e N_d non possono essere entrambi nulli.', 'V_d et N_d ne doivent pas être nuls tous les deux.'),
  (302, 'Für diesen Werkstoff muss t1 mindestens 0,8 cm sein.', 'For this material t1 must be at least 0.8 cm.', 'Per questo materiale t1 deve essere almeno 0,8 cm.', 'Pour ce matériau, t1 doit être d''au moins 0,8 cm.'),
  (303, 'Für diesen Werkstoff darf t1 höchstens 1,0 cm sein.', 'For this material t1 must not exceed 1.0 cm.', 'Per questo materiale t1 non può superare 1,0 cm.', 'Pour ce matériau, t1 ne doit pas dépasser 1,0 cm.'),
  (801, 'h_e muss mindestens 0,3 · h sein.', 'h_e must be at least 0.3 · h.', 'h_e deve essere almeno 0,3 · h.', 'h_e doit être d''au moins 0,3 · h.'),
  (802, 'h_e muss kleiner als h sein.', 'h_e must be less than h.', 'h_e deve essere minore di h.', 'h_e doit être inférieur à h.'),
  (1001, 'h1 muss kleiner als h sein.', 'h1 must be less than h.', 'h1 deve essere minore di h.', 'h1 doit être inférieur à h.'),
  (1002, 'h1 + (n - 1) · a1 muss kleiner als h sein.', 'h1 + (n - 1) · a1 must be less than h.', 'h1 + (n - 1) · a1 deve essere minore di h.', 'h1 + (n - 1) · a1 doit être inférieur à h.'),
  (1004, 'h - h1 muss kleiner als 0,7 · h sein.', 'h - h1 must be less than 0.7 · h.', 'h - h1 deve essere minore di 0,7 · h.', 'h - h1 doit être inférieur à 0,7 · h.'),
  (1005, 't_VM darf nicht größer als b sein.', 't_VM must not exceed b.', 't_VM non può superare b.', 't_VM ne doit pas dépasser b.');
