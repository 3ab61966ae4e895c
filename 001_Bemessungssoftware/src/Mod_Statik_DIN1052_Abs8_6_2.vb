Option Explicit On

Imports System.Math

Module Mod_Statik_DIN1052_Abs8_6_2
    '----------------------------------------------------------------------------------------
    ' DIN 1052:2004-08
    ' Abschnitt 8.6.2 Interaktion zwischen Normalkraft und Moment
    ' Hiernach ist beim Verbundquerschnitt der Teilquerschnitt mit der jeweils größten
    ' Vergleichsspannung nach 8.3 (bzw. auch nach 8.4) nachzuweisen. Als Grundlage für
    ' die Ermittlung der jeweiligen Spannungskomponenten ist gemäß 8.6.1 das Trägheitsmoment des
    ' idealisierten Trägheitsmoments zu verwenden, welches - für die jeweiligen Querschnittsteile -
    ' aus den mittleren Elastizitätsmodulen abgeleitet wird.
    ' Es scheint damit unerheblich zu sein, ob der Verbundquerschnitt gleichsinnig oder gegensinnig
    ' beansprucht wird.
    '-----------------------------------------------------------------------------------------
    ' ÄNDERUNG: 19.05.2009: Querdruckspannung bei Laschen und Holzvielecken
    '-----------------------------------------------------------------------------------------
    Public Structure PrivateParameterVerbundTeilquerschnitt1
        Dim gamma As Single
        Dim zAi As Single
    End Structure

    Public Structure PrivateParameterVerbundTeilquerschnitt2
        Dim TFK As PrivateParameterVerbundTeilquerschnitt1
        Dim GTK As PrivateParameterVerbundTeilquerschnitt1
        Dim z0 As Single
        Dim z0i As Single
        Dim E As Single
        Dim QGeo As StatikParameterQuerschnitttswerte
        Dim I_n As Single
        Dim A_n As Single
        Dim VM As StatikParameterVM_VerbundQuerschnitt
        Dim SelMat As PrivatePropertiesSelectedMaterial
        Dim CharWerte As StatikCharakteristischeWerte
    End Structure

    Public Structure StatikParameterVM_VerbundQuerschnitt
        Dim eVM As Single
        Dim K_ser As Single
        Dim K As Single
        Dim R_horVMd As Single
        Dim VM_ParaM03 As StatikParameterVerbindungsmittelDimensionierung
    End Structure

    Public Structure StatikParameterVerbundQuerschnitt
        Dim TQS() As PrivateParameterVerbundTeilquerschnitt2
        Dim L_ef As Single
        Dim QuerschnittID As Integer
        Dim EI_ef_TFK As Single
        Dim EI_ef_GTK As Single
    End Structure

    Public Structure StatikSpannungenVerbundQuerschnitt
        Dim gammaM As Single
        Dim k_def As Object
        Dim M_id As Single
        Dim Md As Single
        Dim k_mod_M As Single

        Dim V_id As Single
        Dim Vd As Single
        Dim k_mod_V As Single

        Dim N_id As Single
        Dim Nd As Single
        Dim k_mod_n As Single
        Dim LF_Kombi_M As Integer
        Dim LF_Kombi_V As Integer
        Dim LF_Kombi_N As Integer

        Dim SigmaMo As Single
        Dim SigmaMu As Single
        Dim SigmaN As Single

        Dim Tau As Single
        Dim F_VM As Single


        ' Endergebnisse in MPA
        Dim NUE_M As Single
        Dim NUE_N As Single
        Dim NUE_V As Single
        Dim NUE_VM As Single
    End Structure
    '----------------------------------------------------------------------------------------------------
    '   D e t e r m i n e    S c h r a u b e n e i n t e i l u n g
    '----------------------------------------------------------------------------------------------------
    'IN:                        SchraubenEinteilung - Einschraubtiefe
    Public Sub get_SchraubenEinteilungQuerschnitt103(ByVal Var As Integer, ByRef s_def As Single,
                                                     ByRef CurTQS1 As PrivateParameterVerbundTeilquerschnitt2,
                                                     ByRef CurTQS2 As PrivateParameterVerbundTeilquerschnitt2,
                                                     CurSr As PrivateVM_Parameter)
        ' Sets head and tip embedding lengths of the screw in CurTQS1, mirrors them into CurTQS2
        ' and derives the Setztiefe of CurTQS1. Both parts are ByRef, so the results go back to
        ' the caller. s_def is only read.
        Dim tmp As Single

        'Arbeitet nur für die Schraubenverbundquerschnitte
        If CurTQS1.VM.VM_ParaM03.MainParas.VM_ID = 472 Then
            ' Schraubenverstärkung in Holz - Beton
            ' Einschraubtiefen werden in DBS vorgegeben
            CurTQS1.VM.VM_ParaM03.VMKopf.L_ef = Min(CurSr.l_s / 2, CurSr.bKopf)
            CurTQS1.VM.VM_ParaM03.VMSpitze.L_ef = Min(CurSr.l_s / 2, CurSr.b)
        Else
            ' Only these connector IDs get a split here. For any other ID, and for Var outside 0
            ' to 2, the lengths already set stay and only the limits below apply.
            Select Case CurTQS1.VM.VM_ParaM03.MainParas.VM_ID
                Case 514, 600, 614, 670, 695
                    Select Case Var
                        Case 0 'Gleichverteilt auf beide Druckgurt-Hälften
                            ' Beidseitige Lasche
                            ' 16.05.2009: Teilung zuerst in halber Querschnittshälfte -Achsmasse sind Teilungselemente
                            CurTQS1.VM.VM_ParaM03.VMKopf.L_ef = CurSr.l_s / 2
                            CurTQS1.VM.VM_ParaM03.VMSpitze.L_ef = CurSr.l_s / 2
                        Case 1 'nach Anteilen der Widerstandsmomente
                            ' Beidseitige Lasche
                            ' Teilung erfolgt nach den Anteilen der Widerstandsmomente der Druckgurte
                            ' des Gesamtquerschnittes
                            CurTQS1.VM.VM_ParaM03.VMKopf.L_ef = CurSr.l_s * CurTQS1.CharWerte.ROH ^ 2 / (CurTQS1.CharWerte.ROH ^ 2 + CurTQS2.CharWerte.ROH ^ 2)
                            CurTQS1.VM.VM_ParaM03.VMSpitze.L_ef = CurSr.l_s * CurTQS2.CharWerte.ROH ^ 2 / (CurTQS1.CharWerte.ROH ^ 2 + CurTQS2.CharWerte.ROH ^ 2)
                        Case 2 'An Verzahnung anpassen
                            ' h / sin(angle) is the path length of the screw through part 1.
                            ' Example: h 100 at 45° gives 141.4. With s_def 20 the head gets 121.4
                            ' and the tip the rest of l_s.
                            CurTQS1.VM.VM_ParaM03.VMKopf.L_ef = CurTQS1.QGeo.h / Math.Sin(CurTQS1.VM.VM_ParaM03.ALFA_VM_GRAD / 180 * PI) - s_def
                            CurTQS1.VM.VM_ParaM03.VMSpitze.L_ef = CurSr.l_s - CurTQS1.VM.VM_ParaM03.VMKopf.L_ef
                        Case Else

                    End Select
            End Select
        End If

        ' Länge Kopfschraube --> translatorischen Verschiebung begrenzen
        If (CurTQS1.VM.VM_ParaM03.VMKopf.L_ef > CurTQS1.QGeo.h / Math.Sin(CurTQS1.VM.VM_ParaM03.ALFA_VM_GRAD / 180 * PI)) Then
            tmp = CSng(CurTQS1.QGeo.h / Math.Sin(CurTQS1.VM.VM_ParaM03.ALFA_VM_GRAD / 180 * PI) _
                        - CurTQS1.VM.VM_ParaM03.VMKopf.L_ef)
            CurTQS1.VM.VM_ParaM03.VMKopf.L_ef = CSng(CurTQS1.QGeo.h / Math.Sin(CurTQS1.VM.VM_ParaM03.ALFA_VM_GRAD / 180 * PI))
            CurTQS1.VM.VM_ParaM03.VMSpitze.L_ef = CurTQS1.VM.VM_ParaM03.VMSpitze.L_ef + tmp
        End If

        ' Einschraubtiefe muss mind. 4d betragen
        If (4 * CurSr.d_1 > CurTQS1.VM.VM_ParaM03.VMKopf.L_ef) Then
            tmp = 4 * CurSr.d_1 - CurTQS1.VM.VM_ParaM03.VMKopf.L_ef
            CurTQS1.VM.VM_ParaM03.VMKopf.L_ef = 4 * CurSr.d_1
            CurTQS1.VM.VM_ParaM03.VMSpitze.L_ef = CurTQS1.VM.VM_ParaM03.VMSpitze.L_ef + tmp
        End If

        ' Wenn Spitze größer als maximale Einschraubtiefe --> Festlegen als max
        ' direkt kehren und entspr. auf den anderen Part addieren
        If (CurTQS1.VM.VM_ParaM03.VMSpitze.L_ef > CurTQS2.QGeo.h / Math.Sin(CurTQS2.VM.VM_ParaM03.ALFA_VM_GRAD / 180 * PI)) Then
            tmp = CSng(CurTQS2.QGeo.h / Math.Sin(CurTQS2.VM.VM_ParaM03.ALFA_VM_GRAD / 180 * PI) _
                        - CurTQS1.VM.VM_ParaM03.VMSpitze.L_ef)
            CurTQS1.VM.VM_ParaM03.VMSpitze.L_ef = CSng(CurTQS2.QGeo.h / Math.Sin(CurTQS2.VM.VM_ParaM03.ALFA_VM_GRAD / 180 * PI))
            CurTQS1.VM.VM_ParaM03.VMKopf.L_ef = CurTQS1.VM.VM_ParaM03.VMKopf.L_ef + tmp
        End If

        ' Einschraubtiefe Spitze >= 4xD
        If (4 * CurSr.d_1 > CurTQS1.VM.VM_ParaM03.VMSpitze.L_ef) Then
            tmp = 4 * CurSr.d_1 - CurTQS1.VM.VM_ParaM03.VMSpitze.L_ef
            CurTQS1.VM.VM_ParaM03.VMSpitze.L_ef = 4 * CurSr.d_1
            CurTQS1.VM.VM_ParaM03.VMKopf.L_ef = CurTQS1.VM.VM_ParaM03.VMKopf.L_ef + tmp
        End If

        ' Die Unterseite des einbindenden Querschnittsteiles wird wieder
        ' als Spitze festgesetzt
        CurTQS2.VM.VM_ParaM03.VMSpitze.L_ef = CurTQS1.VM.VM_ParaM03.VMKopf.L_ef
        CurTQS2.VM.VM_ParaM03.VMKopf.L_ef = CurTQS1.VM.VM_ParaM03.VMSpitze.L_ef

        ' Überprüfen der Let und übertragen auf die jeweiligen Teilquerschnitte
        CurTQS1.VM.VM_ParaM03.Setztiefe = CurTQS1.QGeo.h / Math.Sin(CurTQS1.VM.VM_ParaM03.ALFA_VM_GRAD / 180 * PI) _
                    - CurTQS1.VM.VM_ParaM03.VMKopf.L_ef
    End Sub
    '----------------------------------------------------------------------------------------------------
    '           D E T E R M I N E    A U I
    '----------------------------------------------------------------------------------------------------
    Public Sub get_QuerschnittsParameterVerbundquerschnitt(ByRef CurQS As StatikParameterVerbundQuerschnitt)
        ' Runs twice. Pass 0 uses K and fills TFK and EI_ef_TFK; pass 1 uses K_ser and fills GTK
        ' and EI_ef_GTK.
        Dim ListNr As Integer
        Dim LoadArt As Integer
        Dim EndJ As Double
        Dim z0 As Single
        Dim Ai() As PrivateParameterVerbundTeilquerschnitt1
        Dim gammaEA, gammaEAz0 As Single

        For LoadArt = 0 To 1
            'Gammawerte besimmen
            ReDim Ai(UBound(CurQS.TQS))

            gammaEA = 0
            gammaEAz0 = 0
            EndJ = 0

            For ListNr = 0 To UBound(CurQS.TQS)
                Dim tmp As Single
                If LoadArt = 0 Then
                    tmp = CurQS.TQS(ListNr).VM.K
                Else
                    tmp = CurQS.TQS(ListNr).VM.K_ser
                End If

                'Gammawerte berechnen
                If tmp = 0 Then
                    Ai(ListNr).gamma = 1
                Else
                    ' gamma = 1 / (1 + π²·E·A·s / (K·L_ef²)). Example: E 11000, A 20000, s 100, K
                    ' 10000 and L_ef 5000 give about 0.535.
                    Ai(ListNr).gamma = CSng((1 + PI ^ 2 * CurQS.TQS(ListNr).CharWerte.E_0mean * CurQS.TQS(ListNr).QGeo.A * CurQS.TQS(ListNr).VM.eVM / (tmp * CurQS.L_ef ^ 2)) ^ -1)
                End If

                gammaEA = gammaEA + Ai(ListNr).gamma * CurQS.TQS(ListNr).QGeo.A * CurQS.TQS(ListNr).CharWerte.E_0mean
                gammaEAz0 = gammaEAz0 + Ai(ListNr).gamma * CurQS.TQS(ListNr).QGeo.A * CurQS.TQS(ListNr).CharWerte.E_0mean * CurQS.TQS(ListNr).z0i
            Next
            ' z0 is the gamma·E·A weighted mean of the part centroids z0i.
            z0 = gammaEAz0 / gammaEA

            For ListNr = 0 To UBound(CurQS.TQS)
                'Abstand Z0 - ZCi
                Ai(ListNr).zAi = -(CurQS.TQS(ListNr).z0i - z0)

                'Ermittlung der Größe EI effektiv
                EndJ = EndJ + CurQS.TQS(ListNr).CharWerte.E_0mean * (CurQS.TQS(ListNr).QGeo.Iy + Ai(ListNr).gamma * CurQS.TQS(ListNr).QGeo.A * Ai(ListNr).zAi ^ 2)

                If LoadArt = 0 Then
                    CurQS.TQS(ListNr).TFK = Ai(ListNr)
                Else
                    CurQS.TQS(ListNr).GTK = Ai(ListNr)
                End If
            Next

            If LoadArt = 0 Then
                CurQS.EI_ef_TFK = CSng(EndJ)
            Else
                CurQS.EI_ef_GTK = CSng(EndJ)
            End If
        Next
    End Sub
    '----------------------------------------------------------------------------------------------------
    '           D E T E R M I N E    S p a n n u n g e n 
    '----------------------------------------------------------------------------------------------------
    Public Sub get_SpannungenVerbundquerschnitt(ByVal CurQS As StatikParameterVerbundQuerschnitt, ByVal NrTQS As Integer, ByRef Einwirkungen As StatikSpannungenVerbundQuerschnitt)
        ' Stresses, connector force and utilisation of part NrTQS. Only the pass-0 values (TFK,
        ' EI_ef_TFK) are used.
        Dim ListNr As Integer
        Dim AnUeQS, AnJQS As Single
        Dim SumZEA As Single
        Dim Setztiefe As Single

        'Zahlenwert für den Teilquerschnitt verbessern
        'Die Anteile werden einfacher bestimmt als in der Dokumentatiniert beschrieben

        If CurQS.TQS(NrTQS).A_n = 0 Then
            AnUeQS = 1
        Else
            AnUeQS = CurQS.TQS(NrTQS).QGeo.A / CurQS.TQS(NrTQS).A_n
        End If

        If CurQS.TQS(NrTQS).I_n = 0 Then
            AnJQS = 1
        Else
            AnJQS = CurQS.TQS(NrTQS).QGeo.Iy / CurQS.TQS(NrTQS).I_n
        End If

        ' Share of the design moment carried by this part, in proportion to its E·I_n relative to
        ' EI_ef.
        Einwirkungen.M_id = (Einwirkungen.Md / CurQS.EI_ef_TFK) * CurQS.TQS(NrTQS).CharWerte.E_0mean * CurQS.TQS(NrTQS).I_n

        ' Spannung in "o" bezogen auf den Verbund.
        Einwirkungen.SigmaMo = (Einwirkungen.Md / CurQS.EI_ef_TFK) * CurQS.TQS(NrTQS).CharWerte.E_0mean * (CurQS.TQS(NrTQS).TFK.gamma * CurQS.TQS(NrTQS).TFK.zAi * AnUeQS - AnJQS * CurQS.TQS(NrTQS).QGeo.h / 2)

        ' Spannung in "u" bezogen auf den Verbund
        Einwirkungen.SigmaMu = (Einwirkungen.Md / CurQS.EI_ef_TFK) * CurQS.TQS(NrTQS).CharWerte.E_0mean * (CurQS.TQS(NrTQS).TFK.gamma * CurQS.TQS(NrTQS).TFK.zAi * AnUeQS + AnJQS * CurQS.TQS(NrTQS).QGeo.h / 2)

        ' AusLGagen
        Einwirkungen.NUE_M = CSng(Math.Abs(AllgemeineRoutinen.AllgemeineRoutinenClass.Max(Math.Abs(Einwirkungen.SigmaMo), Math.Abs(Einwirkungen.SigmaMu)) / (Einwirkungen.k_mod_M * CurQS.TQS(NrTQS).CharWerte.f_mk / Einwirkungen.gammaM)))

        ' SigmaN is the centroid stress of the part from Md alone. Nd does not enter here.
        Einwirkungen.SigmaN = (Einwirkungen.Md / CurQS.EI_ef_TFK) * CurQS.TQS(NrTQS).CharWerte.E_0mean * (CurQS.TQS(NrTQS).TFK.gamma * CurQS.TQS(NrTQS).TFK.zAi * AnUeQS)
        ' Force from SigmaN over the net area, or over the gross area when A_n is 0.
        Einwirkungen.N_id = CSng(Einwirkungen.SigmaN * IIf(CurQS.TQS(NrTQS).A_n = 0, CurQS.TQS(NrTQS).QGeo.A, CurQS.TQS(NrTQS).A_n))
        ' A positive SigmaN is checked against tension strength f_t0k, zero or negative against
        ' compression strength f_c0k.
        If Einwirkungen.SigmaN > 0 Then
            Einwirkungen.NUE_N = CSng(Math.Abs(Einwirkungen.SigmaN / (Einwirkungen.k_mod_n * CurQS.TQS(NrTQS).CharWerte.f_t0k / Einwirkungen.gammaM)))
        Else
            Einwirkungen.NUE_N = CSng(Math.Abs(Einwirkungen.SigmaN / (Einwirkungen.k_mod_n * CurQS.TQS(NrTQS).CharWerte.f_c0k / Einwirkungen.gammaM)))
        End If

        ' Kraft aus der Verformung
        Setztiefe = 0
        ' For the last part only the term of part 0 is used. In Modul13 it is 0, so F_VM and
        ' NUE_VM become 0. For any other part the terms of parts 0 to NrTQS are summed.
        If NrTQS = UBound(CurQS.TQS) Then
            If CurCalModul.Key = "Modul13" Then
                Setztiefe = 0
            Else
                ' Es könnte sein, dass die VM-Verformung nicht nach links,
                ' sondern nach rechts erfolgt
                Setztiefe = CurQS.TQS(0).TFK.gamma * CurQS.TQS(0).CharWerte.E_0mean * CurQS.TQS(0).QGeo.A * CurQS.TQS(0).TFK.zAi * CurQS.TQS(0).VM.eVM
            End If
        Else
            For ListNr = 0 To NrTQS
                Setztiefe = Setztiefe + CurQS.TQS(ListNr).TFK.gamma * CurQS.TQS(ListNr).CharWerte.E_0mean * CurQS.TQS(ListNr).QGeo.A * CurQS.TQS(ListNr).TFK.zAi * CurQS.TQS(ListNr).VM.eVM
            Next
        End If

        ' Connector force is Vd·Σ(gamma·E·A·zAi·eVM)/EI_ef.
        Einwirkungen.F_VM = Einwirkungen.Vd * Setztiefe / CurQS.EI_ef_TFK
        Einwirkungen.NUE_VM = CSng(Math.Abs(Einwirkungen.F_VM / CurQS.TQS(NrTQS).VM.R_horVMd))

        ' Querkraftspannung
        SumZEA = 0
        ' Parts before NrTQS contribute their whole gamma·E·A·(−zAi).
        For ListNr = 0 To NrTQS - 1
            SumZEA = SumZEA + CurQS.TQS(ListNr).TFK.gamma * CurQS.TQS(ListNr).CharWerte.E_0mean * CurQS.TQS(ListNr).QGeo.A * -CurQS.TQS(ListNr).TFK.zAi
        Next
        ' For the part itself the first moment b·d²/2 with d = h/2 − zAi is used.
        SumZEA = SumZEA + CurQS.TQS(NrTQS).TFK.gamma * CurQS.TQS(NrTQS).CharWerte.E_0mean * (1 / 2) * (1 / 2 * CurQS.TQS(NrTQS).QGeo.h - CurQS.TQS(NrTQS).TFK.zAi) ^ 2 * CurQS.TQS(NrTQS).QGeo.b

        ' Tau is Vd·S/(b·EI_ef), with S the sum above.
        Einwirkungen.Tau = CSng(Einwirkungen.Vd * SumZEA / (CurQS.TQS(NrTQS).QGeo.b * CurQS.EI_ef_TFK))
        ' Example: Tau 1.0, k_mod_V 0.8, f_vk 2.0 and gammaM 1.3 give a design strength of 1.23
        ' and NUE_V 0.81.
        Einwirkungen.NUE_V = CSng(Math.Abs(Einwirkungen.Tau / (Einwirkungen.k_mod_V * CurQS.TQS(NrTQS).CharWerte.f_vk / Einwirkungen.gammaM)))

    End Sub

End Module
