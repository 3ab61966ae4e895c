''' <summary>
''' Fills the report's shared OutputVariables with key/text pairs for one calculation and one screw
''' chosen by SchraubenIndex. Values come from the input, action and reinforcement results of CurVar
''' and from SrListe, each formatted as text. Some entries carry report tags such as [TXTID] or
''' [TIEF]. The edge distances of the screws are derived here, then assigned to the left or right
''' side depending on which notch is higher.
''' </summary>
Module Mod_StatikM09_Ausgabe
    Public Sub set_OutputVariablesM09(ByVal CurVar As Bemessungssoftware.Mod_StatikM09_Berechnung.Statik_M09, ByVal SchraubenIndex As Integer)
        Dim sVM As Single
        With CurVar
            ' Cleared first, so each call starts from an empty set and stale keys from an earlier
            ' run cannot remain.
            OutputVariables.Clear()
            With OutputVariables
                .Add("b", CurVar.Eingabe.b.ToString("0.0"))
                .Add("h", CurVar.Eingabe.h.ToString("0.0"))
                .Add("h_ro", CurVar.Eingabe.h_ro.ToString("0.0"))
                .Add("h_ru", CurVar.Eingabe.h_ru.ToString("0.0"))
                .Add("h_d", CurVar.Eingabe.h_d.ToString("0.0"))
                .Add("a", CurVar.Eingabe.a.ToString("0.0"))
                .Add("L_V", CurVar.Eingabe.L_V.ToString("0.0"))
                .Add("L_A", CurVar.Eingabe.L_A.ToString("0.0"))
                ' The shape is encoded as "0" for rectangular and "1" otherwise. NKL keeps only
                ' the last character of its text.
                .Add("Geo", CStr(IIf(CurVar.Eingabe.RechteckForm = True, "0", "1")))
                .Add("Mat", CurVar.Eingabe.MatName)
                .Add("FKL", CurVar.Eingabe.MatFKL)
                .Add("NKL", CStr(Right(CurVar.Eingabe.NKL_Text, 1)))
                .Add("LED", CurVar.Eingabe.LED_Text)

                ' The shape text is a tagged text id resolved by the report. Non-rectangular
                ' shapes also get an extra formula term for h_r.
                .Add("RechteckForm", "[TXTID]" & CStr(IIf(CurVar.Eingabe.RechteckForm = True, "M09-P-0012", "M09-P-0013")) & "[/TXTID]")
                .Add("FORMEL_hr_ZUSATZ", CStr(IIf(CurVar.Eingabe.RechteckForm = True, "", "+ 0,15 · h[TIEF]d[/TIEF]")))
                .Add("Rechteck", CStr(IIf(CurVar.Eingabe.RechteckForm = True, "True", "False")))

                .Add("V_d", CurVar.Eingabe.V_d.ToString("0.00"))
                .Add("M_d", CurVar.Eingabe.M_d.ToString("0.00"))
                .Add("k_Mod", CurVar.Einwirkung.k_Mod.ToString("0.00"))
                .Add("g_M", CurVar.Einwirkung.g_M.ToString("0.00"))
                .Add("f_vk", CurVar.Einwirkung.charWerte.f_vk.ToString("0.00"))
                .Add("roh", CurVar.Einwirkung.charWerte.ROH.ToString("0"))
                .Add("f_vd", CurVar.Einwirkung.f_vd.ToString("0.00"))
                .Add("h_r", CurVar.Einwirkung.h_r.ToString("0.0"))
                .Add("F_t90d", CurVar.Einwirkung.F_t90d.ToString("0.00"))
                .Add("F_tVd", CurVar.Einwirkung.F_tVd.ToString("0.00"))
                .Add("F_tMd", CurVar.Einwirkung.F_tMd.ToString("0.00"))
                .Add("KAPPA", CurVar.Einwirkung.kappa.ToString("0.00"))

                .Add("Tau", CurVar.Einwirkung.Tau.ToString("0.00"))
                .Add("TauZUfd", CurVar.Einwirkung.TauZUfd.ToString("0.00"))

                .Add("max_l_ad", CurVar.SchraubenVerstaerkung.max_l_ad.ToString("0.0"))
                .Add("min_l_ad", CurVar.SchraubenVerstaerkung.min_l_ad.ToString("0.0"))
                ' Spacings are stored as multiples of d_1 and become lengths here. Example: a_1c =
                ' 10 with d_1 = 0.8 gives "8.0".
                .Add("a_1c", (CurVar.SchraubenVerstaerkung.a_1c * Bemessungssoftware.SrListe(SchraubenIndex).d_1).ToString("0.0"))
                .Add("a_2", (CurVar.SchraubenVerstaerkung.a_2 * Bemessungssoftware.SrListe(SchraubenIndex).d_1).ToString("0.0"))
                .Add("a_2c", (CurVar.SchraubenVerstaerkung.a_2c * Bemessungssoftware.SrListe(SchraubenIndex).d_1).ToString("0.0"))

                .Add("l_ef", Bemessungssoftware.SrListe(SchraubenIndex).l_ef.ToString("0.0"))
                .Add("f_1k", Bemessungssoftware.SrListe(SchraubenIndex).f_1k.ToString("0.00"))
                .Add("R_axk", Bemessungssoftware.SrListe(SchraubenIndex).R_axk.ToString("0.00"))
                .Add("g_M_VM", Bemessungssoftware.SrListe(SchraubenIndex).g_Max.ToString("0.00"))
                ' The design resistance is the per-screw value times the screw count.
                .Add("R_axd", (Bemessungssoftware.SrListe(SchraubenIndex).Anzahl * Bemessungssoftware.SrListe(SchraubenIndex).R_axd).ToString("0.00"))
                ' d_1 and l_s are scaled by 10 for the screw label, so d_1 0.8 appears as "8.0".
                .Add("Schraube", Bemessungssoftware.SrListe(SchraubenIndex).Anzahl.ToString("0") & "x" & Bemessungssoftware.SrListe(SchraubenIndex).VM_Typ & " " & _
                                                    (Bemessungssoftware.SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") & "x" & (Bemessungssoftware.SrListe(SchraubenIndex).l_s * 10).ToString("0") & " (" & Bemessungssoftware.SrListe(SchraubenIndex).ZulNr & ")")
                .Add("Formel_F1k", get_FormelText_f1k(Bemessungssoftware.SrListe(SchraubenIndex).VM_Typ))

                ' If the required anchorage exceeds half the screw length, the offset falls back
                ' to 0.3·h. Otherwise it is max_l_ad − l_s/2, floored at zero. Example: max_l_ad =
                ' 8 and l_s = 12 give 2.0.
                If CurVar.SchraubenVerstaerkung.erf_lo_max > Bemessungssoftware.SrListe(SchraubenIndex).l_s / 2 Then
                    sVM = CSng(0.3 * CurVar.Eingabe.h)
                Else
                    sVM = CSng(System.Math.Max(0, CurVar.SchraubenVerstaerkung.max_l_ad - Bemessungssoftware.SrListe(SchraubenIndex).l_s / 2))
                End If
                Dim s_VM_R As Single
                If CurVar.SchraubenVerstaerkung.erf_lo_min > Bemessungssoftware.SrListe(SchraubenIndex).l_s / 2 Then
                    s_VM_R = CSng(0.3 * CurVar.Eingabe.h)
                Else
                    s_VM_R = CSng(System.Math.Max(0, CurVar.SchraubenVerstaerkung.min_l_ad - Bemessungssoftware.SrListe(SchraubenIndex).l_s / 2))
                End If

                ' The offset from the max values goes to the left when h_ru > h_ro and to the
                ' right otherwise. The min-based offset takes the other side.
                If CurVar.Eingabe.h_ru > CurVar.Eingabe.h_ro Then
                    .Add("sVM_L", sVM.ToString("0.0"))
                    .Add("sVM_R", s_VM_R.ToString("0.0"))
                Else
                    .Add("sVM_L", s_VM_R.ToString("0.0"))
                    .Add("sVM_R", sVM.ToString("0.0"))
                End If

                .Add("NameSB", CurSachbearbeiter.Name)
                ' The separator and label are added only for non-empty numbers, so the report
                ' shows no dangling ", Tel".
                .Add("TelSB", CStr(IIf(CurSachbearbeiter.Tel = "", "", ", Tel " & CurSachbearbeiter.Tel)))
                .Add("FaxSB", CStr(IIf(CurSachbearbeiter.Fax = "", "", ", Fax " & CurSachbearbeiter.Fax)))
                .Add("Datum", Today.ToString("dd.MM.yyyy"))

            End With
        End With
    End Sub
End Module
