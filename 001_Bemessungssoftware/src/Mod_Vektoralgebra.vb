Module Mod_VektorAlgebra


    'enthält Strukturen und Funktionen zur Berechnung von Matrizen und Vektoren
    'V1 = 3x1 Vektor          es wird vom einem Punkt aus gemessen   
    'V2 = 3x1 Vektor
    'VO = 3x1 Vektor Ortsvektor (Koordinaten eines Punktes)

    Structure VektorFlaeche
        ''' <summary>
        ''' The array fields start as Nothing. DefFlaeche3D sizes all four of them to three
        ''' elements, and must run before any entry is written.
        ''' </summary>
        Dim SV() As Single '3x1-Vektor --> Ortsvektor
        Dim RV1() As Single '3x1-Vektor --> RichtungsVektor1, der Richtungsvektoren (auch Stützvektoren)
        Dim RV2() As Single '3x1-Vektor --> RichtungsVektor2, 
        Dim n() As Single '3x1 Vektor --> Normalenvektor
    End Structure

    Structure VektorGerade
        Dim SV() As Single '3x1-Vektor --> Ortsvektor 
        Dim RV() As Single '3x1-Vektor --> RichtungsVektor
    End Structure

    ''' <summary>
    ''' This must run before G.SV or G.RV is written. ReDim also resets every entry to 0.
    ''' </summary>
    Sub DefGearde3D(ByRef G As VektorGerade)
        ReDim G.SV(2)
        ReDim G.RV(2)
    End Sub

    Sub DefFlaeche3D(ByRef F As VektorFlaeche)
        ReDim F.SV(2)
        ReDim F.RV1(2)
        ReDim F.RV2(2)
        ReDim F.n(2)
    End Sub

    ''' <summary>
    ''' The loop runs over the length of V1, so V2 needs at least as many elements. Example:
    ''' (1,2,3)·(4,5,6) = 4+10+18 = 32.
    ''' </summary>
    Function VektorenSkalarProdukt(ByVal V1() As Single, ByVal V2() As Single) As Single
        'Function berechnet das Skalarprodukt von 2 Vektoren
        Dim i As Integer

        For i = 0 To UBound(V1)
            VektorenSkalarProdukt = VektorenSkalarProdukt + V1(i) * V2(i)
        Next i
    End Function

    Function VektorenBetrag(ByVal V() As Single) As Single 'OK
        Dim i As Integer
        Dim sum As Single
        'Function berechnet den Betrag eines Vektors
        For i = 0 To UBound(V)
            sum = sum + (V(i)) ^ 2
        Next i
        ' Example: (3,4,0) gives Sqrt(25) = 5. The Double result is narrowed to Single.
        Return Math.Sqrt(sum)
    End Function

    ''' <summary>
    ''' The result is in radians. A zero-length vector gives 0/0 inside Acos, so the result is NaN.
    ''' </summary>
    Function VektorenEinschlussWinkel(ByVal V1() As Single, ByVal V2() As Single) As Single
        'Function berechnet den Winkel zwischen 2 Vektoren
        VektorenEinschlussWinkel = System.Math.Acos(VektorenSkalarProdukt(V1, V2) / (VektorenBetrag(V1) * VektorenBetrag(V2)))
    End Function

    Function VektorenAbstandPunkte(ByVal P1() As Single, ByVal P2() As Single) As Single
        Dim i As Integer
        ' Index 3 is never written and stays 0, so it adds nothing to the length. Only the first
        ' three coordinates of P1 and P2 count.
        Dim Abstand(3) As Single
        'Function berechnet den Abstand zwischen zwei Punkten
        For i = 0 To 2
            'Abstand anstelle eines Vektor bestimmmen
            Abstand(i) = P2(i) - P1(i) 'Abstände berechnen
        Next i

        VektorenAbstandPunkte = VektorenBetrag(Abstand)
    End Function

    ''' <summary>
    ''' This changes V in place. A zero vector divides by 0 and leaves NaN entries.
    ''' </summary>
    Sub VektorErstelleEinheitsVektor(ByRef V() As Single)
        Dim i As Integer
        Dim Betrag As Single
        'erstellt aus einem beliebigen Vektor einen Einheitsvektor
        Betrag = VektorenBetrag(V)
        For i = 0 To UBound(V)
            V(i) = V(i) / Betrag
        Next
    End Sub

    ''' <summary>
    ''' Solves F.SV + r·RV1 + s·RV2 = G.SV + t·RV for r, s and t. The columns RV1, RV2 and -RV with
    ''' the right side G.SV - F.SV below encode exactly that. SP must be a three-element array from
    ''' the caller, and its entries are filled in place.
    ''' </summary>
    Sub VektorSchnittpunktGeradeDurchEbene(ByVal G As VektorGerade, ByVal F As VektorFlaeche, ByVal SP() As Single)

        Dim i As Integer
        Dim a(2, 2) As Single
        Dim b(2) As Single
        Dim rueckgabe(2) As Single

        'Schnittpunkt zwischen Ebene und Gerade berechnen
        'http://de.wikipedia.org/wiki/Geradendurchstoßpunkt
        'Durchstoßpunktsformel der Geraden

        For i = 0 To 2
            a(i, 0) = F.RV1(i)
            a(i, 1) = F.RV2(i)
            a(i, 2) = -G.RV(i)
            b(i) = G.SV(i) - F.SV(i)
        Next i
        'Matrix, Vektor und übergeordnete Vektor SV übergeben
        GleichungssystemBerechnen(a, b, rueckgabe)

        ' The determinant is 0 when the line is parallel to the plane or RV1 and RV2 are parallel;
        ' SP is then set to zero.
        If VektorenDeterminate(a) = 0 Then
            'Gleichungssystem ist nicht lösbar oder Gerade x Ebene ist parallel
            Array.Clear(SP, 0, 3)
        Else
            'aus r, s und t den SP berechnen
            For i = 0 To 2
                ' Only t is needed, because the point lies on the line at G.SV + t·G.RV.
                SP(i) = G.SV(i) + G.RV(i) * rueckgabe(2)
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Adds the three wrapped main diagonals and the three wrapped anti-diagonals with negative
    ''' sign (rule of Sarrus). This equals the determinant for a 3x3 matrix. Example: diag(2,3,4)
    ''' gives 24 + 0 = 24.
    ''' </summary>
    Function VektorenDeterminate(ByVal Matrix(,) As Single) As Single
        'berechnet die Determinante einer quadratischen Matrix
        Dim i As Integer, j As Integer
        Dim upsum As Single, downsum As Single, product As Single
        Dim xvalue As Integer

        For j = 0 To UBound(Matrix, 2)
            xvalue = j : product = 1
            For i = 0 To UBound(Matrix, 1)
                product = product * Matrix(i, xvalue)
                xvalue = xvalue + 1
                If xvalue > UBound(Matrix, 1) Then xvalue = 0
            Next
            upsum = upsum + product
        Next

        For j = 0 To UBound(Matrix, 2)
            ' Starting product at -1 gives each anti-diagonal its negative sign, so the two sums
            ' are simply added at the end.
            xvalue = j : product = -1
            For i = UBound(Matrix, 1) To 0 Step -1
                product = product * Matrix(i, xvalue)
                xvalue = xvalue + 1
                If xvalue > UBound(Matrix, 2) Then xvalue = 0
            Next
            downsum = downsum + product
        Next

        VektorenDeterminate = upsum + downsum
    End Function

    ''' <summary>
    ''' This also overwrites F.n with the cross product, which is why F is ByRef. Example: SV at the
    ''' origin, RV1=(1,0,0), RV2=(0,1,0) and P=(2,3,5) give n=(0,0,1) and a distance of 5. Parallel
    ''' RV1 and RV2 give n = 0 and a NaN result.
    ''' </summary>
    Function VektorenAbstandPunktVonEbene(ByRef F As VektorFlaeche, ByVal P() As Single) As Single
        Dim HilfsVektor(2) As Single
        'Funktion berechnet den Abstand eines Punktes von einer Ebene im 3D-Raum
        VektorenNormalenVektorAufEbene(F)

        HilfsVektor(0) = P(0) - F.SV(0)
        HilfsVektor(1) = P(1) - F.SV(1)
        HilfsVektor(2) = P(2) - F.SV(2)

        VektorenAbstandPunktVonEbene = (Math.Abs(HilfsVektor(0) * F.n(0) + HilfsVektor(1) * F.n(1) + HilfsVektor(2) * F.n(2))) / VektorenBetrag(F.n)
    End Function

    ''' <summary>
    ''' The cross product RV1 × RV2 is not normalized; its length is the area spanned by both
    ''' vectors. Example: (1,0,0) × (0,1,0) = (0,0,1).
    ''' </summary>
    Sub VektorenNormalenVektorAufEbene(ByRef F As VektorFlaeche)
        F.n(0) = F.RV1(1) * F.RV2(2) - F.RV1(2) * F.RV2(1)
        F.n(1) = F.RV1(2) * F.RV2(0) - F.RV1(0) * F.RV2(2)
        F.n(2) = F.RV1(0) * F.RV2(1) - F.RV1(1) * F.RV2(0)
    End Sub

    ''' <summary>
    ''' MatrixNeu is reallocated on every call, so earlier contents are dropped. V needs one entry
    ''' per row.
    ''' </summary>
    Sub VektorenSpaltenAustauschen(ByRef MatrixNeu(,) As Single, ByVal MatrixOriginal(,) As Single, ByVal V() As Single, ByVal SpaltenNr As Integer)
        Dim i, j As Integer
        'Sub ersetzt in der Matrix die Spalte SpaltenNr durch den Vektor V
        ReDim MatrixNeu(UBound(MatrixOriginal, 1), UBound(MatrixOriginal, 2))

        For j = 0 To UBound(MatrixOriginal, 2)
            For i = 0 To UBound(MatrixOriginal, 1)
                If j = SpaltenNr Then
                    MatrixNeu(i, j) = V(i) 'Spalte bei SpaltenNr durch V austauschen
                Else
                    MatrixNeu(i, j) = MatrixOriginal(i, j)
                End If
            Next i
        Next j
    End Sub

    ''' <summary>
    ''' Cramer's rule: X(i) = det(Matrix with column i replaced by V) / det(Matrix). Example:
    ''' diag(2,3,4) with V=(2,6,8) gives 24, 48 and 48 over 24, so X=(1,2,2).
    ''' </summary>
    Sub GleichungssystemBerechnen(ByVal Matrix(,) As Single, ByVal V() As Single, ByRef X() As Single)

        Dim i As Integer
        Dim MatrixTemp(UBound(Matrix, 1), UBound(Matrix, 2)) As Single
        Dim Determinante As Single

        'Funktion berechnet die Lösung eines Gleichungssystem mit beliebig vielen Variablen/Unbekannten
        'Bemerkung: in X wird am Anfang kein Wert übergeben, es wird vielmehr die Größe
        'der Array definiert
        ReDim X(UBound(Matrix, 2))

        Determinante = VektorenDeterminate(Matrix)

        ' With a determinant of 0, X stays all zeros, which callers cannot tell from a real zero
        ' solution. Only an exact 0 stops here.
        If Determinante = 0 Then Exit Sub

        For i = 0 To UBound(Matrix, 2)

            'Schreibt in MatrixTemp die Matrix, wo die Spalte mit dem Faktor des zu ermittelten
            'Parameters, der zuerst ermittelt werden soll, mit den Werten aus dem Vektor V austauscht
            VektorenSpaltenAustauschen(MatrixTemp, Matrix, V, i)

            'berechne den Wert des Parameters
            X(i) = VektorenDeterminate(MatrixTemp) / Determinante

        Next i

    End Sub

End Module
