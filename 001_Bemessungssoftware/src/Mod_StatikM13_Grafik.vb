' Draws a scaled view of a layered composite member and its fasteners onto a Graphics surface. It
' also fills the module-level BemKetten array with the dimension chains that draw_Bemassung draws
' at the end. Layer widths and heights come from M13.QuerschnittsWerte_t0.TQS, with default sizes
' substituted when GeoFromInput is False. Fastener spacings come either from the computed M13
' values and the selected SrListe row, or from fixed proportions of the total height. One uniform
' scale fits everything to the page. The code then draws each layer as two longitudinal segments
' and one cross section, followed by the fasteners, the end markers and an optional distributed
' load. BemKetten is resized before the layer loop because every chain is written by a fixed
' index.
Option Explicit On

Imports System.Math
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Module Mod_StatikM13_Grafik
#Region "Zeichnet die Schraubenansicht, in Abhängigkeit der vorausberechneten Werte"
    ''' <summary>
    ''' With SelSr True, depth, length and spacings come from SrListe(SrIndex) and M13.aVM, and
    ''' extra chains for edge distances and spacings are filled. Otherwise fixed proportions are
    ''' used, and HBV only changes where the fastener starts.
    ''' </summary>
    Public Sub PaintGraphikM13(ByVal Display As System.Drawing.Graphics, ByVal M13 As Bemessungssoftware.Mod_StatikM13_Berechnung.StatikM13, ByVal NameOfCurTBox As String, ByVal SelSr As Boolean, ByVal PrintSrBem As Boolean, ByVal SrIndex As Integer, ByVal GeoFromInput As Boolean, Optional ByVal HBV As Boolean = False)
        Dim i, LSys As Integer 'Variable von Objekt 1

        Dim VMabscontmax As Single = 0   'Maximaler Randabstand der Verbindungsmittel
        Dim OrtSelect As Integer = 0   'Vorzeichen
        Dim file As Integer = -1
        Dim h(2) As Single    'Geometrie für Darstellung
        Dim VMwinkel, tiefe, TQL As Single   'Winkel, Tiefe und Länge der Verbindungsmittel

        'Offset, Skallenfaktor, Startpunkt für Bauteildarstellung
        Dim BruttoWidthOffset, BruttoHeightOffset As Single  'Offset Ausdruck
        Dim BasePnt, LastPnt, SchraubenPnt As PointF 'Startkoordinaten für Grafikdarstellung Ausdruck

        Dim PaintPositionH(2), TQH, tsp As Single  'PaintPosition
        Dim LiDav, e1Dav, e1cDav, e1tDav As Single

        Dim n90 As Integer

        Dim j As Integer

        Dim TrennPnt1, TrennPnt2 As System.Drawing.PointF
        Dim GesamtB, i1 As Integer
        Dim VBemker As Single

        ' The usable drawing area is the gross page size minus a margin of 124 scaled units in
        ' each direction.
        BruttoWidthOffset = PageProperties.BruttoWidth - PicScale * 124
        BruttoHeightOffset = PageProperties.BruttoHeight - PicScale * 124

        ' GesamtB is the upper index of the layers, one less than their count. The labelling
        ' further down reads TQS(1) unconditionally, so at least two layers are expected. The
        ' arrays h and PaintPositionH have three slots, so at most three fit.
        GesamtB = UBound(M13.QuerschnittsWerte_t0.TQS)

        ' OrtSelect is used both as an exponent, where (-1)^OrtSelect flips the vertical
        ' direction, and as a 0/180 degree rotation added to fastener angles.
        If M13.Eingabe.TopToBottom = True Then
            OrtSelect = 0
        Else
            OrtSelect = 1
        End If


        '**** Schritt 1: Dimensionierung im Grafikfeld ggf. nach Abhängigkeit des Bemssungsergebnisses
        'Berechnung des drehwinkels zwischen HBV und VM
        VMwinkel = M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD
        ' An angle of 0 is drawn as 90 degrees, i.e. perpendicular to the layers. VMwinkel2 is the
        ' same angle in radians, so 45 degrees gives about 0.785.
        If VMwinkel = 0 Then VMwinkel = 90
        Dim VMwinkel2 As Single = VMwinkel / 180 * Math.PI

        '****** Speichern der ursprünglichen Höhen und Breiten der Bauteile ******
        Dim Bmax_BT1, dltH, dltB, PntSysLastBT As Single
        ' h collects the widths (b) and PaintPositionH the heights. dltB and dltH end up as the
        ' last positive value, Bmax_BT1 as the widest layer, and TQH as the summed height.
        For i = 0 To GesamtB
            h(i) = M13.QuerschnittsWerte_t0.TQS(i).QGeo.b
            If h(i) > 0 Then dltB = h(i)
            If h(i) > Bmax_BT1 Then Bmax_BT1 = h(i)
            PaintPositionH(i) = M13.QuerschnittsWerte_t0.TQS(i).QGeo.h
            If PaintPositionH(i) > 0 Then dltH = PaintPositionH(i)

            TQH += PaintPositionH(i)    'Berechnung der Gesamthöhe des HBV, ohne Trennfugen
        Next

        '*** Ermitteln der Schalungsdicke (tS) hat sie Wert vom Benutzer unter Eingabe
        'andernfalls wird Sie auf null gesetzt.
        'Falls keine Schalung vorhanden, ist aber Modul 13 oder 15 Feld Eingabe tS angeklickt wurde,
        'dann wird tS für graf. Darstellung auf 2 cm festgelegt, ansonsten 0
        tsp = M13.Eingabe.t_Schalung
        Dim MyStrtS As String
        If tsp = 0 Then
            MyStrtS = ""
            ' And binds tighter than Or in VB, so this reads (Modul13 and txt_tS) or (Modul15 and
            ' txt_hT2). Only the gap being edited gets drawn with a thickness while it is still
            ' zero.
            If CurCalModul.Key = "Modul13" And NameOfCurTBox = "txt_tS" Or CurCalModul.Key = "Modul15" And NameOfCurTBox = "txt_hT2" Then
                tsp = 2
            End If
        Else
            MyStrtS = tsp.ToString("0.0")
        End If


        ' Without input geometry, any width outside the open range 0 to 5*dltB is replaced by
        ' dltB, and heights are handled the same way. For example, widths 12 and 0 give dltB = 12,
        ' so the second layer is also drawn 12 wide. TQH and Bmax_BT1 are then rebuilt from the
        ' corrected values.
        If Not GeoFromInput Then
            'Festegen Standardbreite und höhen
            '---------------------------------
            If dltH <= 0 Then dltH = 12
            If dltB <= 0 Then dltB = 12

            TQH = 0
            Bmax_BT1 = 0
            'Berechnung der Gesamthöhe des HBV, ohne Trennfugen
            For j = 0 To GesamtB
                If Not (h(j) > 0 And h(j) < 5 * dltB) Then h(j) = dltB
                If h(j) > Bmax_BT1 Then Bmax_BT1 = h(j)
                If Not (PaintPositionH(j) > 0 And PaintPositionH(j) < 5 * dltH) Then PaintPositionH(j) = dltH
                TQH += PaintPositionH(j)    'Berechnung der Gesamthöhe des HBV, ohne Trennfugen
            Next
        End If

        ' The gap is added after the defaults, so the scale further down accounts for it.
        TQH += tsp ' t-Schalung hinzufügen
        'Berechnung der Höhendifferenz zwischen oberer und unterer Dübelreihe

        Dim dltHmin As Single
        Dim dltHmax As Single

        For j = 0 To GesamtB
            'Suche nach maximalen Randabstand ggf. Höhe der Dübelreihe mit kleinster Höhe
            If PaintPositionH(j) < dltHmin Or dltHmin = 0 Then dltHmin = PaintPositionH(j)
            If PaintPositionH(j) > dltHmax Then dltHmax = PaintPositionH(j)
            If h(0) - h(j) > VMabscontmax Then VMabscontmax = h(0) - h(j)
        Next j

        'Festlegung des Drehwinkels in Abhängigkeit vom Winkel VM, Rotationspunkt für VM-Grafik
        '-----------------------------------------------------------
        Dim VMrefPntX As Single

        'tiefe der Schraube im Balken, je nach dem welcher Bemessungsgang, EC/ÖNORM

        If SelSr Then   'Wenn die Grafik beim Auswählen der Schraubenreihe in der Treeview dargestellt wird

            ' In this branch, tiefe is the thickness of the fastener and TQL its length, taken
            ' from the selected row.
            tiefe = SrListe(SrIndex).d_1
            TQL = SrListe(SrIndex).l_s
            If M13.Eingabe.Var_sVM = 0 Then
                ' When Var_sVM is 0, the fastener is centred on the first joint.
                ' PaintPositionH(0)/sin is the path length through the first layer along the
                ' fastener axis. For example, height 12 at 90 degrees with TQL 20 gives 12 - 10 =
                ' 2.
                VMrefPntX = PaintPositionH(0) / Math.Sin(VMwinkel2) - TQL / 2
            Else
                VMrefPntX = M13.Eingabe.sVM
            End If

            n90 = M13.n90
            e1Dav = M13.aVM.a1      'Abstand von Verbindungsmitte zu Verbindungsmittel in 45° Abstand (oder längs)
            LiDav = M13.aVM.a2      'in Faserrichtung
            If M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.ALFA_VM_GRAD = 90 Then
                e1cDav = M13.aVM.a1t 'Abst. zur HBV Schicht wg. Randabstand des VM. bei alfa_VM=90 liegt der VM an der HBV-Schicht dran: a = a1t
            Else
                e1cDav = M13.aVM.a1c 'bei alfa_VM=1,5708 liegt der VM um halbe Schraubentiefe von der HBV-Schicht entfernt a = a1t - tiefe/2
            End If
            e1tDav = M13.aVM.a2c     'Abstand zur Schichtmitte wegen Trennfuge: Bei alfa_VM=90 ist a2 = a2c

            ' Slots 0..GesamtB hold the heights and GesamtB+1..2*GesamtB+1 the widths. Next come
            ' one edge distance, n90-1 row spacings, the closing edge distance, four longitudinal
            ' chains, the count summary and finally tS. With GesamtB = 1 and n90 = 2, that gives
            ' 13 entries, indices 0 to 12.
            ReDim BemKetten(0 To 2 * (GesamtB + 1) - 1 + 5 + n90 + 2)   '+2 wegen Masskette für VM querabstand und dem Bauteilabstand t_s '+5 wegen Masskette für VM Längsabstand

        Else
            ' The fixed proportions are derived from TQH. For TQH = 24 at 90 degrees with
            ' Setztiefe > 0: VMrefPntX = 1.2, TQL = 21.6 - 1.2 = 20.4, e1Dav = max(28.8, 3) =
            ' 28.8, LiDav = 1.5 and e1cDav = 3.
            tiefe = 0.6
            file = -1
            If HBV Then
                VMrefPntX = Math.Max(0, PaintPositionH(0) / Math.Sin(VMwinkel2) - 5)
            Else
                If M13.QuerschnittsWerte_t0.TQS(0).VM.VM_ParaM03.Setztiefe > 0 Then
                    VMrefPntX = 0.05 * TQH
                Else
                    VMrefPntX = 0
                End If
            End If
            TQL = 0.9 * TQH / Math.Sin(VMwinkel2) - VMrefPntX

            ' Only one fastener row is drawn in the cross section in this case.
            n90 = 1
            e1Dav = Math.Max(1.2 * TQH, 5 * tiefe / Math.Sin(VMwinkel2))
            LiDav = 2.5 * tiefe
            e1cDav = 5 * tiefe
            e1tDav = h(0) / 2

            ' Height and width chains, and the last entry for the joint chain tS.
            ReDim BemKetten(0 To 2 * (GesamtB + 1))
        End If


        If n90 = 1 Then
            e1tDav = h(0) / 2
        End If

#Region "Festlegung der maximale Größe des Zeichnenbehälteres"
        Dim Bt1, PosRefPnt, VMangleY, PaintScale_x, PaintScale_y, PaintScale As Single
        ' VMangleY is the horizontal projection of the fastener length, which is zero at 90
        ' degrees.
        VMangleY = TQL * Math.Cos(VMwinkel2)
        ' The width term covers two longitudinal segments of width 2*e1cDav+e1Dav+VMangleY, a 5%
        ' gap and a margin, plus the widest cross section. The height term leaves 15% of TQH for
        ' the end markers. Taking the smaller scale keeps the aspect ratio. Example:
        ' 800/(2.1*40+12) ≈ 8.33 against 600/(1.15*24) ≈ 21.7 gives 8.33.
        PaintScale_x = BruttoWidthOffset / (2.1 * (2 * e1cDav + e1Dav + VMangleY) + Bmax_BT1)
        PaintScale_y = BruttoHeightOffset / (1.15 * TQH)
        PaintScale = Math.Min(PaintScale_x, PaintScale_y)
        PaintScale_x = PaintScale
        PaintScale_y = PaintScale

        'Festlegung des Anfangspunktes der Grafikzeichnung (bottomLeftOrginPoint)
        BasePnt.X = 0
        BasePnt.Y = 0
        ' Bt1 is the x position right of both longitudinal segments: the left margin plus 2.05
        ' segment widths.
        Bt1 = (PicScale * 54 + 2.05 * (2 * e1cDav + e1Dav + VMangleY) * PaintScale_x)   'Breite des ersten BT
        ' From here on, dltH is the running pixel offset of the next layer's top edge.
        dltH = 0

#End Region

#Region "Breite und Höhe der jeweiligen HBT Teile"
        'Breite und Höhe der HBT Teile
        Dim SH(3) As System.Drawing.PointF
        Dim SH2(3) As System.Drawing.PointF
        ' SH holds the corners of one rectangle: 0 top-right, 1 bottom-right, 2 bottom-left, 3
        ' top-left. Y grows downwards on the Graphics surface.
        For j = 0 To GesamtB

            SH(0).X = Bt1 - PicScale * PIC_DistanceMiddleLeft
            ' The stack starts 1.15*TQH above the bottom margin, so roughly 0.15*TQH of scaled
            ' space remains below it for the end markers.
            SH(0).Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - PaintScale_y * 1.15 * TQH + dltH

            SH(1).X = SH(0).X
            SH(1).Y = SH(0).Y + PaintScale_y * PaintPositionH(j)

            SH(2).X = SH(1).X - (2 * e1cDav + e1Dav + VMangleY) * PaintScale_x
            SH(2).Y = SH(1).Y

            SH(3).X = SH(2).X
            SH(3).Y = SH(0).Y

            PntSysLastBT = SH(0).X
            dltH += SH(1).Y - SH(0).Y

            ' With exactly two layers, the scaled gap tsp is inserted below the first layer and
            ' drawn as its own strip in each of the three views.
            If GesamtB = 1 And j = 0 Then
                'Schraubenüberstand obere HBV-Schicht
                dltH += PaintScale_y * tsp
                If tsp > 0 Then
                    SH2(0) = SH(1)
                    SH2(3) = SH(2)
                    SH2(1).X = SH2(0).X
                    SH2(1).Y = SH2(0).Y + PaintScale_y * tsp
                    SH2(2).X = SH2(3).X
                    SH2(2).Y = SH2(1).Y
                    draw_Balkenabschnitt(Display, BasePnt, 0, SH2, "22S2", MyColorTimberHH, MyColorBlack)  'obere HBT1 Schicht
                End If
            End If

            ' In Modul13 every layer uses the timber colour. In other modules the first layer is
            ' filled with the concrete colour.
            If CurCalModul.Key = "Modul13" Or j > 0 Then
                draw_Balkenabschnitt(Display, BasePnt, 0, SH, "22S2", MyColorTimberSH, MyColorBlack)
            Else
                draw_Balkenabschnitt(Display, BasePnt, 0, SH, "22S2", MyColorConcrete, MyColorBlack)
            End If

            ' Height chain j is vertical (90 degrees) and runs from the bottom to the top corner
            ' of the right segment.
            With BemKetten(j)
                .NameOfTextBox = ""
                .BasePnt1 = SH(1)
                .BasePnt2 = SH(0)
                .BemText = ""
                .Angle = 90
                .Distance = PicScale * BEM_Distance
                .AltPos = "C"
            End With


            ' The second, left segment sits 5% of a segment width further left and keeps the Y
            ' values of this layer.
            SH(0).X = SH(3).X - PaintScale_x * 0.05 * (2 * e1cDav + e1Dav + VMangleY)
            SH(1).X = SH(0).X
            SH(2).X = SH(1).X - (2 * e1cDav + e1Dav + VMangleY) * PaintScale_x
            SH(3).X = SH(2).X

            If GesamtB = 1 And j = 0 Then
                If tsp > 0 Then
                    SH2(0) = SH(1)
                    SH2(3) = SH(2)
                    ' Only X is updated here; SH2 keeps the Y values set for the right segment in
                    ' this iteration.
                    SH2(1).X = SH2(0).X
                    SH2(2).X = SH2(3).X
                    draw_Balkenabschnitt(Display, BasePnt, 0, SH2, "S222", MyColorTimberHH, MyColorBlack)
                End If
            End If


            If CurCalModul.Key = "Modul13" Or j > 0 Then
                draw_Balkenabschnitt(Display, BasePnt, 0, SH, "S222", MyColorTimberSH, MyColorBlack)
            Else
                draw_Balkenabschnitt(Display, BasePnt, 0, SH, "S222", MyColorConcrete, MyColorBlack)
            End If

            ' VBemker keeps the left edge of the left segment. The end markers, the span chain and
            ' the loads all start there.
            VBemker = SH(3).X

            'Breite der HBT Teile
            SH(0).X = Bt1 + PicScale * PIC_DistanceMiddleRight + PaintScale_x * (Bmax_BT1 - h(j)) / 2
            SH(1).X = SH(0).X
            SH(2).X = SH(1).X + h(j) * PaintScale_x
            SH(3).X = SH(2).X

            If GesamtB = 1 And j = 0 Then
                If tsp > 0 Then
                    SH2(0) = SH(1)
                    SH2(3) = SH(2)
                    SH2(1).X = SH2(0).X
                    SH2(2).X = SH2(3).X
                    draw_Balkenabschnitt(Display, BasePnt, 0, SH2, "2222", MyColorTimberHH, MyColorBlack)
                End If
            End If

            If CurCalModul.Key = "Modul13" Or j > 0 Then
                draw_Balkenabschnitt(Display, BasePnt, 0, SH, "2222", MyColorTimberHH, MyColorBlack)
            Else
                draw_Balkenabschnitt(Display, BasePnt, 0, SH, "2222", MyColorConcrete, MyColorBlack)
            End If

            i = GesamtB + 1 + j
            BemKetten(i).NameOfTextBox = ""
            ' The condition is true for every layer except the last. Those width chains sit along
            ' the top edge and move further out as j grows; the last layer is dimensioned along
            ' its bottom edge. With GesamtB = 1: j = 0 at -1.5 and j = 1 at +0.75 times
            ' PicScale*BEM_Distance.
            If j / 2 < (GesamtB) / 2 Then   '1. Hälfte, von links nach rechts
                BemKetten(i).BasePnt1 = SH(0)
                BemKetten(i).BasePnt2 = SH(3)
                BemKetten(i).Distance = -(j + 2) * 0.75 * PicScale * BEM_Distance '24px=10mm =ca. 0.8cm
            Else 'Teilstücke > 1. Hälfte: von rechts nach links
                BemKetten(i).BasePnt1 = SH(1)
                BemKetten(i).BasePnt2 = SH(2)
                BemKetten(i).Distance = (j - Math.Floor(GesamtB / 2)) * 0.75 * PicScale * BEM_Distance   '24px=10mm =ca. 0.8cm
            End If
            BemKetten(i).BemText = ""
            BemKetten(i).Angle = 0
            BemKetten(i).AltPos = "R"

            ' LastPnt.X is the left edge of the first cross section, where the fastener
            ' edge-distance chains begin.
            If j = 0 Then LastPnt.X = SH(0).X   'Kordinaten Punkt für  Abstand HBV bis Schraubenpunkt

        Next j
#End Region

#Region "Beschriftung der Bauteilteile"
        ' Labels show the stored TQS sizes rather than the substituted default sizes. When
        ' GeoFromInput is False, the drawn proportions can therefore differ from the printed
        ' numbers.
        i = 0
        If CurCalModul.Key = "Modul13" Then
            BemKetten(i).NameOfTextBox = "txt_hT2"
        Else
            BemKetten(i).NameOfTextBox = "txt_hBeton"
        End If
        BemKetten(i).BemText = M13.QuerschnittsWerte_t0.TQS(0).QGeo.h.ToString("0.0")

        i = GesamtB + 1
        BemKetten(i).NameOfTextBox = "txt_bT2"
        BemKetten(i).BemText = M13.QuerschnittsWerte_t0.TQS(0).QGeo.b.ToString("0.0")

        i = 1
        BemKetten(i).NameOfTextBox = "txt_hT1"
        BemKetten(i).BemText = M13.QuerschnittsWerte_t0.TQS(1).QGeo.h.ToString("0.0")

        i = GesamtB + 2
        BemKetten(i).NameOfTextBox = "txt_bT1"
        BemKetten(i).BemText = M13.QuerschnittsWerte_t0.TQS(1).QGeo.b.ToString("0.0")

        If GesamtB = 2 Then
            i = 2
            BemKetten(i).NameOfTextBox = "txt_hT3"
            BemKetten(i).BemText = M13.QuerschnittsWerte_t0.TQS(2).QGeo.h.ToString("0.0")

            i = GesamtB + 3
            BemKetten(i).NameOfTextBox = "txt_bT1"
            BemKetten(i).BemText = M13.QuerschnittsWerte_t0.TQS(2).QGeo.b.ToString("0.0")
        End If
#End Region


#Region "Schraubendarstellung in der Grafik"
        'Basispunkt Schraube linkes Ende, untere Schraubenreihe oder obere Schraubenreihe
        'SchraubenPnt.x = Schraube für linkes Ende; SchraubenPnt.y = angelegter Punkt des HBV für rechstes Ende

        LastPnt.Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - PaintScale_y * (1.15 * TQH)

        ' When OrtSelect is 0, the fastener starts VMrefPntX*sin below the top face of the stack.
        ' When it is 1, it starts that far above the bottom face, 0.15*TQH above the margin.
        SchraubenPnt.Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - PaintScale_y * ((1.15 - OrtSelect) * TQH - (-1) ^ OrtSelect * VMrefPntX * Math.Sin(VMwinkel2))
        ' The n90 rows, spaced LiDav apart, are centred within the widest layer. With Bmax 12, n90
        ' = 2 and LiDav 4, the first row is 4 from the left edge.
        PosRefPnt = Bt1 + PicScale * PIC_DistanceMiddleRight + PaintScale_x * (Bmax_BT1 - (n90 - 1) * LiDav) / 2
        'Verschiebung des Systempunktes (Anfangspunkt der Verschraubung zwischen HBT1 vom rechten Rand des HBT2)

        'Darstellung der VM in der Grafikansicht

        If SelSr Then
            ' The first edge-distance chain runs from the cross-section edge to the first row. Its
            ' text is half the remaining width of layer 0.
            i = 2 * (GesamtB + 1) - 1 + 1
            BemKetten(i).NameOfTextBox = ""
            BemKetten(i).BasePnt1 = LastPnt
            BemKetten(i).BasePnt2.X = PosRefPnt
            BemKetten(i).BasePnt2.Y = LastPnt.Y
            BemKetten(i).BemText = (0.5 * ((h(0) - (n90 - 1) * LiDav))).ToString("0.0")
            BemKetten(i).Angle = 0
            BemKetten(i).Distance = -0.75 * PicScale * BEM_Distance
            BemKetten(i).AltPos = "L"
        End If

        For i = 1 To n90    'je Dübelstreifen
            SchraubenPnt.X = PosRefPnt + (i - 1) * PaintScale_x * LiDav
            ' In the cross section each row is drawn vertically, pointing up or down according to
            ' OrtSelect. Its length is the vertical projection TQL*sin.
            draw_SchraubenAnsicht(Display, SchraubenPnt, ((-1) ^ OrtSelect) * 90, TQL * Math.Sin(VMwinkel2) * PaintScale, tiefe * PaintScale, 1, file, PaintScale)
            'Zeichnet die erste Schraube und leere Masskette von Schraube zu Schraube, wenn Anzahl der reihen größer als 1 ist.
            If i > 1 And SelSr Then
                i1 = (2 * (GesamtB + 1) - 1 + i)
                BemKetten(i1).NameOfTextBox = ""

                BemKetten(i1).BasePnt1 = BemKetten(i1 - 1).BasePnt2
                BemKetten(i1).BasePnt2.X = SchraubenPnt.X
                BemKetten(i1).BasePnt2.Y = BemKetten(i1).BasePnt1.Y
                BemKetten(i1).BemText = LiDav.ToString("0.0")
                BemKetten(i1).Angle = 0
                BemKetten(i1).Distance = -0.75 * PicScale * BEM_Distance
                BemKetten(i1).AltPos = "C"
            End If
        Next i

        If SelSr Then
            ' The closing edge distance runs from the last row to the right edge of the first
            ' layer.
            i = 2 * (GesamtB + 1) + n90
            BemKetten(i).NameOfTextBox = ""
            BemKetten(i).BasePnt1 = BemKetten(i - 1).BasePnt2
            BemKetten(i).BasePnt2.X = LastPnt.X + h(0) * PaintScale_x
            BemKetten(i).BasePnt2.Y = BemKetten(i).BasePnt1.Y
            BemKetten(i).BemText = (0.5 * (h(0) - (n90 - 1) * LiDav)).ToString("0.0")
            BemKetten(i).Angle = 0
            BemKetten(i).Distance = -0.75 * PicScale * BEM_Distance
            BemKetten(i).AltPos = "R"
        End If

        ' The first longitudinal fastener sits e1cDav left of the right segment's right edge. When
        ' bottom-up, it moves a further VMangleY left so that the inclined fastener stays inside
        ' the segment. At 45 degrees top-down, the angle passed is 135.
        SchraubenPnt.X = Bt1 - PicScale * PIC_DistanceMiddleLeft - PaintScale_x * (e1cDav + OrtSelect * VMangleY)

        'Zeichnen von Anordnungsparameter, wenn nur eine Reihe verbunden ist und wenn auch mehrere reihen verbunden sind

        draw_SchraubenAnsicht(Display, SchraubenPnt, 180 - VMwinkel + OrtSelect * 180, TQL * PaintScale, tiefe * PaintScale, 1, file, PaintScale)
        If SelSr Then
            i = 2 * (GesamtB + 1) + n90 + 1
            BemKetten(i).NameOfTextBox = ""
            BemKetten(i).BasePnt1.X = SchraubenPnt.X
            BemKetten(i).BasePnt1.Y = LastPnt.Y
            BemKetten(i).BasePnt2.X = PntSysLastBT
            BemKetten(i).BasePnt2.Y = BemKetten(i).BasePnt1.Y
            BemKetten(i).BemText = (e1cDav + VMangleY).ToString("0.0")
            BemKetten(i).Angle = 0
            BemKetten(i).Distance = -0.75 * PicScale * BEM_Distance
            BemKetten(i).AltPos = "R"
        End If


        ' The second fastener in the right segment sits one spacing e1Dav further left.
        SchraubenPnt.X = SchraubenPnt.X - PaintScale_x * e1Dav
        draw_SchraubenAnsicht(Display, SchraubenPnt, 180 - VMwinkel + OrtSelect * 180, TQL * PaintScale, tiefe * PaintScale, 1, file, PaintScale)
        If SelSr Then
            i = 2 * (GesamtB + 1) + n90 + 2
            BemKetten(i).NameOfTextBox = ""
            BemKetten(i).BasePnt1.X = SchraubenPnt.X
            BemKetten(i).BasePnt1.Y = LastPnt.Y
            BemKetten(i).BasePnt2 = BemKetten(i - 1).BasePnt1
            BemKetten(i).BemText = e1Dav.ToString("0.0")
            BemKetten(i).Angle = 0
            BemKetten(i).Distance = -0.75 * PicScale * BEM_Distance
            BemKetten(i).AltPos = "L"
        End If

        ' In the left segment, 2.05 segment widths back from the right lands on VBemker. The
        ' fastener is placed e1cDav (plus VMangleY when bottom-up) to the right of it and drawn
        ' mirrored with angle VMwinkel.
        SchraubenPnt.X = Bt1 - PicScale * PIC_DistanceMiddleLeft - PaintScale_x * (2.05 * (2 * e1cDav + e1Dav + VMangleY) - e1cDav - OrtSelect * VMangleY)
        draw_SchraubenAnsicht(Display, SchraubenPnt, VMwinkel + OrtSelect * 180, TQL * PaintScale, tiefe * PaintScale, 1, file, PaintScale)
        If SelSr Then
            i = 2 * (GesamtB + 1) + n90 + 3
            BemKetten(i).NameOfTextBox = ""
            BemKetten(i).BasePnt1.X = VBemker
            BemKetten(i).BasePnt1.Y = LastPnt.Y
            BemKetten(i).BasePnt2.X = SchraubenPnt.X
            BemKetten(i).BasePnt2.Y = LastPnt.Y
            BemKetten(i).BemText = (e1cDav + VMangleY).ToString("0.0")
            BemKetten(i).Angle = 0
            BemKetten(i).Distance = -0.75 * PicScale * BEM_Distance
            BemKetten(i).AltPos = "L"
        End If

        'Verschiebung des Referenzpunktes SchraubenPnt.x für die zweite Schraube des 2.Teilstückes
        SchraubenPnt.X = SchraubenPnt.X + PaintScale_x * e1Dav
        draw_SchraubenAnsicht(Display, SchraubenPnt, VMwinkel + OrtSelect * 180, TQL * PaintScale, tiefe * PaintScale, 1, file, PaintScale)
        If SelSr Then
            i = 2 * (GesamtB + 1) + n90 + 4
            BemKetten(i).NameOfTextBox = ""
            BemKetten(i).BasePnt1 = BemKetten(i - 1).BasePnt2
            BemKetten(i).BasePnt2.X = SchraubenPnt.X
            BemKetten(i).BasePnt2.Y = LastPnt.Y
            BemKetten(i).BemText = e1Dav.ToString("0.0")
            BemKetten(i).Angle = 0
            BemKetten(i).Distance = -0.75 * PicScale * BEM_Distance
            BemKetten(i).AltPos = "R"
        End If

        If SelSr Then
            ' LSys is the number of fasteners per half span. For example, L_Sys 600 with
            ' e1cDav+VMangleY = 10 and e1Dav = 28.8 gives floor(290/28.8) = 10, so LSys = 11. The
            ' text then reads 9x28.8-4.0-9x28.8, because two fasteners per side are already drawn
            ' and 600 - 2*(10+288) = 4.
            LSys = CInt(1 + Math.Floor((M13.Eingabe.L_Sys / 2 - (e1cDav + VMangleY)) / e1Dav))
            i = UBound(BemKetten) - 1
            BemKetten(i).NameOfTextBox = ""
            BemKetten(i).BasePnt1 = BemKetten(2 * (GesamtB + 1) + n90 + 4).BasePnt2
            BemKetten(i).BasePnt2 = BemKetten(2 * (GesamtB + 1) + n90 + 2).BasePnt1
            BemKetten(i).BemText = (LSys - 2).ToString("0") & "x" & e1Dav.ToString("0.0") & "-" & (M13.Eingabe.L_Sys - 2 * (e1cDav + VMangleY + (LSys - 1) * e1Dav)).ToString("0.0") & "-" & (LSys - 2).ToString("0") & "x" & e1Dav.ToString("0.0")
            BemKetten(i).Angle = 0
            BemKetten(i).Distance = -0.75 * PicScale * BEM_Distance
            BemKetten(i).AltPos = "C"
        End If
#End Region

#Region "Zeichnen der Trennflächen beim Auswählen der SH in der Grafik"

        'Festlegen, welches Eingabefeld ist aktiv wenn ULS-Grafik aktiv ist
        i = UBound(BemKetten)
        If CurCalModul.Key = "Modul15" Then
            BemKetten(i).NameOfTextBox = "txt_hT2"
        Else
            BemKetten(i).NameOfTextBox = "txt_tS"
        End If
        BemKetten(i).BasePnt1 = BemKetten(1).BasePnt2
        BemKetten(i).BasePnt2 = BemKetten(0).BasePnt1
        BemKetten(i).BemText = tsp.ToString("0.0")
        BemKetten(i).Angle = 90
        BemKetten(i).Distance = PicScale * BEM_Distance
        BemKetten(i).AltPos = "T"

        'Trennflächen zeichnen
        ReDim SH(2)
        SH(0).X = VBemker
        SH(0).Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - PaintScale_y * 0.15 * TQH
        SH(1).X = SH(0).X + PaintScale_x * 0.15 * 0.6 * TQH
        SH(1).Y = SH(0).Y + PaintScale_x * 0.15 * TQH
        SH(2).X = SH(0).X - PaintScale_x * 0.15 * 0.6 * TQH
        SH(2).Y = SH(0).Y + PaintScale_x * 0.15 * TQH
        draw_Balkenabschnitt(Display, BasePnt, 0, SH, "222", MyColorBlack, MyColorBlack)

        ' The same triangle is drawn again under the right end of the right segment.
        SH(0).X = PntSysLastBT
        SH(1).X = SH(0).X + PaintScale_x * 0.15 * 0.6 * TQH
        SH(2).X = SH(0).X - PaintScale_x * 0.15 * 0.6 * TQH
        draw_Balkenabschnitt(Display, BasePnt, 0, SH, "222", MyColorBlack, MyColorBlack)

#End Region

#Region "Erstellen der Längenkette, Anzahl der Reihen, zwischen den Endpunkten der VMs"
        'Erweiterung zur optionalen Ausschaltung der Darstellung wenn Variant_bem = 0 
        'Erstellen der Längenkette des 1. Trägers

        If M13.Eingabe.Var_Bem = 0 Then
            ReDim Preserve BemKetten(UBound(BemKetten) + 1)
            i = UBound(BemKetten)
            BemKetten(i).NameOfTextBox = "txt_LSys"
            BemKetten(i).BasePnt1.X = VBemker
            BemKetten(i).BasePnt1.Y = LastPnt.Y
            BemKetten(i).BasePnt2.X = PntSysLastBT
            BemKetten(i).BasePnt2.Y = LastPnt.Y
            BemKetten(i).BemText = M13.Eingabe.L_Sys.ToString("0")
            BemKetten(i).Angle = 0
            BemKetten(i).Distance = -1.5 * PicScale * BEM_Distance
            BemKetten(i).AltPos = "C"
        End If

#End Region

#Region "Einzeichnen der Streckenlast, Art der Darstellung in Abhängigkeit von Modul"

        'Festlegung der Darstellung, mit Lastbezogener Darstellung oder mit normaler Farbe
        If M13.Eingabe.Var_Bem = 0 Then
            ' One load line is drawn per segment, 2.25*24 scaled units above the stack. Both are
            ' highlighted while the g or q field is being edited.
            TrennPnt1.X = VBemker
            TrennPnt1.Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - PaintScale_y * 1.15 * TQH - 2.25 * PicScale * 24
            TrennPnt2.X = VBemker + PaintScale_x * (2 * e1cDav + e1Dav + VMangleY)
            TrennPnt2.Y = TrennPnt1.Y
            If NameOfCurTBox = "txt_g" Or NameOfCurTBox = "txt_q" Then
                draw_Streckenlast(Display, TrennPnt1, TrennPnt2, "Q", 0.5 * PicScale * 24, Color.Gray, MyColorHighlight)
            Else
                draw_Streckenlast(Display, TrennPnt1, TrennPnt2, "Q", 0.5 * PicScale * 24, Color.Gray, MyColorBlack)
            End If

            ' The second load starts 5% of a segment width right of the left segment's right edge,
            ' matching the gap between the two segments.
            TrennPnt1.X = VBemker + PaintScale_x * 1.05 * (2 * e1cDav + e1Dav + VMangleY)
            TrennPnt2.X = PntSysLastBT
            If NameOfCurTBox = "txt_g" Or NameOfCurTBox = "txt_q" Then
                draw_Streckenlast(Display, TrennPnt1, TrennPnt2, "Q", 0.5 * PicScale * 24, Color.Gray, MyColorHighlight)
            Else
                draw_Streckenlast(Display, TrennPnt1, TrennPnt2, "Q", 0.5 * PicScale * 24, Color.Gray, MyColorBlack)
            End If
        End If
#End Region

        'Grafikbemassung
        '----------------
        draw_Bemassung(Display, NameOfCurTBox)

    End Sub

#End Region
End Module
