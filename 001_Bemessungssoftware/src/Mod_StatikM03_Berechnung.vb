' Checks one timber shear connection (M03) against its design lateral load V_d and axial load N_d,
' for a single fastener or for every entry of the global list SrListe. Each entry point runs
' WinkelEinstellungenM03 for the fastener angles, then usually MaterialparameterM03 for strength
' values and k_mod, then Nachweis_M03_SCHRAUBEN. Nachweis_M03_SCHRAUBEN fills the spacings,
' effective lengths and per-segment materials, computes axial and lateral resistances, and returns
' pass or fail. All steps mutate the Statik_M03 passed ByRef, mostly its Connection member, so
' later steps and callers read results such as R_ges.R_d, R_axd and Potenz from that shared
' structure. check_RandbdingungenSchraubeOK is a separate minimum-thickness filter used only by
' the list run.
Imports Bemessungssoftware.Mod_Statik_DIN1052_Abs12
Imports Bemessungssoftware.Mod_Statik_DIN1052_AnhangG
Imports Bemessungssoftware.Mod_Statik_TordetroSchrauben
Imports Bemessungssoftware.Mod_VM_TreeVerwalten

Module Mod_StatikM03_Berechnung

	''' <summary>
	''' Holds both inputs and results of one check; every routine here takes it ByRef and writes
	''' back into it, so one instance carries state from one step to the next.
	''' </summary>
	Public Structure Statik_M03
		''' <summary>
		''' When True, a list fastener passes only if the third character of its NKL string is "1".
		''' </summary>
		Dim Korrosionsgefahr As Boolean
		''' <summary>
		''' Used as a 1-based character position into a fastener's NKL string (NKL = 2 reads the
		''' second character) and passed to get_kMod; it must be at least 1, because Mid throws for
		''' a start of 0.
		''' </summary>
		Dim NKL As Integer
		''' <summary>
		''' Passed to get_kMod; values above 3 switch the axial-resistance handling of groups 4 and
		''' 6 in Nachweis_M03_SCHRAUBEN.
		''' </summary>
		Dim LED As Integer
		Dim NKL_Text As String
		Dim LED_Text As String

		''' <summary>
		''' V_d is compared with Connection.R_ges.R_d and N_d with Connection.R_axd in the final
		''' interaction check.
		''' </summary>
		Dim V_d As Single
		Dim N_d As Single
		Dim F_d As Single

		''' <summary>
		''' Spacing sets for Holz1, Holz2 and the reinforcement; the a2c/a2t values of the first two
		''' feed the splitting check.
		''' </summary>
		Dim aVM_H1 As PrivateVM_Abstaende
		Dim aVM_H2 As PrivateVM_Abstaende
		Dim aVM_V As PrivateVM_Abstaende

		''' <summary>
		''' Shared working state: material values, segment data and the resulting resistances all
		''' live here and are overwritten on every check.
		''' </summary>
		Dim Connection As StatikParameterScherVerbindung

		Dim CaptionHolz1 As String
		Dim CaptionHolz2 As String
		Dim CaptionStahl As String
	End Structure

	''' <summary>
	''' Full single-fastener check; the Boolean result is discarded, so callers read the outcome
	''' from M03.Connection.
	''' </summary>
	Sub Nachweis_M03_ForSelectedScrew(ByRef M03 As Statik_M03, ByRef CurSr As PrivateVM_Parameter)
		WinkelEinstellungenM03(M03)
		MaterialparameterM03(M03)
		Nachweis_M03_SCHRAUBEN(M03, CurSr)
	End Sub
	''' <summary>
	''' Same as the full check but without MaterialparameterM03, so charWerte, k_mod, kModGes and
	''' g_M must already be set in M03 by an earlier run.
	''' </summary>
	Sub ScherkraftBerechnungM03_ForSelectedScrew(ByRef M03 As Statik_M03, ByRef CurSr As PrivateVM_Parameter)
		WinkelEinstellungenM03(M03)
		Nachweis_M03_SCHRAUBEN(M03, CurSr)
	End Sub
	''' <summary>
	''' Runs the check for every fastener in SrListe against the same connection and marks each tree
	''' node with image 0 on pass or 1 on fail.
	''' </summary>
	Sub Nachweis_M03_ForAllScrews(ByRef M03 As Statik_M03)
		WinkelEinstellungenM03(M03)
		MaterialparameterM03(M03)
		Dim CheckRand As Boolean
		' M03 is reused across iterations, so any field not rewritten for the next fastener keeps
		' the value from the previous one.
		For n = 0 To UBound(SrListe)

			' Cylinder-head fasteners in the steel-to-timber types SH and SHS skip the thickness
			' check entirely.
			If (M03.Connection.V_Typ = "SH" Or M03.Connection.V_Typ = "SHS") And SrListe(n).Kopfform = "Zylinderkopf" Then
				CheckRand = False
			Else
				CheckRand = True
			End If

			' Group-5 fasteners that are not cylinder-head also skip it when the connection has a
			' nonzero Setztiefe; this reads the connection's value, not the fastener's.
			If CheckRand And SrListe(n).VM_Grp = 5 And M03.Connection.VM.Setztiefe <> 0 And Not SrListe(n).Kopfform = "Zylinderkopf" Then CheckRand = False
			' Holz1 must always meet the minimum thickness; Holz2 is also checked only for the
			' timber-timber types HH and HHH.
			If CheckRand Then CheckRand = check_RandbdingungenSchraubeOK(M03.Connection.Holz1, SrListe(n))
			If CheckRand And (M03.Connection.V_Typ = "HH" Or M03.Connection.V_Typ = "HHH") Then CheckRand = check_RandbdingungenSchraubeOK(M03.Connection.Holz2, SrListe(n))
			' Each fastener is evaluated with Anzahl set to 1 before its check.
			SrListe(n).Anzahl = 1

			' VB And does not short-circuit, so Nachweis_M03_SCHRAUBEN runs and updates M03 even
			' when an earlier condition is already False; the string characters are compared with
			' the number 1 through implicit conversion.
			If Mid(SrListe(n).NKL, M03.NKL, 1) = 1 And _
			(Not M03.Korrosionsgefahr Or Mid(SrListe(n).NKL, 3, 1) = 1) And _
			CheckRand And _
			Nachweis_M03_SCHRAUBEN(M03, SrListe(n)) Then
				SrListe(n).VM_Node.ImageIndex = 0
				SrListe(n).VM_Node.SelectedImageIndex = 0
				' The resistances are multiplied by 1000 and labelled N, e.g. R_d = 1.234 gives
				' "R_ld=1234 N".
				SrListe(n).ToolTipText = "R_ld=" & (1000 * M03.Connection.R_ges.R_d).ToString("0") & " N, R_axd=" & (1000 * M03.Connection.R_axd).ToString("0") & " N"
			Else
				' A failed fastener gets image 1 and an empty tooltip, so no resistance is shown
				' for it.
				SrListe(n).VM_Node.ImageIndex = 1
				SrListe(n).VM_Node.SelectedImageIndex = 1
				SrListe(n).ToolTipText = ""
			End If

		Next

	End Sub

	''' <summary>
	''' Only group-5 fasteners get angles here; the group is read from MainParas, which still holds
	''' the fastener of the last check because Nachweis_M03_SCHRAUBEN assigns the new one only
	''' afterwards.
	''' </summary>
	Sub WinkelEinstellungenM03(ByRef M03 As Statik_M03)
		If M03.Connection.VM.MainParas.VM_Grp = 5 Then
			M03.Connection.VM.VMKopf.ParaWT.ALFA_Grad = (M03.Connection.ALFA_RAD + M03.Connection.ALFA_XY_RAD) * 180 / Math.PI
			M03.Connection.VM.VMSchaft.ParaWT.ALFA_Grad = (M03.Connection.ALFA_XY_RAD) * 180 / Math.PI

			' Head angle = acos(sin(ALFA_RAD + ALFA_XY_RAD) / cos(ALFA_VM)); e.g. a 30° sum with
			' ALFA_VM_GRAD = 0 gives acos(0.5) = 60°. Math.Acos returns NaN when the ratio exceeds
			' 1, and the 90° case is set directly.
			If M03.Connection.VM.ALFA_VM_GRAD = 90 Then
				M03.Connection.VM.VMKopf.ParaWT.ALFA_Grad = 90
				M03.Connection.VM.VMSchaft.ParaWT.ALFA_Grad = 90
			Else
				M03.Connection.VM.VMKopf.ParaWT.ALFA_Grad = Math.Acos(Math.Sin(M03.Connection.ALFA_RAD + M03.Connection.ALFA_XY_RAD) / Math.Cos(M03.Connection.VM.ALFA_VM_GRAD / 180 * Math.PI)) * 180 / Math.PI
				M03.Connection.VM.VMSchaft.ParaWT.ALFA_Grad = Math.Acos(Math.Sin(M03.Connection.ALFA_XY_RAD) / Math.Cos(M03.Connection.VM.ALFA_VM_GRAD / 180 * Math.PI)) * 180 / Math.PI
			End If

		End If
	End Sub
	''' <summary>
	''' Looks up characteristic strengths by strength-class index and member thickness, and k_mod by
	''' material, service class and load duration, for each member.
	''' </summary>
	Sub MaterialparameterM03(ByRef M03 As Statik_M03)

		M03.Connection.Holz1.MatProp.charWerte = get_charFestigkeiten(M03.Connection.Holz1.MatProp.FKL.Index, M03.Connection.Holz1.t)
		M03.Connection.Holz1.MatProp.k_mod = get_kMod(M03.Connection.Holz1.MatProp.Material.Index, M03.NKL, M03.LED)

		' Holz3 is copied from Holz1 after Holz1's values are set, so this line must stay after
		' those lookups.
		M03.Connection.Holz3 = M03.Connection.Holz1

		M03.Connection.Holz2.MatProp.charWerte = get_charFestigkeiten(M03.Connection.Holz2.MatProp.FKL.Index, M03.Connection.Holz2.t)
		M03.Connection.Holz2.MatProp.k_mod = get_kMod(M03.Connection.Holz2.MatProp.Material.Index, M03.NKL, M03.LED)

		' The reinforcement is only evaluated when its strength-class index is not -1.
		If M03.Connection.Verstaerkung.MatProp.FKL.Index <> -1 Then
			M03.Connection.Verstaerkung.MatProp.charWerte = get_charFestigkeiten(M03.Connection.Verstaerkung.MatProp.FKL.Index, M03.Connection.Verstaerkung.t)
			M03.Connection.Verstaerkung.MatProp.k_mod = get_kMod(M03.Connection.Verstaerkung.MatProp.Material.Index, M03.NKL, M03.LED)
		End If

		' Combined k_mod is the geometric mean of both members, e.g. 0.8 and 0.6 give sqrt(0.48) ≈
		' 0.693.
		M03.Connection.kModGes = Math.Sqrt(M03.Connection.Holz1.MatProp.k_mod * M03.Connection.Holz2.MatProp.k_mod)
		' Fixed factor 1.3; the group-5 axial cap further down divides by the same 1.3 directly.
		M03.Connection.g_M = 1.3

	End Sub
	''' <summary>
	''' Core check for one fastener: returns True only if the connection carries V_d and N_d. On the
	''' way it leaves spacings, effective lengths and resistances in M03.
	''' </summary>
	Function Nachweis_M03_SCHRAUBEN(ByRef M03 As Statik_M03, ByRef CurVM As PrivateVM_Parameter) As Boolean

		' Installs the fastener in the connection and passes the thread lengths b and bKopf to the
		' tip and head segments.
		M03.Connection.VM.MainParas = CurVM
		M03.Connection.VM.VMSpitze.LGewi = CurVM.b
		M03.Connection.VM.VMKopf.LGewi = CurVM.bKopf

		M03.Connection.VM.VM_Grp = M03.Connection.VM.MainParas.VM_Grp

		' A zero M_yk means the value is derived by get_M_yk, and then M_yd = M_yk / 1.1 (e.g. 10
		' gives 9.09); a nonzero M_yk keeps the fastener's own M_yd.
		If M03.Connection.VM.MainParas.M_yk = 0 Then
			get_M_yk(M03.Connection.VM)

			M03.Connection.VM.MainParas.M_yd = M03.Connection.VM.MainParas.M_yk / 1.1
		End If

		Dim MitStahl As Boolean
		' Any connection type containing "S" (SH, HSH, SHS) counts as having steel; the flag goes
		' to every spacing lookup.
		If InStr(M03.Connection.V_Typ, "S") = 0 Then
			MitStahl = False
		Else
			MitStahl = True
		End If

		' Spacings depend on the fastener group; fastener ID, member thickness and material index
		' choose between variants.
		Select Case M03.Connection.VM.VM_Grp
			Case 4
				M03.aVM_H1 = get_NagelAbstaendeDIN1052(M03.Connection.Holz1.KF_Winkel, M03.Connection.Holz1.MatProp.charWerte.ROH, M03.Connection.Holz1.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, M03.Connection.VM.Vorgebohrt, MitStahl)
				M03.aVM_H2 = get_NagelAbstaendeDIN1052(M03.Connection.Holz2.KF_Winkel, M03.Connection.Holz2.MatProp.charWerte.ROH, M03.Connection.Holz2.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, M03.Connection.VM.Vorgebohrt, MitStahl)

				' aVM_V is only assigned when a reinforcement or intermediate layer exists;
				' otherwise it keeps its earlier value.
				If M03.Connection.VerstaerkungVorh Or M03.Connection.ZwischenSchichtVorh Then
					M03.aVM_V = get_NagelAbstaendeDIN1052(M03.Connection.Verstaerkung.KF_Winkel, M03.Connection.Verstaerkung.MatProp.charWerte.ROH, M03.Connection.Verstaerkung.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, M03.Connection.VM.Vorgebohrt, MitStahl)
				End If

			Case 5
				Select Case M03.Connection.VM.MainParas.VM_ID
					' Fastener 472 is always treated as not predrilled, whatever the connection
					' says.
					Case 472
						M03.aVM_H1 = get_NagelAbstaendeDIN1052(M03.Connection.Holz1.KF_Winkel, M03.Connection.Holz1.MatProp.charWerte.ROH, M03.Connection.Holz1.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, False, MitStahl)
						M03.aVM_H2 = get_NagelAbstaendeDIN1052(M03.Connection.Holz2.KF_Winkel, M03.Connection.Holz2.MatProp.charWerte.ROH, M03.Connection.Holz2.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, False, MitStahl)
						If M03.Connection.VerstaerkungVorh Or M03.Connection.ZwischenSchichtVorh Then
							M03.aVM_V = get_NagelAbstaendeDIN1052(M03.Connection.Verstaerkung.KF_Winkel, M03.Connection.Verstaerkung.MatProp.charWerte.ROH, M03.Connection.Verstaerkung.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, False, MitStahl)
						End If
					' Fastener 514 uses the connection's predrill flag; for d_1 ≥ 0.8 a1c and a1t
					' are raised to at least 15·d_1 (d_1 = 1.0 gives 15). No reinforcement spacing
					' is set here.
					Case 514
						M03.aVM_H1 = get_NagelAbstaendeDIN1052(M03.Connection.Holz1.KF_Winkel, M03.Connection.Holz1.MatProp.charWerte.ROH, M03.Connection.Holz1.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, M03.Connection.VM.Vorgebohrt, MitStahl)
						If M03.Connection.VM.MainParas.d_1 >= 0.8 Then
							M03.aVM_H1.a1c = Math.Max(M03.aVM_H1.a1c, 15 * M03.Connection.VM.MainParas.d_1)
							M03.aVM_H1.a1t = Math.Max(M03.aVM_H1.a1t, 15 * M03.Connection.VM.MainParas.d_1)
						End If
						M03.aVM_H2 = get_NagelAbstaendeDIN1052(M03.Connection.Holz2.KF_Winkel, M03.Connection.Holz2.MatProp.charWerte.ROH, M03.Connection.Holz2.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, M03.Connection.VM.Vorgebohrt, MitStahl)
						If M03.Connection.VM.MainParas.d_1 >= 0.8 Then
							M03.aVM_H2.a1c = Math.Max(M03.aVM_H2.a1c, 15 * M03.Connection.VM.MainParas.d_1)
							M03.aVM_H2.a1t = Math.Max(M03.aVM_H2.a1t, 15 * M03.Connection.VM.MainParas.d_1)
						End If
					' Fasteners 614 and 695 decide predrilling by thickness: t < 5·d_1 means not
					' predrilled plus the 15·d_1 floor; e.g. d_1 = 0.8, t = 3.5 < 4 takes that
					' branch.
					Case 614
						If M03.Connection.Holz1.t < 5 * M03.Connection.VM.MainParas.d_1 Then
							M03.aVM_H1 = get_NagelAbstaendeDIN1052(M03.Connection.Holz1.KF_Winkel, M03.Connection.Holz1.MatProp.charWerte.ROH, M03.Connection.Holz1.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, False, MitStahl)
							If M03.Connection.VM.MainParas.d_1 >= 0.8 Then
								M03.aVM_H1.a1c = Math.Max(M03.aVM_H1.a1c, 15 * M03.Connection.VM.MainParas.d_1)
								M03.aVM_H1.a1t = Math.Max(M03.aVM_H1.a1t, 15 * M03.Connection.VM.MainParas.d_1)
							End If
						Else
							M03.aVM_H1 = get_NagelAbstaendeDIN1052(M03.Connection.Holz1.KF_Winkel, M03.Connection.Holz1.MatProp.charWerte.ROH, M03.Connection.Holz1.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, True, MitStahl)
						End If

						If M03.Connection.Holz2.t < 5 * M03.Connection.VM.MainParas.d_1 Then
							M03.aVM_H2 = get_NagelAbstaendeDIN1052(M03.Connection.Holz2.KF_Winkel, M03.Connection.Holz2.MatProp.charWerte.ROH, M03.Connection.Holz2.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, False, MitStahl)
							If M03.Connection.VM.MainParas.d_1 >= 0.8 Then
								M03.aVM_H2.a1c = Math.Max(M03.aVM_H2.a1c, 15 * M03.Connection.VM.MainParas.d_1)
								M03.aVM_H2.a1t = Math.Max(M03.aVM_H2.a1t, 15 * M03.Connection.VM.MainParas.d_1)
							End If
						Else
							M03.aVM_H2 = get_NagelAbstaendeDIN1052(M03.Connection.Holz2.KF_Winkel, M03.Connection.Holz2.MatProp.charWerte.ROH, M03.Connection.Holz2.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, True, MitStahl)
						End If

					Case 695
						If M03.Connection.Holz1.t < 5 * M03.Connection.VM.MainParas.d_1 Then
							M03.aVM_H1 = get_NagelAbstaendeDIN1052(M03.Connection.Holz1.KF_Winkel, M03.Connection.Holz1.MatProp.charWerte.ROH, M03.Connection.Holz1.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, False, MitStahl)
							If M03.Connection.VM.MainParas.d_1 >= 0.8 Then
								M03.aVM_H1.a1c = Math.Max(M03.aVM_H1.a1c, 15 * M03.Connection.VM.MainParas.d_1)
								M03.aVM_H1.a1t = Math.Max(M03.aVM_H1.a1t, 15 * M03.Connection.VM.MainParas.d_1)
							End If
						Else
							M03.aVM_H1 = get_NagelAbstaendeDIN1052(M03.Connection.Holz1.KF_Winkel, M03.Connection.Holz1.MatProp.charWerte.ROH, M03.Connection.Holz1.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, True, MitStahl)
						End If

						If M03.Connection.Holz2.t < 5 * M03.Connection.VM.MainParas.d_1 Then
							M03.aVM_H2 = get_NagelAbstaendeDIN1052(M03.Connection.Holz2.KF_Winkel, M03.Connection.Holz2.MatProp.charWerte.ROH, M03.Connection.Holz2.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, False, MitStahl)
							If M03.Connection.VM.MainParas.d_1 >= 0.8 Then
								M03.aVM_H2.a1c = Math.Max(M03.aVM_H2.a1c, 15 * M03.Connection.VM.MainParas.d_1)
								M03.aVM_H2.a1t = Math.Max(M03.aVM_H2.a1t, 15 * M03.Connection.VM.MainParas.d_1)
							End If
						Else
							M03.aVM_H2 = get_NagelAbstaendeDIN1052(M03.Connection.Holz2.KF_Winkel, M03.Connection.Holz2.MatProp.charWerte.ROH, M03.Connection.Holz2.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, True, MitStahl)
						End If
					' All other group-5 fasteners use the connection's predrill flag without the
					' 15·d_1 floor.
					Case Else
						M03.aVM_H1 = get_NagelAbstaendeDIN1052(M03.Connection.Holz1.KF_Winkel, M03.Connection.Holz1.MatProp.charWerte.ROH, M03.Connection.Holz1.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, M03.Connection.VM.Vorgebohrt, MitStahl)
						M03.aVM_H2 = get_NagelAbstaendeDIN1052(M03.Connection.Holz2.KF_Winkel, M03.Connection.Holz2.MatProp.charWerte.ROH, M03.Connection.Holz2.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, M03.Connection.VM.Vorgebohrt, MitStahl)
				End Select

			' Group 6 with d_k above 10·d_1 uses the general spacing routine for every member;
			' otherwise the material index chooses it.
			Case 6
				If M03.Connection.VM.MainParas.d_k > 10 * M03.Connection.VM.MainParas.d_1 Then
					M03.aVM_H1 = get_NagelAbstaendeDIN1052(M03.Connection.Holz1.KF_Winkel, M03.Connection.Holz1.MatProp.charWerte.ROH, M03.Connection.Holz1.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, M03.Connection.VM.Vorgebohrt, MitStahl)
					M03.aVM_H2 = get_NagelAbstaendeDIN1052(M03.Connection.Holz2.KF_Winkel, M03.Connection.Holz2.MatProp.charWerte.ROH, M03.Connection.Holz2.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, M03.Connection.VM.Vorgebohrt, MitStahl)
					If M03.Connection.VerstaerkungVorh Or M03.Connection.ZwischenSchichtVorh Then
						M03.aVM_V = get_NagelAbstaendeDIN1052(M03.Connection.Verstaerkung.KF_Winkel, M03.Connection.Verstaerkung.MatProp.charWerte.ROH, M03.Connection.Verstaerkung.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, M03.Connection.VM.Vorgebohrt, MitStahl)
					End If
				Else
					' The listed material indices use the general spacing routine; every other
					' material uses the group-6 routine with the member's BETA angle and the
					' Klammer30Gedreht flag.
					Select Case M03.Connection.Holz1.MatProp.Material.Index
						Case 5, 7, 9, 11, 14, 20, 21, 22
							M03.aVM_H1 = get_NagelAbstaendeDIN1052(M03.Connection.Holz1.KF_Winkel, M03.Connection.Holz1.MatProp.charWerte.ROH, M03.Connection.Holz1.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, M03.Connection.VM.Vorgebohrt, MitStahl)
						Case Else
							M03.aVM_H1 = get_KlammerAbstaendeDIN1052(M03.Connection.Holz1.KF_Winkel, M03.Connection.BETA_H1, M03.Connection.Holz1.MatProp.Material.Index, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.Klammer30Gedreht)
					End Select

					Select Case M03.Connection.Holz2.MatProp.Material.Index
						Case 5, 7, 9, 11, 14, 20, 21, 22
							M03.aVM_H2 = get_NagelAbstaendeDIN1052(M03.Connection.Holz2.KF_Winkel, M03.Connection.Holz2.MatProp.charWerte.ROH, M03.Connection.Holz2.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, M03.Connection.VM.Vorgebohrt, MitStahl)
						Case Else
							M03.aVM_H2 = get_KlammerAbstaendeDIN1052(M03.Connection.Holz2.KF_Winkel, M03.Connection.BETA_H2, M03.Connection.Holz2.MatProp.Material.Index, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.Klammer30Gedreht)
					End Select

					If M03.Connection.VerstaerkungVorh Or M03.Connection.ZwischenSchichtVorh Then
						Select Case M03.Connection.Verstaerkung.MatProp.Material.Index
							Case 5, 7, 9, 11, 14, 20, 21, 22
								M03.aVM_V = get_NagelAbstaendeDIN1052(M03.Connection.Verstaerkung.KF_Winkel, M03.Connection.Verstaerkung.MatProp.charWerte.ROH, M03.Connection.Verstaerkung.MatProp.Material.Index, M03.Connection.VM.MainParas.VM_Grp, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.MainParas.d_k, M03.Connection.VM.Vorgebohrt, MitStahl)
							Case Else
								' The reinforcement's group-6 spacing is computed with BETA_H2.
								M03.aVM_V = get_KlammerAbstaendeDIN1052(M03.Connection.Verstaerkung.KF_Winkel, M03.Connection.BETA_H2, M03.Connection.Verstaerkung.MatProp.Material.Index, M03.Connection.VM.MainParas.d_1, M03.Connection.VM.Klammer30Gedreht)
						End Select
					End If
				End If
		End Select


		' Effective lengths are computed after the spacings and before the length check; the
		' group-6 branch later reads VMSpitze.L_ef.
		get_EffektiveVMLaengenInScherverbindung(M03.Connection)

		' With Holz1 material 14 or 22, a fastener whose NKL third character is "0" and whose
		' Beschichtung is below 35 fails at once, without resetting R_d.
		If M03.Connection.Holz1.MatProp.Material.Index = 14 Or M03.Connection.Holz1.MatProp.Material.Index = 22 Then
			If Mid(CurVM.NKL, 3, 1) = "0" And CurVM.Beschichtung < 35 Then
				Return False
			End If
		End If

		' Splitting risk, or a fastener length l_s outside [min_l, max_l], fails the check with
		' R_d zeroed; R_axd keeps whatever value it had.
		If ScherVerbindungSpaltgefaehrdet(M03.Connection, M03.aVM_H1.a2c, M03.aVM_H1.a2t, M03.aVM_H2.a2c, M03.aVM_H2.a2t) Or M03.Connection.VM.MainParas.l_s < M03.Connection.min_l Or M03.Connection.VM.MainParas.l_s > M03.Connection.max_l Then
			M03.Connection.R_ges.R_d = 0
			Return False
		End If

		' All three segments get BETA = 90° before the connection-type setup.
		M03.Connection.VM.VMKopf.ParaWT.BETA_Grad = 90
		M03.Connection.VM.VMSchaft.ParaWT.BETA_Grad = 90
		M03.Connection.VM.VMSpitze.ParaWT.BETA_Grad = 90

		' Each segment (head, shank, tip) gets the material of the layer it sits in. MatID 1000
		' with zero density and k_mod marks the steel position of the type string; MatID 0 marks
		' an unused shank. E.g. "SHS" gives steel head and tip with a Holz1 shank.
		Select Case M03.Connection.V_Typ
			Case "HH"
				M03.Connection.VM.VMSchaft.MatID = 0
				M03.Connection.VM.VMSchaft.ROH_Mat = 0
				M03.Connection.VM.VMSchaft.k_mod = 0
				M03.Connection.VM.VMSchaft.ParaWT.ALFA_Grad = 0

				' von1zu2 decides which member holds the head; the other member holds the tip.
				If M03.Connection.VM.von1zu2 Then
					M03.Connection.VM.VMKopf.MatID = M03.Connection.Holz1.MatProp.Material.Index
					M03.Connection.VM.VMKopf.ROH_Mat = M03.Connection.Holz1.MatProp.charWerte.ROH
					M03.Connection.VM.VMKopf.k_mod = M03.Connection.Holz1.MatProp.k_mod
					M03.Connection.VM.VMKopf.ParaWT.ALFA_Grad = M03.Connection.Holz1.KF_Winkel * 180 / Math.PI
					M03.Connection.VM.VMSpitze.MatID = M03.Connection.Holz2.MatProp.Material.Index
					M03.Connection.VM.VMSpitze.ROH_Mat = M03.Connection.Holz2.MatProp.charWerte.ROH
					M03.Connection.VM.VMSpitze.k_mod = M03.Connection.Holz2.MatProp.k_mod
					M03.Connection.VM.VMSpitze.ParaWT.ALFA_Grad = M03.Connection.Holz2.KF_Winkel * 180 / Math.PI
				Else
					M03.Connection.VM.VMKopf.MatID = M03.Connection.Holz2.MatProp.Material.Index
					M03.Connection.VM.VMKopf.ROH_Mat = M03.Connection.Holz2.MatProp.charWerte.ROH
					M03.Connection.VM.VMKopf.k_mod = M03.Connection.Holz2.MatProp.k_mod
					M03.Connection.VM.VMKopf.ParaWT.ALFA_Grad = M03.Connection.Holz2.KF_Winkel * 180 / Math.PI
					M03.Connection.VM.VMSpitze.MatID = M03.Connection.Holz1.MatProp.Material.Index
					M03.Connection.VM.VMSpitze.ROH_Mat = M03.Connection.Holz1.MatProp.charWerte.ROH
					M03.Connection.VM.VMSpitze.k_mod = M03.Connection.Holz1.MatProp.k_mod
					M03.Connection.VM.VMSpitze.ParaWT.ALFA_Grad = M03.Connection.Holz1.KF_Winkel * 180 / Math.PI

				End If
			Case "SH"
				M03.Connection.VM.VMKopf.MatID = 1000
				M03.Connection.VM.VMKopf.ROH_Mat = 0
				M03.Connection.VM.VMKopf.k_mod = 0
				M03.Connection.VM.VMKopf.ParaWT.ALFA_Grad = 0

				M03.Connection.VM.VMSchaft.MatID = 0
				M03.Connection.VM.VMSchaft.ROH_Mat = 0
				M03.Connection.VM.VMSchaft.k_mod = 0
				M03.Connection.VM.VMSchaft.ParaWT.ALFA_Grad = 0

				M03.Connection.VM.VMSpitze.MatID = M03.Connection.Holz1.MatProp.Material.Index
				M03.Connection.VM.VMSpitze.ROH_Mat = M03.Connection.Holz1.MatProp.charWerte.ROH
				M03.Connection.VM.VMSpitze.k_mod = M03.Connection.Holz1.MatProp.k_mod
				M03.Connection.VM.VMSpitze.ParaWT.ALFA_Grad = M03.Connection.Holz1.KF_Winkel * 180 / Math.PI

			' In HHH, head and tip both sit in Holz1 and the shank in Holz2.
			Case "HHH"
				M03.Connection.VM.VMKopf.MatID = M03.Connection.Holz1.MatProp.Material.Index
				M03.Connection.VM.VMKopf.ROH_Mat = M03.Connection.Holz1.MatProp.charWerte.ROH
				M03.Connection.VM.VMKopf.k_mod = M03.Connection.Holz1.MatProp.k_mod
				M03.Connection.VM.VMKopf.ParaWT.ALFA_Grad = M03.Connection.Holz1.KF_Winkel * 180 / Math.PI

				M03.Connection.VM.VMSchaft.MatID = M03.Connection.Holz2.MatProp.Material.Index
				M03.Connection.VM.VMSchaft.ROH_Mat = M03.Connection.Holz2.MatProp.charWerte.ROH
				M03.Connection.VM.VMSchaft.k_mod = M03.Connection.Holz2.MatProp.k_mod
				M03.Connection.VM.VMSchaft.ParaWT.ALFA_Grad = M03.Connection.Holz2.KF_Winkel * 180 / Math.PI

				M03.Connection.VM.VMSpitze.MatID = M03.Connection.Holz1.MatProp.Material.Index
				M03.Connection.VM.VMSpitze.ROH_Mat = M03.Connection.Holz1.MatProp.charWerte.ROH
				M03.Connection.VM.VMSpitze.k_mod = M03.Connection.Holz1.MatProp.k_mod
				M03.Connection.VM.VMSpitze.ParaWT.ALFA_Grad = M03.Connection.Holz1.KF_Winkel * 180 / Math.PI

			' In HSH, head and tip sit in Holz1 and the shank is the steel layer.
			Case "HSH"
				M03.Connection.VM.VMKopf.MatID = M03.Connection.Holz1.MatProp.Material.Index
				M03.Connection.VM.VMKopf.ROH_Mat = M03.Connection.Holz1.MatProp.charWerte.ROH
				M03.Connection.VM.VMKopf.k_mod = M03.Connection.Holz1.MatProp.k_mod
				M03.Connection.VM.VMKopf.ParaWT.ALFA_Grad = M03.Connection.Holz1.KF_Winkel * 180 / Math.PI

				M03.Connection.VM.VMSchaft.MatID = 1000
				M03.Connection.VM.VMSchaft.ROH_Mat = 0
				M03.Connection.VM.VMSchaft.k_mod = 0
				M03.Connection.VM.VMSchaft.ParaWT.ALFA_Grad = 0

				M03.Connection.VM.VMSpitze.MatID = M03.Connection.Holz1.MatProp.Material.Index
				M03.Connection.VM.VMSpitze.ROH_Mat = M03.Connection.Holz1.MatProp.charWerte.ROH
				M03.Connection.VM.VMSpitze.k_mod = M03.Connection.Holz1.MatProp.k_mod
				M03.Connection.VM.VMSpitze.ParaWT.ALFA_Grad = M03.Connection.Holz1.KF_Winkel * 180 / Math.PI

			Case "SHS"
				M03.Connection.VM.VMKopf.MatID = 1000
				M03.Connection.VM.VMKopf.ROH_Mat = 0
				M03.Connection.VM.VMKopf.k_mod = 0
				M03.Connection.VM.VMKopf.ParaWT.ALFA_Grad = 0

				M03.Connection.VM.VMSchaft.MatID = M03.Connection.Holz1.MatProp.Material.Index
				M03.Connection.VM.VMSchaft.ROH_Mat = M03.Connection.Holz1.MatProp.charWerte.ROH
				M03.Connection.VM.VMSchaft.k_mod = M03.Connection.Holz1.MatProp.k_mod
				M03.Connection.VM.VMSchaft.ParaWT.ALFA_Grad = M03.Connection.Holz1.KF_Winkel * 180 / Math.PI

				M03.Connection.VM.VMSpitze.MatID = 1000
				M03.Connection.VM.VMSpitze.ROH_Mat = 0
				M03.Connection.VM.VMSpitze.k_mod = 0
				M03.Connection.VM.VMSpitze.ParaWT.ALFA_Grad = 0
		End Select
		' Axial and lateral resistances and the interaction exponent are set per group; for any
		' other group Potenz keeps its previous value.
		Select Case M03.Connection.VM.MainParas.VM_Grp
			Case 4
				' Group 4 in material 14 or 22 must also pass check_VM18182_okay, called with
				' group number 4.
				If M03.Connection.Holz1.MatProp.Material.Index = 14 Or M03.Connection.Holz1.MatProp.Material.Index = 22 Then
					If Not Mod_Statik_DIN18182.check_VM18182_okay(4, CurVM.d_1, CurVM.d_k, CurVM.l_s, CurVM.b) Then Return False
				End If
				' Steel connections require Beschichtung of at least 50 unless the NKL third
				' character is not "0", a stricter limit than the 35 used above.
				If M03.Connection.V_Typ = "SH" Or M03.Connection.V_Typ = "SHS" Then
					If CurVM.Beschichtung < 50 And Mid(CurVM.NKL, 3, 1) = "0" Then Return False
				End If

				' Axial values are kept only when Val(TFKSchaft) > 1 or LED > 3; otherwise they
				' are zeroed both in MainParas and in the connection. Val returns 0 for a
				' non-numeric string.
				Mod_Statik_DIN1052_Abs12_8.get_R_ax_Nagel(M03.Connection.VM)

				If Val(M03.Connection.VM.MainParas.TFKSchaft) > 1 Or M03.LED > 3 Then
					M03.Connection.R_axk = M03.Connection.VM.MainParas.R_axk
					M03.Connection.R_axd = M03.Connection.VM.MainParas.R_axd
				Else
					M03.Connection.VM.MainParas.R_axk = 0
					M03.Connection.VM.MainParas.R_axd = 0
					M03.Connection.R_axk = 0
					M03.Connection.R_axd = 0
				End If


				get_BemessungswerteScherbeanspruchteVerbindung(M03.Connection)

				' Potenz is the exponent of the interaction check: 1 gives a linear sum and 2 a
				' quadratic one.
				If Val(M03.Connection.VM.MainParas.TFKSchaft) <= 1 Then
					M03.Connection.Potenz = 1
				Else
					M03.Connection.Potenz = 2
				End If

			Case 5
				' Group 5 always takes the axial values from get_R_ax_Schraube and always uses the
				' quadratic interaction.
				get_R_ax_Schraube(M03.Connection.VM)
				M03.Connection.R_axk = M03.Connection.VM.MainParas.R_axk
				M03.Connection.R_axd = M03.Connection.VM.MainParas.R_axd
				Dim RaxZus As Single

				' For fastener 472 in HH with an HWS Holz1 and 1.5·d_1 ≤ t ≤ 2.5·d_1, R_axk is
				' capped at 7·d_1·(t − d_1)·0.1; e.g. d_1 = 0.8, t = 1.6 gives 0.448, and with
				' k_mod 0.8, R_axd = 0.8·0.448/1.3 ≈ 0.276.
				If M03.Connection.VM.MainParas.VM_ID = 472 And M03.Connection.V_Typ = "HH" Then
					If M03.Connection.Holz1.MatProp.Material.HWS Then
						If 1.5 * M03.Connection.VM.MainParas.d_1 <= M03.Connection.Holz1.t And M03.Connection.Holz1.t <= 2.5 * M03.Connection.VM.MainParas.d_1 Then
							RaxZus = 7 * M03.Connection.VM.MainParas.d_1 * (M03.Connection.Holz1.t - M03.Connection.VM.MainParas.d_1) * 100 / 1000
							If RaxZus < M03.Connection.R_axk Then
								M03.Connection.R_axk = RaxZus
								M03.Connection.R_axd = M03.Connection.Holz1.MatProp.k_mod * RaxZus / 1.3
							End If
						End If
					End If

				End If


				get_BemessungswerteScherbeanspruchteVerbindung(M03.Connection)
				M03.Connection.Potenz = 2

			' Group 6 repeats the check_VM18182_okay and coating checks with group number 6.
			Case 6
				If M03.Connection.Holz1.MatProp.Material.Index = 14 Or M03.Connection.Holz1.MatProp.Material.Index = 22 Then
					If Not Mod_Statik_DIN18182.check_VM18182_okay(6, CurVM.d_1, CurVM.d_k, CurVM.l_s, CurVM.b) Then Return False
				End If

				If M03.Connection.V_Typ = "SH" Or M03.Connection.V_Typ = "SHS" Then
					If CurVM.Beschichtung < 50 And Mid(CurVM.NKL, 3, 1) = "0" Then Return False
				End If

				' With no preset R_axd_DEF, or LED above 3, the axial values are computed. LED ≥ 4
				' doubles them in the connection only, while MainParas keeps the single value; a
				' rotated fastener with a larger preset uses the preset with R_axk = 0.
				If M03.Connection.VM.MainParas.R_axd_DEF = 0 Or M03.LED > 3 Then
					get_R_ax_Klammer(M03.Connection.VM)
					If M03.LED >= 4 Then
						M03.Connection.R_axk = 2 * M03.Connection.VM.MainParas.R_axk
						M03.Connection.R_axd = 2 * M03.Connection.VM.MainParas.R_axd
						If M03.Connection.R_axd <> 0 And M03.Connection.VM.MainParas.R_axd_DEF > M03.Connection.R_axd And M03.Connection.VM.Klammer30Gedreht Then
							M03.Connection.R_axk = 0
							M03.Connection.R_axd = M03.Connection.VM.MainParas.R_axd_DEF
						End If
					Else
						M03.Connection.R_axk = 0
						M03.Connection.R_axd = 0

						M03.Connection.VM.MainParas.R_axk = 0
						M03.Connection.VM.MainParas.R_axd = 0
					End If
				Else
					M03.Connection.R_axk = 0
					M03.Connection.VM.MainParas.R_axk = 0

					If M03.Connection.VM.VMSpitze.L_ef < 12 * M03.Connection.VM.MainParas.d_1 Or Not M03.Connection.VM.Klammer30Gedreht Or M03.Connection.Holz1.MatProp.Material.Index = 14 Or M03.Connection.Holz1.MatProp.Material.Index = 22 Then
						M03.Connection.R_axd = 0
						M03.Connection.VM.MainParas.R_axd = 0
					Else
						M03.Connection.R_axd = M03.Connection.VM.MainParas.R_axd_DEF
						M03.Connection.VM.MainParas.R_axd = M03.Connection.VM.MainParas.R_axd_DEF / 2
					End If
				End If

				' The tip segment gets the connection's axial value before the lateral design
				' values are computed.
				M03.Connection.VM.VMSpitze.R_axd = M03.Connection.R_axd

				get_BemessungswerteScherbeanspruchteVerbindung(M03.Connection)

				M03.Connection.Potenz = 1

		End Select

		' Fails when either resistance is below its load, the interaction sum exceeds 1, or both
		' resistances are zero. E.g. ratios 0.6 and 0.7 give 0.85 with Potenz 2 (pass) but 1.3
		' with Potenz 1 (fail). A 0/0 ratio is NaN and NaN > 1 is False, so N_d = 0 with R_axd = 0
		' does not fail the sum.
		If M03.Connection.R_ges.R_d < M03.V_d Or M03.Connection.R_axd < M03.N_d Or (M03.V_d / M03.Connection.R_ges.R_d) ^ M03.Connection.Potenz + (M03.N_d / M03.Connection.R_axd) ^ M03.Connection.Potenz > 1 Or (M03.Connection.R_ges.R_d = 0 And M03.Connection.R_axd = 0) Then

			Return False
		End If

		Return True

	End Function
	''' <summary>
	''' Returns whether the member is thick enough for the fastener. Groups 4 and 6 and unlisted
	''' group-5 type strings leave the minimum at 0; for listed group-5 types an unlisted material
	''' index fails at once.
	''' </summary>
	Function check_RandbdingungenSchraubeOK(ByVal CurHolz As StatikParameterHolz, ByVal CurVM As PrivateVM_Parameter) As Boolean
		' MinWert starts at 0, so Math.Max(MinWert, 3) simply yields 3.
		Dim MinWert As Single

		Select Case CurVM.VM_Grp
			Case 4, 6
				Select Case CurHolz.MatProp.Material.Index
					Case 0, 1, 2, 3, 12, 13
					Case 5, 21
					Case 7, 11, 20
					Case 9
					Case 14, 4, 6, 8, 10, 15, 16, 17, 18, 19, 22
				End Select

			Case 5
				Select Case CurVM.VM_Typ
					Case "DoTec/MZS plus"
						Select Case CurHolz.MatProp.Material.Index
							Case 0, 1, 2, 3, 6, 12, 13
								' These are exact comparisons with Single literals, so a d_1 not
								' equal to one of the listed values leaves MinWert at 0 in this
								' material branch.
								If CurVM.d_1 = 0.8F Then MinWert = Math.Max(MinWert, 3)
								If CurVM.d_1 = 1 Then MinWert = Math.Max(MinWert, 4)
							Case 5, 9, 10, 21
								MinWert = 1.2 * CurVM.d_1
							Case 7, 8, 11, 20
								' Minimum is 1.2·d_1 but not below 0.8; e.g. d_1 = 0.6 gives
								' max(0.72, 0.8) = 0.8, so t = 0.7 fails.
								MinWert = AllgemeineRoutinen.AllgemeineRoutinenClass.Max(1.2 * CurVM.d_1, 0.8)
							Case Else
								Return False
						End Select
					Case "DoTec", "DoTec/MZS", "DoTec/R", "Drilltec BS (gelb)", "Drilltec BS (zink)", "Drilltec BS ES", "Drilltec BS Z ES"
						Select Case CurHolz.MatProp.Material.Index
							Case 0, 1, 2, 3, 4, 6, 12, 13, 15
								If CurVM.d_1 = 0.8F Then MinWert = Math.Max(MinWert, 3)
								If CurVM.d_1 = 1 Then MinWert = Math.Max(MinWert, 4)
								If CurVM.d_1 = 1.2F Then MinWert = Math.Max(MinWert, 8)
							Case 7, 8, 11, 20
								MinWert = AllgemeineRoutinen.AllgemeineRoutinenClass.Max(1.2 * CurVM.d_1, 0.8)
							Case 5, 9, 10, 21
								MinWert = AllgemeineRoutinen.AllgemeineRoutinenClass.Max(1.2 * CurVM.d_1, 0.6)
							Case Else
								Return False
						End Select
					Case "ASSY VG"
						Select Case CurHolz.MatProp.Material.Index
							Case 0, 1, 2, 3, 6, 12, 13
								If CurVM.d_1 = 0.8F Then MinWert = Math.Max(MinWert, 3)
								If CurVM.d_1 = 1 Then MinWert = Math.Max(MinWert, 4)
							Case 5, 9, 10, 21
								MinWert = 1.2 * CurVM.d_1
							Case 7, 8, 11, 20
								MinWert = AllgemeineRoutinen.AllgemeineRoutinenClass.Max(1.2 * CurVM.d_1, 0.8)
							Case Else
								Return False
						End Select
					Case "ASSY 3.0", "ASSY 3.0 SK", "ASSY 3.0 Kombi"
						Select Case CurHolz.MatProp.Material.Index
							Case 0, 1, 2, 3, 4, 6, 12, 13, 15
								If CurVM.d_1 = 0.8F Then MinWert = Math.Max(MinWert, 3)
								If CurVM.d_1 = 1 Then MinWert = Math.Max(MinWert, 4)
								If CurVM.d_1 = 1.2F Then MinWert = Math.Max(MinWert, 8)
							Case 7, 8, 11, 20
								MinWert = AllgemeineRoutinen.AllgemeineRoutinenClass.Max(1.2 * CurVM.d_1, 0.8)
							Case 5, 9, 10, 21
								MinWert = AllgemeineRoutinen.AllgemeineRoutinenClass.Max(1.2 * CurVM.d_1, 0.6)
							Case Else
								Return False
						End Select
					Case "WT-T"
						Select Case CurHolz.MatProp.Material.Index
							Case 0, 1, 2, 3, 6, 12, 13
								If CurVM.d_1 = 0.65F Then MinWert = Math.Max(MinWert, 3)
								If CurVM.d_1 = 0.82F Then MinWert = Math.Max(MinWert, 4)
								If CurVM.d_1 = 0.89F Then MinWert = Math.Max(MinWert, 4.5)
							Case 5, 7, 11, 20, 21
								' For these materials the minimum is 1.5·d_1 with no lower bound,
								' e.g. d_1 = 0.82 gives 1.23.
								MinWert = 1.5 * CurVM.d_1
							Case Else
								Return False
						End Select
				End Select
		End Select

		' A thickness equal to the minimum passes; only a strictly larger minimum fails.
		If MinWert > CurHolz.t Then
			Return False
		Else
			Return True
		End If

	End Function


End Module
