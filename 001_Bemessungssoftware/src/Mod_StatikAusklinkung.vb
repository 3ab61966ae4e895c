''' <summary>
''' Checks a notched timber member in shear and sizes a screw reinforcement for it, working on one
''' Statik_Ausklinkung passed ByRef. Nachweis_Ausklinkung runs three steps in order. The section
''' check fills NW_Querschnitt, the reinforcement setup derives the tension force and screw limits
''' from it, and the final check tests every entry of the shared SrListe. For each entry it writes
''' back effective length, resistances and required count, and sets the tree node icon to show
''' whether the screw fits.
''' </summary>
Module Mod_StatikAusklinkung

#Region "Strukturen"

  ''' <summary>
  ''' Struktur zu Eingabe Nachweis Ausklinkung
  ''' </summary>
  Structure Statik_Ausklinkung
    Dim Eingabe As Statik_Ausklinkung_Eingabe

    Dim NW_Querschnitt As Statik_Ausklinkung_NachweisQuerschnitt

    Dim SchraubenVerstaerkung As Statik_Ausklinkung_SchraubenVerstaerkung
  End Structure

  ''' <summary>
  ''' Input geometry (b, h, h_e, c, eps), material and service-class selectors, the design shear
  ''' force V_d and screw parameters.
  ''' </summary>
  Structure Statik_Ausklinkung_Eingabe
    Dim b As Double
    Dim h As Double
    Dim h_e As Double
    Dim c As Double
    Dim eps As Double
    Dim MatIndex As Double
    Dim NKL As Double
    Dim LED As Double
    Dim MatName As String
    Dim MatFKL As String
    Dim NKL_Text As String
    Dim LED_Text As String

    Dim V_d As Double

    Dim TabM1Grp As Integer
    Dim MatGrpIndex As Integer
    Dim VonUnten As Boolean
    Dim ParaWT As StatikParameterSOLLAVO_WT
  End Structure
  ''' <summary>
  ''' Section-check factors and resistances; max_R_d is the unreduced resistance and R_d the
  ''' notch-reduced one.
  ''' </summary>
  Structure Statik_Ausklinkung_NachweisQuerschnitt
    Dim k_v As Double
    Dim k_eps As Double
    Dim k_n As Double
    Dim k_90 As Double

    Dim k_Mod As Double
    Dim g_M As Double
    Dim f_vd As Double
    Dim alfa As Double
    Dim R_d As Double

    Dim max_R_d As Double

    Dim charWerte As StatikCharakteristischeWerte
  End Structure
  ''' <summary>
  ''' Values for the reinforcement, overwritten per screw during the check loop.
  ''' </summary>
  Structure Statik_Ausklinkung_SchraubenVerstaerkung
    Dim F_t90d As Double

    Dim l_ad As Double
    Dim max_l As Double
    Dim min_l As Double
    Dim erf_lo As Double

    Dim a_1c As Double
    Dim a_2 As Double
    Dim a_2c As Double
    Dim max_d As Double

    Dim lSr_u As Double
    Dim lSr_o As Double

    Dim l_ef As Double
    Dim l_ef_u As Double
    Dim l_ef_o As Double

    Dim f_1k As Double
    Dim f_2k As Double

    Dim R_axk As Double
    Dim R_axd As Double
    Dim g_M As Double

    Dim sVM As Double
  End Structure

#End Region

  ''' <summary>
  ''' The order matters: the reinforcement step needs alfa from the section check, and the check
  ''' needs max_R_d, k_Mod, F_t90d and the spacing factors.
  ''' </summary>
  Sub Nachweis_Ausklinkung(ByRef AK As Statik_Ausklinkung)
    get_Statik_Ausklinkung(AK)
    get_Statik_AusklinkungSchraubenVerstaerkung(AK)
    check_Statik_AKSchraubenverstaerkung(AK)

  End Sub

  Sub get_Statik_Ausklinkung(ByRef AK As Statik_Ausklinkung)

#Region "Abfrage Materialwerte aus Tabelle M5"

    'Nachweis Querschnitt

    AK.NW_Querschnitt.charWerte = get_charFestigkeiten(AK.Eingabe.MatIndex, AK.Eingabe.b)
    'Charakteristische Materialkennwerte
    'k_n     Beiwert
    Select Case AK.NW_Querschnitt.charWerte.MatGrpIndex
      ' k_n depends on the material group from charWerte. Groups outside 0, 1, 2, 3, 6 and 13
      ' leave the previous k_n in AK unchanged.
      Case 0, 3
        AK.NW_Querschnitt.k_n = 5
      Case 1, 13
        AK.NW_Querschnitt.k_n = 6.5
      Case 2, 6
        AK.NW_Querschnitt.k_n = 4.5

    End Select
    'alfa = h_e/h  Verhältnis
    AK.NW_Querschnitt.alfa = AK.Eingabe.h_e / AK.Eingabe.h

    'Berechnung von k_90 = Beiwert
    AK.NW_Querschnitt.k_90 = AK.NW_Querschnitt.k_n / (Math.Sqrt(AK.Eingabe.h * 10) * (Math.Sqrt(AK.NW_Querschnitt.alfa * (1 - AK.NW_Querschnitt.alfa)) + 0.8 * AK.Eingabe.c / AK.Eingabe.h * Math.Sqrt(1 / AK.NW_Querschnitt.alfa - AK.NW_Querschnitt.alfa ^ 2)))

    ' Example for k_90 above: h = 20, h_e = 15, c = 10 and k_n = 5 give alfa = 0.75. The
    ' denominator is √200 · (0.433 + 0.4·0.878) ≈ 11.09, so k_90 ≈ 0.451.
    Dim eps_rad As Double

    '  k_eps        Neigungsbeiwert in Bezug auf die Faserrichtung, z. B. der Druckstäbe am Einschnitt oder der Zwischenlage
    If AK.Eingabe.eps = 90 Then
      ' eps = 90 is taken as 1 directly rather than evaluating the tangent near its pole.
      AK.NW_Querschnitt.k_eps = 1
    Else
      eps_rad = AK.Eingabe.eps / 180 * Math.PI 'Rad
      AK.NW_Querschnitt.k_eps = 1 + (1.1 / (Math.Tan(eps_rad) * Math.Sqrt(AK.Eingabe.h * Math.Tan(eps_rad))))
    End If

    ' Continuing the example with eps = 45: k_eps = 1 + 1.1/√20 ≈ 1.246, so k_v = min(1, 0.562) =
    ' 0.562.
    AK.NW_Querschnitt.k_v = AllgemeineRoutinen.AllgemeineRoutinenClass.Min(1, AK.NW_Querschnitt.k_90 * AK.NW_Querschnitt.k_eps)

    'k_mod        Modifikationsbeiwert
    AK.NW_Querschnitt.k_Mod = Mod_Statik_DIN_AnhangF.get_kMod(AK.Eingabe.MatGrpIndex, AK.Eingabe.NKL, AK.Eingabe.LED)

    'g_M         Sicherheitsbeiwert
    AK.NW_Querschnitt.g_M = 1.3

    'Bemessungswert der Schubfestigkeit f_vk
    AK.NW_Querschnitt.f_vd = AK.NW_Querschnitt.charWerte.f_vk * AK.NW_Querschnitt.k_Mod / AK.NW_Querschnitt.g_M
    ' Shear resistance of the remaining depth h_e, with 1.5 for the rectangular shear stress peak.
    AK.NW_Querschnitt.max_R_d = AK.NW_Querschnitt.f_vd * AK.Eingabe.b * AK.Eingabe.h_e / 1.5
    AK.NW_Querschnitt.R_d = AK.NW_Querschnitt.k_v * AK.NW_Querschnitt.max_R_d
#End Region

  End Sub
  Sub get_Statik_AusklinkungSchraubenVerstaerkung(ByRef AK As Statik_Ausklinkung)

    ' With alfa = 0.75: 3·0.0625 − 2·0.015625 = 0.156, so F_t90d ≈ 0.203·V_d.
    AK.SchraubenVerstaerkung.F_t90d = 1.3 * AK.Eingabe.V_d * (3 * (1 - AK.NW_Querschnitt.alfa) ^ 2 - 2 * (1 - AK.NW_Querschnitt.alfa) ^ 3)
    AK.SchraubenVerstaerkung.l_ad = AK.Eingabe.h - AK.Eingabe.h_e

    AK.SchraubenVerstaerkung.erf_lo = 0
    ' With erf_lo = 0, min_l is 0 for any non-negative h.
    AK.SchraubenVerstaerkung.min_l = AK.SchraubenVerstaerkung.erf_lo
    If AK.SchraubenVerstaerkung.min_l > AK.Eingabe.h Then AK.SchraubenVerstaerkung.min_l = AK.Eingabe.h

    AK.SchraubenVerstaerkung.max_l = AK.Eingabe.h

    ' Only the first list entry's type sets the spacing factors, and they are used for every
    ' screw. Other types keep the previous factors.
    Select Case SrListe(0).VM_Typ
      Case "WT-T"
        AK.SchraubenVerstaerkung.a_1c = 5
        AK.SchraubenVerstaerkung.a_2 = 2.5
        AK.SchraubenVerstaerkung.a_2c = 3

      Case "ASSY VG", "DoTec/MZS plus"
        AK.SchraubenVerstaerkung.a_1c = 5
        AK.SchraubenVerstaerkung.a_2 = 2.5
        AK.SchraubenVerstaerkung.a_2c = 3
    End Select
  End Sub
  Sub check_Statik_AKSchraubenverstaerkung(ByRef AK As Statik_Ausklinkung)
    ' These inputs are overwritten here, so values set by the caller are not used.
    AK.Eingabe.VonUnten = True
    AK.Eingabe.ParaWT.ALFA_Grad = 0
    AK.Eingabe.ParaWT.BETA_Grad = 90
    AK.Eingabe.ParaWT.kaxSH = 1

    Dim j As Integer
    Dim i As Integer
    Dim ii As Integer

    Dim tmp_BOOL_Sr_OK As Boolean

    Dim R_axk As Double
    Dim R_axd As Double

    For i = 0 To UBound(Mod_VM_TreeVerwalten.SrListe)
      tmp_BOOL_Sr_OK = True
      With Mod_VM_TreeVerwalten.SrListe(i)
        ' A screw is rejected without further work when the unreduced section resistance is below
        ' V_d or the screw is longer than h. It keeps its previous result values.
        If AK.NW_Querschnitt.max_R_d < AK.Eingabe.V_d Or Mod_VM_TreeVerwalten.SrListe(i).l_s > AK.SchraubenVerstaerkung.max_l Then
          tmp_BOOL_Sr_OK = False
          GoTo naechsteSchraube
        End If

        'Abstand überprüfen

        If Mod_VM_TreeVerwalten.SrListe(i).l_s > AK.Eingabe.h Then
          tmp_BOOL_Sr_OK = False
        End If

        ' The screw is centred on the notch line where possible. For h = 20, h_e = 15 and l_s = 8,
        ' sVM = 5 − 4 = 1. For l_s = 12, half the screw exceeds 5, so sVM = 0.
        If Mod_VM_TreeVerwalten.SrListe(i).l_s / 2 > (AK.Eingabe.h - AK.Eingabe.h_e) Then
          AK.SchraubenVerstaerkung.sVM = 0
        Else
          AK.SchraubenVerstaerkung.sVM = (AK.Eingabe.h - AK.Eingabe.h_e) - Mod_VM_TreeVerwalten.SrListe(i).l_s / 2

          If AK.SchraubenVerstaerkung.sVM + Mod_VM_TreeVerwalten.SrListe(i).l_s > AK.Eingabe.h Then AK.SchraubenVerstaerkung.sVM = AK.Eingabe.h - Mod_VM_TreeVerwalten.SrListe(i).l_s

        End If

        If AK.SchraubenVerstaerkung.sVM < 0 Then
          AK.SchraubenVerstaerkung.sVM = 0
        End If


        ' Splits the screw at the notch line. For l_s = 8 this gives 4 below and 4 above; for l_s
        ' = 12 it gives 5 and 7, and l_ef takes the smaller part.
        AK.SchraubenVerstaerkung.lSr_u = Math.Max(0, AK.Eingabe.h - AK.Eingabe.h_e - AK.SchraubenVerstaerkung.sVM)
        AK.SchraubenVerstaerkung.lSr_o = Math.Min(SrListe(i).l_s, AK.Eingabe.h) - AK.SchraubenVerstaerkung.lSr_u

        Dim kaxSH As Single
        kaxSH = 0

        If AK.Eingabe.VonUnten = True Then 'Seite wo V_d zu erfassen ist (bei der Eingabe wird der Unterschied gemacht,

          AK.SchraubenVerstaerkung.l_ef_u = AK.SchraubenVerstaerkung.lSr_u
          AK.SchraubenVerstaerkung.l_ef_o = AK.SchraubenVerstaerkung.lSr_o
        Else

          AK.SchraubenVerstaerkung.l_ef_u = AK.SchraubenVerstaerkung.lSr_u
          AK.SchraubenVerstaerkung.l_ef_o = AK.SchraubenVerstaerkung.lSr_o
        End If

        AK.SchraubenVerstaerkung.l_ef = AllgemeineRoutinen.AllgemeineRoutinenClass.Min(AK.SchraubenVerstaerkung.l_ef_u, AK.SchraubenVerstaerkung.l_ef_o)

        ' An anchorage shorter than 4*d_1 counts as zero, which makes R_axk zero under the SOLLAVO
        ' formula.
        If AK.SchraubenVerstaerkung.l_ef < (4 * Mod_VM_TreeVerwalten.SrListe(i).d_1) Then AK.SchraubenVerstaerkung.l_ef = 0
        ' The manufacturer string is fixed, so only the last Case runs. It passes l_ef and a 90°
        ' angle to get_R_ax and reads R_axk and R_axd back from the list entry.
        Dim Fabrikant As String = "MELLENIA"

        Select Case Fabrikant
          Case "TORDETRO"
            Mod_VM_TreeVerwalten.SrListe(i).f_1k = get_f_1k_Tordetro(Mod_VM_TreeVerwalten.SrListe(i).VM_Typ, AK.NW_Querschnitt.charWerte.ROH)

            get_R_ax_TORDETRO(Mod_VM_TreeVerwalten.SrListe(i), AK.SchraubenVerstaerkung.l_ef, 90, AK.NW_Querschnitt.k_Mod, AK.NW_Querschnitt.k_Mod)
            R_axk = SrListe(i).R_axk
            R_axd = SrListe(i).R_axd
          Case "SOLLAVO"
            Mod_VM_TreeVerwalten.SrListe(i).f_1k = get_SOLLAVO_WT_f1k(System.Math.Max(380, AK.NW_Querschnitt.charWerte.ROH), Mod_VM_TreeVerwalten.SrListe(i).xf1k)

            Mod_VM_TreeVerwalten.SrListe(i).R_axk = Mod_VM_TreeVerwalten.SrListe(i).f_1k * Mod_VM_TreeVerwalten.SrListe(i).d_1 * AK.SchraubenVerstaerkung.l_ef

            R_axk = Mod_VM_TreeVerwalten.SrListe(i).R_axk
            R_axd = AK.NW_Querschnitt.k_Mod * R_axk / Mod_VM_TreeVerwalten.SrListe(i).g_M
          Case "MELLENIA"
            Dim Con As StatikParameterVerbindungsmittelDimensionierung
            Con.VMSpitze.L_ef = AK.SchraubenVerstaerkung.l_ef
            Con.ALFA_VM_GRAD = 90
            get_R_ax(Mod_VM_TreeVerwalten.SrListe(i), Con, AK.NW_Querschnitt.charWerte.ROH, AK.NW_Querschnitt.k_Mod, 0, 0)
            R_axk = Mod_VM_TreeVerwalten.SrListe(i).R_axk
            R_axd = Mod_VM_TreeVerwalten.SrListe(i).R_axd
        End Select

        ' ii is the number of screws fitting across the width. For b = 12, d_1 = 0.8, a_2c = 3 and
        ' a_2 = 2.5: floor((12 − 4.8)/2.0) + 1 = 4.
        If Mod_VM_TreeVerwalten.SrListe(i).VM_Typ = "WT-T" And Mod_VM_TreeVerwalten.SrListe(i).d_1 = 0.65F Then
          If AK.Eingabe.b - 3 < 0 Then
            ii = 0

          Else
            ii = Math.Floor((AK.Eingabe.b - 3) / (AK.SchraubenVerstaerkung.a_2 * Mod_VM_TreeVerwalten.SrListe(i).d_1)) + 1

          End If
        Else
          If AK.Eingabe.b - 2 * (AK.SchraubenVerstaerkung.a_2c * Mod_VM_TreeVerwalten.SrListe(i).d_1) < 0 Then
            ii = 0

          Else
            ii = Math.Floor((AK.Eingabe.b - 2 * (AK.SchraubenVerstaerkung.a_2c * Mod_VM_TreeVerwalten.SrListe(i).d_1)) / (AK.SchraubenVerstaerkung.a_2 * Mod_VM_TreeVerwalten.SrListe(i).d_1)) + 1

          End If
        End If

        'Kontrolle maximale Einschraubtiefe 

        If Mod_VM_TreeVerwalten.SrListe(i).l_s > AK.SchraubenVerstaerkung.max_l Or _
        Mod_VM_TreeVerwalten.SrListe(i).l_s < AK.SchraubenVerstaerkung.min_l Then
          tmp_BOOL_Sr_OK = False
        End If


        If ii <= 0 Then tmp_BOOL_Sr_OK = False

        ' Finds the smallest count up to ii whose total resistance covers F_t90d. With F_t90d = 10
        ' and R_axd = 3.5 it takes 3. If even ii screws fall short, the screw is rejected and
        ' Anzahl is not written.
        If tmp_BOOL_Sr_OK = True Then
          For j = 1 To ii
            If AK.SchraubenVerstaerkung.F_t90d > j * R_axd Then
              tmp_BOOL_Sr_OK = False

            Else
              tmp_BOOL_Sr_OK = True
              Mod_VM_TreeVerwalten.SrListe(i).Anzahl = j
              Exit For
            End If
          Next
        End If
        ' Results are stored on the list entry for every screw that was not rejected at the first
        ' check.
        Mod_VM_TreeVerwalten.SrListe(i).l_ef = AK.SchraubenVerstaerkung.l_ef
        Mod_VM_TreeVerwalten.SrListe(i).R_axk = R_axk
        Mod_VM_TreeVerwalten.SrListe(i).R_axd = R_axd
        Mod_VM_TreeVerwalten.SrListe(i).g_Max = Mod_VM_TreeVerwalten.SrListe(i).g_M
naechsteSchraube:
        ' Icon 0 marks a usable screw and icon 1 a rejected one.
        If tmp_BOOL_Sr_OK = True Then
          Mod_VM_TreeVerwalten.SrListe(i).VM_Node.ImageIndex = 0
          Mod_VM_TreeVerwalten.SrListe(i).VM_Node.SelectedImageIndex = 0

        Else
          Mod_VM_TreeVerwalten.SrListe(i).VM_Node.ImageIndex = 1
          Mod_VM_TreeVerwalten.SrListe(i).VM_Node.SelectedImageIndex = 1

        End If
      End With
    Next

  End Sub

End Module
