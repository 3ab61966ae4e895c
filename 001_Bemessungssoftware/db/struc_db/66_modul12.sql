-- struc_db: Modul12 (frm_Modul12, support of a beam reinforced with screws against compression perpendicular
-- to the grain). Controls: the text boxes with the project columns they are saved in (Linked; a position is
-- read back in Linked order, so the material comes before its strength class, the beam width before the
-- support width it bounds, and the four screw boxes come last in T50: every other box empties them).
-- GrpIndex is the input panel P01..P04. Lengths in cm, V_d in kN; Mat/FKL hold the list index of their combo
-- box (Modul12-1: 0 softwood, 1 glulam; C24 is the sixth softwood class), the option boxes the name of the
-- checked option. The support width may not exceed the beam width (the form sets its upper bound to b);
-- an empty l1 means no other load near the support.
CREATE TABLE Tab_Labels_Modul12 (ControlName TEXT, TextIndex TEXT, Visible BOOLEAN NOT NULL DEFAULT 1,
  Enable BOOLEAN NOT NULL DEFAULT 1, Font TEXT DEFAULT 'Microsoft Sans Serif', Size DOUBLE DEFAULT 8.25,
  Bold BOOLEAN NOT NULL DEFAULT 0, Italic BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Tab_Controls_Modul12 (ControlName TEXT, GrpIndex INT, Format TEXT, Type INT, MustInput BOOLEAN NOT NULL DEFAULT 0,
  Linked TEXT, [Default] TEXT, MinDef DOUBLE DEFAULT 0, MaxDef DOUBLE DEFAULT 0,
  MinDefInclude BOOLEAN NOT NULL DEFAULT 0, MaxDefInclude BOOLEAN NOT NULL DEFAULT 0);
INSERT INTO Tab_Controls_Modul12 (ControlName, GrpIndex, Format, Type, MustInput, Linked, [Default], MinDef, MaxDef, MinDefInclude, MaxDefInclude) VALUES
  ('txt_MatBauteil1', 1, NULL, 2, 1, 'T10-01', '0', 0, 0, 0, 0),
  ('txt_FKLBauteil1', 1, NULL, 2, 1, 'T10-02', '5', 0, 0, 0, 0),
  ('txt_bT', 1, '0.0', 0, 1, 'T10-03', '12', 0, 60, 0, 1),
  ('txt_hT', 1, '0.0', 0, 1, 'T10-04', '24', 0, 300, 0, 1),
  ('txt_bLager', 2, '0.0', 0, 1, 'T10-05', '12', 0, 999.9, 0, 0),
  ('txt_lLager', 2, '0.0', 0, 1, 'T10-06', '12', 0, 100, 0, 1),
  ('txt_LagerTyp', 2, NULL, 2, 1, 'T10-07', 'opt21A', 0, 0, 0, 0),
  ('txt_dl_Lager', 2, '0.0', 0, 1, 'T10-08', '10', 0, 100, 1, 1),
  ('txt_l1', 2, '0.0', 0, 0, 'T10-09', NULL, 0, 1000, 1, 1),
  ('txt_V_d', 3, '0.00', 0, 1, 'T10-10', '40', 0, 2000, 0, 1),
  ('txt_LED', 3, NULL, 2, 1, 'T10-11', 'opt_LED3', 0, 0, 0, 0),
  ('txt_NKL', 3, NULL, 2, 1, 'T10-12', 'opt_NKL1', 0, 0, 0, 0),
  ('txt_SrTyp', 4, NULL, 1, 1, 'T50-01', NULL, 0, 0, 0, 0),
  ('txt_Kopfform', 4, NULL, 1, 1, 'T50-02', NULL, 0, 0, 0, 0),
  ('txt_dSr', 4, NULL, 1, 1, 'T50-03', NULL, 0, 0, 0, 0),
  ('txt_lSr', 4, NULL, 1, 1, 'T50-04', NULL, 0, 0, 0, 0);

-- Captions (the support type's caption is also the text of the report).
INSERT INTO Tab_Labels_Modul12 (ControlName, TextIndex, Visible, Size, Bold) VALUES
  ('btn_P01', 'M12-L-01', 1, 9, 1), ('btn_P02', 'M12-L-02', 1, 9, 1), ('btn_P03', 'M12-L-03', 1, 9, 1),
  ('btn_P04', 'M12-L-04', 1, 9, 1), ('btn_P05', 'M12-L-05', 1, 9, 1),
  ('grp11', 'M12-L-01', 1, 9, 1),
  ('lab_MatBauteil1', 'M12-L-07', 1, 8, 0), ('lab_FKLBauteil1', 'M12-L-08', 1, 8, 0),
  ('lab_t11head', 'M12-L-09', 1, 8, 0), ('lab_t11symbol', 'M12-L-b', 1, 8.25, 0), ('lab_t11index', 'M12-L-T', 1, 8.25, 0), ('lab_t11unit', 'M12-L-cm', 1, 8.25, 0),
  ('lab_t12head', 'M12-L-10', 1, 8, 0), ('lab_t12symbol', 'M12-L-h', 1, 8.25, 0), ('lab_t12index', 'M12-L-T', 1, 8.25, 0), ('lab_t12unit', 'M12-L-cm', 1, 8.25, 0),
  ('grp21', 'M12-L-02', 1, 9, 1),
  ('lab_t21head', 'M12-L-11', 1, 8, 0), ('lab_t21symbol', 'M12-L-b', 1, 8.25, 0), ('lab_t21index', 'M12-L-A', 1, 8.25, 0), ('lab_t21unit', 'M12-L-cm', 1, 8.25, 0),
  ('lab_t22head', 'M12-L-12', 1, 8, 0), ('lab_t22symbol', 'M12-L-l', 1, 8.25, 0), ('lab_t22index', 'M12-L-A', 1, 8.25, 0), ('lab_t22unit', 'M12-L-cm', 1, 8.25, 0),
  ('opt21A', 'M12-L-13', 1, 8.25, 0), ('opt21B', 'M12-L-14', 1, 8.25, 0),
  ('lab_t23head', 'M12-L-15', 1, 8, 0), ('lab_t23symbol', 'M12-L-dl', 1, 8.25, 0), ('lab_t23index', 'M12-L-A', 1, 8.25, 0), ('lab_t23unit', 'M12-L-cm', 1, 8.25, 0),
  ('grp22', 'M12-L-16', 1, 9, 1),
  ('lab_t24head', 'M12-L-17', 1, 8, 0), ('lab_t24symbol', 'M12-L-l', 1, 8.25, 0), ('lab_t24index', 'M12-L-1', 1, 8.25, 0), ('lab_t24unit', 'M12-L-cm', 1, 8.25, 0),
  ('grp_Belastung', 'M12-L-03', 1, 9, 1),
  ('lab_t31head', 'M12-L-18', 1, 8, 0), ('lab_t31symbol', 'M12-L-V', 1, 8.25, 0), ('lab_t31index', 'M12-L-d', 1, 8.25, 0), ('lab_t31unit', 'M12-L-kN', 1, 8.25, 0),
  ('grp_LED', 'M12-L-19', 1, 9, 1),
  ('opt_LED1', 'optLED1', 1, 8.25, 0), ('opt_LED2', 'optLED2', 1, 8.25, 0), ('opt_LED3', 'optLED3', 1, 8.25, 0),
  ('opt_LED4', 'optLED4', 1, 8.25, 0), ('opt_LED5', 'optLED5', 1, 8.25, 0),
  ('grp_NKL', 'M12-L-20', 1, 9, 1),
  ('opt_NKL1', 'M12-L-NKL1', 1, 8.25, 0), ('opt_NKL2', 'M12-L-NKL2', 1, 8.25, 0), ('opt_NKL3', 'M12-L-NKL3', 1, 8.25, 0),
  ('lab_t41head', 'M12-L-21', 1, 8.25, 0), ('lab_t42head', 'M12-L-22', 1, 8.25, 0),
  ('lab_t43head', 'M12-L-23', 1, 8.25, 0), ('lab_t44head', 'M12-L-24', 1, 8.25, 0);

INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('M12-L-01', 'Träger', 'Beam', 'Trave', 'Poutre'),
  ('M12-L-02', 'Auflager', 'Support', 'Appoggio', 'Appui'),
  ('M12-L-03', 'Belastung', 'Loading', 'Carichi', 'Charges'),
  ('M12-L-04', 'Schraube', 'Screw', 'Vite', 'Vis'),
  ('M12-L-05', 'Ergebnis', 'Result', 'Risultato', 'Résultat'),
  ('M12-L-07', 'Material:', 'Material:', 'Materiale:', 'Matériau :'),
  ('M12-L-08', 'Festigkeitsklasse:', 'Strength class:', 'Classe di resistenza:', 'Classe de résistance :'),
  ('M12-L-09', 'Breite', 'Width', 'Larghezza', 'Largeur'),
  ('M12-L-10', 'Höhe', 'Depth', 'Altezza', 'Hauteur'),
  ('M12-L-11', 'Auflagerbreite', 'Support width', 'Larghezza dell''appoggio', 'Largeur d''appui'),
  ('M12-L-12', 'Auflagerlänge', 'Support length', 'Lunghezza dell''appoggio', 'Longueur d''appui'),
  ('M12-L-13', 'Endauflager', 'End support', 'Appoggio di estremità', 'Appui d''extrémité'),
  ('M12-L-14', 'Zwischenauflager', 'Intermediate support', 'Appoggio intermedio', 'Appui intermédiaire'),
  ('M12-L-15', 'Überstand am Trägerende', 'Overhang at the beam end', 'Sbalzo all''estremità', 'Débord en bout de poutre'),
  ('M12-L-16', 'Benachbarte Last', 'Neighbouring load', 'Carico vicino', 'Charge voisine'),
  ('M12-L-17', 'Abstand (leer: keine)', 'Distance (empty: none)', 'Distanza (vuoto: nessuno)', 'Distance (vide : aucune)'),
  ('M12-L-18', 'Auflagerkraft', 'Support force', 'Reazione d''appoggio', 'Réaction d''appui'),
  ('M12-L-19', 'Klasse der Lasteinwirkungsdauer', 'Load-duration class', 'Classe di durata del carico', 'Classe de durée de charge'),
  ('M12-L-20', 'Nutzungsklasse', 'Service class', 'Classe di servizio', 'Classe de service'),
  ('M12-L-21', 'Schraubentyp', 'Screw type', 'Tipo di vite', 'Type de vis'),
  ('M12-L-22', 'Kopfform', 'Head form', 'Forma della testa', 'Forme de tête'),
  ('M12-L-23', 'Durchmesser d [mm]', 'Diameter d [mm]', 'Diametro d [mm]', 'Diamètre d [mm]'),
  ('M12-L-24', 'Länge l [mm]', 'Length l [mm]', 'Lunghezza l [mm]', 'Longueur l [mm]'),
  ('M12-L-NKL1', 'NKL 1', 'SC 1', 'CS 1', 'CS 1'),
  ('M12-L-NKL2', 'NKL 2', 'SC 2', 'CS 2', 'CS 2'),
  ('M12-L-NKL3', 'NKL 3', 'SC 3', 'CS 3', 'CS 3'),
  ('M12-L-b', 'b', 'b', 'b', 'b'), ('M12-L-h', 'h', 'h', 'h', 'h'), ('M12-L-l', 'l', 'l', 'l', 'l'),
  ('M12-L-dl', 'Δl', 'Δl', 'Δl', 'Δl'), ('M12-L-V', 'V', 'V', 'V', 'V'), ('M12-L-T', 'T', 'T', 'T', 'T'),
  ('M12-L-A', 'A', 'A', 'A', 'A'), ('M12-L-1', '1', '1', '1', '1'), ('M12-L-d', 'd', 'd', 'd', 'd'),
  ('M12-L-cm', 'cm', 'cm', 'cm', 'cm'), ('M12-L-kN', 'kN', 'kN', 'kN', 'kN');

-- Result template (frm_Modul12.ShowSolutions on screen, the paper print by PrintKey; OUTPUT_GUIDE.md): the
-- values of set_OutputVariablesM12 for the selected screw, words from Tab_Language in the output language.
INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('M12-V-0001', 'Eingabewerte', 'Input values', 'Valori di input', 'Données d''entrée'),
  ('M12-V-0002', 'Träger', 'Beam', 'Trave', 'Poutre'),
  ('M12-V-0003', 'Querschnitt', 'Cross-section', 'Sezione', 'Section'),
  ('M12-V-0004', 'Rohdichte', 'Density', 'Massa volumica', 'Masse volumique'),
  ('M12-V-0005', 'Nutzungsklasse', 'Service class', 'Classe di servizio', 'Classe de service'),
  ('M12-V-0006', 'Auflagerfläche', 'Bearing area', 'Superficie d''appoggio', 'Surface d''appui'),
  ('M12-V-0007', 'Überstand', 'Overhang', 'Sbalzo', 'Débord'),
  ('M12-V-0008', 'Auflagerkraft', 'Support force', 'Reazione d''appoggio', 'Réaction d''appui'),
  ('M12-V-0009', 'Ergebnisse', 'Results', 'Risultati', 'Résultats'),
  ('M12-V-0010', 'Modifikationsbeiwert', 'Modification factor', 'Coefficiente di correzione', 'Coefficient de modification'),
  ('M12-V-0011', 'Querdruckfestigkeit', 'Compr. strength perp.', 'Resist. compr. trasv.', 'Résist. compr. transv.'),
  ('M12-V-0012', 'Querdruckbeiwert', 'Compression factor', 'Coeff. compr. trasv.', 'Coeff. compr. transv.'),
  ('M12-V-0013', 'Kontaktlänge', 'Contact length', 'Lunghezza di contatto', 'Longueur de contact'),
  ('M12-V-0014', 'Ohne Verstärkung', 'Without reinforcement', 'Senza rinforzo', 'Sans renfort'),
  ('M12-V-0015', 'Verstärkung', 'Reinforcement', 'Rinforzo', 'Renfort'),
  ('M12-V-0016', 'Schrauben längs; quer', 'Screws along; across', 'Viti long.; trasv.', 'Vis en long; en travers'),
  ('M12-V-0017', 'Eindrücken; Knicken', 'Pressing in; buckling', 'Penetrazione; instabilità', 'Enfoncement; flambement'),
  ('M12-V-0018', 'Kontaktfläche; Spitzen', 'Contact face; tips', 'Contatto; punte', 'Contact; pointes'),
  ('M12-V-0019', 'Länge an den Spitzen', 'Length at the tips', 'Lunghezza alle punte', 'Longueur aux pointes'),
  ('M12-V-0020', 'Tragfähigkeit', 'Capacity', 'Resistenza', 'Résistance'),
  ('M12-V-0021', 'Beiwerte', 'Factors', 'Coefficienti', 'Coefficients');

INSERT INTO Tab_TextCodeForOutput (TextKey, TextCode) VALUES ('M12-D-DIN1052-08', '
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=9,BOLD[/FONT][LDIS]0[/LDIS][FIXLH]1[/FIXLH][TXTID]Modul12[/TXTID] (DIN 1052:2008, 10.2.4)[/LINE]
[/PARA]
[PARA][TAB][COL]24/L,9/R,11/R,6/L,25/L,9/R,11/R,5/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M12-V-0001[/TXTID][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M12-V-0002[/TXTID]||[VAR]FKL[/VAR]||[VAR]L_Typ[/VAR]|||[/LINE]
[LINE][TXTID]M12-V-0003[/TXTID]|b/h =|[VAR]b_T[/VAR]/[VAR]h_T[/VAR]| cm|[TXTID]M12-V-0006[/TXTID]|b[TIEF]A[/TIEF]/l[TIEF]A[/TIEF] =|[VAR]b_L[/VAR]/[VAR]L_L[/VAR]| cm[/LINE]
[LINE][TXTID]M12-V-0004[/TXTID]|[SYM]r[/SYM][TIEF]k[/TIEF] =|[VAR]ROH[/VAR]| kg/m³|[TXTID]M12-V-0007[/TXTID]|dl[TIEF]A[/TIEF] =|[VAR]dL_L[/VAR]| cm[/LINE]
[LINE][TXTID]M12-V-0008[/TXTID]|V[TIEF]d[/TIEF] =|[VAR]V_d[/VAR]| kN|[TXTID]M12-V-0005[/TXTID]|NKL; KLED =|[VAR]NKL[/VAR]; [VAR]LED[/VAR]|[/LINE]
[/PARA]
[PARA][TAB][COL]34/L,40/R,15/R,11/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M12-V-0009[/TXTID][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M12-V-0021[/TXTID]|k[TIEF]mod[/TIEF]; [SYM]g[/SYM][TIEF]M[/TIEF]; k[TIEF]c,90[/TIEF] =|[VAR]k_mod[/VAR]; [VAR]g_M[/VAR]; [VAR]k_c90[/VAR]|[/LINE]
[LINE][TXTID]M12-V-0011[/TXTID]|f[TIEF]c,90,d[/TIEF] = k[TIEF]mod[/TIEF] · f[TIEF]c,90,k[/TIEF] / [SYM]g[/SYM][TIEF]M[/TIEF] =|[VAR]f_c90d[/VAR]| N/mm²[/LINE]
[LINE][TXTID]M12-V-0013[/TXTID]|l[TIEF]ef,1[/TIEF] =|[VAR]l_ef1[/VAR]| mm[/LINE]
[IF]n_Sr[IS]0[THEN][LINE][TXTID]M12-V-0014[/TXTID]|R[TIEF]90,d[/TIEF] = k[TIEF]c,90[/TIEF] · b[TIEF]A[/TIEF] · l[TIEF]ef,1[/TIEF] · f[TIEF]c,90,d[/TIEF] =|[VAR]R_90d[/VAR]| kN[/LINE]
[ELSE][LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M12-V-0015[/TXTID]: [VAR]Schraube[/VAR][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]AUS-0002[/TXTID]|a[TIEF]1[/TIEF]; a[TIEF]2[/TIEF] =|[VAR]a_1[/VAR]; [VAR]a_2[/VAR]| cm[/LINE]
[LINE]|a[TIEF]1,c[/TIEF]; a[TIEF]2,c[/TIEF] =|[VAR]a_1c[/VAR]; [VAR]a_2c[/VAR]| cm[/LINE]
[LINE][TXTID]M12-V-0016[/TXTID]|n[TIEF]0[/TIEF]; n[TIEF]90[/TIEF] =|[VAR]n_0[/VAR]; [VAR]n_90[/VAR]|[/LINE]
[LINE][TXTID]AUS-0003[/TXTID]|l[TIEF]ef[/TIEF] =|[VAR]l_ef[/VAR]| mm[/LINE]
[LINE][TXTID]M12-V-0017[/TXTID]|R[TIEF]ax,d[/TIEF]; R[TIEF]ki,d[/TIEF] =|[VAR]R_axd[/VAR]; [VAR]R_kid[/VAR]| kN[/LINE]
[LINE][TXTID]M12-V-0019[/TXTID]|l[TIEF]ef,2[/TIEF] =|[VAR]l_ef2[/VAR]| mm[/LINE]
[LINE][TXTID]M12-V-0018[/TXTID]|R[TIEF]1,90,d[/TIEF]; R[TIEF]2,90,d[/TIEF] =|[VAR]R_190d[/VAR]; [VAR]R_290d[/VAR]| kN[/LINE]
[LINE][TXTID]M12-V-0020[/TXTID]|R[TIEF]90,d[/TIEF] = min(R[TIEF]1,90,d[/TIEF]; R[TIEF]2,90,d[/TIEF]) =|[VAR]R_90d[/VAR]| kN[/LINE][/IF]
[/PARA]
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]AUS-0007[/TXTID]: [VAR]NameSB[/VAR][VAR]TelSB[/VAR][VAR]FaxSB[/VAR], [VAR]Datum[/VAR][/LINE]
[/PARA]');
