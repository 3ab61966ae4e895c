-- Modul08 (notch with screw reinforcement): its result template, shown on screen (frm_Modul08.ShowSolutions)
-- and printed (frm_MainMDI.PrintDoc_PrintPage, key = the module's PrintKey). The code language is described
-- in OUTPUT_GUIDE.md of the team; the values come from set_OutputVariablesM08, the formulas from the norm
-- database's Tab_Formeln (Norm_DIN1052_2008/58_modul08_formeln.sql), the words from Tab_Language in the
-- output language (M08-V-0001..0017 are in 50_print.sql, shared with the print preview's M08-D-DIN1052-08.xml).
INSERT INTO Tab_Language (TextIndex, D, GB, I, F) VALUES
  ('M08-V-0018', 'Abstand Auflagerkraft', 'Distance of the reaction', 'Distanza della reazione', 'Distance de la réaction'),
  ('M08-V-0019', 'Neigung des Anschnitts', 'Slope of the notch', 'Inclinazione dell''intaglio', 'Inclinaison de l''entaille'),
  ('M08-V-0020', 'Auflagerkraft', 'Support force', 'Reazione d''appoggio', 'Réaction d''appui');

INSERT INTO Tab_TextCodeForOutput (TextKey, TextCode) VALUES ('M08-D-DIN1052-08', '
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=9,BOLD[/FONT][LDIS]0[/LDIS][FIXLH]1[/FIXLH][TXTID]Modul08[/TXTID] (DIN 1052:2008, 11.2)[/LINE]
[/PARA]
[PARA][TAB][COL]24/L,9/R,11/R,6/L,25/L,9/R,11/R,5/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M08-V-0001[/TXTID][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M08-V-0002[/TXTID]|b =|[VAR]b[/VAR]| cm|[TXTID]M08-V-0003[/TXTID]|h =|[VAR]h[/VAR]| cm[/LINE]
[LINE][TXTID]M08-V-0004[/TXTID]|h[TIEF]e[/TIEF] =|[VAR]h_e[/VAR]| cm|[TXTID]M08-V-0018[/TXTID]|c =|[VAR]c[/VAR]| cm[/LINE]
[LINE][TXTID]M08-V-0019[/TXTID]|[SYM]e[/SYM] =|[VAR]eps[/VAR]| °|[TXTID]M08-V-0020[/TXTID]|V[TIEF]d[/TIEF] =|[VAR]V_d[/VAR]| kN[/LINE]
[LINE][TXTID]M08-V-0006[/TXTID]||[VAR]Mat[/VAR] [VAR]FKL[/VAR]||[TXTID]M08-V-0007[/TXTID]|NKL; KLED =|[VAR]NKL[/VAR]; [VAR]LED[/VAR]|[/LINE]
[/PARA]
[PARA][TAB][COL]34/L,40/R,15/R,11/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M08-V-0010[/TXTID][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]M08-V-0016[/TXTID], [TXTID]AUS-0001[/TXTID]|k[TIEF]mod[/TIEF]; [SYM]g[/SYM][TIEF]M[/TIEF] =|[VAR]k_Mod[/VAR]; [VAR]g_M[/VAR]|[/LINE]
[LINE][TXTID]AUS-0006[/TXTID]|f[TIEF]v,k[/TIEF] =|[VAR]f_vk[/VAR]| kN/cm²[/LINE]
[LINE][TXTID]M08-V-0011[/TXTID]|[FORM]M08-F-01[/FORM] =|[VAR]f_vd[/VAR]| kN/cm²[/LINE]
[LINE][TXTID]M08-V-0017[/TXTID]|[FORM]M08-F-02[/FORM] =|[VAR]Alfa[/VAR]|[/LINE]
[LINE][TXTID]M08-V-0012[/TXTID]|[FORM]M08-F-03[/FORM] =|[VAR]R_d[/VAR]| kN[/LINE]
[LINE][TXTID]M08-V-0013[/TXTID]|[FORM]M08-F-04[/FORM] =|[VAR]F_t90d[/VAR]| kN[/LINE]
[/PARA]
[PARA][TAB][COL]34/L,40/R,15/R,11/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8,BOLD[/FONT][TXTID]M08-V-0014[/TXTID]: [VAR]Schraube[/VAR][/LINE]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]AUS-0003[/TXTID]|l[TIEF]ef[/TIEF] =|[VAR]l_ef[/VAR]| cm[/LINE]
[LINE][TXTID]AUS-0004[/TXTID]|f[TIEF]1,k[/TIEF][IF]Formel_F1k[IS][THEN][ELSE] = [VAR]Formel_F1k[/VAR][/IF] =|[VAR]f_1k[/VAR]| kN/cm²[/LINE]
[LINE][TXTID]AUS-0005[/TXTID]|[FORM]M08-F-05[/FORM] =|[VAR]R_axk[/VAR]| kN[/LINE]
[LINE][TXTID]M08-V-0015[/TXTID]|[FORM]M08-F-06[/FORM] =|[VAR]R_axd[/VAR]| kN[/LINE]
[LINE][TXTID]AUS-0002[/TXTID]|a[TIEF]1,c[/TIEF]; a[TIEF]2[/TIEF]; a[TIEF]2,c[/TIEF][IF]a_2c_Formel[IS][THEN][ELSE] = [VAR]a_2c_Formel[/VAR][/IF] =|[VAR]a_1c[/VAR]; [VAR]a_2[/VAR]; [VAR]a_2c[/VAR]| cm[/LINE]
[/PARA]
[PARA][TAB][COL]100/L[/COL][/TAB]
[LINE][FONT]NAME=Microsoft Sans Serif,SIZE=8[/FONT][TXTID]AUS-0007[/TXTID]: [VAR]NameSB[/VAR][VAR]TelSB[/VAR][VAR]FaxSB[/VAR], [VAR]Datum[/VAR][/LINE]
[/PARA]');
