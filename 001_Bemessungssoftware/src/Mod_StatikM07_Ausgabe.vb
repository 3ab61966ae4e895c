''' <summary>
''' Fills the shared OutputVariables collection with formatted strings, one per output key, for a
''' screw connection of type StatikM07. The routine first runs Nachweis_M07_SelectedScrew on the
''' passed object, then clears the collection and adds values in a fixed sequence: member types and
''' captions, both timber parts, the steel plate, the screw label, the head/shank/tip section
''' results, the load and utilisation, and a signature block. Catalogue data for the screw comes
''' from SrListe at the given index, while computed results are read from CurVar.Sr.
''' </summary>
Module Mod_StatikM07_Ausgabe

    ''' <summary>
    ''' SchraubenIndex must be a valid index into SrListe, because it selects the entry used for the
    ''' screw label, g_M_VM and both formula texts. The calculation must run before the collection
    ''' is cleared, or the section values read below would not be current.
    ''' </summary>
    Public Sub set_OutputVariablesM07(ByVal CurVar As StatikM07, ByVal SchraubenIndex As Integer)

        'this is necessary for the right output values...
        Nachweis_M07_SelectedScrew(CurVar)

        'initalize Collection to hold values
        OutputVariables.Clear()

        'assign new values
        With OutputVariables

            'Mat_BT2
            'Schnittigkeit1=Holz-Holz, bzw. Stahl-Holz-Stahl
            'Schnittigkeit2=Holz-Holz-Holz, bzw. Stahl-Holz-Holz-Stahl, bzw. Holz-Stahl-Holz
            Select Case CurVar.V_Typ
                ' Mat_BT2 and Schnittigkeit are only added for these five codes. The caption
                ' choice below reads Mat_BT2 back, so any other V_Typ leaves that lookup without a
                ' key. HSH counts as a steel second member with two shear planes.
                Case "HH"
                    .Add("Mat_BT2", "H")
                    .Add("Schnittigkeit", "1")
                Case "HHH"
                    .Add("Mat_BT2", "H")
                    .Add("Schnittigkeit", "2")
                Case "SH"
                    .Add("Mat_BT2", "S")
                    .Add("Schnittigkeit", "1")
                Case "SHS"
                    .Add("Mat_BT2", "S")
                    .Add("Schnittigkeit", "2")
                Case "HSH"
                    .Add("Mat_BT2", "S")
                    .Add("Schnittigkeit", "2")
            End Select

            .Add("BT1_HL", CurVar.CaptionHolz1)
            ' Reads back the value just set. A timber second member uses CaptionHolz2, and the
            ' steel cases (SH, SHS, HSH) use CaptionStahl.
            If OutputVariables.Item("Mat_BT2") = "H" Then
                .Add("BT2_HL", CurVar.CaptionHolz2)
            Else
                .Add("BT2_HL", CurVar.CaptionStahl)
            End If

            'Holz 1
            .Add("t1", CurVar.Holz1.t.ToString("0.0"))
            .Add("Mat1", CurVar.Holz1.MatProp.Material.Name)
            .Add("FKL1", CurVar.Holz1.MatProp.FKL.Name)
            ' KF_Winkel is converted from radians to degrees, e.g. 0.5236 gives "30.0".
            .Add("KFW1", (CurVar.Holz1.KF_Winkel * 180 / Math.PI).ToString("0.0"))
            .Add("ROH1", CurVar.Holz1.MatProp.charWerte.ROH.ToString("0"))
            .Add("k_mod1", CurVar.Holz1.MatProp.k_mod.ToString("0.00"))

            'Holz 2
            .Add("t2", CurVar.Holz2.t.ToString("0.0"))
            .Add("Mat2", CurVar.Holz2.MatProp.Material.Name)
            .Add("FKL2", CurVar.Holz2.MatProp.FKL.Name)
            .Add("KFW2", (CurVar.Holz2.KF_Winkel * 180 / Math.PI).ToString("0.0"))
            .Add("ROH2", CurVar.Holz2.MatProp.charWerte.ROH.ToString("0"))
            .Add("k_mod2", CurVar.Holz2.MatProp.k_mod.ToString("0.00"))

            'Stahlblech
            .Add("tSt", (CurVar.Stahl.t * 10).ToString("0.0"))
            .Add("StGuete", CurVar.Stahl.Bezeichnung)
            .Add("f_yk", CurVar.Stahl.f_yk.ToString("0.00"))

            ' nFaktor is first rounded to a whole number by ToString("0"), then multiplied by
            ' ScherflaechenMultiplikator. For example, 2 and 3.4 give "6x", followed by the type,
            ' d_1 0.6 as "6.0", l_s 12 as "120" and the ZulNr in brackets.
            .Add("Schraube", CStr(CurVar.ScherflaechenMultiplikator * CDbl(CurVar.nFaktor.ToString("0"))) & "x" & _
                                                    SrListe(SchraubenIndex).VM_Typ & " " & _
                                                    (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") & "x" & _
                                                    (SrListe(SchraubenIndex).l_s * 10).ToString("0") & " (" & SrListe(SchraubenIndex).ZulNr & ")")

            .Add("l_efKopf", CurVar.Sr.VMKopf.L_ef.ToString("0.0"))
            .Add("l_efSchaft", CurVar.Sr.VMSchaft.L_ef.ToString("0.0"))
            .Add("l_efSpitze", CurVar.Sr.VMSpitze.L_ef.ToString("0.0"))
            ' Splits the shank's effective length between tip and head in proportion to their own
            ' effective lengths. For example, tip 4, head 6 and shank 10 give 4.00 here and 6.00
            ' in the next entry, so the sum of tip and head must be non-zero.
            .Add("l_efSchaftSpitze", (CurVar.Sr.VMSpitze.L_ef / (CurVar.Sr.VMSpitze.L_ef + CurVar.Sr.VMKopf.L_ef) * CurVar.Sr.VMSchaft.L_ef).ToString("0.00"))
            .Add("l_efSchaftKopf", (CurVar.Sr.VMKopf.L_ef / (CurVar.Sr.VMSpitze.L_ef + CurVar.Sr.VMKopf.L_ef) * CurVar.Sr.VMSchaft.L_ef).ToString("0.00"))


            .Add("BETA_Sr", CurVar.Sr.ALFA_VM_GRAD.ToString("0.0"))
            .Add("BETA_Kopf", CurVar.Sr.VMKopf.ParaWT.BETA_Grad.ToString("0.0"))
            .Add("BETA_Schaft", CurVar.Sr.VMSchaft.ParaWT.BETA_Grad.ToString("0.0"))
            .Add("BETA_Spitze", CurVar.Sr.VMSpitze.ParaWT.BETA_Grad.ToString("0.0"))


            'R_cd, R_td und R_axd ausgeben
            .Add("R_cd_Kopf", CurVar.Sr.VMKopf.R_cd.ToString("0.00"))
            .Add("R_td_Kopf", CurVar.Sr.VMKopf.R_td.ToString("0.00"))
            .Add("R_axd_Kopf", CurVar.Sr.VMKopf.R_axd.ToString("0.00"))

            ' Boolean flags are stored as the strings "True"/"False", like every other value in
            ' the collection.
            .Add("DruckKopf", IIf(CurVar.Sr.VMKopf.Druck, "True", "False"))
            'f1k, f2k, ROH, kmod
            .Add("f1k_Kopf", CurVar.Sr.VMKopf.f1k.ToString("0.00"))
            .Add("f2k_Kopf", CurVar.Sr.VMKopf.f2k.ToString("0.00"))
            .Add("ROH_Kopf", CurVar.Sr.VMKopf.ROH_Mat.ToString("0"))
            .Add("k_mod_Kopf", CurVar.Sr.VMKopf.k_mod.ToString("0.00"))


            ' Schaft
            .Add("R_cd_Schaft", CurVar.Sr.VMSchaft.R_cd.ToString("0.00"))
            .Add("R_td_Schaft", CurVar.Sr.VMSchaft.R_td.ToString("0.00"))
            .Add("R_axd_Schaft", CurVar.Sr.VMSchaft.R_axd.ToString("0.00"))
            'f1k, f2k, ROH, kmod
            .Add("f1k_Schaft", CurVar.Sr.VMSchaft.f1k.ToString("0.00"))
            .Add("f2k_Schaft", CurVar.Sr.VMSchaft.f2k.ToString("0.00"))
            .Add("ROH_Schaft", CurVar.Sr.VMSchaft.ROH_Mat.ToString("0"))
            .Add("k_mod_Schaft", CurVar.Sr.VMSchaft.k_mod.ToString("0.00"))


            ' Spitze
            .Add("R_cd_Spitze", CurVar.Sr.VMSpitze.R_cd.ToString("0.00"))
            .Add("R_td_Spitze", CurVar.Sr.VMSpitze.R_td.ToString("0.00"))
            .Add("R_axd_Spitze", CurVar.Sr.VMSpitze.R_axd.ToString("0.00"))

            .Add("DruckSpitze", IIf(CurVar.Sr.VMSpitze.Druck, "True", "False"))
            'f1k, f2k, ROH, kmod
            .Add("f1k_Spitze", CurVar.Sr.VMSpitze.f1k.ToString("0.00"))
            .Add("f2k_Spitze", CurVar.Sr.VMSpitze.f2k.ToString("0.00"))
            .Add("ROH_Spitze", CurVar.Sr.VMSpitze.ROH_Mat.ToString("0"))
            .Add("k_mod_Spitze", CurVar.Sr.VMSpitze.k_mod.ToString("0.00"))


            .Add("s_VM", CurVar.Sr.Setztiefe.ToString("0.0"))
            .Add("R_axk", CurVar.Sr.MainParas.R_axk.ToString("0.00"))  '[kN]
            .Add("g_M_VM", SrListe(SchraubenIndex).g_Max.ToString("0.00"))
            .Add("R_axd", CurVar.Sr.MainParas.R_axd.ToString("0.00"))
            'Firma Priviro: Ausgabe Formel f1k und f2k:
            .Add("Formel_f1k", Mod_Statik_TordetroSchrauben.get_FormelText_f1k(SrListe(SchraubenIndex).VM_Typ))
            ' Both formula texts depend only on the VM_Typ of the selected catalogue screw, not on
            ' the computed section values.
            .Add("Formel_f2k", Mod_Statik_TordetroSchrauben.get_FormelText_f2k(SrListe(SchraubenIndex).VM_Typ))
            ' Parallel oder symmetrisch
            .Add("SrParallel", IIf(CurVar.SrParallel, "True", "False"))

            'Ausgabe Nutzungsklasse
            .Add("NKL", Right(CurVar.Nutzung.NKL_Text, 1))
            .Add("LED", CurVar.Nutzung.LED_Text)
            .Add("ALFA1", (CurVar.ALFA_Bauteile_RAD * 180 / Math.PI).ToString("0.0"))
            ' N_d is also divided by R_d for the utilisation mue, e.g. 12.00/15.00 gives "0.80".
            ' The NKL entry above keeps only the last character of NKL_Text.
            .Add("N_d", CurVar.N_d.ToString("0.00"))
            'Auslastung
            .Add("mue", (CurVar.N_d / CurVar.R_d).ToString("0.00"))
            .Add("NameSB", CurSachbearbeiter.Name)
            ' Empty phone or fax values yield an empty string; otherwise the text carries its own
            ' leading ", Tel " or ", Fax " so it can be appended directly after the name.
            .Add("TelSB", IIf(CurSachbearbeiter.Tel = "", "", ", Tel " & CurSachbearbeiter.Tel))
            .Add("FaxSB", IIf(CurSachbearbeiter.Fax = "", "", ", Fax " & CurSachbearbeiter.Fax))
            ' The output date is the current day at the time of the call, not a stored calculation
            ' date.
            .Add("Datum", Today.ToString("dd.MM.yyyy"))

        End With

    End Sub
End Module
