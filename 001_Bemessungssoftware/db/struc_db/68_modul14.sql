-- struc_db: Modul14 (frm_Modul14, lateral reinforcement of a single-span beam by a timber or steel member
-- screwed to its side; the screws carry the reinforcement's share of the load).
-- Controls: the text boxes with the project columns they are saved in (Linked; a position is read back in
-- Linked order: the reinforcement's material option comes first because switching it resets the
-- reinforcement's inputs, each material before its strength class, the screw arrangement before the angle
-- and the predrilling box it sets, and the four screw boxes come last in T50: every other box empties
-- them). GrpIndex is the input panel P01..P05. Bauteil 1 (txt_b1/h1) is the beam, Bauteil 2 (txt_b2/h2)
-- the timber reinforcement, txt_bStahl/hStahl a flat steel; lengths in cm, span in m, loads in kN/m (the
-- form turns them into cm and kN/cm); Mat/FKL hold the list index of their combo box (Modul14-1/-2:
-- 0 softwood, 1 glulam; C24 is the sixth softwood class), txt_SelProfilStahl the index of the channel in
-- the norm table Tab_StahlbauProfile (group 11: U 80 .. U 240), the option boxes the name of the checked
-- option, txt_vorgebohrt 1 for predrilled. The catalogue holds screws only (group 5), so the other fastener
-- groups of grp31 are hidden; txt_gRest is read by nothing and hidden.
CREATE TABLE Tab_Labels_Modul14 (ControlName TEXT, TextIndex TEXT, Visible BOOLEAN NOT NULL DEFAULT 1,
  Enable BOOLEAN NOT NULL DEFAULT 1, Font TEXT DEFAULT 'Microsoft Sans Serif', Size DOUBLE DEFAULT 8.25,
  Bold BOOLEAN NOT NULL DEFAULT 0, Italic BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Tab_Controls_Modul14 (ControlName TEXT, GrpIndex INT, Format TEXT, Type INT, MustInput BOOLEAN NOT NULL DEFAULT 0,
  Linked TEXT, [Default] TEXT, MinDef DOUBLE DEFAULT 0, MaxDef DOUBLE DEFAULT 0,
  MinDefInclude BOOLEAN NOT NULL DEFAULT 0, MaxDefInclude BOOLEAN NOT NULL DEFAULT 0);
INSERT INTO Tab_Controls_Modul14 (ControlName, GrpIndex, Format, Type, MustInput, Linked, [Default], MinDef, MaxDef, MinDefInclude, MaxDefInclude) VALUES
  ('txt_MatBauteil1', 1, NULL, 2, 1, 'T10-01', '0', 0, 0, 0, 0),
  ('txt_FKLBauteil1', 1, NULL, 2, 1, 'T10-02', '5', 0, 0, 0, 0),
  ('txt_b1', 1, '0.0', 0, 1, 'T10-03', '10', 0, 60, 0, 1),
  ('txt_h1', 1, '0.0', 0, 1, 'T10-04', '24', 0, 200, 0, 1),
  ('txt_LSys', 1, '0.00', 0, 1, 'T10-05', '4.5', 0, 20, 0, 1),
  ('txt_MatVerstaerkung', 2, NULL, 2, 1, 'T10-06', 'opt22A', 0, 0, 0, 0),
  ('txt_VarStahlQuerschnitt', 2, NULL, 2, 1, 'T10-07', 'opt23A', 0, 0, 0, 0),
  ('txt_nVerstaerkung', 2, NULL, 2, 1, 'T10-08', 'opt21A', 0, 0, 0, 0),
  ('txt_MatBauteil2', 2, NULL, 2, 0, 'T10-09', '0', 0, 0, 0, 0),
  ('txt_FKLBauteil2', 2, NULL, 2, 0, 'T10-10', '5', 0, 0, 0, 0),
  ('txt_b2', 2, '0.0', 0, 1, 'T10-11', '8', 0, 60, 0, 1),
  ('txt_h2', 2, '0.0', 0, 1, 'T10-12', '24', 0, 200, 0, 1),
  ('txt_StahlGuete', 2, NULL, 2, 0, 'T10-13', 'opt24A', 0, 0, 0, 0),
  ('txt_SelProfilStahl', 2, NULL, 2, 0, 'T10-14', NULL, 0, 0, 0, 0),
  ('txt_bStahl', 2, '0.00', 0, 0, 'T10-15', NULL, 0, 10, 0, 1),
  ('txt_hStahl', 2, '0.00', 0, 0, 'T10-16', NULL, 0, 100, 0, 1),
  ('txt_VM', 3, NULL, 2, 1, 'T10-17', 'opt31E', 0, 0, 0, 0),
  ('txt_VMAnordnung', 3, NULL, 2, 1, 'T10-18', 'opt32B', 0, 0, 0, 0),
  ('txt_ALFA_Sr_GRAD', 3, '0.0', 0, 1, 'T10-19', '45', 0, 90, 0, 1),
  ('txt_vorgebohrt', 3, NULL, 2, 0, 'T10-20', '0', 0, 0, 0, 0),
  ('txt_sVM', 3, '0.0', 0, 0, 'T10-21', '0', 0, 20, 1, 1),
  ('txt_aGrp1', 3, '0.0', 0, 0, 'T10-22', '0', 0, 1000, 1, 1),
  ('txt_Richtung', 3, NULL, 2, 1, 'T10-23', 'opt33A', 0, 0, 0, 0),
  ('txt_g', 4, '0.00', 0, 1, 'T10-24', '1.5', 0, 100, 1, 1),
  ('txt_q', 4, '0.00', 0, 1, 'T10-25', '2', 0, 100, 1, 1),
  ('txt_LED', 4, NULL, 2, 1, 'T10-26', 'opt_LED3', 0, 0, 0, 0),
  ('txt_NKL', 4, NULL, 2, 1, 'T10-27', 'opt_NKL1', 0, 0, 0, 0),
  ('txt_SrTyp', 5, NULL, 1, 1, 'T50-01', NULL, 0, 0, 0, 0),
  ('txt_Kopfform', 5, NULL, 1, 1, 'T50-02', NULL, 0, 0, 0, 0),
  ('txt_dSr', 5, NULL, 1, 1, 'T50-03', NULL, 0, 0, 0, 0),
  ('txt_lSr', 5, NULL, 1, 1, 'T50-04', NULL, 0, 0, 0, 0);

-- Captions. lab_t41head and lab_t42head also name the load cases g and q of the load-case table; the
-- steel grade's caption is also its name in the result.
INSERT INTO Tab_Labels_Modul14 (ControlName, TextIndex, Visible, Size, Bold) VALUES
  ('btn_P01', 'M14-L-01', 1, 9, 1), ('btn_P02', 'M14-L-02', 1, 9, 1), ('btn_P03', 'M14-L-03', 1, 9, 1),
  ('btn_P04', 'M14-L-04', 1, 9, 1), ('btn_P05', 'M14-L-05', 1, 9, 1), ('btn_P06', 'M14-L-06', 1, 9, 1),
  ('grp11', 'M14-L-07', 1, 9, 1), ('grp12', 'M14-L-08', 1, 9, 1),
  ('lab_MatBauteil1', 'M14-L-09', 1, 8, 0), ('lab_MatBauteil2', 'M14-L-09', 1, 8, 0),
  ('lab_FKLBauteil1', 'M14-L-10', 1, 8, 0), ('lab_FKLBauteil2', 'M14-L-10', 1, 8, 0),
  ('lab_t11head', 'M14-L-11', 1, 8, 0), ('lab_t11symbol', 'M14-L-b', 1, 8.25, 0), ('lab_t11index', 'M14-L-1', 1, 8.25, 0), ('lab_t11unit', 'M14-L-cm', 1, 8.25, 0),
  ('lab_t12head', 'M14-L-12', 1, 8, 0), ('lab_t12symbol', 'M14-L-h', 1, 8.25, 0), ('lab_t12index', 'M14-L-1', 1, 8.25, 0), ('lab_t12unit', 'M14-L-cm', 1, 8.25, 0),
  ('lab_t13head', 'M14-L-13', 1, 8, 0), ('lab_t13symbol', 'M14-L-L', 1, 8.25, 0), ('lab_t13index', 'M14-L-leer', 1, 8.25, 0), ('lab_t13unit', 'M14-L-m', 1, 8.25, 0),
  ('lab_t14head', 'M14-L-leer', 0, 8, 0), ('lab_t14symbol', 'M14-L-leer', 0, 8.25, 0), ('lab_t14index', 'M14-L-leer', 0, 8.25, 0), ('lab_t14unit', 'M14-L-leer', 0, 8.25, 0),
  ('grp21', 'M14-L-14', 1, 9, 1), ('opt21A', 'M14-L-15', 1, 8.25, 0), ('opt21B', 'M14-L-16', 1, 8.25, 0),
  ('grp22', 'M14-L-17', 1, 9, 1), ('opt22A', 'M14-L-18', 1, 8.25, 0), ('opt22B', 'M14-L-19', 1, 8.25, 0),
  ('grp23', 'M14-L-20', 1, 9, 1), ('opt23A', 'M14-L-21', 1, 8.25, 0), ('opt23B', 'M14-L-22', 1, 8.25, 0),
  ('grp24', 'M14-L-23', 1, 9, 1),
  ('lab_t21head', 'M14-L-11', 1, 8, 0), ('lab_t21symbol', 'M14-L-b', 1, 8.25, 0), ('lab_t21index', 'M14-L-2', 1, 8.25, 0), ('lab_t21unit', 'M14-L-cm', 1, 8.25, 0),
  ('lab_t22head', 'M14-L-12', 1, 8, 0), ('lab_t22symbol', 'M14-L-h', 1, 8.25, 0), ('lab_t22index', 'M14-L-2', 1, 8.25, 0), ('lab_t22unit', 'M14-L-cm', 1, 8.25, 0),
  ('grp25', 'M14-L-24', 1, 9, 1), ('opt24A', 'M14-L-25', 1, 8.25, 0), ('opt24B', 'M14-L-26', 1, 8.25, 0),
  ('lab_t26head', 'M14-L-27', 1, 8, 0),
  ('lab_t23head', 'M14-L-28', 1, 8, 0), ('lab_t23symbol', 'M14-L-t', 1, 8.25, 0), ('lab_t23index', 'M14-L-St', 1, 8.25, 0), ('lab_t23unit', 'M14-L-cm', 1, 8.25, 0),
  ('lab_t24head', 'M14-L-12', 1, 8, 0), ('lab_t24symbol', 'M14-L-h', 1, 8.25, 0), ('lab_t24index', 'M14-L-St', 1, 8.25, 0), ('lab_t24unit', 'M14-L-cm', 1, 8.25, 0),
  ('grp31', 'M14-L-29', 1, 9, 1),
  ('opt31A', 'M14-L-leer', 0, 8.25, 0), ('opt31B', 'M14-L-leer', 0, 8.25, 0), ('opt31C', 'M14-L-leer', 0, 8.25, 0),
  ('opt31D', 'M14-L-leer', 0, 8.25, 0), ('opt31E', 'M14-L-30', 1, 8.25, 0), ('opt31F', 'M14-L-leer', 0, 8.25, 0),
  ('grp32', 'M14-L-31', 1, 9, 1), ('opt32A', 'M14-L-32', 1, 8.25, 0), ('opt32B', 'M14-L-33', 1, 8.25, 0), ('opt32C', 'M14-L-34', 1, 8.25, 0),
  ('cbox_31', 'M14-L-35', 1, 8.25, 0),
  ('lab_t32head', 'M14-L-36', 1, 8, 0), ('lab_t32symbol', 'M14-L-s', 1, 8.25, 0), ('lab_t32index', 'M14-L-VM', 1, 8.25, 0), ('lab_t32unit', 'M14-L-cm', 1, 8.25, 0),
  ('grp33', 'M14-L-37', 1, 9, 1),
  ('lab_t31head', 'M14-L-38', 1, 8, 0), ('lab_t31symbol', 'M14-L-a', 1, 8.25, 0), ('lab_t31index', 'M14-L-V', 1, 8.25, 0), ('lab_t31unit', 'M14-L-cm', 1, 8.25, 0),
  ('grp34', 'M14-L-39', 1, 9, 1), ('opt33A', 'M14-L-40', 1, 8.25, 0), ('opt33B', 'M14-L-41', 1, 8.25, 0),
  ('grp_Belastung', 'M14-L-04', 1, 9, 1),
  ('lab_t41head', 'M14-L-42', 1, 8, 0), ('lab_t41symbol', 'M14-L-g', 1, 8.25, 0), ('lab_t41index', 'M14-L-k', 1, 8.25, 0), ('lab_t41unit', 'M14-L-kNm', 1, 8.25, 0),
  ('lab_t42head', 'M14-L-43', 1, 8, 0), ('lab_t42symbol', 'M14-L-q', 1, 8.25, 0), ('lab_t42index', 'M14-L-k', 1, 8.25, 0), ('lab_t42unit', 'M14-L-kNm', 1, 8.25, 0),
  ('lab_t43head', 'M14-L-leer', 0, 8, 0), ('lab_t43symbol', 'M14-L-leer', 0, 8.25, 0), ('lab_t43index', 'M14-L-leer', 0, 8.25, 0), ('lab_t43unit', 'M14-L-leer', 0, 8.25, 0),
  ('txt_gRest', 'M14-L-leer', 0, 8.25, 0),
  ('grp_LED', 'M14-L-44', 1, 9, 1),
  ('opt_LED1', 'optLED1', 1, 8.25, 0), ('opt_LED2', 'optLED2', 1, 8.25, 0), ('opt_LED3', 'optLED3', 1, 8.25, 0),
  ('opt_LED4', 'optLED4', 1, 8.25, 0), ('opt_LED5', 'optLED5', 1, 8.25, 0),
  ('grp_NKL', 'M14-L-45', 1, 9, 1),
  ('opt_NKL1', 'M14-L-NKL1', 1, 8.25, 0), ('opt_NKL2', 'M14-L-NKL2', 1, 8.25, 0), ('opt_NKL3', 'M14-L-NKL3', 1, 8.25, 0),
  ('lab_t51head', 'M14-L-46', 1, 8.25, 0), ('lab_t52head', 'M14-L-47', 1, 8.25, 0),
  ('lab_t53head', 'M14-L-48', 1, 8.25, 0), ('lab_t54head', 'M14-L-49', 1, 8.25, 0);

INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('M14-L-01', 'Träger', 'Beam', 'Trave', 'Poutre'),
  ('M14-L-02', 'Verstärkung', 'Reinforcement', 'Rinforzo', 'Renfort'),
  ('M14-L-03', 'Verschraubung', 'Screwing', 'Avvitatura', 'Vissage'),
  ('M14-L-04', 'Belastung', 'Loading', 'Carichi', 'Charges'),
  ('M14-L-05', 'Schraube', 'Screw', 'Vite', 'Vis'),
  ('M14-L-06', 'Ergebnis', 'Result', 'Risultato', 'Résultat'),
  ('M14-L-07', 'Träger (Bauteil 1)', 'Beam (member 1)', 'Trave (elemento 1)', 'Poutre (élément 1)'),
  ('M14-L-08', 'System', 'System', 'Sistema', 'Système'),
  ('M14-L-09', 'Material:', 'Material:', 'Materiale:', 'Matériau :'),
  ('M14-L-10', 'Festigkeitsklasse:', 'Strength class:', 'Classe di resistenza:', 'Classe de résistance :'),
  ('M14-L-11', 'Breite', 'Width', 'Larghezza', 'Largeur'),
  ('M14-L-12', 'Höhe', 'Depth', 'Altezza', 'Hauteur'),
  ('M14-L-13', 'Stützweite', 'Span', 'Luce', 'Portée'),
  ('M14-L-14', 'Anordnung', 'Arrangement', 'Disposizione', 'Disposition'),
  ('M14-L-15', 'Einseitig', 'One side', 'Su un lato', 'Un côté'),
  ('M14-L-16', 'Beidseitig', 'Both sides', 'Su due lati', 'Deux côtés'),
  ('M14-L-17', 'Material der Verstärkung', 'Reinforcement material', 'Materiale del rinforzo', 'Matériau du renfort'),
  ('M14-L-18', 'Holz', 'Timber', 'Legno', 'Bois'),
  ('M14-L-19', 'Stahl', 'Steel', 'Acciaio', 'Acier'),
  ('M14-L-20', 'Stahlquerschnitt', 'Steel section', 'Sezione in acciaio', 'Section en acier'),
  ('M14-L-21', 'U-Profil', 'Channel', 'Profilo a U', 'Profilé en U'),
  ('M14-L-22', 'Flachstahl', 'Flat bar', 'Piatto', 'Plat'),
  ('M14-L-23', 'Verstärkung aus Holz (Bauteil 2)', 'Timber reinforcement (member 2)', 'Rinforzo in legno (elemento 2)', 'Renfort en bois (élément 2)'),
  ('M14-L-24', 'Verstärkung aus Stahl', 'Steel reinforcement', 'Rinforzo in acciaio', 'Renfort en acier'),
  ('M14-L-25', 'S 235', 'S 235', 'S 235', 'S 235'),
  ('M14-L-26', 'S 355', 'S 355', 'S 355', 'S 355'),
  ('M14-L-27', 'Profil:', 'Section:', 'Profilo:', 'Profilé :'),
  ('M14-L-28', 'Dicke', 'Thickness', 'Spessore', 'Épaisseur'),
  ('M14-L-29', 'Verbindungsmittel', 'Fasteners', 'Mezzi di unione', 'Organes d''assemblage'),
  ('M14-L-30', 'Schrauben', 'Screws', 'Viti', 'Vis'),
  ('M14-L-31', 'Anordnung der Schrauben', 'Screw arrangement', 'Disposizione delle viti', 'Disposition des vis'),
  ('M14-L-32', 'Paarweise gekreuzt, 45°', 'Crossed pairs, 45°', 'A coppie incrociate, 45°', 'Par paires croisées, 45°'),
  ('M14-L-33', 'Einzeln, 45°', 'Single, 45°', 'Singole, 45°', 'Simples, 45°'),
  ('M14-L-34', 'Einzeln, 90°', 'Single, 90°', 'Singole, 90°', 'Simples, 90°'),
  ('M14-L-35', 'vorgebohrt', 'predrilled', 'preforate', 'prépercées'),
  ('M14-L-36', 'Setztiefe', 'Setting depth', 'Profondità di posa', 'Profondeur de pose'),
  ('M14-L-37', 'Verstärkungsstücke', 'Reinforcement pieces', 'Pezzi di rinforzo', 'Pièces de renfort'),
  ('M14-L-38', 'Abstand (0: durchgehend)', 'Spacing (0: continuous)', 'Interasse (0: continuo)', 'Espacement (0 : continu)'),
  ('M14-L-39', 'Einschraubrichtung', 'Screwing direction', 'Direzione di avvitatura', 'Sens de vissage'),
  ('M14-L-40', 'Kopf in der Verstärkung', 'Head in the reinforcement', 'Testa nel rinforzo', 'Tête dans le renfort'),
  ('M14-L-41', 'Kopf im Träger', 'Head in the beam', 'Testa nella trave', 'Tête dans la poutre'),
  ('M14-L-42', 'Ständige Last', 'Permanent load', 'Carico permanente', 'Charge permanente'),
  ('M14-L-43', 'Veränderliche Last', 'Variable load', 'Carico variabile', 'Charge variable'),
  ('M14-L-44', 'Klasse der Lasteinwirkungsdauer (q)', 'Load-duration class (q)', 'Classe di durata del carico (q)', 'Classe de durée de charge (q)'),
  ('M14-L-45', 'Nutzungsklasse', 'Service class', 'Classe di servizio', 'Classe de service'),
  ('M14-L-46', 'Schraubentyp', 'Screw type', 'Tipo di vite', 'Type de vis'),
  ('M14-L-47', 'Kopfform', 'Head form', 'Forma della testa', 'Forme de tête'),
  ('M14-L-48', 'Durchmesser d [mm]', 'Diameter d [mm]', 'Diametro d [mm]', 'Diamètre d [mm]'),
  ('M14-L-49', 'Länge l [mm]', 'Length l [mm]', 'Lunghezza l [mm]', 'Longueur l [mm]'),
  ('M14-L-NKL1', 'NKL 1', 'SC 1', 'CS 1', 'CS 1'),
  ('M14-L-NKL2', 'NKL 2', 'SC 2', 'CS 2', 'CS 2'),
  ('M14-L-NKL3', 'NKL 3', 'SC 3', 'CS 3', 'CS 3'),
  ('M14-L-b', 'b', 'b', 'b', 'b'), ('M14-L-h', 'h', 'h', 'h', 'h'), ('M14-L-t', 't', 't', 't', 't'),
  ('M14-L-s', 's', 's', 's', 's'), ('M14-L-a', 'a', 'a', 'a', 'a'), ('M14-L-g', 'g', 'g', 'g', 'g'),
  ('M14-L-q', 'q', 'q', 'q', 'q'), ('M14-L-L', 'L', 'L', 'L', 'L'), ('M14-L-1', '1', '1', '1', '1'),
  ('M14-L-2', '2', '2', '2', '2'), ('M14-L-St', 'St', 'St', 'St', 'St'), ('M14-L-VM', 'VM', 'VM', 'VM', 'VM'),
  ('M14-L-V', 'V', 'V', 'V', 'V'), ('M14-L-k', 'k', 'k', 'k', 'k'), ('M14-L-leer', '', '', '', ''),
  ('M14-L-cm', 'cm', 'cm', 'cm', 'cm'), ('M14-L-m', 'm', 'm', 'm', 'm'), ('M14-L-kNm', 'kN/m', 'kN/m', 'kN/m', 'kN/m');

-- The arrangement texts set_OutputVariablesM14 names (SrAnordnung).
INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('M14-P-0003', 'einzeln', 'single', 'singole', 'simples'),
  ('M14-P-0004', 'paarweise gekreuzt', 'crossed pairs', 'a coppie incrociate', 'par paires croisées'),
  ('M14-P-0005', 'beidseitig', 'on both sides', 'su due lati', 'des deux côtés');

-- Result template (frm_Modul14.ShowSolutions on screen, the paper print by PrintKey; OUTPUT_GUIDE.md): the
-- values of set_OutputVariablesM14 for the selected screw. Index 1 is the reinforcement (timber or steel),
-- index 2 the beam; R_90d is the capacity of one screw position (a crossed pair counts both screws).
INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('M14-V-0001', 'Eingabewerte', 'Input values', 'Valori di input', 'Données d''entrée'),
  ('M14-V-0002', 'Verstärkung', 'Reinforcement', 'Rinforzo', 'Renfort'),
  ('M14-V-0003', 'Träger', 'Beam', 'Trave', 'Poutre'),
  ('M14-V-0004', 'Festigkeitsklasse', 'Strength class', 'Classe di resistenza', 'Classe de résistance'),
  ('M14-V-0005', 'Stützweite', 'Span', 'Luce', 'Portée'),
  ('M14-V-0006', 'Schrauben', 'Screws', 'Viti', 'Vis'),
  ('M14-V-0007', 'Ständige Last', 'Permanent load', 'Carico permanente', 'Charge permanente'),
  ('M14-V-0008', 'Veränderliche Last', 'Variable load', 'Carico variabile', 'Charge variable'),
  ('M14-V-0009', 'Nutzungsklasse', 'Service class', 'Classe di servizio', 'Classe de service'),
  ('M14-V-0010', 'Ergebnisse', 'Results', 'Risultati', 'Résultats'),
  ('M14-V-0011', 'Lastanteil der Verstärkung', 'Share of the reinforcement', 'Quota del rinforzo', 'Part du renfort'),
  ('M14-V-0012', 'Biegemoment (Verst.; Träger)', 'Moment (reinf.; beam)', 'Momento (rinf.; trave)', 'Moment (renf.; poutre)'),
  ('M14-V-0013', 'Ausnutzung Verstärkung', 'Utilisation reinforcement', 'Utilizzo rinforzo', 'Taux du renfort'),
  ('M14-V-0014', 'Ausnutzung Träger', 'Utilisation beam', 'Utilizzo trave', 'Taux de la poutre'),
  ('M14-V-0015', 'Anschlusslast', 'Load on the connection', 'Carico sul collegamento', 'Charge sur l''assemblage'),
  ('M14-V-0016', 'Tragfähigkeit je Schraubenstelle', 'Capacity per screw position', 'Resistenza per posizione', 'Résistance par position'),
  ('M14-V-0017', 'Schraubenkraft; Ausnutzung', 'Screw force; utilisation', 'Forza nella vite; utilizzo', 'Effort par vis; taux'),
  ('M14-V-0018', 'Durchbiegung', 'Deflection', 'Freccia', 'Flèche');

INSERT INTO Tab_TextCodeForOutput (TextKey, TextCode) VALUES ('M14-D-DIN1052-08', '
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=9,BOLD[/FONT][LDIS]0[/LDIS][FIXLH]1[/FIXLH][TXTID]Modul14[/TXTID] (DIN 1052:2008)[/LINE]
[/PARA]
[PARA][TAB][COL]22/L,9/R,11/R,8/L,22/L,9/R,11/R,8/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M14-V-0001[/TXTID][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M14-V-0002[/TXTID]|b/h =|[VAR]b1[/VAR]/[VAR]h1[/VAR]| cm|[TXTID]M14-V-0003[/TXTID]|b/h =|[VAR]b2[/VAR]/[VAR]h2[/VAR]| cm[/LINE]
[LINE][TXTID]M14-V-0004[/TXTID]||[VAR]FKL1[/VAR]||[TXTID]M14-V-0004[/TXTID]||[VAR]FKL2[/VAR]|[/LINE]
[LINE][TXTID]M14-V-0005[/TXTID]|L =|[VAR]LSys[/VAR]| m|[TXTID]M14-V-0006[/TXTID]||[VAR]SrAnordnung[/VAR]| [VAR]ALFA_SR[/VAR]°[/LINE]
[LINE][TXTID]M14-V-0007[/TXTID]|g =|[VAR]gLast[/VAR]| kN/m|[TXTID]M14-V-0008[/TXTID]|q =|[VAR]p1Last[/VAR]| kN/m[/LINE]
[LINE][TXTID]M14-V-0009[/TXTID]|NKL =|[VAR]NKL[/VAR]||KLED (q)||[VAR]LED_1[/VAR]|[/LINE]
[/PARA]
[PARA][TAB][COL]30/L,36/R,23/R,11/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M14-V-0010[/TXTID]: [VAR]Schrauben[/VAR][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M14-V-0011[/TXTID]|EI[TIEF]1[/TIEF] / (EI[TIEF]1[/TIEF] + EI[TIEF]2[/TIEF]) =|[VAR]f_q1[/VAR]|[/LINE]
[LINE][TXTID]M14-V-0012[/TXTID]|M[TIEF]d,1[/TIEF]; M[TIEF]d,2[/TIEF] =|[VAR]M_d1[/VAR]; [VAR]M_d2[/VAR]| kNcm[/LINE]
[LINE][TXTID]M14-V-0013[/TXTID]|M; V:|[VAR]mue_M1[/VAR]; [VAR]mue_V1[/VAR]|[/LINE]
[LINE][TXTID]M14-V-0014[/TXTID]|M; V:|[VAR]mue_M2[/VAR]; [VAR]mue_V2[/VAR]|[/LINE]
[LINE][TXTID]M14-V-0015[/TXTID]|q[TIEF]d[/TIEF] =|[VAR]q_d1[/VAR]| kN/m[/LINE]
[LINE][TXTID]AUS-0003[/TXTID]|l[TIEF]ef,1[/TIEF]; l[TIEF]ef,2[/TIEF] =|[VAR]l_effKopf[/VAR]; [VAR]l_effSpitze[/VAR]| cm[/LINE]
[LINE][TXTID]AUS-0005[/TXTID]|R[TIEF]ax,k[/TIEF]; R[TIEF]ax,d[/TIEF] =|[VAR]R_axk[/VAR]; [VAR]R_axd[/VAR]| kN[/LINE]
[LINE][TXTID]M14-V-0016[/TXTID]|R[TIEF]90,d[/TIEF] =|[VAR]R_90d[/VAR]| kN[/LINE]
[LINE][TXTID]AUS-0002[/TXTID]|e = min(R[TIEF]90,d[/TIEF] / q[TIEF]d[/TIEF]; L / 5) =|[VAR]eVM[/VAR]| cm[/LINE]
[LINE][TXTID]M14-V-0017[/TXTID]|F[TIEF]90,d[/TIEF] = e · q[TIEF]d[/TIEF]; F / R =|[VAR]F_90d[/VAR]; [VAR]mue_VM[/VAR]| kN[/LINE]
[LINE][TXTID]M14-V-0018[/TXTID]|w[TIEF]inst[/TIEF]; w[TIEF]fin[/TIEF] (max. [VAR]zul_w1[/VAR]; [VAR]zul_w2[/VAR]) =|[VAR]w_Qinst_1[/VAR]; [VAR]w_Qinst_2[/VAR]| cm[/LINE]
[/PARA]
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]AUS-0007[/TXTID]: [VAR]NameSB[/VAR][VAR]TelSB[/VAR][VAR]FaxSB[/VAR], [VAR]Datum[/VAR][/LINE]
[/PARA]');
