-- struc_db: Modul06 (frm_Modul06, main beam HT / secondary beam NT connection with crossed screws).
-- Controls: the text boxes with the project columns they are saved in (Linked; a position is read back in
-- Linked order, so each combo's material comes before its strength class, the angle before the screw
-- orientation, and the four screw boxes come last in T50: every other box empties them). GrpIndex is the
-- input panel P01..P04. Lengths in cm, angles in degrees, V_d in kN; Mat/FKL hold the list index of their
-- combo box (Modul06-1 / Modul06-2: 0 softwood, 1 glulam; GL24h is the first glulam class, C24 the sixth
-- softwood class), the option boxes the name of the checked option. txt_AlfaV and the orientation options
-- (Panel21) are hidden by the form: the slope stays 0 and the screws lie along the NT.
CREATE TABLE Tab_Labels_Modul06 (ControlName TEXT, TextIndex TEXT, Visible BOOLEAN NOT NULL DEFAULT 1,
  Enable BOOLEAN NOT NULL DEFAULT 1, Font TEXT DEFAULT 'Microsoft Sans Serif', Size DOUBLE DEFAULT 8.25,
  Bold BOOLEAN NOT NULL DEFAULT 0, Italic BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Tab_Controls_Modul06 (ControlName TEXT, GrpIndex INT, Format TEXT, Type INT, MustInput BOOLEAN NOT NULL DEFAULT 0,
  Linked TEXT, [Default] TEXT, MinDef DOUBLE DEFAULT 0, MaxDef DOUBLE DEFAULT 0,
  MinDefInclude BOOLEAN NOT NULL DEFAULT 0, MaxDefInclude BOOLEAN NOT NULL DEFAULT 0);
INSERT INTO Tab_Controls_Modul06 (ControlName, GrpIndex, Format, Type, MustInput, Linked, [Default], MinDef, MaxDef, MinDefInclude, MaxDefInclude) VALUES
  ('txt_MatBauteil1', 1, NULL, 2, 1, 'T10-01', '1', 0, 0, 0, 0),
  ('txt_FKLBauteil1', 1, NULL, 2, 1, 'T10-02', '0', 0, 0, 0, 0),
  ('txt_bHT', 1, '0.0', 0, 1, 'T10-03', '16', 0, 60, 0, 1),
  ('txt_hHT', 1, '0.0', 0, 1, 'T10-04', '40', 0, 300, 0, 1),
  ('txt_VarHT', 1, NULL, 2, 1, 'T10-05', 'opt11A', 0, 0, 0, 0),
  ('txt_MatBauteil2', 1, NULL, 2, 1, 'T10-06', '0', 0, 0, 0, 0),
  ('txt_FKLBauteil2', 1, NULL, 2, 1, 'T10-07', '5', 0, 0, 0, 0),
  ('txt_bNT', 1, '0.0', 0, 1, 'T10-08', '12', 0, 60, 0, 1),
  ('txt_hNT', 1, '0.0', 0, 1, 'T10-09', '24', 0, 300, 0, 1),
  ('txt_AlfaH', 2, '0.0', 0, 1, 'T10-10', '90', 30, 90, 1, 1),
  ('txt_AlfaV', 0, '0.0', 0, 0, 'T10-11', '0', 0, 90, 1, 0),
  ('txt_AlfaSr', 2, NULL, 2, 1, 'T10-12', 'opt23A', 0, 0, 0, 0),
  ('txt_SrBild', 2, NULL, 2, 1, 'T10-13', 'opt21B', 0, 0, 0, 0),
  ('txt_HTLager', 2, NULL, 2, 1, 'T10-14', 'opt22A', 0, 0, 0, 0),
  ('txt_V_d', 3, '0.00', 0, 1, 'T10-15', '10', 0, 1000, 0, 1),
  ('txt_LED', 3, NULL, 2, 1, 'T10-16', 'opt_LED3', 0, 0, 0, 0),
  ('txt_NKL', 3, NULL, 2, 1, 'T10-17', 'opt_NKL1', 0, 0, 0, 0),
  ('txt_SrTyp', 4, NULL, 1, 1, 'T50-01', NULL, 0, 0, 0, 0),
  ('txt_Kopfform', 4, NULL, 1, 1, 'T50-02', NULL, 0, 0, 0, 0),
  ('txt_dSr', 4, NULL, 1, 1, 'T50-03', NULL, 0, 0, 0, 0),
  ('txt_lSr', 4, NULL, 1, 1, 'T50-04', NULL, 0, 0, 0, 0);

-- Captions. The number of screw groups (grp22) has no entries in its list: the check finds the number the
-- load needs, so the group stays hidden; lab_t01head is the sketch's note for skew connections.
INSERT INTO Tab_Labels_Modul06 (ControlName, TextIndex, Visible, Size, Bold) VALUES
  ('lab_t01head', 'M06-L-01', 0, 8.25, 0),
  ('btn_P01', 'M06-L-02', 1, 9, 1), ('btn_P02', 'M06-L-03', 1, 9, 1), ('btn_P03', 'M06-L-04', 1, 9, 1),
  ('btn_P04', 'M06-L-05', 1, 9, 1), ('btn_P05', 'M06-L-06', 1, 9, 1),
  ('grp11', 'M06-L-07', 1, 9, 1), ('grp12', 'M06-L-08', 1, 9, 1),
  ('lab_MatBauteil1', 'M06-L-09', 1, 8, 0), ('lab_MatBauteil2', 'M06-L-09', 1, 8, 0),
  ('lab_FKLBauteil1', 'M06-L-10', 1, 8, 0), ('lab_FKLBauteil2', 'M06-L-10', 1, 8, 0),
  ('lab_t11head', 'M06-L-11', 1, 8, 0), ('lab_t11symbol', 'M06-L-b', 1, 8.25, 0), ('lab_t11index', 'M06-L-HT', 1, 8.25, 0), ('lab_t11unit', 'M06-L-cm', 1, 8.25, 0),
  ('lab_t12head', 'M06-L-12', 1, 8, 0), ('lab_t12symbol', 'M06-L-h', 1, 8.25, 0), ('lab_t12index', 'M06-L-HT', 1, 8.25, 0), ('lab_t12unit', 'M06-L-cm', 1, 8.25, 0),
  ('lab_t13head', 'M06-L-11', 1, 8, 0), ('lab_t13symbol', 'M06-L-b', 1, 8.25, 0), ('lab_t13index', 'M06-L-NT', 1, 8.25, 0), ('lab_t13unit', 'M06-L-cm', 1, 8.25, 0),
  ('lab_t14head', 'M06-L-12', 1, 8, 0), ('lab_t14symbol', 'M06-L-h', 1, 8.25, 0), ('lab_t14index', 'M06-L-NT', 1, 8.25, 0), ('lab_t14unit', 'M06-L-cm', 1, 8.25, 0),
  ('opt11A', 'M06-L-13', 1, 8.25, 0), ('opt11B', 'M06-L-14', 1, 8.25, 0),
  ('grp21', 'M06-L-15', 1, 9, 1),
  ('lab_t21head', 'M06-L-16', 0, 8, 0), ('lab_t21symbol', 'M06-L-alfa', 0, 8.25, 0), ('lab_t21index', 'M06-L-V', 0, 8.25, 0), ('lab_t21unit', 'M06-L-grad', 0, 8.25, 0),
  ('lab_t22head', 'M06-L-17', 1, 8, 0), ('lab_t22symbol', 'M06-L-alfa', 1, 8.25, 0), ('lab_t22index', 'M06-L-iH', 1, 8.25, 0), ('lab_t22unit', 'M06-L-grad', 1, 8.25, 0),
  ('opt23A', 'M06-L-18', 1, 8.25, 0), ('opt23B', 'M06-L-19', 1, 8.25, 0),
  ('grp22', 'M06-L-20', 0, 9, 1),
  ('grp23', 'M06-L-21', 1, 9, 1), ('opt21A', 'M06-L-22', 1, 8.25, 0), ('opt21B', 'M06-L-23', 1, 8.25, 0),
  ('grp24', 'M06-L-24', 1, 9, 1), ('opt22A', 'M06-L-25', 1, 8.25, 0), ('opt22B', 'M06-L-26', 1, 8.25, 0),
  ('grp_Belastung', 'M06-L-04', 1, 9, 1),
  ('lab_t31head', 'M06-L-27', 1, 8, 0), ('lab_t31symbol', 'M06-L-V', 1, 8.25, 0), ('lab_t31index', 'M06-L-d', 1, 8.25, 0), ('lab_t31unit', 'M06-L-kN', 1, 8.25, 0),
  ('grp_LED', 'M06-L-28', 1, 9, 1),
  ('opt_LED1', 'optLED1', 1, 8.25, 0), ('opt_LED2', 'optLED2', 1, 8.25, 0), ('opt_LED3', 'optLED3', 1, 8.25, 0),
  ('opt_LED4', 'optLED4', 1, 8.25, 0), ('opt_LED5', 'optLED5', 1, 8.25, 0),
  ('grp_NKL', 'M06-L-29', 1, 9, 1),
  ('opt_NKL1', 'M06-L-NKL1', 1, 8.25, 0), ('opt_NKL2', 'M06-L-NKL2', 1, 8.25, 0), ('opt_NKL3', 'M06-L-NKL3', 1, 8.25, 0),
  ('lab_t41head', 'M06-L-30', 1, 8.25, 0), ('lab_t42head', 'M06-L-31', 1, 8.25, 0),
  ('lab_t43head', 'M06-L-32', 1, 8.25, 0), ('lab_t44head', 'M06-L-33', 1, 8.25, 0);

INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('M06-L-01', '* Maße in der Ebene der Schrauben', '* Dimensions in the plane of the screws', '* Quote nel piano delle viti', '* Cotes dans le plan des vis'),
  ('M06-L-02', 'Bauteile', 'Members', 'Elementi', 'Éléments'),
  ('M06-L-03', 'Anschluss', 'Connection', 'Collegamento', 'Assemblage'),
  ('M06-L-04', 'Belastung', 'Loading', 'Carichi', 'Charges'),
  ('M06-L-05', 'Schraube', 'Screw', 'Vite', 'Vis'),
  ('M06-L-06', 'Ergebnis', 'Result', 'Risultato', 'Résultat'),
  ('M06-L-07', 'Hauptträger HT', 'Main beam HT', 'Trave principale HT', 'Poutre principale HT'),
  ('M06-L-08', 'Nebenträger NT', 'Secondary beam NT', 'Trave secondaria NT', 'Solive NT'),
  ('M06-L-09', 'Material:', 'Material:', 'Materiale:', 'Matériau :'),
  ('M06-L-10', 'Festigkeitsklasse:', 'Strength class:', 'Classe di resistenza:', 'Classe de résistance :'),
  ('M06-L-11', 'Breite', 'Width', 'Larghezza', 'Largeur'),
  ('M06-L-12', 'Höhe', 'Depth', 'Altezza', 'Hauteur'),
  ('M06-L-13', 'HT als Träger', 'HT is a beam', 'HT come trave', 'HT en poutre'),
  ('M06-L-14', 'HT als Stütze', 'HT is a column', 'HT come pilastro', 'HT en poteau'),
  ('M06-L-15', 'Anschlusswinkel', 'Connection angle', 'Angolo del collegamento', 'Angle de l''assemblage'),
  ('M06-L-16', 'Neigung des NT', 'Slope of the NT', 'Inclinazione della NT', 'Pente de la NT'),
  ('M06-L-17', 'Winkel zwischen HT und NT', 'Angle between HT and NT', 'Angolo tra HT e NT', 'Angle entre HT et NT'),
  ('M06-L-18', 'Schrauben längs NT', 'Screws along the NT', 'Viti lungo la NT', 'Vis le long de la NT'),
  ('M06-L-19', 'Schrauben quer zum HT', 'Screws square to the HT', 'Viti ortogonali alla HT', 'Vis perpendiculaires à la HT'),
  ('M06-L-20', 'Schraubengruppen', 'Screw groups', 'Gruppi di viti', 'Groupes de vis'),
  ('M06-L-21', 'Schraubenbild', 'Screw arrangement', 'Disposizione delle viti', 'Disposition des vis'),
  ('M06-L-22', 'Einzelschrauben', 'Single screws', 'Viti singole', 'Vis isolées'),
  ('M06-L-23', 'Gekreuzte Paare', 'Crossed pairs', 'Coppie incrociate', 'Paires croisées'),
  ('M06-L-24', 'Lagerung des HT', 'Support of the HT', 'Vincolo della HT', 'Appui de la HT'),
  ('M06-L-25', 'torsionssteif', 'torsionally rigid', 'rigido a torsione', 'rigide en torsion'),
  ('M06-L-26', 'nicht torsionssteif', 'not torsionally rigid', 'non rigido a torsione', 'non rigide en torsion'),
  ('M06-L-27', 'Auflagerkraft des NT', 'Support force of the NT', 'Reazione della NT', 'Réaction de la NT'),
  ('M06-L-28', 'Klasse der Lasteinwirkungsdauer', 'Load-duration class', 'Classe di durata del carico', 'Classe de durée de charge'),
  ('M06-L-29', 'Nutzungsklasse', 'Service class', 'Classe di servizio', 'Classe de service'),
  ('M06-L-30', 'Schraubentyp', 'Screw type', 'Tipo di vite', 'Type de vis'),
  ('M06-L-31', 'Kopfform', 'Head form', 'Forma della testa', 'Forme de tête'),
  ('M06-L-32', 'Durchmesser d [mm]', 'Diameter d [mm]', 'Diametro d [mm]', 'Diamètre d [mm]'),
  ('M06-L-33', 'Länge l [mm]', 'Length l [mm]', 'Lunghezza l [mm]', 'Longueur l [mm]'),
  ('M06-L-NKL1', 'NKL 1', 'SC 1', 'CS 1', 'CS 1'),
  ('M06-L-NKL2', 'NKL 2', 'SC 2', 'CS 2', 'CS 2'),
  ('M06-L-NKL3', 'NKL 3', 'SC 3', 'CS 3', 'CS 3'),
  ('M06-L-b', 'b', 'b', 'b', 'b'), ('M06-L-h', 'h', 'h', 'h', 'h'),
  ('M06-L-HT', 'HT', 'HT', 'HT', 'HT'), ('M06-L-NT', 'NT', 'NT', 'NT', 'NT'), ('M06-L-d', 'd', 'd', 'd', 'd'),
  ('M06-L-iH', 'H', 'H', 'H', 'H'), ('M06-L-V', 'V', 'V', 'V', 'V'), ('M06-L-alfa', 'α', 'α', 'α', 'α'),
  ('M06-L-cm', 'cm', 'cm', 'cm', 'cm'), ('M06-L-kN', 'kN', 'kN', 'kN', 'kN'), ('M06-L-grad', '°', '°', '°', '°');

-- Result template (frm_Modul06.ShowSolutions on screen, the paper print by PrintKey; OUTPUT_GUIDE.md): the
-- values of set_OutputVariablesM06 for the selected screw, words from Tab_Language in the output language.
INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('M06-V-0001', 'Eingabewerte', 'Input values', 'Valori di input', 'Données d''entrée'),
  ('M06-V-0002', 'Hauptträger HT', 'Main beam HT', 'Trave principale HT', 'Poutre principale HT'),
  ('M06-V-0003', 'Nebenträger NT', 'Secondary beam NT', 'Trave secondaria NT', 'Solive NT'),
  ('M06-V-0004', 'Querschnitt', 'Cross-section', 'Sezione', 'Section'),
  ('M06-V-0005', 'Rohdichte', 'Density', 'Massa volumica', 'Masse volumique'),
  ('M06-V-0006', 'Anschlusswinkel', 'Connection angle', 'Angolo del collegamento', 'Angle de l''assemblage'),
  ('M06-V-0007', 'Auflagerkraft des NT', 'Support force of the NT', 'Reazione della NT', 'Réaction de la NT'),
  ('M06-V-0008', 'Nutzungsklasse', 'Service class', 'Classe di servizio', 'Classe de service'),
  ('M06-V-0009', 'Modifikationsbeiwert', 'Modification factor', 'Coefficiente di correzione', 'Coefficient de modification'),
  ('M06-V-0010', 'Schrauben', 'Screws', 'Viti', 'Vis'),
  ('M06-V-0011', 'Zugschraube (Kopf im HT)', 'Tension screw (head HT)', 'Vite tesa (testa in HT)', 'Vis tendue (tête en HT)'),
  ('M06-V-0012', 'Druckschraube (Kopf im NT)', 'Compr. screw (head NT)', 'Vite compressa (testa NT)', 'Vis comprimée (tête NT)'),
  ('M06-V-0013', 'Tragfähigkeit je Schraube', 'Capacity per screw', 'Resistenza per vite', 'Résistance par vis'),
  ('M06-V-0014', 'Tragfähigkeit Anschluss', 'Connection capacity', 'Resistenza collegamento', 'Résistance assemblage'),
  ('M06-V-0015', 'Querzug im NT', 'Tension perp. grain NT', 'Trazione trasv. NT', 'Traction transv. NT'),
  ('M06-V-0016', 'Querzug im HT', 'Tension perp. grain HT', 'Trazione trasv. HT', 'Traction transv. HT'),
  ('M06-V-0017', 'Ergebnisse', 'Results', 'Risultati', 'Résultats'),
  ('M06-V-0018', 'Schraube: Zug; Knicken', 'Screw: tension; buckling', 'Vite: trazione; instab.', 'Vis: traction; flambement');

INSERT INTO Tab_TextCodeForOutput (TextKey, TextCode) VALUES ('M06-D-DIN1052-08', '
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=9,BOLD[/FONT][LDIS]0[/LDIS][FIXLH]1[/FIXLH][TXTID]Modul06[/TXTID] (DIN 1052:2008, 11.1.5, 12.8)[/LINE]
[/PARA]
[PARA][TAB][COL]24/L,9/R,11/R,6/L,25/L,9/R,11/R,5/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M06-V-0001[/TXTID][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M06-V-0002[/TXTID]||[VAR]FKL_HT[/VAR]||[TXTID]M06-V-0003[/TXTID]||[VAR]FKL_NT[/VAR]|[/LINE]
[LINE][TXTID]M06-V-0004[/TXTID]|b/h =|[VAR]b_HT[/VAR]/[VAR]h_HT[/VAR]| cm|[TXTID]M06-V-0004[/TXTID]|b/h =|[VAR]b_NT[/VAR]/[VAR]h_NT[/VAR]| cm[/LINE]
[LINE][TXTID]M06-V-0005[/TXTID]|[SYM]r[/SYM][TIEF]k[/TIEF] =|[VAR]ROH_HT[/VAR]| kg/m³|[TXTID]M06-V-0005[/TXTID]|[SYM]r[/SYM][TIEF]k[/TIEF] =|[VAR]ROH_NT[/VAR]| kg/m³[/LINE]
[LINE][TXTID]M06-V-0006[/TXTID]|[SYM]a[/SYM][TIEF]H[/TIEF] =|[VAR]ALFA_H[/VAR]| °|[TXTID]M06-V-0007[/TXTID]|V[TIEF]d[/TIEF] =|[VAR]V_d[/VAR]| kN[/LINE]
[LINE][TXTID]M06-V-0009[/TXTID]|k[TIEF]mod[/TIEF] =|[VAR]k_mod_HT[/VAR]||[TXTID]M06-V-0008[/TXTID]|NKL; KLED =|[VAR]NKL[/VAR]; [VAR]LED[/VAR]|[/LINE]
[/PARA]
[PARA][TAB][COL]34/L,40/R,15/R,11/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M06-V-0017[/TXTID]: [VAR]Schraube[/VAR][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]AUS-0002[/TXTID]|a[TIEF]2[/TIEF]; a[TIEF]2,c[/TIEF] =|[VAR]a2[/VAR]; [VAR]a2c[/VAR]| cm[/LINE]
[LINE][TXTID]M06-V-0018[/TXTID]|R[TIEF]t,d[/TIEF]; R[TIEF]ki,d[/TIEF] =|[VAR]maxR_td[/VAR]; [VAR]maxR_cd[/VAR]| kN[/LINE]
[LINE][TXTID]M06-V-0011[/TXTID]|R[TIEF]ax,HT,d[/TIEF]; R[TIEF]ax,NT,d[/TIEF] =|[VAR]R_axHTd1[/VAR]; [VAR]R_axNTd1[/VAR]| kN[/LINE]
[IF]Paare[IS]True[THEN][LINE][TXTID]M06-V-0012[/TXTID]|R[TIEF]ax,HT,d[/TIEF]; R[TIEF]ax,NT,d[/TIEF] =|[VAR]R_axHTd2[/VAR]; [VAR]R_axNTd2[/VAR]| kN[/LINE][/IF]
[LINE][TXTID]M06-V-0013[/TXTID]|R[TIEF]ax,d[/TIEF] =|[VAR]R_axd[/VAR]| kN[/LINE]
[LINE][TXTID]M06-V-0014[/TXTID]|[IF]Paare[IS]True[THEN]n · R[TIEF]ax,d[/TIEF] · sin 45°[ELSE]1.25 · n · R[TIEF]ax,d[/TIEF] · sin 45°[/IF] =|[VAR]V_Ed[/VAR]| kN[/LINE]
[IF]QUERZUG_NT[IS]True[THEN][LINE][TXTID]M06-V-0015[/TXTID] (a/h = [VAR]a_ZU_h_NT[/VAR])|R[TIEF]90,d[/TIEF] =|[VAR]R_90d_NT[/VAR]| kN[/LINE][ELSE][LINE][TXTID]M06-V-0015[/TXTID]|a/h =|[VAR]a_ZU_h_NT[/VAR] ≥ 0.7|[/LINE][/IF]
[IF]QUERZUG_HT[IS]True[THEN][LINE][TXTID]M06-V-0016[/TXTID] (a/h = [VAR]a_ZU_h_HT[/VAR])|R[TIEF]90,d[/TIEF] =|[VAR]R_90d_HT[/VAR]| kN[/LINE][ELSE][LINE][TXTID]M06-V-0016[/TXTID]|a/h =|[VAR]a_ZU_h_HT[/VAR] ≥ 0.7|[/LINE][/IF]
[/PARA]
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]AUS-0007[/TXTID]: [VAR]NameSB[/VAR][VAR]TelSB[/VAR][VAR]FaxSB[/VAR], [VAR]Datum[/VAR][/LINE]
[/PARA]');
