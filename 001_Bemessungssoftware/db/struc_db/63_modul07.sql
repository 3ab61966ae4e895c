-- struc_db: Modul07 (frm_Modul07, screw connection with inclined screws under a force in the joint,
-- layouts HH, SH, HHH, HSH). Its MELLENIA_Tab_Module row is in 30_ui.sql, its materials (Modul07-1,
-- Modul07-2) in 40_material.sql. Controls: GrpIndex is the input panel P01..P05. A position is read back
-- in Linked order and every option fires its handler: the connection options come first (they hide and
-- empty the thickness boxes and set the screw arrangement), each material before its strength class, and
-- the four screw boxes last in T50 (every other box empties them). Lengths in cm (the steel plate too: the
-- form takes it as it is and prints it in mm), angles in degrees, N_d in kN; Mat/FKL hold the list index
-- of their combo box (0 softwood, C24 the sixth class), the option boxes the name of the checked option.
-- The form makes t1 or t_St required as the layer order needs them. The check compares N_d with the
-- capacity of the screws, R_d = n · R_ax,d · (cos alpha + sin alpha / 4) for parallel screws; the form
-- reads no V_d, so its box and captions are hidden.
CREATE TABLE Tab_Labels_Modul07 (ControlName TEXT, TextIndex TEXT, Visible BOOLEAN NOT NULL DEFAULT 1,
  Enable BOOLEAN NOT NULL DEFAULT 1, Font TEXT DEFAULT 'Microsoft Sans Serif', Size DOUBLE DEFAULT 8.25,
  Bold BOOLEAN NOT NULL DEFAULT 0, Italic BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Tab_Controls_Modul07 (ControlName TEXT, GrpIndex INT, Format TEXT, Type INT, MustInput BOOLEAN NOT NULL DEFAULT 0,
  Linked TEXT, [Default] TEXT, MinDef DOUBLE DEFAULT 0, MaxDef DOUBLE DEFAULT 0,
  MinDefInclude BOOLEAN NOT NULL DEFAULT 0, MaxDefInclude BOOLEAN NOT NULL DEFAULT 0);
INSERT INTO Tab_Controls_Modul07 (ControlName, GrpIndex, Format, Type, MustInput, Linked, [Default], MinDef, MaxDef, MinDefInclude, MaxDefInclude) VALUES
  ('txt_Schnittigkeit', 1, NULL, 2, 1, 'T10-01', 'opt11A', 0, 0, 0, 0),
  ('txt_Scherfugen', 1, NULL, 2, 1, 'T10-02', 'opt12A', 0, 0, 0, 0),
  ('txt_Schichtfolge', 1, NULL, 2, 1, 'T10-03', 'opt13', 0, 0, 0, 0),
  ('txt_MatBauteil1', 2, NULL, 2, 1, 'T10-04', '0', 0, 0, 0, 0),
  ('txt_FKLBauteil1', 2, NULL, 2, 1, 'T10-05', '5', 0, 0, 0, 0),
  ('txt_t1', 2, '0.0', 0, 1, 'T10-06', '12', 0, 40, 0, 1),
  ('txt_MatBauteil2', 2, NULL, 2, 1, 'T10-07', '0', 0, 0, 0, 0),
  ('txt_FKLBauteil2', 2, NULL, 2, 1, 'T10-08', '5', 0, 0, 0, 0),
  ('txt_t2', 2, '0.0', 0, 1, 'T10-09', '12', 0, 40, 0, 1),
  ('txt_Stahlguete', 2, NULL, 2, 1, 'T10-10', 'opt21', 0, 0, 0, 0),
  ('txt_tSt', 2, '0.00', 0, 0, 'T10-11', '', 0.2, 3, 1, 1),
  ('txt_ALFA1', 2, '0', 0, 1, 'T10-12', '0', 0, 90, 1, 1),
  ('txt_SrVar', 3, NULL, 2, 1, 'T10-13', 'opt31A', 0, 0, 0, 0),
  ('txt_sVM', 3, '0.0', 0, 1, 'T10-14', '0', 0, 10, 1, 1),
  ('txt_BetaSr', 3, '0', 0, 1, 'T10-15', '60', 30, 90, 1, 1),
  ('txt_N_d', 4, '0.00', 0, 1, 'T10-16', '3', 0, 1000, 1, 1),
  ('txt_ALFA_XY', 4, '0', 0, 1, 'T10-17', '0', 0, 90, 1, 1),
  ('txt_LED', 4, NULL, 2, 1, 'T10-18', 'opt_LED3', 0, 0, 0, 0),
  ('txt_NKL', 4, NULL, 2, 1, 'T10-19', 'opt_NKL1', 0, 0, 0, 0),
  ('txt_SrTyp', 5, NULL, 1, 1, 'T50-01', NULL, 0, 0, 0, 0),
  ('txt_Kopfform', 5, NULL, 1, 1, 'T50-02', NULL, 0, 0, 0, 0),
  ('txt_dSr', 5, NULL, 1, 1, 'T50-03', NULL, 0, 0, 0, 0),
  ('txt_lSr', 5, NULL, 1, 1, 'T50-04', NULL, 0, 0, 0, 0);

-- Captions. The hidden lab_t11head..lab_t14head and lab_t25head..lab_t210head hold the texts the form
-- puts on the layer options and the member groups for the chosen layout (BauteileSetzen), which also sets
-- the index labels lab_t21index/lab_t22index. opt15 (steel at the tip) is hidden as in Modul03: the
-- form computes it as the steel-timber layout.
INSERT INTO Tab_Labels_Modul07 (ControlName, TextIndex, Visible, Size, Bold) VALUES
  ('btn_P01', '07btn_P01', 1, 9, 1), ('btn_P02', '07btn_P02', 1, 9, 1), ('btn_P03', '07btn_P03', 1, 9, 1),
  ('btn_P04', '07btn_P04', 1, 9, 1), ('btn_P05', '07btn_P05', 1, 9, 1), ('btn_P06', '07btn_P06', 1, 9, 1),
  ('grp11', '03grp11', 1, 9, 1), ('grp12', '03grp12', 1, 9, 1), ('grp14', '03grp14', 1, 9, 1),
  ('grp21', '03lab_t29head', 1, 9, 1), ('grp22', '03lab_t25head', 1, 9, 1), ('grp23', '03grp23', 1, 9, 1), ('grp24', '03grp24', 1, 9, 1),
  ('grp31', '07btn_P03', 1, 9, 1),
  ('grp_Belastung', '07btn_P04', 1, 9, 1), ('grp_LED', '03grp_LED', 1, 9, 1), ('grp_NKL', '03grp_NKL', 1, 9, 1),
  ('opt15', '03opt15', 0, 8.25, 0),
  ('lab_t11head', '03lab_t11head', 0, 8.25, 0), ('lab_t12head', '03lab_t12head', 0, 8.25, 0),
  ('lab_t13head', '03lab_t13head', 0, 8.25, 0), ('lab_t14head', '03lab_t14head', 0, 8.25, 0),
  ('lab_t25head', '03lab_t25head', 0, 8.25, 0), ('lab_t26head', '03lab_t26head', 0, 8.25, 0),
  ('lab_t27head', '03grp23', 0, 8.25, 0), ('lab_t28head', '03lab_t28head', 0, 8.25, 0),
  ('lab_t29head', '03lab_t29head', 0, 8.25, 0), ('lab_t210head', '03lab_t210head', 0, 8.25, 0),
  ('txt_V_d', '03leer', 0, 8.25, 0), ('lab_t41head', '03leer', 0, 8.25, 0), ('lab_t41symbol', '03leer', 0, 8.25, 0),
  ('lab_t41index', '03leer', 0, 6.75, 0), ('lab_t41unit', '03leer', 0, 8.25, 0);
INSERT INTO Tab_Labels_Modul07 (ControlName, TextIndex, Size) VALUES
  ('opt11A', '03opt11A', 8.25), ('opt11B', '03opt11B', 8.25),
  ('opt12A', '03opt12A', 8.25), ('opt12B', '03opt12B', 8.25),
  ('opt13', '03lab_t11head', 8.25), ('opt14', '03lab_t12head', 8.25),
  ('lab_MatBauteil1', '03lab_MatBauteil', 8.25), ('lab_MatBauteil2', '03lab_MatBauteil', 8.25),
  ('lab_FKLBauteil1', '03lab_FKLBauteil', 8.25), ('lab_FKLBauteil2', '03lab_FKLBauteil', 8.25),
  ('lab_t21head', '03lab_t21head', 8.25), ('lab_t21symbol', '03t', 8.25), ('lab_t21index', '031', 6.75), ('lab_t21unit', '03cm', 8.25),
  ('lab_t22head', '03lab_t21head', 8.25), ('lab_t22symbol', '03t', 8.25), ('lab_t22index', '032', 6.75), ('lab_t22unit', '03cm', 8.25),
  ('lab_t23head', '03lab_t23head', 8.25), ('lab_t23symbol', '03t', 8.25), ('lab_t23index', '03St', 6.75), ('lab_t23unit', '03cm', 8.25),
  ('opt21', '03opt21', 8.25), ('opt22', '03opt22', 8.25),
  ('lab_t24head', '03lab_t24head', 8.25), ('lab_t24symbol', '03alfa', 8.25), ('lab_t24index', '03leer', 6.75), ('lab_t24unit', '03grad', 8.25),
  ('lab_t31head', '03lab_t15head', 8.25), ('lab_t31symbol', '03s', 8.25), ('lab_t31index', '03VM', 6.75), ('lab_t31unit', '03cm', 8.25),
  ('lab_t32head', '03lab_t16head', 8.25), ('lab_t32symbol', '03alfa', 8.25), ('lab_t32index', '03VM', 6.75), ('lab_t32unit', '03grad', 8.25),
  ('opt31A', '07opt31A', 8.25), ('opt31B', '07opt31B', 8.25),
  ('lab_t42head', '03lab_t32head', 8.25), ('lab_t42symbol', '03alfa', 8.25), ('lab_t42index', '031', 6.75), ('lab_t42unit', '03grad', 8.25),
  ('lab_t43head', '07lab_t43head', 8.25), ('lab_t43symbol', '03N', 8.25), ('lab_t43index', '03d', 6.75), ('lab_t43unit', '03kN', 8.25),
  ('opt_NKL1', '03opt_NKL1', 8.25), ('opt_NKL2', '03opt_NKL2', 8.25), ('opt_NKL3', '03opt_NKL3', 8.25),
  ('opt_LED1', 'optLED1', 8.25), ('opt_LED2', 'optLED2', 8.25), ('opt_LED3', 'optLED3', 8.25),
  ('opt_LED4', 'optLED4', 8.25), ('opt_LED5', 'optLED5', 8.25),
  ('lab_t51head', '03lab_t41head', 8.25), ('lab_t52head', '03lab_t42head', 8.25),
  ('lab_t53head', '03lab_t43head', 8.25), ('lab_t54head', '03lab_t44head', 8.25);

-- The words Modul07 shares with Modul03 are the 03... rows of 61_modul03.sql.
INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('07btn_P01', 'Verbindung', 'Connection', 'Collegamento', 'Assemblage'),
  ('07btn_P02', 'Bauteile', 'Members', 'Elementi', 'Éléments'),
  ('07btn_P03', 'Schraubenbild', 'Screw arrangement', 'Disposizione viti', 'Disposition des vis'),
  ('07btn_P04', 'Belastung', 'Loading', 'Carichi', 'Charges'),
  ('07btn_P05', 'Schrauben', 'Screws', 'Viti', 'Vis'),
  ('07btn_P06', 'Ergebnis', 'Result', 'Risultato', 'Résultat'),
  ('07opt31A', 'parallel', 'parallel', 'parallele', 'parallèles'),
  ('07opt31B', 'gekreuzt', 'crossed', 'incrociate', 'croisées'),
  ('07lab_t43head', 'Kraft in der Fuge', 'Force in the joint', 'Forza nel giunto', 'Effort dans le joint');

-- Result template (frm_Modul07.ShowSolutions on screen, the paper print by PrintKey): the values of
-- set_OutputVariablesM07 for the selected screw; the words Modul03 has too are its M03-V rows. The routine
-- gives the utilisation mue = N_d / R_d, not R_d itself, so the capacity line shows the formula only.
INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('M07-V-0001', 'Winkel Bauteil 1 - 2', 'Angle member 1 - 2', 'Angolo elemento 1 - 2', 'Angle élément 1 - 2'),
  ('M07-V-0002', 'Winkel Schraube - Fuge', 'Angle screw - joint', 'Angolo vite - giunto', 'Angle vis - joint'),
  ('M07-V-0003', 'Kraft in der Fuge', 'Force in the joint', 'Forza nel giunto', 'Effort dans le joint'),
  ('M07-V-0004', 'Setztiefe', 'Countersinking depth', 'Profondità di incasso', 'Profondeur de noyure'),
  ('M07-V-0005', 'Winkel Schraube - Faser', 'Angle screw - grain', 'Angolo vite - fibratura', 'Angle vis - fil'),
  ('M07-V-0006', 'Bemessungswert je Schraube', 'Design value per screw', 'Valore di progetto per vite', 'Valeur de calcul par vis'),
  ('M07-V-0007', 'parallel', 'parallel', 'parallele', 'parallèles'),
  ('M07-V-0008', 'gekreuzt', 'crossed', 'incrociate', 'croisées'),
  ('M07-V-0009', 'Tragfähigkeit', 'Capacity', 'Resistenza', 'Résistance'),
  ('M07-V-0010', 'Schrauben', 'Screws', 'Viti', 'Vis');

INSERT INTO Tab_TextCodeForOutput (TextKey, TextCode) VALUES ('M07-D-DIN1052-08', '
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=9,BOLD[/FONT][LDIS]0[/LDIS][FIXLH]1[/FIXLH][TXTID]Modul07[/TXTID] (DIN 1052:2008, 12.8)[/LINE]
[/PARA]
[PARA][TAB][COL]23/L,9/R,11/R,8/L,22/L,9/R,11/R,7/L[/COL][/TAB]
[IF]Mat_BT2[IS]H[THEN][LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][VAR]BT1_HL[/VAR]||[VAR]Mat1[/VAR] [VAR]FKL1[/VAR]||[VAR]BT2_HL[/VAR]||[VAR]Mat2[/VAR] [VAR]FKL2[/VAR]|[/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M03-V-0001[/TXTID]|t[TIEF]1[/TIEF] =|[VAR]t1[/VAR]| cm|[TXTID]M03-V-0001[/TXTID]|t[TIEF]2[/TIEF] =|[VAR]t2[/VAR]| cm[/LINE]
[LINE][TXTID]M03-V-0002[/TXTID]|[SYM]r[/SYM][TIEF]1,k[/TIEF] =|[VAR]ROH1[/VAR]| kg/m³|[TXTID]M03-V-0002[/TXTID]|[SYM]r[/SYM][TIEF]2,k[/TIEF] =|[VAR]ROH2[/VAR]| kg/m³[/LINE]
[LINE][TXTID]M03-V-0003[/TXTID]|[SYM]a[/SYM][TIEF]1[/TIEF] =|[VAR]KFW1[/VAR]| °|[TXTID]M03-V-0003[/TXTID]|[SYM]a[/SYM][TIEF]2[/TIEF] =|[VAR]KFW2[/VAR]| °[/LINE]
[ELSE][LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][VAR]BT1_HL[/VAR]||[VAR]Mat1[/VAR] [VAR]FKL1[/VAR]||[VAR]BT2_HL[/VAR]||[VAR]StGuete[/VAR]|[/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M03-V-0001[/TXTID]|t[TIEF]1[/TIEF] =|[VAR]t1[/VAR]| cm|[TXTID]M03-V-0001[/TXTID]|t[TIEF]St[/TIEF] =|[VAR]tSt[/VAR]| mm[/LINE]
[LINE][TXTID]M03-V-0002[/TXTID]|[SYM]r[/SYM][TIEF]1,k[/TIEF] =|[VAR]ROH1[/VAR]| kg/m³|[TXTID]M03-V-0005[/TXTID]|f[TIEF]y,k[/TIEF] =|[VAR]f_yk[/VAR]| kN/cm²[/LINE]
[LINE][TXTID]M03-V-0003[/TXTID]|[SYM]a[/SYM][TIEF]1[/TIEF] =|[VAR]KFW1[/VAR]| °||||[/LINE][/IF]
[LINE][TXTID]M07-V-0001[/TXTID]|[SYM]a[/SYM] =|[VAR]ALFA1[/VAR]| °|[TXTID]M07-V-0002[/TXTID]|[SYM]a[/SYM][TIEF]VM[/TIEF] =|[VAR]BETA_Sr[/VAR]| °[/LINE]
[LINE][TXTID]M07-V-0003[/TXTID]|N[TIEF]d[/TIEF] =|[VAR]N_d[/VAR]| kN|[TXTID]M07-V-0004[/TXTID]|s[TIEF]VM[/TIEF] =|[VAR]s_VM[/VAR]| cm[/LINE]
[LINE][TXTID]M03-V-0009[/TXTID]||[VAR]NKL[/VAR]; [VAR]LED[/VAR]||[TXTID]M03-V-0010[/TXTID]|k[TIEF]mod[/TIEF] =|[VAR]k_mod1[/VAR]|[/LINE]
[/PARA]
[PARA][TAB][COL]28/L,32/R,30/R,10/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M07-V-0010[/TXTID]: [VAR]Schraube[/VAR], [IF]SrParallel[IS]True[THEN][TXTID]M07-V-0007[/TXTID][ELSE][TXTID]M07-V-0008[/TXTID][/IF][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M07-V-0005[/TXTID]|[SYM]b[/SYM][TIEF]Kopf[/TIEF]; [SYM]b[/SYM][TIEF]Spitze[/TIEF] =|[VAR]BETA_Kopf[/VAR]; [VAR]BETA_Spitze[/VAR]| °[/LINE]
[LINE][TXTID]AUS-0003[/TXTID]|l[TIEF]ef,Kopf[/TIEF]; l[TIEF]ef,Spitze[/TIEF] =|[VAR]l_efKopf[/VAR]; [VAR]l_efSpitze[/VAR]| cm[/LINE]
[LINE][TXTID]AUS-0004[/TXTID]|f[TIEF]1,k,Kopf[/TIEF]; f[TIEF]1,k,Spitze[/TIEF] =|[VAR]f1k_Kopf[/VAR]; [VAR]f1k_Spitze[/VAR]| kN/cm²[/LINE]
[LINE][TXTID]M03-V-0013[/TXTID]|R[TIEF]ax,d,Kopf[/TIEF]; R[TIEF]ax,d,Spitze[/TIEF] =|[VAR]R_axd_Kopf[/VAR]; [VAR]R_axd_Spitze[/VAR]| kN[/LINE]
[LINE][TXTID]M07-V-0006[/TXTID]|R[TIEF]ax,d[/TIEF] =|[VAR]R_axd[/VAR]| kN[/LINE]
[LINE][TXTID]M07-V-0009[/TXTID]|R[TIEF]d[/TIEF] = n · R[TIEF]ax,d[/TIEF] · [IF]SrParallel[IS]True[THEN](cos [SYM]a[/SYM][TIEF]VM[/TIEF] + sin [SYM]a[/SYM][TIEF]VM[/TIEF] / 4)[ELSE]cos [SYM]a[/SYM][TIEF]VM[/TIEF][/IF]||[/LINE]
[LINE][TXTID]M03-V-0017[/TXTID]|N[TIEF]d[/TIEF] / R[TIEF]d[/TIEF] =|[VAR]mue[/VAR]| ≤ 1[/LINE]
[/PARA]
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]AUS-0007[/TXTID]: [VAR]NameSB[/VAR][VAR]TelSB[/VAR][VAR]FaxSB[/VAR], [VAR]Datum[/VAR][/LINE]
[/PARA]');
