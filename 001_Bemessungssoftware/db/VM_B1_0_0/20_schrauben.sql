-- VM_B1_0_0: the screw catalogue. PLAIN SAMPLE DATA: no manufacturer's catalogue and no approval; the values
-- lie in the range DIN 1052:2008 and general technical approvals give for self-tapping timber screws.
-- Units as the code reads them: geometry in mm (divided by 10 on load), f_1k/f_2k as factors on rho_k^2
-- giving kN/cm^2 (8e-6 = 80e-6 * rho_k^2 N/mm^2), M_yk in kNcm, f_uk in kN/cm^2 (get_M_yk).
-- SrTyp and VM_ID pick the branches of the checks: 'DoTec' (VM_ID 600) partially threaded,
-- 'DoTec/MZS' (600) double-threaded for on-rafter insulation (Modul01), 'DoTec/MZS plus' (695) fully
-- threaded, which the reinforcement and beam-connection modules use. VM_Grp 5 = screws.
INSERT INTO Tab_SrTyp (SrTyp, VM_ID, VM_Grp, f_1k, f_2k, g_M, Min_lad_ZU_d, a2c, TFK_Schaft, TFK_Kopf, ZulNr, D, GB, I, F) VALUES
  ('DoTec', 600, 5, 0.000008, 0.000008, 1.3, 4, 5, 3, 3, 'Beispielwerte',
   'Teilgewindeschraube', 'Partially threaded screw', 'Vite a filetto parziale', 'Vis à filetage partiel'),
  ('DoTec/MZS', 600, 5, 0.000008, 0.00001, 1.3, 4, 5, 3, 3, 'Beispielwerte',
   'Doppelgewindeschraube', 'Double-threaded screw', 'Vite a doppio filetto', 'Vis à double filetage'),
  ('DoTec/MZS plus', 695, 5, 0.000008, 0, 1.3, 4, 3, 3, 0, 'Beispielwerte',
   'Vollgewindeschraube', 'Fully threaded screw', 'Vite a filetto totale', 'Vis à filetage total');

-- Screw types per module, in tree order.
INSERT INTO Tab_Kombi_ModulTyp (ModulIndex, SrTyp) VALUES
  ('Modul01', 'DoTec/MZS'),
  ('Modul03', 'DoTec'), ('Modul03', 'DoTec/MZS plus'),
  ('Modul06', 'DoTec/MZS plus'),
  ('Modul07', 'DoTec'), ('Modul07', 'DoTec/MZS plus'),
  ('Modul08', 'DoTec/MZS plus'),
  ('Modul10', 'DoTec/MZS plus'),
  ('Modul12', 'DoTec/MZS plus'),
  ('Modul13', 'DoTec/MZS plus'), ('Modul13', 'DoTec'),
  ('Modul14', 'DoTec'), ('Modul14', 'DoTec/MZS plus');

-- Head forms and diameters of each type, with yield moment and tensile strength, for every module
-- that offers the type.
WITH Durchmesser (SrTyp, Kopfform, Durchmesser, M_yk, f_uk) AS (VALUES
  ('DoTec', 'SEK', 6, 0.95, 100), ('DoTec', 'SEK', 8, 2.0, 100), ('DoTec', 'SEK', 10, 3.6, 100),
  ('DoTec', 'SEK', 12, 5.8, 100), ('DoTec', 'SK', 10, 3.6, 100), ('DoTec', 'SK', 12, 5.8, 100),
  ('DoTec/MZS', 'ZK', 6, 0.95, 100), ('DoTec/MZS', 'ZK', 8, 2.0, 100),
  ('DoTec/MZS plus', 'ZK', 8, 2.2, 100), ('DoTec/MZS plus', 'ZK', 10, 4.0, 100),
  ('DoTec/MZS plus', 'SEK', 8, 2.2, 100), ('DoTec/MZS plus', 'SEK', 10, 4.0, 100))
INSERT INTO Tab_Kombi_ModulTypDurchmesser (ModulIndex, SrTyp, Kopfform, Durchmesser, M_yk, f_uk)
  SELECT Tab_Kombi_ModulTyp.ModulIndex, Durchmesser.SrTyp, Durchmesser.Kopfform, Durchmesser.Durchmesser,
         Durchmesser.M_yk, Durchmesser.f_uk
  FROM Tab_Kombi_ModulTyp INNER JOIN Durchmesser ON Tab_Kombi_ModulTyp.SrTyp = Durchmesser.SrTyp;

-- The screws (tree leaves). d_1 nominal, d_s shank, d_2 core, d_k head diameter, k head height, P pitch,
-- b thread length from the tip, bKopf thread length from the head (0: none), NKL one flag per service
-- class 1..3 (position 3 also stands for corrosion protection).
INSERT INTO Tab_Schrauben (ArtNr, SrTyp, Kopfform, d_1, l_s, d_s, d_2, d_k, k, P, b, bKopf, Antrieb, NKL) VALUES
  ('TG-06060', 'DoTec', 'SEK', 6, 60, 4.4, 3.9, 12, 4, 2.7, 36, 0, 'TX25', '110'),
  ('TG-06080', 'DoTec', 'SEK', 6, 80, 4.4, 3.9, 12, 4, 2.7, 48, 0, 'TX25', '110'),
  ('TG-06100', 'DoTec', 'SEK', 6, 100, 4.4, 3.9, 12, 4, 2.7, 60, 0, 'TX25', '110'),
  ('TG-06120', 'DoTec', 'SEK', 6, 120, 4.4, 3.9, 12, 4, 2.7, 70, 0, 'TX25', '110'),
  ('TG-06160', 'DoTec', 'SEK', 6, 160, 4.4, 3.9, 12, 4, 2.7, 70, 0, 'TX25', '110'),
  ('TG-08080', 'DoTec', 'SEK', 8, 80, 5.8, 5.2, 16, 5, 3.6, 50, 0, 'TX40', '110'),
  ('TG-08100', 'DoTec', 'SEK', 8, 100, 5.8, 5.2, 16, 5, 3.6, 60, 0, 'TX40', '110'),
  ('TG-08120', 'DoTec', 'SEK', 8, 120, 5.8, 5.2, 16, 5, 3.6, 80, 0, 'TX40', '110'),
  ('TG-08160', 'DoTec', 'SEK', 8, 160, 5.8, 5.2, 16, 5, 3.6, 80, 0, 'TX40', '110'),
  ('TG-08200', 'DoTec', 'SEK', 8, 200, 5.8, 5.2, 16, 5, 3.6, 100, 0, 'TX40', '110'),
  ('TG-08240', 'DoTec', 'SEK', 8, 240, 5.8, 5.2, 16, 5, 3.6, 100, 0, 'TX40', '110'),
  ('TG-10100', 'DoTec', 'SEK', 10, 100, 7.2, 6.4, 20, 6, 4.5, 60, 0, 'TX40', '110'),
  ('TG-10140', 'DoTec', 'SEK', 10, 140, 7.2, 6.4, 20, 6, 4.5, 80, 0, 'TX40', '110'),
  ('TG-10180', 'DoTec', 'SEK', 10, 180, 7.2, 6.4, 20, 6, 4.5, 100, 0, 'TX40', '110'),
  ('TG-10240', 'DoTec', 'SEK', 10, 240, 7.2, 6.4, 20, 6, 4.5, 100, 0, 'TX40', '110'),
  ('TG-10300', 'DoTec', 'SEK', 10, 300, 7.2, 6.4, 20, 6, 4.5, 100, 0, 'TX40', '110'),
  ('TG-12120', 'DoTec', 'SEK', 12, 120, 8.6, 7.6, 24, 7, 5.4, 80, 0, 'TX50', '110'),
  ('TG-12160', 'DoTec', 'SEK', 12, 160, 8.6, 7.6, 24, 7, 5.4, 100, 0, 'TX50', '110'),
  ('TG-12200', 'DoTec', 'SEK', 12, 200, 8.6, 7.6, 24, 7, 5.4, 120, 0, 'TX50', '110'),
  ('TG-12300', 'DoTec', 'SEK', 12, 300, 8.6, 7.6, 24, 7, 5.4, 120, 0, 'TX50', '110'),
  ('TG-12400', 'DoTec', 'SEK', 12, 400, 8.6, 7.6, 24, 7, 5.4, 120, 0, 'TX50', '110'),
  ('TS-10100', 'DoTec', 'SK', 10, 100, 7.2, 6.4, 17, 7, 4.5, 60, 0, 'SW17', '110'),
  ('TS-10160', 'DoTec', 'SK', 10, 160, 7.2, 6.4, 17, 7, 4.5, 100, 0, 'SW17', '110'),
  ('TS-10240', 'DoTec', 'SK', 10, 240, 7.2, 6.4, 17, 7, 4.5, 100, 0, 'SW17', '110'),
  ('TS-12120', 'DoTec', 'SK', 12, 120, 8.6, 7.6, 19, 8, 5.4, 80, 0, 'SW19', '110'),
  ('TS-12200', 'DoTec', 'SK', 12, 200, 8.6, 7.6, 19, 8, 5.4, 120, 0, 'SW19', '110'),
  ('TS-12300', 'DoTec', 'SK', 12, 300, 8.6, 7.6, 19, 8, 5.4, 120, 0, 'SW19', '110'),
  ('DG-06160', 'DoTec/MZS', 'ZK', 6, 160, 4.4, 3.9, 8, 4, 2.7, 70, 50, 'TX25', '110'),
  ('DG-06200', 'DoTec/MZS', 'ZK', 6, 200, 4.4, 3.9, 8, 4, 2.7, 70, 50, 'TX25', '110'),
  ('DG-06240', 'DoTec/MZS', 'ZK', 6, 240, 4.4, 3.9, 8, 4, 2.7, 70, 50, 'TX25', '110'),
  ('DG-06280', 'DoTec/MZS', 'ZK', 6, 280, 4.4, 3.9, 8, 4, 2.7, 70, 50, 'TX25', '110'),
  ('DG-08200', 'DoTec/MZS', 'ZK', 8, 200, 5.8, 5.2, 10, 5, 3.6, 90, 60, 'TX40', '110'),
  ('DG-08240', 'DoTec/MZS', 'ZK', 8, 240, 5.8, 5.2, 10, 5, 3.6, 90, 60, 'TX40', '110'),
  ('DG-08280', 'DoTec/MZS', 'ZK', 8, 280, 5.8, 5.2, 10, 5, 3.6, 90, 60, 'TX40', '110'),
  ('DG-08320', 'DoTec/MZS', 'ZK', 8, 320, 5.8, 5.2, 10, 5, 3.6, 90, 60, 'TX40', '110'),
  ('DG-08360', 'DoTec/MZS', 'ZK', 8, 360, 5.8, 5.2, 10, 5, 3.6, 90, 60, 'TX40', '110'),
  ('DG-08400', 'DoTec/MZS', 'ZK', 8, 400, 5.8, 5.2, 10, 5, 3.6, 90, 60, 'TX40', '110'),
  ('VG-08160', 'DoTec/MZS plus', 'ZK', 8, 160, 5.3, 5.3, 10, 5, 3.6, 150, 150, 'TX40', '110'),
  ('VG-08200', 'DoTec/MZS plus', 'ZK', 8, 200, 5.3, 5.3, 10, 5, 3.6, 190, 190, 'TX40', '110'),
  ('VG-08240', 'DoTec/MZS plus', 'ZK', 8, 240, 5.3, 5.3, 10, 5, 3.6, 230, 230, 'TX40', '110'),
  ('VG-08300', 'DoTec/MZS plus', 'ZK', 8, 300, 5.3, 5.3, 10, 5, 3.6, 290, 290, 'TX40', '110'),
  ('VG-08360', 'DoTec/MZS plus', 'ZK', 8, 360, 5.3, 5.3, 10, 5, 3.6, 350, 350, 'TX40', '110'),
  ('VG-08400', 'DoTec/MZS plus', 'ZK', 8, 400, 5.3, 5.3, 10, 5, 3.6, 390, 390, 'TX40', '110'),
  ('VG-10200', 'DoTec/MZS plus', 'ZK', 10, 200, 6.4, 6.4, 13, 6, 4.5, 190, 190, 'TX50', '110'),
  ('VG-10300', 'DoTec/MZS plus', 'ZK', 10, 300, 6.4, 6.4, 13, 6, 4.5, 290, 290, 'TX50', '110'),
  ('VG-10400', 'DoTec/MZS plus', 'ZK', 10, 400, 6.4, 6.4, 13, 6, 4.5, 390, 390, 'TX50', '110'),
  ('VG-10500', 'DoTec/MZS plus', 'ZK', 10, 500, 6.4, 6.4, 13, 6, 4.5, 490, 490, 'TX50', '110'),
  ('VG-10600', 'DoTec/MZS plus', 'ZK', 10, 600, 6.4, 6.4, 13, 6, 4.5, 590, 590, 'TX50', '110'),
  ('VS-08160', 'DoTec/MZS plus', 'SEK', 8, 160, 5.3, 5.3, 15, 6.5, 3.6, 150, 150, 'TX40', '110'),
  ('VS-08240', 'DoTec/MZS plus', 'SEK', 8, 240, 5.3, 5.3, 15, 6.5, 3.6, 230, 230, 'TX40', '110'),
  ('VS-08300', 'DoTec/MZS plus', 'SEK', 8, 300, 5.3, 5.3, 15, 6.5, 3.6, 290, 290, 'TX40', '110'),
  ('VS-10200', 'DoTec/MZS plus', 'SEK', 10, 200, 6.4, 6.4, 19, 8, 4.5, 190, 190, 'TX50', '110'),
  ('VS-10300', 'DoTec/MZS plus', 'SEK', 10, 300, 6.4, 6.4, 19, 8, 4.5, 290, 290, 'TX50', '110'),
  ('VS-10400', 'DoTec/MZS plus', 'SEK', 10, 400, 6.4, 6.4, 19, 8, 4.5, 390, 390, 'TX50', '110');
