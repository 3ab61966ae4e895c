' Draws a sketch of the M14 screw connection onto a Graphics surface. On the left is a side view
' made of two broken-off pieces that show the screw heads in their pattern. To its right is a
' cross-section of the middle timber, one or two side members (timber or a steel profile) and the
' inclined screws. PaintGraphikM14 first settles member sizes, end distances, spacing and screw
' length, then takes one uniform scale from the page area, and draws from left to right. While
' drawing it fills fixed slots of the shared BemKetten array with dimension chains, which
' draw_Bemassung renders at the end. SrListe(SrIndex) is read in both branches, so SrIndex must be
' a valid index even when SelSr is False.
Option Strict Off
Option Explicit On

Module Mod_StatikM14_Grafik

    ''' <summary>
    ''' SelSr True takes diameter, length and setting depth from the chosen screw and sizes
    ''' BemKetten for the full set of chains; False uses placeholder values and a short array.
    ''' GeoFromInput True keeps zero member sizes as they are instead of filling them in.
    ''' </summary>
    Public Sub PaintGraphikM14(ByVal Display As Graphics, ByVal M14 As StatikM14, ByVal NameOfCurTBox As String, ByVal SelSr As Boolean, ByVal PrintSrBem As Boolean, ByVal SrIndex As Integer, ByVal GeoFromInput As Boolean)

        Dim e_sr As Single, d_sr As Single
        Dim aPnt As PointF 'Achsenpunkt der Schraubendarstellung
        Dim R As Integer
        Dim Achsenpunkt As PointF, nAX As PointF, nAY As PointF
        Dim tStahl As Single
        Dim e1_sr As Single
        Dim dDiffSr As Single
        Dim ALFA_grad As Single
        Dim ALFA_rad As Single
        Dim t1 As Single
        Dim Lk As Single
        Dim tsr1 As Single
        Dim t2 As Single
        Dim i As Integer, k3 As Integer, K1 As Integer
        Dim MyPen1 As Pen
        Dim rSr As Single
        Dim HSr As Single
        Dim ux As Single
        Dim GroupNumber As Integer = -1
        Dim h1 As Single
        Dim hmax As Single 'max Holzhöhe
        Dim hmin As Single 'min Holzhöhe
        Dim h2 As Single
        Dim l_s As Single 'Schraubenlaenge
        ' Drawing area left after fixed margins scaled by PicScale; together with hGrafik it
        ' decides the scale DxSr/DySr below.
        Dim bGrafik As Single = PageProperties.BruttoWidth - PicScale * 159.0
        Dim hGrafik As Single = PageProperties.BruttoHeight - PicScale * 124

        ' The input angle is turned into its complement, so an input of 90 gives ALFA_rad = 0 and
        ' an input of 0 gives 90 degrees.
        ALFA_grad = 90 - M14.Eingabe.ALFA_Sr_GRAD
        ALFA_rad = ALFA_grad / 180 * System.Math.PI
        h1 = M14.Para.Holz2.h

        Dim TmpPTF As PointF
        Dim nVM As Integer
        Dim PointArrayF As PointF()
        Dim PsKopf As Single
        Dim dVM As Single
        Dim nh_c1 As String, nt1 As String, nt2 As String, nt_c1 As String
        Dim nh1 As String = M14.Para.Holz2.h.ToString("0.0")

        t1 = M14.Para.Holz2.t
        nt1 = M14.Para.Holz2.t.ToString("0.0")

        Dim nh2 As String

        ' The second member is either timber Holz1 or a steel section, whose width b takes the
        ' role of t2 and whose wall thickness tStahl is kept for placing the screw.
        If M14.Eingabe.VerstaerkungHolz Then
            h2 = M14.Para.Holz1.h
            nh2 = M14.Para.Holz1.h.ToString("0.0")
            t2 = M14.Para.Holz1.t
            nt2 = M14.Para.Holz1.t.ToString("0.0")
        Else
            h2 = M14.Para.Stahl.Querschnittswerte.h
            nh2 = M14.Para.Stahl.Querschnittswerte.h.ToString("0.0")
            t2 = M14.Para.Stahl.Querschnittswerte.b
            nt2 = M14.Para.Stahl.Querschnittswerte.b.ToString("0.0")
            tStahl = M14.Para.Stahl.t
        End If

        ' Missing sizes are filled in from the complete member: h2=20, t2=8 and h1=t1=0 give
        ' t1=16, h1=20. If neither pair is complete, both are replaced by 24/12 and 24/6,
        ' overwriting any partial value.
        If Not GeoFromInput Then

            If h2 > 0 And t2 > 0 Then
                If Not (h1 > 0 And t1 > 0) Then
                    If Not (t1 > 0) Then t1 = 2 * t2
                    If Not (h1 > 0) Then h1 = h2
                End If
            ElseIf h1 > 0 And t1 > 0 Then
                If Not (h2 > 0 And t2 > 0) Then
                    If Not (t2 > 0) Then t2 = t1 / 2
                    If Not (h2 > 0) Then h2 = h1
                End If
            Else
                h1 = 24 : t1 = 12
                h2 = h1 : t2 = 6
            End If

        End If

        ' hmax sets the height of the drawing band and the vertical scale; hmin is the height of
        ' the second side-view outline; tsr1, the thinner member, limits a screw that does not go
        ' through.
        hmax = System.Math.Max(h2, h1)
        hmin = System.Math.Min(h2, h1)

        tsr1 = System.Math.Min(t2, t1)

        ' Total thickness across all members, e.g. t1=12, nBauteile=2, t2=6 gives Lk=24.
        Lk = t1 + M14.Eingabe.nBauteile * t2

        Dim Flag As Integer
        Dim PntX1 As Single
        Dim PntX3 As Single
        Dim PntX2 As Single
        Dim DxSr As Single
        Dim Ys As Single
        Dim AY As Single
        Dim Pny1 As Single
        Dim DySr As Single
        Dim Pny2 As Single
        Dim PointArray1F() As PointF
        Dim PointArray() As PointF

        If SelSr Then

            'Schraubendurchmesser
            rSr = Mod_VM_TreeVerwalten.SrListe(SrIndex).d_1
            l_s = Mod_VM_TreeVerwalten.SrListe(SrIndex).l_s

            'Setztiefe
            dVM = M14.Para.VM.Setztiefe

            ' Upper index is 8 + nBauteile + 2*nVM. Slots 0-3 hold the section sizes, 4 holds
            ' LSys, 5 holds bv, 4..7+nBauteile hold end distance and spacing, and the slots after
            ' these hold the vertical chain. UBound-1 holds the row offset and UBound holds the
            ' spacing count.
            ReDim BemKetten(7 + M14.Eingabe.nBauteile + M14.Eingabe.nVM + 1 + (M14.Eingabe.nVM - 1) + 1)

            ' Any VM_ID not listed leaves d_sr and e_sr at 0. d_sr is replaced below, and e_sr is
            ' raised by the Max below.
            If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
                ' At 90 degrees the drawn end distance d_sr and spacing e_sr depend on the screw
                ' type: 10d/5d for the listed IDs and 7d/3d for 614.
                Select Case Mod_VM_TreeVerwalten.SrListe(SrIndex).VM_ID
                    Case 472
                        d_sr = 10 * Mod_VM_TreeVerwalten.SrListe(SrIndex).d_1
                        e_sr = 5 * Mod_VM_TreeVerwalten.SrListe(SrIndex).d_1
                    Case 514, 600, 670, 695
                        d_sr = 10 * Mod_VM_TreeVerwalten.SrListe(SrIndex).d_1
                        e_sr = 5 * Mod_VM_TreeVerwalten.SrListe(SrIndex).d_1
                    Case 614
                        d_sr = 7 * Mod_VM_TreeVerwalten.SrListe(SrIndex).d_1
                        e_sr = 3 * Mod_VM_TreeVerwalten.SrListe(SrIndex).d_1
                End Select
            Else
                ' For any other angle both values are 5 times the screw diameter d_1.
                d_sr = 5 * Mod_VM_TreeVerwalten.SrListe(SrIndex).d_1
                e_sr = 5 * Mod_VM_TreeVerwalten.SrListe(SrIndex).d_1
            End If

        Else
            ' Without a chosen screw a fixed drawing radius is used, so d_sr becomes 6 (10 x 0.6)
            ' at 90 degrees and 3 (5 x 0.6) otherwise.
            rSr = 0.6

            GroupNumber = -1
            If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
                d_sr = 10 * rSr
                ' e_sr still reads d_1 from SrListe(SrIndex), so the list entry is needed here
                ' too.
                e_sr = 5 * Mod_VM_TreeVerwalten.SrListe(SrIndex).d_1
            Else
                d_sr = 5 * rSr
                e_sr = 5 * Mod_VM_TreeVerwalten.SrListe(SrIndex).d_1
            End If

            If M14.Ergebnisse.SchraubeDurchgehend Then
                ' Screw length is 90% of the shorter of two paths along the inclined axis: across
                ' the thickness, or across hmin. At ALFA_rad = 0, Sin is 0 and the height term
                ' becomes infinite in floating point, so the thickness term wins.
                l_s = 0.9 * System.Math.Min(Lk / System.Math.Cos(ALFA_rad), hmin / System.Math.Sin(ALFA_rad))
            Else
                l_s = 0.9 * System.Math.Min((2 * tsr1) / System.Math.Cos(ALFA_rad), hmin / System.Math.Sin(ALFA_rad))
            End If

            ' Only a nonzero setting depth in the input produces the nominal depth of 5% of t2.
            If M14.Para.VM.Setztiefe > 0 Then
                dVM = 0.05 * t2
            Else
                dVM = 0
            End If

            ' Only section sizes, LSys and bv are dimensioned without a chosen screw; index 4
            ' still fits because the upper bound is at least 4.
            ReDim BemKetten(3 + M14.Eingabe.nBauteile)

        End If

        ' For screw type 472 the setting depth is recomputed so the screw is centred in the
        ' member: half the usable inclined length minus half the screw length. For example, t2=6
        ' at ALFA_rad=0 gives 6 - l_s/2.
        If Mod_VM_TreeVerwalten.SrListe(SrIndex).VM_ID = 472 Then
            If M14.Eingabe.RichtungVH Then
                If ALFA_rad = 0 Then
                    dVM = t2 - l_s / 2
                Else
                    dVM = System.Math.Min(t2 / System.Math.Cos(ALFA_rad), 0.5 * h2 / System.Math.Sin(ALFA_rad)) - l_s / 2
                End If
            Else
                If ALFA_rad = 0 Then
                    dVM = t1 - l_s / 2
                Else
                    dVM = System.Math.Min(t1 / System.Math.Cos(ALFA_rad), 0.5 * h1 / System.Math.Sin(ALFA_rad)) - l_s / 2
                End If
            End If
        End If

        ' Without a computed spacing the pattern is fixed at four heads and the end distance is
        ' the minimum d_sr.
        If M14.Ergebnisse.eVM = 0 Then
            e1_sr = d_sr
            ux = 0
            nVM = 4
        Else
            ' Number of heads per line, at least 4. LSys=100 and eVM=30 give Ceiling(3.33)=4. The
            ' leftover (100-90)/2=5 becomes the end distance, raised to d_sr=6 if smaller, and the
            ' spacing is spread again as (100-12)/3=29.33.
            nVM = CInt(System.Math.Max(4, System.Math.Ceiling(M14.Eingabe.LSys / M14.Ergebnisse.eVM))) 'Neue Anzahl der Verbindungsmittel

            e1_sr = (M14.Eingabe.LSys - (nVM - 1) * M14.Ergebnisse.eVM) / 2
            If e1_sr < d_sr Then e1_sr = d_sr
            ux = (M14.Eingabe.LSys - 2 * e1_sr) / (nVM - 1)

        End If

        ' From here d_sr is the real end distance; nh_c1 keeps its unclamped value as the label
        ' text.
        d_sr = e1_sr

        nh_c1 = d_sr.ToString("0.0")

        ' The drawn size is clamped so narrow members still fit: for hmax=24 the end distance is
        ' drawn at most 15, although the label shows the real value.
        If d_sr / hmax > 0.625 Then d_sr = 0.625 * hmax

        ' With real spacing the drawn spacing is at least ux; otherwise it is at least hmax. It is
        ' then capped at 1.25*hmax (30 for hmax=24).
        If ux = 0 Then
            e_sr = System.Math.Max(hmax, e_sr)
        Else
            e_sr = System.Math.Max(ux, e_sr)
        End If

        If e_sr / hmax > 1.25 Then e_sr = 1.25 * hmax

        ' Offset between the two head rows when two rows are drawn: fixed 1.5 for type WT-T,
        ' otherwise 2.5 times the diameter.
        Select Case Mod_VM_TreeVerwalten.SrListe(SrIndex).VM_Typ
            Case "WT-T"
                dDiffSr = 1.5
            Case Else
                dDiffSr = 2.5 * Mod_VM_TreeVerwalten.SrListe(SrIndex).d_1
        End Select

        ' Label for the spacing; it stays "0.0" when eVM is 0.
        nt_c1 = ux.ToString("0.0")

        ' Width needed in model units: two side-view pieces of (1.5*d_sr + e_sr) each, plus a 5%
        ' gap between them, plus the cross-section thickness Lk.
        DxSr = bGrafik / (2.05 * (1.5 * d_sr + e_sr) + Lk)

        DySr = hGrafik / (1.15 * hmax)

        ' The smaller of the two scales is used in both directions so shapes are not distorted;
        ' PsKopf also scales heads and screw lengths.
        PsKopf = System.Math.Min(DxSr, DySr)

        DxSr = PsKopf
        DySr = PsKopf

        Achsenpunkt.X = 0
        Achsenpunkt.Y = 0

        'Holz 1
        PntX1 = PicScale * 73.0 + 2.05 * (1.5 * d_sr + e_sr) * DxSr

        ' First side-view piece, full height hmax, extending leftward from PntX1 minus the middle
        ' margin.
        ReDim PointArrayF(3)

        PointArrayF(0).X = PntX1 - PicScale * PIC_DistanceMiddleLeft
        PointArrayF(0).Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - DySr * 1.15 * hmax
        PointArrayF(1).X = PointArrayF(0).X
        PointArrayF(1).Y = PointArrayF(0).Y + DySr * hmax
        PointArrayF(2).X = PointArrayF(1).X - (1.5 * d_sr + e_sr) * DxSr
        PointArrayF(2).Y = PointArrayF(1).Y
        PointArrayF(3).X = PointArrayF(2).X
        PointArrayF(3).Y = PointArrayF(0).Y

        ' PntX2 is the right edge of the side view; Pny1 and Pny2 are its top and bottom, reused
        ' as end points of the vertical chain.
        PntX2 = PointArrayF(0).X
        Pny1 = PointArrayF(0).Y
        Pny2 = PointArrayF(1).Y
        Mod_GrafikGrundelementeBauteileTeil1.draw_Balkenabschnitt(Display, Achsenpunkt, 0, PointArrayF, "22S2", MyColorTimberSH, MyColorBlack)

        ' Second piece placed left of the first with a gap of 5% of a piece width.
        PointArrayF(0).X = PointArrayF(3).X - 0.05 * (1.5 * d_sr + e_sr) * DxSr
        PointArrayF(1).X = PointArrayF(0).X
        PointArrayF(2).X = PointArrayF(1).X - (1.5 * d_sr + e_sr) * DxSr
        PointArrayF(3).X = PointArrayF(2).X

        Mod_GrafikGrundelementeBauteileTeil1.draw_Balkenabschnitt(Display, Achsenpunkt, 0, PointArrayF, "S222", MyColorTimberSH, MyColorBlack)

        ' PntX3 is the left edge of the side view; heads and chains are measured from PntX3 and
        ' PntX2.
        PntX3 = PointArrayF(3).X

        ' Both pieces are drawn again at height hmin, centred in the hmax band by the offset
        ' 0.5*(hmax-hmin); when h1 = h2 the outlines coincide.
        PointArrayF(0).X = PntX1 - PicScale * PIC_DistanceMiddleLeft
        PointArrayF(0).Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - DySr * (1.15 * hmax - 0.5 * (hmax - hmin))
        PointArrayF(1).X = PointArrayF(0).X
        PointArrayF(1).Y = PointArrayF(0).Y + DySr * hmin
        PointArrayF(2).X = PointArrayF(1).X - (1.5 * d_sr + e_sr) * DxSr
        PointArrayF(2).Y = PointArrayF(1).Y
        PointArrayF(3).X = PointArrayF(2).X
        PointArrayF(3).Y = PointArrayF(0).Y

        PntX2 = PointArrayF(0).X

        Mod_GrafikGrundelementeBauteileTeil1.draw_Balkenabschnitt(Display, Achsenpunkt, 0, PointArrayF, "22S2", MyColorTimberSH, MyColorBlack)

        PointArrayF(0).X = PointArrayF(3).X - 0.05 * (1.5 * d_sr + e_sr) * DxSr
        PointArrayF(1).X = PointArrayF(0).X
        PointArrayF(2).X = PointArrayF(1).X - (1.5 * d_sr + e_sr) * DxSr
        PointArrayF(3).X = PointArrayF(2).X

        Mod_GrafikGrundelementeBauteileTeil1.draw_Balkenabschnitt(Display, Achsenpunkt, 0, PointArrayF, "S222", MyColorTimberSH, MyColorBlack)

        PntX3 = PointArrayF(3).X

        ' AY is the top edge of the side view, the base line of all horizontal chains there.
        AY = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - DySr * 1.15 * hmax

        ' Slot 4 spans the whole side view from PntX3 to PntX2, gap included, and is labelled with
        ' LSys.
        Dim NbInd As Integer = 4
        BemKetten(NbInd).NameOfTextBox = "txt_LSys"

        BemKetten(NbInd).BasePnt1.Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - DySr * 1.15 * hmax
        BemKetten(NbInd).BasePnt1.X = PntX3
        BemKetten(NbInd).BasePnt2.X = PntX2
        BemKetten(NbInd).BasePnt2.Y = BemKetten(NbInd).BasePnt1.Y
        BemKetten(NbInd).BemText = M14.Eingabe.LSys.ToString("0")
        BemKetten(NbInd).Angle = 0
        BemKetten(NbInd).Distance = -PicScale * 1.5 * 24
        BemKetten(NbInd).AltPos = "C"c

        'Mittelholz
        PointArrayF(0).X = PntX1 + PicScale * 1.5 * 32 + DxSr * t2
        ' Middle timber section, vertically centred in the hmax band; a margin of 48*PicScale plus
        ' t2 leaves room for the left side member.
        PointArrayF(0).Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - DySr * (1.15 * hmax - 0.5 * (hmax - h1))
        PointArrayF(1).X = PointArrayF(0).X + DxSr * t1
        PointArrayF(1).Y = PointArrayF(0).Y
        PointArrayF(2).X = PointArrayF(1).X
        PointArrayF(2).Y = PointArrayF(1).Y + DySr * h1
        PointArrayF(3).X = PointArrayF(0).X
        PointArrayF(3).Y = PointArrayF(2).Y

        Mod_GrafikGrundelementeBauteileTeil1.draw_Balkenabschnitt(Display, Achsenpunkt, 0, PointArrayF, "2222", MyColorTimberHH, MyColorBlack)

        'bemasssung h_1
        Dim NbIdxh1 As Integer = 0
        BemKetten(NbIdxh1).NameOfTextBox = "txt_h1"

        BemKetten(NbIdxh1).BasePnt1 = PointArrayF(3)
        BemKetten(NbIdxh1).BasePnt2 = PointArrayF(0)
        BemKetten(NbIdxh1).BemText = nh1
        BemKetten(NbIdxh1).Angle = 90
        ' The extra DxSr*t2 pushes the h1 chain past the side member drawn to its left.
        BemKetten(NbIdxh1).Distance = -PicScale * 0.75 * 24 - DxSr * t2
        BemKetten(NbIdxh1).AltPos = "C"c

        'bemasssung t_1
        Dim NbIdxt1 As Integer = 1
        BemKetten(NbIdxt1).NameOfTextBox = "txt_b1"
        BemKetten(NbIdxt1).BasePnt1 = PointArrayF(3)
        BemKetten(NbIdxt1).BasePnt2 = PointArrayF(2)
        BemKetten(NbIdxt1).BemText = nt1
        BemKetten(NbIdxt1).Angle = 0
        BemKetten(NbIdxt1).Distance = PicScale * BEM_Distance
        BemKetten(NbIdxt1).AltPos = "C"c

        'Anschlussholz 1.Seite
        If M14.Eingabe.VerstaerkungHolz Or M14.Para.Stahl.Flachstahl Then

            PointArrayF(0).Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - DySr * (1.15 * hmax - 0.5 * (hmax - h2))
            PointArrayF(1).X = PointArrayF(0).X - DxSr * t2
            PointArrayF(1).Y = PointArrayF(0).Y
            PointArrayF(2).X = PointArrayF(1).X
            PointArrayF(2).Y = PointArrayF(1).Y + DySr * h2
            PointArrayF(3).X = PointArrayF(0).X
            PointArrayF(3).Y = PointArrayF(2).Y

            Mod_GrafikGrundelementeBauteileTeil1.draw_Balkenabschnitt(Display, Achsenpunkt, 0, PointArrayF, "2222", MyColorTimberHH, MyColorBlack)
        Else
            ' Channel outline: flanges of thickness t and full width b, with a web of thickness t
            ' running along the middle member's face at PointArray1F(0).X.
            ReDim PointArray1F(7)

            PointArray1F(0).X = PointArrayF(0).X
            PointArray1F(0).Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - DySr * (1.15 * hmax - 0.5 * (hmax - M14.Para.Stahl.Querschnittswerte.h))

            PointArray1F(1).X = PointArray1F(0).X - DxSr * M14.Para.Stahl.Querschnittswerte.b
            PointArray1F(1).Y = PointArray1F(0).Y

            PointArray1F(2).X = PointArray1F(1).X
            PointArray1F(2).Y = PointArray1F(1).Y + DySr * M14.Para.Stahl.t

            PointArray1F(3).X = PointArray1F(2).X + DxSr * (M14.Para.Stahl.Querschnittswerte.b - M14.Para.Stahl.t)
            PointArray1F(3).Y = PointArray1F(2).Y

            PointArray1F(4).X = PointArray1F(3).X
            PointArray1F(4).Y = PointArray1F(3).Y + DySr * (M14.Para.Stahl.Querschnittswerte.h - 2 * M14.Para.Stahl.t)

            PointArray1F(5).X = PointArray1F(1).X
            PointArray1F(5).Y = PointArray1F(4).Y

            PointArray1F(6).X = PointArray1F(5).X
            PointArray1F(6).Y = PointArray1F(5).Y + DySr * M14.Para.Stahl.t

            PointArray1F(7).X = PointArray1F(0).X
            PointArray1F(7).Y = PointArray1F(6).Y

            Mod_GrafikGrundelementeBauteileTeil1.draw_Balkenabschnitt(Display, Achsenpunkt, 0, PointArray1F, "22222222", MyColorTimberHH, MyColorBlack)
            ' The outer corners are copied back so the h2 and b2 chains below use the same points
            ' in both cases.
            PointArrayF(0) = PointArray1F(0)
            PointArrayF(1) = PointArray1F(1)
            PointArrayF(2) = PointArray1F(6)
            PointArrayF(3) = PointArray1F(7)

        End If

        Dim ND2 As Integer = 2
        BemKetten(ND2).NameOfTextBox = "txt_h2"

        BemKetten(ND2).BasePnt1 = PointArrayF(2)
        BemKetten(ND2).BasePnt2 = PointArrayF(1)
        BemKetten(ND2).BemText = nh2
        BemKetten(ND2).Angle = 90
        BemKetten(ND2).Distance = -PicScale * 1.5 * 24
        BemKetten(ND2).AltPos = "C"c

        Dim ND3 As Integer = 3
        BemKetten(ND3).NameOfTextBox = "txt_b2"

        BemKetten(ND3).BasePnt1 = PointArrayF(2)
        BemKetten(ND3).BasePnt2 = PointArrayF(3)
        BemKetten(ND3).BemText = nt2
        BemKetten(ND3).Angle = 0
        BemKetten(ND3).Distance = PicScale * BEM_Distance
        BemKetten(ND3).AltPos = "C"c

        ' Second side member, mirrored to the right face of the middle timber; it keeps the height
        ' just used, so with a steel profile it takes the steel height.
        If M14.Eingabe.nBauteile = 2 Then
            'Lasteinleitungsholz 2.Seite
            PointArrayF(0).X = PointArrayF(0).X + DxSr * t1
            PointArrayF(1).X = PointArrayF(0).X + DxSr * t2
            PointArrayF(2).X = PointArrayF(1).X
            PointArrayF(3).X = PointArrayF(0).X
            Mod_GrafikGrundelementeBauteileTeil1.draw_Balkenabschnitt(Display, Achsenpunkt, 0, PointArrayF, "2222", MyColorTimberHH, MyColorBlack)

            ' Slot 5 is written only here; with two members the end-distance chains start at slot
            ' 6, so the slots do not overlap.
            Dim ND4 As Integer = 5
            BemKetten(ND4).NameOfTextBox = "txt_bv"
            BemKetten(ND4).BasePnt1 = PointArrayF(3)
            BemKetten(ND4).BasePnt2 = PointArrayF(2)
            BemKetten(ND4).BemText = nt2
            BemKetten(ND4).Angle = 0
            BemKetten(ND4).Distance = PicScale * BEM_Distance
            BemKetten(ND4).AltPos = "C"c

        End If

        ' Vertical offset of the screw entry from the centre line, at most half the member height.
        ' For t2=6 and an input of 45 degrees, tan is 1, so HSr = Min(6, 0.5*h2). When ALFA_grad
        ' is 90, IIf gives 0 and the heads sit on the centre line.
        If M14.Eingabe.RichtungVH Then
            HSr = System.Math.Min(t2 * IIf(ALFA_grad = 90, 0, System.Math.Tan(ALFA_rad)), 0.5 * h2)
        Else
            HSr = System.Math.Min(t1 * IIf(ALFA_grad = 90, 0, System.Math.Tan(ALFA_rad)), 0.5 * h1)
        End If

        ' Ys is the middle of the hmax band (0.65 - 0.15 = 0.5*hmax below the top).
        Ys = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - DySr * 0.65 * hmax

        MyPen1 = New Pen(Color.Black)

        ' Two rows give i = -1 and 1. A single row uses only i=1 with Flag=-1 at 90 degrees, and
        ' only i=-1 with Flag=1 otherwise.
        If M14.Eingabe.nVM = 2 Then
            K1 = -1
            k3 = 1
            Flag = 1
        Else
            If M14.Eingabe.ALFA_Sr_GRAD = 90 Then
                K1 = 1
                k3 = 1
                Flag = -1
            Else
                K1 = -1
                k3 = -1
                Flag = 1
            End If
        End If

        ReDim PointArrayF(2 + M14.Eingabe.nVM)

        ' Schraube und Lochbild
        For i = K1 To k3 Step 2

            ' Rows lie HSr above and below the centre line; the sign flips with the load
            ' direction.
            aPnt.Y = Ys + DySr * i * IIf(M14.Eingabe.RichtungVH, 1, -1) * HSr
            ' (i+1)/2 is 0 for i=-1 and 1 for i=1, so only the row i=1 is shifted horizontally by
            ' Flag*dDiffSr.
            aPnt.X = PntX3 + DxSr * (d_sr + Flag * (i + 1) / 2 * dDiffSr)

            ' Hexagon heads get a six-point outline; all other head shapes are drawn as a circle
            ' of radius rSr.
            If Mod_VM_TreeVerwalten.SrListe(SrIndex).Kopfform = "Sechskantkopf" Then
                ReDim PointArray(5)
                Mod_GrafikGrundelementeBauteileTeil2.get_PointsSechskant(aPnt, Mod_VM_TreeVerwalten.SrListe(SrIndex).d_1, PsKopf, PointArray)
                Display.DrawPolygon(MyPen1, PointArray)
            Else
                Display.DrawEllipse(MyPen1, aPnt.X, aPnt.Y - rSr * DySr, 2 * rSr * DxSr, 2 * rSr * DySr)
            End If

            ' Chains are written only on the last row, so they measure the final head positions.
            If SelSr And i = k3 Then

                Dim nbIdx As Integer = 4 + M14.Eingabe.nBauteile
                BemKetten(nbIdx).NameOfTextBox = ""
                BemKetten(nbIdx).BasePnt1.X = PntX3
                BemKetten(nbIdx).BasePnt1.Y = AY
                BemKetten(nbIdx).BasePnt2.X = aPnt.X
                BemKetten(nbIdx).BasePnt2.Y = AY
                BemKetten(nbIdx).BemText = nh_c1
                BemKetten(nbIdx).Angle = 0
                BemKetten(nbIdx).Distance = -PicScale * 0.75 * 24
                BemKetten(nbIdx).AltPos = "L"c

            End If

            ' The row-offset chain is measured on the first of two rows, below the side view.
            If SelSr And M14.Eingabe.nVM = 2 And i = K1 Then

                Dim Cpt1 As Integer = UBound(BemKetten) - 1

                BemKetten(Cpt1).NameOfTextBox = ""
                BemKetten(Cpt1).BasePnt1.X = aPnt.X
                BemKetten(Cpt1).BasePnt1.Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom + DySr * 0.15 * hmax
                BemKetten(Cpt1).BasePnt2.X = aPnt.X + DxSr * dDiffSr
                BemKetten(Cpt1).BasePnt2.Y = BemKetten(Cpt1).BasePnt1.Y
                BemKetten(Cpt1).BemText = dDiffSr.ToString("0.0")
                BemKetten(Cpt1).Angle = 0
                BemKetten(Cpt1).Distance = PicScale * 0.75 * 24
                BemKetten(Cpt1).AltPos = "L"c

            End If

            aPnt.X = PntX3 + DxSr * (e_sr + d_sr + Flag * (i + 1) / 2 * dDiffSr)
            If Mod_VM_TreeVerwalten.SrListe(SrIndex).Kopfform = "Sechskantkopf" Then
                ReDim PointArray(5)
                Mod_GrafikGrundelementeBauteileTeil2.get_PointsSechskant(aPnt, Mod_VM_TreeVerwalten.SrListe(SrIndex).d_1, PsKopf, PointArray)
                Display.DrawPolygon(MyPen1, PointArray)
            Else
                Display.DrawEllipse(MyPen1, aPnt.X, aPnt.Y - rSr * DySr, 2 * rSr * DxSr, 2 * rSr * DySr)
            End If

            If SelSr And i = k3 Then

                Dim nbIdx As Integer = 5 + M14.Eingabe.nBauteile
                BemKetten(nbIdx).NameOfTextBox = ""
                ' Starts where the end-distance chain ended, so the two chains join.
                BemKetten(nbIdx).BasePnt1 = BemKetten(4 + M14.Eingabe.nBauteile).BasePnt2
                BemKetten(nbIdx).BasePnt2.X = aPnt.X
                BemKetten(nbIdx).BasePnt2.Y = AY
                BemKetten(nbIdx).BemText = nt_c1
                BemKetten(nbIdx).Angle = 0
                BemKetten(nbIdx).Distance = -PicScale * 0.75 * 24
                BemKetten(nbIdx).AltPos = "R"c

            End If

            ' The right end mirrors the left, measured back from PntX2.
            aPnt.X = PntX2 - DxSr * (d_sr + Flag * (i + 1) / 2 * dDiffSr)

            If Mod_VM_TreeVerwalten.SrListe(SrIndex).Kopfform = "Sechskantkopf" Then
                ReDim PointArray(5)
                Mod_GrafikGrundelementeBauteileTeil2.get_PointsSechskant(aPnt, Mod_VM_TreeVerwalten.SrListe(SrIndex).d_1, PsKopf, PointArray)
                Display.DrawPolygon(MyPen1, PointArray)
            Else
                Display.DrawEllipse(MyPen1, aPnt.X, aPnt.Y - rSr * DySr, 2 * rSr * DxSr, 2 * rSr * DySr)
            End If

            If SelSr And i = k3 Then

                Dim nbIdx As Integer = 6 + M14.Eingabe.nBauteile
                BemKetten(nbIdx).NameOfTextBox = ""
                BemKetten(nbIdx).BasePnt1.X = aPnt.X
                BemKetten(nbIdx).BasePnt1.Y = AY
                BemKetten(nbIdx).BasePnt2.X = PntX2
                BemKetten(nbIdx).BasePnt2.Y = AY
                BemKetten(nbIdx).BemText = nh_c1
                BemKetten(nbIdx).Angle = 0
                BemKetten(nbIdx).Distance = -PicScale * 0.75 * 24
                BemKetten(nbIdx).AltPos = "R"c

            End If

            aPnt.X = PntX2 - DxSr * (e_sr + d_sr + Flag * (i + 1) / 2 * dDiffSr)

            If Mod_VM_TreeVerwalten.SrListe(SrIndex).Kopfform = "Sechskantkopf" Then
                ReDim PointArray(5)
                Mod_GrafikGrundelementeBauteileTeil2.get_PointsSechskant(aPnt, Mod_VM_TreeVerwalten.SrListe(SrIndex).d_1, PsKopf, PointArray)
                Display.DrawPolygon(MyPen1, PointArray)
            Else
                Display.DrawEllipse(MyPen1, aPnt.X, aPnt.Y - rSr * DySr, 2 * rSr * DxSr, 2 * rSr * DySr)
            End If

            If SelSr And i = k3 Then

                Dim nbIdx As Integer = 7 + M14.Eingabe.nBauteile
                BemKetten(nbIdx).NameOfTextBox = ""
                BemKetten(nbIdx).BasePnt1.X = aPnt.X
                BemKetten(nbIdx).BasePnt1.Y = AY
                ' Ends at the start of the right end-distance chain so the chain closes.
                BemKetten(nbIdx).BasePnt2 = BemKetten(6 + M14.Eingabe.nBauteile).BasePnt1
                BemKetten(nbIdx).BemText = nt_c1
                BemKetten(nbIdx).Angle = 0
                BemKetten(nbIdx).Distance = -PicScale * 0.75 * 24
                BemKetten(nbIdx).AltPos = "L"c

            End If

            ' R is 0 on entry, so the first row fills PointArrayF(1) and the second fills
            ' PointArrayF(2).
            R = R + 1

            If M14.Eingabe.RichtungVH Then

                ' The screw start moves from the row height toward the centre along the axis by
                ' dVM*sin.
                aPnt.Y = Ys + DySr * i * (HSr - dVM * System.Math.Sin(System.Math.Abs(ALFA_rad)))
                PointArrayF(R).Y = Ys + DySr * i * HSr

                If M14.Eingabe.VerstaerkungHolz Or M14.Para.Stahl.Flachstahl Then
                    ' Start X in the section: from the side member's outer face inward by t2 less
                    ' the part reachable within half the height, then by dVM along the axis. At
                    ' ALFA_rad = pi/2 as a Single, the cotangent term is taken as 0.
                    aPnt.X = PntX1 + PicScale * 1.5 * 32 + DxSr * (t2 - System.Math.Min(t2, 0.5 * h2 * IIf(ALFA_rad = 1.5707964F, 0, 1 / System.Math.Tan(ALFA_rad))) + dVM * System.Math.Cos(ALFA_rad))
                Else
                    aPnt.X = PntX1 + PicScale * 1.5 * 32 + DxSr * (t2 - System.Math.Min(tStahl, 0.5 * h2 * IIf(ALFA_rad = 1.5707964F, 0, 1 / System.Math.Tan(ALFA_rad))) + dVM * System.Math.Cos(ALFA_rad))
                End If
                ' (0-i)*ALFA_grad mirrors the two rows: i=-1 gives +ALFA_grad and i=1 gives
                ' -ALFA_grad.
                Mod_GrafikGrundelementeBauteileTeil2.draw_SchraubenAnsicht(Display, aPnt, (0 - i) * ALFA_grad, l_s * PsKopf, rSr * PsKopf, 1, GroupNumber, PsKopf)
            Else

                aPnt.Y = Ys - DySr * i * (HSr - dVM * System.Math.Sin(System.Math.Abs(ALFA_rad)))
                PointArrayF(R).Y = Ys - DySr * i * HSr

                ' In the other direction the screw enters the middle timber from inside, with the
                ' angle mirrored to 180 - ALFA_grad.
                aPnt.X = PntX1 + PicScale * 1.5 * 32 + DxSr * (t2 + System.Math.Min(t1, 0.5 * h1 * IIf(ALFA_rad = 1.5707964F, 0, 1 / System.Math.Tan(ALFA_rad))) - dVM * System.Math.Cos(ALFA_rad))
                Mod_GrafikGrundelementeBauteileTeil2.draw_SchraubenAnsicht(Display, aPnt, i * (180 - ALFA_grad), l_s * PsKopf, rSr * PsKopf, 1, GroupNumber, PsKopf)
            End If
            ' Every point of the vertical chain shares one X column left of the side view.
            PointArrayF(R).X = PntX1 - PicScale * PIC_DistanceMiddleLeft - 2.05 * (1.5 * d_sr + e_sr) * DxSr

        Next

        MyPen1.Dispose()

        If SelSr Then

            ' Last slot spans from the second head to the second-to-last head and shows the count
            ' of intervals: nVM=6 with ux=29.33 gives "3x29.3".
            NBind = UBound(BemKetten)
            BemKetten(NBind).NameOfTextBox = ""
            BemKetten(NBind).BasePnt1 = BemKetten(5 + M14.Eingabe.nBauteile).BasePnt2
            BemKetten(NBind).BasePnt2 = BemKetten(7 + M14.Eingabe.nBauteile).BasePnt1
            BemKetten(NBind).BemText = (nVM - 3).ToString("0") & "x" & nt_c1
            BemKetten(NBind).Angle = 0
            BemKetten(NBind).Distance = -PicScale * 0.75 * 24
            BemKetten(NBind).AltPos = "C"c

        End If

        ' Top and bottom of the side view close the vertical chain at both ends.
        PointArrayF(0).X = PntX1 - PicScale * PIC_DistanceMiddleLeft - 2.05 * (1.5 * d_sr + e_sr) * DxSr
        PointArrayF(0).Y = Pny1
        PointArrayF(R + 1).X = PntX1 - PicScale * PIC_DistanceMiddleLeft - 2.05 * (1.5 * d_sr + e_sr) * DxSr
        PointArrayF(R + 1).Y = Pny2

        ' For the other direction the row Y values run bottom to top. With two rows, the swap of
        ' slots 1 and 2 puts them top to bottom again.
        If Not M14.Eingabe.RichtungVH Then
            TmpPTF = PointArrayF(1)
            PointArrayF(1) = PointArrayF(M14.Eingabe.nVM)
            PointArrayF(M14.Eingabe.nVM) = TmpPTF
        End If

        If SelSr Then

            ' End segments show the distance from the band edge to the nearest row, and inner
            ' segments show the row spacing. For hmax=24 and HSr=3 with one row they read 9.0 and
            ' 15.0. With two rows the end segments are (24-6)/2 = 9.0 and the inner segment is
            ' 6.0.
            For R = M14.Eingabe.nVM + 1 To 1 Step -1
                Dim nbIdx As Integer = 7 + M14.Eingabe.nBauteile + R
                BemKetten(nbIdx).NameOfTextBox = ""
                BemKetten(nbIdx).BasePnt1 = PointArrayF(R)
                BemKetten(nbIdx).BasePnt2 = PointArrayF(R - 1)
                If R = 1 Or R = M14.Eingabe.nVM + 1 Then
                    If M14.Eingabe.nVM = 2 Then
                        BemKetten(nbIdx).BemText = ((hmax - 2 * HSr) / 2).ToString("0.0")
                    Else
                        If R = 1 Then
                            BemKetten(nbIdx).BemText = CSng(hmax / 2 - IIf(M14.Eingabe.RichtungVH, 1, -1) * HSr).ToString("0.0")
                        Else
                            BemKetten(nbIdx).BemText = CSng(hmax / 2 + IIf(M14.Eingabe.RichtungVH, 1, -1) * HSr).ToString("0.0")
                        End If
                    End If
                Else
                    BemKetten(nbIdx).BemText = (2 * HSr).ToString("0.0")
                End If
                BemKetten(nbIdx).Angle = 90
                BemKetten(nbIdx).Distance = -PicScale * BEM_Distance
                BemKetten(nbIdx).AltPos = "C"c
            Next

        End If

        ' Support triangles under both ends of the side view, with their tip on its bottom edge
        ' and a width of 0.6 of their height.
        ReDim PointArrayF(2)
        PointArrayF(0).X = PntX3
        PointArrayF(0).Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - DySr * 0.15 * hmax
        PointArrayF(1).X = PointArrayF(0).X + DxSr * 0.15 * 0.6 * hmax
        ' DxSr is used for the vertical size too; it equals DySr after the scales were matched.
        PointArrayF(1).Y = PointArrayF(0).Y + DxSr * 0.15 * hmax
        PointArrayF(2).X = PointArrayF(0).X - DxSr * 0.15 * 0.6 * hmax
        PointArrayF(2).Y = PointArrayF(0).Y + DxSr * 0.15 * hmax
        Mod_GrafikGrundelementeBauteileTeil1.draw_Balkenabschnitt(Display, Achsenpunkt, 0, PointArrayF, "222", MyColorBlack, MyColorBlack)

        PointArrayF(0).X = PntX2
        PointArrayF(1).X = PointArrayF(0).X + DxSr * 0.15 * 0.6 * hmax
        PointArrayF(2).X = PointArrayF(0).X - DxSr * 0.15 * 0.6 * hmax
        Mod_GrafikGrundelementeBauteileTeil1.draw_Balkenabschnitt(Display, Achsenpunkt, 0, PointArrayF, "222", MyColorBlack, MyColorBlack)

        ' Linke Lastbemasssung
        nAX.X = PntX3
        ' Load lines sit 2.25*24*PicScale above the side view's top edge.
        nAX.Y = PageProperties.BruttoHeight - PicScale * PIC_DistanceBottom - DySr * 1.15 * hmax - 2.25 * PicScale * 24
        nAY.X = PntX3 + DxSr * (1.5 * d_sr + e_sr)
        nAY.Y = nAX.Y

        ' The load symbols are highlighted while the g or q input field is active.
        If NameOfCurTBox = "txt_g" Or NameOfCurTBox = "txt_q" Then
            Mod_GrafikGrundelementeBauteileTeil4.draw_Streckenlast(Display, nAX, nAY, "Q"c, 0.5 * PicScale * 24, Color.Gray, MyColorHighlight)
        Else
            Mod_GrafikGrundelementeBauteileTeil4.draw_Streckenlast(Display, nAX, nAY, "Q"c, 0.5 * PicScale * 24, Color.Gray, MyColorBlack)
        End If
        ' Rechte Lastbemasssung
        nAX.X = PntX3 + DxSr * 1.05 * (1.5 * d_sr + e_sr)
        ' The right load spans the right piece, starting after the 5% gap.
        nAY.X = PntX2

        If NameOfCurTBox = "txt_g" Or NameOfCurTBox = "txt_q" Then
            Mod_GrafikGrundelementeBauteileTeil4.draw_Streckenlast(Display, nAX, nAY, "Q"c, 0.5 * PicScale * 24, Color.Gray, MyColorHighlight)
        Else
            Mod_GrafikGrundelementeBauteileTeil4.draw_Streckenlast(Display, nAX, nAY, "Q"c, 0.5 * PicScale * 24, Color.Gray, MyColorBlack)
        End If

        ' Renders all chains collected in BemKetten, passing the active field name along.
        draw_Bemassung(Display, NameOfCurTBox)

    End Sub

End Module
