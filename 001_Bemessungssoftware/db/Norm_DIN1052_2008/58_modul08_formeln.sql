-- Formulas of DIN 1052:2008 that Modul08's result template names by [FORM]nr[/FORM] (struc_db
-- 58_modul08_ausgabe.sql). Symbolic only: the values stand beside them in the template, so the print
-- preview, which puts formula codes in without their [VAR] values, shows them the same way.
INSERT INTO Tab_Formeln (FormelNr, FormelCode) VALUES
  ('M08-F-01', 'f[TIEF]v,d[/TIEF] = k[TIEF]mod[/TIEF] · f[TIEF]v,k[/TIEF] / [SYM]g[/SYM][TIEF]M[/TIEF]'),
  ('M08-F-02', '[SYM]a[/SYM] = h[TIEF]e[/TIEF] / h'),
  ('M08-F-03', 'R[TIEF]d[/TIEF] = f[TIEF]v,d[/TIEF] · b · h[TIEF]e[/TIEF] / 1.5'),
  ('M08-F-04', 'F[TIEF]t,90,d[/TIEF] = 1.3 · V[TIEF]d[/TIEF] · [3 (1 - [SYM]a[/SYM])² - 2 (1 - [SYM]a[/SYM])³]'),
  ('M08-F-05', 'R[TIEF]ax,k[/TIEF] = f[TIEF]1,k[/TIEF] · d · l[TIEF]ef[/TIEF]'),
  ('M08-F-06', 'R[TIEF]ax,d[/TIEF] = n · k[TIEF]mod[/TIEF] · R[TIEF]ax,k[/TIEF] / [SYM]g[/SYM][TIEF]M[/TIEF]');
