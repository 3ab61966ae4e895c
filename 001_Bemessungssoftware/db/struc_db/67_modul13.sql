-- struc_db: Modul13 (frm_Modul13, beam strengthened by a second timber layer screwed on top of it,
-- through an optional boarding: composite section by the gamma method, screw spacing, deflection).
-- Controls: the text boxes with the project columns they are saved in (Linked; a position is read back in
-- Linked order, so each material comes before its strength class, every option box before the values it
-- switches, and the four screw boxes come last in T50: every other box empties them). GrpIndex is the
-- input panel P01..P04. Bauteil 1 (txt_bT1/hT1) is the beam, Bauteil 2 (txt_bT2/hT2) the layer on top;
-- lengths in cm, span in m, loads in kN/m (the form turns them into cm and kN/cm), angle in degrees;
-- Mat/FKL hold the list index of their combo box (Modul13-1/-2: 0 softwood, 1 glulam; C24 is the sixth
-- softwood class), the option boxes the name of the checked option. txt_sSr (setting depth) is opened by
-- the form only for the variant "given depth" (opt21C); txt_gRest is read by nothing and hidden. The design
-- bases "given internal forces" and "capacity of the section" (opt31B/C) are hidden: the check builds its
-- load cases only for the uniform load (without them it throws) and drops the given forces. An empty or
-- zero start spacing e lets the check start at L/4.
CREATE TABLE Tab_Labels_Modul13 (ControlName TEXT, TextIndex TEXT, Visible BOOLEAN NOT NULL DEFAULT 1,
  Enable BOOLEAN NOT NULL DEFAULT 1, Font TEXT DEFAULT 'Microsoft Sans Serif', Size DOUBLE DEFAULT 8.25,
  Bold BOOLEAN NOT NULL DEFAULT 0, Italic BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Tab_Controls_Modul13 (ControlName TEXT, GrpIndex INT, Format TEXT, Type INT, MustInput BOOLEAN NOT NULL DEFAULT 0,
  Linked TEXT, [Default] TEXT, MinDef DOUBLE DEFAULT 0, MaxDef DOUBLE DEFAULT 0,
  MinDefInclude BOOLEAN NOT NULL DEFAULT 0, MaxDefInclude BOOLEAN NOT NULL DEFAULT 0);
INSERT INTO Tab_Controls_Modul13 (ControlName, GrpIndex, Format, Type, MustInput, Linked, [Default], MinDef, MaxDef, MinDefInclude, MaxDefInclude) VALUES
  ('txt_MatBauteil1', 1, NULL, 2, 1, 'T10-01', '0', 0, 0, 0, 0),
  ('txt_FKLBauteil1', 1, NULL, 2, 1, 'T10-02', '5', 0, 0, 0, 0),
  ('txt_bT1', 1, '0.0', 0, 1, 'T10-03', '12', 0, 60, 0, 1),
  ('txt_hT1', 1, '0.0', 0, 1, 'T10-04', '20', 0, 200, 0, 1),
  ('txt_MatBauteil2', 1, NULL, 2, 1, 'T10-05', '0', 0, 0, 0, 0),
  ('txt_FKLBauteil2', 1, NULL, 2, 1, 'T10-06', '5', 0, 0, 0, 0),
  ('txt_bT2', 1, '0.0', 0, 1, 'T10-07', '12', 0, 60, 0, 1),
  ('txt_hT2', 1, '0.0', 0, 1, 'T10-08', '12', 0, 200, 0, 1),
  ('txt_tSchalung', 1, '0.0', 0, 1, 'T10-09', '0', 0, 10, 1, 1),
  ('txt_sSrVar', 2, NULL, 2, 0, 'T10-10', 'opt21A', 0, 0, 0, 0),
  ('txt_sSr', 2, '0.0', 0, 0, 'T10-11', '0', 0, 20, 1, 1),
  ('txt_AlfaSrVar', 2, NULL, 2, 1, 'T10-12', 'opt22A', 0, 0, 0, 0),
  ('txt_AlfaSr', 2, '0', 0, 1, 'T10-13', '45', 30, 90, 1, 1),
  ('txt_eSrVar', 2, NULL, 2, 1, 'T10-14', 'opt23A', 0, 0, 0, 0),
  ('txt_eSr', 2, '0.0', 0, 0, 'T10-15', NULL, 0, 500, 1, 1),
  ('txt_oprSrRichtung', 2, NULL, 2, 1, 'T10-16', 'opt24A', 0, 0, 0, 0),
  ('txt_BemVar', 3, NULL, 2, 1, 'T10-17', 'opt31A', 0, 0, 0, 0),
  ('txt_g', 3, '0.00', 0, 1, 'T10-18', '1.5', 0, 100, 1, 1),
  ('txt_q', 3, '0.00', 0, 1, 'T10-19', '2', 0, 100, 1, 1),
  ('txt_LSys', 3, '0.00', 0, 1, 'T10-20', '4.5', 0, 20, 0, 1),
  ('txt_Vd', 3, '0.00', 0, 0, 'T10-21', NULL, 0, 1000, 1, 1),
  ('txt_Md', 3, '0.00', 0, 0, 'T10-22', NULL, 0, 1000, 1, 1),
  ('txt_nd', 3, '0.00', 0, 0, 'T10-23', NULL, -1000, 1000, 1, 1),
  ('txt_L_ef', 3, '0.00', 0, 0, 'T10-24', NULL, 0, 20, 0, 1),
  ('txt_LED', 3, NULL, 2, 1, 'T10-25', 'opt_LED3', 0, 0, 0, 0),
  ('txt_NKL', 3, NULL, 2, 1, 'T10-26', 'opt_NKL1', 0, 0, 0, 0),
  ('txt_SrTyp', 4, NULL, 1, 1, 'T50-01', NULL, 0, 0, 0, 0),
  ('txt_Kopfform', 4, NULL, 1, 1, 'T50-02', NULL, 0, 0, 0, 0),
  ('txt_dSr', 4, NULL, 1, 1, 'T50-03', NULL, 0, 0, 0, 0),
  ('txt_lSr', 4, NULL, 1, 1, 'T50-04', NULL, 0, 0, 0, 0);

-- Captions. lab_t31head and lab_t32head also name the load cases g and q of the load-case table.
INSERT INTO Tab_Labels_Modul13 (ControlName, TextIndex, Visible, Size, Bold) VALUES
  ('btn_P01', 'M13-L-01', 1, 9, 1), ('btn_P02', 'M13-L-02', 1, 9, 1), ('btn_P03', 'M13-L-03', 1, 9, 1),
  ('btn_P04', 'M13-L-04', 1, 9, 1), ('btn_P05', 'M13-L-05', 1, 9, 1), ('btn_P06', 'M13-L-05', 0, 9, 1),
  ('grp11', 'M13-L-06', 1, 9, 1), ('grp12', 'M13-L-07', 1, 9, 1), ('grp13', 'M13-L-08', 1, 9, 1),
  ('lab_MatBauteil1', 'M13-L-09', 1, 8, 0), ('lab_MatBauteil2', 'M13-L-09', 1, 8, 0),
  ('lab_FKLBauteil1', 'M13-L-10', 1, 8, 0), ('lab_FKLBauteil2', 'M13-L-10', 1, 8, 0),
  ('lab_t11head', 'M13-L-11', 1, 8, 0), ('lab_t11symbol', 'M13-L-b', 1, 8.25, 0), ('lab_t11index', 'M13-L-1', 1, 8.25, 0), ('lab_t11unit', 'M13-L-cm', 1, 8.25, 0),
  ('lab_t12head', 'M13-L-12', 1, 8, 0), ('lab_t12symbol', 'M13-L-h', 1, 8.25, 0), ('lab_t12index', 'M13-L-1', 1, 8.25, 0), ('lab_t12unit', 'M13-L-cm', 1, 8.25, 0),
  ('lab_t13head', 'M13-L-11', 1, 8, 0), ('lab_t13symbol', 'M13-L-b', 1, 8.25, 0), ('lab_t13index', 'M13-L-2', 1, 8.25, 0), ('lab_t13unit', 'M13-L-cm', 1, 8.25, 0),
  ('lab_t14head', 'M13-L-12', 1, 8, 0), ('lab_t14symbol', 'M13-L-h', 1, 8.25, 0), ('lab_t14index', 'M13-L-2', 1, 8.25, 0), ('lab_t14unit', 'M13-L-cm', 1, 8.25, 0),
  ('lab_t15head', 'M13-L-13', 1, 8, 0), ('lab_t15symbol', 'M13-L-t', 1, 8.25, 0), ('lab_t15index', 'M13-L-S', 1, 8.25, 0), ('lab_t15unit', 'M13-L-cm', 1, 8.25, 0),
  ('grp21', 'M13-L-14', 1, 9, 1), ('opt21A', 'M13-L-15', 1, 8.25, 0), ('opt21B', 'M13-L-16', 1, 8.25, 0), ('opt21C', 'M13-L-17', 1, 8.25, 0),
  ('lab_t21head', 'M13-L-18', 1, 8, 0), ('lab_t21symbol', 'M13-L-s', 1, 8.25, 0), ('lab_t21index', 'M13-L-Sr', 1, 8.25, 0), ('lab_t21unit', 'M13-L-cm', 1, 8.25, 0),
  ('txt_sSr', 'M13-L-leer', 1, 8.25, 0),
  ('grp22', 'M13-L-19', 1, 9, 1), ('opt22A', 'M13-L-20', 1, 8.25, 0), ('opt22B', 'M13-L-21', 1, 8.25, 0), ('opt22C', 'M13-L-22', 1, 8.25, 0),
  ('lab_t22head', 'M13-L-23', 1, 8, 0), ('lab_t22symbol', 'M13-L-alfa', 1, 8.25, 0), ('lab_t22index', 'M13-L-Sr', 1, 8.25, 0), ('lab_t22unit', 'M13-L-grad', 1, 8.25, 0),
  ('grp23', 'M13-L-24', 1, 9, 1), ('opt23A', 'M13-L-25', 1, 8.25, 0), ('opt23B', 'M13-L-26', 1, 8.25, 0),
  ('lab_t23head', 'M13-L-27', 1, 8, 0), ('lab_t23symbol', 'M13-L-e', 1, 8.25, 0), ('lab_t23index', 'M13-L-0', 1, 8.25, 0), ('lab_t23unit', 'M13-L-cm', 1, 8.25, 0),
  ('grp24', 'M13-L-28', 1, 9, 1), ('opt24A', 'M13-L-29', 1, 8.25, 0), ('opt24B', 'M13-L-30', 1, 8.25, 0),
  ('grp31', 'M13-L-31', 1, 9, 1), ('opt31A', 'M13-L-32', 1, 8.25, 0), ('opt31B', 'M13-L-33', 0, 8.25, 0), ('opt31C', 'M13-L-34', 0, 8.25, 0),
  ('lab_t31head', 'M13-L-35', 1, 8, 0), ('lab_t31symbol', 'M13-L-g', 1, 8.25, 0), ('lab_t31index', 'M13-L-k', 1, 8.25, 0), ('lab_t31unit', 'M13-L-kNm', 1, 8.25, 0),
  ('lab_t32head', 'M13-L-36', 1, 8, 0), ('lab_t32symbol', 'M13-L-q', 1, 8.25, 0), ('lab_t32index', 'M13-L-k', 1, 8.25, 0), ('lab_t32unit', 'M13-L-kNm', 1, 8.25, 0),
  ('lab_t33head', 'M13-L-37', 1, 8, 0), ('lab_t33symbol', 'M13-L-L', 1, 8.25, 0), ('lab_t33index', 'M13-L-leer', 1, 8.25, 0), ('lab_t33unit', 'M13-L-m', 1, 8.25, 0),
  ('lab_t38head', 'M13-L-leer', 0, 8, 0), ('lab_t38symbol', 'M13-L-leer', 0, 8.25, 0), ('lab_t38index', 'M13-L-leer', 0, 8.25, 0), ('lab_t38unit', 'M13-L-leer', 0, 8.25, 0),
  ('txt_gRest', 'M13-L-leer', 0, 8.25, 0),
  ('lab_t34head', 'M13-L-38', 1, 8, 0), ('lab_t34symbol', 'M13-L-V', 1, 8.25, 0), ('lab_t34index', 'M13-L-d', 1, 8.25, 0), ('lab_t34unit', 'M13-L-kN', 1, 8.25, 0),
  ('lab_t35head', 'M13-L-39', 1, 8, 0), ('lab_t35symbol', 'M13-L-M', 1, 8.25, 0), ('lab_t35index', 'M13-L-d', 1, 8.25, 0), ('lab_t35unit', 'M13-L-kNm2', 1, 8.25, 0),
  ('lab_t36head', 'M13-L-40', 1, 8, 0), ('lab_t36symbol', 'M13-L-N', 1, 8.25, 0), ('lab_t36index', 'M13-L-d', 1, 8.25, 0), ('lab_t36unit', 'M13-L-kN', 1, 8.25, 0),
  ('lab_t37head', 'M13-L-41', 1, 8, 0), ('lab_t37symbol', 'M13-L-L', 1, 8.25, 0), ('lab_t37index', 'M13-L-ef', 1, 8.25, 0), ('lab_t37unit', 'M13-L-m', 1, 8.25, 0),
  ('grp_LED', 'M13-L-42', 1, 9, 1),
  ('opt_LED1', 'optLED1', 1, 8.25, 0), ('opt_LED2', 'optLED2', 1, 8.25, 0), ('opt_LED3', 'optLED3', 1, 8.25, 0),
  ('opt_LED4', 'optLED4', 1, 8.25, 0), ('opt_LED5', 'optLED5', 1, 8.25, 0),
  ('grp_NKL', 'M13-L-43', 1, 9, 1),
  ('opt_NKL1', 'M13-L-NKL1', 1, 8.25, 0), ('opt_NKL2', 'M13-L-NKL2', 1, 8.25, 0), ('opt_NKL3', 'M13-L-NKL3', 1, 8.25, 0),
  ('lab_t41head', 'M13-L-44', 1, 8.25, 0), ('lab_t42head', 'M13-L-45', 1, 8.25, 0),
  ('lab_t43head', 'M13-L-46', 1, 8.25, 0), ('lab_t44head', 'M13-L-47', 1, 8.25, 0);

INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('M13-L-01', 'Querschnitt', 'Cross-section', 'Sezione', 'Section'),
  ('M13-L-02', 'Verschraubung', 'Screwing', 'Avvitatura', 'Vissage'),
  ('M13-L-03', 'Belastung', 'Loading', 'Carichi', 'Charges'),
  ('M13-L-04', 'Schraube', 'Screw', 'Vite', 'Vis'),
  ('M13-L-05', 'Ergebnis', 'Result', 'Risultato', 'Résultat'),
  ('M13-L-06', 'Träger (Bauteil 1)', 'Beam (member 1)', 'Trave (elemento 1)', 'Poutre (élément 1)'),
  ('M13-L-07', 'Aufgeschraubte Lage (Bauteil 2)', 'Screwed layer (member 2)', 'Strato avvitato (elemento 2)', 'Couche vissée (élément 2)'),
  ('M13-L-08', 'Zwischenschicht', 'Interlayer', 'Strato intermedio', 'Couche intermédiaire'),
  ('M13-L-09', 'Material:', 'Material:', 'Materiale:', 'Matériau :'),
  ('M13-L-10', 'Festigkeitsklasse:', 'Strength class:', 'Classe di resistenza:', 'Classe de résistance :'),
  ('M13-L-11', 'Breite', 'Width', 'Larghezza', 'Largeur'),
  ('M13-L-12', 'Höhe', 'Depth', 'Altezza', 'Hauteur'),
  ('M13-L-13', 'Dicke der Schalung', 'Boarding thickness', 'Spessore del tavolato', 'Épaisseur du voligeage'),
  ('M13-L-14', 'Einschraubtiefe', 'Screw position', 'Posizione della vite', 'Position de la vis'),
  ('M13-L-15', 'Mitte in der Fuge', 'Centred on the joint', 'Centrata sul giunto', 'Centrée sur le joint'),
  ('M13-L-16', 'Kopf bündig', 'Head flush', 'Testa a filo', 'Tête affleurante'),
  ('M13-L-17', 'Vorgegeben', 'Given', 'Assegnata', 'Imposée'),
  ('M13-L-18', 'Setztiefe', 'Setting depth', 'Profondità di posa', 'Profondeur de pose'),
  ('M13-L-19', 'Schraubenneigung', 'Screw inclination', 'Inclinazione della vite', 'Inclinaison de la vis'),
  ('M13-L-20', '45°', '45°', '45°', '45°'),
  ('M13-L-21', '90°', '90°', '90°', '90°'),
  ('M13-L-22', 'Frei', 'Free', 'Libera', 'Libre'),
  ('M13-L-23', 'Winkel zur Faser', 'Angle to the grain', 'Angolo con la fibratura', 'Angle avec le fil'),
  ('M13-L-24', 'Schraubenabstand', 'Screw spacing', 'Interasse delle viti', 'Espacement des vis'),
  ('M13-L-25', 'Automatisch', 'Automatic', 'Automatico', 'Automatique'),
  ('M13-L-26', 'Startwert vorgeben', 'Given start value', 'Valore iniziale assegnato', 'Valeur de départ imposée'),
  ('M13-L-27', 'Startabstand (leer: L/4)', 'Start spacing (empty: L/4)', 'Interasse iniziale (vuoto: L/4)', 'Espacement initial (vide : L/4)'),
  ('M13-L-28', 'Einschraubrichtung', 'Screwing direction', 'Direzione di avvitatura', 'Sens de vissage'),
  ('M13-L-29', 'Von oben (Kopf in Bauteil 2)', 'From above (head in member 2)', 'Dall''alto (testa nell''elemento 2)', 'Par le haut (tête dans l''élément 2)'),
  ('M13-L-30', 'Von unten (Kopf in Bauteil 1)', 'From below (head in member 1)', 'Dal basso (testa nell''elemento 1)', 'Par le bas (tête dans l''élément 1)'),
  ('M13-L-31', 'Bemessung', 'Design basis', 'Base di calcolo', 'Base de calcul'),
  ('M13-L-32', 'Einfeldträger, Gleichlast', 'Single span, uniform load', 'Trave semplice, carico unif.', 'Poutre simple, charge unif.'),
  ('M13-L-33', 'Schnittgrößen vorgeben', 'Given internal forces', 'Sollecitazioni assegnate', 'Efforts imposés'),
  ('M13-L-34', 'Tragfähigkeit des Querschnitts', 'Capacity of the section', 'Resistenza della sezione', 'Résistance de la section'),
  ('M13-L-35', 'Ständige Last', 'Permanent load', 'Carico permanente', 'Charge permanente'),
  ('M13-L-36', 'Veränderliche Last', 'Variable load', 'Carico variabile', 'Charge variable'),
  ('M13-L-37', 'Stützweite', 'Span', 'Luce', 'Portée'),
  ('M13-L-38', 'Querkraft', 'Shear force', 'Taglio', 'Effort tranchant'),
  ('M13-L-39', 'Moment', 'Moment', 'Momento', 'Moment'),
  ('M13-L-40', 'Normalkraft', 'Axial force', 'Sforzo normale', 'Effort normal'),
  ('M13-L-41', 'Wirksame Länge', 'Effective length', 'Lunghezza efficace', 'Longueur efficace'),
  ('M13-L-42', 'Klasse der Lasteinwirkungsdauer (q)', 'Load-duration class (q)', 'Classe di durata del carico (q)', 'Classe de durée de charge (q)'),
  ('M13-L-43', 'Nutzungsklasse', 'Service class', 'Classe di servizio', 'Classe de service'),
  ('M13-L-44', 'Schraubentyp', 'Screw type', 'Tipo di vite', 'Type de vis'),
  ('M13-L-45', 'Kopfform', 'Head form', 'Forma della testa', 'Forme de tête'),
  ('M13-L-46', 'Durchmesser d [mm]', 'Diameter d [mm]', 'Diametro d [mm]', 'Diamètre d [mm]'),
  ('M13-L-47', 'Länge l [mm]', 'Length l [mm]', 'Lunghezza l [mm]', 'Longueur l [mm]'),
  ('M13-L-NKL1', 'NKL 1', 'SC 1', 'CS 1', 'CS 1'),
  ('M13-L-NKL2', 'NKL 2', 'SC 2', 'CS 2', 'CS 2'),
  ('M13-L-NKL3', 'NKL 3', 'SC 3', 'CS 3', 'CS 3'),
  ('M13-L-b', 'b', 'b', 'b', 'b'), ('M13-L-h', 'h', 'h', 'h', 'h'), ('M13-L-t', 't', 't', 't', 't'),
  ('M13-L-s', 's', 's', 's', 's'), ('M13-L-e', 'e', 'e', 'e', 'e'), ('M13-L-g', 'g', 'g', 'g', 'g'),
  ('M13-L-q', 'q', 'q', 'q', 'q'), ('M13-L-L', 'L', 'L', 'L', 'L'), ('M13-L-V', 'V', 'V', 'V', 'V'),
  ('M13-L-M', 'M', 'M', 'M', 'M'), ('M13-L-N', 'N', 'N', 'N', 'N'), ('M13-L-alfa', 'α', 'α', 'α', 'α'),
  ('M13-L-1', '1', '1', '1', '1'), ('M13-L-2', '2', '2', '2', '2'), ('M13-L-0', '0', '0', '0', '0'),
  ('M13-L-S', 'S', 'S', 'S', 'S'), ('M13-L-Sr', 'Sr', 'Sr', 'Sr', 'Sr'), ('M13-L-k', 'k', 'k', 'k', 'k'),
  ('M13-L-d', 'd', 'd', 'd', 'd'), ('M13-L-ef', 'ef', 'ef', 'ef', 'ef'), ('M13-L-leer', '', '', '', ''),
  ('M13-L-cm', 'cm', 'cm', 'cm', 'cm'), ('M13-L-m', 'm', 'm', 'm', 'm'), ('M13-L-grad', '°', '°', '°', '°'),
  ('M13-L-kN', 'kN', 'kN', 'kN', 'kN'), ('M13-L-kNm', 'kN/m', 'kN/m', 'kN/m', 'kN/m'), ('M13-L-kNm2', 'kNm', 'kNm', 'kNm', 'kNm');

-- Texts the code names: the screw tooltip of the catalogue tree (rows x spacing) and the rows note in the
-- screw line of the result.
INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('M13-D-0010', 'Schraubenabstand', 'Screw spacing', 'Interasse delle viti', 'Espacement des vis'),
  ('M13-P-0037', ' Reihen', ' rows', ' file', ' rangées');

-- Result template (frm_Modul13.ShowSolutions on screen, the paper print by PrintKey; OUTPUT_GUIDE.md): the
-- values of set_OutputVariablesM13 for the selected screw. Its index 1 is the layer on top (Bauteil 2 of
-- the form), index 2 the beam below (Bauteil 1); index 1 also carries the joint (K, F_VM, R_d).
INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('M13-V-0001', 'Eingabewerte', 'Input values', 'Valori di input', 'Données d''entrée'),
  ('M13-V-0002', 'Lage (oben)', 'Layer (top)', 'Strato (sopra)', 'Couche (dessus)'),
  ('M13-V-0003', 'Träger (unten)', 'Beam (below)', 'Trave (sotto)', 'Poutre (dessous)'),
  ('M13-V-0004', 'Stützweite', 'Span', 'Luce', 'Portée'),
  ('M13-V-0005', 'Schraubenneigung', 'Screw inclination', 'Inclinazione vite', 'Inclinaison des vis'),
  ('M13-V-0006', 'Ständige Last', 'Permanent load', 'Carico permanente', 'Charge permanente'),
  ('M13-V-0007', 'Veränderliche Last', 'Variable load', 'Carico variabile', 'Charge variable'),
  ('M13-V-0008', 'Nutzungsklasse', 'Service class', 'Classe di servizio', 'Classe de service'),
  ('M13-V-0009', 'Ergebnisse', 'Results', 'Risultati', 'Résultats'),
  ('M13-V-0010', 'Schnittgrößen', 'Internal forces', 'Sollecitazioni', 'Efforts'),
  ('M13-V-0011', 'Verschiebungsmodul', 'Slip modulus', 'Modulo di scorrimento', 'Module de glissement'),
  ('M13-V-0012', 'Abminderung (GZT; GZG)', 'Reduction (ULS; SLS)', 'Riduzione (SLU; SLE)', 'Réduction (ELU; ELS)'),
  ('M13-V-0013', 'Wirks. Biegesteifigkeit', 'Effective bending stiffness', 'Rigidezza flessionale eff.', 'Rigidité en flexion eff.'),
  ('M13-V-0014', 'Tragfähigkeit je Schraube', 'Capacity per screw', 'Resistenza per vite', 'Résistance par vis'),
  ('M13-V-0015', 'Schraubenkraft; Ausnutzung', 'Screw force; utilisation', 'Forza nella vite; utilizzo', 'Effort par vis; taux'),
  ('M13-V-0016', 'Ausnutzung Lage', 'Utilisation of the layer', 'Utilizzo dello strato', 'Taux de la couche'),
  ('M13-V-0017', 'Ausnutzung Träger', 'Utilisation of the beam', 'Utilizzo della trave', 'Taux de la poutre'),
  ('M13-V-0018', 'Durchbiegung', 'Deflection', 'Freccia', 'Flèche'),
  ('M13-V-0019', 'Festigkeitsklasse', 'Strength class', 'Classe di resistenza', 'Classe de résistance');

INSERT INTO Tab_TextCodeForOutput (TextKey, TextCode) VALUES ('M13-D-DIN1052-08', '
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=9,BOLD[/FONT][LDIS]0[/LDIS][FIXLH]1[/FIXLH][TXTID]Modul13[/TXTID] (DIN 1052:2008)[/LINE]
[/PARA]
[PARA][TAB][COL]22/L,9/R,11/R,8/L,22/L,9/R,11/R,8/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M13-V-0001[/TXTID][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M13-V-0002[/TXTID]|b/h =|[VAR]b1[/VAR]/[VAR]h1[/VAR]| cm|[TXTID]M13-V-0003[/TXTID]|b/h =|[VAR]b2[/VAR]/[VAR]h2[/VAR]| cm[/LINE]
[LINE][TXTID]M13-V-0019[/TXTID]||[VAR]FKL1[/VAR]||[TXTID]M13-V-0019[/TXTID]||[VAR]FKL2[/VAR]|[/LINE]
[LINE][TXTID]M13-V-0004[/TXTID]|L =|[VAR]LSys[/VAR]| m|[TXTID]M13-V-0005[/TXTID]|[SYM]a[/SYM] =|[VAR]ALFA_SR[/VAR]| °[/LINE]
[LINE][TXTID]M13-V-0006[/TXTID]|g =|[VAR]gLast[/VAR]| kN/m|[TXTID]M13-V-0007[/TXTID]|q =|[VAR]p1Last[/VAR]| kN/m[/LINE]
[LINE][TXTID]M13-V-0008[/TXTID]|NKL =|[VAR]NKL[/VAR]||KLED (q)||[VAR]LED_1[/VAR]|[/LINE]
[/PARA]
[PARA][TAB][COL]30/L,36/R,23/R,11/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M13-V-0009[/TXTID]: [VAR]Schrauben[/VAR][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M13-V-0010[/TXTID]|M[TIEF]d[/TIEF]; V[TIEF]d[/TIEF] =|[VAR]M_d1[/VAR]; [VAR]V_d1[/VAR]| kNcm; kN[/LINE]
[LINE][TXTID]M13-V-0011[/TXTID]|K[TIEF]ser[/TIEF]; K[TIEF]u[/TIEF] =|[VAR]K_ser1[/VAR]; [VAR]K1[/VAR]| kN/cm[/LINE]
[LINE][TXTID]M13-V-0012[/TXTID]|[SYM]g[/SYM][TIEF]1[/TIEF] =|[VAR]TFK_gamma1[/VAR]; [VAR]GTK_gamma1[/VAR]|[/LINE]
[LINE][TXTID]M13-V-0013[/TXTID]|(EI)[TIEF]ef[/TIEF] =|[VAR]EI_TFK[/VAR]; [VAR]EI_GTK[/VAR]| kNcm²[/LINE]
[LINE][TXTID]AUS-0003[/TXTID]|l[TIEF]ef,1[/TIEF]; l[TIEF]ef,2[/TIEF] =|[VAR]l_effKopf[/VAR]; [VAR]l_effSpitze[/VAR]| cm[/LINE]
[LINE][TXTID]AUS-0005[/TXTID]|R[TIEF]ax,k[/TIEF]; R[TIEF]ax,d[/TIEF] =|[VAR]R_axk[/VAR]; [VAR]R_axd[/VAR]| kN[/LINE]
[LINE][TXTID]M13-V-0014[/TXTID]|R[TIEF]d[/TIEF] = R[TIEF]ax,d[/TIEF] · cos [SYM]a[/SYM] =|[VAR]R_d[/VAR]| kN[/LINE]
[LINE][TXTID]M13-V-0015[/TXTID]|F[TIEF]d[/TIEF]; F[TIEF]d[/TIEF] / R[TIEF]d[/TIEF] =|[VAR]F_VM1[/VAR]; [VAR]mue_VM1[/VAR]| kN[/LINE]
[LINE][TXTID]M13-V-0016[/TXTID]|M; N; V:|[VAR]mue_M1[/VAR]; [VAR]mue_N1[/VAR]; [VAR]mue_V1[/VAR]|[/LINE]
[LINE][TXTID]M13-V-0017[/TXTID]|M; N; V:|[VAR]mue_M2[/VAR]; [VAR]mue_N2[/VAR]; [VAR]mue_V2[/VAR]|[/LINE]
[LINE][TXTID]M13-V-0018[/TXTID]|w[TIEF]inst[/TIEF]; w[TIEF]fin[/TIEF] (max. [VAR]zul_w1[/VAR]; [VAR]zul_w2[/VAR]) =|[VAR]w_Qinst_1[/VAR]; [VAR]w_Qinst_2[/VAR]| cm[/LINE]
[/PARA]
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]AUS-0007[/TXTID]: [VAR]NameSB[/VAR][VAR]TelSB[/VAR][VAR]FaxSB[/VAR], [VAR]Datum[/VAR][/LINE]
[/PARA]');
