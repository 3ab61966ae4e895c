' Fills the shared OutputVariables collection with named text values for the M01 fastening report,
' drawn from a StatikM01 variant and the screw at SchraubenIndex in SrListe. A verification runs
' first and may switch CurVar.VarId before any value is written. OutputVariables is then cleared
' and refilled, so it holds only this call's entries. Most numbers are scaled and formatted as
' fixed-format text using the current culture. Texts in [TXTID] tags stay in the values, while the
' GALDETRA branch resolves its text ids right away through DBCom.
Imports System.Math
Imports System.Management

Module Mod_StatikM01_Ausgabe
    ''' <summary>
    ''' SchraubenIndex must be a valid index into SrListe, since every branch reads that entry.
    ''' CurVar.VarId can be changed as a side effect, and the "VarID" key reports the value after
    ''' any change.
    ''' </summary>
    Public Sub set_OutputVariablesM01(ByVal CurVar As StatikM01, ByVal SchraubenIndex As Integer)

        Dim txt As String
        Dim nsr As Single

        ' VarId 3 runs NachweisM01Steuern only. Every other VarId goes through the fastening check
        ' below.
        If CurVar.VarId = 3 Then

            NachweisM01Steuern(CurVar, SrListe(SchraubenIndex))

        Else

            ' When the check fails, VarId toggles: 1 becomes 2, and any other value, 2 included,
            ' becomes 1. The check then runs again for that variant, but its result is not tested,
            ' so the report describes the switched variant either way.
            If NachweisBefestigungAufsparrenDaemmungOK(CurVar, SrListe(SchraubenIndex), CurVar.VarId) = False Then
                ShowMyMessage(10102)

                If CurVar.VarId = 1 Then
                    CurVar.VarId = 2
                Else
                    CurVar.VarId = 1 'Saugsicherung
                End If

                NachweisBefestigungAufsparrenDaemmungOK(CurVar, SrListe(SchraubenIndex), CurVar.VarId)

            End If

        End If

        OutputVariables.Clear()

        With OutputVariables

            .Add("HeadLine1", CurVar.Eingabe.SrAnordnung)
            .Add("HeadLine2", SrListe(SchraubenIndex).VM_Name)
            .Add("Auftr", CurVar.Eingabe.txt2)
            .Add("Str", CurVar.Eingabe.txt3)
            .Add("PLZ", CurVar.Eingabe.txt4)
            .Add("Tel", CurVar.Eingabe.txt5)
            .Add("Fax", CurVar.Eingabe.txt6)
            .Add("Mail", CurVar.Eingabe.txt7)

            .Add("Auftr2", CurVar.Eingabe.txt22)
            .Add("Str2", CurVar.Eingabe.txt23)
            .Add("PLZ2", CurVar.Eingabe.txt24)
            .Add("Tel2", CurVar.Eingabe.txt25)
            .Add("Fax2", CurVar.Eingabe.txt26)
            .Add("Mail2", CurVar.Eingabe.txt27)

            ' An empty SingleModulKey takes the project name from the input field. Otherwise it
            ' comes from CurProject.
            If SingleModulKey = "" Then
                .Add("Proj", CurVar.Eingabe.txt1)
            Else
                .Add("Proj", CurProject.ProjectName)
            End If


            .Add("H", CurVar.Eingabe.hFirst.ToString("0.0"))

            ' With WLZ 0 the report shows the qWindDef value with a kN/m² unit and the "a" text
            ' ids. Otherwise it shows the zone number and location text with an empty unit, so the
            ' template can use the same keys in both cases.
            If CurVar.Eingabe.WLZ = 0 Then
                .Add("TEXT_WLZ", "[TXTID]M01-P-0040a[/TXTID]")
                .Add("WLZ", "")
                .Add("TEXT_Standortsituation", "[TXTID]M01-P-0041a[/TXTID]")
                .Add("Standortsituation", CurVar.Eingabe.qWindDef.ToString("0.00"))
                .Add("UNIT_WIND", " kN/m²")
            Else
                .Add("TEXT_WLZ", "[TXTID]M01-P-0040[/TXTID]")
                .Add("WLZ", CurVar.Eingabe.WLZ.ToString("0"))
                .Add("TEXT_Standortsituation", "[TXTID]M01-P-0041[/TXTID]")
                .Add("Standortsituation", CurVar.Eingabe.StandortText)
                .Add("UNIT_WIND", "")

            End If

            '-------------------------------------------------
            ' Schnee
            '-------------------------------------------------

            .Add("HuNN", CurVar.Berechnung.Schnee.A.ToString("0"))
            .Add("DefSchnee", CurVar.Berechnung.Schnee.Zone)
            ' The suffix is added only when NorddtTiefebene is set. Otherwise the key holds an
            ' empty string.
            .Add("ZusatzSchnee", IIf(CurVar.Eingabe.NorddtTiefebene, ", [TXTID]01txt31F1[/TXTID]", ""))


            '-------------------------------------------------
            ' Daten aus der ersten Eingabe
            '-------------------------------------------------
            .Add("A", (CurVar.Eingabe.A_Dach / 10000).ToString("0"))
            .Add("DachForm", CurVar.Eingabe.Dachform)
            .Add("DN", CurVar.Eingabe.DN_Grad.ToString("0.0"))
            .Add("eSp", CurVar.Eingabe.e_Sp.ToString("0.0"))
            ' tUK1 is multiplied by 10 and rounded, e.g. 2.4 gives "24". dDae, EDae and Sig10Dae
            ' below use the same factor.
            .Add("tUK", (CurVar.Eingabe.tUK1 * 10).ToString("0"))
            .Add("bGL", CurVar.Eingabe.bGL.ToString("0.0"))
            .Add("hGL", CurVar.Eingabe.hGL.ToString("0.0"))

            ' Timber (MatGLisNH) shows height x width, e.g. hGL 2.4 and bGL 10 give "24 x 100".
            ' Panel material shows the height alone, labelled OSB/3 or P7.
            If CurVar.Eingabe.MatGLisNH = True Then

                .Add("GL_Text", (CurVar.Eingabe.hGL * 10).ToString("0") + " x " + (CurVar.Eingabe.bGL * 10).ToString("0"))
                .Add("Mat_GL", " (C24)")

            Else

                .Add("GL_Text", (CurVar.Eingabe.hGL * 10).ToString("0"))

                If CurVar.Eingabe.MatIndexGL = eMat.spOSB Then
                    .Add("Mat_GL", " (OSB/3)")
                Else
                    .Add("Mat_GL", " (P7)")
                End If

            End If


            ' L_Sp is divided by 100 with two decimals, e.g. 450 gives "4.50", with the culture's
            ' decimal separator.
            .Add("lSp", (CurVar.Eingabe.L_Sp / 100).ToString("0.00"))

            .Add("NameDae", CurVar.Eingabe.NameDae)
            .Add("dDae", (CurVar.Eingabe.d_Dae * 10).ToString("0"))
            .Add("EDae", (CurVar.Eingabe.E_Dae * 10).ToString("0.0"))
            .Add("Sig10Dae", (CurVar.Eingabe.Sima10 * 10).ToString("0.00"))
            ' g and s_0 are multiplied by 1000 and rounded, e.g. 0.55 gives "550".
            .Add("g", (CurVar.Eingabe.g * 1000).ToString("0"))
            .Add("gText", CurVar.Eingabe.EindeckungText)
            .Add("s0", (CurVar.Eingabe.s_0 * 1000).ToString("0"))


            '-------------------------------------------------
            ' Daten aus der zweiten Eingabe
            '-------------------------------------------------
            .Add("SrWinkel", CurVar.Berechnung.SchraubWnkelGRAD.ToString("0"))
            ' L_GLn is divided by 100 and rounded to a whole number, e.g. 1240 gives "12".
            .Add("lfdmGL", (CurVar.Berechnung.L_GLn / 100).ToString("0"))

            ' If no case matches, Schraube60 and Schraube90 are never added. SrType and SrDim
            ' exist only for GALDETRA.
            Select Case OrtBefestigungsmittel

                Case eOrtBefestigungsmittel.MELLENIA

                    txt = "MELLENIA "
                    .Add("Schraube60", txt & SrListe(SchraubenIndex).VM_Typ & " " & (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") & "x" & (SrListe(SchraubenIndex).l_s * 10).ToString("0"))
                    .Add("Schraube90", txt & SrListe(SchraubenIndex).VM_Typ & " " & (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") & "x" & (SrListe(SchraubenIndex).l_s * 10).ToString("0"))

                Case eOrtBefestigungsmittel.SOLLAVO

                    txt = "SOLLAVO "

                    .Add("Schraube60", txt & SrListe(SchraubenIndex).VM_Typ & " " & (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") & "x" & (SrListe(SchraubenIndex).l_s * 10).ToString("0"))
                    .Add("Schraube90", txt & SrListe(SchraubenIndex).VM_Typ & " " & (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") & "x" & (SrListe(SchraubenIndex).l_s * 10).ToString("0"))


                Case eOrtBefestigungsmittel.TORDETRO

                    txt = "Würth "

                    .Add("Schraube60", txt & SrListe(SchraubenIndex).VM_Typ & " " & (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") & "x" & (SrListe(SchraubenIndex).l_s * 10).ToString("0"))
                    .Add("Schraube90", txt & SrListe(SchraubenIndex).VM_Typ & " " & (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") & "x" & (SrListe(SchraubenIndex).l_s * 10).ToString("0"))


                Case eOrtBefestigungsmittel.GALDETRA

                    ' GALDETRA output carries no maker prefix. The screw text is built from report
                    ' text ids and the screw angle instead.
                    txt = "" '***ohne Herstellerbezeichnung***

                    ' Schraube60 places the computed screw angle between the two resolved texts,
                    ' while Schraube90 always places the integer 90 there. SrType and SrDim carry
                    ' the screw type and its d_1 x l_s size separately, scaled by 10.
                    .Add("Schraube60", DBCom.get_TextByTextID_Output("M01-P-0114a", Sprache.LandesKennungOutput) & " " & _
                    CurVar.Berechnung.SchraubWnkelGRAD.ToString("0") & _
                    DBCom.get_TextByTextID_Output("M01-P-0114b", Sprache.LandesKennungOutput))

                    .Add("Schraube90", DBCom.get_TextByTextID_Output("M01-P-0114a", Sprache.LandesKennungOutput) & " " & _
                    90 & _
                    DBCom.get_TextByTextID_Output("M01-P-0114b", Sprache.LandesKennungOutput))


                    .Add("SrType60", txt & SrListe(SchraubenIndex).VM_Typ & " ")
                    .Add("SrDim60", (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") + "x" + (SrListe(SchraubenIndex).l_s * 10).ToString("0"))

                    .Add("SrType90", txt & SrListe(SchraubenIndex).VM_Typ & " ")
                    .Add("SrDim90", (SrListe(SchraubenIndex).d_1 * 10).ToString("0.0") + "x" + (SrListe(SchraubenIndex).l_s * 10).ToString("0"))


            End Select

            .Add("ZulNr", SrListe(SchraubenIndex).ZulNr)

            nsr = IIf(CurVar.Eingabe.DaeDruckfest, 0, IIf(CurVar.Berechnung.V_Div = 2, 5, 0))

            .Add("eSr", CurVar.Berechnung.Min_eSr.ToString("0"))

            ' The 60 and 90 counts pair with the Schraube60 and Schraube90 texts: AnzSrSchub fills
            ' the first and AnzSrSog the second.
            .Add("nSr60", CurVar.Berechnung.AnzSrSchub.ToString("0"))

            .Add("e1Sr", CurVar.Berechnung.e1Sr.ToString("0"))
            .Add("e2Sr", CurVar.Berechnung.e2Sr.ToString("0"))
            .Add("e3Sr", CurVar.Berechnung.e3Sr.ToString("0"))

            .Add("nSr90", CurVar.Berechnung.AnzSrSog.ToString("0"))


            .Add("nPakete", CurVar.nPakete.ToString("0"))
            .Add("VarID", CurVar.VarId.ToString("0"))

            .Add("nSr", CurVar.Berechnung.AnzSr.ToString("0"))

            ' TRUE only with pressure-resistant insulation and at least one positive spacing, e.g.
            ' e1Sr 0, e2Sr 0, e3Sr 30 gives TRUE. And and Or do not short-circuit, so every
            ' operand is evaluated.
            If CurVar.Eingabe.DaeDruckfest = True And (CurVar.Berechnung.e1Sr > 0 Or _
            CurVar.Berechnung.e2Sr > 0 Or _
            CurVar.Berechnung.e3Sr > 0) Then
                txt = "TRUE"
            Else
                txt = "FALSE"
            End If

            .Add("Sogsicherung", txt)


            ' Either value being zero is enough to give "FALSE".
            If CurVar.Eingabe.A_Dach = 0 Or CurVar.Eingabe.L_Sp = 0 Then
                .Add("Einteilung", "FALSE") 'dann Variante auslassen
            Else
                .Add("Einteilung", "TRUE")
            End If

            .Add("Druckfest", IIf(CurVar.Eingabe.DaeDruckfest = True, "TRUE", "FALSE"))

            ' The article number is wrapped in parentheses only when it is not empty, so an empty
            ' ArtNr leaves no stray "()".
            .Add("ArtNr", IIf(SrListe(SchraubenIndex).ArtNr = "", "", "(" + SrListe(SchraubenIndex).ArtNr + ")"))

            ' Datum uses a fixed dd.MM.yyyy pattern, while CurDate uses the current culture's
            ' short date, so the two keys can differ in format.
            .Add("Datum", Today.ToString("dd.MM.yyyy"))

            .Add("NameSB", CurSachbearbeiter.Name)
            ' Phone and fax get a leading comma and label only when present, so an empty value
            ' adds nothing to the line after NameSB.
            .Add("TelSB", IIf(CurSachbearbeiter.Tel = "", "", ", Tel " + CurSachbearbeiter.Tel))
            .Add("FaxSB", IIf(CurSachbearbeiter.Fax = "", "", ", Fax " + CurSachbearbeiter.Fax))

            .Add("CurDate", Now.ToString("d"))



        End With


    End Sub

End Module
