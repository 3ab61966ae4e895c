' Computes R_axk and R_axd values for fasteners (get_R_ax_Nagel, get_R_ax_Klammer and several
' screw families) and writes every intermediate result back into the structures passed ByRef. Each
' routine branches on the fastener's VM_ID and works segment by segment over VMSpitze, VMKopf and,
' for some screws, VMSchaft, each with its own ROH_Mat, k_mod, L_ef and MatID. Most segment values
' follow one pattern: a factor f1k that scales with ROH_Mat squared, then R_axk proportional to
' d_1 times L_ef, then R_axd = k_mod · R_axk divided by 1.3 or by g_M. The governing result is
' usually the smaller of the segment values. Screw IDs 614, 695 and 472 hand the resistance
' formulas to the imported get_R_ax_TORDETRO, get_R_ax_MELLENIA and SOLLAVO helpers, so ParaWT
' angles, ROH_Mat and k_mod must be filled before any call. The get_xf… functions at the end
' supply the xf1k and xf2k coefficients that the routines multiply.
Imports Bemessungssoftware.Mod_Statik_SchraubenSOLLAVO
Imports Bemessungssoftware.Mod_Statik_TordetroSchrauben
Imports Bemessungssoftware.Mod_VM_TreeVerwalten

Module Mod_Statik_DIN1052_Abs12_8

  ''' <summary>
  ''' Holds the inputs and results for one fastener segment. The routines below fill f1k, f2k, R_cd,
  ''' R_td, R_axk and R_axd, and read the remaining fields as inputs.
  ''' </summary>
  Public Structure StatikParameterVM_Dimensionierung
    Dim s As Single

    ''' <summary>
    ''' This factor multiplies the characteristic value in every design value of this segment. The
    ''' result is then divided by 1.3, or by g_M in the 472 branches.
    ''' </summary>
    Dim k_mod As Single
    ''' <summary>
    ''' When True, the 614 and 695 screw paths compute R_cd for this segment and limit R_axd by it.
    ''' When False, they set R_cd to 0 and R_axd equals R_td.
    ''' </summary>
    Dim Druck As Boolean

    ''' <summary>
    ''' Passed to get_SOLLAVO_WT_kaxSH, which sets kaxSH from the angles it holds. get_R_ax sets
    ''' BETA_Grad here, but get_R_ax_Schraube expects the caller to have set it already. The screw
    ''' branches also read BETA_Grad as the angle in degrees.
    ''' </summary>
    Dim ParaWT As StatikParameterSOLLAVO_WT

    ''' <summary>
    ''' Length that enters every R_axk product. get_R_ax_Nagel and get_R_ax_Klammer cap it in place
    ''' at 20 · d_1, so the caller sees the capped value.
    ''' </summary>
    Dim L_ef As Single
    ''' <summary>
    ''' bBauteil is only compared against thresholds: 1.2 and 2 for screws and nails, 0.6 and 0.8
    ''' for get_R_ax_Klammer. Each threshold selects the head formula.
    ''' </summary>
    Dim bBauteil As Single
    Dim LGewi As Single
    ''' <summary>
    ''' Material code. The codes 5, 7, 8, 9, 10, 11, 20 and 21 form a group that gets special head
    ''' rules. Code 1000 makes the screw routines use the tip values for the head as well. Codes 14
    ''' and 22 zero the head contribution for nails and staples.
    ''' </summary>
    Dim MatID As Integer
    ''' <summary>
    ''' Squared in every f1k formula, with a cap of 500 in the nail and staple routines. A head-side
    ''' value of 0 makes the 614, 695 and 472 screw paths skip the head calculation.
    ''' </summary>
    Dim ROH_Mat As Single

    ''' <summary>
    ''' These hold the factors actually used for the segment, written back so they can be reported.
    ''' The screw routine for IDs 600, 670 and 681 overwrites VMKopf.f2k at its end with
    ''' MainParas.f_2k.
    ''' </summary>
    Dim f1k As Single
    Dim f2k As Single

    ''' <summary>
    ''' R_td comes from the tension call of the resistance helper. R_cd is the compression limit,
    ''' and stays 0 when Druck is False.
    ''' </summary>
    Dim R_cd As Single
    Dim R_td As Single

    ''' <summary>
    ''' R_axd is the segment's design value that the routines compare. For nails, head R_axd is the
    ''' larger of R_td and R_cd when f2kRechnen is set.
    ''' </summary>
    Dim R_axk As Single
    Dim R_axd As Single
  End Structure

  ''' <summary>
  ''' Describes one fastener in a connection: MainParas carries the fastener data and the final
  ''' results, and the three segment structures carry per-segment inputs and results.
  ''' </summary>
  Public Structure StatikParameterVerbindungsmittelDimensionierung
    Dim VM_Grp As Integer

    ''' <summary>
    ''' Input fastener data (VM_ID, d_1, d_k, k, xf1k, xf2k, g_M, TFKSchaft, Kopfform). Its f_1k,
    ''' f_2k, R_axk and R_axd fields receive the governing results.
    ''' </summary>
    Dim MainParas As PrivateVM_Parameter
    ''' <summary>
    ''' VMSpitze is always evaluated. VMKopf is evaluated when its ROH_Mat is non-zero. VMSchaft is
    ''' only used where its L_ef is positive, or in the nail and staple routines.
    ''' </summary>
    Dim VMSpitze As StatikParameterVM_Dimensionierung
    Dim VMSchaft As StatikParameterVM_Dimensionierung
    Dim VMKopf As StatikParameterVM_Dimensionierung

    Dim Setztiefe As Single
    Dim Vorgebohrt As Boolean
    ''' <summary>
    ''' Only read by get_R_ax_Nagel. When True, the head's R_cd may raise the head value and the
    ''' head limits the final R_axd. When False, only the tip counts.
    ''' </summary>
    Dim f2kRechnen As Boolean
    ''' <summary>
    ''' Only read by get_R_ax_Klammer, and only when TFKSchaft is "X". It selects xf1k 0.000004 and
    ''' factor 1 instead of 0.0000018 and 0.7.
    ''' </summary>
    Dim Klammer30Gedreht As Boolean

    Dim Max_L As Single
    Dim Min_L As Single
    Dim Min_tSH As Single
    Dim Min_tMH As Single

    Dim ALFA_VM_GRAD As Single
    Dim ALFA_VM_RAD As Single

    Dim aVM As PrivateVM_Abstaende

    Dim von1zu2 As Boolean
  End Structure

  ''' <summary>
  ''' Fills CurSr.f_1k and CurSr.R_axk/R_axd for one fastener, using the ROH and kmod values passed
  ''' for tip and head. The fastener's angle is taken from CurConVM.ALFA_VM_GRAD. For IDs 614, 695
  ''' and 472 the head side is evaluated separately, and CurSr ends up as whichever side gives the
  ''' smaller R_axd. Unknown IDs leave CurSr unchanged.
  ''' </summary>
  Public Sub get_R_ax(ByRef CurSr As PrivateVM_Parameter, ByRef CurConVM As StatikParameterVerbindungsmittelDimensionierung, ByVal ROH_Spitze As Single, ByVal kmod_Spitze As Single, ByVal ROH_Kopf As Single, ByVal kmod_Kopf As Single)
    Dim TempSr As PrivateVM_Parameter

    Select Case CurSr.VM_ID
      Case Is = 514 'SOLLAVO WT Schrauben
        ' Both factors scale with ROH squared. Example: xf1k = 0.00006 and ROH_Spitze = 400 give
        ' f_1k = 9.6. A single helper call then receives both kmod values.
        CurSr.f_1k = CurSr.xf1k * ROH_Spitze ^ 2
        CurSr.f_2k = CurSr.xf2k * ROH_Kopf ^ 2

        get_R_ax_TORDETRO(CurSr, CurConVM.VMSpitze.L_ef, CurConVM.ALFA_VM_GRAD, kmod_Spitze, kmod_Kopf)
      Case Is = 614 'WÜRTH Schrauben
        'Würth Normalschrauben
        CurSr.f_2k = 0

        ' TempSr takes CurSr's data after f_2k is set to 0 but before the tip's f_1k is written.
        ' The head calculation therefore starts from the same base data and uses its own ROH.
        TempSr = CurSr

        CurSr.f_1k = CurSr.xf1k * ROH_Spitze ^ 2
        get_R_ax_TORDETRO(CurSr, CurConVM.VMSpitze.L_ef, CurConVM.ALFA_VM_GRAD, kmod_Spitze, 1)

        ' A head ROH of 0 means no head side: the tip result stands alone.
        If ROH_Kopf <> 0 Then
          TempSr.f_1k = TempSr.xf1k * ROH_Kopf ^ 2
          get_R_ax_TORDETRO(TempSr, CurConVM.VMKopf.L_ef, CurConVM.ALFA_VM_GRAD, kmod_Kopf, 1)
          ' The smaller design value governs, and the entire head-side parameter set then replaces
          ' CurSr, including its f_1k and R_axk.
          If (TempSr.R_axd < CurSr.R_axd) Then
            CurSr = TempSr
          End If
        End If
      Case Is = 695 'MELLENIA Schrauben
        'Würth Normalschrauben
        CurSr.f_2k = 0

        ' Same tip-then-head comparison as the 614 branch, but through get_R_ax_MELLENIA.
        TempSr = CurSr

        CurSr.f_1k = CurSr.xf1k * ROH_Spitze ^ 2
        get_R_ax_MELLENIA(CurSr, CurConVM.VMSpitze.L_ef, CurConVM.ALFA_VM_GRAD, kmod_Spitze, 1)

        If ROH_Kopf <> 0 Then
          TempSr.f_1k = TempSr.xf1k * ROH_Kopf ^ 2
          get_R_ax_MELLENIA(TempSr, CurConVM.VMKopf.L_ef, CurConVM.ALFA_VM_GRAD, kmod_Kopf, 1)
          If (TempSr.R_axd < CurSr.R_axd) Then
            CurSr = TempSr
          End If
        End If
      Case Is = 472 'SOLLAVO WT Schrauben
        CurSr.f_2k = 0

        TempSr = CurSr

        ' The 472 path does not call a resistance helper. It builds R_axk itself from kaxSH · f_1k
        ' · d_1 · L_ef.
        CurSr.f_1k = get_SOLLAVO_WT_f1k(ROH_Spitze, CurSr.xf1k)

        CurConVM.VMSchaft.ParaWT.ALFA_Grad = CurConVM.VMSchaft.ParaWT.ALFA_Grad 'Für die MatID = 1000 wird der ALFA_Grad bereits aus dem Bauteilneigungswinkel festgelegt
        ' kaxSH depends on the screw angle, so BETA_Grad must be written before
        ' get_SOLLAVO_WT_kaxSH runs. The angle is set per segment.
        CurConVM.VMSchaft.ParaWT.BETA_Grad = CurConVM.ALFA_VM_GRAD
        get_SOLLAVO_WT_kaxSH(CurConVM.VMSchaft.ParaWT)

        CurSr.R_axk = CurConVM.VMSchaft.ParaWT.kaxSH * CurSr.f_1k * CurSr.d_1 * CurConVM.VMSpitze.L_ef
        ' Worked example: kaxSH = 1, f_1k = 10, d_1 = 0.8, L_ef = 6 give R_axk = 48. With kmod 0.8
        ' and g_M 1.3, R_axd = 29.5.
        CurSr.R_axd = kmod_Spitze * CurSr.R_axk / CurSr.g_M

        If ROH_Kopf <> 0 Then
          TempSr.f_1k = get_SOLLAVO_WT_f1k(ROH_Kopf, TempSr.xf1k)

          CurConVM.VMKopf.ParaWT.ALFA_Grad = CurConVM.VMKopf.ParaWT.ALFA_Grad 'Für die MatID = 1000 wird der ALFA_Grad bereits aus dem Bauteilneigungswinkel festgelegt
          CurConVM.VMKopf.ParaWT.BETA_Grad = CurConVM.ALFA_VM_GRAD
          get_SOLLAVO_WT_kaxSH(CurConVM.VMKopf.ParaWT)

          TempSr.R_axk = CurConVM.VMKopf.ParaWT.kaxSH * TempSr.f_1k * TempSr.d_1 * CurConVM.VMKopf.L_ef
          ' The head design value uses CurSr.g_M. This is the same g_M TempSr received when it was
          ' assigned from CurSr.
          TempSr.R_axd = kmod_Kopf * TempSr.R_axk / CurSr.g_M
          If (TempSr.R_axd < CurSr.R_axd) Then
            CurSr = TempSr
          End If
        End If
    End Select
  End Sub

  ''' <summary>
  ''' Fills MainParas and the three segment structures of one screw. Every f1k, f2k, R_td, R_cd,
  ''' R_axk and R_axd is written back so it can be shown. Each VM_ID family has its own rules. The
  ''' families 600/670/681 and 514 compute the values directly and then cap them by d_1. Families
  ''' 614 and 695 combine head, tip and shank, with tension or compression per segment. Family 472
  ''' uses kaxSH.
  ''' </summary>
  Public Sub get_R_ax_Schraube(ByRef CurSr As StatikParameterVerbindungsmittelDimensionierung)
    Dim TempSr As PrivateVM_Parameter
    Dim f1k_Kopf As Single, f2k_Kopf As Single
    Dim ROH_Eff As Single, R_axd_Kopf As Single

    With CurSr
      Select Case .MainParas.VM_ID
        Case Is = 600, 670, 681
          ' ParaWT.BETA_Grad is in degrees, as every caller sets it; Math.Sin and Math.Cos take
          ' radians. At β = 90° the divisor is 1; at β = 0 it is 4/3, so f_1k drops to 75 %.
          .MainParas.f_1k = .MainParas.xf1k * .VMSpitze.ROH_Mat ^ 2 / (Math.Sin(.VMSpitze.ParaWT.BETA_Grad / 180 * Math.PI) ^ 2 + 4 / 3 * Math.Cos(.VMSpitze.ParaWT.BETA_Grad / 180 * Math.PI) ^ 2)
          ' Head f1k uses the head's ROH and angle. f2k_Kopf is the plain xf2k · ROH² without an
          ' angle term.
          f1k_Kopf = .MainParas.xf1k * .VMKopf.ROH_Mat ^ 2 / (Math.Sin(.VMKopf.ParaWT.BETA_Grad / 180 * Math.PI) ^ 2 + 4 / 3 * Math.Cos(.VMKopf.ParaWT.BETA_Grad / 180 * Math.PI) ^ 2)
          f2k_Kopf = .MainParas.xf2k * .VMKopf.ROH_Mat ^ 2

          .VMKopf.f1k = f1k_Kopf
          .VMKopf.f2k = f2k_Kopf

          .VMSpitze.f1k = .MainParas.f_1k
          ROH_Eff = .MainParas.d_k

          'f2k darf nur unter bestimmten Voraussetzungen angesetzt werden:
          If (.VMKopf.MatID = 5) Or (.VMKopf.MatID = 21) Or (.VMKopf.MatID = 7) Or (.VMKopf.MatID = 8) Or (.VMKopf.MatID = 11) _
          Or (.VMKopf.MatID = 20) Or (.VMKopf.MatID = 9) Or (.VMKopf.MatID = 10) Then
            ROH_Eff = System.Math.Min(380, .VMKopf.ROH_Mat) 'ROH_Spitze
          Else
            ROH_Eff = .VMKopf.ROH_Mat
          End If

          ' For MatID 1000 only the tip is evaluated, and its values are copied to the head. The
          ' d_1 caps below still apply.
          If .VMKopf.MatID = 1000 Then
            .VMSpitze.R_axk = .MainParas.f_1k * .MainParas.d_1 * .VMSpitze.L_ef
            .VMSpitze.R_axd = .MainParas.f_1k * .MainParas.d_1 * .VMSpitze.L_ef * .VMSpitze.k_mod / (1.3)

            .MainParas.R_axk = .VMSpitze.R_axk
            R_axd_Kopf = .VMSpitze.R_axd

            .VMKopf.R_axk = .VMSpitze.R_axk
            .VMKopf.R_axd = .VMSpitze.R_axd
          Else
            ' bBauteil under 2 with a group material uses fixed head values. Other materials under
            ' 2 compute nothing. From 2 upward, the head takes the larger of head pull-through
            ' (f_2k · d_k²) and head-side withdrawal.
            Select Case .VMKopf.bBauteil
              Case Is < 2 '< DNagel' / (14!))
                Select Case .VMKopf.MatID
                  Case Is = 5, 7, 8, 9, 10, 11, 20, 21 'Holzwerkstoffe
                    ' Under 1.2 the head is fixed at R_axk 0.4 and R_axd 0.4 · k_mod / 1.3.
                    ' Example: k_mod 0.9 gives 0.277, which then competes with the tip value.
                    If .VMKopf.bBauteil < 1.2! Then
                      .VMKopf.f1k = 0
                      .VMKopf.f2k = 0
                      .VMKopf.R_axk = 0.4
                      .VMSpitze.R_axk = .MainParas.f_1k * .MainParas.d_1 * .VMSpitze.L_ef
                      .MainParas.R_axk = System.Math.Min(.VMKopf.R_axk, .VMSpitze.R_axk)

                      .VMKopf.R_axd = (0.4 * .VMKopf.k_mod / 1.3)
                      .VMSpitze.R_axd = .MainParas.f_1k * .MainParas.d_1 * .VMSpitze.L_ef * .VMSpitze.k_mod / 1.3
                      R_axd_Kopf = System.Math.Min(.VMKopf.R_axd, .VMSpitze.R_axd)
                    Else
                      .VMKopf.f1k = 0
                      .VMKopf.f2k = 0.8
                      ' Between 1.2 and 2 the head uses the fixed factor 0.8 on d_k². Example: d_k
                      ' = 1 gives R_axk 0.8.
                      .VMKopf.R_axk = (0.8 * (.MainParas.d_k ^ 2))
                      .VMSpitze.R_axk = .MainParas.f_1k * .MainParas.d_1 * .VMSpitze.L_ef
                      .MainParas.R_axk = System.Math.Min(.VMKopf.R_axk, .VMSpitze.R_axk)

                      .VMKopf.R_axd = (0.8 * (.MainParas.d_k ^ 2) * .VMKopf.k_mod / 1.3)
                      .VMSpitze.R_axd = .MainParas.f_1k * .MainParas.d_1 * .VMSpitze.L_ef * .VMSpitze.k_mod / 1.3
                      R_axd_Kopf = System.Math.Min(.VMKopf.R_axd, .VMSpitze.R_axd)
                    End If
                  ' These codes, and any other code below 2, assign nothing. R_axd_Kopf keeps its
                  ' initial 0, so a matching d_1 cap below sets R_axd to 0, and MainParas.R_axk
                  ' keeps its incoming value.
                  Case Is = 6, 12, 14, 15, 16, 17, 18, 19
                  Case Else

                End Select
              Case Else
                If .MainParas.VM_ID = 600 Then
                  ' For VM_ID 600, f_2k is 0 only when both conditions hold: d_1 above 0.6 and
                  ' Kopfform "Senkkopf". ROH is capped at 380 first. Example: ROH 420 becomes 380,
                  ' and 0.000006 · 380² = 0.8664.
                  If Not ((.MainParas.d_1 > 0.6!) And (.MainParas.Kopfform = "Senkkopf")) Then
                    ROH_Eff = System.Math.Min(380, .VMKopf.ROH_Mat) 'ROH_Spitze
                    .MainParas.f_2k = 0.000006 * (ROH_Eff ^ 2)
                  Else
                    .MainParas.f_2k = 0
                  End If
                ElseIf .MainParas.VM_ID = 670 Then
                  ' For VM_ID 670 with these two head shapes, the coefficient falls as d_1 grows:
                  ' 0.00001 up to 0.5, 0.000008 up to 1, and 0.000006 above. Other shapes, and
                  ' VM_ID 681, keep the incoming MainParas.f_2k.
                  If (.MainParas.Kopfform = "Senkkopf") Or (.MainParas.Kopfform = "Halbrundkopf") Then
                    ROH_Eff = System.Math.Min(380, .VMKopf.ROH_Mat)

                    If .MainParas.d_1 <= 0.5 Then
                      .MainParas.f_2k = 0.00001 * (ROH_Eff ^ 2)
                    ElseIf .MainParas.d_1 <= 1 Then
                      .MainParas.f_2k = 0.000008 * (ROH_Eff ^ 2)
                    Else
                      .MainParas.f_2k = 0.000006 * (ROH_Eff ^ 2)
                    End If
                  End If
                End If

                ' The head carries the larger of pull-through and head-side withdrawal. The screw
                ' as a whole is then limited by the smaller of head and tip. R_axd repeats the
                ' same choice on the design values.
                .VMKopf.R_axk = System.Math.Max(.MainParas.f_2k * (.MainParas.d_k ^ 2), f1k_Kopf * .MainParas.d_1 * .VMKopf.L_ef)
                .VMSpitze.R_axk = .MainParas.f_1k * .MainParas.d_1 * .VMSpitze.L_ef
                .MainParas.R_axk = System.Math.Min(.VMKopf.R_axk, .VMSpitze.R_axk)

                .VMKopf.R_axd = System.Math.Max(.MainParas.f_2k * (.MainParas.d_k ^ 2) * .VMKopf.k_mod / 1.3, (f1k_Kopf * .MainParas.d_1 * .VMKopf.L_ef * .VMKopf.k_mod) / 1.3)
                .VMSpitze.R_axd = .MainParas.f_1k * .MainParas.d_1 * .VMSpitze.L_ef * .VMSpitze.k_mod / 1.3
                R_axd_Kopf = System.Math.Min(.VMKopf.R_axd, .VMSpitze.R_axd)
            End Select
          End If

          ' The head's reported f2k is taken from MainParas.f_2k, whichever branch ran above.
          .VMKopf.f2k = .MainParas.f_2k

          ' Diameter caps: R_axk is limited by the table value and R_axd by 0.8 times it, for
          ' example 5 and 4 at d_1 = 0.4. R_axd is only written when d_1 equals one of the listed
          ' values. Otherwise it keeps its previous value.
          If .MainParas.VM_ID = 670 Then
            Select Case .MainParas.d_1
              Case Is = 0.4
                .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 5)
                .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 4)
              Case Is = 0.45
                .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 6.4)
                .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 5.12)
              Case Is = 0.5
                .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 7.9)
                .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 6.32)
              Case Is = 0.6
                .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 11.3)
                .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 9.04)
            End Select
          Else
            ' Same capping for the other IDs, each R_axd limit again being 0.8 times the R_axk
            ' limit. Example: d_1 = 0.8 with R_axk 22 and R_axd_Kopf 16 gives 19.5 and 15.6.
            Select Case .MainParas.d_1
              Case Is = 0.3
                .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 2.6)
                .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 2.08)
              Case Is = 0.35
                .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 3.6)
                .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 2.88)
              Case Is = 0.4
                .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 4.7)
                .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 3.76)
              Case Is = 0.45
                .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 6.6)
                .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 5.28)
              Case Is = 0.5
                .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 9)
                .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 7.2)
              Case Is = 0.6
                .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 11)
                .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 8.8)
              Case Is = 0.8
                .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 19.5)
                .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 15.6)
              Case Is = 1
                .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 23)
                .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 18.4)
              Case Is = 1.2
                .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 29)
                .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 23.2)
            End Select
          End If

        Case Is = 514 'Wkrpro WT-Schrauben
          ' Both factors are set to 1, so R_axk reduces to d_1 · L_ef for withdrawal and to d_k²
          ' for pull-through. Example: d_1 = 0.8 and L_ef = 12 give 9.6.
          .MainParas.f_1k = 1
          .VMSpitze.f1k = .MainParas.f_1k
          .MainParas.f_2k = 1
          .VMKopf.f1k = .MainParas.f_1k
          .VMKopf.f2k = .MainParas.f_2k

          ' With d_1 of 1.2 and a group material on the head side, d_k is replaced by 3.5 before
          ' any pull-through term uses it.
          If (.MainParas.d_1 = 1.2!) And ((.VMKopf.MatID = 5) Or (.VMKopf.MatID = 21) Or (.VMKopf.MatID = 7) Or (.VMKopf.MatID = 8) Or (.VMKopf.MatID = 11) _
          Or (.VMKopf.MatID = 20) Or (.VMKopf.MatID = 9) Or (.VMKopf.MatID = 10)) Then
            .MainParas.d_k = 3.5
          End If

          ' BETA_Grad is in degrees, as every caller sets it. Screw angles below 60° give zero
          ' capacity here, as in get_R_ax_TORDETRO.
          If .VMSpitze.ParaWT.BETA_Grad < 60 Then
            'bereits in get_kMod erfolgt
            .MainParas.R_axk = 0
            ' R_axd_Kopf stays 0 here, so a matching d_1 cap below keeps R_axd at 0.
            .MainParas.R_axd = 0
          ElseIf .MainParas.f_2k = 0 Then
            .VMKopf.R_axk = 0
            .VMSpitze.R_axk = 1 * .MainParas.d_1 * .VMSpitze.L_ef
            .MainParas.R_axk = .VMSpitze.R_axk

            .VMKopf.R_axd = 0
            .VMSpitze.R_axd = .MainParas.R_axk * .VMSpitze.k_mod / 1.3
            R_axd_Kopf = .VMSpitze.R_axd
          ElseIf (.VMKopf.bBauteil < 1.2!) And ((.VMKopf.MatID = 5) Or (.VMKopf.MatID = 21) Or (.VMKopf.MatID = 7) Or (.VMKopf.MatID = 8) Or (.VMKopf.MatID = 11) _
          Or (.VMKopf.MatID = 20) Or (.VMKopf.MatID = 9) Or (.VMKopf.MatID = 10)) Then
            ' Thin group-material head side: the same fixed head values 0.4 and 0.4 · k_mod / 1.3
            ' as in the 600 family. The tip withdrawal value then competes with them.
            .VMKopf.f1k = 0
            .VMKopf.f2k = 0
            .VMKopf.R_axk = 0.4
            .VMSpitze.R_axk = .MainParas.f_1k * .MainParas.d_1 * .VMSpitze.L_ef
            .MainParas.R_axk = System.Math.Min(.VMKopf.R_axk, .VMSpitze.R_axk)

            .VMKopf.R_axd = (0.4 * .VMKopf.k_mod / 1.3)
            .VMSpitze.R_axd = .MainParas.f_1k * .MainParas.d_1 * .VMSpitze.L_ef * .VMSpitze.k_mod / 1.3
            R_axd_Kopf = System.Math.Min(.VMKopf.R_axd, .VMSpitze.R_axd)
          ElseIf (.VMKopf.bBauteil <= 2) And ((.VMKopf.MatID = 5) Or (.VMKopf.MatID = 21) Or (.VMKopf.MatID = 7) Or (.VMKopf.MatID = 8) Or (.VMKopf.MatID = 11) _
          Or (.VMKopf.MatID = 20) Or (.VMKopf.MatID = 9) Or (.VMKopf.MatID = 10)) Then
            ' Up to bBauteil 2 the head uses the fixed factor 0.8 on d_k². With d_k = 3.5 from
            ' above, that gives 9.8.
            .VMKopf.f1k = 0
            .VMKopf.f2k = 0.8
            .VMKopf.R_axk = (0.8 * (.MainParas.d_k ^ 2))
            .VMSpitze.R_axk = .MainParas.f_1k * .MainParas.d_1 * .VMSpitze.L_ef
            .MainParas.R_axk = System.Math.Min(.VMKopf.R_axk, .VMSpitze.R_axk)

            .VMKopf.R_axd = (0.8 * (.MainParas.d_k ^ 2) * .VMKopf.k_mod / 1.3)
            .VMSpitze.R_axd = .MainParas.f_1k * .MainParas.d_1 * .VMSpitze.L_ef * .VMSpitze.k_mod / 1.3
            R_axd_Kopf = System.Math.Min(.VMKopf.R_axd, .VMSpitze.R_axd)
          ' As in the 600 family, MatID 1000 copies the tip values to the head.
          ElseIf .VMKopf.MatID = 1000 Then
            .VMSpitze.R_axk = .MainParas.f_1k * .MainParas.d_1 * .VMSpitze.L_ef
            .VMSpitze.R_axd = .MainParas.f_1k * .MainParas.d_1 * .VMSpitze.L_ef * .VMSpitze.k_mod / 1.3

            .MainParas.R_axk = .VMSpitze.R_axk
            R_axd_Kopf = .VMSpitze.R_axd

            .VMKopf.R_axk = .VMSpitze.R_axk
            .VMKopf.R_axd = .VMSpitze.R_axd
          Else
            ' With both factors at 1 this is max(d_k², d_1 · L_ef_Kopf). Example: d_k 1.5, d_1
            ' 0.8, L_ef 10 give max(2.25, 8) = 8.
            .VMKopf.R_axk = System.Math.Max((.MainParas.f_2k * (.MainParas.d_k ^ 2)), .MainParas.f_1k * .MainParas.d_1 * .VMKopf.L_ef)
            .VMSpitze.R_axk = .MainParas.f_1k * .MainParas.d_1 * .VMSpitze.L_ef
            .MainParas.R_axk = System.Math.Min(.VMKopf.R_axk, .VMSpitze.R_axk)

            .VMKopf.R_axd = System.Math.Max((.MainParas.f_2k * (.MainParas.d_k ^ 2) * .VMKopf.k_mod / 1.3), .MainParas.f_1k * .MainParas.d_1 * .VMKopf.L_ef * .VMKopf.k_mod / 1.3)
            .VMSpitze.R_axd = .MainParas.f_1k * .MainParas.d_1 * .VMSpitze.L_ef * .VMSpitze.k_mod / 1.3
            R_axd_Kopf = System.Math.Min(.VMKopf.R_axd, .VMSpitze.R_axd)
          End If

          ' Caps for this family, with each R_axd limit again 0.8 times the R_axk limit. Example:
          ' d_1 = 0.6 caps at 10 and 8.
          Select Case .MainParas.d_1
            Case Is = 0.5
              .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 7)
              .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 5.6)
            Case Is = 0.6
              .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 10)
              .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 8)
            Case Is = 0.7
              .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 12)
              .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 9.6)
            Case Is = 0.8
              .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 15)
              .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 12)
            Case Is = 1
              .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 24)
              .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 19.2)
            Case Is = 1.2
              .MainParas.R_axk = System.Math.Min(.MainParas.R_axk, 34)
              .MainParas.R_axd = System.Math.Min(R_axd_Kopf, 27.2)
          End Select

        Case Is = 614 'WÜRTH Schrauben
          'Normalschrauben
          .MainParas.f_2k = 0

          ' TempSr keeps the base data with f_2k = 0 and is reused, in order, for the head and the
          ' shank. Each get_R_ax_TORDETRO call overwrites its R_axk and R_axd, so every result is
          ' copied to a segment field right after the call.
          TempSr = .MainParas

          .MainParas.f_1k = .MainParas.xf1k * .VMSpitze.ROH_Mat ^ 2
          .VMSpitze.f1k = .MainParas.f_1k
          get_R_ax_TORDETRO(.MainParas, .VMSpitze.L_ef, .VMSpitze.ParaWT.BETA_Grad, .VMSpitze.k_mod, 1)
          .VMSpitze.R_axk = .MainParas.R_axk

          ' The helper's design value is stored as the tension value. R_axd is decided below by
          ' the Druck flag.
          .VMSpitze.R_td = .MainParas.R_axd

          If .VMSpitze.Druck Then
            ' In compression, the limit is 0.8 times get_TORDETRO_VG_Rkid for this ROH and d_1.
            ' R_axd is the smaller of that limit and R_td.
            .VMSpitze.R_cd = 0.8 * get_TORDETRO_VG_Rkid(.VMSpitze.ROH_Mat, .MainParas.d_1)
            .VMSpitze.R_axd = System.Math.Min(.VMSpitze.R_td, .VMSpitze.R_cd)
          Else
            .VMSpitze.R_cd = 0
            .VMSpitze.R_axd = .VMSpitze.R_td
          End If

          ' A head ROH of 0 leads to the branch at the end, where only the tip carries.
          If .VMKopf.ROH_Mat <> 0 Then
            TempSr.f_1k = TempSr.xf1k * .VMKopf.ROH_Mat ^ 2
            .VMKopf.f1k = TempSr.f_1k
            get_R_ax_TORDETRO(TempSr, .VMKopf.L_ef, .VMKopf.ParaWT.BETA_Grad, .VMKopf.k_mod, 1)
            .VMKopf.R_axk = TempSr.R_axk

            .VMKopf.R_td = TempSr.R_axd

            If .VMKopf.Druck Then
              ' The head's tension value is scaled by (L_ef − k) / L_ef before it is compared with
              ' R_cd. Example: L_ef 8 and k 0.8 keep 90 % of R_td.
              .VMKopf.R_cd = 0.8 * get_TORDETRO_VG_Rkid(.VMKopf.ROH_Mat, .MainParas.d_1)

              'Vereinfacht
              .VMKopf.R_axd = System.Math.Min(((.VMKopf.L_ef - .MainParas.k) / .VMKopf.L_ef) * .VMKopf.R_td, .VMKopf.R_cd)
            Else
              .VMKopf.R_cd = 0
              .VMKopf.R_axd = .VMKopf.R_td
            End If

            ' With a shank present, the final R_axd is assigned further below, replacing this
            ' intermediate value.
            If .VMSchaft.L_ef > 0 Then
              'Nur Kopfspitzenelement nehmen
              .MainParas.R_axd = 2 * System.Math.Min(.VMKopf.R_axd, .VMSpitze.R_axd)

              'Schaft tragfähigkeit
              TempSr.f_1k = TempSr.xf1k * .VMSchaft.ROH_Mat ^ 2
              ' The shank's f1k uses the shank's own ROH and replaces the head's f_1k in TempSr
              ' before the next helper call.
              .VMSchaft.f1k = TempSr.f_1k

              ' When head and tip act in the same direction, the whole shank length is evaluated
              ' once. Otherwise the shank length is split in proportion to head and tip lengths.
              ' Example: head 6, tip 4, shank 10 give parts of 6 and 4, each evaluated separately.
              If .VMKopf.Druck = .VMSpitze.Druck Then

                get_R_ax_TORDETRO(TempSr, .VMSchaft.L_ef, .VMSchaft.ParaWT.BETA_Grad, .VMSchaft.k_mod, 1)

                If .VMSchaft.Druck Then
                  .VMSchaft.R_cd = System.Math.Min(TempSr.R_axd, 0.8 * get_TORDETRO_VG_Rkid(.VMSchaft.ROH_Mat, .MainParas.d_1))
                  .VMSchaft.R_td = 0

                  ' When the compression limit governs, the shank reports R_axk 0 instead of the
                  ' tension-based value.
                  If (TempSr.R_axd > .VMSchaft.R_cd) Then
                    .VMSchaft.R_axk = 0
                  Else
                    .VMSchaft.R_axk = TempSr.R_axk
                  End If

                  .VMSchaft.R_axd = .VMSchaft.R_cd
                Else
                  .VMSchaft.R_cd = 0
                  .VMSchaft.R_td = TempSr.R_axd
                  .VMSchaft.R_axk = TempSr.R_axk

                  .VMSchaft.R_axd = .VMSchaft.R_td
                End If
              Else
                'Kopf
                get_R_ax_TORDETRO(TempSr, .VMKopf.L_ef / (.VMSpitze.L_ef + .VMKopf.L_ef) * .VMSchaft.L_ef, .VMSchaft.ParaWT.BETA_Grad, .VMSchaft.k_mod, 1)
                ' The head's share goes to R_cd or R_td according to the head's Druck flag. It is
                ' stored before the tip share is computed, because the next call overwrites
                ' TempSr.
                If .VMKopf.Druck Then
                  .VMSchaft.R_td = 0
                  .VMSchaft.R_cd = System.Math.Min(TempSr.R_axd, 0.8 * get_TORDETRO_VG_Rkid(.VMSchaft.ROH_Mat, .MainParas.d_1))
                Else
                  .VMSchaft.R_td = TempSr.R_axd
                  .VMSchaft.R_cd = 0
                End If

                'Spitze
                get_R_ax_TORDETRO(TempSr, .VMSpitze.L_ef / (.VMSpitze.L_ef + .VMKopf.L_ef) * .VMSchaft.L_ef, .VMSchaft.ParaWT.BETA_Grad, .VMSchaft.k_mod, 1)
                ' A compressed tip sets R_cd only if the head was not already compressed. A tip in
                ' tension adds its share to R_td.
                If .VMSpitze.Druck Then
                  If Not .VMKopf.Druck Then
                    .VMSchaft.R_cd = System.Math.Min(TempSr.R_axd, 0.8 * get_TORDETRO_VG_Rkid(.VMSchaft.ROH_Mat, .MainParas.d_1))
                  End If
                Else
                  .VMSchaft.R_td = .VMSchaft.R_td + TempSr.R_axd
                End If

                ' The shank capacity is the sum of its compression and tension shares. One of them
                ' is 0 unless the head and tip parts have both been assigned.
                .VMSchaft.R_axd = .VMSchaft.R_cd + .VMSchaft.R_td
              End If

              .MainParas.R_axk = 0
              ' With a shank, the result is the smaller of head plus tip and the shank itself.
              ' R_axk is reported as 0 in this case.
              .MainParas.R_axd = System.Math.Min((.VMKopf.R_axd + .VMSpitze.R_axd), .VMSchaft.R_axd)
            Else
              ' Without a shank, the weaker of head and tip governs.
              .MainParas.R_axd = System.Math.Min(.VMKopf.R_axd, .VMSpitze.R_axd)
            End If
          Else
            'Kopfform darf keine Kraft abtragen
            If .VMKopf.Druck Then
              ' Without a head ROH, a head in compression gives the screw no capacity at all.
              .MainParas.R_axd = 0
            Else
              TempSr.f_1k = TempSr.xf1k * .VMSpitze.ROH_Mat ^ 2
              ' For a head side in tension, a reference value is computed with length 100 and
              ' angle 90 and stored as the head's R_axd only. The tip value stays the result.
              get_R_ax_TORDETRO(TempSr, 100, 90, .VMSpitze.k_mod, .VMKopf.k_mod)

              .VMKopf.R_axd = TempSr.R_axd
              .MainParas.R_axd = .VMSpitze.R_axd
            End If
          End If

        Case Is = 472 'SOLLAVO WT-Schrauben
          .MainParas.f_2k = 0

          TempSr = .MainParas

          ' This family sets f_1k through get_SOLLAVO_WT_f1k instead of xf1k · ROH². The ParaWT
          ' angles must already be set, because this routine does not write them.
          .MainParas.f_1k = get_SOLLAVO_WT_f1k(.VMSpitze.ROH_Mat, .MainParas.xf1k)
          .VMSpitze.f1k = .MainParas.f_1k
          get_SOLLAVO_WT_kaxSH(.VMSpitze.ParaWT)
          .MainParas.R_axk = .VMSpitze.ParaWT.kaxSH * .MainParas.f_1k * .MainParas.d_1 * .VMSpitze.L_ef
          ' Design value with g_M, not 1.3. Example: R_axk 48, k_mod 0.8 and g_M 1.3 give 29.5.
          .VMSpitze.R_axd = (.VMSpitze.k_mod * .MainParas.R_axk / .MainParas.g_M)

          ' The head side reuses TempSr with its own f1k, kaxSH and L_ef. R_axd is the smaller of
          ' tip and head. When the head ROH is 0, MainParas.R_axd is not written in this branch.
          If .VMKopf.ROH_Mat <> 0 Then
            TempSr.f_1k = get_SOLLAVO_WT_f1k(.VMKopf.ROH_Mat, TempSr.xf1k)
            .VMKopf.f1k = TempSr.f_1k
            get_SOLLAVO_WT_kaxSH(.VMKopf.ParaWT)
            TempSr.R_axk = .VMKopf.ParaWT.kaxSH * TempSr.f_1k * TempSr.d_1 * .VMKopf.L_ef
            .VMKopf.R_axd = (.VMKopf.k_mod * TempSr.R_axk / .MainParas.g_M)

            .MainParas.R_axd = System.Math.Min(.VMSpitze.R_axd, .VMKopf.R_axd)
          End If

        Case Is = 695 'MELLENIA Schrauben
          .MainParas.f_2k = 0

          TempSr = .MainParas

          ' Same flow as the 614 branch (tip, head, then shank), but through get_R_ax_MELLENIA.
          ' The compression limits come from a second call on a shortened length instead of from
          ' get_TORDETRO_VG_Rkid.
          .MainParas.f_1k = .MainParas.xf1k * .VMSpitze.ROH_Mat ^ 2
          .VMSpitze.f1k = .MainParas.f_1k
          get_R_ax_MELLENIA(.MainParas, .VMSpitze.L_ef, .VMSpitze.ParaWT.BETA_Grad, .VMSpitze.k_mod, 1)
          .VMSpitze.R_axk = .MainParas.R_axk

          .VMSpitze.R_td = .MainParas.R_axd

          If .VMSpitze.Druck Then
            ' The compressed length is limited to 1150 · (10 · d_1 / ROH)^1.1. Example: d_1 0.8
            ' and ROH 350 give 10 · 0.8 / 350 = 0.02286, raised to 1.1 ≈ 0.01566, times 1150 ≈ 18.
            ' A tip L_ef of 25 is therefore evaluated as 18.
            get_R_ax_MELLENIA(.MainParas, System.Math.Min(.VMSpitze.L_ef, System.Math.Min(.VMSpitze.L_ef, 1150 * ((10 * .MainParas.d_1 / .VMSpitze.ROH_Mat) ^ 1.1))), .VMSpitze.ParaWT.BETA_Grad, .VMSpitze.k_mod, 1)
            .VMSpitze.R_cd = .MainParas.R_axd
            .VMSpitze.R_axd = System.Math.Min(.VMSpitze.R_td, .VMSpitze.R_cd)
          Else
            .VMSpitze.R_cd = 0
            .VMSpitze.R_axd = .VMSpitze.R_td
          End If

          If .VMKopf.ROH_Mat <> 0 Then
            TempSr.f_1k = TempSr.xf1k * .VMKopf.ROH_Mat ^ 2
            .VMKopf.f1k = TempSr.f_1k
            get_R_ax_MELLENIA(TempSr, .VMKopf.L_ef, .VMKopf.ParaWT.BETA_Grad, .VMKopf.k_mod, 1)
            .VMKopf.R_axk = TempSr.R_axk

            .VMKopf.R_td = TempSr.R_axd

            If .VMKopf.Druck Then
              Dim VM_Spitze_TEMP As PrivateVM_Parameter

              ' VM_Spitze_TEMP takes the data from CurSr.MainParas, whose f_1k was set from the
              ' tip ROH. It is used for the shortened-length call, and its length also subtracts
              ' the head length k.
              VM_Spitze_TEMP = CurSr.MainParas
              get_R_ax_MELLENIA(VM_Spitze_TEMP, System.Math.Min(.VMKopf.L_ef - VM_Spitze_TEMP.k, 1150 * ((10 * VM_Spitze_TEMP.d_1 / .VMKopf.ROH_Mat) ^ 1.1)), .VMKopf.ParaWT.BETA_Grad, .VMKopf.k_mod, 1)
              ' This writes VMSchaft.R_cd, not the head's field. Every shank path below writes
              ' R_cd again when the shank has length.
              .VMSchaft.R_cd = System.Math.Min(TempSr.R_axd, VM_Spitze_TEMP.R_axd)

              ' The head's own compression value uses the smallest of L_ef, L_ef − k and the
              ' length limit. R_axd is then the smaller of tension and compression.
              get_R_ax_MELLENIA(TempSr, System.Math.Min(.VMKopf.L_ef, System.Math.Min(.VMKopf.L_ef - .MainParas.k, 1150 * ((10 * .MainParas.d_1 / .VMKopf.ROH_Mat) ^ 1.1))), .VMKopf.ParaWT.BETA_Grad, .VMKopf.k_mod, 1)
              .VMKopf.R_cd = TempSr.R_axd
              .VMKopf.R_axd = System.Math.Min(.VMKopf.R_td, .VMKopf.R_cd)
            Else
              .VMKopf.R_cd = 0
              .VMKopf.R_axd = .VMKopf.R_td
            End If

            ' The shank block mirrors the 614 branch. Compression limits come from
            ' shortened-length MELLENIA calls on a fresh copy of MainParas, so TempSr keeps the
            ' tension results.
            If .VMSchaft.L_ef > 0 Then
              'Nur Kopfspitzenelement nehmen
              .MainParas.R_axd = 2 * System.Math.Min(.VMKopf.R_axd, .VMSpitze.R_axd)

              'Schaft tragfähigkeit
              TempSr.f_1k = TempSr.xf1k * .VMSchaft.ROH_Mat ^ 2
              .VMSchaft.f1k = TempSr.f_1k

              If .VMKopf.Druck = .VMSpitze.Druck Then

                get_R_ax_MELLENIA(TempSr, .VMSchaft.L_ef, .VMSchaft.ParaWT.BETA_Grad, .VMSchaft.k_mod, 1)

                If .VMSchaft.Druck Then
                  Dim VM_Spitze_TEMP As PrivateVM_Parameter

                  VM_Spitze_TEMP = CurSr.MainParas
                  ' For a compressed shank, the shank's own L_ef is limited by the length formula
                  ' with the shank's ROH. The smaller of the two results becomes R_cd.
                  get_R_ax_MELLENIA(VM_Spitze_TEMP, System.Math.Min(.VMSchaft.L_ef, 1150 * ((10 * VM_Spitze_TEMP.d_1 / .VMSchaft.ROH_Mat) ^ 1.1)), .VMSchaft.ParaWT.BETA_Grad, .VMSchaft.k_mod, 1)
                  .VMSchaft.R_cd = System.Math.Min(TempSr.R_axd, VM_Spitze_TEMP.R_axd)
                  .VMSchaft.R_td = 0

                  If (TempSr.R_axd > .VMSchaft.R_cd) Then
                    .VMSchaft.R_axk = 0
                  Else
                    .VMSchaft.R_axk = TempSr.R_axk
                  End If

                  .VMSchaft.R_axd = .VMSchaft.R_cd
                Else
                  .VMSchaft.R_cd = 0
                  .VMSchaft.R_td = TempSr.R_axd
                  .VMSchaft.R_axk = TempSr.R_axk

                  .VMSchaft.R_axd = .VMSchaft.R_td
                End If
              Else
                'Kopf
                get_R_ax_MELLENIA(TempSr, .VMKopf.L_ef / (.VMSpitze.L_ef + .VMKopf.L_ef) * .VMSchaft.L_ef, .VMSchaft.ParaWT.BETA_Grad, .VMSchaft.k_mod, 1)
                ' Head share in compression: the shortened-length call takes the smallest of head
                ' L_ef, shank L_ef and the length limit.
                If .VMKopf.Druck Then
                  Dim VM_Spitze_TEMP As PrivateVM_Parameter

                  .VMSchaft.R_td = 0
                  VM_Spitze_TEMP = CurSr.MainParas
                  get_R_ax_MELLENIA(VM_Spitze_TEMP, System.Math.Min(.VMKopf.L_ef, System.Math.Min(.VMSchaft.L_ef, 1150 * ((10 * VM_Spitze_TEMP.d_1 / .VMSchaft.ROH_Mat) ^ 1.1))), .VMSchaft.ParaWT.BETA_Grad, .VMSchaft.k_mod, 1)
                  .VMSchaft.R_cd = System.Math.Min(TempSr.R_axd, VM_Spitze_TEMP.R_axd)
                Else
                  .VMSchaft.R_td = TempSr.R_axd
                  .VMSchaft.R_cd = 0
                End If

                'Spitze
                get_R_ax_MELLENIA(TempSr, .VMSpitze.L_ef / (.VMSpitze.L_ef + .VMKopf.L_ef) * .VMSchaft.L_ef, .VMSchaft.ParaWT.BETA_Grad, .VMSchaft.k_mod, 1)
                ' A compressed tip sets R_cd only if the head was not already compressed, and uses
                ' the same length rule as the head share. A tip in tension adds to R_td.
                If .VMSpitze.Druck Then
                  If Not .VMKopf.Druck Then
                    Dim VM_Spitze_TEMP As PrivateVM_Parameter

                    VM_Spitze_TEMP = CurSr.MainParas
                    get_R_ax_MELLENIA(VM_Spitze_TEMP, System.Math.Min(.VMKopf.L_ef, System.Math.Min(.VMSchaft.L_ef, 1150 * ((10 * VM_Spitze_TEMP.d_1 / .VMSchaft.ROH_Mat) ^ 1.1))), .VMSchaft.ParaWT.BETA_Grad, .VMSchaft.k_mod, 1)
                    .VMSchaft.R_cd = System.Math.Min(TempSr.R_axd, VM_Spitze_TEMP.R_axd)
                  End If
                Else
                  .VMSchaft.R_td = .VMSchaft.R_td + TempSr.R_axd
                End If

                ' As in the 614 branch, the shank capacity is R_cd plus R_td. The final result is
                ' the smaller of head plus tip and the shank.
                .VMSchaft.R_axd = .VMSchaft.R_cd + .VMSchaft.R_td
              End If

              .MainParas.R_axk = 0
              .MainParas.R_axd = System.Math.Min((.VMKopf.R_axd + .VMSpitze.R_axd), .VMSchaft.R_axd)
            Else
              .MainParas.R_axd = System.Math.Min(.VMKopf.R_axd, .VMSpitze.R_axd)
            End If
          Else
            'Kopfform darf keine Kraft abtragen
            If .VMKopf.Druck Then
              ' Without a head ROH, a compressed head gives 0. A head in tension gets the
              ' reference value computed with length 100 and angle 90, while the tip governs.
              .MainParas.R_axd = 0
            Else
              TempSr.f_1k = TempSr.xf1k * .VMSpitze.ROH_Mat ^ 2
              get_R_ax_MELLENIA(TempSr, 100, 90, .VMSpitze.k_mod, .VMKopf.k_mod)

              .VMKopf.R_axd = TempSr.R_axd
              .MainParas.R_axd = .VMSpitze.R_axd
            End If
          End If

      End Select
    End With
  End Sub

  ''' <summary>
  ''' Fills the segment and final values for a fastener with VM_ID 1052. Each segment's f1k is
  ''' computed from its ROH. Segment lengths are capped, and segments too short are dropped. The
  ''' head's resistance comes from pull-through, and the final R_axd is taken from the head and tip,
  ''' controlled by f2kRechnen. The shank's R_axd is computed but not used in the result.
  ''' </summary>
  Public Sub get_R_ax_Nagel(ByRef CurNagel As StatikParameterVerbindungsmittelDimensionierung)
    Dim Faktorf1k As Single, f2kMin As Single

    With CurNagel
      Select Case .MainParas.VM_ID
        Case Is = 1052 'Nägel
          ' Predrilled holes scale f1k by 0.7, or by 0 when TFKSchaft is "0". Without predrilling
          ' the factor is 1.
          If .Vorgebohrt = True Then
            If .MainParas.TFKSchaft = "0" Then
              Faktorf1k = 0
            Else
              Faktorf1k = 0.7
            End If
          Else
            Faktorf1k = 1
          End If

          ' ROH is capped at 500 before squaring. Example: xf1k 0.0000018 and ROH 600 with factor
          ' 1 give 0.0000018 · 250000 = 0.45.
          .VMKopf.f1k = Faktorf1k * .MainParas.xf1k * (Math.Min(.VMKopf.ROH_Mat, 500) ^ 2)
          .VMSchaft.f1k = Faktorf1k * .MainParas.xf1k * (Math.Min(.VMSchaft.ROH_Mat, 500) ^ 2)
          .VMSpitze.f1k = Faktorf1k * .MainParas.xf1k * (Math.Min(.VMSpitze.ROH_Mat, 500) ^ 2)

          ' Val reads the leading number of TFKSchaft and returns 0 for text without one, so such
          ' values fall into the 12 case.
          If Val(.MainParas.TFKSchaft) <= 1 Then
            f2kMin = 12
          Else
            f2kMin = 8
          End If

          ' The caps are written back ByRef. Example: d_1 0.31 caps every L_ef at 6.2.
          .VMKopf.L_ef = System.Math.Min(20 * .MainParas.d_1, .VMKopf.L_ef)
          .VMSchaft.L_ef = System.Math.Min(20 * .MainParas.d_1, .VMSchaft.L_ef)
          .VMSpitze.L_ef = System.Math.Min(20 * .MainParas.d_1, .VMSpitze.L_ef)

          'R_axd_Kopf darf nur angesetzt werden, wenn L_ef > 8d
          If .VMKopf.L_ef < (f2kMin * .MainParas.d_1) Then
            ' A segment shorter than f2kMin · d_1 contributes nothing. Example: d_1 0.31 with
            ' f2kMin 12 needs L_ef of at least 3.72.
            .VMKopf.R_td = 0
          Else
            .VMKopf.R_td = .VMKopf.k_mod * .VMKopf.f1k * .MainParas.d_1 * .VMKopf.L_ef / 1.3
          End If

          If .VMSchaft.L_ef < (f2kMin * .MainParas.d_1) Then
            .VMSchaft.R_axd = 0
          Else
            .VMSchaft.R_axd = .VMSchaft.k_mod * .VMSchaft.f1k * .MainParas.d_1 * .VMSchaft.L_ef / 1.3
          End If

          If .VMSpitze.L_ef < (f2kMin * .MainParas.d_1) Then
            .VMSpitze.R_axd = 0
          Else
            .VMSpitze.R_axd = .VMSpitze.k_mod * .VMSpitze.f1k * .MainParas.d_1 * .VMSpitze.L_ef / 1.3
          End If


          'f_2k Berechnen
          If (.VMKopf.MatID = 5) Or (.VMKopf.MatID = 21) Or (.VMKopf.MatID = 7) Or (.VMKopf.MatID = 8) Or (.VMKopf.MatID = 11) _
            Or (.VMKopf.MatID = 20) Or (.VMKopf.MatID = 15) Then

            ' Group materials use fixed head values by bBauteil: under 1.2 the head gets R_cd
            ' k_mod · 0.4 / 1.3, and under 2 it gets f2k 0.8. From 2 upward, f2k is xf2k ·
            ' 1.444·10^5; with xf2k 0.000006 that is 0.8664.
            Select Case .VMKopf.bBauteil
              Case Is < 1.2
                .VMKopf.f2k = 0
                .VMKopf.R_cd = .VMKopf.k_mod * 0.4 / 1.3
              Case Is < 2
                .VMKopf.f2k = 0.8
                If .MainParas.k = 0 Then
                  .VMKopf.R_cd = .VMKopf.k_mod * .VMKopf.f2k * .MainParas.d_k ^ 2 / 1.3
                Else
                  ' When k is non-zero, d_k · k replaces d_k² in the head value. Example: d_k 0.6
                  ' and k 0.2 give 0.12 instead of 0.36.
                  .VMKopf.R_cd = .VMKopf.k_mod * .VMKopf.f2k * .MainParas.d_k * .MainParas.k / 1.3
                End If
              Case Else
                .VMKopf.f2k = .MainParas.xf2k * 1.444 * 10 ^ 5
                If .MainParas.k = 0 Then
                  .VMKopf.R_cd = .VMKopf.k_mod * .VMKopf.f2k * .MainParas.d_k ^ 2 / 1.3
                Else
                  .VMKopf.R_cd = .VMKopf.k_mod * .VMKopf.f2k * .MainParas.d_k * .MainParas.k / 1.3
                End If
            End Select
          Else
            ' Other materials take f2k from xf2k times the head ROH squared, again capped at 500.
            .VMKopf.f2k = .MainParas.xf2k * (Math.Min(.VMKopf.ROH_Mat, 500) ^ 2)
            If .MainParas.k = 0 Then
              .VMKopf.R_cd = .VMKopf.k_mod * .VMKopf.f2k * .MainParas.d_k ^ 2 / 1.3
            Else
              .VMKopf.R_cd = .VMKopf.k_mod * .VMKopf.f2k * .MainParas.d_k * .MainParas.k / 1.3
            End If
          End If

          If (.VMKopf.MatID = 14) Or (.VMKopf.MatID = 22) Then '14 = Edelstahl, 22 = Kunststoff
            .VMKopf.R_cd = 0
            .VMKopf.R_td = 0
          End If

          'R_axd_Kopf = Minimum aus Kopfpresssung und Taufeste
          If .f2kRechnen = True Then
            ' With f2kRechnen the head counts with the larger of its withdrawal and pull-through
            ' values, and the result is limited by the tip.
            .VMKopf.R_axd = Math.Max(.VMKopf.R_td, .VMKopf.R_cd)

            .MainParas.R_axd = Math.Min(.VMKopf.R_axd, .VMSpitze.R_axd)
          Else
            ' Without it, only the head's withdrawal value is reported, and the tip alone gives
            ' the result.
            .VMKopf.R_axd = .VMKopf.R_td

            .MainParas.R_axd = .VMSpitze.R_axd
          End If
      End Select
    End With
  End Sub

  ''' <summary>
  ''' Computes a single R_axd for a fastener with VM_ID 1052. It uses the nail-style segment
  ''' withdrawal values with f2kMin fixed at 12. The tip's R_td is then scaled by a factor from
  ''' TFKSchaft and Klammer30Gedreht and by a factor from the head material and bBauteil. Head and
  ''' shank R_td are filled but not used in the result.
  ''' </summary>
  Public Sub get_R_ax_Klammer(ByRef CurKlammer As StatikParameterVerbindungsmittelDimensionierung)
    Dim f2kMin As Single, Faktorf1k As Single, TFK As Integer, Faktorf1kv As Single
    Dim Faktorf2kn As Single

    f2kMin = 12

    'Bei TFK Faktor 0.7
    If CurKlammer.MainParas.TFKSchaft = "X" Then
      ' Only TFKSchaft "X" sets TFK and Faktorf1kv. For any other value both keep their initial 0,
      ' so the predrilled factor is 0 and the final R_axd is 0.
      If CurKlammer.Klammer30Gedreht Then
        TFK = 2
        Faktorf1kv = 1
        ' The coefficient is written into CurKlammer.MainParas.xf1k, so the caller's data changes
        ' and the f1k lines below use this value.
        CurKlammer.MainParas.xf1k = 0.000004
      Else
        TFK = 0
        Faktorf1kv = 0.7
        CurKlammer.MainParas.xf1k = 0.0000018
      End If
    End If

    With CurKlammer
      Select Case .MainParas.VM_ID
        Case Is = 1052 'Nägel
          ' Predrilling with TFK 0 removes withdrawal entirely. With TFK 2 the factor is 0.7, and
          ' without predrilling it is 1.
          If .Vorgebohrt = True Then
            If TFK = 0 Then
              Faktorf1k = 0
            Else
              Faktorf1k = 0.7
            End If
          Else
            Faktorf1k = 1
          End If

          .VMKopf.f1k = Faktorf1k * .MainParas.xf1k * (Math.Min(.VMKopf.ROH_Mat, 500) ^ 2)
          .VMSchaft.f1k = Faktorf1k * .MainParas.xf1k * (Math.Min(.VMSchaft.ROH_Mat, 500) ^ 2)
          .VMSpitze.f1k = Faktorf1k * .MainParas.xf1k * (Math.Min(.VMSpitze.ROH_Mat, 500) ^ 2)

          .VMKopf.L_ef = System.Math.Min(20 * .MainParas.d_1, .VMKopf.L_ef)
          .VMSchaft.L_ef = System.Math.Min(20 * .MainParas.d_1, .VMSchaft.L_ef)
          .VMSpitze.L_ef = System.Math.Min(20 * .MainParas.d_1, .VMSpitze.L_ef)

          'R_axd_Kopf darf nur angesetzt werden, wenn L_ef > 8d
          If .VMKopf.L_ef < (f2kMin * .MainParas.d_1) Then
            .VMKopf.R_td = 0
          Else
            .VMKopf.R_td = .VMKopf.k_mod * .VMKopf.f1k * .MainParas.d_1 * .VMKopf.L_ef / 1.3
          End If

          If .VMSchaft.L_ef < (f2kMin * .MainParas.d_1) Then
            .VMSchaft.R_td = 0
          Else
            .VMSchaft.R_td = .VMSchaft.k_mod * .VMSchaft.f1k * .MainParas.d_1 * .VMSchaft.L_ef / 1.3
          End If

          If .VMSpitze.L_ef < (f2kMin * .MainParas.d_1) Then
            .VMSpitze.R_td = 0
          Else
            .VMSpitze.R_td = .VMSpitze.k_mod * .VMSpitze.f1k * .MainParas.d_1 * .VMSpitze.L_ef / 1.3
          End If

          'f_2k Berechnen
          Select Case .VMKopf.MatID
            ' A head-side material from these groups counts only from a minimum bBauteil: 0.6 for
            ' the first group and 0.8 for the second. Codes 14 and 22 never count, and other codes
            ' always count.
            Case Is = 5, 9, 10, 15, 21 'Spanplatte & Faserplatten
              If .VMKopf.bBauteil < 0.6 Then
                Faktorf2kn = 0
              Else
                Faktorf2kn = 1
              End If
            Case Is = 7, 11, 20 'OSB-Platten
              If .VMKopf.bBauteil < 0.8 Then
                Faktorf2kn = 0
              Else
                Faktorf2kn = 1
              End If
            Case Is = 14, 22
              Faktorf2kn = 0
            Case Else
              Faktorf2kn = 1
          End Select

          ' Example: tip R_td 0.5 with Faktorf1kv 0.7 and Faktorf2kn 1 gives R_axd 0.35.
          CurKlammer.MainParas.R_axd = Faktorf1kv * Faktorf2kn * CurKlammer.VMSpitze.R_td
        Case Else
      End Select
    End With
  End Sub

  ''' <summary>
  ''' Lookup for xf1k by type index 0 to 3. Any other index returns the Single default 0, which
  ''' makes every f1k built from it 0.
  ''' </summary>
  Public Function get_xf1kNagel(ByVal VM_Typ As Integer) As Single
    Select Case VM_Typ
      Case Is = 0 '62:  'Nagel (schwach profiliert, gerillt) d=2,2-3,1mm »1.8.10-06
        Return 1.8 * 10 ^ -6
      Case Is = 1 '69:  'Nagel 3,4mm »3.0.10-06
        Return 3 * 10 ^ -6
      Case Is = 2 '83:  'Nagel 4mm »4.0.10-06
        Return 4 * 10 ^ -6
      Case Is = 3 '94:  'Nagel 4,2mm »5.0.10-06
        Return 5 * 10 ^ -6
    End Select
  End Function

  ''' <summary>
  ''' Lookup for xf2k by type index 0 to 3. Any other index returns 0.
  ''' </summary>
  Public Function get_xf2kNagel(ByVal VM_Typ As Integer) As Single
    Select Case VM_Typ
      Case Is = 0 '62:  'Nagel (schwach profiliert, gerillt) d=2,2-3,1mm
        Return 6 * 10 ^ -6
      Case Is = 1 '69:  'Nagel 3,4mm
        Return 6 * 10 ^ -6
      Case Is = 2 '83:  'Nagel 4mm
        Return 8 * 10 ^ -6
      Case Is = 3 '94:  'Nagel 4,2mm
        Return 1 * 10 ^ -5
    End Select
  End Function

  ''' <summary>
  ''' Lookup for the screw xf1k by type index 1 to 3. Index 0 and all other values return 0.
  ''' </summary>
  Public Function get_xf1kSchraube(ByVal VM_Typ As Integer) As Single
    Select Case VM_Typ
      Case Is = 1 ' 6: 'Würth Schraubendurchmesser-Nummer    6 (Schaft 4,3mm) »6.10-05
        Return 6 * 10 ^ -5
      Case Is = 2 ' 8: Würth Schraubendurchmesser-Nummer     8 (Schaft 5,6mm) »7.10-05
        Return 7 * 10 ^ -5
      Case Is = 3 '10: Würth Schraubendurchmesser-Nummer    10 (Schaft 7,0mm) »8.10-05
        Return 8 * 10 ^ -5
    End Select
  End Function

  ''' <summary>
  ''' Lookup for the screw xf2k by type index 1 to 3. Any other index returns 0.
  ''' </summary>
  Public Function get_xf2kSchraube(ByVal VM_Typ As Integer) As Single
    Select Case VM_Typ
      Case Is = 1 ' 6: 'Würth Schraubendurchmesser-Nummer    6 (Schaft 4,3mm)
        Return 6 * 10 ^ -5
      Case Is = 2 ' 8: Würth Schraubendurchmesser-Nummer     8 (Schaft 5,6mm)
        Return 8 * 10 ^ -5
      Case Is = 3 '10: Würth Schraubendurchmesser-Nummer    10 (Schaft 7,0mm)
        Return 10 * 10 ^ -5
    End Select
  End Function

End Module
