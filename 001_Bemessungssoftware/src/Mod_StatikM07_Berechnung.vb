' Checks screwed timber joints for a design load. It works on one screw or on every screw in
' SrListe, with timber or steel members in two- or three-part layouts. For each screw it derives
' the material values, the angles between screw and grain, the allowed screw length and minimum
' member thicknesses, the effective thread lengths and finally R_d, which it compares with N_d.
' Every step reads and writes one StatikM07 passed ByRef, so the order material → angles →
' dimensions → effective lengths → check must be kept. V_Typ selects the joint layout, and
' ScherflaechenMultiplikator = 2 selects the double-shear branches.
Imports Bemessungssoftware.Mod_VM_TreeVerwalten
Imports Bemessungssoftware.Mod_Statik_DIN1052_Abs12_8
Imports Bemessungssoftware.Mod_Statik_DIN1052_AnhangG
Imports Bemessungssoftware.Mod_Statik_DIN18800_T1_Abs8
Imports Bemessungssoftware.Mod_Statik_DIN_AnhangF
Imports Bemessungssoftware.Mod_Statik

Module Mod_StatikM07_Berechnung


  ''' <summary>
  ''' Carries all inputs and intermediate results of one check. Because it is a Structure passed
  ''' ByRef everywhere, each step's writes into Sr, Holz1 and Holz2 are seen by the following step.
  ''' </summary>
  Structure StatikM07
    Public Nutzung As PrivateParameterNutzungsEinstufung
    Public Holz1 As StatikParameterHolz
    Public Holz2 As StatikParameterHolz
    Public Stahl As StatikParameterStahl
    Public Sr As StatikParameterVerbindungsmittelDimensionierung
    ''' <summary>
    ''' Selects the resistance formula in get_NachweisM07 and, when False, marks the embedded
    ''' segments as loaded in compression.
    ''' </summary>
    Public SrParallel As Boolean
    Public DruckSr As Boolean
    Public ALFA_Bauteile_RAD As Single  'Winkel zwischen den Bauteilen
    Public ALFA_Kraft_RAD As Single     'Winkel der Krafteinleitung
    ''' <summary>
    ''' Layout code: "HH", "SH", "HHH", "HSH" or "SHS". The two-letter codes also decide whether the
    ''' head segment gets a compression flag.
    ''' </summary>
    Public V_Typ As String
    ''' <summary>
    ''' A value of 2 switches to the double-shear geometry branches, and the value also multiplies
    ''' R_d.
    ''' </summary>
    Public ScherflaechenMultiplikator As Integer
    Public nFaktor As Integer
    ''' <summary>
    ''' Design action; the check passes when R_d &gt;= N_d.
    ''' </summary>
    Public N_d As Single
    Public R_d As Single
    Public CaptionHolz1 As String
    Public CaptionHolz2 As String
    Public CaptionStahl As String
  End Structure 'StatikM07


  ''' <summary>
  ''' Runs the full chain for the screw already placed in M07.Sr. The pass/fail results of the
  ''' geometry steps are discarded here, so only the fields they write are used afterwards.
  ''' </summary>
  Public Sub Nachweis_M07_SelectedScrew(ByRef M07 As StatikM07)
    Call MaterialparameterM07(M07)

    Call get_SchraubenWinkel(M07)
    Call get_ExtremaleSchraubenabmessungenM07(M07)
    Call get_L_ef_M07(M07)
    Call get_NachweisM07(M07)

  End Sub  'SUB: Nachweis_M07_SelectedScrew


  ''' <summary>
  ''' After the loop, M07 holds the values of the last screw in the list. A step that was skipped
  ''' leaves its fields as the previous screw set them.
  ''' </summary>
  Public Sub Nachweis_M07_ForAllScrews(ByRef M07 As StatikM07)
    Dim i As Integer
    Dim ExtragetTest As Boolean

    ' Material values and angles do not depend on the screw, so they are computed once before the
    ' loop.
    Call MaterialparameterM07(M07)
    Call get_SchraubenWinkel(M07)

    For i = 0 To UBound(SrListe)
      ' Loads the candidate's dimensions so the following steps evaluate this list entry.
      M07.Sr.MainParas = SrListe(i)

      ' In steel-timber and steel-timber-steel joints, cylinder-head screws are rejected without
      ' further checks.
      If (M07.V_Typ = "SH" Or M07.V_Typ = "SHS") And SrListe(i).Kopfform = "Zylinderkopf" Then
        ExtragetTest = False
      Else
        ExtragetTest = True
      End If

      ' Group-5 screws are also rejected when a countersink depth is set, unless they have a
      ' cylinder head.
      If ExtragetTest And (SrListe(i).VM_Grp = 5) And (M07.Sr.Setztiefe <> 0) And (SrListe(i).Kopfform <> "Zylinderkopf") Then ExtragetTest = False

      ' Each step runs only if all earlier ones passed, so the first failure ends the evaluation
      ' of this screw.
      If ExtragetTest = True Then
        ExtragetTest = get_ExtremaleSchraubenabmessungenM07(M07)
      End If

      If ExtragetTest = True Then
        ExtragetTest = get_L_ef_M07(M07)
      End If

      If ExtragetTest = True Then
        ExtragetTest = get_NachweisM07(M07)
      End If

      ' Image index 0 marks a screw that passes every check, and 1 marks one that fails, in both
      ' normal and selected state.
      If ExtragetTest = True Then
        SrListe(i).VM_Node.ImageIndex = 0
        SrListe(i).VM_Node.SelectedImageIndex = 0
      Else
        SrListe(i).VM_Node.ImageIndex = 1
        SrListe(i).VM_Node.SelectedImageIndex = 1
      End If
    Next

  End Sub

#Region " NACHWEIS-FUNKTIONEN"

  ''' <summary>
  ''' Fills strength values (which depend on strength class and thickness t) and k_mod (which
  ''' depends on material, service class and load duration) for both timber members.
  ''' get_ExtremaleSchraubenabmessungenM07 later copies ROH and k_mod from here into the screw
  ''' segments.
  ''' </summary>
  Public Sub MaterialparameterM07(ByRef M07 As StatikM07)

    '/// Holz 1 - Charakteristische Festigkeitskennwerte & k_mod-Faktor
    M07.Holz1.MatProp.charWerte = get_charFestigkeiten(M07.Holz1.MatProp.FKL.Index, M07.Holz1.t)
    M07.Holz1.MatProp.k_mod = get_kMod(M07.Holz1.MatProp.Material.Index, M07.Nutzung.NKL, M07.Nutzung.LED)

    '/// Holz 2 - Charakteristische Festigkeitskennwerte & k_mod-Faktor
    M07.Holz2.MatProp.charWerte = get_charFestigkeiten(M07.Holz2.MatProp.FKL.Index, M07.Holz2.t)
    M07.Holz2.MatProp.k_mod = get_kMod(M07.Holz2.MatProp.Material.Index, M07.Nutzung.NKL, M07.Nutzung.LED)

  End Sub   'MaterialparameterM07

  ''' <summary>
  ''' Computes the screw-to-grain angle for each segment as acos(cos(KF_Winkel)·cos(ALFA_VM_RAD)).
  ''' Segments lying in steel, or in the unused middle for double shear, get 0.
  ''' </summary>
  Private Sub get_SchraubenWinkel(ByRef M07 As StatikM07)

    '/// VERBINDUNGSMITTELWINKEL
    Select Case M07.V_Typ
      Case "HH"    'Fall-01-Holz-Holz
        ' Example: KF_Winkel 0 and ALFA_VM_RAD 0.785 give acos(1·0.7071) = 0.785 rad, which the
        ' conversion below turns into 45.
        M07.Sr.VMKopf.ParaWT.BETA_Grad = Math.Acos(Math.Cos(M07.Holz1.KF_Winkel) * Math.Cos(M07.Sr.ALFA_VM_RAD))
        M07.Sr.VMSchaft.ParaWT.BETA_Grad = 0
        M07.Sr.VMSpitze.ParaWT.BETA_Grad = Math.Acos(Math.Cos(M07.Holz2.KF_Winkel) * Math.Cos(M07.Sr.ALFA_VM_RAD))
      Case "SH"    'Fall-02-Stahl-Holz
        M07.Sr.VMKopf.ParaWT.BETA_Grad = 0
        M07.Sr.VMSchaft.ParaWT.BETA_Grad = 0
        M07.Sr.VMSpitze.ParaWT.BETA_Grad = Math.Acos(Math.Cos(M07.Holz1.KF_Winkel) * Math.Cos(M07.Sr.ALFA_VM_RAD))
      Case "HHH"    'Fall-03-Holz-Holz-Holz
        If M07.ScherflaechenMultiplikator = 2 Then
          M07.Sr.VMKopf.ParaWT.BETA_Grad = Math.Acos(Math.Cos(M07.Holz1.KF_WINKEL) * Math.Cos(M07.Sr.ALFA_VM_RAD))
          M07.Sr.VMSchaft.ParaWT.BETA_Grad = 0
          M07.Sr.VMSpitze.ParaWT.BETA_Grad = Math.Acos(Math.Cos(M07.Holz2.KF_WINKEL) * Math.Cos(M07.Sr.ALFA_VM_RAD))
        Else
          ' In three-part single shear, head and tip both lie in Holz1 and the shaft crosses
          ' Holz2.
          M07.Sr.VMKopf.ParaWT.BETA_Grad = Math.Acos(Math.Cos(M07.Holz1.KF_WINKEL) * Math.Cos(M07.Sr.ALFA_VM_RAD))
          M07.Sr.VMSchaft.ParaWT.BETA_Grad = Math.Acos(Math.Cos(M07.Holz2.KF_WINKEL) * Math.Cos(M07.Sr.ALFA_VM_RAD))
          M07.Sr.VMSpitze.ParaWT.BETA_Grad = Math.Acos(Math.Cos(M07.Holz1.KF_WINKEL) * Math.Cos(M07.Sr.ALFA_VM_RAD))
        End If
      Case "HSH"    'Fall-04-Holz-Stahl-Holz
        M07.Sr.VMKopf.ParaWT.BETA_Grad = Math.Acos(Math.Cos(M07.Holz1.KF_WINKEL) * Math.Cos(M07.Sr.ALFA_VM_RAD))
        M07.Sr.VMSchaft.ParaWT.BETA_Grad = 0
        M07.Sr.VMSpitze.ParaWT.BETA_Grad = Math.Acos(Math.Cos(M07.Holz1.KF_WINKEL) * Math.Cos(M07.Sr.ALFA_VM_RAD))
      Case "SHS"    'Fall-05-S
        M07.Sr.VMKopf.ParaWT.BETA_Grad = 0
        M07.Sr.VMSchaft.ParaWT.BETA_Grad = 0
        M07.Sr.VMSpitze.ParaWT.BETA_Grad = Math.Acos(Math.Cos(M07.Holz1.KF_WINKEL) * Math.Cos(M07.Sr.ALFA_VM_RAD))
    End Select

    '/// Winkel zwischen Schraubenachse und Faserrichtung für Kopf, Schaft & Spitze in Grad
    M07.Sr.VMKopf.ParaWT.BETA_Grad = M07.Sr.VMKopf.ParaWT.BETA_Grad / Math.PI * 180
    M07.Sr.VMSchaft.ParaWT.BETA_Grad = M07.Sr.VMSchaft.ParaWT.BETA_Grad / Math.PI * 180
    M07.Sr.VMSpitze.ParaWT.BETA_Grad = M07.Sr.VMSpitze.ParaWT.BETA_Grad / Math.PI * 180

  End Sub   'get_SchraubenWinkel

  ''' <summary>
  ''' Returns True only when the screw length l_s lies within [Min_L, Max_L] and the members are
  ''' thick enough for the minimum spacings. Along the way it sets the spacings, the minimum
  ''' thicknesses, and the ROH_Mat and k_mod of each segment, which later steps read.
  ''' </summary>
  Private Function get_ExtremaleSchraubenabmessungenM07(ByRef M07 As StatikM07) As Boolean

    '/// Flag
    Dim NichterFuellbareLaenge As Boolean = True
    ' The constant fixes the "MELLENIA" branch, so the other cases are not reached while it stays as it
    ' is.
    Const conMethod As String = "MELLENIA"

    '/// Minimale Blechdicke für Stahlteile und Mindestabstände
    Select Case conMethod
      Case "TORDETRO"
        M07.Sr.Min_tSH = 10 * M07.Sr.MainParas.d_1
        M07.Sr.aVM.a1 = 5 * M07.Sr.MainParas.d_1
        M07.Sr.aVM.a1c = 5 * M07.Sr.MainParas.d_1
        M07.Sr.aVM.a2 = 5 * M07.Sr.MainParas.d_1
        M07.Sr.aVM.a2c = 3 * M07.Sr.MainParas.d_1
      Case "MELLENIA"
        ' All distances scale with d_1. For d_1 = 4: Min_tSH = 50, a1 = 20, a1c = 40, a2 = 20, a2c
        ' = 16.
        M07.Sr.Min_tSH = 12.5 * M07.Sr.MainParas.d_1
        M07.Sr.aVM.a1 = 5 * M07.Sr.MainParas.d_1
        M07.Sr.aVM.a1c = 10 * M07.Sr.MainParas.d_1
        M07.Sr.aVM.a2 = 5 * M07.Sr.MainParas.d_1
        M07.Sr.aVM.a2c = 4 * M07.Sr.MainParas.d_1
      Case "SOLLAVO"
    End Select

    '/// Minimale und maximale Schraubenlänge je Verbindungstyp
    M07.Sr.VMSchaft.ROH_Mat = 0
    Select Case M07.V_Typ

      Case "HH"    'Fall-01-Holz-Holz

        If M07.ScherflaechenMultiplikator = 2 Then
          ' In double shear the screw may reach at most the middle of Holz2. Example: Holz1.t =
          ' 60, Holz2.t = 80, angle 90°, Setztiefe 0 gives Max_L = 100.
          M07.Sr.Max_L = (M07.Holz1.t + M07.Holz2.t / 2) / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe
          ' The minimum length goes through Holz1 and at least 4·d_1 into the next member.
          ' Example: with d_1 = 4, 60 + 16 gives Min_L = 76.
          M07.Sr.Min_L = M07.Holz1.t / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe + 4 * M07.Sr.MainParas.d_1

          ' The middle member needs room for the edge distance on both sides plus one spacing:
          ' 2·16 + 20 = 104 for d_1 = 4.
          M07.Sr.Min_tMH = 2 * M07.Sr.aVM.a2c + M07.Sr.aVM.a2

          If (M07.Sr.Min_tSH > M07.Holz1.t) Or (M07.Sr.Min_tMH > M07.Holz2.t) Then NichterFuellbareLaenge = False

          'kopf
          M07.Sr.VMKopf.ROH_Mat = M07.Holz1.MatProp.charWerte.ROH
          M07.Sr.VMKopf.k_mod = M07.Holz1.MatProp.k_mod
          'schaft
          M07.Sr.VMSchaft.ROH_Mat = 0
          M07.Sr.VMSchaft.k_mod = 0
          'spitze
          M07.Sr.VMSpitze.ROH_Mat = M07.Holz2.MatProp.charWerte.ROH
          M07.Sr.VMSpitze.k_mod = M07.Holz2.MatProp.k_mod

        Else
          ' In single shear the screw may span both members completely: (60 + 80)/1 - 0 = 140.
          M07.Sr.Max_L = (M07.Holz1.t + M07.Holz2.t) / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe
          M07.Sr.Min_L = M07.Holz1.t / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe + 4 * M07.Sr.MainParas.d_1

          'kopf
          M07.Sr.VMKopf.ROH_Mat = M07.Holz1.MatProp.charWerte.ROH
          M07.Sr.VMKopf.k_mod = M07.Holz1.MatProp.k_mod
          'schaft
          M07.Sr.VMSchaft.ROH_Mat = 0
          M07.Sr.VMSchaft.k_mod = 0
          'spitze
          M07.Sr.VMSpitze.ROH_Mat = M07.Holz2.MatProp.charWerte.ROH
          M07.Sr.VMSpitze.k_mod = M07.Holz2.MatProp.k_mod

          ' With d_1 = 4, Min_tSH = 50 fits both 60 and 80, so the thickness test passes.
          If (M07.Sr.Min_tSH > M07.Holz1.t) Or (M07.Sr.Min_tSH > M07.Holz2.t) Then NichterFuellbareLaenge = False
        End If

      Case "SH", "SHS"    'Fall-02-Stahl-Holz, Fall-05-S: each screw goes from one steel plate into Holz1

        If M07.ScherflaechenMultiplikator = 2 Then
          M07.Sr.Max_L = (M07.Stahl.t + M07.Holz1.t / 2) / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe
          M07.Sr.Min_L = M07.Stahl.t / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe + 4 * M07.Sr.MainParas.d_1

          M07.Sr.Min_tMH = 2 * M07.Sr.aVM.a2c + M07.Sr.aVM.a2

          'kopf
          M07.Sr.VMKopf.ROH_Mat = 0
          M07.Sr.VMKopf.k_mod = 0
          'schaft
          M07.Sr.VMSchaft.ROH_Mat = 0
          M07.Sr.VMSchaft.k_mod = 0
          'spitze
          M07.Sr.VMSpitze.ROH_Mat = M07.Holz1.MatProp.charWerte.ROH
          M07.Sr.VMSpitze.k_mod = M07.Holz1.MatProp.k_mod

          ' Only the timber member is tested here, because the steel plate's thickness enters only
          ' through the length limits.
          If M07.Sr.Min_tMH > M07.Holz1.t Then NichterFuellbareLaenge = False

        Else
          M07.Sr.Max_L = (M07.Holz1.t + M07.Stahl.t) / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe
          M07.Sr.Min_L = M07.Stahl.t / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe + 4 * M07.Sr.MainParas.d_1

          'kopf
          M07.Sr.VMKopf.ROH_Mat = 0
          M07.Sr.VMKopf.k_mod = 0
          'schaft
          M07.Sr.VMSchaft.ROH_Mat = 0
          M07.Sr.VMSchaft.k_mod = 0
          'spitze
          M07.Sr.VMSpitze.ROH_Mat = M07.Holz1.MatProp.charWerte.ROH
          M07.Sr.VMSpitze.k_mod = M07.Holz1.MatProp.k_mod

          If M07.Sr.Min_tSH > M07.Holz1.t Then NichterFuellbareLaenge = False
        End If

      Case "HHH"    'Fall-03-Holz-Holz-Holz

        If M07.ScherflaechenMultiplikator <> 2 Then
          ' In three-part single shear the screw may cross Holz1, Holz2 and a second Holz1
          ' thickness, and must reach 4·d_1 past Holz1 + Holz2.
          M07.Sr.Max_L = (2 * M07.Holz1.t + M07.Holz2.t) / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe
          M07.Sr.Min_L = (M07.Holz1.t + M07.Holz2.t) / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe + 4 * M07.Sr.MainParas.d_1

          ' The middle member must satisfy the same minimum as the side members.
          M07.Sr.Min_tMH = M07.Sr.Min_tSH

          If (M07.Sr.Min_tSH > M07.Holz1.t) Or (M07.Sr.Min_tSH > M07.Holz2.t) Then NichterFuellbareLaenge = False

          'kopf
          M07.Sr.VMKopf.ROH_Mat = M07.Holz1.MatProp.charWerte.ROH
          M07.Sr.VMKopf.k_mod = M07.Holz1.MatProp.k_mod
          'schaft
          M07.Sr.VMSchaft.ROH_Mat = M07.Holz2.MatProp.charWerte.ROH
          M07.Sr.VMSchaft.k_mod = M07.Holz2.MatProp.k_mod
          'spitze
          M07.Sr.VMSpitze.ROH_Mat = M07.Holz1.MatProp.charWerte.ROH
          M07.Sr.VMSpitze.k_mod = M07.Holz1.MatProp.k_mod
        Else
          M07.Sr.Max_L = (M07.Holz1.t + M07.Holz2.t / 2) / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe
          M07.Sr.Min_L = M07.Holz1.t / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe + 4 * M07.Sr.MainParas.d_1

          M07.Sr.Min_tMH = 2 * M07.Sr.aVM.a2c + M07.Sr.aVM.a2

          If (M07.Sr.Min_tSH > M07.Holz1.t) Or (M07.Sr.Min_tMH > M07.Holz2.t) Then NichterFuellbareLaenge = False

          'kopf
          M07.Sr.VMKopf.ROH_Mat = M07.Holz1.MatProp.charWerte.ROH
          M07.Sr.VMKopf.k_mod = M07.Holz1.MatProp.k_mod
          'schaft
          M07.Sr.VMSchaft.ROH_Mat = 0
          M07.Sr.VMSchaft.k_mod = 0
          'spitze
          M07.Sr.VMSpitze.ROH_Mat = M07.Holz2.MatProp.charWerte.ROH
          M07.Sr.VMSpitze.k_mod = M07.Holz2.MatProp.k_mod
        End If

      Case "HSH"    'Fall-04-Holz-Stahl-Holz
        ' Timber-steel-timber: the head and tip lie in Holz1 thicknesses and the steel plate lies
        ' between them, so the shaft carries no density.
        M07.Sr.Max_L = (2 * M07.Holz1.t + M07.Stahl.t) / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe
        M07.Sr.Min_L = (M07.Holz1.t + M07.Stahl.t) / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe + 4 * M07.Sr.MainParas.d_1

        'kopf
        M07.Sr.VMKopf.ROH_Mat = M07.Holz1.MatProp.charWerte.ROH
        M07.Sr.VMKopf.k_mod = M07.Holz1.MatProp.k_mod
        'schaft
        M07.Sr.VMSchaft.ROH_Mat = 0
        M07.Sr.VMSchaft.k_mod = 0
        'spitze
        M07.Sr.VMSpitze.ROH_Mat = M07.Holz1.MatProp.charWerte.ROH
        M07.Sr.VMSpitze.k_mod = M07.Holz1.MatProp.k_mod

        If M07.Sr.Min_tSH > M07.Holz1.t Then NichterFuellbareLaenge = False

    End Select

    '/// ABFRAGE DER EINZELNEN GRENZWERTE
    If (M07.Sr.MainParas.l_s <= M07.Sr.Max_L) And (M07.Sr.MainParas.l_s >= M07.Sr.Min_L) And (NichterFuellbareLaenge = True) Then
      Return True
    Else
      Return False
    End If

  End Function  'get_ExtremaleSchraubenabmessungenM07

  ''' <summary>
  ''' Splits l_s into the lengths s lying in each member and limits them to the threaded lengths
  ''' (bKopf for the head, b otherwise) to give L_ef. Any timber segment shorter than min_L_ef makes
  ''' the result False. Relies on aVM.a2c set by get_ExtremaleSchraubenabmessungenM07.
  ''' </summary>
  Private Function get_L_ef_M07(ByRef M07 As StatikM07) As Boolean

    '/// HILFSVARIABLEN
    Dim min_L_ef As Single

    '/// Mindesteinschraubtiefe
    min_L_ef = 2 * M07.Sr.aVM.a2c / Math.Sin(M07.Sr.ALFA_VM_RAD)

    '/// Einschraubtiefen je Bauteil
    Select Case M07.V_Typ

      Case "HH"    'Fall-01-Holz-Holz
        'kopf
        M07.Sr.VMKopf.s = M07.Holz1.t / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe
        'schaft
        M07.Sr.VMSchaft.s = 0
        'spitze
        M07.Sr.VMSpitze.s = M07.Sr.MainParas.l_s - M07.Sr.VMKopf.s

        M07.Sr.VMKopf.L_ef = Math.Min(M07.Sr.MainParas.bKopf, M07.Sr.VMKopf.s)
        M07.Sr.VMSpitze.L_ef = Math.Min(M07.Sr.MainParas.b, M07.Sr.VMSpitze.s)
        M07.Sr.VMSchaft.L_ef = 0

        If (M07.Sr.VMSpitze.L_ef < min_L_ef) Or (M07.Sr.VMKopf.L_ef < min_L_ef) Then Return False

      Case "SH"    'Fall-02-Stahl-Holz
        'kopf
        M07.Sr.VMKopf.s = M07.Stahl.t / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe
        'schaft
        M07.Sr.VMSchaft.s = 0
        'spitze
        M07.Sr.VMSpitze.s = M07.Sr.MainParas.l_s - M07.Sr.VMKopf.s

        ' The head sits in steel, so it contributes no effective length and only the tip is
        ' tested.
        M07.Sr.VMKopf.L_ef = 0
        M07.Sr.VMSpitze.L_ef = Math.Min(M07.Sr.MainParas.b, M07.Sr.VMSpitze.s)
        M07.Sr.VMSchaft.L_ef = 0

        If M07.Sr.VMSpitze.L_ef < min_L_ef Then Return False

      Case "HHH"    'Fall-03-Holz-Holz-Holz
        If M07.ScherflaechenMultiplikator = 2 Then
          'kopf
          M07.Sr.VMKopf.s = M07.Holz1.t / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe
          'schaft
          M07.Sr.VMSchaft.s = 0
          'spitze
          M07.Sr.VMSpitze.s = M07.Sr.MainParas.l_s - M07.Sr.VMKopf.s

          M07.Sr.VMKopf.L_ef = Math.Min(M07.Sr.MainParas.bKopf, M07.Sr.VMKopf.s)
          M07.Sr.VMSpitze.L_ef = Math.Min(M07.Sr.MainParas.b, M07.Sr.VMSpitze.s)
          M07.Sr.VMSchaft.L_ef = 0

          If (M07.Sr.VMKopf.L_ef < min_L_ef) Or (M07.Sr.VMSpitze.L_ef < min_L_ef) Then Return False
        Else
          'kopf
          M07.Sr.VMKopf.s = M07.Holz1.t / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe
          'schaft
          M07.Sr.VMSchaft.s = M07.Holz2.t / Math.Sin(M07.Sr.ALFA_VM_RAD)
          'spitze
          M07.Sr.VMSpitze.s = M07.Sr.MainParas.l_s - (M07.Holz2.t / Math.Sin(M07.Sr.ALFA_VM_RAD) + M07.Sr.VMKopf.s)

          M07.Sr.VMKopf.L_ef = Math.Min(M07.Sr.MainParas.bKopf, M07.Sr.VMKopf.s)
          ' The shaft crosses Holz2 completely, so its geometric length Holz2.t/sin serves as s,
          ' limited by b.
          M07.Sr.VMSchaft.L_ef = Math.Min(M07.Sr.MainParas.b, M07.Holz2.t / Math.Sin(M07.Sr.ALFA_VM_RAD))
          M07.Sr.VMSpitze.L_ef = Math.Min(M07.Sr.MainParas.b, M07.Sr.VMSpitze.s)

          If (M07.Sr.VMKopf.L_ef < min_L_ef) Or (M07.Sr.VMSchaft.L_ef < min_L_ef) Or (M07.Sr.VMSpitze.L_ef < min_L_ef) Then Return False
        End If

      Case "HSH"    'Fall-04-Holz-Stahl-Holz
        'kopf
        M07.Sr.VMKopf.s = M07.Holz1.t / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe
        'schaft
        M07.Sr.VMSchaft.s = M07.Stahl.t / Math.Sin(M07.Sr.ALFA_VM_RAD)
        'spitze
        M07.Sr.VMSpitze.s = M07.Sr.MainParas.l_s - (M07.Stahl.t / Math.Sin(M07.Sr.ALFA_VM_RAD) + M07.Sr.VMKopf.s)

        M07.Sr.VMKopf.L_ef = Math.Min(M07.Sr.MainParas.bKopf, M07.Sr.VMKopf.s)
        ' The shaft lies in the steel plate, so only the head and tip segments in timber are
        ' tested.
        M07.Sr.VMSchaft.L_ef = 0
        M07.Sr.VMSpitze.L_ef = Math.Min(M07.Sr.MainParas.b, M07.Sr.VMSpitze.s)

        If (M07.Sr.VMKopf.L_ef < min_L_ef) Or (M07.Sr.VMSpitze.L_ef < min_L_ef) Then Return False

      Case "SHS"    'Fall-05-S
        'kopf
        M07.Sr.VMKopf.s = M07.Stahl.t / Math.Sin(M07.Sr.ALFA_VM_RAD) - M07.Sr.Setztiefe
        'schaft
        M07.Sr.VMSchaft.s = 0
        'spitze
        M07.Sr.VMSpitze.s = M07.Sr.MainParas.l_s - M07.Sr.VMKopf.s

        M07.Sr.VMKopf.L_ef = 0
        M07.Sr.VMSpitze.L_ef = Math.Min(M07.Sr.MainParas.b, M07.Sr.VMSpitze.s)
        M07.Sr.VMSchaft.L_ef = 0

        If M07.Sr.VMSpitze.L_ef < min_L_ef Then Return False
    End Select

    '/// Nachweis erfolgreich --> OK

    Return True

  End Function  'get_L_ef_M07

  ''' <summary>
  ''' Sets the compression flags, has get_R_ax_Schraube fill Sr.MainParas.R_axd, then computes R_d
  ''' and returns whether it covers N_d.
  ''' </summary>
  Private Function get_NachweisM07(ByRef M07 As StatikM07) As Boolean

    '/// Nachweis auf Druck im Holz setzen
    If Len(M07.V_Typ) = 2 Then
      M07.Sr.VMKopf.Druck = Not M07.SrParallel
    Else
      M07.Sr.VMKopf.Druck = False
    End If
    M07.Sr.VMSpitze.Druck = Not M07.SrParallel
    M07.Sr.VMSchaft.Druck = False

    '/// Berechnung des axialen Ausziehwiderstands der Schraube
    Call get_R_ax_Schraube(M07.Sr)

    '/// Nachweisberechnung
    If M07.SrParallel Then
      ' In VB, 1 / 4 is floating division (0.25). Example: nFaktor 4, multiplier 1, R_axd 2.0,
      ' angle 45° give 4·2.0·(0.7071 + 0.1768) ≈ 7.07.
      M07.R_d = (M07.nFaktor * M07.ScherflaechenMultiplikator) * M07.Sr.MainParas.R_axd * (Math.Cos(M07.Sr.ALFA_VM_RAD) + 1 / 4 * Math.Sin(M07.Sr.ALFA_VM_RAD))
    Else
      ' Without the parallel share, the same inputs give 4·2.0·0.7071 ≈ 5.66.
      M07.R_d = (M07.nFaktor * M07.ScherflaechenMultiplikator) * M07.Sr.MainParas.R_axd * Math.Cos(M07.Sr.ALFA_VM_RAD)
    End If

    '/// RUECKGABE
    Return M07.R_d >= M07.N_d

  End Function  'get_NachweisM07

#End Region 'NACHWEISFUNKTIONEN


End Module 'Mod_StatikM07_Berechnung
