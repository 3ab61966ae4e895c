-- struc_db: Modul08 (frm_Modul08, notched beam end): the captions of its form. Its labels and controls
-- tables are created in 55_modul08.sql, its output texts in 58_modul08_ausgabe.sql. Group boxes and
-- panel buttons keep the designer's bold 9 pt; index labels are smaller.
INSERT INTO Tab_Labels_Modul08 (ControlName, TextIndex, Size, Bold) VALUES
  ('btn_P01', '08btn_P01', 9, 1), ('btn_P02', '08btn_P02', 9, 1), ('btn_P03', '08btn_P03', 9, 1),
  ('btn_P04', '08btn_P04', 9, 1), ('btn_P05', '08btn_P05', 9, 1),
  ('grp_Traeger', '08btn_P01', 9, 1), ('grp_GeoAK', '08btn_P02', 9, 1), ('grp_Belastung', '08btn_P03', 9, 1),
  ('grp_NKL', '08grp_NKL', 9, 1), ('grp_LED', '08grp_LED', 9, 1);
INSERT INTO Tab_Labels_Modul08 (ControlName, TextIndex, Size) VALUES
  ('lab_MatTraeger', '08lab_MatTraeger', 8.25), ('lab_FKLTraeger', '08lab_FKLTraeger', 8.25),
  ('lab_t11head', '08lab_t11head', 8.25), ('lab_t11symbol', '08b', 8.25), ('lab_t11index', '08leer', 6.75), ('lab_t11unit', '08cm', 8.25),
  ('lab_t12head', '08lab_t12head', 8.25), ('lab_t12symbol', '08h', 8.25), ('lab_t12index', '08leer', 6.75), ('lab_t12unit', '08cm', 8.25),
  ('lab_t21head', '08lab_t21head', 8.25), ('lab_t21symbol', '08h', 8.25), ('lab_t21index', '08e', 6.75), ('lab_t21unit', '08cm', 8.25),
  ('lab_t22head', '08lab_t22head', 8.25), ('lab_t22symbol', '08c', 8.25), ('lab_t22index', '08leer', 6.75), ('lab_t22unit', '08cm', 8.25),
  ('lab_t23head', '08lab_t23head', 8.25), ('lab_t23symbol', '08l', 8.25), ('lab_t23index', '08eps', 6.75), ('lab_t23unit', '08cm', 8.25),
  ('lab_t24head', '08lab_t24head', 8.25), ('lab_t24symbol', '08eps', 8.25), ('lab_t24index', '08leer', 6.75), ('lab_t24unit', '08grad', 8.25),
  ('lab_t31head', '08lab_t31head', 8.25), ('lab_t31symbol', '08V', 8.25), ('lab_t31index', '08d', 6.75), ('lab_t31unit', '08kN', 8.25),
  ('opt_NKL1', '08opt_NKL1', 8.25), ('opt_NKL2', '08opt_NKL2', 8.25), ('opt_NKL3', '08opt_NKL3', 8.25),
  ('opt_LED1', 'optLED1', 8.25), ('opt_LED2', 'optLED2', 8.25), ('opt_LED3', 'optLED3', 8.25),
  ('opt_LED4', 'optLED4', 8.25), ('opt_LED5', 'optLED5', 8.25),
  ('lab_t41head', '08lab_t41head', 8.25), ('lab_t42head', '08lab_t42head', 8.25),
  ('lab_t43head', '08lab_t43head', 8.25), ('lab_t44head', '08lab_t44head', 8.25);

INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('08btn_P01', 'Träger', 'Beam', 'Trave', 'Poutre'),
  ('08btn_P02', 'Ausklinkung', 'Notch', 'Intaglio', 'Entaille'),
  ('08btn_P03', 'Belastung', 'Loading', 'Carico', 'Charge'),
  ('08btn_P04', 'Schrauben', 'Screws', 'Viti', 'Vis'),
  ('08btn_P05', 'Ergebnis', 'Result', 'Risultato', 'Résultat'),
  ('08grp_NKL', 'Nutzungsklasse', 'Service class', 'Classe di servizio', 'Classe de service'),
  ('08grp_LED', 'Klasse der Lasteinwirkungsdauer', 'Load-duration class', 'Classe di durata del carico', 'Classe de durée de charge'),
  ('08lab_MatTraeger', 'Material :', 'Material:', 'Materiale:', 'Matériau :'),
  ('08lab_FKLTraeger', 'Festigkeitsklasse :', 'Strength class:', 'Classe di resistenza:', 'Classe de résistance :'),
  ('08lab_t11head', 'Trägerbreite', 'Beam width', 'Larghezza della trave', 'Largeur de la poutre'),
  ('08lab_t12head', 'Trägerhöhe', 'Beam depth', 'Altezza della trave', 'Hauteur de la poutre'),
  ('08lab_t21head', 'Resthöhe am Auflager', 'Residual depth at support', 'Altezza residua all''appoggio', 'Hauteur résiduelle à l''appui'),
  ('08lab_t22head', 'Auflagerkraft - Ausklinkung', 'Support force - notch', 'Reazione - intaglio', 'Réaction - entaille'),
  ('08lab_t23head', 'Länge des Anschnitts', 'Length of the taper', 'Lunghezza dello smusso', 'Longueur du biseau'),
  ('08lab_t24head', 'Neigung des Anschnitts', 'Slope of the notch', 'Inclinazione dell''intaglio', 'Inclinaison de l''entaille'),
  ('08lab_t31head', 'Auflagerkraft', 'Support force', 'Reazione d''appoggio', 'Réaction d''appui'),
  ('08opt_NKL1', 'NKL 1', 'SC 1', 'CS 1', 'CS 1'),
  ('08opt_NKL2', 'NKL 2', 'SC 2', 'CS 2', 'CS 2'),
  ('08opt_NKL3', 'NKL 3', 'SC 3', 'CS 3', 'CS 3'),
  ('08lab_t41head', 'Schraubentyp', 'Screw type', 'Tipo di vite', 'Type de vis'),
  ('08lab_t42head', 'Kopfform', 'Head form', 'Forma della testa', 'Forme de tête'),
  ('08lab_t43head', 'Durchmesser [mm]', 'Diameter [mm]', 'Diametro [mm]', 'Diamètre [mm]'),
  ('08lab_t44head', 'Länge [mm]', 'Length [mm]', 'Lunghezza [mm]', 'Longueur [mm]'),
  ('08leer', '', '', '', ''), ('08cm', 'cm', 'cm', 'cm', 'cm'), ('08kN', 'kN', 'kN', 'kN', 'kN'), ('08grad', '°', '°', '°', '°'),
  ('08b', 'b', 'b', 'b', 'b'), ('08c', 'c', 'c', 'c', 'c'), ('08d', 'd', 'd', 'd', 'd'), ('08e', 'e', 'e', 'e', 'e'),
  ('08h', 'h', 'h', 'h', 'h'), ('08l', 'l', 'l', 'l', 'l'), ('08V', 'V', 'V', 'V', 'V'), ('08eps', 'ε', 'ε', 'ε', 'ε');
