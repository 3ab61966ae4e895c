' Runs a check on a timber beam and on reinforcing screws, in three steps that must run in order.
' The first step reads material values and works out the design shear strength, a stress factor,
' the shear use ratio and a crosswise tension force, built from both the shear force and the
' moment. The second step sets limits for where the screws are placed and sets spacing factors,
' based on the type of the first entry in the shared list SrListe. The third step goes through
' every SrListe entry and works out effective lengths, how many screws fit across the width, and
' the smallest screw count that carries the force. It then marks the entry's tree node as passed
' or failed. All results go into one Statik_M09 value that is passed ByRef, and into the SrListe
' entries themselves.
Imports System.Math
Imports AllgemeineRoutinen
Imports Bemessungssoftware.Mod_Statik_DIN_AnhangF
Module Mod_StatikM09_Berechnung


    ''' <summary>
    ''' Holds the inputs, the results from the first step and the screw results together, so each
    ''' step can read what the earlier steps wrote.
    ''' </summary>
    Structure Statik_M09
        Dim Eingabe As Statik_M09_Eingabe
        Dim Einwirkung As Statik_M09_Einwirkung
        Dim SchraubenVerstaerkung As Statik_M09_SchraubenVerstaerkung
    End Structure

    Structure Statik_M09_Eingabe
        '-------Holzbalken Variablen----------
        Dim b As Single
        Dim h As Single
        Dim h_ro As Single
        Dim h_ru As Single
        Dim h_d As Single 'a+2*e
        Dim a As Single
        Dim L_V As Single
        Dim L_A As Single
        Dim RechteckForm As Boolean

        '-----Material ---------------

        Dim MatIndex As Integer
        Dim NKL As Integer
        Dim LED As Integer
        Dim MatName As String
        Dim MatFKL As String
        Dim NKL_Text As String
        Dim LED_Text As String

        '----Lasten----------------
        Dim V_d As Single
        Dim M_d As Single

        '-----Tabelle 1 Matrix----------
        Dim TabM1Grp As Integer
        '----Materialgruppen u.s.w.-------
        Dim MatGrpIndex As Integer

    End Structure

    ''' <summary>
    ''' Results of get_Statik_M09_Einwirkung; check_Statik_M09SchraubenVerstaerkung reads TauZUfd,
    ''' F_t90d, k_Mod and charWerte from here.
    ''' </summary>
    Structure Statik_M09_Einwirkung


        Dim l_t90 As Single
        Dim h_r As Single
        Dim h_Rest As Single
        Dim k_Mod As Single
        Dim g_M As Single
        Dim f_vd As Single

        Dim F_t90d As Single 'Einwirkung Vezugskraft
        Dim F_tVd As Single 'Querzug aus Querkaft am Endauflager
        Dim F_tMd As Single 'Querzug aus Moment(kippen) am Endauflager

        Dim kappa As Single
        Dim Tau As Single
        Dim TauZUfd As Single


        Dim charWerte As StatikCharakteristischeWerte

    End Structure


    Structure Statik_M09_SchraubenVerstaerkung
        Dim min_l_ad As Single
        Dim max_l_ad As Single

        Dim max_l As Single
        Dim min_l As Single

        Dim erf_lo_max As Single
        Dim erf_lo_min As Single


        Dim lSr_u As Double 'Abstand der Schraubenunterkante zum Zugbalken(unten)
        Dim lSr_o As Double 'Abstand der Schraubenoberkante zum Zugbalken(oben)
        Dim l_ef As Double
        Dim l_ef_u As Double
        Dim l_ef_o As Double

        Dim a_1c As Single
        Dim a_2 As Single
        Dim a_2c As Single

        Dim max_d As Single
        Dim sVMmax As Single 'notwendiger Abstand zum Querzugbalken
        Dim sVMmin As Single 'notwendiger Abstand zum Querzugbalken
    End Structure
    ''' <summary>
    ''' The order matters: the screw check needs TauZUfd and F_t90d from the first step, and the
    ''' l_ad limits and a_2/a_2c from the second.
    ''' </summary>
    Sub Nachweis_M09(ByRef M09 As Statik_M09)


        get_Statik_M09_Einwirkung(M09)
        get_Statik_M09_SchraubenVerstaerkung(M09)
        check_Statik_M09SchraubenVerstaerkung(M09)
    End Sub

    Sub get_Statik_M09_Einwirkung(ByRef M09 As Statik_M09)
        Dim Dh_o As Single
        Dim kappaOhneV As Single

        M09.Einwirkung.charWerte = get_charFestigkeiten(M09.Eingabe.MatIndex, M09.Eingabe.b)
        M09.Einwirkung.k_Mod = get_kMod(M09.Eingabe.MatGrpIndex, M09.Eingabe.NKL, M09.Eingabe.LED)
        M09.Einwirkung.g_M = 1.3
        ' Example: f_vk 4.0 with k_Mod 0.8 gives f_vd = 4.0*0.8/1.3 ≈ 2.46.
        M09.Einwirkung.f_vd = M09.Einwirkung.charWerte.f_vk * M09.Einwirkung.k_Mod / 1.3

        If M09.Eingabe.RechteckForm Then
            Dh_o = M09.Eingabe.h_d
            M09.Einwirkung.h_r = AllgemeineRoutinenClass.Min(M09.Eingabe.h_ro, M09.Eingabe.h_ru)
        Else

            ' For the non-rectangular case, only 70 % of h_d counts toward the reduced height, and
            ' h_r grows by 0.15*h_d. Example: h_d 20, h_ro 15, h_ru 25 give Dh_o 14 and h_r 15+3 =
            ' 18.
            Dh_o = 0.7 * M09.Eingabe.h_d
            M09.Einwirkung.h_r = AllgemeineRoutinenClass.Min(M09.Eingabe.h_ro, M09.Eingabe.h_ru) + 0.15 * M09.Eingabe.h_d
        End If

        M09.Einwirkung.h_Rest = M09.Eingabe.h - Dh_o

        ' a/h is clamped to the range [0.1, 1], and h_Rest/h is clamped below to [0.1, 0.4].
        kappaOhneV = M09.Eingabe.a / M09.Eingabe.h
        If kappaOhneV < 0.1 Then
            kappaOhneV = 0.1
        ElseIf kappaOhneV > 1 Then
            kappaOhneV = 1
        End If
        Dim kappah As Single = M09.Einwirkung.h_Rest / M09.Eingabe.h
        If kappah < 0.1 Then
            kappah = 0.1
        ElseIf kappah > 0.4 Then
            kappah = 0.4
        End If
        ' Example: a 20, h 60 gives 0.333. h_Rest 46 gives 0.767, which is clamped to 0.4. So
        ' kappa = 1.84*1.333*0.4^0.2 ≈ 2.04.
        M09.Einwirkung.kappa = 1.84 * (1 + kappaOhneV) * kappah ^ 0.2

        ' If b or h_Rest is zero, the Single division gives infinity or NaN instead of throwing an
        ' error. A TauZUfd above 1 later fails every screw entry.
        M09.Einwirkung.Tau = M09.Einwirkung.kappa * 1.5 * M09.Eingabe.V_d / (M09.Eingabe.b * M09.Einwirkung.h_Rest)
        M09.Einwirkung.TauZUfd = M09.Einwirkung.Tau / M09.Einwirkung.f_vd

        ' Example: V_d 50, Dh_o 14, h 60 give 50*14/240*(3-0.0544) ≈ 8.59.
        M09.Einwirkung.F_tVd = M09.Eingabe.V_d * Dh_o / (4 * M09.Eingabe.h) * (3 - (Dh_o / M09.Eingabe.h) ^ 2)
        ' M_d is multiplied by 100 before it is divided by h_r, so this step depends on h_r not
        ' being zero.
        M09.Einwirkung.F_tMd = 0.008 * M09.Eingabe.M_d * 100 / M09.Einwirkung.h_r
        M09.Einwirkung.F_t90d = M09.Einwirkung.F_tVd + M09.Einwirkung.F_tMd

    End Sub

    ''' <summary>
    ''' The l_ad limits use the same 0.15*h_d increase as h_r, so min_l_ad matches h_r from the
    ''' first step.
    ''' </summary>
    Sub get_Statik_M09_SchraubenVerstaerkung(ByRef M09 As Statik_M09)

        If M09.Eingabe.RechteckForm Then
            M09.SchraubenVerstaerkung.min_l_ad = AllgemeineRoutinenClass.Min(M09.Eingabe.h_ro, M09.Eingabe.h_ru)
            M09.SchraubenVerstaerkung.max_l_ad = AllgemeineRoutinenClass.Max(M09.Eingabe.h_ro, M09.Eingabe.h_ru)
        Else
            M09.SchraubenVerstaerkung.min_l_ad = AllgemeineRoutinenClass.Min(M09.Eingabe.h_ro, M09.Eingabe.h_ru) + 0.15 * M09.Eingabe.h_d
            M09.SchraubenVerstaerkung.max_l_ad = AllgemeineRoutinenClass.Max(M09.Eingabe.h_ro, M09.Eingabe.h_ru) + 0.15 * M09.Eingabe.h_d
        End If

        M09.SchraubenVerstaerkung.erf_lo_max = 0
        M09.SchraubenVerstaerkung.erf_lo_min = 0
        ' min_l is always 0 and max_l is the beam height h, so the length check later accepts any
        ' l_s from 0 to h.
        M09.SchraubenVerstaerkung.min_l = M09.SchraubenVerstaerkung.erf_lo_max
        M09.SchraubenVerstaerkung.max_l = M09.Eingabe.h

        ' Only the type of the first list entry decides the spacing factors for all entries. A
        ' type that matches neither case leaves a_1c, a_2 and a_2c as they already were.
        Select Case SrListe(0).VM_Typ
            Case "WT-T"
                M09.SchraubenVerstaerkung.a_1c = 5
                M09.SchraubenVerstaerkung.a_2 = 2.5
                M09.SchraubenVerstaerkung.a_2c = 3
            Case "ASSY VG"
                M09.SchraubenVerstaerkung.a_1c = 5
                M09.SchraubenVerstaerkung.a_2 = 2.5
                M09.SchraubenVerstaerkung.a_2c = 3
        End Select
    End Sub
    Sub check_Statik_M09SchraubenVerstaerkung(ByRef M09 As Statik_M09)
        Dim j As Integer
        Dim nReihen As Integer
        Dim bs As Double
        Dim R_ax_k As Double
        Dim ok As Boolean

        ' ok is reset for each entry, so one entry's result never carries over to the next.
        For SchraubenReihe As Integer = 0 To UBound(SrListe)
            ok = True '-------------Scherspannung überprüfen---------------

            j = SchraubenReihe
            ' A shear use ratio above 1 fails every entry without working out lengths or counts.
            If M09.Einwirkung.TauZUfd > 1 Then
                ok = False
            Else


                ' Example: max_l_ad 30, min_l_ad 18, l_s 40. Then sVMmax = 10 and sVMmin = max(0,
                ' -2) = 0. This gives lSr_o = min(20, 18) = 18 and lSr_u = 40 - max(20, 18) = 20.
                M09.SchraubenVerstaerkung.sVMmax = Max(0, M09.SchraubenVerstaerkung.max_l_ad - SrListe(j).l_s / 2)
                M09.SchraubenVerstaerkung.sVMmin = Max(0, M09.SchraubenVerstaerkung.min_l_ad - SrListe(j).l_s / 2)
                If M09.SchraubenVerstaerkung.sVMmin < 0 Then M09.SchraubenVerstaerkung.sVMmin = 0

                'abstand vom zugbalken oben
                M09.SchraubenVerstaerkung.lSr_o = Max(0, Min(M09.SchraubenVerstaerkung.max_l_ad - M09.SchraubenVerstaerkung.sVMmax, M09.SchraubenVerstaerkung.min_l_ad - M09.SchraubenVerstaerkung.sVMmin))
                'abstand vom zugbalken unten
                M09.SchraubenVerstaerkung.lSr_u = Max(0, SrListe(j).l_s - Max(M09.SchraubenVerstaerkung.max_l_ad - M09.SchraubenVerstaerkung.sVMmax, M09.SchraubenVerstaerkung.min_l_ad - M09.SchraubenVerstaerkung.sVMmin))

                ' Each side's length is capped by the entry's b (lower part) or bKopf (upper
                ' part), and the smaller of the two sides is used.
                M09.SchraubenVerstaerkung.l_ef_u = Min(M09.SchraubenVerstaerkung.lSr_u, SrListe(SchraubenReihe).b)
                M09.SchraubenVerstaerkung.l_ef_o = Min(M09.SchraubenVerstaerkung.lSr_o, SrListe(SchraubenReihe).bKopf)
                SrListe(j).l_ef = AllgemeineRoutinenClass.Min(M09.SchraubenVerstaerkung.l_ef_u, M09.SchraubenVerstaerkung.l_ef_o)
                ' Lengths below four times d_1 count as zero. Example: with d_1 0.8, any l_ef
                ' under 3.2 is set to 0.
                If SrListe(j).l_ef < 4 * SrListe(j).d_1 Then
                    SrListe(j).l_ef = 0
                End If


                    Select Case "MELLENIA"

                        Case "TORDETRO"
                            SrListe(j).f_1k = get_f_1k_Tordetro(SrListe(j).VM_Typ, M09.Einwirkung.charWerte.ROH)
                            SrListe(j).R_axk = SrListe(j).f_1k * SrListe(j).d_1 * SrListe(j).l_ef

                            get_R_ax_TORDETRO(SrListe(SchraubenReihe), SrListe(j).l_ef, 90, M09.Einwirkung.k_Mod, 1)
                            R_ax_k = SrListe(j).R_axk
                            bs = SrListe(j).R_axd

                        Case "SOLLAVO"
                            SrListe(SchraubenReihe).f_1k = get_SOLLAVO_WT_f1k(Max(380, M09.Einwirkung.charWerte.ROH), SrListe(SchraubenReihe).xf1k)

                            SrListe(SchraubenReihe).R_axk = SrListe(SchraubenReihe).f_1k * SrListe(SchraubenReihe).d_1 * SrListe(j).l_ef
                            R_ax_k = SrListe(j).R_axk
                            bs = M09.Einwirkung.k_Mod * R_ax_k / SrListe(SchraubenReihe).g_M
                            SrListe(j).R_axd = bs
                    End Select
                ' Example for WT-T with d_1 0.65 and b 16: (16-3)/(2.5*0.65) = 8, so 9 rows.
                If SrListe(SchraubenReihe).VM_Typ = "WT-T" And SrListe(SchraubenReihe).d_1 = 0.65F Then
                    If M09.Eingabe.b - 3.0 < 0 Then
                        nReihen = 0
                    Else
                        nReihen = Math.Floor((M09.Eingabe.b - 3.0) / (M09.SchraubenVerstaerkung.a_2 * SrListe(j).d_1)) + 1
                    End If
                Else


                    ' Example for other types with b 16, d_1 0.8, a_2c 3, a_2 2.5: the usable
                    ' width is 16-4.8 = 11.2, which divided by 2.0 is floored to 5, so 6 rows.
                    If M09.Eingabe.b - 2 * (M09.SchraubenVerstaerkung.a_2c * SrListe(j).d_1) < 0 Then
                        nReihen = 0
                    Else
                        nReihen = Math.Floor(((M09.Eingabe.b - 2 * (M09.SchraubenVerstaerkung.a_2c * SrListe(j).d_1)) / (M09.SchraubenVerstaerkung.a_2 * SrListe(j).d_1))) + 1
                    End If
                End If
                If SrListe(SchraubenReihe).l_s < M09.SchraubenVerstaerkung.min_l Or SrListe(SchraubenReihe).l_s > M09.SchraubenVerstaerkung.max_l Then
                    ok = False
                End If
                If nReihen <= 0 Then
                    ok = False
                Else
                    nReihen = Fix(nReihen / 1)
                End If

                If ok Then

                    ' This finds the smallest count i, up to nReihen, for which i*R_axd reaches
                    ' F_t90d. Example: F_t90d 8.59 and R_axd 3.0 give Anzahl 3. If no i is enough,
                    ' ok stays False and Anzahl is not changed.
                    For i As Integer = 1 To nReihen
                        If M09.Einwirkung.F_t90d > (i * SrListe(j).R_axd) Then
                            ok = False
                        Else

                            ok = True
                            SrListe(j).Anzahl = i

                            Exit For
                        End If
                    Next

                End If
            End If
            ' Image index 0 marks a passed entry and 1 marks a failed one, for both the normal and
            ' the selected node state.
            If ok Then
                SrListe(j).VM_Node.ImageIndex = 0
                SrListe(j).VM_Node.SelectedImageIndex = 0
            Else
                SrListe(j).VM_Node.ImageIndex = 1
                SrListe(j).VM_Node.SelectedImageIndex = 1
            End If
        Next
    End Sub
End Module
