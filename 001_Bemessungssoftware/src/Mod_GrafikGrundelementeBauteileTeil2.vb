Option Strict On
Option Explicit On

Imports System.Math

Module Mod_GrafikGrundelementeBauteileTeil2

    ''' <summary>
    ''' Zeichnet die Ansicht einer Schraube.
    ''' </summary>
    ''' <param name="Graph">Graphik-Objekt.</param>
    ''' <param name="InsPnt">Ist der Einfügepunkt als System.Drawing.PointF-Objekt.</param>
    ''' <param name="GradAngle">Ist die Rotation des Querschnitts im Sinne der Dreheung der 0-Grad-Achse zur 90-Grad-Achse bezüglich Weltkoordinaten in Grad.</param>
    ''' <param name="L">Gesamtlänge der Schraube in Weltkoordinaten</param>
    ''' <param name="d">Durchmesser der Schraube in Weltkoordinaten</param>
    ''' <param name="AnteilSichtbar">[optional] Enthält den Anteil in Prozent der sichtbaren Länge der Schraube am Gesamten zu zeichnenden Bauteil. Standardmäßig 1.</param>
    ''' <param name="VM_Index">[optional] Ist der Zeiger-Index auf das Element des Schraubenarrays. Damit wird die Kopfgeometrie der Schraube beschrieben (falls kein Wert gesetzt wird, wird ein Zylinderkopf gezeichnet)</param>
    ''' <remarks></remarks>
    Public Sub draw_SchraubenAnsicht(ByVal Graph As System.Drawing.Graphics, ByVal InsPnt As System.Drawing.PointF, ByVal GradAngle As Double, ByVal L As Double, ByVal d As Double, Optional ByVal AnteilSichtbar As Single = 1, Optional ByVal VM_Index As Integer = -1, Optional ByVal CurScale As Single = 1)

        ' Draws a bolt side view: the head outline, the shank with a pointed or cut end, and
        ' slanted thread strokes along the visible part.
        Dim myPen As New System.Drawing.Pen(System.Drawing.Color.Black)
        Dim TypOfHead As Integer
        ' Graphics.Transform returns a copy, so this snapshot is unaffected by the translations
        ' and rotations below.
        Dim CurrentMatrix As System.Drawing.Drawing2D.Matrix = Graph.Transform
        Dim hSechskant As Boolean                   'Indikator, ob bei Sechskantschrauben zusätzliche Unterlegscheibe oder Schraubensicherung einzuzeichnen ist
        Dim hzYlinderkopf As Boolean                'Indikator, ob bei Zylinderkopfschrauben zusätzliche Unterlegscheibe oder Schraubensicherung einzuzeichnen ist
        Dim Punkte(0) As PointF
        Dim lbKopf As Boolean
        Dim StringForm As String
        Dim k As Single
        Dim d_k As Single
        Dim Pnt_L_01 As System.Drawing.PointF
        Dim Pnt_R_01 As System.Drawing.PointF

        'Zu zeichnenden Kopf finden
        '##########################
        TypOfHead = 0
        If VM_Index = -1 Then
            lbKopf = True
            hzYlinderkopf = False
            hSechskant = False
            TypOfHead = 0
            ' The default head without a list entry is 2.5d long and 1.5d tall, e.g. 25 by 15 for
            ' d = 10.
            k = 2.5
            d_k = 0.75
        Else
            StringForm = SrListe(VM_Index).Kopfform
            ' A Kopfform not listed here keeps TypOfHead 0 and is drawn as a cylinder head.
            Select Case StringForm
                Case "Zylinderkopf"
                    TypOfHead = 0
                Case "Senkfräskopf", "Senkkopf"
                    TypOfHead = 1
                Case "Scheibenkopf"
                    TypOfHead = 2
                Case "Sechskantkopf"
                    TypOfHead = 3
            End Select
            ' k and d_k are ratios to d_1, so the head scales with the drawn diameter d. d_k is
            ' halved because the head outline spans plus and minus d_k*d about the axis.
            k = SrListe(VM_Index).k / SrListe(VM_Index).d_1
            d_k = CType(0.5 * SrListe(VM_Index).d_k / SrListe(VM_Index).d_1, Single)
            ' bKopf controls the thread strokes. Zero draws them only beyond 0.6L. A value equal
            ' to l_s draws them along the whole visible shank. Any other value leaves a gap
            ' between 0.4L and 0.6L.
            If SrListe(VM_Index).bKopf = 0 Then 'Unterlegscheibe unter dem Kopf
                hzYlinderkopf = True
                hSechskant = False
            ElseIf SrListe(VM_Index).bKopf = SrListe(VM_Index).l_s Then 'Schraubensicherung anfügen
                hSechskant = False
                hzYlinderkopf = False
            Else 'Unterscheibe mit Schraubensicherung oder gar keine ausgewählt
                hSechskant = True
                hzYlinderkopf = False
            End If
            lbKopf = True
        End If

        'Einfügepunkt und Drehwinkel zuweisen
        '####################################
        With Graph
            ' Drawing starts from an identity transform, so InsPnt is taken without any transform
            ' the caller had set.
            .ResetTransform()
            .TranslateTransform(InsPnt.X, InsPnt.Y)
            ' RotateTransform takes degrees, and positive values turn clockwise on screen because
            ' y points down.
            .RotateTransform(CType(GradAngle, Single))

            Select Case TypOfHead

                Case 0    'Zylinderkopfschraube
                    ReDim Punkte(3)
                    Punkte(0).X = 0.0#
                    Punkte(0).Y = CType((d_k * d), Single)
                    Punkte(1).X = CType((k * d), Single)
                    Punkte(1).Y = Punkte(0).Y
                    Punkte(2).X = Punkte(1).X
                    Punkte(2).Y = CType(-d_k * d, Single)
                    Punkte(3).X = Punkte(0).X
                    Punkte(3).Y = Punkte(2).Y

                Case 1     'Senkkopfschraube
                    ' The countersunk head keeps full height for the first half of k*d, then
                    ' tapers to the shank diameter at k*d.
                    ReDim Punkte(5)
                    Punkte(0).X = 0.0#
                    Punkte(0).Y = CType((d_k * d), Single)
                    Punkte(1).X = CType((0.5 * k * d), Single)
                    Punkte(1).Y = Punkte(0).Y
                    Punkte(2).X = CType((k * d), Single)
                    Punkte(2).Y = CType(0.5 * d, Single)
                    Punkte(3).X = Punkte(2).X
                    Punkte(3).Y = -Punkte(2).Y
                    Punkte(4).X = Punkte(1).X
                    Punkte(4).Y = -Punkte(1).Y
                    Punkte(5).X = Punkte(0).X
                    Punkte(5).Y = Punkte(4).Y

                Case 2     'Scheibenkopfschraube
                    ReDim Punkte(3)
                    Punkte(0).X = 0.0#
                    Punkte(0).Y = CType((d_k * d), Single)
                    Punkte(1).X = CType((k * d), Single)
                    Punkte(1).Y = Punkte(0).Y
                    Punkte(2).X = Punkte(1).X
                    Punkte(2).Y = CType(-d_k * d, Single)
                    Punkte(3).X = Punkte(0).X
                    Punkte(3).Y = Punkte(2).Y

                    ' The offset is set before DrawPolygon, so it moves this head and everything
                    ' drawn after it. Disc and hex heads end up in -k*d..0 with the shank starting
                    ' at InsPnt. Cylinder and countersunk heads span 0..k*d with InsPnt at the
                    ' head face.
                    .TranslateTransform(-(CType(k * d, Single)), 0.0#)

                Case 3     'Sechskantschraube
                    ReDim Punkte(3)
                    Punkte(0).X = 0.0#
                    Punkte(0).Y = CType((d_k * d), Single)
                    Punkte(1).X = CType((k * d), Single)
                    Punkte(1).Y = Punkte(0).Y
                    Punkte(2).X = Punkte(1).X
                    Punkte(2).Y = CType(-d_k * d, Single)
                    Punkte(3).X = Punkte(0).X
                    Punkte(3).Y = Punkte(2).Y

                    .TranslateTransform(-(CType(k * d, Single)), 0.0#)

            End Select

            .DrawPolygon(myPen, Punkte)


            'Gewindeschaft zuweisen
            '######################
            ReDim Punkte(4)
            ' When the visible part reaches into the last diameter, the full shank is drawn with a
            ' pointed tip from L - d to L. Otherwise the shank is cut square at AnteilSichtbar*L.
            ' Example for L = 100 and d = 10: a value of 0.95 gives 95 > 90 and the full tip,
            ' while 0.5 cuts at 50.
            If AnteilSichtbar * L > L - d Then
                Punkte(0).X = CType(k * d, Single)
                Punkte(0).Y = CType(0.5 * d, Single)
                Punkte(1).X = CType((L - d), Single)
                Punkte(1).Y = Punkte(0).Y
                Punkte(2).X = CType(L, Single)
                Punkte(2).Y = 0.0#
                Punkte(3).X = Punkte(1).X
                Punkte(3).Y = -Punkte(1).Y
                Punkte(4).X = Punkte(0).X
                Punkte(4).Y = -Punkte(0).Y
            Else
                Punkte(0).X = CType(k * d, Single)
                Punkte(0).Y = CType(0.5 * d, Single)
                Punkte(1).X = CType(CType(AnteilSichtbar * L, Single), Single)
                Punkte(1).Y = Punkte(0).Y
                Punkte(2).X = CType(AnteilSichtbar * L, Single)
                Punkte(2).Y = 0.0#
                Punkte(3).X = Punkte(1).X
                Punkte(3).Y = -Punkte(1).Y
                Punkte(4).X = Punkte(0).X
                Punkte(4).Y = -Punkte(0).Y
            End If


            .DrawPolygon(myPen, Punkte)

        End With

        'Schraubenlinien oder Schraubensicherungen
        '#########################################

        If lbKopf = True Then

            ' Thread strokes run from (L - 1.75d, -4d/7) to (L - 1.25d, +4d/7). Each is half a
            ' diameter long in x and d/14 wider than the shank on each side. Each pass moves both
            ' ends d toward the head. For example, L = 100 and d = 10 give strokes at x 82.5 to
            ' 87.5, then 72.5 to 77.5, and so on.
            Pnt_L_01.X = CType((L - 1.75 * d), Single)
            Pnt_L_01.Y = CType(-4.0 * d / 7.0, Single)
            Pnt_R_01.X = CType((L - 1.25 * d), Single)
            Pnt_R_01.Y = CType(4.0 * d / 7.0, Single)

            Do 'Verzahnungslinien am Bolzen einzeichnen

                If hSechskant Then
                    ' Strokes whose midpoint lies between 0.4L and 0.6L are left out, leaving a
                    ' gap in the middle of the shank.
                    If ((0.5 * (Pnt_L_01.X + Pnt_R_01.X) < 0.4 * L) Or (0.5 * (Pnt_L_01.X + Pnt_R_01.X) > 0.6 * L)) Then
                        ' A stroke is drawn only if both ends lie within the visible length, so no
                        ' stroke crosses the cut end.
                        If Not (Pnt_L_01.X > AnteilSichtbar * L Or Pnt_R_01.X > AnteilSichtbar * L) Then Graph.DrawLine(myPen, Pnt_L_01.X, Pnt_L_01.Y, Pnt_R_01.X, Pnt_R_01.Y)
                    End If
                ElseIf hzYlinderkopf Then
                    ' In this case only strokes with a midpoint beyond 0.6L are drawn.
                    If 0.5 * (Pnt_L_01.X + Pnt_R_01.X) > 0.6 * L Then
                        If Not (Pnt_L_01.X > AnteilSichtbar * L Or Pnt_R_01.X > AnteilSichtbar * L) Then Graph.DrawLine(myPen, Pnt_L_01.X, Pnt_L_01.Y, Pnt_R_01.X, Pnt_R_01.Y)
                    End If
                Else
                    If Not (Pnt_L_01.X > AnteilSichtbar * L Or Pnt_R_01.X > AnteilSichtbar * L) Then Graph.DrawLine(myPen, Pnt_L_01.X, Pnt_L_01.Y, Pnt_R_01.X, Pnt_R_01.Y)
                End If

                ' The loop test reads Punkte(0).X, which here is the shank start k*d, so Punkte
                ' must still hold the shank polygon at this point. The Do body runs at least once,
                ' so one stroke is tested even on a very short shank.
                Pnt_L_01.X = CType(Pnt_L_01.X - d, Single)
                Pnt_R_01.X = CType(Pnt_R_01.X - d, Single)

            Loop While Pnt_L_01.X >= Punkte(0).X
        End If

        Graph.Transform = CurrentMatrix
        Graph.ResetTransform()

        myPen.Dispose()
        CurrentMatrix.Dispose()

    End Sub

    ''' <summary>
    ''' Zeichnet die Ansicht einer Klammer.
    ''' </summary>
    ''' <param name="Graph">Graphik-Objekt.</param>
    ''' <param name="InsPnt1">Ist der erste Einfügepunkt als System.Drawing.PointF-Objekt in Weltkoordinaten</param>
    ''' <param name="InsPnt2">Ist der zweite Einfügepunkt als System.Drawing.PointF-Objekt in Weltkoordinaten</param>
    ''' <param name="GradAngle">Ist die Rotation des Querschnitts im Sinne der Dreheung der 0-Grad-Achse zur 90-Grad-Achse bezüglich Weltkoordinaten in Grad.</param>
    ''' <param name="L">Gesamtlänge der Klammer in Weltkoordinaten</param>
    ''' <param name="d">Durchmesser der Schraube in Weltkoordinaten</param>
    ''' <param name="AnteilSichtbar">[optional] Enthält den Anteil in Prozent der sichtbaren Länge der Klammer am Gesamten zu zeichnenden Bauteil.</param>
    ''' <remarks></remarks>
    Public Sub draw_KlammerAnsicht(ByVal Graph As System.Drawing.Graphics, ByVal InsPnt1 As System.Drawing.PointF, ByVal InsPnt2 As System.Drawing.PointF, ByVal GradAngle As Double, ByVal L As Double, ByVal d As Double, Optional ByVal AnteilSichtbar As Single = 1)

        '###################################################################################################################
        'Zeichnet die Ansicht einer Klammer.
        '
        'Input:
        'Graph - Graphik-Objekt
        'InsPnt1 - Erster Einfügepunkt als System.Drawing.PointF-Objekt in Weltkoordinaten
        'InsPnt2 - Zweiter Einfügepunkt als System.Drawing.PointF-Objekt in Weltkoordinaten
        'GradAngle - Rotation des Querschnitts im Sinne der Dreheung der 0-Grad-Achse zur 90-Grad-Achse bezüglich Weltkoordinaten in Grad
        'L - Gesamtlänge der Klammer in Weltkoordinaten
        'd - Durchmesser der Schraube in Weltkoordinaten
        'AnteilSichtbar [optional] - Enthält den Anteil in Prozent der sichtbaren Länge der Klammer am Gesamten zu zeichnenden Bauteil
        '###################################################################################################################

        Dim myPen As New System.Drawing.Pen(System.Drawing.Color.Black)
        ' Draws a clamp: a middle box at the midpoint of both insertion points and one shank at
        ' each insertion point.
        Dim Punkte(0) As PointF
        Dim CurrentMatrix As System.Drawing.Drawing2D.Matrix = Graph.Transform
        Dim d_k As Single
        Dim bKopf As Boolean
        Dim bUnterlegscheibe As Boolean
        Dim i As Integer
        Dim Pnt_L_01 As System.Drawing.PointF
        Dim Pnt_R_01 As System.Drawing.PointF

        'Einfügepunkt und Drehwinkel zuweisen
        '####################################
        With Graph

            .ResetTransform()
            ' The middle part is placed at the midpoint of InsPnt1 and InsPnt2. Each shank is then
            ' drawn from its own insertion point with the same rotation.
            .TranslateTransform((InsPnt1.X + InsPnt2.X) / 2, (InsPnt1.Y + InsPnt2.Y) / 2)
            .RotateTransform(CType(GradAngle, Single))

            'Darstellung der Mittelachse
            '###########################
            ReDim Punkte(3)
            Punkte(0).X = 0.0#
            Punkte(0).Y = CType((-0.5 * ((d) + d_k)), Single)
            Punkte(1).X = CType(d, Single)
            Punkte(1).Y = Punkte(0).Y
            Punkte(2).X = Punkte(1).X
            Punkte(2).Y = CType((0.5 * ((d) + d_k)), Single)
            Punkte(3).X = Punkte(0).X
            Punkte(3).Y = Punkte(2).Y

            .DrawPolygon(myPen, Punkte)

            'Darstellung der Bolzen
            '######################
            For i = 1 To 2

                If i = 1 Then
                    ' Each pass starts again from an identity transform, so the two shanks do not
                    ' stack their offsets.
                    .ResetTransform()
                    .TranslateTransform(InsPnt1.X, InsPnt1.Y)
                    .RotateTransform(CType(GradAngle, Single))
                Else
                    .ResetTransform()
                    .TranslateTransform(InsPnt2.X, InsPnt2.Y)
                    .RotateTransform(CType(GradAngle, Single))
                End If

                'Ansicht zuweisen
                '################
                ReDim Punkte(4)
                ' This uses the same end rule as the bolt shank, but the shank starts at d instead
                ' of k*d.
                If AnteilSichtbar * L > L - d Then
                    Punkte(0).X = CType(d, Single)
                    Punkte(0).Y = CType(0.5 * d, Single)
                    Punkte(1).X = CType((L - d), Single)
                    Punkte(1).Y = Punkte(0).Y
                    Punkte(2).X = CType(L, Single)
                    Punkte(2).Y = 0.0#
                    Punkte(3).X = Punkte(1).X
                    Punkte(3).Y = -Punkte(1).Y
                    Punkte(4).X = Punkte(0).X
                    Punkte(4).Y = -Punkte(0).Y
                Else
                    Punkte(0).X = CType(d, Single)
                    Punkte(0).Y = CType(0.5 * d, Single)
                    Punkte(1).X = CType(CType(AnteilSichtbar * L, Single), Single)
                    Punkte(1).Y = Punkte(0).Y
                    Punkte(2).X = CType(AnteilSichtbar * L, Single)
                    Punkte(2).Y = 0.0#
                    Punkte(3).X = Punkte(1).X
                    Punkte(3).Y = -Punkte(1).Y
                    Punkte(4).X = Punkte(0).X
                    Punkte(4).Y = -Punkte(0).Y
                End If

                .DrawPolygon(myPen, Punkte)

                'Schraubenlinien oder Schraubensicherungen
                '#########################################
                If bKopf = True Then

                    Pnt_L_01.X = CType((L - 1.75 * d), Single)
                    Pnt_L_01.Y = CType(-4.0 * d / 7.0, Single)
                    Pnt_R_01.X = CType((L - 1.25 * d), Single)
                    Pnt_R_01.Y = CType(4.0 * d / 7.0, Single)

                    Do 'Verzahnungslinien am Bolzen einzeichnen

                        If bUnterlegscheibe = True Then
                            If ((0.5 * (Pnt_L_01.X + Pnt_R_01.X) < 0.4 * L) Or (0.5 * (Pnt_L_01.X + Pnt_R_01.X) > 0.6 * L)) Then
                                If Not (Pnt_L_01.X > AnteilSichtbar * L Or Pnt_R_01.X > AnteilSichtbar * L) Then .DrawLine(myPen, Pnt_L_01.X, Pnt_L_01.Y, Pnt_R_01.X, Pnt_R_01.Y)
                            End If
                        Else
                            If Not (Pnt_L_01.X > AnteilSichtbar * L Or Pnt_R_01.X > AnteilSichtbar * L) Then .DrawLine(myPen, Pnt_L_01.X, Pnt_L_01.Y, Pnt_R_01.X, Pnt_R_01.Y)
                        End If

                        Pnt_L_01.X = CType(Pnt_L_01.X - d, Single)
                        Pnt_R_01.X = CType(Pnt_R_01.X - d, Single)

                    Loop While Pnt_L_01.X >= Punkte(0).X
                End If

                .Transform = CurrentMatrix
            Next

        End With

        myPen.Dispose()
        CurrentMatrix.Dispose()

    End Sub

    ''' <summary>
    ''' Sub findet die Punkte zur Beschreibung eines Sechskants, Definition von Sechseck, nicht Achteckt, wie in vorheriger Version!!! mittels des Winkelmoduls (cos(Pi/6), sin(Pi/6))
    ''' </summary>
    ''' <param name="BasePnt">BasePnt - Zentrum des Sechskants</param>
    ''' <param name="d_1">d_1 - Doppelte Höhe des Sechskants</param>
    ''' <param name="HeadPnts">Array mit dem Ergebnis aller Punkte des Polygonzuges, Laenge: 6</param>
    ''' <remarks></remarks>
    Public Sub get_PointsSechskant(ByVal BasePnt As PointF, ByVal d_1 As Single, ByVal CurScale As Single, ByRef HeadPnts As PointF())

        ' Computes the six corners of a hexagon around BasePnt with across-flats size d_1, scaled
        ' by CurScale.
        Dim rs As Single

        ' rs is the corner radius for across-flats size d_1: d_1 / (2 cos 30°) = d_1/√3. For
        ' example, d_1 = 17 gives rs ≈ 9.81, and the flats then sit at x = ±d_1/2.
        rs = CType((0.5 * d_1 / Cos(Pi / 6.0)), Single)

        ' Corners start at the top and run clockwise on screen (y down), with pointed top and
        ' bottom and vertical flats left and right. HeadPnts must already hold at least six
        ' elements, since the array is not resized here. All offsets are multiplied by CurScale,
        ' but BasePnt is not.
        HeadPnts(0).X = BasePnt.X
        HeadPnts(0).Y = BasePnt.Y - CurScale * rs
        HeadPnts(1).X = CType(BasePnt.X + CurScale * rs * Cos(Pi / 6.0), Single)
        HeadPnts(1).Y = CType(BasePnt.Y - CurScale * rs * Sin(Pi / 6.0), Single)
        HeadPnts(2).X = CType(BasePnt.X + CurScale * rs * Cos(Pi / 6.0), Single)
        HeadPnts(2).Y = CType(BasePnt.Y + CurScale * rs * Sin(Pi / 6.0), Single)
        HeadPnts(3).X = BasePnt.X
        HeadPnts(3).Y = BasePnt.Y + CurScale * rs
        HeadPnts(4).X = CType(BasePnt.X - CurScale * rs * Cos(Pi / 6.0), Single)
        HeadPnts(4).Y = CType(BasePnt.Y + CurScale * rs * Sin(Pi / 6.0), Single)
        HeadPnts(5).X = CType(BasePnt.X - CurScale * rs * Cos(Pi / 6.0), Single)
        HeadPnts(5).Y = CType(BasePnt.Y - CurScale * rs * Sin(Pi / 6.0), Single)

    End Sub

End Module
