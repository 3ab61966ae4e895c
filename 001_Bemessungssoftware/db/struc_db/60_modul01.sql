-- struc_db: Modul01 (frm_Modul01, fastening of on-rafter insulation with screws). Its MELLENIA_Tab_Module row
-- is in 30_ui.sql. Panels P01 project, P02 building / roof / wind, P03 roofing and snow, P04 insulation and
-- counter batten, P05 screw, P06 result; GrpIndex is the panel. Units as the form reads them: building
-- height, rafter and eaves length in m, area in m², rafter spacing in cm, roofing and snow load in N/m²,
-- wind pressure in kN/m², insulation, batten and boarding in mm, E and sigma_10 of the insulation in N/mm².
-- Linked: the project columns, read back in the sort order of Linked when a position opens, so an option
-- comes before the boxes it fills and the four screw boxes (T50-10..13) come last: every other box empties them.
-- A new position sets every box to its Default in the form's control order, after the options fill their
-- boxes: the roofing load and the snow load default to what options opt_g1 and opt_s1 (zone 1, altitude up to
-- 400 m) give.
CREATE TABLE Tab_Labels_Modul01 (ControlName TEXT, TextIndex TEXT, Visible BOOLEAN NOT NULL DEFAULT 1,
  Enable BOOLEAN NOT NULL DEFAULT 1, Font TEXT DEFAULT 'Microsoft Sans Serif', Size DOUBLE DEFAULT 8.25,
  Bold BOOLEAN NOT NULL DEFAULT 0, Italic BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Tab_Controls_Modul01 (ControlName TEXT, GrpIndex INT, Format TEXT, Type INT, MustInput BOOLEAN NOT NULL DEFAULT 0,
  Linked TEXT, [Default] TEXT, MinDef DOUBLE DEFAULT 0, MaxDef DOUBLE DEFAULT 0,
  MinDefInclude BOOLEAN NOT NULL DEFAULT 0, MaxDefInclude BOOLEAN NOT NULL DEFAULT 0);

INSERT INTO Tab_Controls_Modul01 (ControlName, GrpIndex, Format, Type, MustInput, Linked, [Default], MinDef, MaxDef, MinDefInclude, MaxDefInclude) VALUES
  ('txt_Projekt', 1, NULL, 1, 0, 'T50-01', NULL, 0, 0, 0, 0),
  ('txt_Auftrag', 1, NULL, 1, 0, 'T50-02', NULL, 0, 0, 0, 0),
  ('txt_Strasse', 1, NULL, 1, 0, 'T50-03', NULL, 0, 0, 0, 0),
  ('txt_Ort', 1, NULL, 1, 0, 'T50-04', NULL, 0, 0, 0, 0),
  ('txt_Tel', 1, NULL, 1, 0, 'T50-05', NULL, 0, 0, 0, 0),
  ('txt_Fax', 1, NULL, 1, 0, 'T50-06', NULL, 0, 0, 0, 0),
  ('txt_Mail', 1, NULL, 1, 0, 'T50-07', NULL, 0, 0, 0, 0),
  ('txt_optHoehe', 2, '0.0', 0, 1, 'T10-01', '10', 0, 25, 0, 1),
  ('txt_DN', 2, '0.0', 0, 1, 'T10-02', '35', 0, 75, 0, 1),
  ('txt_eSp', 2, '0.0', 0, 1, 'T10-03', '70', 0, 200, 0, 1),
  ('txt_optDach', 2, NULL, 2, 1, 'T10-04', 'opt24', 0, 0, 0, 0),
  ('txt_lSp', 2, '0.00', 0, 1, 'T10-05', NULL, 0, 50, 0, 1),
  ('txt_lTraufe', 2, '0.00', 0, 1, 'T10-06', NULL, 0, 200, 0, 1),
  ('txt_A', 2, '0.0', 0, 0, 'T10-07', NULL, 0, 20000, 1, 1),
  ('txt_optWLZ', 2, NULL, 2, 1, 'T10-08', 'opt_WLZ1', 0, 0, 0, 0),
  ('txt_ddOrt', 2, NULL, 2, 0, 'T10-09', '0', 0, 0, 0, 0),
  ('txt_qWind', 2, '0.00', 0, 0, 'T10-10', NULL, 0, 5, 0, 1),
  ('txt_optHNN', 2, NULL, 2, 0, NULL, 'opt26', 0, 0, 0, 0),
  ('txt_optg', 3, NULL, 2, 1, 'T10-11', 'opt_g1', 0, 0, 0, 0),
  ('txt_g', 3, '0', 0, 1, 'T10-12', '300', 0, 5000, 0, 1),
  ('txt_gText', 3, NULL, 1, 0, 'T50-08', NULL, 0, 0, 0, 0),
  ('txt_opts', 3, NULL, 2, 1, 'T10-13', 'opt_s1', 0, 0, 0, 0),
  ('txt_chk', 3, NULL, 2, 0, 'T10-14', '0', 0, 0, 0, 0),
  ('txt_HueNN', 3, '0', 0, 1, 'T10-15', NULL, 0, 3000, 1, 1),
  ('txt_s', 3, '0', 0, 1, 'T10-16', '650', 0, 20000, 0, 1),
  ('txt_opt4', 4, NULL, 2, 1, 'T10-17', 'opt41', 0, 0, 0, 0),
  ('txt_d_Dae', 4, '0', 0, 1, 'T10-18', NULL, 0, 400, 0, 1),
  ('txt_E_Dae', 4, '0.00', 0, 1, 'T10-19', NULL, 0, 100, 0, 1),
  ('txt_Sig10', 4, '0.000', 0, 1, 'T10-20', NULL, 0.05, 1, 1, 1),
  ('txt_DaeName', 4, NULL, 1, 0, 'T50-09', NULL, 0, 0, 0, 0),
  ('txt_optGLMat', 4, NULL, 2, 1, 'T10-21', 'opt_Mat1GL', 0, 0, 0, 0),
  ('txt_optGL1', 4, NULL, 2, 1, 'T10-22', 'opt_GL11', 0, 0, 0, 0),
  ('txt_optGL2', 4, NULL, 2, 0, NULL, 'opt_GL21', 0, 0, 0, 0),
  ('txt_bGL', 4, '0', 0, 1, 'T10-23', NULL, 0, 200, 0, 1),
  ('txt_hGL', 4, '0', 0, 1, 'T10-24', NULL, 0, 300, 0, 1),
  ('txt_t1UK', 4, '0', 0, 1, 'T10-25', '24', 0, 100, 1, 1),
  ('txt_AlfaSr', 4, '0', 0, 1, 'T10-26', '65', 30, 90, 1, 1),
  ('txt_opt51', 5, NULL, 2, 0, 'T10-27', 'opt51A', 0, 0, 0, 0),
  ('txt_dSr', 5, NULL, 1, 1, 'T50-10', NULL, 0, 0, 0, 0),
  ('txt_lSr', 5, NULL, 1, 1, 'T50-11', NULL, 0, 0, 0, 0),
  ('txt_SrTyp', 5, NULL, 1, 1, 'T50-12', NULL, 0, 0, 0, 0),
  ('txt_Kopfform', 5, NULL, 1, 1, 'T50-13', NULL, 0, 0, 0, 0),
  ('txt_Pakete', 0, '0', 0, 0, NULL, NULL, 0, 0, 0, 0);

-- Captions. Symbol, index and unit labels share their texts (01sym_*, 01idx_*, 01unit_*). lab_t46head and
-- lab_t47head stay hidden: their text is the result's headline (SrAnordnung). The altitude options of grp23
-- are not read (the altitude is typed) and the package count is hidden in MELLENIA: they stay hidden.
INSERT INTO Tab_Labels_Modul01 (ControlName, TextIndex, Visible, Size, Bold) VALUES
  ('btn_P01', '01btn_P01', 1, 9, 1), ('btn_P02', '01btn_P02', 1, 9, 1), ('btn_P03', '01btn_P03', 1, 9, 1),
  ('btn_P04', '01btn_P04', 1, 9, 1), ('btn_P05', '01btn_P05', 1, 9, 1), ('btn_P06', '01btn_P06', 1, 9, 1),
  ('lab_t11head', '01lab_t11head', 1, 8, 0), ('lab_t12head', '01lab_t12head', 1, 8, 0),
  ('lab_t13head', '01lab_t13head', 1, 8, 0), ('lab_t14head', '01lab_t14head', 1, 8, 0),
  ('lab_t15head', '01lab_t15head', 1, 8, 0), ('lab_t16head', '01lab_t16head', 1, 8, 0),
  ('lab_t17head', '01lab_t17head', 1, 8, 0),
  ('grp21', '01grp21', 1, 8.25, 1),
  ('lab_t25head', '01lab_t25head', 1, 8, 0), ('lab_t25symbol', '01sym_h', 1, 8.25, 0),
  ('lab_t25index', '01idx_leer', 1, 6.75, 0), ('lab_t25unit', '01unit_m', 1, 8.25, 0),
  ('grp22', '01grp22', 1, 8.25, 1),
  ('lab_t21head', '01lab_t21head', 1, 8, 0), ('lab_t21symbol', '01sym_alfa', 1, 8.25, 0),
  ('lab_t21index', '01idx_leer', 1, 6.75, 0), ('lab_t21unit', '01unit_grad', 1, 8.25, 0),
  ('lab_t22head', '01lab_t22head', 1, 8, 0), ('lab_t22symbol', '01sym_e', 1, 8.25, 0),
  ('lab_t22index', '01idx_Sp', 1, 6.75, 0), ('lab_t22unit', '01unit_cm', 1, 8.25, 0),
  ('lab_t26head', '01lab_t26head', 1, 8, 0), ('opt24', '01opt24', 1, 8.25, 0), ('opt25', '01opt25', 1, 8.25, 0),
  ('lab_t23head', '01lab_t23head', 1, 8, 0), ('lab_t23symbol', '01sym_l', 1, 8.25, 0),
  ('lab_t23index', '01idx_Sp', 1, 6.75, 0), ('lab_t23unit', '01unit_m', 1, 8.25, 0),
  ('lab_t24head', '01lab_t24head', 1, 8, 0), ('lab_t24symbol', '01sym_A', 1, 8.25, 0),
  ('lab_t24index', '01idx_leer', 1, 6.75, 0), ('lab_t24unit', '01unit_m2', 1, 8.25, 0),
  ('lab_t28head', '01lab_t28head', 1, 8, 0), ('lab_t28symbol', '01sym_l', 1, 8.25, 0),
  ('lab_t28index', '01idx_T', 1, 6.75, 0), ('lab_t28unit', '01unit_m', 1, 8.25, 0),
  ('grp24', '01grp24', 1, 8.25, 1), ('opt_WLZ1', '01opt_WLZ1', 1, 8.25, 0), ('opt_WLZ2', '01opt_WLZ2', 1, 8.25, 0),
  ('opt_WLZ3', '01opt_WLZ3', 1, 8.25, 0), ('opt_WLZ4', '01opt_WLZ4', 1, 8.25, 0), ('opt_WLZ0', '01opt_WLZ0', 1, 8.25, 0),
  ('lab_t27head', '01lab_t27head', 1, 8, 0), ('lab_t27symbol', '01sym_q', 1, 8.25, 0),
  ('lab_t27index', '01idx_p', 1, 6.75, 0), ('lab_t27unit', '01unit_kNm2', 1, 8.25, 0),
  ('grp23', '01grp23', 0, 8.25, 1),
  ('grp31', '01grp31', 1, 8.25, 1), ('opt_g1', '01opt_g1', 1, 8.25, 0), ('opt_g2', '01opt_g2', 1, 8.25, 0),
  ('opt_g3', '01opt_g3', 1, 8.25, 0), ('opt_g4', '01opt_g4', 1, 8.25, 0),
  ('lab_t31head', '01lab_t31head', 1, 8, 0), ('lab_t31symbol', '01sym_g', 1, 8.25, 0),
  ('lab_t31index', '01idx_leer', 1, 6.75, 0), ('lab_t31unit', '01unit_Nm2', 1, 8.25, 0),
  ('grp32', '01grp32', 1, 8.25, 1), ('opt_s1', '01opt_s1', 1, 8.25, 0), ('opt_s2', '01opt_s2', 1, 8.25, 0),
  ('opt_s3', '01opt_s3', 1, 8.25, 0), ('opt_s4', '01opt_s4', 1, 8.25, 0), ('opt_s5', '01opt_s5', 1, 8.25, 0),
  ('opt_s6', '01opt_s6', 1, 8.25, 0), ('chk_31', '01txt31F1', 1, 8.25, 0),
  ('lab_t32head', '01lab_t32head', 1, 8, 0), ('lab_t32symbol', '01sym_s', 1, 8.25, 0),
  ('lab_t32index', '01idx_k', 1, 6.75, 0), ('lab_t32unit', '01unit_Nm2', 1, 8.25, 0),
  ('lab_t33head', '01lab_t33head', 1, 8, 0), ('lab_t33symbol', '01sym_A', 1, 8.25, 0),
  ('lab_t33index', '01idx_leer', 1, 6.75, 0), ('lab_t33unit', '01unit_m', 1, 8.25, 0),
  ('grp41', '01grp41', 1, 8.25, 1), ('opt41', '01opt41', 1, 8.25, 0), ('opt42', '01opt42', 1, 8.25, 0),
  ('lab_t46head', '01lab_t46head', 0, 8, 0), ('lab_t47head', '01lab_t47head', 0, 8, 0),
  ('lab_t41head', '01lab_t41head', 1, 8, 0), ('lab_t41symbol', '01sym_d', 1, 8.25, 0),
  ('lab_t41index', '01idx_D', 1, 6.75, 0), ('lab_t41unit', '01unit_mm', 1, 8.25, 0),
  ('lab_t42head', '01lab_t42head', 1, 8, 0), ('lab_t42symbol', '01sym_E', 1, 8.25, 0),
  ('lab_t42index', '01idx_D', 1, 6.75, 0), ('lab_t42unit', '01unit_Nmm2', 1, 8.25, 0),
  ('lab_t43head', '01lab_t43head', 1, 8, 0), ('lab_t43symbol', '01sym_sigma', 1, 8.25, 0),
  ('lab_t43index', '01idx_10', 1, 6.75, 0), ('lab_t43unit', '01unit_Nmm2', 1, 8.25, 0),
  ('lab_t45head', '01lab_t45head', 1, 8, 0),
  ('grp43', '01grp43', 1, 8.25, 1), ('opt_Mat1GL', '01opt_Mat1GL', 1, 8.25, 0), ('opt_Mat2GL', '01opt_Mat2GL', 1, 8.25, 0),
  ('opt_GL11', '01opt_GL11', 1, 8.25, 0), ('opt_GL12', '01opt_GL12', 1, 8.25, 0), ('opt_GL13', '01opt_GL13', 1, 8.25, 0),
  ('opt_GL14', '01opt_GL14', 1, 8.25, 0), ('opt_GL15', '01opt_GL15', 1, 8.25, 0),
  ('opt_GL21', '01opt_GL21', 1, 8.25, 0), ('opt_GL22', '01opt_GL22', 1, 8.25, 0),
  ('lab_t48_1', '01sym_h', 1, 8.25, 0), ('lab_t48_2', '01unit_mm', 1, 8.25, 0),
  ('lab_t48_3', '01sym_b', 1, 8.25, 0), ('lab_t48_4', '01unit_mm', 1, 8.25, 0),
  ('lab_t49head', '01lab_t49head', 1, 8, 0), ('lab_t49symbol', '01sym_alfa', 1, 8.25, 0),
  ('lab_t49index', '01idx_Sr', 1, 6.75, 0), ('lab_t49unit', '01unit_grad', 1, 8.25, 0),
  ('grp42', '01grp42', 1, 8.25, 1),
  ('lab_t44head', '01lab_t44head', 1, 8, 0), ('lab_t44symbol', '01sym_t', 1, 8.25, 0),
  ('lab_t44index', '01idx_UK', 1, 6.75, 0), ('lab_t44unit', '01unit_mm', 1, 8.25, 0),
  ('lab_t51head', '01lab_t51head', 1, 8, 0), ('lab_t52head', '01lab_t52head', 1, 8, 0),
  ('lab_t53head', '01lab_t53head', 1, 8, 0), ('lab_t54head', '01lab_t54head', 1, 8, 0),
  ('opt51A', '01opt51A', 1, 8.25, 0), ('opt51B', '01opt51B', 1, 8.25, 0), ('opt51C', '01opt51C', 1, 8.25, 0),
  ('lab_t61head', '01lab_t61head', 0, 8, 0);

-- The code's own keys: site lists of the wind zones (items ending in "|"; the form appends the index to
-- select), arrangement prefixes of the screw tooltips and the causes of failure (Mod_StatikM01_Berechnung),
-- the wind and snow words the result fills in (set_OutputVariablesM01, output language).
INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('01cbox-0', 'Binnenland|', 'Inland|', 'Entroterra|', 'Intérieur des terres|'),
  ('01cbox-1', 'Binnenland|Küste und Inseln der Ostsee|', 'Inland|Baltic Sea coast and islands|',
   'Entroterra|Costa e isole del Mar Baltico|', 'Intérieur des terres|Côte et îles de la mer Baltique|'),
  ('01cbox-2', 'Binnenland|Küste und Inseln der Ostsee|', 'Inland|Baltic Sea coast and islands|',
   'Entroterra|Costa e isole del Mar Baltico|', 'Intérieur des terres|Côte et îles de la mer Baltique|'),
  ('01cbox-3', 'Binnenland|Küste der Nord- und Ostsee, Inseln der Ostsee|Inseln der Nordsee|',
   'Inland|North Sea and Baltic coast, Baltic islands|North Sea islands|',
   'Entroterra|Coste del Mare del Nord e del Baltico, isole del Baltico|Isole del Mare del Nord|',
   'Intérieur des terres|Côtes de la mer du Nord et de la Baltique, îles de la Baltique|Îles de la mer du Nord|'),
  ('01glob0001', 'wechselseitig: ', 'alternating: ', 'alternate: ', 'alternées : '),
  ('01glob0002', 'paarweise: ', 'in pairs: ', 'a coppie: ', 'par paires : '),
  ('01URSACHE1', 'Dämmstoffdicke außerhalb des Anwendungsbereichs', 'Insulation thickness outside the scope',
   'Spessore dell''isolante fuori dal campo d''impiego', 'Épaisseur d''isolant hors du domaine d''emploi'),
  ('01URSACHE2', 'Druckspannung der Dämmung überschritten', 'Compressive stress of the insulation exceeded',
   'Tensione di compressione dell''isolante superata', 'Contrainte de compression de l''isolant dépassée'),
  ('01URSACHE3', 'Tragfähigkeit der Konterlatte', 'Capacity of the counter batten', 'Portata del controlistello',
   'Résistance de la contre-latte'),
  ('01URSACHE4', 'Tragfähigkeit der Schraube', 'Capacity of the screw', 'Portata della vite', 'Résistance de la vis'),
  ('01URSACHE5', 'Schraube zu kurz', 'Screw too short', 'Vite troppo corta', 'Vis trop courte'),
  ('01txt31F1', 'Norddeutsches Tiefland', 'North German Plain', 'Bassopiano della Germania settentrionale',
   'Plaine d''Allemagne du Nord'),
  ('M01-P-0040', 'Windzone', 'Wind zone', 'Zona di vento', 'Zone de vent'),
  ('M01-P-0040a', 'Windzone (q eingegeben)', 'Wind zone (q entered)', 'Zona di vento (q inserita)', 'Zone de vent (q saisie)'),
  ('M01-P-0041', 'Standort', 'Site', 'Sito', 'Site'),
  ('M01-P-0041a', 'Geschwindigkeitsdruck', 'Velocity pressure', 'Pressione cinetica', 'Pression dynamique');

-- Captions of the form (input language).
INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('01btn_P01', 'Projekt', 'Project', 'Progetto', 'Projet'),
  ('01btn_P02', 'Dach, Wind', 'Roof, wind', 'Tetto, vento', 'Toiture, vent'),
  ('01btn_P03', 'Lasten', 'Loads', 'Carichi', 'Charges'),
  ('01btn_P04', 'Dämmung', 'Insulation', 'Isolamento', 'Isolation'),
  ('01btn_P05', 'Schrauben', 'Screws', 'Viti', 'Vis'),
  ('01btn_P06', 'Ergebnis', 'Result', 'Risultato', 'Résultat'),
  ('01lab_t11head', 'Projekt', 'Project', 'Progetto', 'Projet'),
  ('01lab_t12head', 'Auftraggeber', 'Client', 'Committente', 'Maître d''ouvrage'),
  ('01lab_t13head', 'Straße', 'Street', 'Via', 'Rue'),
  ('01lab_t14head', 'PLZ, Ort', 'Postcode, town', 'CAP, località', 'Code postal, ville'),
  ('01lab_t15head', 'Telefon', 'Telephone', 'Telefono', 'Téléphone'),
  ('01lab_t16head', 'Fax', 'Fax', 'Fax', 'Fax'),
  ('01lab_t17head', 'E-Mail', 'E-mail', 'E-mail', 'E-mail'),
  ('01grp21', 'Gebäude', 'Building', 'Edificio', 'Bâtiment'),
  ('01lab_t25head', 'Gebäudehöhe', 'Building height', 'Altezza dell''edificio', 'Hauteur du bâtiment'),
  ('01grp22', 'Dach', 'Roof', 'Tetto', 'Toiture'),
  ('01lab_t21head', 'Dachneigung', 'Roof pitch', 'Pendenza del tetto', 'Pente de la toiture'),
  ('01lab_t22head', 'Sparrenabstand', 'Rafter spacing', 'Interasse dei travetti', 'Entraxe des chevrons'),
  ('01lab_t26head', 'Dachform', 'Roof shape', 'Forma del tetto', 'Forme de la toiture'),
  ('01opt24', 'Satteldach', 'Duopitch roof', 'Tetto a due falde', 'Toiture à deux versants'),
  ('01opt25', 'Pultdach', 'Monopitch roof', 'Tetto a una falda', 'Toiture à un versant'),
  ('01lab_t23head', 'Sparrenlänge', 'Rafter length', 'Lunghezza del travetto', 'Longueur du chevron'),
  ('01lab_t24head', 'Dachfläche', 'Roof area', 'Superficie del tetto', 'Surface de toiture'),
  ('01lab_t28head', 'Trauflänge', 'Eaves length', 'Lunghezza della gronda', 'Longueur d''égout'),
  ('01grp24', 'Windzone (DIN 1055-4)', 'Wind zone (DIN 1055-4)', 'Zona di vento (DIN 1055-4)', 'Zone de vent (DIN 1055-4)'),
  ('01opt_WLZ1', 'Zone 1', 'Zone 1', 'Zona 1', 'Zone 1'),
  ('01opt_WLZ2', 'Zone 2', 'Zone 2', 'Zona 2', 'Zone 2'),
  ('01opt_WLZ3', 'Zone 3', 'Zone 3', 'Zona 3', 'Zone 3'),
  ('01opt_WLZ4', 'Zone 4', 'Zone 4', 'Zona 4', 'Zone 4'),
  ('01opt_WLZ0', 'Geschwindigkeitsdruck eingeben', 'Enter the velocity pressure', 'Inserire la pressione cinetica',
   'Saisir la pression dynamique'),
  ('01lab_t27head', 'Geschwindigkeitsdruck', 'Velocity pressure', 'Pressione cinetica', 'Pression dynamique'),
  ('01grp23', 'Geländehöhe', 'Altitude', 'Altitudine', 'Altitude'),
  ('01grp31', 'Dacheindeckung', 'Roofing', 'Manto di copertura', 'Couverture'),
  ('01opt_g1', 'g = 0,30 kN/m²: Blech, Faserzement', 'g = 0.30 kN/m²: sheet metal, fibre cement',
   'g = 0,30 kN/m²: lamiera, fibrocemento', 'g = 0,30 kN/m²: tôle, fibres-ciment'),
  ('01opt_g2', 'g = 0,55 kN/m²: Dachziegel, Betonsteine', 'g = 0.55 kN/m²: clay or concrete tiles',
   'g = 0,55 kN/m²: tegole, coppi', 'g = 0,55 kN/m²: tuiles'),
  ('01opt_g3', 'g = 0,75 kN/m²: Biberschwanz, Schiefer', 'g = 0.75 kN/m²: plain tiles, slate',
   'g = 0,75 kN/m²: tegole piane, ardesia', 'g = 0,75 kN/m²: tuiles plates, ardoise'),
  ('01opt_g4', 'andere Eindeckung', 'other roofing', 'altra copertura', 'autre couverture'),
  ('01lab_t31head', 'Eindeckung, Eigenlast', 'Roofing, dead load', 'Copertura, peso proprio', 'Couverture, poids propre'),
  ('01grp32', 'Schneelast (DIN 1055-5)', 'Snow load (DIN 1055-5)', 'Carico neve (DIN 1055-5)', 'Charge de neige (DIN 1055-5)'),
  ('01opt_s1', 'Schneelastzone 1', 'Snow load zone 1', 'Zona di carico neve 1', 'Zone de neige 1'),
  ('01opt_s2', 'Schneelastzone 1a', 'Snow load zone 1a', 'Zona di carico neve 1a', 'Zone de neige 1a'),
  ('01opt_s3', 'Schneelastzone 2', 'Snow load zone 2', 'Zona di carico neve 2', 'Zone de neige 2'),
  ('01opt_s4', 'Schneelastzone 2a', 'Snow load zone 2a', 'Zona di carico neve 2a', 'Zone de neige 2a'),
  ('01opt_s5', 'Schneelastzone 3', 'Snow load zone 3', 'Zona di carico neve 3', 'Zone de neige 3'),
  ('01opt_s6', 'Schneelast eingeben', 'Enter the snow load', 'Inserire il carico neve', 'Saisir la charge de neige'),
  ('01lab_t32head', 'Schneelast am Boden', 'Ground snow load', 'Carico neve al suolo', 'Neige au sol'),
  ('01lab_t33head', 'Geländehöhe über NN', 'Altitude above sea level', 'Altitudine s.l.m.', 'Altitude'),
  ('01grp41', 'Aufsparrendämmung', 'On-rafter insulation', 'Isolamento sopra i travetti', 'Isolation sur chevrons'),
  ('01opt41', 'Dämmung nicht druckfest', 'Insulation not pressure-resistant', 'Isolante non resistente a compressione',
   'Isolant non résistant à la compression'),
  ('01opt42', 'druckfeste Dämmung', 'Pressure-resistant insulation', 'Isolante resistente a compressione',
   'Isolant résistant à la compression'),
  ('01lab_t46head', 'Befestigung einer Aufsparrendämmung (nicht druckfest) mit Schrauben',
   'Fastening of on-rafter insulation (not pressure-resistant) with screws',
   'Fissaggio di un isolamento sopra i travetti (non resistente a compressione) con viti',
   'Fixation d''une isolation sur chevrons (non résistante à la compression) par vis'),
  ('01lab_t47head', 'Befestigung einer druckfesten Aufsparrendämmung mit Schrauben',
   'Fastening of pressure-resistant on-rafter insulation with screws',
   'Fissaggio di un isolamento sopra i travetti resistente a compressione con viti',
   'Fixation d''une isolation sur chevrons résistante à la compression par vis'),
  ('01lab_t41head', 'Dicke der Dämmung', 'Insulation thickness', 'Spessore dell''isolante', 'Épaisseur de l''isolant'),
  ('01lab_t42head', 'Elastizitätsmodul', 'Modulus of elasticity', 'Modulo elastico', 'Module d''élasticité'),
  ('01lab_t43head', 'Druckspannung bei 10 %', 'Compressive stress at 10 %', 'Compressione al 10 %',
   'Compression à 10 %'),
  ('01lab_t45head', 'Dämmstoff (Bezeichnung)', 'Insulation product', 'Prodotto isolante', 'Produit isolant'),
  ('01grp43', 'Konterlatte', 'Counter batten', 'Controlistello', 'Contre-latte'),
  ('01opt_Mat1GL', 'Nadelholz C24', 'Softwood C24', 'Conifera C24', 'Résineux C24'),
  ('01opt_Mat2GL', 'OSB/3', 'OSB/3', 'OSB/3', 'OSB/3'),
  ('01opt_GL11', '40/60 mm', '40/60 mm', '40/60 mm', '40/60 mm'),
  ('01opt_GL12', '60/60 mm', '60/60 mm', '60/60 mm', '60/60 mm'),
  ('01opt_GL13', '40/80 mm', '40/80 mm', '40/80 mm', '40/80 mm'),
  ('01opt_GL14', '40/100 mm', '40/100 mm', '40/100 mm', '40/100 mm'),
  ('01opt_GL15', 'andere Abmessungen (Höhe/Breite)', 'other dimensions (depth/width)', 'altre dimensioni (altezza/larghezza)',
   'autres dimensions (hauteur/largeur)'),
  ('01opt_GL21', '22 mm', '22 mm', '22 mm', '22 mm'),
  ('01opt_GL22', '25 mm', '25 mm', '25 mm', '25 mm'),
  ('01lab_t49head', 'Einschraubwinkel', 'Screw angle', 'Angolo di avvitamento', 'Angle de vissage'),
  ('01grp42', 'Unterkonstruktion', 'Substructure', 'Sottostruttura', 'Support'),
  ('01lab_t44head', 'Dicke der Schalung', 'Thickness of the boarding', 'Spessore del tavolato', 'Épaisseur du voligeage'),
  ('01lab_t51head', 'Schraubentyp', 'Screw type', 'Tipo di vite', 'Type de vis'),
  ('01lab_t52head', 'Kopfform', 'Head form', 'Forma della testa', 'Forme de tête'),
  ('01lab_t53head', 'Durchmesser [mm]', 'Diameter [mm]', 'Diametro [mm]', 'Diamètre [mm]'),
  ('01lab_t54head', 'Länge [mm]', 'Length [mm]', 'Lunghezza [mm]', 'Longueur [mm]'),
  ('01opt51A', 'beste Anordnung', 'best arrangement', 'disposizione migliore', 'meilleure disposition'),
  ('01opt51B', 'wechselseitig geneigt', 'alternately inclined', 'inclinate alternate', 'inclinées alternées'),
  ('01opt51C', 'paarweise geneigt', 'inclined in pairs', 'inclinate a coppie', 'inclinées par paires'),
  ('01lab_t61head', 'Anzahl der Pakete', 'Number of packages', 'Numero di confezioni', 'Nombre de paquets'),
  ('01idx_leer', '', '', '', ''),
  ('01sym_h', 'h', 'h', 'h', 'h'), ('01sym_alfa', 'α', 'α', 'α', 'α'), ('01sym_e', 'e', 'e', 'e', 'e'),
  ('01sym_l', 'l', 'l', 'l', 'l'), ('01sym_A', 'A', 'A', 'A', 'A'), ('01sym_q', 'q', 'q', 'q', 'q'),
  ('01sym_g', 'g', 'g', 'g', 'g'), ('01sym_s', 's', 's', 's', 's'), ('01sym_d', 'd', 'd', 'd', 'd'),
  ('01sym_E', 'E', 'E', 'E', 'E'), ('01sym_sigma', 'σ', 'σ', 'σ', 'σ'), ('01sym_t', 't', 't', 't', 't'),
  ('01sym_b', 'b', 'b', 'b', 'b'),
  ('01idx_Sp', 'Sp', 'Sp', 'Sp', 'Sp'), ('01idx_T', 'T', 'T', 'T', 'T'), ('01idx_p', 'p', 'p', 'p', 'p'),
  ('01idx_k', 'k', 'k', 'k', 'k'), ('01idx_D', 'D', 'D', 'D', 'D'), ('01idx_10', '10', '10', '10', '10'),
  ('01idx_Sr', 'Sr', 'Sr', 'Sr', 'Sr'), ('01idx_UK', 'S', 'S', 'S', 'S'),
  ('01unit_m', 'm', 'm', 'm', 'm'), ('01unit_m2', 'm²', 'm²', 'm²', 'm²'), ('01unit_cm', 'cm', 'cm', 'cm', 'cm'),
  ('01unit_mm', 'mm', 'mm', 'mm', 'mm'), ('01unit_grad', '°', '°', '°', '°'), ('01unit_kNm2', 'kN/m²', 'kN/m²', 'kN/m²', 'kN/m²'),
  ('01unit_Nm2', 'N/m²', 'N/m²', 'N/m²', 'N/m²'), ('01unit_Nmm2', 'N/mm²', 'N/mm²', 'N/mm²', 'N/mm²');

-- Words of the result (Tab_TextCodeForOutput M01-D-DIN1052-08) and of the print preview's M01-D-DIN1052-08.xml.
INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('M01-V-0001', 'Schraubenabstand', 'Screw spacing', 'Interasse delle viti', 'Espacement des vis'),
  ('M01-V-0002', 'Abstände gegen Sog', 'Spacings against suction', 'Interassi (depressione)', 'Espacements (dépression)'),
  ('M01-V-0003', 'geneigte Schrauben', 'Inclined screws', 'Viti inclinate', 'Vis inclinées'),
  ('M01-V-0004', 'Schrauben gegen Sog', 'Screws against suction', 'Viti (depressione)', 'Vis (dépression)'),
  ('M01-V-0005', 'Schrauben insgesamt', 'Screws in total', 'Viti in totale', 'Vis au total'),
  ('M01-V-0006', 'Eingabewerte', 'Input values', 'Valori di input', 'Données d''entrée'),
  ('M01-V-0007', 'Ergebnisse', 'Results', 'Risultati', 'Résultats');
INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('M01-V-0008', 'Schneelastzone', 'Snow load zone', 'Zona di carico neve', 'Zone de neige');

-- The result (screen and print): the values come from set_OutputVariablesM01; TEXT_WLZ, ZusatzSchnee and the
-- like carry their own [TXTID]. The suction spacings and screws show only where suction screws are needed.
INSERT INTO Tab_TextCodeForOutput (TextKey, TextCode) VALUES ('M01-D-DIN1052-08', '
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=9,BOLD[/FONT][LDIS]0[/LDIS][FIXLH]1[/FIXLH][TXTID]Modul01[/TXTID] (DIN 1052:2008, DIN 1055-4/-5)[/LINE]
[/PARA]
[PARA][TAB][COL]26/L,7/R,10/R,7/L,26/L,7/R,10/R,7/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M01-V-0006[/TXTID][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]01lab_t21head[/TXTID]|[SYM]a[/SYM] =|[VAR]DN[/VAR]| °|[TXTID]01lab_t22head[/TXTID]|e[TIEF]Sp[/TIEF] =|[VAR]eSp[/VAR]| cm[/LINE]
[LINE][TXTID]01lab_t23head[/TXTID]|l[TIEF]Sp[/TIEF] =|[VAR]lSp[/VAR]| m|[VAR]DachForm[/VAR]|A =|[VAR]A[/VAR]| m²[/LINE]
[LINE][VAR]TEXT_WLZ[/VAR]||[VAR]WLZ[/VAR]||[VAR]TEXT_Standortsituation[/VAR]: [VAR]Standortsituation[/VAR][VAR]UNIT_WIND[/VAR]|||[/LINE]
[LINE][TXTID]M01-V-0008[/TXTID] [VAR]DefSchnee[/VAR][VAR]ZusatzSchnee[/VAR]||||[TXTID]01lab_t32head[/TXTID]|s[TIEF]k[/TIEF] =|[VAR]s0[/VAR]| N/m²[/LINE]
[LINE][TXTID]01lab_t31head[/TXTID]|g =|[VAR]g[/VAR]| N/m²|[TXTID]01lab_t41head[/TXTID]|d =|[VAR]dDae[/VAR]| mm[/LINE]
[IF]Druckfest[IS]TRUE[THEN][LINE][TXTID]01lab_t42head[/TXTID]|E =|[VAR]EDae[/VAR]| N/mm²|[TXTID]01lab_t43head[/TXTID]|[SYM]s[/SYM][TIEF]10[/TIEF] =|[VAR]Sig10Dae[/VAR]| N/mm²[/LINE][/IF]
[LINE][TXTID]01grp43[/TXTID]||[VAR]GL_Text[/VAR] mm[VAR]Mat_GL[/VAR]||[TXTID]01lab_t44head[/TXTID]|t =|[VAR]tUK[/VAR]| mm[/LINE]
[/PARA]
[PARA][TAB][COL]34/L,40/R,15/R,11/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M01-V-0007[/TXTID]: [VAR]Schraube60[/VAR][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M01-V-0001[/TXTID]|e[TIEF]Sr[/TIEF] =|[VAR]eSr[/VAR]| cm[/LINE]
[LINE][TXTID]M01-V-0003[/TXTID]|n[TIEF]1[/TIEF] =|[VAR]nSr60[/VAR]|[/LINE]
[IF]Sogsicherung[IS]TRUE[THEN][LINE][TXTID]M01-V-0002[/TXTID]|e[TIEF]1[/TIEF]; e[TIEF]2[/TIEF]; e[TIEF]3[/TIEF] =|[VAR]e1Sr[/VAR]; [VAR]e2Sr[/VAR]; [VAR]e3Sr[/VAR]| cm[/LINE]
[LINE][TXTID]M01-V-0004[/TXTID]|n[TIEF]2[/TIEF] =|[VAR]nSr90[/VAR]|[/LINE][/IF]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M01-V-0005[/TXTID]|n =|[VAR]nSr[/VAR]|[/LINE]
[/PARA]
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]AUS-0007[/TXTID]: [VAR]NameSB[/VAR][VAR]TelSB[/VAR][VAR]FaxSB[/VAR], [VAR]Datum[/VAR][/LINE]
[/PARA]');
