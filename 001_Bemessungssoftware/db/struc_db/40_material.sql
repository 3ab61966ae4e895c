-- Materials offered per material list of a module form (MaterialNr = norm MaterialKlassen.IndexMatGrp):
-- 0 softwood, 1 glulam; the first member of Modul03 may also be an OSB (11) or particleboard (7) panel.
INSERT INTO Tab_ModulMatKombi (ModulIndex, Nr, MaterialNr) VALUES
  ('Modul03-1', 1, 0), ('Modul03-1', 2, 1), ('Modul03-1', 3, 11), ('Modul03-1', 4, 7),
  ('Modul03-2', 1, 0), ('Modul03-2', 2, 1),
  ('Modul06-1', 1, 0), ('Modul06-1', 2, 1),
  ('Modul06-2', 1, 0), ('Modul06-2', 2, 1),
  ('Modul07-1', 1, 0), ('Modul07-1', 2, 1),
  ('Modul07-2', 1, 0), ('Modul07-2', 2, 1),
  ('Modul08', 1, 0), ('Modul08', 2, 1),
  ('Modul10', 1, 0), ('Modul10', 2, 1),
  ('Modul12-1', 1, 0), ('Modul12-1', 2, 1),
  ('Modul13-1', 1, 0), ('Modul13-1', 2, 1),
  ('Modul13-2', 1, 0), ('Modul13-2', 2, 1),
  ('Modul14-1', 1, 0), ('Modul14-1', 2, 1),
  ('Modul14-2', 1, 0), ('Modul14-2', 2, 1),
  ('ModulSt01', 1, 0), ('ModulSt01', 2, 1);
