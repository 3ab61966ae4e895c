-- file_temp: the four project properties the program only updates. TemplateVersion names the
-- Tab_KonvertPosData column [V-MELLENIA-01-01-2009] in struc_db.
INSERT INTO Tab_ProjektEigenschaften (ProjektEigenschaft, Wert) VALUES
  ('ProjektName', ''), ('ErstellungsDatum', ''), ('ProjektBeschreibung', ''), ('TemplateVersion', '01-01-2009');
