-- Formulas of DIN 1052:2008 that Modul10's result template names by [FORM]nr[/FORM] (struc_db
-- 65_modul10.sql): symbolic only, the values stand beside them.
INSERT INTO Tab_Formeln (FormelNr, FormelCode) VALUES
  ('M10-F-01', 'f[TIEF]t,90,d[/TIEF] = k[TIEF]mod[/TIEF] · f[TIEF]t,90,k[/TIEF] / [SYM]g[/SYM][TIEF]M[/TIEF]'),
  ('M10-F-02', 'R[TIEF]90,d[/TIEF] = (t[TIEF]ef[/TIEF] h)[HOCH]0.8[/HOCH] k[TIEF]g[/TIEF] k[TIEF]s[/TIEF] k[TIEF]r[/TIEF] (6.5 + 18 [SYM]a[/SYM]²) f[TIEF]t,90,d[/TIEF]'),
  ('M10-F-03', 'F[TIEF]t,90,d[/TIEF] = (1 - 3 [SYM]a[/SYM]² + 2 [SYM]a[/SYM]³) · F[TIEF]90,d[/TIEF]'),
  ('M10-F-04', 'R[TIEF]ax,d[/TIEF] = k[TIEF]mod[/TIEF] · f[TIEF]1,k[/TIEF] · d · l[TIEF]ef[/TIEF] / [SYM]g[/SYM][TIEF]M[/TIEF]');
