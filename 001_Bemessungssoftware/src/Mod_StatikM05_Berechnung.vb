''' <summary>
''' Checks whether a screw from SrListe can join members Sp and Kb at pitch DN_GRAD under loads N_d
''' and V_d, writing all intermediate geometry and forces into a Statik_M05 passed ByRef. Both entry
''' points first fill k_mod and characteristic strengths via get_MaterialparameterM05 and then call
''' check_VM. check_VM derives spacings, minimum and maximum screw length, maximum counts and axial
''' forces, and returns whether the screw length fits. Nachweis_M05_ForAllScrews runs this for every
''' list entry and sets tooltip text and tree node images (0 fits, 1 does not), while
''' Nachweis_M05_SelectedScrew runs it for one screw. Because all screws share one M05, after the
''' loop it holds the last screw's results.
''' </summary>
Module Mod_StatikM05_Berechnung

  Structure Statik_M05_Eingabe
    Dim DN_GRAD As Single       ' Dachneigung in Grad
    Dim V_d As Single
    Dim N_d As Single             ' !!! = V_k * gamma G + N_k * Gamma Q => Achtung: Positive Kraft drueckt!
    Dim Kombinieren As Boolean  ' Lastspiel
    Dim b_Sp, h_Sp, b_Kb, h_Kb As Single
    Dim Mat_Sp As PrivateMaterialeigenschaftenBauteil
    Dim Mat_Kb As PrivateMaterialeigenschaftenBauteil
    Dim Nutzung As PrivateParameterNutzungsEinstufung
  End Structure
  ''' <summary>
  ''' Intermediate results of check_VM; the spacing fields a1*, a2* are set as multiples of the
  ''' screw diameter d_1.
  ''' </summary>
  Structure Statik_M05_Berechnungen
    Dim DN_Rad As Single            ' Umrechnung von Grad nach Bogenmaß
    Dim Min_b As Single
    Dim Max_L_VM As Single ' Maximale Schraubenlänge
    Dim L_Frei As Single
    Dim ALFA_k As Single
    Dim Min_a2, a2 As Single
    Dim a2c_Sp_hor, a2c_Sp_ver As Single
    Dim a2c_Kb_ver, a2c_Kb_hor As Single
    Dim a1c_N_Sp, a1c_N_Kb, a1_N As Single
    Dim a1c_V_Sp, a1c_V_Kb, a1_V As Single
    Dim SrN, SrV As Statik_M05_Schraube
    Dim max_n0_N, max_n0_V, max_n90, erf_n_N, erf_n_V As Integer
    Dim n_0_N, n_90_N, n_0_V, n_90_V As Integer
    Dim erf_b, erf_l_ef_Sp, erf_l_ef_Kb As Single
    Dim a_xu, a_xo, a_0, a_x As Single
  End Structure
  ''' <summary>
  ''' SrN holds results for the N_d direction and SrV for V_d. GeWiSp and GeWiKb are the per-member
  ''' parameters read by the output module.
  ''' </summary>
  Structure Statik_M05_Schraube
    Dim GeWiSp, GeWiKb As StatikParameterVM_Dimensionierung
    Dim Min_l, erf_l_ef_Sp, erf_l_ef_Kb, F_ax, F_res As Single
  End Structure
  Structure Statik_M05
    Dim Eingabe As Statik_M05_Eingabe
    Dim Berechnungen As Statik_M05_Berechnungen
  End Structure


  ''' <summary>
  ''' The Boolean from check_VM is not used here, so M05 keeps whatever check_VM managed to set,
  ''' even when the screw is rejected.
  ''' </summary>
  Sub Nachweis_M05_SelectedScrew(ByVal CurVM As PrivateVM_Parameter, ByRef M05 As Statik_M05)
    ' Holzbauteile: SPALTE (Sp) und KOPFBAND (Kb)
    get_MaterialparameterM05(M05)
    check_VM(CurVM, M05)
  End Sub
  Sub Nachweis_M05_ForAllScrews(ByRef M05 As Statik_M05)
    ' Holzbauteile: SPALTE (Sp) und KOPFBAND (Kb)
    Dim ZaehlerSchraubenTyp As Integer
    ' One flag per screw, indexed like SrListe, so the second loop can set images without
    ' recomputing.
    Dim VM_Ok(UBound(SrListe)) As Boolean
    get_MaterialparameterM05(M05)
    ' Alle Schraubentypen überprüfen
    For ZaehlerSchraubenTyp = 0 To UBound(SrListe)
      ' Each call overwrites M05.Berechnungen, so the tooltip built right after reads this screw's
      ' values and no other.
      VM_Ok(ZaehlerSchraubenTyp) = check_VM(SrListe(ZaehlerSchraubenTyp), M05)
      If VM_Ok(ZaehlerSchraubenTyp) Then
        With SrListe(ZaehlerSchraubenTyp)
          .ToolTipText = M05.Berechnungen.erf_n_N & " + " & M05.Berechnungen.erf_n_V & " x " & SrListe(ZaehlerSchraubenTyp).VM_Typ & " " & (SrListe(ZaehlerSchraubenTyp).d_1 * 10).ToString("0.0") & "x" & (SrListe(ZaehlerSchraubenTyp).l_s * 10).ToString("0")
        End With
      Else
        SrListe(ZaehlerSchraubenTyp).ToolTipText = ""
      End If
    Next
    ' Bitmaps neu setzen (Schrauben geht OK oder nicht)
    For ZaehlerSchraubenTyp = 0 To UBound(SrListe)
      If VM_Ok(ZaehlerSchraubenTyp) Then
        SrListe(ZaehlerSchraubenTyp).VM_Node.ImageIndex = 0
        SrListe(ZaehlerSchraubenTyp).VM_Node.SelectedImageIndex = 0
      Else
        SrListe(ZaehlerSchraubenTyp).VM_Node.ImageIndex = 1
        SrListe(ZaehlerSchraubenTyp).VM_Node.SelectedImageIndex = 1
      End If
    Next
  End Sub
  Private Sub get_MaterialparameterM05(ByRef M05 As Statik_M05)
    ' k_mod depends on the material, NKL and LED. The characteristic strengths depend on FKL and
    ' the member's height, so changed heights need this step to run again.
    M05.Eingabe.Mat_Sp.k_mod = get_kMod(M05.Eingabe.Mat_Sp.Material.Index, M05.Eingabe.Nutzung.NKL, M05.Eingabe.Nutzung.LED)
    M05.Eingabe.Mat_Kb.k_mod = get_kMod(M05.Eingabe.Mat_Kb.Material.Index, M05.Eingabe.Nutzung.NKL, M05.Eingabe.Nutzung.LED)
    M05.Eingabe.Mat_Sp.charWerte = get_charFestigkeiten(M05.Eingabe.Mat_Sp.FKL.Index, M05.Eingabe.h_Sp)
    M05.Eingabe.Mat_Kb.charWerte = get_charFestigkeiten(M05.Eingabe.Mat_Kb.FKL.Index, M05.Eingabe.h_Kb)

  End Sub
  Private Function check_VM(ByVal CurVM As PrivateVM_Parameter, ByRef M05 As Statik_M05) As Boolean
    ' Holzbauteile: SPALTE (Sp) und KOPFBAND (Kb)

    M05.Berechnungen.DN_Rad = (M05.Eingabe.DN_GRAD / 180) * Math.PI
    M05.Berechnungen.ALFA_k = M05.Eingabe.DN_GRAD

    M05.Berechnungen.Min_b = Math.Min(M05.Eingabe.b_Sp, M05.Eingabe.b_Kb)


    ' The branch is chosen by a string literal, not by any input. Fields set only inside these
    ' branches keep whatever values M05 already holds when no branch runs.
    Select Case "MELLENIA"
      Case "SOLLAVO"
        M05.Berechnungen.Min_a2 = 5 * CurVM.d_1 * (1 - M05.Berechnungen.ALFA_k / 180)
        M05.Berechnungen.a2 = 5 * CurVM.d_1
        M05.Berechnungen.a1_N = 5 * CurVM.d_1
        M05.Berechnungen.a1c_N_Sp = 5 * CurVM.d_1
        M05.Berechnungen.a1c_N_Kb = 5 * CurVM.d_1
        M05.Berechnungen.a1_V = 5 * CurVM.d_1
        M05.Berechnungen.a1c_V_Sp = 5 * CurVM.d_1
        M05.Berechnungen.a1c_V_Kb = 5 * Math.Sqrt((90 - M05.Eingabe.DN_GRAD) / 90) * CurVM.d_1
        M05.Berechnungen.a2c_Sp_hor = 3 * CurVM.d_1
        M05.Berechnungen.a2c_Sp_ver = Math.Max(2, 3 * Math.Sqrt((90 - M05.Eingabe.DN_GRAD) / 90)) * CurVM.d_1
        M05.Berechnungen.a2c_Kb_hor = 3 * CurVM.d_1
        M05.Berechnungen.a2c_Kb_ver = Math.Max(2, 3 * Math.Sqrt(M05.Eingabe.DN_GRAD / 90)) * CurVM.d_1

        ' Rows along Kb: floor((min(h_Kb, l_s/2/0.7) - l_s/2) / sin(DN) / (a1_V/cos(DN))) + 1, so
        ' at least one row when the numerator is non-negative.
        M05.Berechnungen.max_n0_V = Math.Floor((Math.Min(M05.Eingabe.h_Kb, CurVM.l_s / 2 / 0.7) - CurVM.l_s / 2) / Math.Sin(M05.Berechnungen.DN_Rad) / (M05.Berechnungen.a1_V / Math.Cos(M05.Berechnungen.DN_Rad))) + 1
        ' L_Frei is the part of the screw that lies in neither threaded length b nor bKopf.
        M05.Berechnungen.L_Frei = CurVM.l_s - (CurVM.b + CurVM.bKopf)
        M05.Berechnungen.Max_L_VM = 2 * Math.Min(M05.Eingabe.h_Sp, M05.Eingabe.h_Kb / Math.Cos(M05.Berechnungen.DN_Rad))

      Case "TORDETRO"
        M05.Berechnungen.Min_a2 = 3 * CurVM.d_1
        M05.Berechnungen.a1_N = 5 * CurVM.d_1
        M05.Berechnungen.a1c_N_Sp = 7 * CurVM.d_1
        M05.Berechnungen.a1c_N_Kb = 7 * CurVM.d_1
        M05.Berechnungen.a1_V = 5 * CurVM.d_1
        M05.Berechnungen.a1c_V_Sp = 7 * CurVM.d_1
        M05.Berechnungen.a1c_V_Kb = 7 * CurVM.d_1
        M05.Berechnungen.a2c_Sp_ver = 3 * CurVM.d_1
        M05.Berechnungen.a2c_Sp_hor = 3 * CurVM.d_1
        M05.Berechnungen.a2c_Kb_ver = 3 * CurVM.d_1
        M05.Berechnungen.a2c_Kb_hor = 3 * CurVM.d_1
        M05.Berechnungen.max_n0_V = 1
        M05.Berechnungen.L_Frei = 0
        M05.Berechnungen.Max_L_VM = M05.Eingabe.h_Sp + M05.Eingabe.h_Kb / Math.Cos(M05.Berechnungen.DN_Rad)

    End Select
    
    
    ' Minimum screw length for the V direction, from the largest projected edge or end distance,
    ' doubled twice. Example with d_1 0.8, DN 45°, L_Frei 0 and spacings 7d/3d: max(5.6*1, 2.4,
    ' 2.4/0.7071 = 3.39) = 5.6, giving 2*(2*5.6) = 22.4.
    M05.Berechnungen.SrV.Min_l = 2 * (2 * Math.Max(Math.Max(
                                                   M05.Berechnungen.a1c_V_Kb * Math.Tan(M05.Berechnungen.DN_Rad) - M05.Berechnungen.L_Frei / 2,
                                                           M05.Berechnungen.a2c_Kb_hor),
                                                   (M05.Berechnungen.a2c_Sp_ver / Math.Cos(M05.Berechnungen.DN_Rad)) - M05.Berechnungen.L_Frei / 2) + M05.Berechnungen.L_Frei / 2)

    ' Same construction for the N direction, but a1c_N_Kb is divided by sin(DN) and a2c_Kb_ver by
    ' cos(DN).
    M05.Berechnungen.SrN.Min_l = 2 * (2 * Math.Max(Math.Max( _
                                                   M05.Berechnungen.a1c_N_Kb / Math.Sin(M05.Berechnungen.DN_Rad) - M05.Berechnungen.L_Frei / 2, _
                                                           M05.Berechnungen.a2c_Kb_ver / Math.Cos(M05.Berechnungen.DN_Rad)), _
                                                   M05.Berechnungen.a2c_Sp_hor - M05.Berechnungen.L_Frei / 2) + M05.Berechnungen.L_Frei / 2)

    ' a_0, a_xu, a_xo and a_x are distances along Kb built from half of h_Kb projected by sin(DN).
    ' They bound the space available for N rows.
    M05.Berechnungen.a_0 = (CurVM.bKopf + M05.Berechnungen.L_Frei) / (2 * Math.Tan(M05.Berechnungen.DN_Rad))
    M05.Berechnungen.a_xu = Math.Max(2 * Math.Max(M05.Berechnungen.a2c_Kb_ver / Math.Cos(M05.Berechnungen.DN_Rad), _
                                                   M05.Berechnungen.a1c_N_Kb / Math.Sin(M05.Berechnungen.DN_Rad) - M05.Berechnungen.L_Frei / 2), _
                                      CurVM.b) + M05.Berechnungen.L_Frei / 2
    M05.Berechnungen.a_xo = 0.5 * M05.Eingabe.h_Kb / Math.Sin(M05.Berechnungen.DN_Rad) - M05.Berechnungen.a_0
    M05.Berechnungen.a_x = 0.5 * M05.Eingabe.h_Kb / Math.Sin(M05.Berechnungen.DN_Rad) - M05.Berechnungen.a_xu + M05.Berechnungen.a_0

    ' The number of N rows is the smaller free distance divided by a1_N and floored. It drops to 0
    ' or below when a_x or a_xo is small.
    M05.Berechnungen.max_n0_N = Math.Floor(Math.Min(M05.Berechnungen.a_x, M05.Berechnungen.a_xo) / M05.Berechnungen.a1_N)


    ' A screw is rejected only when it is longer than Max_L_VM or shorter than either minimum
    ' length. On rejection max_n90 and the forces below keep the values from an earlier call.
    If CurVM.l_s > M05.Berechnungen.Max_L_VM Or CurVM.l_s < M05.Berechnungen.SrV.Min_l Or CurVM.l_s < M05.Berechnungen.SrN.Min_l Then Return False
    ' Screws across the width: free width after both edge distances divided by a2, floored, plus
    ' one. Example: b 12, a2c 2.4, a2 4 gives (12 - 4.8)/4 = 1.8, so 1 + 1 = 2.
    M05.Berechnungen.max_n90 = Math.Floor(Math.Min(M05.Eingabe.b_Sp - 2 * M05.Berechnungen.a2c_Sp_hor, M05.Eingabe.b_Kb - 2 * M05.Berechnungen.a2c_Kb_hor) / M05.Berechnungen.a2) + 1

    ' At DN 30° and N_d 10, F_ax = 10/0.5 = 20 and F_res = 10/0.5774 ≈ 17.32.
    M05.Berechnungen.SrN.F_ax = M05.Eingabe.N_d / Math.Sin(M05.Berechnungen.DN_Rad)
    M05.Berechnungen.SrN.F_res = M05.Eingabe.N_d / Math.Tan(M05.Berechnungen.DN_Rad)

    ' V_d, V_d - F_res and F_res are compared by magnitude and the largest is used. Example: V_d 5
    ' and F_res 17.32 give max(5, 12.32, 17.32) = 17.32.
    M05.Berechnungen.SrV.F_ax = Math.Max(Math.Abs(M05.Eingabe.V_d), Math.Max(Math.Abs(M05.Eingabe.V_d - M05.Berechnungen.SrN.F_res), Math.Abs(M05.Berechnungen.SrN.F_res)))

    M05.Berechnungen.SrV.F_res = 0
    ' True means only that the length checks passed; counts and capacities are not compared here.
    Return True

  End Function

End Module
