-- struc_db: Modul10 (frm_Modul10, connection loaded perpendicular to the grain and its screw reinforcement):
-- the text boxes with the project columns they are saved in (Linked, read in that order when a position
-- opens: the material before its strength class, one-/two-sided before the connection list, and the
-- screw boxes last, since every other box empties them). GrpIndex is the input panel P01..P04. Lengths
-- in cm except the fastener diameter d_VM (mm, the form divides it by 10), F_90d in kN. Mat/FKL/
-- AnschlussTyp hold the list index of their combo box, LED/NKL/AnzahlBauteil the name of the checked
-- option. l_g (txt_VMGrp) may stay empty: no neighbouring connection. The defaults are the connection
-- StatikM10Tests checks by hand (C24 12/24, two rows of dowels d = 12 mm, F_90d = 20 kN, NKL 1, LED mittel).
CREATE TABLE Tab_Labels_Modul10 (ControlName TEXT, TextIndex TEXT, Visible BOOLEAN NOT NULL DEFAULT 1,
  Enable BOOLEAN NOT NULL DEFAULT 1, Font TEXT DEFAULT 'Microsoft Sans Serif', Size DOUBLE DEFAULT 8.25,
  Bold BOOLEAN NOT NULL DEFAULT 0, Italic BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Tab_Controls_Modul10 (ControlName TEXT, GrpIndex INT, Format TEXT, Type INT, MustInput BOOLEAN NOT NULL DEFAULT 0,
  Linked TEXT, [Default] TEXT, MinDef DOUBLE DEFAULT 0, MaxDef DOUBLE DEFAULT 0,
  MinDefInclude BOOLEAN NOT NULL DEFAULT 0, MaxDefInclude BOOLEAN NOT NULL DEFAULT 0);
INSERT INTO Tab_Controls_Modul10 (ControlName, GrpIndex, Format, Type, MustInput, Linked, [Default], MinDef, MaxDef, MinDefInclude, MaxDefInclude) VALUES
  ('txt_b', 1, '0.0', 0, 1, 'T10-01', '12', 0, 100, 0, 1),
  ('txt_h', 1, '0.0', 0, 1, 'T10-02', '24', 0, 300, 0, 1),
  ('txt_Mat', 1, NULL, 2, 1, 'T10-03', '0', 0, 0, 0, 0),
  ('txt_FKL', 1, NULL, 2, 1, 'T10-04', '5', 0, 0, 0, 0),
  ('txt_n', 2, '0', 0, 1, 'T10-05', '2', 1, 20, 1, 1),
  ('txt_h1', 2, '0.0', 0, 1, 'T10-06', '12', 0, 300, 0, 1),
  ('txt_ar', 2, '0.0', 0, 1, 'T10-07', '6', 0, 1000, 1, 1),
  ('txt_a1', 2, '0.0', 0, 1, 'T10-08', '4', 0, 300, 0, 1),
  ('txt_AnzahlBauteil', 2, NULL, 2, 1, 'T10-09', 'opt_1s', 0, 0, 0, 0),
  ('txt_AnschlussTyp', 2, NULL, 2, 1, 'T10-10', '2', 0, 0, 0, 0),
  ('txt_dVM', 2, '0', 0, 1, 'T10-11', '12', 0, 50, 0, 1),
  ('txt_tVM', 2, '0.0', 0, 1, 'T10-12', '12', 0, 100, 0, 1),
  ('txt_VMGrp', 2, '0.0', 0, 0, 'T10-13', NULL, 0, 10000, 1, 1),
  ('txt_V_d', 3, '0.00', 0, 1, 'T10-14', '20', 0, 10000, 0, 1),
  ('txt_LED', 3, NULL, 2, 1, 'T10-15', 'opt_LED3', 0, 0, 0, 0),
  ('txt_NKL', 3, NULL, 2, 1, 'T10-16', 'opt_NKL1', 0, 0, 0, 0),
  ('txt_dSr', 4, NULL, 1, 1, 'T10-17', NULL, 0, 0, 0, 0),
  ('txt_lSr', 4, NULL, 1, 1, 'T10-18', NULL, 0, 0, 0, 0),
  ('txt_SrTyp', 4, NULL, 1, 1, 'T50-01', NULL, 0, 0, 0, 0),
  ('txt_Kopfform', 4, NULL, 1, 1, 'T50-02', NULL, 0, 0, 0, 0);

-- Captions. Group boxes and panel buttons keep the designer's bold 9 pt; index labels are smaller.
INSERT INTO Tab_Labels_Modul10 (ControlName, TextIndex, Size, Bold) VALUES
  ('btn_P01', '10btn_P01', 9, 1), ('btn_P02', '10btn_P02', 9, 1), ('btn_P03', '10btn_P03', 9, 1),
  ('btn_P04', '10btn_P04', 9, 1), ('btn_P05', '10btn_P05', 9, 1),
  ('grp_Traeger', '10btn_P01', 9, 1), ('grp_VMBild', '10grp_VMBild', 9, 1), ('grp_AnzahlBauteil', '10btn_P02', 9, 1),
  ('grp_AnschlussTyp', '10grp_AnschlussTyp', 9, 1), ('grp_VMGrp', '10grp_VMGrp', 9, 1), ('grp_Belastung', '10btn_P03', 9, 1),
  ('grp_NKL', '10grp_NKL', 9, 1), ('grp_LED', '10grp_LED', 9, 1);
INSERT INTO Tab_Labels_Modul10 (ControlName, TextIndex, Size) VALUES
  ('lab_MatTraeger', '10lab_MatTraeger', 8.25), ('lab_FKLTraeger', '10lab_FKLTraeger', 8.25),
  ('lab_t11head', '10lab_t11head', 8.25), ('lab_t11symbol', '10b', 8.25), ('lab_t11index', '10leer', 6.75), ('lab_t11unit', '10cm', 8.25),
  ('lab_t12head', '10lab_t12head', 8.25), ('lab_t12symbol', '10h', 8.25), ('lab_t12index', '10leer', 6.75), ('lab_t12unit', '10cm', 8.25),
  ('lab_t21head', '10lab_t21head', 8.25), ('lab_t21symbol', '10n', 8.25), ('lab_t21index', '10leer', 6.75), ('lab_t21unit', '10leer', 8.25),
  ('lab_t22head', '10lab_t22head', 8.25), ('lab_t22symbol', '10h', 8.25), ('lab_t22index', '101', 6.75), ('lab_t22unit', '10cm', 8.25),
  ('lab_t23head', '10lab_t23head', 8.25), ('lab_t23symbol', '10a', 8.25), ('lab_t23index', '10r', 6.75), ('lab_t23unit', '10cm', 8.25),
  ('lab_t24head', '10lab_t24head', 8.25), ('lab_t24symbol', '10a', 8.25), ('lab_t24index', '101', 6.75), ('lab_t24unit', '10cm', 8.25),
  ('opt_1s', '10opt_1s', 8.25), ('opt_2s', '10opt_2s', 8.25),
  ('lab_t25head', '10lab_t25head', 8.25), ('lab_t25symbol', '10d', 8.25), ('lab_t25index', '10VM', 6.75), ('lab_t25unit', '10mm', 8.25),
  ('lab_t26head', '10lab_t26head', 8.25), ('lab_t26symbol', '10t', 8.25), ('lab_t26index', '10VM', 6.75), ('lab_t26unit', '10cm', 8.25),
  ('lab_t27head', '10lab_t27head', 8.25), ('lab_t27symbol', '10l', 8.25), ('lab_t27index', '10g', 6.75), ('lab_t27unit', '10cm', 8.25),
  ('lab_t31head', '10lab_t31head', 8.25), ('lab_t31symbol', '10F', 8.25), ('lab_t31index', '1090d', 6.75), ('lab_t31unit', '10kN', 8.25),
  ('opt_NKL1', '10opt_NKL1', 8.25), ('opt_NKL2', '10opt_NKL2', 8.25), ('opt_NKL3', '10opt_NKL3', 8.25),
  ('opt_LED1', 'optLED1', 8.25), ('opt_LED2', 'optLED2', 8.25), ('opt_LED3', 'optLED3', 8.25),
  ('opt_LED4', 'optLED4', 8.25), ('opt_LED5', 'optLED5', 8.25),
  ('lab_t41head', '10lab_t41head', 8.25), ('lab_t42head', '10lab_t42head', 8.25),
  ('lab_t43head', '10lab_t43head', 8.25), ('lab_t44head', '10lab_t44head', 8.25);

-- The connection lists (one-sided, two-sided): items each ending in "|", the form appends the index to
-- select. Nails and screws come first (t_ef up to 12·d), every later entry counts as dowel or bolt (6·d).
INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('10cbox21-0', 'Nägel|Schrauben|Stabdübel|Passbolzen|Bolzen|', 'Nails|Screws|Dowels|Fitted bolts|Bolts|',
   'Chiodi|Viti|Spinotti|Bulloni calibrati|Bulloni|', 'Pointes|Vis|Broches|Boulons ajustés|Boulons|'),
  ('10cbox21-1', 'Nägel|Schrauben|Stabdübel|Bolzen|', 'Nails|Screws|Dowels|Bolts|', 'Chiodi|Viti|Spinotti|Bulloni|', 'Pointes|Vis|Broches|Boulons|'),
  ('10btn_P01', 'Träger', 'Beam', 'Trave', 'Poutre'),
  ('10btn_P02', 'Anschluss', 'Connection', 'Collegamento', 'Assemblage'),
  ('10btn_P03', 'Belastung', 'Loading', 'Carico', 'Charge'),
  ('10btn_P04', 'Schrauben', 'Screws', 'Viti', 'Vis'),
  ('10btn_P05', 'Ergebnis', 'Result', 'Risultato', 'Résultat'),
  ('10grp_VMBild', 'Anordnung', 'Arrangement', 'Disposizione', 'Disposition'),
  ('10grp_AnschlussTyp', 'Verbindungsmittel', 'Fastener', 'Mezzo di unione', 'Organe d''assemblage'),
  ('10grp_VMGrp', 'Benachbarter Anschluss', 'Neighbouring connection', 'Collegamento adiacente', 'Assemblage voisin'),
  ('10grp_NKL', 'Nutzungsklasse', 'Service class', 'Classe di servizio', 'Classe de service'),
  ('10grp_LED', 'Klasse der Lasteinwirkungsdauer', 'Load-duration class', 'Classe di durata del carico', 'Classe de durée de charge'),
  ('10lab_MatTraeger', 'Material :', 'Material:', 'Materiale:', 'Matériau :'),
  ('10lab_FKLTraeger', 'Festigkeitsklasse :', 'Strength class:', 'Classe di resistenza:', 'Classe de résistance :'),
  ('10lab_t11head', 'Trägerbreite', 'Beam width', 'Larghezza della trave', 'Largeur de la poutre'),
  ('10lab_t12head', 'Trägerhöhe', 'Beam depth', 'Altezza della trave', 'Hauteur de la poutre'),
  ('10lab_t21head', 'Anzahl der Reihen', 'Number of rows', 'Numero di file', 'Nombre de rangées'),
  ('10lab_t22head', 'Oberste Reihe - unbel. Rand', 'Top row - unloaded edge', 'Fila superiore - bordo scarico', 'Rangée sup. - bord non chargé'),
  ('10lab_t23head', 'Äußere VM in Faserrichtung', 'Outer fasteners along grain', 'Mezzi esterni lungo la fibra', 'Organes ext. selon le fil'),
  ('10lab_t24head', 'Reihenabstand', 'Row spacing', 'Interasse delle file', 'Espacement des rangées'),
  ('10opt_1s', 'einseitig', 'one-sided', 'su un lato', 'unilatéral'),
  ('10opt_2s', 'zweiseitig', 'two-sided', 'su due lati', 'bilatéral'),
  ('10lab_t25head', 'Durchmesser', 'Diameter', 'Diametro', 'Diamètre'),
  ('10lab_t26head', 'Einbindetiefe', 'Penetration depth', 'Profondità di infissione', 'Profondité d''ancrage'),
  ('10lab_t27head', 'Lichter Abstand', 'Clear distance', 'Distanza netta', 'Distance libre'),
  ('10lab_t31head', 'Querzugkraft', 'Force perp. to grain', 'Forza perp. alla fibra', 'Effort perp. au fil'),
  ('10opt_NKL1', 'NKL 1', 'SC 1', 'CS 1', 'CS 1'),
  ('10opt_NKL2', 'NKL 2', 'SC 2', 'CS 2', 'CS 2'),
  ('10opt_NKL3', 'NKL 3', 'SC 3', 'CS 3', 'CS 3'),
  ('10lab_t41head', 'Schraubentyp', 'Screw type', 'Tipo di vite', 'Type de vis'),
  ('10lab_t42head', 'Kopfform', 'Head form', 'Forma della testa', 'Forme de tête'),
  ('10lab_t43head', 'Durchmesser [mm]', 'Diameter [mm]', 'Diametro [mm]', 'Diamètre [mm]'),
  ('10lab_t44head', 'Länge [mm]', 'Length [mm]', 'Lunghezza [mm]', 'Longueur [mm]'),
  ('10leer', '', '', '', ''), ('10cm', 'cm', 'cm', 'cm', 'cm'), ('10mm', 'mm', 'mm', 'mm', 'mm'), ('10kN', 'kN', 'kN', 'kN', 'kN'),
  ('10a', 'a', 'a', 'a', 'a'), ('10b', 'b', 'b', 'b', 'b'), ('10d', 'd', 'd', 'd', 'd'), ('10F', 'F', 'F', 'F', 'F'),
  ('10h', 'h', 'h', 'h', 'h'), ('10l', 'l', 'l', 'l', 'l'), ('10n', 'n', 'n', 'n', 'n'), ('10t', 't', 't', 't', 't'),
  ('101', '1', '1', '1', '1'), ('10r', 'r', 'r', 'r', 'r'), ('10g', 'g', 'g', 'g', 'g'), ('10VM', 'VM', 'VM', 'VM', 'VM'),
  ('1090d', '90,d', '90,d', '90,d', '90,d');

-- Output (OUTPUT_GUIDE.md): the result template, shown by frm_Modul10.ShowSolutions (620 x 260 px: 20 lines)
-- and printed under the PrintKey; values from set_OutputVariablesM10 (f_t,90 in N/mm², d_VM and l_ef in mm,
-- t_ef in cm), formulas M10-F-nn from the norm databases' Tab_Formeln (65_modul10_formeln.sql), words
-- M10-V-nnnn here and AUS-nnnn (50_ausgabe.sql) in the output language; M10-D-DIN1052-08.xml uses the same.
INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('M10-V-0001', 'Eingabewerte', 'Input values', 'Valori di input', 'Données d''entrée'),
  ('M10-V-0002', 'Trägerbreite', 'Beam width', 'Larghezza trave', 'Largeur de poutre'),
  ('M10-V-0003', 'Trägerhöhe', 'Beam depth', 'Altezza trave', 'Hauteur de poutre'),
  ('M10-V-0004', 'Baustoff', 'Material', 'Materiale', 'Matériau'),
  ('M10-V-0005', 'Klassen', 'Classes', 'Classi', 'Classes'),
  ('M10-V-0006', 'Anzahl der Reihen', 'Number of rows', 'Numero di file', 'Nombre de rangées'),
  ('M10-V-0007', 'Reihenabstand', 'Row spacing', 'Interasse file', 'Espacement rangées'),
  ('M10-V-0008', 'Abstand unbel. Rand', 'Dist. unloaded edge', 'Dist. bordo scarico', 'Dist. bord non chargé'),
  ('M10-V-0009', 'Abstand äußere VM', 'Spacing outer fasteners', 'Dist. mezzi esterni', 'Dist. organes extérieurs'),
  ('M10-V-0010', 'einseitig', 'one-sided', 'un lato', 'unilatéral'),
  ('M10-V-0011', 'zweiseitig', 'two-sided', 'due lati', 'bilatéral'),
  ('M10-V-0012', 'Einbindetiefe', 'Penetration depth', 'Profondità infissione', 'Profondeur d''ancrage'),
  ('M10-V-0013', 'Querzugkraft', 'Force perp. to grain', 'Forza perp. alla fibra', 'Effort perp. au fil'),
  ('M10-V-0014', 'Nachbaranschluss', 'Adjacent connection', 'Collegamento adiacente', 'Assemblage voisin'),
  ('M10-V-0015', 'Queranschluss', 'Transverse connection', 'Collegamento trasversale', 'Assemblage transversal'),
  ('M10-V-0016', 'Querzugfestigkeit', 'Tension strength perp.', 'Resist. trazione perp.', 'Résist. traction perp.'),
  ('M10-V-0017', 'Wirksame Anschlusstiefe', 'Effective conn. depth', 'Profondità efficace', 'Profondeur efficace'),
  ('M10-V-0018', 'Höhenverhältnis', 'Depth ratio', 'Rapporto altezze', 'Rapport des hauteurs'),
  ('M10-V-0019', 'Tragfähigkeit', 'Resistance', 'Resistenza', 'Résistance'),
  ('M10-V-0020', 'Verstärkung erforderlich', 'Reinforcement required', 'Rinforzo necessario', 'Renforcement nécessaire'),
  ('M10-V-0021', 'Keine Verstärkung erforderlich', 'No reinforcement required', 'Rinforzo non necessario', 'Pas de renforcement nécessaire'),
  ('M10-V-0022', 'Verstärkung', 'Reinforcement', 'Rinforzo', 'Renforcement'),
  ('M10-V-0023', 'Je Schraube', 'Per screw', 'Per vite', 'Par vis'),
  ('M10-V-0024', 'Nachweis', 'Verification', 'Verifica', 'Vérification'),
  ('M10-V-0025', 'Modifikation, Sicherheit', 'Modification, safety', 'Modifica, sicurezza', 'Modification, sécurité'),
  ('M10-V-0026', 'Beiwerte', 'Factors', 'Coefficienti', 'Coefficients');

INSERT INTO Tab_TextCodeForOutput (TextKey, TextCode) VALUES ('M10-D-DIN1052-08', '
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=9,BOLD[/FONT][LDIS]0[/LDIS][FIXLH]1[/FIXLH][TXTID]Modul10[/TXTID] (DIN 1052:2008, 11.1.5)[/LINE]
[/PARA]
[PARA][TAB][COL]24/L,9/R,11/R,6/L,25/L,9/R,11/R,5/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M10-V-0002[/TXTID]|b =|[VAR]b[/VAR]| cm|[TXTID]M10-V-0003[/TXTID]|h =|[VAR]h[/VAR]| cm[/LINE]
[LINE][TXTID]M10-V-0004[/TXTID]||[VAR]MAT[/VAR] [VAR]FKL[/VAR]||[TXTID]M10-V-0005[/TXTID]||[VAR]NKL[/VAR] ; [VAR]LED[/VAR]|[/LINE]
[LINE][TXTID]M10-V-0006[/TXTID]|n =|[VAR]n[/VAR]||[TXTID]M10-V-0007[/TXTID]|a[TIEF]1[/TIEF] =|[VAR]a_1[/VAR]| cm[/LINE]
[LINE][TXTID]M10-V-0008[/TXTID]|h[TIEF]1[/TIEF] =|[VAR]h_1[/VAR]| cm|[TXTID]M10-V-0009[/TXTID]|a[TIEF]r[/TIEF] =|[VAR]a_r[/VAR]| cm[/LINE]
[LINE][VAR]Anschluss[/VAR], [IF]einseitig[IS]TRUE[THEN][TXTID]M10-V-0010[/TXTID][ELSE][TXTID]M10-V-0011[/TXTID][/IF]|d[TIEF]VM[/TIEF] =|[VAR]d_VM[/VAR]| mm|[TXTID]M10-V-0012[/TXTID]|t[TIEF]VM[/TIEF] =|[VAR]t_VM[/VAR]| cm[/LINE]
[LINE][TXTID]M10-V-0013[/TXTID]|F[TIEF]90,d[/TIEF] =|[VAR]F_90d[/VAR]| kN|[TXTID]M10-V-0014[/TXTID]|l[TIEF]g[/TIEF] =|[VAR]l_g[/VAR]| cm[/LINE]
[/PARA]
[PARA][TAB][COL]34/L,34/R,21/R,11/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M10-V-0015[/TXTID][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M10-V-0025[/TXTID]|k[TIEF]mod[/TIEF] ; [SYM]g[/SYM][TIEF]M[/TIEF] =|[VAR]k_mod[/VAR] ; [VAR]g_M[/VAR]|[/LINE]
[LINE][TXTID]M10-V-0016[/TXTID]|[FORM]M10-F-01[/FORM] =|[VAR]f__t90d[/VAR]| N/mm²[/LINE]
[LINE][TXTID]M10-V-0017[/TXTID]|t[TIEF]ef[/TIEF] = min {[VAR]Formel_tef[/VAR]} =|[VAR]t_ef[/VAR]| cm[/LINE]
[LINE][TXTID]M10-V-0018[/TXTID]|[SYM]a[/SYM] = 1 - h[TIEF]1[/TIEF] / h =|[VAR]alfa[/VAR]|[/LINE]
[LINE][TXTID]M10-V-0026[/TXTID]|k[TIEF]s[/TIEF] ; k[TIEF]r[/TIEF] ; k[TIEF]g[/TIEF] =|[VAR]k_s[/VAR]; [VAR]k_r[/VAR]; [VAR]k_g[/VAR]|[/LINE]
[LINE][TXTID]M10-V-0019[/TXTID]|[FORM]M10-F-02[/FORM] =|[VAR]R_90d[/VAR]| kN[/LINE]
[IF]Verstaerkung[IS]TRUE[THEN][LINE][TXTID]M10-V-0020[/TXTID]|[FORM]M10-F-03[/FORM] =|[VAR]F_t90d[/VAR]| kN[/LINE][ELSE][LINE][TXTID]M10-V-0021[/TXTID] (F[TIEF]90,d[/TIEF] ≤ R[TIEF]90,d[/TIEF])[/LINE][/IF]
[/PARA]
[PARA][TAB][COL]34/L,34/R,21/R,11/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M10-V-0022[/TXTID]: [VAR]Schraube[/VAR][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]AUS-0003[/TXTID]|l[TIEF]ef[/TIEF] = min {[VAR]l_ef_u[/VAR] ; [VAR]l_ef_o[/VAR]} =|[VAR]l_ef[/VAR]| mm[/LINE]
[LINE][TXTID]M10-V-0023[/TXTID]|[FORM]M10-F-04[/FORM] =|[VAR]R_axd[/VAR]| kN[/LINE]
[LINE][TXTID]M10-V-0024[/TXTID]|F[TIEF]t,90,d[/TIEF] ≤ n · R[TIEF]ax,d[/TIEF] = [VAR]n_Sr[/VAR] · [VAR]R_axd[/VAR] =|[VAR]R_axd_ges[/VAR]| kN[/LINE]
[/PARA]
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]AUS-0007[/TXTID]: [VAR]NameSB[/VAR][VAR]TelSB[/VAR][VAR]FaxSB[/VAR], [VAR]Datum[/VAR][/LINE]
[/PARA]');
