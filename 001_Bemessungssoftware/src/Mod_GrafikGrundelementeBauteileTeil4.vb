Option Strict On
Option Explicit On

Imports System.Math

Module Mod_GrafikGrundelementeBauteileTeil4

    ''' <summary>
    ''' Zeichnet eine Einzelkraft in dem Grafik-Objekt Display mit dem Kraftangriffspunkt BasePnt und dem Kraftwinkel Angle.
    ''' </summary>
    ''' <param name="Display">Graphik-Objekt</param>
    ''' <param name="BasePnt">Kraftangriffspunkt als System.Drawing.PointF-Objekt</param>
    ''' <param name="Length">Kraftgrößen-Pfeillänge.</param>
    ''' <param name="Angle">Kraftwinkel.</param>
    ''' <remarks></remarks>
    Public Sub draw_SingleForce(ByVal Display As System.Drawing.Graphics, ByVal BasePnt As System.Drawing.PointF, ByVal Length As Single, ByVal Angle As Single, ByVal CurColor As System.Drawing.Color)

        ' Draws an arrow from BasePnt of length Length, turned counter-clockwise by Angle degrees.
        ' The head is a fixed 10 by 10 triangle, so for Length below 10 it reaches behind BasePnt.
        Dim myPen As New System.Drawing.Pen(CurColor, 2)
        Dim myBrush As New System.Drawing.SolidBrush(CurColor)
        Dim Pnt_R As System.Drawing.PointF
        Dim CurrentMatrix As System.Drawing.Drawing2D.Matrix
        Dim myPnts(2) As System.Drawing.PointF
        Dim Pnt_L As System.Drawing.PointF

        Pnt_R.X = Length

        myPnts(0).X = Pnt_R.X - 10
        myPnts(0).Y = 5
        myPnts(1).X = Pnt_R.X - 10
        myPnts(1).Y = -5
        myPnts(2) = Pnt_R
        CurrentMatrix = Display.Transform

        With Display
            ' Drawing starts from an identity transform, so BasePnt is taken without the caller's
            ' transform. That transform is restored afterwards.
            .ResetTransform()
            .TranslateTransform(BasePnt.X, BasePnt.Y)
            .RotateTransform(-Angle)

            .DrawLine(myPen, Pnt_L, Pnt_R)
            .FillPolygon(myBrush, myPnts)

            .Transform = CurrentMatrix

        End With

        myPen.Dispose()
        myBrush.Dispose()
        CurrentMatrix.Dispose()

    End Sub


    ''' <summary>
    ''' Sub, um die Einzelmomenten-Dartstellung zeichnerisch zu integrieren.
    ''' </summary>
    ''' <param name="Display">Graphik-Containter als System.Drawing.Graphics</param>
    ''' <param name="BasePnt">Basispunkt als System.Drawing.PointF</param>
    ''' <param name="Length">Momentenpfeillänge</param>
    ''' <param name="DrehungUhr">Drehwinkelsinn: True: Uhrzeigersinn; False: Gegenuhrzeigersinn</param>
    ''' <remarks>Basisdarstellung wird nur einmalig auf mittleren Viertelkreis dargestellt; Darstellung der Pfeilspitze wird unter 90 Grad dargestellt, also 45 Grad Phasenverschoben (an den Balken selber angepasst, Blickrichtung!!!)</remarks>
    Public Sub draw_SingleMoment(ByVal Display As System.Drawing.Graphics, ByVal BasePnt As System.Drawing.PointF, ByVal Length As Single, ByVal Angle As Single, ByVal CurColor As System.Drawing.Color, ByVal DrehungUhr As Boolean)

        Dim myPen As New System.Drawing.Pen(CurColor, 2)
        Dim myBrush As New System.Drawing.SolidBrush(CurColor)
        Dim CurrentMatrix As System.Drawing.Drawing2D.Matrix = Display.Transform
        Dim SizeArc As Single
        Dim Rectangle1 As System.Drawing.Rectangle
        Dim Punkte(2) As System.Drawing.Point

        ' The quarter arc uses radius Length/√2; for example, Length 40 gives about 28.3. The
        ' bounding square is rounded to whole units.
        SizeArc = CType((Length / Sqrt(2.0)), Single)
        Rectangle1 = New System.Drawing.Rectangle(CType((-SizeArc), Integer), CType((-SizeArc), Integer), CType((2 * SizeArc), Integer), CType((2 * SizeArc), Integer))

        With Display

            .ResetTransform()
            .TranslateTransform(BasePnt.X, BasePnt.Y)
            ' With s = SizeArc, both branches join the same two points, (-s/2, s/2) and (s/2,
            ' -s/2) about BasePnt in this frame, and bulge to opposite sides.
            .RotateTransform(-Angle + 45)

            'Erstellen des Drehviertelkreisvektors und der Pfeil-Vektoren
            '############################################################
            If DrehungUhr = True Then

                .TranslateTransform(SizeArc / 2, SizeArc / 2)
                .DrawArc(myPen, Rectangle1, 180.0#, 90.0#)
                ' This moves to the arc's end at 270° so the arrowhead, pointing along +x, sits
                ' there. Punkte(2).Y keeps its default 0.
                .TranslateTransform(0.0#, -SizeArc)
                Punkte(0).X = -5
                Punkte(0).Y = 5
                Punkte(1).X = -5
                Punkte(1).Y = -5
                Punkte(2).X = 5
                .FillPolygon(myBrush, Punkte)

            Else

                .TranslateTransform((-SizeArc / 2), (-SizeArc / 2))
                .DrawArc(myPen, Rectangle1, 90.0#, -90.0#)
                ' This moves to the arc's end at 0°, where the arrowhead points toward -y.
                ' Punkte(2).X keeps its default 0.
                .TranslateTransform((SizeArc), 0)
                Punkte(0).X = -5
                Punkte(0).Y = 5
                Punkte(1).X = 5
                Punkte(1).Y = 5
                Punkte(2).Y = -5
                .FillPolygon(myBrush, Punkte)

            End If

            .Transform = CurrentMatrix

        End With

        myPen.Dispose()
        myBrush.Dispose()
        CurrentMatrix.Dispose()


    End Sub

    ''' <summary>
    ''' Streckenlast entlang der Verbindung von Pnt_L zu Pnt_R in Grafikobjekt Graph zeichnen
    ''' </summary>
    ''' <param name="Graph">Grafik-Objekt</param>
    ''' <param name="Pnt_L">Position links als System.Drawing.PointF-Objekt</param>
    ''' <param name="Pnt_R">Position rechts als System.Drawing.PointF-Objekt</param>
    ''' <param name="Direction">Zielrichtung der Streckenlast, wobei "Q" orthogonal zum Element und "N" parallel zum Element ausgerichtet ist</param>
    ''' <param name="Size">Beschreibung der Ordinate als Größenmaß (negativ oder positiv)</param>
    ''' <param name="FillColor">Füllfarbe als System.Drawing.Color</param>
    ''' <param name="BorderColor">Umrandungsfarbe als System.Drawing.Color</param>
    ''' <remarks></remarks>
    Public Sub draw_Streckenlast(ByVal Graph As System.Drawing.Graphics, ByVal Pnt_L As System.Drawing.PointF, ByVal Pnt_R As System.Drawing.PointF, ByVal Direction As Char, ByVal Size As Single, ByVal FillColor As System.Drawing.Color, ByVal BorderColor As System.Drawing.Color)

        Dim Punkte(3) As PointF
        Dim Brushes As New System.Drawing.SolidBrush(FillColor)
        Dim myPen As New System.Drawing.Pen(BorderColor, 2)
        Dim dX, SX, dY As Single
        Dim CurrentMatrix As System.Drawing.Drawing2D.Matrix = Graph.Transform

        'Ausgangsdaten definieren
        '########################
        dX = CType(Sqrt(((Pnt_R.X - Pnt_L.X) ^ 2) + ((Pnt_R.Y - Pnt_L.Y) ^ 2)), Single)
        dY = Size
        SX = CType(Atan((Pnt_R.Y - Pnt_L.Y) / (Pnt_R.X - Pnt_L.X)) * 180.0# / PI, Single)

        'Darstellung mit Verschiebung und Drehung
        '########################################
        With Graph
            .ResetTransform()
            .TranslateTransform(Pnt_L.X, Pnt_L.Y)

            ' Only "Q" rotates the band. Any other Direction draws it along the screen x axis with
            ' the full element length.
            If Direction = "Q" Then
                .RotateTransform(SX)
            End If

            Punkte(0).X = 0.0#
            Punkte(0).Y = 0.0#
            Punkte(1).X = Punkte(0).X + dX
            Punkte(1).Y = Punkte(0).Y
            Punkte(2).X = Punkte(1).X
            ' A positive Size draws the band above the element line on screen, a negative one
            ' below it.
            Punkte(2).Y = Punkte(1).Y - dY
            Punkte(3).X = Punkte(0).X
            Punkte(3).Y = Punkte(2).Y

            .FillPolygon(Brushes, Punkte)

            myPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
            Dim ix As Integer
            For ix = 1 To 4
                If ix <> 4 Then
                    .DrawLine(myPen, Punkte(ix - 1).X, Punkte(ix - 1).Y, Punkte(ix).X, Punkte(ix).Y)
                Else
                    ' The fourth edge closes the outline back to Punkte(0).
                    .DrawLine(myPen, Punkte(ix - 1).X, Punkte(ix - 1).Y, Punkte(0).X, Punkte(0).Y)
                End If
            Next
            .Transform = CurrentMatrix
        End With

        'Freigabe
        '########
        Brushes.Dispose()
        myPen.Dispose()
        CurrentMatrix.Dispose()

    End Sub

End Module
