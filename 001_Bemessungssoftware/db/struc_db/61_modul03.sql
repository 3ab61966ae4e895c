-- struc_db: Modul03 (frm_Modul03, screwed shear and tension connection timber-timber or steel-timber).
-- Its MELLENIA_Tab_Module row is in 30_ui.sql, its materials (Modul03-1, Modul03-2) in 40_material.sql.
-- Controls: GrpIndex is the input panel P01..P04. A position is read back in Linked order and every
-- option fires its handler: the connection options come first (they hide and empty the thickness boxes
-- and N_d), each material before its strength class, and the four screw boxes last in T50 (every other
-- box empties them). Lengths in cm, the steel plate in mm, angles in degrees, forces in kN; Mat/FKL hold
-- the list index of their combo box (0 softwood, C24 the sixth class), the option boxes the name of the
-- checked option. t1, t2 and t_St are required: the form empties the one its layout hides.
CREATE TABLE Tab_Labels_Modul03 (ControlName TEXT, TextIndex TEXT, Visible BOOLEAN NOT NULL DEFAULT 1,
  Enable BOOLEAN NOT NULL DEFAULT 1, Font TEXT DEFAULT 'Microsoft Sans Serif', Size DOUBLE DEFAULT 8.25,
  Bold BOOLEAN NOT NULL DEFAULT 0, Italic BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Tab_Controls_Modul03 (ControlName TEXT, GrpIndex INT, Format TEXT, Type INT, MustInput BOOLEAN NOT NULL DEFAULT 0,
  Linked TEXT, [Default] TEXT, MinDef DOUBLE DEFAULT 0, MaxDef DOUBLE DEFAULT 0,
  MinDefInclude BOOLEAN NOT NULL DEFAULT 0, MaxDefInclude BOOLEAN NOT NULL DEFAULT 0);
INSERT INTO Tab_Controls_Modul03 (ControlName, GrpIndex, Format, Type, MustInput, Linked, [Default], MinDef, MaxDef, MinDefInclude, MaxDefInclude) VALUES
  ('txt_Schnittigkeit', 1, NULL, 2, 1, 'T10-01', 'opt11A', 0, 0, 0, 0),
  ('txt_Scherfugen', 1, NULL, 2, 1, 'T10-02', 'opt12A', 0, 0, 0, 0),
  ('txt_Schichtfolge', 1, NULL, 2, 1, 'T10-03', 'opt13', 0, 0, 0, 0),
  ('txt_Vorgebohrt', 1, NULL, 2, 1, 'T10-04', 'opt16A', 0, 0, 0, 0),
  ('txt_sVM', 1, '0.0', 0, 1, 'T10-05', '0', 0, 10, 1, 1),
  ('txt_BetaSr', 1, '0', 0, 1, 'T10-06', '90', 30, 90, 1, 1),
  ('txt_MatBauteil1', 2, NULL, 2, 1, 'T10-07', '0', 0, 0, 0, 0),
  ('txt_FKLBauteil1', 2, NULL, 2, 1, 'T10-08', '5', 0, 0, 0, 0),
  ('txt_t1', 2, '0.0', 0, 1, 'T10-09', '6', 0, 30, 0, 1),
  ('txt_MatBauteil2', 2, NULL, 2, 1, 'T10-10', '0', 0, 0, 0, 0),
  ('txt_FKLBauteil2', 2, NULL, 2, 1, 'T10-11', '5', 0, 0, 0, 0),
  ('txt_t2', 2, '0.0', 0, 1, 'T10-12', '10', 0, 40, 0, 1),
  ('txt_Stahlguete', 2, NULL, 2, 1, 'T10-13', 'opt21', 0, 0, 0, 0),
  ('txt_tSt', 2, '0.0', 0, 1, 'T10-14', '', 2, 20, 1, 1),
  ('txt_ALFA1', 2, '0', 0, 1, 'T10-15', '0', 0, 90, 1, 1),
  ('txt_V_d', 3, '0.00', 0, 0, 'T10-16', '1.8', 0, 1000, 1, 1),
  ('txt_N_d', 3, '0.00', 0, 0, 'T10-17', '0', 0, 1000, 1, 1),
  ('txt_ALFA_XY', 3, '0', 0, 1, 'T10-18', '0', 0, 90, 1, 1),
  ('txt_LED', 3, NULL, 2, 1, 'T10-19', 'opt_LED3', 0, 0, 0, 0),
  ('txt_NKL', 3, NULL, 2, 1, 'T10-20', 'opt_NKL1', 0, 0, 0, 0),
  ('txt_SrTyp', 4, NULL, 1, 1, 'T50-01', NULL, 0, 0, 0, 0),
  ('txt_Kopfform', 4, NULL, 1, 1, 'T50-02', NULL, 0, 0, 0, 0),
  ('txt_dSr', 4, NULL, 1, 1, 'T50-03', NULL, 0, 0, 0, 0),
  ('txt_lSr', 4, NULL, 1, 1, 'T50-04', NULL, 0, 0, 0, 0);

-- Captions. The hidden lab_t11head..lab_t14head and lab_t25head..lab_t210head hold the texts the form
-- puts on the layer options and the member groups for the chosen layout (BauteileSetzen); the index
-- labels lab_t21index/lab_t22index are set there too. opt15 (steel at the tip) is hidden: the form
-- computes it as the steel-timber layout in single shear and with an empty member in double shear.
-- btn_P06 has no panel in this form.
INSERT INTO Tab_Labels_Modul03 (ControlName, TextIndex, Visible, Size, Bold) VALUES
  ('btn_P01', '03btn_P01', 1, 9, 1), ('btn_P02', '03btn_P02', 1, 9, 1), ('btn_P03', '03btn_P03', 1, 9, 1),
  ('btn_P04', '03btn_P04', 1, 9, 1), ('btn_P05', '03btn_P05', 1, 9, 1), ('btn_P06', '03leer', 0, 9, 1),
  ('grp11', '03grp11', 1, 9, 1), ('grp12', '03grp12', 1, 9, 1), ('grp13', '03grp13', 1, 9, 1), ('grp14', '03grp14', 1, 9, 1),
  ('grp21', '03lab_t29head', 1, 9, 1), ('grp22', '03lab_t25head', 1, 9, 1), ('grp23', '03grp23', 1, 9, 1), ('grp24', '03grp24', 1, 9, 1),
  ('grp_Belastung', '03btn_P03', 1, 9, 1), ('grp_LED', '03grp_LED', 1, 9, 1), ('grp_NKL', '03grp_NKL', 1, 9, 1),
  ('opt15', '03opt15', 0, 8.25, 0),
  ('lab_t11head', '03lab_t11head', 0, 8.25, 0), ('lab_t12head', '03lab_t12head', 0, 8.25, 0),
  ('lab_t13head', '03lab_t13head', 0, 8.25, 0), ('lab_t14head', '03lab_t14head', 0, 8.25, 0),
  ('lab_t25head', '03lab_t25head', 0, 8.25, 0), ('lab_t26head', '03lab_t26head', 0, 8.25, 0),
  ('lab_t27head', '03grp23', 0, 8.25, 0), ('lab_t28head', '03lab_t28head', 0, 8.25, 0),
  ('lab_t29head', '03lab_t29head', 0, 8.25, 0), ('lab_t210head', '03lab_t210head', 0, 8.25, 0);
INSERT INTO Tab_Labels_Modul03 (ControlName, TextIndex, Size) VALUES
  ('opt11A', '03opt11A', 8.25), ('opt11B', '03opt11B', 8.25),
  ('opt12A', '03opt12A', 8.25), ('opt12B', '03opt12B', 8.25),
  ('opt13', '03lab_t11head', 8.25), ('opt14', '03lab_t12head', 8.25),
  ('opt16A', '03opt16A', 8.25), ('opt16B', '03opt16B', 8.25),
  ('lab_t15head', '03lab_t15head', 8.25), ('lab_t15symbol', '03s', 8.25), ('lab_t15index', '03VM', 6.75), ('lab_t15unit', '03cm', 8.25),
  ('lab_t16head', '03lab_t16head', 8.25), ('lab_t16symbol', '03alfa', 8.25), ('lab_t16index', '03VM', 6.75), ('lab_t16unit', '03grad', 8.25),
  ('lab_MatBauteil1', '03lab_MatBauteil', 8.25), ('lab_MatBauteil2', '03lab_MatBauteil', 8.25),
  ('lab_FKLBauteil1', '03lab_FKLBauteil', 8.25), ('lab_FKLBauteil2', '03lab_FKLBauteil', 8.25),
  ('lab_t21head', '03lab_t21head', 8.25), ('lab_t21symbol', '03t', 8.25), ('lab_t21index', '031', 6.75), ('lab_t21unit', '03cm', 8.25),
  ('lab_t22head', '03lab_t21head', 8.25), ('lab_t22symbol', '03t', 8.25), ('lab_t22index', '032', 6.75), ('lab_t22unit', '03cm', 8.25),
  ('lab_t23head', '03lab_t23head', 8.25), ('lab_t23symbol', '03t', 8.25), ('lab_t23index', '03St', 6.75), ('lab_t23unit', '03mm', 8.25),
  ('opt21', '03opt21', 8.25), ('opt22', '03opt22', 8.25),
  ('lab_t24head', '03lab_t24head', 8.25), ('lab_t24symbol', '03alfa', 8.25), ('lab_t24index', '03leer', 6.75), ('lab_t24unit', '03grad', 8.25),
  ('lab_t31head', '03lab_t31head', 8.25), ('lab_t31symbol', '03V', 8.25), ('lab_t31index', '03d', 6.75), ('lab_t31unit', '03kN', 8.25),
  ('lab_t32head', '03lab_t32head', 8.25), ('lab_t32symbol', '03alfa', 8.25), ('lab_t32index', '031', 6.75), ('lab_t32unit', '03grad', 8.25),
  ('lab_t33head', '03lab_t33head', 8.25), ('lab_t33symbol', '03N', 8.25), ('lab_t33index', '03d', 6.75), ('lab_t33unit', '03kN', 8.25),
  ('opt_NKL1', '03opt_NKL1', 8.25), ('opt_NKL2', '03opt_NKL2', 8.25), ('opt_NKL3', '03opt_NKL3', 8.25),
  ('opt_LED1', 'optLED1', 8.25), ('opt_LED2', 'optLED2', 8.25), ('opt_LED3', 'optLED3', 8.25),
  ('opt_LED4', 'optLED4', 8.25), ('opt_LED5', 'optLED5', 8.25),
  ('lab_t41head', '03lab_t41head', 8.25), ('lab_t42head', '03lab_t42head', 8.25),
  ('lab_t43head', '03lab_t43head', 8.25), ('lab_t44head', '03lab_t44head', 8.25);

INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('03btn_P01', 'Verbindung', 'Connection', 'Collegamento', 'Assemblage'),
  ('03btn_P02', 'Bauteile', 'Members', 'Elementi', 'Éléments'),
  ('03btn_P03', 'Belastung', 'Loading', 'Carichi', 'Charges'),
  ('03btn_P04', 'Schrauben', 'Screws', 'Viti', 'Vis'),
  ('03btn_P05', 'Ergebnis', 'Result', 'Risultato', 'Résultat'),
  ('03grp11', 'Schnittigkeit', 'Shear planes per screw', 'Sezioni resistenti', 'Nombre de plans de cisaillement'),
  ('03grp12', 'Schichtfolge', 'Layer order', 'Successione degli strati', 'Ordre des couches'),
  ('03grp13', 'Schraube', 'Screw', 'Vite', 'Vis'),
  ('03grp14', 'Verschraubung', 'Screwing', 'Avvitatura', 'Vissage'),
  ('03grp23', 'Stahlblech', 'Steel plate', 'Piastra d''acciaio', 'Plaque d''acier'),
  ('03grp24', 'Anschlusswinkel', 'Connection angle', 'Angolo del collegamento', 'Angle de l''assemblage'),
  ('03grp_LED', 'Klasse der Lasteinwirkungsdauer', 'Load-duration class', 'Classe di durata del carico', 'Classe de durée de charge'),
  ('03grp_NKL', 'Nutzungsklasse', 'Service class', 'Classe di servizio', 'Classe de service'),
  ('03opt11A', 'einschnittig', 'single shear', 'a taglio singolo', 'simple cisaillement'),
  ('03opt11B', 'zweischnittig', 'double shear', 'a taglio doppio', 'double cisaillement'),
  ('03opt12A', 'einseitig', 'from one side', 'da un lato', 'd''un côté'),
  ('03opt12B', 'beidseitig', 'from both sides', 'da entrambi i lati', 'des deux côtés'),
  ('03opt15', 'Holz-Stahl', 'Timber-steel', 'Legno-acciaio', 'Bois-acier'),
  ('03opt16A', 'nicht vorgebohrt', 'not predrilled', 'senza preforo', 'sans préperçage'),
  ('03opt16B', 'vorgebohrt', 'predrilled', 'con preforo', 'avec préperçage'),
  ('03lab_t11head', 'Holz-Holz', 'Timber-timber', 'Legno-legno', 'Bois-bois'),
  ('03lab_t12head', 'Stahl-Holz', 'Steel-timber', 'Acciaio-legno', 'Acier-bois'),
  ('03lab_t13head', 'Holz-Holz-Holz', 'Timber-timber-timber', 'Legno-legno-legno', 'Bois-bois-bois'),
  ('03lab_t14head', 'Holz-Stahl-Holz', 'Timber-steel-timber', 'Legno-acciaio-legno', 'Bois-acier-bois'),
  ('03lab_t15head', 'Setztiefe', 'Countersinking depth', 'Profondità di incasso', 'Profondeur de noyure'),
  ('03lab_t16head', 'Winkel Schraube - Fuge', 'Angle screw - joint', 'Angolo vite - giunto', 'Angle vis - joint'),
  ('03lab_t25head', 'Bauteil 2 (Spitze)', 'Member 2 (tip)', 'Elemento 2 (punta)', 'Élément 2 (pointe)'),
  ('03lab_t26head', 'Holzbauteil', 'Timber member', 'Elemento di legno', 'Élément en bois'),
  ('03lab_t28head', 'Stahlblech (innen)', 'Steel plate (inside)', 'Piastra d''acciaio (interna)', 'Plaque d''acier (intérieure)'),
  ('03lab_t29head', 'Bauteil 1 (Kopf)', 'Member 1 (head)', 'Elemento 1 (testa)', 'Élément 1 (tête)'),
  ('03lab_t210head', 'Mittelholz', 'Middle member', 'Elemento centrale', 'Élément central'),
  ('03lab_MatBauteil', 'Material :', 'Material:', 'Materiale:', 'Matériau :'),
  ('03lab_FKLBauteil', 'Festigkeitsklasse :', 'Strength class:', 'Classe di resistenza:', 'Classe de résistance :'),
  ('03lab_t21head', 'Dicke', 'Thickness', 'Spessore', 'Épaisseur'),
  ('03lab_t23head', 'Blechdicke', 'Plate thickness', 'Spessore della piastra', 'Épaisseur de la plaque'),
  ('03opt21', 'S 235', 'S 235', 'S 235', 'S 235'),
  ('03opt22', 'S 355', 'S 355', 'S 355', 'S 355'),
  ('03lab_t24head', 'Winkel Bauteil 1 - 2', 'Angle member 1 - 2', 'Angolo elemento 1 - 2', 'Angle élément 1 - 2'),
  ('03lab_t31head', 'Scherkraft', 'Shear force', 'Forza di taglio', 'Effort de cisaillement'),
  ('03lab_t32head', 'Winkel Kraft - Faser', 'Angle force - grain', 'Angolo forza - fibratura', 'Angle effort - fil'),
  ('03lab_t33head', 'Axialkraft', 'Axial force', 'Forza assiale', 'Effort axial'),
  ('03opt_NKL1', 'NKL 1', 'SC 1', 'CS 1', 'CS 1'),
  ('03opt_NKL2', 'NKL 2', 'SC 2', 'CS 2', 'CS 2'),
  ('03opt_NKL3', 'NKL 3', 'SC 3', 'CS 3', 'CS 3'),
  ('03lab_t41head', 'Schraubentyp', 'Screw type', 'Tipo di vite', 'Type de vis'),
  ('03lab_t42head', 'Kopfform', 'Head form', 'Forma della testa', 'Forme de tête'),
  ('03lab_t43head', 'Durchmesser [mm]', 'Diameter [mm]', 'Diametro [mm]', 'Diamètre [mm]'),
  ('03lab_t44head', 'Länge [mm]', 'Length [mm]', 'Lunghezza [mm]', 'Longueur [mm]'),
  ('03leer', '', '', '', ''), ('031', '1', '1', '1', '1'), ('032', '2', '2', '2', '2'),
  ('03cm', 'cm', 'cm', 'cm', 'cm'), ('03mm', 'mm', 'mm', 'mm', 'mm'), ('03kN', 'kN', 'kN', 'kN', 'kN'), ('03grad', '°', '°', '°', '°'),
  ('03s', 's', 's', 's', 's'), ('03t', 't', 't', 't', 't'), ('03V', 'V', 'V', 'V', 'V'), ('03N', 'N', 'N', 'N', 'N'),
  ('03d', 'd', 'd', 'd', 'd'), ('03St', 'St', 'St', 'St', 'St'), ('03VM', 'VM', 'VM', 'VM', 'VM'), ('03alfa', 'α', 'α', 'α', 'α');

-- Result template (frm_Modul03.ShowSolutions on screen, the paper print by PrintKey): the values of
-- set_OutputVariablesM03 for the selected screw, words from Tab_Language in the output language. Member 1
-- is the first timber member of the calculation (for the steel-timber and three-layer layouts the form
-- swaps the two input groups); the second member is a steel plate when Mat_BT2 is S. M03-P-0046 is the note the code puts in Zusatz0.
-- Screws (fastener group 5) always take the interaction exponent 2; without axial force and axial
-- capacity (N_d / R_ax,d gives NaN) only V_d / R_d is shown.
INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('M03-V-0001', 'Dicke', 'Thickness', 'Spessore', 'Épaisseur'),
  ('M03-V-0002', 'Rohdichte', 'Density', 'Massa volumica', 'Masse volumique'),
  ('M03-V-0003', 'Winkel Kraft - Faser', 'Angle force - grain', 'Angolo forza-fibratura', 'Angle effort - fil'),
  ('M03-V-0004', 'Lochleibung', 'Embedment strength', 'Rifollamento', 'Portance locale'),
  ('M03-V-0005', 'Streckgrenze', 'Yield strength', 'Tensione di snervamento', 'Limite d''élasticité'),
  ('M03-V-0006', 'Lochleibung im Blech', 'Bearing in the plate', 'Rifollamento della piastra', 'Pression diamétrale'),
  ('M03-V-0007', 'Scherkraft', 'Shear force', 'Forza di taglio', 'Effort tranchant'),
  ('M03-V-0008', 'Axialkraft', 'Axial force', 'Forza assiale', 'Effort axial'),
  ('M03-V-0009', 'Nutzungsklasse; KLED', 'SC; load duration', 'CS; durata carico', 'CS; durée de charge'),
  ('M03-V-0010', 'Modifikationsbeiwert', 'Modification factor', 'Coeff. di correzione', 'Coeff. de modification'),
  ('M03-V-0011', 'Schraube', 'Screw', 'Vite', 'Vis'),
  ('M03-V-0012', 'Fließmoment', 'Yield moment', 'Momento di snervamento', 'Moment d''écoulement'),
  ('M03-V-0013', 'Ausziehwiderstand', 'Withdrawal capacity', 'Resistenza all''estrazione', 'Résistance à l''arrachement'),
  ('M03-V-0014', 'Tragfähigkeit je Scherfuge', 'Capacity per shear plane', 'Resistenza per sezione', 'Résistance par plan'),
  ('M03-V-0015', 'Einhängeeffekt', 'Rope effect', 'Effetto cordata', 'Effet de corde'),
  ('M03-V-0016', 'Tragfähigkeit auf Abscheren', 'Lateral capacity', 'Resistenza a taglio', 'Résistance au cisaillement'),
  ('M03-V-0017', 'Nachweis', 'Verification', 'Verifica', 'Vérification'),
  ('M03-P-0046', '(zwischen dünnem und dickem Blech interpoliert)', '(interpolated between thin and thick plate)',
   '(interpolato tra piastra sottile e spessa)', '(interpolé entre plaque mince et plaque épaisse)');

INSERT INTO Tab_TextCodeForOutput (TextKey, TextCode) VALUES ('M03-D-DIN1052-08', '
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=9,BOLD[/FONT][LDIS]0[/LDIS][FIXLH]1[/FIXLH][TXTID]Modul03[/TXTID] (DIN 1052:2008, 12.2, 12.8)[/LINE]
[/PARA]
[PARA][TAB][COL]23/L,9/R,11/R,8/L,22/L,9/R,11/R,7/L[/COL][/TAB]
[IF]Mat_BT2[IS]H[THEN][LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][VAR]BT1_HL[/VAR]||[VAR]Mat1[/VAR] [VAR]FKL1[/VAR]||[VAR]BT2_HL[/VAR]||[VAR]Mat2[/VAR] [VAR]FKL2[/VAR]|[/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M03-V-0001[/TXTID]|t[TIEF]1[/TIEF] =|[VAR]t1[/VAR]| cm|[TXTID]M03-V-0001[/TXTID]|t[TIEF]2[/TIEF] =|[VAR]t2[/VAR]| cm[/LINE]
[LINE][TXTID]M03-V-0002[/TXTID]|[SYM]r[/SYM][TIEF]1,k[/TIEF] =|[VAR]roh1[/VAR]| kg/m³|[TXTID]M03-V-0002[/TXTID]|[SYM]r[/SYM][TIEF]2,k[/TIEF] =|[VAR]roh2[/VAR]| kg/m³[/LINE]
[LINE][TXTID]M03-V-0003[/TXTID]|[SYM]a[/SYM][TIEF]1[/TIEF] =|[VAR]KFW1[/VAR]| °|[TXTID]M03-V-0003[/TXTID]|[SYM]a[/SYM][TIEF]2[/TIEF] =|[VAR]KFW2[/VAR]| °[/LINE]
[LINE][TXTID]M03-V-0004[/TXTID]|f[TIEF]h,1,d[/TIEF] =|[VAR]f_h1d[/VAR]| kN/cm²|[TXTID]M03-V-0004[/TXTID]|f[TIEF]h,2,d[/TIEF] =|[VAR]f_h2d[/VAR]| kN/cm²[/LINE]
[ELSE][LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][VAR]BT1_HL[/VAR]||[VAR]Mat1[/VAR] [VAR]FKL1[/VAR]||[VAR]BT2_HL[/VAR]||[VAR]StGuete[/VAR]|[/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M03-V-0001[/TXTID]|t[TIEF]1[/TIEF] =|[VAR]t1[/VAR]| cm|[TXTID]M03-V-0001[/TXTID]|t[TIEF]St[/TIEF] =|[VAR]tSt[/VAR]| mm[/LINE]
[LINE][TXTID]M03-V-0002[/TXTID]|[SYM]r[/SYM][TIEF]1,k[/TIEF] =|[VAR]roh1[/VAR]| kg/m³|[TXTID]M03-V-0005[/TXTID]|f[TIEF]y,k[/TIEF] =|[VAR]f_yk[/VAR]| kN/cm²[/LINE]
[LINE][TXTID]M03-V-0003[/TXTID]|[SYM]a[/SYM][TIEF]1[/TIEF] =|[VAR]KFW1[/VAR]| °||||[/LINE]
[LINE][TXTID]M03-V-0004[/TXTID]|f[TIEF]h,1,d[/TIEF] =|[VAR]f_h1d[/VAR]| kN/cm²|[TXTID]M03-V-0006[/TXTID]|V[TIEF]l,R,d[/TIEF] =|[VAR]V_lRd[/VAR]| kN[/LINE][/IF]
[LINE][TXTID]M03-V-0007[/TXTID]|V[TIEF]d[/TIEF] =|[VAR]V_d[/VAR]| kN|[TXTID]M03-V-0008[/TXTID]|N[TIEF]d[/TIEF] =|[VAR]N_d[/VAR]| kN[/LINE]
[LINE][TXTID]M03-V-0009[/TXTID]||[VAR]NKL[/VAR]; [VAR]LED[/VAR]||[TXTID]M03-V-0010[/TXTID]|k[TIEF]mod[/TIEF] =|[VAR]k_mod1[/VAR]|[/LINE]
[/PARA]
[PARA][TAB][COL]28/L,32/R,30/R,10/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M03-V-0011[/TXTID]: [VAR]Schraube[/VAR][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M03-V-0012[/TXTID]|M[TIEF]y,k[/TIEF]; M[TIEF]y,d[/TIEF] =|[VAR]M_yk[/VAR]; [VAR]M_yd[/VAR]| kNcm[/LINE]
[LINE][TXTID]AUS-0003[/TXTID]|l[TIEF]ef,Kopf[/TIEF]; l[TIEF]ef,Spitze[/TIEF] =|[VAR]l_effKopf[/VAR]; [VAR]l_effSpitze[/VAR]| cm[/LINE]
[LINE][TXTID]M03-V-0013[/TXTID]|R[TIEF]ax,d[/TIEF] =|[VAR]R_axd[/VAR]| kN[/LINE]
[LINE][TXTID]M03-V-0014[/TXTID]|[VAR]R_0d_TEXT[/VAR] =|[VAR]R_0d[/VAR]| kN[/LINE]
[IF]INTERPOLIERT[IS]True[THEN][LINE]|[VAR]Zusatz0[/VAR]||[/LINE][/IF]
[LINE][TXTID]M03-V-0015[/TXTID]|[SYM]D[/SYM]R[TIEF]d[/TIEF] =|[VAR]dR_d[/VAR]| kN[/LINE]
[LINE][TXTID]M03-V-0016[/TXTID]|R[TIEF]d[/TIEF] = [VAR]FugenFaktor[/VAR][VAR]FormelRd[/VAR] =|[VAR]R_d[/VAR]| kN[/LINE]
[IF]Faxd_ZU_Raxd[IS]NaN[THEN][LINE][TXTID]M03-V-0017[/TXTID]|V[TIEF]d[/TIEF] / R[TIEF]d[/TIEF] =|[VAR]Flad_ZU_Rlad[/VAR]| ≤ 1[/LINE]
[ELSE][LINE][TXTID]M03-V-0017[/TXTID]|(V[TIEF]d[/TIEF]/R[TIEF]d[/TIEF])² + (N[TIEF]d[/TIEF]/R[TIEF]ax,d[/TIEF])² =|[VAR]F_ZU_R[/VAR]| ≤ 1[/LINE][/IF]
[LINE][TXTID]AUS-0002[/TXTID] (1)|a[TIEF]1[/TIEF]; a[TIEF]2[/TIEF]; a[TIEF]1,t[/TIEF]; a[TIEF]2,c[/TIEF] =|[VAR]a1H1[/VAR]; [VAR]a2H1[/VAR]; [VAR]a1tH1[/VAR]; [VAR]a2cH1[/VAR]| mm[/LINE]
[IF]Mat_BT2[IS]H[THEN][LINE][TXTID]AUS-0002[/TXTID] (2)|a[TIEF]1[/TIEF]; a[TIEF]2[/TIEF]; a[TIEF]1,t[/TIEF]; a[TIEF]2,c[/TIEF] =|[VAR]a1H2[/VAR]; [VAR]a2H2[/VAR]; [VAR]a1tH2[/VAR]; [VAR]a2cH2[/VAR]| mm[/LINE][/IF]
[/PARA]
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]AUS-0007[/TXTID]: [VAR]NameSB[/VAR][VAR]TelSB[/VAR][VAR]FaxSB[/VAR], [VAR]Datum[/VAR][/LINE]
[/PARA]');
