''' <summary>
''' Fills the shared OutputVariables collection with named text values for one Statik_M12
''' calculation and the screw at SchraubenIndex in SrListe. It reads the inputs and calculated
''' results, formats each as a string and, for some keys, scales it by ten first. It also builds
''' formula strings with [TIEF] markup that depend on the support type, and adds the contact details
''' from CurSachbearbeiter and today's date. The collection is cleared first, so each call replaces
''' the previous contents. SchraubenIndex must be a valid index into SrListe.
''' </summary>
Module Mod_StatikM12_Ausgabe

    Sub set_OutputVariablesM12(ByVal CurVar As Statik_M12, ByVal SchraubenIndex As Integer)
        OutputVariables.Clear()
        With OutputVariables
            .Add("b_T", CurVar.Input.bT.ToString("0.0"))
            .Add("h_T", CurVar.Input.hT.ToString("0.0"))
            ' Negative L1 is shown as 0.0, but Einzellast still compares L1 to zero. For example,
            ' L1 = -5 gives "0.0" and "TRUE".
            .Add("L_1", Math.Max(0, CurVar.Input.L1).ToString("0.0"))
            .Add("Einzellast", IIf(CurVar.Input.L1 = 0, "FALSE", "TRUE"))

            .Add("MAT", CurVar.Input.MatName)
            .Add("FKL", CurVar.Input.MatFKL)
            .Add("ROH", CurVar.Calcul.charWerte.ROH.ToString("0"))

            .Add("b_L", CurVar.Input.bLager.ToString("0.0"))
            .Add("L_L", CurVar.Input.lLager.ToString("0.0"))
            .Add("L_Typ", CurVar.Input.LagerText)
            .Add("dL_L", CurVar.Input.dl_Lager.ToString("0.0"))
            ' Only LagerTyp 1 gives "TRUE"; every other value gives "FALSE".
            .Add("Endlager", IIf(CurVar.Input.LagerTyp = 1, "TRUE", "FALSE"))

            .Add("V_d", CurVar.Input.V_d.ToString("0.00"))
            .Add("NKL", CurVar.Input.NKL_Text)
            .Add("LED", CurVar.Input.LED_Text)
            .Add("k_mod", CurVar.Calcul.k_mod.ToString("0.0"))
            .Add("g_M", CurVar.Calcul.g_M.ToString("0.0"))

            ' For example, n = 4, d_1 = 0.8 and l_s = 16 give "4x<VM_Typ> 8.0x160 (<ZulNr>)". l_s
            ' is rounded to a whole number.
            .Add("Schraube", CurVar.Calcul.n.ToString("0") & "x" & SrListe(SchraubenIndex).VM_Typ & " " & (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") & "x" & (SrListe(SchraubenIndex).l_s * 10).ToString("0") & " (" & SrListe(SchraubenIndex).ZulNr & ")")

            .Add("a_1", CurVar.Calcul.aSr.a1.ToString("0.0"))
            .Add("a_2", CurVar.Calcul.aSr.a2.ToString("0.0"))
            .Add("a_1c", (CurVar.Calcul.aSr.a1c + CurVar.Input.dl_Lager).ToString("0.0"))
            ' Adds half the width difference between bT and bLager. For example, bT = 20 and
            ' bLager = 12 add 4 to a2c.
            .Add("a_2c", (0.5 * (CurVar.Input.bT - CurVar.Input.bLager) + CurVar.Calcul.aSr.a2c).ToString("0.0"))

            .Add("R_90d", CurVar.Calcul.R_90d.ToString("0.00"))
            .Add("R_190d", CurVar.Calcul.R_190d.ToString("0.00"))
            .Add("R_290d", CurVar.Calcul.R_290d.ToString("0.00"))

            .Add("k_c90", CurVar.Calcul.k_c90.ToString("0.00"))
            .Add("l_ef", (10 * CurVar.Calcul.l_ef).ToString("0"))
            .Add("l_ef1", (10 * CurVar.Calcul.l_ef1).ToString("0"))
            .Add("l_ef2", (10 * CurVar.Calcul.l_ef2).ToString("0"))
            .Add("n_Sr", CurVar.Calcul.n.ToString("0"))
            .Add("n_0", CurVar.Calcul.n0.ToString("0"))
            .Add("n_90", CurVar.Calcul.n90.ToString("0"))
            .Add("f_c90d", (10 * CurVar.Calcul.f_c90d).ToString("0.00"))
            .Add("R_axd", CurVar.Calcul.R_axd.ToString("0.00"))
            .Add("R_kid", CurVar.Calcul.R_kid.ToString("0.00"))

            .Add("f_1k", (10 * CurVar.Calcul.f_1Alfak).ToString("0.00"))
            .Add("d_Sr", (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0"))


            .Add("Formel_F1k", get_FormelText_f1k(SrListe(SchraubenIndex).VM_Typ))


            If CurVar.Input.LagerTyp = 1 Then
                .Add("Formel_lef2", "l[TIEF]ef[/TIEF] + (n[TIEF]0[/TIEF] - 1) · a[TIEF]1[/TIEF] + min(l[TIEF]ef[/TIEF] ; a[TIEF]1[/TIEF] + dl[TIEF]A[/TIEF])")
            Else
                .Add("Formel_lef2", "2 · l[TIEF]ef[/TIEF] + (n[TIEF]0[/TIEF] - 1) · a[TIEF]1[/TIEF]")
            End If

            ' When LagerTyp is 1 and dl_Lager is zero or less, the base text stays unchanged. Any
            ' other LagerTyp always adds a second 30mm.
            Dim F_lef1 As String = "30mm + l[TIEF]A[/TIEF]"
            If CurVar.Input.LagerTyp = 1 Then
                If CurVar.Input.dl_Lager > 0 Then F_lef1 &= " + min(30mm ; dl[TIEF]A[/TIEF])"
            Else
                F_lef1 &= " + 30mm"
            End If
            .Add("Formel_lef1", F_lef1)

            .Add("NameSB", CurSachbearbeiter.Name)
            ' The ", Tel " and ", Fax " prefixes appear only when the value is not empty.
            .Add("TelSB", IIf(CurSachbearbeiter.Tel = "", "", ", Tel " & CurSachbearbeiter.Tel))
            .Add("FaxSB", IIf(CurSachbearbeiter.Fax = "", "", ", Fax " & CurSachbearbeiter.Fax))
            .Add("Datum", Today.ToString("dd.MM.yyyy"))

        End With

    End Sub

End Module
