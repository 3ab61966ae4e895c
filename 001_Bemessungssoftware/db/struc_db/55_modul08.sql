-- struc_db: Modul08 (frm_Modul08, notched beam end), the first rows of its tables: the text boxes with the
-- project columns they are saved in (Linked, read in that order when a position opens, so the fastener
-- boxes come last: every other box empties them). GrpIndex is the input panel P01..P04. Lengths in cm,
-- V_d in kN; Mat/FKL hold the list index of their combo box, LED/NKL the name of the checked option.
-- The labels table starts empty (the designer texts stay).
CREATE TABLE Tab_Labels_Modul08 (ControlName TEXT, TextIndex TEXT, Visible BOOLEAN NOT NULL DEFAULT 1,
  Enable BOOLEAN NOT NULL DEFAULT 1, Font TEXT DEFAULT 'Microsoft Sans Serif', Size DOUBLE DEFAULT 8.25,
  Bold BOOLEAN NOT NULL DEFAULT 0, Italic BOOLEAN NOT NULL DEFAULT 0);
CREATE TABLE Tab_Controls_Modul08 (ControlName TEXT, GrpIndex INT, Format TEXT, Type INT, MustInput BOOLEAN NOT NULL DEFAULT 0,
  Linked TEXT, [Default] TEXT, MinDef DOUBLE DEFAULT 0, MaxDef DOUBLE DEFAULT 0,
  MinDefInclude BOOLEAN NOT NULL DEFAULT 0, MaxDefInclude BOOLEAN NOT NULL DEFAULT 0);
INSERT INTO Tab_Controls_Modul08 (ControlName, GrpIndex, Format, Type, MustInput, Linked, [Default], MinDef, MaxDef, MinDefInclude, MaxDefInclude) VALUES
  ('txt_b', 1, '0.0', 0, 1, 'T10-01', '12', 0, 100, 0, 1),
  ('txt_h', 1, '0.0', 0, 1, 'T10-02', '40', 0, 300, 0, 1),
  ('txt_Mat', 1, NULL, 2, 1, 'T10-03', '1', 0, 0, 0, 0),
  ('txt_FKL', 1, NULL, 2, 1, 'T10-04', '0', 0, 0, 0, 0),
  ('txt_h_e', 2, '0.0', 0, 1, 'T10-05', '30', 0, 300, 0, 1),
  ('txt_c', 2, '0.0', 0, 1, 'T10-06', '10', 0, 300, 1, 1),
  ('txt_eps', 2, '0', 0, 1, 'T10-07', '90', 0, 90, 0, 1),
  ('txt_l_eps', 0, '0.0', 1, 0, NULL, NULL, 0, 0, 0, 0),
  ('txt_V_d', 3, '0.00', 0, 1, 'T10-08', '20', 0, 1000, 0, 1),
  ('txt_LED', 3, NULL, 2, 1, 'T10-09', 'opt_LED3', 0, 0, 0, 0),
  ('txt_NKL', 3, NULL, 2, 1, 'T10-10', 'opt_NKL1', 0, 0, 0, 0),
  ('txt_dSr', 4, NULL, 1, 1, 'T10-11', NULL, 0, 0, 0, 0),
  ('txt_lSr', 4, NULL, 1, 1, 'T10-12', NULL, 0, 0, 0, 0),
  ('txt_SrTyp', 4, NULL, 1, 1, 'T50-01', NULL, 0, 0, 0, 0),
  ('txt_Kopfform', 4, NULL, 1, 1, 'T50-02', NULL, 0, 0, 0, 0);
