''' <summary>
''' Copies the inputs and results of one notched support check, together with the screw chosen by
''' index from SrListe, into the shared OutputVariables collection as preformatted strings for the
''' report. The collection is emptied first, then filled in a fixed order: the inputs, the
''' cross-section results, the screw reinforcement values with spacings and embedment, the screw's
''' own values, and finally the clerk's contact details and the date. CurVar and the screw entry are
''' only read, and SchraubenIndex must point to an existing entry in SrListe.
''' </summary>
Module Mod_StatikM08_Ausgabe
    ''' <summary>
    ''' Fills the report values for the notched support check.
    ''' </summary>
    Public Sub set_OutputVariablesM08(ByVal CurVar As Bemessungssoftware.Mod_StatikAusklinkung.Statik_Ausklinkung, ByVal SchraubenIndex As Integer)
        Dim sVM As Single
        With CurVar
            ' Emptying the collection first means that only the values from this call are left,
            ' even when the sub runs again for another check.
            OutputVariables.Clear()
            With OutputVariables
                ' Each value is rounded by its format string, with one or two decimals or none for
                ' roh, and the decimal separator follows the current culture.
                .Add("b", CurVar.Eingabe.b.ToString("0.0"))
                .Add("h", CurVar.Eingabe.h.ToString("0.0"))
                .Add("h_e", CurVar.Eingabe.h_e.ToString("0.0"))
                .Add("c", CurVar.Eingabe.c.ToString("0.0"))
                .Add("eps", CurVar.Eingabe.eps.ToString("0.0"))
                .Add("Mat", CurVar.Eingabe.MatName)
                .Add("FKL", CurVar.Eingabe.MatFKL)
                ' Only the last character of the service class text is kept. For example, a text
                ' ending in "2" gives "2".
                .Add("NKL", CStr(Right(CurVar.Eingabe.NKL_Text, 1)))
                .Add("LED", CurVar.Eingabe.LED_Text)
                .Add("V_d", CurVar.Eingabe.V_d.ToString("0.0"))

                .Add("k_Mod", CurVar.NW_Querschnitt.k_Mod.ToString("0.00"))
                .Add("g_M", CurVar.NW_Querschnitt.g_M.ToString("0.00"))
                .Add("f_vk", CurVar.NW_Querschnitt.charWerte.f_vk.ToString("0.00"))
                .Add("roh", CurVar.NW_Querschnitt.charWerte.ROH.ToString("0"))
                .Add("f_vd", CurVar.NW_Querschnitt.f_vd.ToString("0.00"))
                .Add("R_d", CurVar.NW_Querschnitt.max_R_d.ToString("0.00"))
                .Add("Alfa", CurVar.NW_Querschnitt.alfa.ToString("0.00"))
                .Add("F_t90d", CurVar.SchraubenVerstaerkung.F_t90d.ToString("0.00"))
                .Add("l_ad", CurVar.SchraubenVerstaerkung.l_ad.ToString("0.0"))
                ' The spacing factors are multiplied by the screw's d_1 to give lengths. For
                ' example, a factor of 5 and d_1 0.8 give "4.0".
                .Add("a_1c", (CurVar.SchraubenVerstaerkung.a_1c * Bemessungssoftware.SrListe(SchraubenIndex).d_1).ToString("0.0"))
                .Add("a_2", (CurVar.SchraubenVerstaerkung.a_2 * Bemessungssoftware.SrListe(SchraubenIndex).d_1).ToString("0.0"))
                ' A WT-T screw with d_1 = 0.65 gets a fixed a_2c of 1.5 and no formula line. All
                ' others get the factor times d_1 with the formula 3 · d1.
                If (Bemessungssoftware.SrListe(SchraubenIndex).VM_Typ = "WT-T" And Bemessungssoftware.SrListe(SchraubenIndex).d_1 = 0.65F) Then
                    .Add("a_2c", "1.5")
                    .Add("a_2c_Formel", "")
                Else
                    .Add("a_2c", (CurVar.SchraubenVerstaerkung.a_2c * Bemessungssoftware.SrListe(SchraubenIndex).d_1).ToString("0.0"))
                    .Add("a_2c_Formel", "3 · d[TIEF]1[/TIEF]")
                End If

                ' The branches are tested in order and the first match wins. Example: h 30, h_e
                ' 20, l_s 16 reaches the last branch, giving 30 − 20 − 8 = 2.0. Unlike the opening
                ' check, the value is not clamped at zero here.
                If CurVar.SchraubenVerstaerkung.erf_lo > Bemessungssoftware.SrListe(SchraubenIndex).l_s / 2 Then
                    ' The 0.7 factor is a Double, so CSng converts the result back to Single. For
                    ' example, h 30 and l_s 16 give 21 − 16 = 5.0.
                    sVM = CSng(0.7 * CurVar.Eingabe.h - Bemessungssoftware.SrListe(SchraubenIndex).l_s)
                ElseIf CurVar.Eingabe.h - CurVar.Eingabe.h_e < Bemessungssoftware.SrListe(SchraubenIndex).l_s / 2 Then
                    sVM = 0
                ElseIf CurVar.Eingabe.h_e < Bemessungssoftware.SrListe(SchraubenIndex).l_s / 2 Then
                    sVM = CSng(CurVar.Eingabe.h - Bemessungssoftware.SrListe(SchraubenIndex).l_s)
                Else
                    sVM = CSng(CurVar.Eingabe.h - CurVar.Eingabe.h_e - Bemessungssoftware.SrListe(SchraubenIndex).l_s / 2)
                End If
                .Add("s_VM", sVM.ToString("0.0"))
                .Add("l_ef", Bemessungssoftware.SrListe(SchraubenIndex).l_ef.ToString("0.0"))
                .Add("f_1k", Bemessungssoftware.SrListe(SchraubenIndex).f_1k.ToString("0.00"))
                .Add("R_axk", Bemessungssoftware.SrListe(SchraubenIndex).R_axk.ToString("0.00"))
                .Add("g_M_VM", Bemessungssoftware.SrListe(SchraubenIndex).g_Max.ToString("0.00"))
                ' The design resistance is given for all screws together. For example, Anzahl 2
                ' and R_axd 3.5 give "7.00".
                .Add("R_axd", (Bemessungssoftware.SrListe(SchraubenIndex).Anzahl * Bemessungssoftware.SrListe(SchraubenIndex).R_axd).ToString("0.00"))
                ' The label for this check uses l_s as the second size, scaled by 10 like d_1.
                .Add("Schraube", Bemessungssoftware.SrListe(SchraubenIndex).Anzahl.ToString("0") & "x" & Bemessungssoftware.SrListe(SchraubenIndex).VM_Typ & " " & _
                                                    (Bemessungssoftware.SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") & "x" & (Bemessungssoftware.SrListe(SchraubenIndex).l_s * 10).ToString("0") & " (" & Bemessungssoftware.SrListe(SchraubenIndex).ZulNr & ")")
                ' The formula text for f_1k depends only on the screw type.
                .Add("Formel_F1k", get_FormelText_f1k(Bemessungssoftware.SrListe(SchraubenIndex).VM_Typ))

                .Add("NameSB", CurSachbearbeiter.Name)
                ' An empty phone or fax number gives an empty string, and any other value gets a
                ' ", Tel " or ", Fax " prefix so it can follow the name directly. For example,
                ' "123" gives ", Tel 123".
                .Add("TelSB", CStr(IIf(CurSachbearbeiter.Tel = "", "", ", Tel " & CurSachbearbeiter.Tel)))
                .Add("FaxSB", CStr(IIf(CurSachbearbeiter.Fax = "", "", ", Fax " & CurSachbearbeiter.Fax)))
                ' The dots in the format are literal, so the date always has day, month and
                ' four-digit year separated by dots, whatever the culture.
                .Add("Datum", Today.ToString("dd.MM.yyyy"))
            End With
        End With
    End Sub
End Module
