Module Mod_StatikM10_Ausgabe

    ''' <summary>
    ''' Fills OutputVariables with the report values of the Queranschluss check and of its
    ''' reinforcement with the screw at SchraubenIndex in SrListe. Strengths are printed in N/mm² and
    ''' d_VM, l_ef in mm; the other lengths in cm and forces in kN, as they are entered.
    ''' </summary>
    Public Sub set_OutputVariablesM10(ByVal CurVar As Statik_M10, ByVal SchraubenIndex As Integer)
        ' The screw's values are worked out again, so the report belongs to SchraubenIndex.
        SchraubeM10(CurVar, SchraubenIndex)

        OutputVariables.Clear()
        With OutputVariables
            .Add("b", CurVar.Eingabe.b.ToString("0.0"))
            .Add("h", CurVar.Eingabe.h.ToString("0.0"))
            .Add("n", CurVar.Eingabe.n.ToString("0"))
            .Add("h_1", CurVar.Eingabe.h_1.ToString("0.0"))
            .Add("a_1", CurVar.Eingabe.a_1.ToString("0.0"))
            .Add("a_r", CurVar.Eingabe.a_r.ToString("0.0"))
            .Add("d_VM", (10 * CurVar.Eingabe.d_VM).ToString("0"))
            .Add("t_VM", CurVar.Eingabe.t_VM.ToString("0.0"))
            .Add("l_g", CurVar.Eingabe.l_g.ToString("0.0"))
            .Add("Anschluss", CurVar.Eingabe.NameAnschlussTyp)
            .Add("einseitig", IIf(CurVar.Eingabe.einseitig, "TRUE", "FALSE"))
            .Add("MAT", CurVar.Eingabe.MatName)
            .Add("FKL", CurVar.Eingabe.MatFKL)
            .Add("NKL", CurVar.Eingabe.NKL_Text)
            .Add("LED", CurVar.Eingabe.LED_Text)
            .Add("F_90d", CurVar.Eingabe.F_90d.ToString("0.00"))

            .Add("ROH", CurVar.Querzug.charWerte.ROH.ToString("0"))
            .Add("k_mod", CurVar.Querzug.k_mod.ToString("0.00"))
            .Add("g_M", CurVar.Querzug.g_M.ToString("0.0"))
            .Add("f__t90k", (10 * CurVar.Querzug.charWerte.f_t90k).ToString("0.00"))
            .Add("f__t90d", (10 * CurVar.Querzug.f__t90d).ToString("0.00"))
            .Add("a", CurVar.Querzug.a.ToString("0.0"))
            .Add("alfa", CurVar.Querzug.alfa.ToString("0.00"))
            ' The formula text names the limits used for t_ef (see QuerzugM10).
            Dim tef As String = IIf(CurVar.Eingabe.TypNrAnschluss <= 1, "12", "6") & " · d[TIEF]VM[/TIEF]"
            If CurVar.Eingabe.einseitig Then
                .Add("Formel_tef", "b; t[TIEF]VM[/TIEF]; " & tef)
            Else
                .Add("Formel_tef", "b; 2 · t[TIEF]VM[/TIEF]; 2 · " & tef)
            End If
            .Add("t_ef", CurVar.Querzug.t_ef.ToString("0.00"))
            .Add("k_s", CurVar.Querzug.k_s.ToString("0.00"))
            .Add("k_r", CurVar.Querzug.k_r.ToString("0.00"))
            .Add("k_g", CurVar.Querzug.k_g.ToString("0.00"))
            .Add("R_90d", CurVar.Querzug.R_90d.ToString("0.00"))
            .Add("Verstaerkung", IIf(CurVar.Querzug.Erforderlich, "TRUE", "FALSE"))
            .Add("F_t90d", CurVar.Querzug.F_t90d.ToString("0.00"))

            With SrListe(SchraubenIndex)
                ' For example 4 screws, d_1 0.8 and l_s 24 give "4 x <VM_Typ> 8.0x240 (<ZulNr>)".
                OutputVariables.Add("Schraube", .Anzahl.ToString("0") & " x " & .VM_Typ & " " & (.d_1 * 10).ToString("0.0") & "x" & (.l_s * 10).ToString("0") & " (" & .ZulNr & ")")
                OutputVariables.Add("n_Sr", .Anzahl.ToString("0"))
                OutputVariables.Add("d_Sr", (.d_1 * 10).ToString("0.0"))
                OutputVariables.Add("f_1k", (10 * .f_1k).ToString("0.00"))
                OutputVariables.Add("Formel_F1k", get_FormelText_f1k(.VM_Typ))
                OutputVariables.Add("R_axk", .R_axk.ToString("0.00"))
                OutputVariables.Add("g_M_VM", .g_Max.ToString("0.00"))
                OutputVariables.Add("R_axd", .R_axd.ToString("0.00"))
                OutputVariables.Add("R_axd_ges", (.Anzahl * .R_axd).ToString("0.00"))
                ' The spacing factors are multiples of d_1 and are printed as lengths.
                OutputVariables.Add("a_2", (CurVar.Verstaerkung.aVM.a2 * .d_1).ToString("0.0"))
                OutputVariables.Add("a_2c", (CurVar.Verstaerkung.aVM.a2c * .d_1).ToString("0.0"))
            End With
            .Add("n_quer", CurVar.Verstaerkung.nQuer.ToString("0"))
            .Add("l_ef_u", (10 * CurVar.Verstaerkung.l_ef_u).ToString("0"))
            .Add("l_ef_o", (10 * CurVar.Verstaerkung.l_ef_o).ToString("0"))
            .Add("l_ef", (10 * CurVar.Verstaerkung.l_ef).ToString("0"))

            .Add("NameSB", CurSachbearbeiter.Name)
            .Add("TelSB", IIf(CurSachbearbeiter.Tel = "", "", ", Tel " & CurSachbearbeiter.Tel))
            .Add("FaxSB", IIf(CurSachbearbeiter.Fax = "", "", ", Fax " & CurSachbearbeiter.Fax))
            .Add("Datum", Today.ToString("dd.MM.yyyy"))
        End With
    End Sub

End Module
