' Draws a two-view technical drawing of a joint between two members and its screws onto a Graphics
' surface, scaled to fit the printable page area. The geometry comes from M06 when GeoFromInput is
' set and from fixed sample values otherwise; screw data comes from SrListe and M06 when SelSr is
' set and from placeholders otherwise. PaintGraphikM06 first derives one common scale, then draws
' the left view (a member section, an inclined member, screws and angle marks), then the right
' view (a second section, an angled lower member and a row of screws). While drawing, it fills the
' shared BemKetten array with dimension-chain entries. Only after all entries are set does it hand
' them to draw_Bemassung, so the array must be fully sized and filled before that call.
Imports Bemessungssoftware.Mod_AusgabeTabulator.PageProperties
Imports AllgemeineRoutinen.AllgemeineRoutinenClass
Imports Bemessungssoftware.Mod_GrafikGrundeinstellungen
Imports Bemessungssoftware.Mod_GrafikGrundelementeBauteileTeil1
Imports Bemessungssoftware.Mod_GrafikGrundelementeBauteileTeil2
Imports Bemessungssoftware.Mod_GrafikGrundelementeBauteileTeil3
Imports Bemessungssoftware.Mod_GrafikGrundelementeBauteileTeil4
Imports System.Drawing.Graphics
Imports Bemessungssoftware.Mod_VM_TreeVerwalten

Module Mod_StatikM06_Grafik

    ''' <summary>
    ''' SelSr decides whether real screw values (SrListe(SrIndex) and M06.SrHtNt/SrNtHt) or
    ''' placeholder values are used, so SrIndex must be a valid SrListe index when SelSr is True.
    ''' NameOfCurTBox switches the matching force, angle or dimension to MyColorHighlight.
    ''' </summary>
    Public Sub PaintGraphikM06(ByVal Display As System.Drawing.Graphics, ByVal M06 As Mod_StatikM06_Berechnung.Statik_M06, ByVal NameOfCurTBox As String, _
        ByVal SelSr As Boolean, ByVal PrintSrBem As Boolean, ByVal SrIndex As Integer, ByVal GeoFromInput As Boolean)

        Dim ht, bt, phir, AlfaH As Single
        Dim AlfaV, hn, bn, dAlfaSr As Single
        Dim d_1, L_s, L_sGraf As Single
        Dim P1, P2, P3, P4 As PointF
        Dim TBVorwSr, NBVorwSr As Single
        Dim pZger, pZgerNach As Single
        Dim i As Integer
        Dim ScharFakt As Integer
        Dim AlfaVi, BV, WinkelSr, XStart, BettPy, XVersatz As Single
        Dim LsC, b7, CP, LsO As Single
        Dim BV1 As Integer
        Dim P2Liste() As PointF
        Dim XListe() As Single
        Dim AsymbolSr As Char

        'zeichnungsmaßstab: 1   0.8  0.75  0.666
        Dim vZ_x As Single = PageProperties.BruttoWidth - PicScale * 124
        Dim vZ_y As Single = PageProperties.BruttoHeight - PicScale * 89.8

        ' Lengths are read from the .t and .h fields of MatHt and MatNt. phir, AlfaV and dAlfaSr
        ' are radians used in Sin/Cos/Tan, while AlfaH is kept in degrees for labels and
        ' comparisons.
        If GeoFromInput Then
            'geometrie aus TextBozen einlesen:
            ht = M06.Eingabe.MatHt.t
            hn = M06.Eingabe.MatHt.h
            bt = M06.Eingabe.MatNt.t
            bn = M06.Eingabe.MatNt.h
            AlfaV = M06.Geo.Alfa_V
            phir = Math.Atan(M06.Geo.vFaserRichtungNt(1) / M06.Geo.vFaserRichtungNt(0))
            phir = M06.Geo.Alfa_H
            AlfaH = M06.Geo.Alfa_H_GRAD
            dAlfaSr = Math.Abs(Math.Atan(M06.Geo.vSr2(2) / M06.Geo.vSr2(1)))
        Else
            ' Sample geometry so a preview can be drawn without input: right angle between the
            ' members (phir = π/2, AlfaH = 90) and screws at 45°.
            ht = 10
            hn = 20
            bt = 10
            bn = 20
            AlfaV = 0
            phir = Math.PI / 2
            AlfaH = 90
            dAlfaSr = Math.PI / 4
        End If

        ' AlfaH is rounded to one decimal before the test, so 89.96 gives Round(899.6)/10 = 90 and
        ' counts as a right angle. A "*" is appended to offset and angle texts and also triggers
        ' the AddText print at the end.
        If (System.Math.Round(AlfaH * 10) / 10 = 90) Or (M06.Eingabe.SrVar = 2) Then
            AsymbolSr = " "c
        Else
            AsymbolSr = "*"c
        End If

        AlfaVi = AlfaV

        If SelSr Then
            d_1 = SrListe(SrIndex).d_1
            L_s = SrListe(SrIndex).l_s
            TBVorwSr = M06.Geo.mMassHtH
            NBVorwSr = M06.Geo.mMassNt

            ' pZger is the horizontal offset mMassHtH plus the vertical offset mMassHtV projected
            ' through Tan(AlfaV1Ht).
            pZger = M06.Geo.mMassHtH + M06.Geo.mMassHtV / Math.Tan(M06.Geo.AlfaV1Ht)
            pZgerNach = M06.Geo.mMassNt

            LsO = M06.SrHtNt.L_FreiO + M06.Geo.Min_d_LSrO
            LsC = M06.SrNtHt.L_FreiO + M06.Geo.Min_d_LSrO

            ScharFakt = M06.nGrp
            b7 = M06.Geo.aNt.a2c
            CP = M06.Geo.a90
        Else
            ' Placeholder screw: with ht = 10 and hn = bn = 20, L_s = 0.8·Min(20, 20)·√2 ≈ 22.6
            ' and pZgerNach = 11.31·0.707 ≈ 8.0. This branch reads M06.Geo.dAlfaSr, not the local
            ' dAlfaSr, so M06.Geo must exist here too. At 45° it gives pZger ≈ 16.0, LsO ≈ 11.3
            ' and pZgerNach ≈ 11.3.
            LsC = 0
            d_1 = 0.7
            L_s = 0.8 * Min(2 * ht, Min(hn, bn)) * Math.Sqrt(2)
            pZgerNach = (L_s / 2 + LsC) * 0.707
            pZger = pZgerNach * (1 + Math.Tan(M06.Geo.dAlfaSr))
            LsO = (pZger - pZgerNach) / Math.Cos(M06.Geo.dAlfaSr)
            pZgerNach = pZgerNach / Math.Cos(M06.Geo.dAlfaSr)
            ScharFakt = 1

            CP = 2
            b7 = 2.4
        End If
        ' b7 is always recomputed here as the edge distance left when the screw rows, doubled for
        ' pairs, are centered across bt. Example: bt = 10, CP = 2, ScharFakt = 1 gives b7 = 5
        ' without pairs and (10 − 2)/2 = 4 with pairs.
        CP = Math.Round(CP * 100) / 100
        b7 = (bt - (IIf(M06.Eingabe.SrPaare, 2, 1) * ScharFakt - 1) * CP) / 2

        ' With SelSr, index 4 holds the offset dimension, index 5 the pair offset, index 6 the
        ' first edge distance and indices 7 to 5+n the CP spacings, where n is the screw count.
        ' Without SelSr, only indices 0 to 3 are filled.
        If SelSr Then ReDim BemKetten(5 + (IIf(M06.Eingabe.SrPaare, 2, 1) * ScharFakt)) Else ReDim BemKetten(3)

        ' XListe(0) holds the reference X of the right view, and indices 1 to n hold one position
        ' per screw.
        If M06.Eingabe.SrPaare Then
            ReDim XListe(2 * ScharFakt)
        Else
            ReDim XListe(ScharFakt)
        End If

        'maßstabgrenzen festlegen
        Dim MstabHorizontal As Single = vZ_x / (2 * bn + ht + Max(0.5 * bt, 2 * bn * Math.Cos(phir)) + bt / Math.Sin(phir) + 0.5 * bt)

        Dim mstabunten As Single = vZ_y / Max(hn, 2 * bn * Math.Tan(AlfaVi) + bn * Math.Cos(AlfaVi), ht + Math.Max(1.5 * bt * Math.Cos(phir), bn))

        ' Both directions use the smaller factor, so the drawing keeps its proportions and fits
        ' the page in both width and height.
        Dim MstabVertikal As Single = Min(MstabHorizontal, mstabunten)
        MstabHorizontal = MstabVertikal
        mstabunten = MstabVertikal

        P1.X = 0
        P1.Y = 0

        ' XVersatz splits the width between the two views in proportion to their model widths,
        ' plus a fixed PicScale·54 offset.
        XVersatz = PicScale * 54 + (2 * bn + ht) / (2 * bn + ht + Max(0.5 * bt, 2 * bn * Math.Cos(phir)) + bt / Math.Sin(phir) + 0.5 * bt) * vZ_x
        ' Corners run clockwise from the top right: (0) top right, (1) bottom right, (2) bottom
        ' left, (3) top left of a section ht wide.
        ReDim P2Liste(3)

        P2Liste(0).X = XVersatz - PicScale * PIC_DistanceMiddleLeft
        P2Liste(0).Y = PicScale * PIC_DistanceTop

        P2Liste(1).X = P2Liste(0).X
        ' Without HtRiegel, the section is made tall enough to cover the inclined member hanging
        ' below it; with HtRiegel, it is exactly hn.
        If M06.Eingabe.HtRiegel = False Then
            P2Liste(1).Y = P2Liste(0).Y + mstabunten * Max(hn, 2 * bn * Math.Tan(AlfaVi) + bn * Math.Cos(AlfaVi), ht + bn)
        Else
            P2Liste(1).Y = P2Liste(0).Y + mstabunten * hn
        End If
        P2Liste(2).X = P2Liste(1).X - MstabHorizontal * ht
        P2Liste(2).Y = P2Liste(1).Y
        P2Liste(3).X = P2Liste(2).X
        P2Liste(3).Y = P2Liste(0).Y

        'haupt Balken zeichnen(hs rippe):
        If M06.Eingabe.HtRiegel Then
            ' With HtRiegel, the hHT dimension is a vertical one on this view. Otherwise
            ' BemKetten(0) is set later as a horizontal dimension on the right view.
            draw_Balkenabschnitt(Display, P1, 0.0, P2Liste, "2222", MyColorTimberHH, MyColorBlack)
            BemKetten(0).NameOfTextBox = "txt_hHT"
            BemKetten(0).BasePnt1 = P2Liste(1)
            BemKetten(0).BasePnt2 = P2Liste(0)
            BemKetten(0).BemText = (M06.Eingabe.MatHt.h).ToString("0.0")
            BemKetten(0).Angle = 90
            BemKetten(0).Distance = PicScale * IIf(M06.Geo.mMassHtV = 0, 1, 1.5) * 24
            BemKetten(0).AltPos = "L"
        Else
            draw_Balkenabschnitt(Display, P1, 0.0, P2Liste, "2S22", MyColorTimberSH, MyColorBlack)
        End If
        BemKetten(1).NameOfTextBox = "txt_bHT"
        BemKetten(1).BasePnt1 = P2Liste(2)
        BemKetten(1).BasePnt2 = P2Liste(1)
        BemKetten(1).BemText = (M06.Eingabe.MatHt.t).ToString("0.0")
        BemKetten(1).Angle = 0
        BemKetten(1).Distance = PicScale * BEM_Distance
        BemKetten(1).AltPos = "L"

        'Teil-balken:
        P2Liste(0).X = P2Liste(3).X
        P2Liste(0).Y = P2Liste(3).Y

        'hs Rippe + Abstand versatzt
        P2Liste(1).X = P2Liste(0).X
        P2Liste(1).Y = P2Liste(0).Y + mstabunten * (bn / Math.Cos(AlfaVi))

        P2Liste(3).X = P2Liste(0).X - MstabHorizontal * 2 * bn
        P2Liste(3).Y = P2Liste(0).Y + mstabunten * 2 * bn * Math.Tan(AlfaVi)

        P2Liste(2).X = P2Liste(3).X + MstabHorizontal * bn * Math.Sin(AlfaVi)
        P2Liste(2).Y = P2Liste(3).Y + mstabunten * bn * Math.Cos(AlfaVi)

        'untere Rippe jeploss oder Verstärkungsriegel
        P3 = P2Liste(0)
        draw_Balkenabschnitt(Display, P1, 0.0, P2Liste, "22S2", MyColorTimberSH, MyColorBlack)
        BemKetten(2).NameOfTextBox = "txt_hNT"
        BemKetten(2).BasePnt1 = P2Liste(3)
        BemKetten(2).BasePnt2 = P2Liste(2)
        BemKetten(2).BemText = (M06.Eingabe.MatNt.h).ToString("0.0")
        ' Perpendicular to the member axis: AlfaVi = 0 gives −90, and AlfaVi = 30° gives −60.
        BemKetten(2).Angle = -(90 - ((AlfaVi * 180) / Math.PI))
        BemKetten(2).Distance = PicScale * BEM_Distance
        BemKetten(2).AltPos = "C"

        'ANSICHT 
        'druckkraft & normalkraft:
        P2 = P2Liste(0)
        P2.Y = P2.Y - PicScale * 24
        draw_SingleForce(Display, P2, PicScale * 24, -90, IIf(NameOfCurTBox = "txt_V_d", MyColorHighlight, MyColorBlack))

        'schh1d & schn1d mit abstand:
        If SelSr Then
            ' The screw start point depends on which point set is used: SP_O when mMassHtV is 0,
            ' SP_S otherwise. From there it is moved back by LsO along the vSr2 direction
            ' components (1) and (2).
            If M06.Geo.mMassHtV = 0 Then
                P2.X = P2Liste(0).X + MstabHorizontal * -(M06.SrHtNt.SrO.SP_O(1) + M06.Geo.vSr2(1) * LsO)
                P2.Y = P2Liste(0).Y + mstabunten * M06.Geo.vSr2(2) * LsO
            Else
                P2.X = P2Liste(0).X + MstabHorizontal * (-M06.SrHtNt.SrO.SP_S(1) - M06.Geo.vSr2(1) * LsO)
                P2.Y = P2Liste(0).Y + mstabunten * (M06.SrHtNt.SrO.SP_S(2) + M06.Geo.vSr2(2) * LsO)
            End If

            ' Abs limits the angle to 0..90°. The first screw is drawn at 180° minus it, and the
            ' paired screw at the angle itself, so the two lean toward each other. L_sGraf scales
            ' L_s by the in-view length of the direction vector.
            dAlfaSr = Math.Abs(Math.Atan(M06.Geo.vSr2(2) / M06.Geo.vSr2(1)))
            L_sGraf = Math.Sqrt(M06.Geo.vSr2(2) ^ 2 + M06.Geo.vSr2(1) ^ 2) * L_s * MstabVertikal
            draw_SchraubenAnsicht(Display, P2, 180 - (dAlfaSr * 180 / Math.PI), L_sGraf, d_1 * MstabVertikal, 1, -1, 1)

            'schNh1d
            If M06.Eingabe.SrPaare Then
                P2.X = P2Liste(0).X + MstabHorizontal * (-M06.SrNtHt.SrO.SP_O(1) + M06.Geo.vSr2(1) * LsC)
                P2.Y = P2Liste(0).Y + mstabunten * (M06.SrNtHt.SrO.SP_O(2) - M06.Geo.vSr1(2) * LsC)
                dAlfaSr = Math.Abs(Math.Atan(M06.Geo.vSr1(2) / M06.Geo.vSr1(1)))
                L_sGraf = Math.Sqrt(M06.Geo.vSr1(2) ^ 2 + M06.Geo.vSr1(1) ^ 2) * L_s * MstabVertikal
                draw_SchraubenAnsicht(Display, P2, (dAlfaSr * 180 / Math.PI), L_sGraf, d_1 * MstabVertikal, 1, -1, 1)
            End If
        Else
            ' Placeholder screws are placed half a screw length to either side of the joint
            ' corner, following the slope AlfaV.
            P2.X = P2Liste(0).X + MstabHorizontal * (L_s / 2 * Math.Cos(dAlfaSr))
            P2.Y = P2Liste(0).Y + mstabunten * (L_s / 2 * Math.Cos(dAlfaSr) * Math.Tan(AlfaV))
            draw_SchraubenAnsicht(Display, P2, 180 - (dAlfaSr * 180 / Math.PI), L_s * MstabVertikal, d_1 * MstabVertikal, 1, -1, 1)

            'schNh1d
            If M06.Eingabe.SrPaare Then
                P2.X = P2Liste(0).X - MstabHorizontal * (L_s / 2 * Math.Cos(dAlfaSr))
                P2.Y = P2Liste(0).Y + mstabunten * (L_s / 2 * Math.Cos(dAlfaSr) * Math.Tan(AlfaV))
                draw_SchraubenAnsicht(Display, P2, (dAlfaSr * 180 / Math.PI), L_s * MstabVertikal, d_1 * MstabVertikal, 1, -1, 1)
            End If
        End If
        'Winkel-AlfaV und faserwinkel einzeichnen:
        If AlfaV > 0 Or NameOfCurTBox = "txt_AlfaV" Then
            WinkelBemassung(Display, P3, 180, (AlfaVi / Math.PI * 180), MstabVertikal * 1.5 * bn, (AlfaV / Math.PI * 180).ToString("0.0") & "°", IIf(NameOfCurTBox = "txt_AlfaV", MyColorHighlight, MyColorBlack))
        End If


        'vorwinkel schr in ggrp zum drehpunkt!
        If SelSr Then
            ' If there is no vertical offset, dimension 4 is horizontal over pZger (projected by
            ' Sin(phir) for SrVar 1). Otherwise it is a vertical mMassHtV dimension placed ht to
            ' the right of P3.
            If M06.Geo.mMassHtV = 0 Then
                BV1 = 4
                BemKetten(BV1).NameOfTextBox = ""
                BemKetten(BV1).BasePnt1 = P3
                BemKetten(BV1).BasePnt2.X = P3.X + MstabHorizontal * pZger * IIf(M06.Eingabe.SrVar = 1, Math.Sin(phir), 1)
                BemKetten(BV1).BasePnt2.Y = P3.Y
                BemKetten(BV1).BemText = (TBVorwSr).ToString("0.0") & AsymbolSr
                BemKetten(BV1).Angle = 0
                BemKetten(BV1).Distance = -PicScale * BEM_Distance
                BemKetten(BV1).AltPos = "R"
            Else
                BV1 = 4
                BemKetten(BV1).NameOfTextBox = ""
                'BV = Bezugspunr vorwarts verschiebung
                BemKetten(BV1).BasePnt2.X = P3.X + MstabHorizontal * ht
                BemKetten(BV1).BasePnt2.Y = P3.Y
                BemKetten(BV1).BasePnt1.X = BemKetten(BV1).BasePnt2.X
                BemKetten(BV1).BasePnt1.Y = BemKetten(BV1).BasePnt2.Y + mstabunten * (M06.Geo.mMassHtV)
                BemKetten(BV1).BemText = (M06.Geo.mMassHtV).ToString("0.0") & AsymbolSr
                BemKetten(BV1).Angle = 90
                BemKetten(BV1).Distance = (PicScale * 0.6 * 24)
                BemKetten(BV1).AltPos = "L"
            End If

            ' Dimension 5 runs along the inclined member over pZgerNach and takes its angle
            ' AlfaVi.
            If M06.Eingabe.SrPaare Then
                BV1 = 5
                BemKetten(BV1).NameOfTextBox = ""
                BemKetten(BV1).BasePnt2 = P3
                BemKetten(BV1).BasePnt1.X = P3.X - MstabHorizontal * pZgerNach * Math.Cos(AlfaV) * IIf(M06.Eingabe.SrVar = 1, Math.Sin(phir), 1)
                BemKetten(BV1).BasePnt1.Y = P3.Y + mstabunten * pZgerNach * Math.Sin(AlfaV)
                BemKetten(BV1).BemText = (NBVorwSr).ToString("0.0") & AsymbolSr
                BemKetten(BV1).Angle = (AlfaVi * 180 / Math.PI)
                BemKetten(BV1).Distance = -(PicScale * BEM_Distance)
                BemKetten(BV1).AltPos = "L"
            End If

        End If

        'Ansicht(jeplos & Verstärkungsriegel)mit abstand:
        ReDim P2Liste(3)


        If M06.Eingabe.HtRiegel Then
            P2Liste(0).X = XVersatz + PicScale * PIC_DistanceMiddleRight
            P2Liste(1).X = P2Liste(0).X + (MstabHorizontal * (Max(0.5 * bt, 2 * bn * Math.Cos(phir)) + bt / Math.Sin(phir) + 0.5 * bt))
        Else
            P2Liste(0).X = (XVersatz + PicScale * PIC_DistanceMiddleRight) + 0.5 * MstabHorizontal * (Max(0.5 * bt, 2 * bn * Math.Cos(phir)) + bt / Math.Sin(phir) + 0.5 * bt) - MstabHorizontal * 0.5 * hn
            P2Liste(1).X = P2Liste(0).X + MstabHorizontal * hn

        End If

        P2Liste(0).Y = PicScale * PIC_DistanceTop
        P2Liste(1).Y = P2Liste(0).Y

        P2Liste(2).X = P2Liste(1).X
        P2Liste(2).Y = P2Liste(1).Y + mstabunten * ht
        P2Liste(3).X = P2Liste(0).X
        P2Liste(3).Y = P2Liste(2).Y

        If M06.Eingabe.HtRiegel Then
            draw_Balkenabschnitt(Display, P1, 0.0, P2Liste, "2S2S", MyColorTimberSH, MyColorBlack)
        Else
            draw_Balkenabschnitt(Display, P1, 0.0, P2Liste, "2222", MyColorTimberHH, MyColorBlack)
            BemKetten(0).NameOfTextBox = "txt_hHT"
            BemKetten(0).BasePnt1 = P2Liste(0)
            BemKetten(0).BasePnt2 = P2Liste(1)
            BemKetten(0).BemText = (M06.Eingabe.MatHt.h).ToString("0.0")
            BemKetten(0).Angle = 0
            BemKetten(0).Distance = -PicScale * BEM_Distance
            BemKetten(0).AltPos = "L"
        End If

        'Anschluß Unten
        If M06.Eingabe.HtRiegel Then
            ' The lower member's top edge is bt/Sin(phir) long and its depth is
            ' Max(1.5·bt·Cos(phir), bn). At AlfaH = 90 this reduces to a bt by bn rectangle,
            ' because the slanted offset is skipped and Cos(phir) is about 0.
            P2Liste(0).X = P2Liste(3).X + MstabHorizontal * Max(0.5 * bt, 2 * bn * Math.Cos(phir))
        Else
            P2Liste(0).X = 0.5 * (P2Liste(0).X + P2Liste(1).X) - MstabHorizontal * 0.5 * bt
        End If
        P2Liste(0).Y = P2Liste(3).Y
        P2Liste(1).X = P2Liste(0).X + MstabHorizontal * bt / Math.Sin(phir)
        P2Liste(1).Y = P2Liste(0).Y
        P2Liste(2).X = P2Liste(1).X - IIf(AlfaH = 90, 0, MstabHorizontal * Math.Max(1.5 * bt * Math.Cos(phir), bn) / Math.Tan(phir))
        P2Liste(2).Y = P2Liste(1).Y + mstabunten * Math.Max(1.5 * bt * Math.Cos(phir), bn)
        P2Liste(3).X = P2Liste(2).X - MstabHorizontal * bt * Math.Sin(phir)
        P2Liste(3).Y = P2Liste(2).Y - mstabunten * bt * Math.Cos(phir)

        '(horizontale)Winkel- bezugs-punkt für schh3d schn3d und zttx bemaßung fest definieren!
        XListe(0) = P2Liste(0).X
        BettPy = P2Liste(2).Y
        P3 = P2Liste(0)

        draw_Balkenabschnitt(Display, P1, 0.0, P2Liste, "22S2", MyColorTimberSH, MyColorBlack)
        'BemKetten für Verstärkungsriegel
        BemKetten(3).NameOfTextBox = "txt_bNT"
        BemKetten(3).BasePnt1 = P2Liste(3)
        BemKetten(3).BasePnt2 = P2Liste(2)
        BemKetten(3).BemText = (M06.Eingabe.MatNt.t).ToString("0.0")
        ' AlfaH = 90 gives 0, a horizontal dimension; smaller angles tilt it with the member edge.
        BemKetten(3).Angle = -(90 - AlfaH)
        BemKetten(3).Distance = 1.5 * PicScale * BEM_Distance
        BemKetten(3).AltPos = "R"

        'winkel alfaH einzeichnen:
        WinkelBemassung(Display, P3, 180, AlfaH, PicScale * 24, (AlfaH).ToString("0.0") & "°" & AsymbolSr, IIf(NameOfCurTBox = "txt_AlfaH", MyColorHighlight, MyColorBlack))

        ' SrVar 1 lays the screws out along the slanted edge from its midpoint, using angle AlfaH.
        ' Any other value lays them out perpendicular from the corner, at 90°.
        If M06.Eingabe.SrVar = 1 Then
            BV = phir
            WinkelSr = AlfaH
            P4.X = (P2Liste(0).X + P2Liste(1).X) / 2
            P4.Y = P2Liste(0).Y

        Else
            BV = Math.PI / 2
            WinkelSr = 90

            P4.X = P2Liste(0).X
            P4.Y = P2Liste(0).Y
        End If


        'Schrauben in ansicht (negativer absatnd der schrauben zum drehpunkt! immer nutzen für schnelle sortierfunktion falls mehrere schr kreuzen. & deshalb später auch zuerst zeichnen um überdeckung der detaillierteren ansicht 2d (höher maßstab) zu vermeiden!)

        If SelSr Then
            ' In this view the projected length uses the vSr2 components (0) and (1); placeholders
            ' are shortened by Cos(dAlfaSr).
            L_sGraf = Math.Sqrt(M06.Geo.vSr2(0) ^ 2 + M06.Geo.vSr2(1) ^ 2) * L_s * MstabVertikal
        Else
            L_sGraf = L_s * MstabVertikal * Math.Cos(dAlfaSr)
        End If

        'XListe(0) bild anfang X schr1s!
        'zeichnen von rechts nach links! (durch Winkelumzählen)
        If M06.Eingabe.SrPaare Then
            ' Odd i draws at 180 − WinkelSr and even i at −WinkelSr, so each pair alternates
            ' direction. For SrVar 1 the positions are centered: with ScharFakt = 1 and CP = 2
            ' they are −2 and 0. Otherwise they start at b7 and step by CP. XListe here keeps the
            ' unscaled offset.
            For i = 1 To 2 * ScharFakt
                'eintragen der bemaßung "3x95" an stellen wo keine schraube
                If M06.Eingabe.SrVar = 1 Then
                    XStart = (-(ScharFakt - 0.5) + i - 1) * CP
                Else
                    XStart = b7 + (i - 1) * CP
                End If

                XListe(i) = XStart
                ' Dividing by Sin(BV) turns the perpendicular spacing into a distance along the
                ' slanted edge; at BV = π/2 it is unchanged.
                XStart = XStart / Math.Sin(BV)

                If (-1) ^ i < 0 Then
                    P2.X = P4.X + MstabHorizontal * (XStart + (IIf(M06.Geo.mMassHtV = 0, pZger, M06.Eingabe.MatHt.t) - LsO * Math.Cos(M06.Geo.AlfaV1Ht)) * Math.Cos(BV))
                    P2.Y = P4.Y - mstabunten * (IIf(M06.Geo.mMassHtV = 0, pZger, M06.Eingabe.MatHt.t) - LsO * Math.Cos(M06.Geo.AlfaV1Ht)) * Math.Sin(BV)
                    draw_SchraubenAnsicht(Display, P2, 180 - WinkelSr, L_sGraf, d_1 * MstabVertikal, 1, -1, 1)
                Else
                    P2.X = P4.X + MstabHorizontal * (XStart - (pZgerNach * Math.Cos(M06.Geo.dAlfaSr) - LsC * Math.Cos(M06.Geo.AlfaV2Nt)) * Math.Cos(BV))
                    P2.Y = P4.Y + mstabunten * (pZgerNach * Math.Cos(M06.Geo.dAlfaSr) - LsC * Math.Cos(M06.Geo.AlfaV2Nt)) * Math.Sin(BV)
                    draw_SchraubenAnsicht(Display, P2, (-WinkelSr), L_sGraf, d_1 * MstabVertikal, 1, -1, 1)
                End If

            Next
        Else
            For i = 1 To ScharFakt
                'eintragen der bemaßung "3x95" an stellen wo keine schraube
                If M06.Eingabe.SrVar = 1 Then
                    ' Centered single rows: ScharFakt = 3, CP = 2 and BV = π/2 give −2, 0 and 2.
                    ' XListe stores the scaled screen X.
                    XStart = (-(0.5 * ScharFakt - 0.5) + i - 1) * CP / Math.Sin(BV)
                Else
                    XStart = b7 + (i - 1) * CP
                End If

                XListe(i) = P4.X + MstabHorizontal * XStart

                P2.X = P4.X + MstabHorizontal * (XStart + (pZger - LsO * Math.Cos(M06.Geo.AlfaV1Ht)) * Math.Cos(BV))
                P2.Y = P4.Y - mstabunten * (pZger - LsO * Math.Cos(M06.Geo.AlfaV1Ht)) * Math.Sin(BV)
                draw_SchraubenAnsicht(Display, P2, 180 - WinkelSr, L_sGraf, d_1 * MstabVertikal, 1, -1, 1)
            Next
        End If

        If SelSr Then
            'schrauben bemasung:
            BV1 = 6

            BemKetten(BV1).NameOfTextBox = ""

            ' For SrVar 1, the edge-distance label is recomputed along the slanted edge as
            ' (bt/Sin(phir) − (count − 1)·CP)/2. For example, bt = 10, phir = 90°, three screws
            ' and CP = 2 give 3.0, while the drawn length still uses b7.
            If M06.Eingabe.SrVar = 1 Then
                BemKetten(BV1).BasePnt1 = BemKetten(3).BasePnt1
                BemKetten(BV1).BasePnt2.X = BemKetten(BV1).BasePnt1.X + b7 * Math.Sin(BV) * MstabHorizontal
                BemKetten(BV1).BasePnt2.Y = BemKetten(BV1).BasePnt1.Y + b7 * Math.Cos(BV) * mstabunten
                If M06.Eingabe.SrPaare Then
                    BemKetten(BV1).BemText = ((bt / Math.Sin(phir) - (2 * ScharFakt - 1) * CP) / 2).ToString("0.0")
                Else
                    BemKetten(BV1).BemText = ((bt / Math.Sin(phir) - (ScharFakt - 1) * CP) / 2).ToString("0.0")
                End If
                BemKetten(BV1).Angle = -(90 - AlfaH)
            Else
                BemKetten(BV1).BasePnt1.X = P2Liste(0).X
                BemKetten(BV1).BasePnt1.Y = P2Liste(2).Y

                BemKetten(BV1).BasePnt2.X = BemKetten(BV1).BasePnt1.X + b7 * Math.Sin(BV) * MstabHorizontal
                BemKetten(BV1).BasePnt2.Y = BemKetten(BV1).BasePnt1.Y + b7 * Math.Cos(BV) * mstabunten
                BemKetten(BV1).BemText = b7.ToString("0.0")
                BemKetten(BV1).Angle = 0
            End If
            BemKetten(BV1).Distance = 0.75 * PicScale * BEM_Distance
            BemKetten(BV1).AltPos = "L"

            ' Each spacing segment starts at the previous entry's BasePnt2, so the chain is
            ' continuous. Only the middle segment (i − 1 = Floor(n/2)) gets text: n = 4 labels i =
            ' 3 as "3x2.0", and n = 2 gives just "2.0". The other segments keep the empty text
            ' left by ReDim.
            For i = 2 To UBound(XListe)
                BV1 = 5 + i
                BemKetten(BV1).NameOfTextBox = ""

                BemKetten(BV1).BasePnt1 = BemKetten(5 + i - 1).BasePnt2

                If M06.Eingabe.SrVar = 1 Then
                    BemKetten(BV1).BasePnt2.X = BemKetten(BV1).BasePnt1.X + CP * Math.Sin(BV) * MstabHorizontal
                    BemKetten(BV1).BasePnt2.Y = BemKetten(BV1).BasePnt1.Y + CP * Math.Cos(BV) * mstabunten
                    BemKetten(BV1).Angle = -(90 - AlfaH)
                Else
                    BemKetten(BV1).BasePnt2.X = BemKetten(BV1).BasePnt1.X + CP * MstabHorizontal
                    BemKetten(BV1).BasePnt2.Y = BemKetten(BV1).BasePnt1.Y
                    BemKetten(BV1).Angle = 0
                End If
                If (i - 1 = Math.Floor((UBound(XListe)) / 2)) Or (UBound(XListe) = 2) Then
                    If (UBound(XListe) - 1) = 1 Then
                        BemKetten(BV1).BemText = CP.ToString("0.0")
                    Else
                        BemKetten(BV1).BemText = (UBound(XListe) - 1).ToString("0") & "x" & CP.ToString("0.0")
                    End If
                End If

                BemKetten(BV1).Distance = 0.75 * PicScale * BEM_Distance
                BemKetten(BV1).AltPos = "C"
            Next
        End If

        'bemassungen(Unveränderliche: z.B.: aNtc) extern updaten!
        draw_Bemassung(Display, NameOfCurTBox)

        'print AddText
        If AsymbolSr = "*" Then

            Dim DrawFont As Font = New Font("MS Sans Serif", 9)
            Dim DrawPen As New Pen(Color.Black)
            Dim DrawBrush As New SolidBrush(Color.Black)
            Dim sf As StringFormat = System.Drawing.StringFormat.GenericTypographic
            sf.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
            Display.DrawString(M06.Eingabe.AddText, DrawFont, DrawBrush, 0, 0)
            DrawFont.Dispose()
            DrawBrush.Dispose()
            DrawPen.Dispose()
        End If

    End Sub

End Module
