' Draws dimensioning into a GDI+ Graphics: linear dimension chains and angular dimensions.
' draw_Bemassung walks the global BemKetten array and passes each entry to draw_Masskette,
' choosing the highlight colour for the entry tied to the given text box name. Both drawing
' routines append translations and rotations to the caller's current transform and draw in that
' local frame, with tick and arrow sizes scaled by the shared PicScale. They save the transform on
' entry and put it back before returning. Pens, brushes, fonts and string formats are created per
' call and disposed at the end.
Option Strict On
Option Explicit On

Imports System.Math

Module Mod_GrafikGrundelementeBauteileTeil3

    ''' <summary>
    ''' Sub findet für alle Bemassungen angegeben in Typ. BMst die jeweiligen Ausgangspunkte der Bemassungen auf der Grafik.
    ''' </summary>
    ''' <param name="Display">Graphik-Objekt</param>
    ''' <param name="NameOfCurrentTextBox">Enhält den Name der angeklickten TextBox, die intern gespeichert wurde.</param>
    ''' <remarks></remarks>
    Public Sub draw_Bemassung(ByVal Display As System.Drawing.Graphics, ByVal NameOfCurrentTextBox As String)

        Dim BMVarID As Integer
        Dim CurColor As System.Drawing.Color

        For BMVarID = 0 To UBound(BemKetten)
            ' The non-empty check stops an empty NameOfCurrentTextBox from highlighting every
            ' chain that has no text box name.
            If (BemKetten(BMVarID).NameOfTextBox = NameOfCurrentTextBox) And (BemKetten(BMVarID).NameOfTextBox <> "") Then 'BMVarID ist das highlighted TAG!
                CurColor = MyColorHighlight
            Else
                CurColor = MyColorBlack
            End If
            ' Entries are drawn in array order, so a later chain paints over an earlier one where
            ' they overlap.
            Call draw_Masskette(Display, BemKetten(BMVarID).Angle, BemKetten(BMVarID).BasePnt1, BemKetten(BMVarID).BasePnt2, BemKetten(BMVarID).Distance, BemKetten(BMVarID).BemText, CurColor, BemKetten(BMVarID).AltPos)
        Next

    End Sub

    ''' <summary>
    ''' Bemaßungskette in definierten Grafik-Objekt
    ''' </summary>
    ''' <param name="Display">Grafikobjekt als System.Drawing.Graphics</param>
    ''' <param name="Angle">Winkel der Bemaßungskette in Grad</param>
    ''' <param name="Pnt_A">Zeichenposition links</param>
    ''' <param name="Pnt_B">Zeichenposition rechts</param>
    ''' <param name="dY_BaseLine">Verschiebung der Referenz-Linie bezüglich der Zeichenposition in Y-Richtung (bezüglich Tragwerkskoordinaten)</param>
    ''' <param name="MassText">Enthält die Bemaßungen als String</param>
    ''' <remarks></remarks>
    Public Sub draw_Masskette(ByVal Display As System.Drawing.Graphics, ByVal Angle As Single, ByVal Pnt_A As PointF, ByVal Pnt_B As PointF, ByVal dY_BaseLine As Single, ByVal MassText As String, ByVal CurColor As System.Drawing.Color, ByVal AltPos As Char)

        Dim myPen As New System.Drawing.Pen(CurColor)
        Dim Sx As Single
        Dim SAlpha As Single
        Dim SAlphaRad As Single
        Dim DList As PointF
        Dim VektorLaenge As Single
        Dim VektorNorm As PointF
        Dim DX_Pfeil As PointF
        Dim DrawFont As System.Drawing.Font
        Dim DarstellungsBedingung As Boolean
        Dim Brushes As System.Drawing.SolidBrush
        ' Saved so the appended translations and rotations can be undone at the end. Both exit
        ' paths dispose it.
        Dim CurrentMatrix As System.Drawing.Drawing2D.Matrix = Display.Transform
        Dim QueryString As System.Drawing.StringFormat
        Dim TextWidth As Single, TextHeight As Single

        'Ausgangsdaten auf physikalischem Bildschirm
        '###########################################
        VektorNorm.X = Pnt_B.X - Pnt_A.X
        ' Y is taken as A minus B because screen Y grows downward, so a positive Y here means B
        ' lies visually above A.
        VektorNorm.Y = Pnt_A.Y - Pnt_B.Y

        'Vektorlänge bestimmen
        '#####################
        VektorLaenge = CType(CType(Sqrt(Pow(VektorNorm.X, 2) + Pow(VektorNorm.Y, 2)), Single), Single)

        'Darstellungsbedingung von Maßkette
        '###################################
        If VektorLaenge = 0 Then
            ' Coincident points would divide by zero during normalisation, so nothing is drawn.
            myPen.Dispose()
            CurrentMatrix.Dispose()
            Exit Sub
        End If

        'Normierter Richtungsvektor
        '##########################
        VektorNorm.X = VektorNorm.X / VektorLaenge
        VektorNorm.Y = VektorNorm.Y / VektorLaenge

        'Winkel des Vektors zur X-Achse
        '##############################
        SAlpha = Angle
        If VektorNorm.X = 0 Then
            SAlphaRad = Pi / 2.0
        Else
            ' Atan only returns angles between -90 and 90 degrees, so a vector pointing left
            ' yields the same angle as its mirror pointing right.
            SAlphaRad = CType(Atan(VektorNorm.Y / VektorNorm.X), Single)
        End If

        'Winkel zur globalen X-Achse bei Angle = 0
        '#########################################
        Sx = CType((SAlphaRad - SAlpha / 180 * Pi), Single)
        ' Sx is the vector's angle measured from the chain direction given by Angle. An Sx above
        ' 90 degrees is mirrored to Pi - Sx.
        If Sx > CType((Pi / 2.0), Single) Then Sx = CType((Pi - Sx), Single)

        'Bestimmung der Pfeilspitze, bezogen auf Eingabekoordinaten ( Pnt_A )
        '####################################################################
        DList.X = CType((VektorLaenge * Cos(Sx)), Single)
        ' DList is point B in the chain frame. X is the length measured along the chain and Y is
        ' the perpendicular offset. Example: A=(0,0), B=(100,-100), Angle=0 gives length 141.42
        ' and Sx=Pi/4, so DList=(100,-100).
        DList.Y = CType((-VektorLaenge * Sin(Sx)), Single)

        'Bezugskoordinaten nach Maßvektor
        '################################
        If Sign(DList.Y) = Sign(dY_BaseLine) Then
            ' When the offset points to the same side as B, the baseline is pushed past B.
            ' Example: DList.Y=-100 and dY_BaseLine=-20 put it at -120. Otherwise it is measured
            ' from A.
            DX_Pfeil.X = 0.0#
            DX_Pfeil.Y = DList.Y + dY_BaseLine
        Else
            DX_Pfeil.X = 0.0#
            DX_Pfeil.Y = dY_BaseLine
        End If

        ' Sets which way the end ticks are longer. A zero or negative offset makes them reach 8
        ' PicScale toward +Y and only 3 the other way.
        If dY_BaseLine > 0 Then
            DarstellungsBedingung = False
        Else
            DarstellungsBedingung = True
        End If

        'Bemaßungskette mit Winkel zur X-Achse zeichnen
        '##############################################

        'Verschiebe auf Pnt_A:
        '#####################

        'Drehe bei Winkel Angle
        '######################
        Call Display.TranslateTransform(Pnt_A.X, Pnt_A.Y)
        ' Rotating by -SAlpha turns the local X axis counter-clockwise on screen by Angle degrees,
        ' since GDI+ positive angles turn clockwise with Y pointing down.
        Call Display.RotateTransform(-SAlpha)
        Call Display.TranslateTransform(DX_Pfeil.X, DX_Pfeil.Y)

        'Zentraler Vektor bzw. Drehviertelkreisbogen einsetzen
        '#####################################################
        Dim Punkte(1) As PointF
        ' The dimension line overshoots both ends by 3 PicScale. A two-point polygon traces just
        ' this segment.
        Punkte(0).X = -PicScale * 3
        Punkte(0).Y = 0.0#
        Punkte(1).X = DList.X + (PicScale * 3)
        Punkte(1).Y = 0.0#

        'Zeichnen des Vektors - Grundkomponente
        '#######################################
        Call Display.DrawPolygon(myPen, Punkte)

        'End-Ticks mit 45-Grad
        '######################
        Dim p_1 As Single, p_2 As Single
        ' The overshoot ends are kept so that the L and R text placements can start beyond the
        ' line.
        p_1 = Punkte(0).X
        p_2 = Punkte(1).X

        Punkte(0).X = 0.0#
        Punkte(1).X = 0.0#
        If (DarstellungsBedingung) Then
            Punkte(0).Y = -PicScale * 3
            Punkte(1).Y = PicScale * 8
        Else
            Punkte(0).Y = -PicScale * 8
            Punkte(1).Y = PicScale * 3
        End If
        Call Display.DrawPolygon(myPen, Punkte)
        ' The same tick is repeated at B's projected position DList.X.
        Punkte(0).X = DList.X
        Punkte(1).X = DList.X
        Call Display.DrawPolygon(myPen, Punkte)
        ' Short 45-degree slashes of 2 PicScale half-length mark each end point.
        Punkte(0).X = -PicScale * 2
        Punkte(0).Y = -PicScale * 2
        Punkte(1).X = PicScale * 2
        Punkte(1).Y = PicScale * 2
        Call Display.DrawPolygon(myPen, Punkte)
        Punkte(0).X = DList.X - (PicScale * 2)
        Punkte(0).Y = -PicScale * 2
        Punkte(1).X = DList.X + (PicScale * 2)
        Punkte(1).Y = PicScale * 2
        Call Display.DrawPolygon(myPen, Punkte)

        ' Holds 2 PicScale, the lower end of the last slash, which the "T" placement uses to set
        ' text below the line.
        Dim Text_L_01_Y As Single = Punkte(1).Y

        'Message String definieren und anzeigen
        '######################################
        DrawFont = New Font("MS Sans Serif", 9)
        Brushes = New System.Drawing.SolidBrush(CurColor)

        'Stringlänge bestimmen
        '#####################
        QueryString = StringFormat.GenericTypographic
        ' Typographic measurement with trailing spaces counted gives a tight text width for the
        ' centring and fit test below.
        QueryString.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
        TextWidth = Display.MeasureString(MassText, DrawFont, 0, QueryString).Width
        TextHeight = Display.MeasureString(MassText, DrawFont, 0, QueryString).Height

        ' Text that is wider than the chain is moved according to AltPos, unless AltPos is "C". In
        ' that case, an AltPos other than L, R or T draws no text.
        If DList.X < TextWidth And AltPos <> "C" Then
            Select Case AltPos
                Case "L"c
                    Call Display.DrawString(MassText, DrawFont, Brushes, CSng(p_1 - TextWidth), CSng(-1.3 * TextHeight))
                Case "R"c
                    Call Display.DrawString(MassText, DrawFont, Brushes, CSng(p_2), CSng(-1.3 * TextHeight))
                Case "T"c
                    ' "T" centres the text horizontally and places it just below the end slashes.
                    Call Display.DrawString(MassText, DrawFont, Brushes, CSng((DList.X - TextWidth) / 2), CSng(Text_L_01_Y + 0.1 * TextHeight))
            End Select

        Else
            ' Default placement: centred above the line. Example: DList.X=100 and TextWidth=30
            ' give x=35, with the text raised by 1.3 text heights.
            Call Display.DrawString(MassText, DrawFont, Brushes, CSng((DList.X - TextWidth) / 2), CSng(-1.3 * TextHeight))
        End If

        DrawFont.Dispose()
        Brushes.Dispose()
        QueryString.Dispose()

        'Alle Attribute wieder freigeben
        '###############################
        Call myPen.Dispose()
        ' Restores the caller's transform, undoing the translation to A, the rotation and the
        ' baseline shift.
        Display.Transform = CurrentMatrix
        CurrentMatrix.Dispose()

    End Sub

    ''' <summary>
    ''' Darstellung eines Winkelbogens mit Pfeilen an den Enden.
    ''' </summary>
    ''' <param name="Display">Display.</param>
    ''' <param name="Origin">Origin.</param>
    ''' <param name="ALFA_0_GRAD">ALFA_0_GRAD.</param>
    ''' <param name="d_ALFA_GRAD">d_ALFA_GRAD.</param>
    ''' <param name="R">R.</param>
    ''' <param name="BemText">BemText.</param>
    ''' <remarks></remarks>
    Public Sub WinkelBemassung(ByVal Display As System.Drawing.Graphics, ByVal Origin As PointF, ByVal ALFA_0_GRAD As Single, ByVal d_ALFA_GRAD As Single, ByVal R As Single, ByVal BemText As String, ByVal CurColor As System.Drawing.Color)

        Dim myPen As New System.Drawing.Pen(CurColor)
        Dim Rectangle1 As System.Drawing.Rectangle
        Dim CurrentMatrix As System.Drawing.Drawing2D.Matrix = Display.Transform
        Dim DrawFont As System.Drawing.Font
        Dim Brushes As System.Drawing.SolidBrush
        Dim d_ALFA_0_GRAD As Single
        Dim TextWidth As Single, TextHeight As Single
        Dim QueryString As System.Drawing.StringFormat

        'Graphik Grundeinstellungen
        '##########################
        DrawFont = New Font("MS Sans Serif", 9)
        Brushes = New System.Drawing.SolidBrush(CurColor)

        'Winkel der Pfeilspitzen
        '#######################
        d_ALFA_0_GRAD = CType(((PicScale * 3) / (2.0 * PI * R) * 360.0), Single)

        'Pfeil-Bogen
        '###########
        Call Display.TranslateTransform(Origin.X, Origin.Y)
        ' Makes 0 degrees in the local frame the start ray of the angle. Sweeping negative degrees
        ' follows the measured angle.
        Call Display.RotateTransform(-ALFA_0_GRAD)

        ' The bounding square of the circle of radius R around Origin. Its corners are truncated
        ' to whole pixels.
        Rectangle1 = New System.Drawing.Rectangle(CType((-R), Integer), CType((-R), Integer), CType((2 * R), Integer), CType((2 * R), Integer))

        With Display

            ' Val gives 0 for text that is zero and also for text without a leading number. Both
            ' cases draw the fixed 25-degree symbol.
            If Val(BemText) = 0 Then 'Winkelbemaßung nicht dargestellt, wenn Bemaßung gleich Null
                .DrawArc(myPen, Rectangle1, 0.0#, -25.0#)

                .RotateTransform(-25.0#)
                .TranslateTransform(R, 0.0#)
                Dim Punkte(2) As Point
                ' The third point stays at (0,0), so the triangle's tip sits on the arc end and
                ' its 10-unit base lies off to the side.
                Punkte(0).X = -5
                Punkte(0).Y = 10
                Punkte(1).X = 5
                Punkte(1).Y = 10
                .FillPolygon(Brushes, Punkte)

                ' Dashed radial lines from the origin to radius R mark both edges of the 25-degree
                ' symbol.
                myPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Dash
                .TranslateTransform(-R, 0.0#)
                .DrawLine(myPen, 0.0#, 0.0#, R, 0.0#)
                .RotateTransform(25.0#)
                .DrawLine(myPen, 0.0#, 0.0#, R, 0.0#)

            Else ' Winkelbemaßung richtig dargestellt, falls Bemaßung ungleich Null
                ' Starts d_ALFA_0_GRAD before the start ray and ends at -d_ALFA_GRAD, so the arc
                ' overshoots only at the start.
                .DrawArc(myPen, Rectangle1, d_ALFA_0_GRAD, -(d_ALFA_GRAD + d_ALFA_0_GRAD))
                ' Each end gets a radial tick, 3 PicScale inward and 8 outward, plus a 45-degree
                ' slash, as on the linear chain.
                .DrawLine(myPen, R - (PicScale * 3), 0.0#, R + (PicScale * 8), 0.0#)
                .DrawLine(myPen, R - (PicScale * 2), -(PicScale * 2), R + (PicScale * 2), PicScale * 2)
                .RotateTransform(-d_ALFA_GRAD)
                .DrawLine(myPen, R - (PicScale * 3), 0.0#, R + (PicScale * 8), 0.0#)
                .DrawLine(myPen, R - (PicScale * 2), -(PicScale * 2), R + (PicScale * 2), PicScale * 2)

                'Message String definieren und anzeigen
                '######################################

                'Stringlänge bestimmen
                '#####################
                QueryString = StringFormat.GenericTypographic
                QueryString.FormatFlags = StringFormatFlags.MeasureTrailingSpaces
                TextWidth = Display.MeasureString(BemText, DrawFont, 0, QueryString).Width
                TextHeight = Display.MeasureString(BemText, DrawFont, 0, QueryString).Height

                ' All three branches move to the arc's midpoint at radius R. The first two give
                ' the same net rotation, and the third turns the text by 180 degrees. Example: a
                ' mid-angle of 30 + 40/2 = 50, which lies between 0 and 180 degrees, takes the
                ' third branch.
                If (ALFA_0_GRAD + (d_ALFA_GRAD / 2) - 90) > 90 Then
                    .RotateTransform((d_ALFA_GRAD / 2) - 90)
                    .TranslateTransform(0.0#, R)
                    .DrawString(BemText, DrawFont, Brushes, CType(-TextWidth / 2, Single), CType(-1.3 * TextHeight, Single))
                ElseIf (ALFA_0_GRAD + (d_ALFA_GRAD / 2) - 90) < (-90) Then
                    .RotateTransform((d_ALFA_GRAD / 2) + 270)
                    .TranslateTransform(0.0#, R)
                    .DrawString(BemText, DrawFont, Brushes, CType(-TextWidth / 2, Single), CType(-1.3 * TextHeight, Single))
                Else
                    .RotateTransform((d_ALFA_GRAD / 2) + 90)
                    .TranslateTransform(0.0#, -R)
                    .DrawString(BemText, DrawFont, Brushes, CType(-TextWidth / 2, Single), CType(-1.3 * TextHeight, Single))
                End If
                QueryString.Dispose()

            End If
        End With

        'Alle Attribute wieder freigeben
        '###############################
        DrawFont.Dispose()
        Brushes.Dispose()
        Call myPen.Dispose()
        ' Restores the caller's transform, which also discards the rotations applied for the ticks
        ' and the text.
        Display.Transform = CurrentMatrix
        CurrentMatrix.Dispose()


    End Sub

End Module
