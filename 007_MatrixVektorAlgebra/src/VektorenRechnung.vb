Option Explicit On 

Imports System

''' <summary>
''' All members are Shared, and each operation exists as a Single and a Double overload with the
''' same algorithm. The geometric methods assume three-element arrays.
''' </summary>
Public Class VektorenRechnung

    ' Folgende Module umfassen Recheoperationen mit Vektoren und stellen
    ' folgende Funktionen bereit 
    ' Summe, Differenz, Multipikation mit einem Skalar, Skalarprodukt,
    ' Einschlußwinkel, Abstand zweier Vektoren, 
    ' Geraden und Eben im 3 D Raum
    ' Definition der Gearde :
    '   Stützvektor V0, Richtungsvektor V1 ; P = S + R * t ; t = Parameter ;
    ' Definition der Ebene :
    '   Stützvektor V0, Richtungsvektoren V1, V2 ; P = S + R1 * t1 + R2 * t2 ; t1,t2 = Parameter ;


    ' Deklaration der Strukturen
   
    Structure VektorGerade
        ''' <summary>
        ''' The array fields are Nothing until DefGearde3D allocates three elements each.
        ''' </summary>
        dim SV() as Single
        Dim RV() As Single
    End Structure

    Structure VektorGeradeDbl
        dim SV() as Double
        Dim RV() As Double
    End Structure

    Structure VektorFlaeche
        dim SV() as Single
        Dim RV1() As Single
        Dim RV2() As Single
        ''' <summary>
        ''' Holds the plane normal, which only VektorenNormalenVektorAufEbene fills.
        ''' </summary>
        Dim n() As Single
    End Structure

    Structure VektorFlaecheDbl
        dim SV() as Double
        Dim RV1() As Double
        Dim RV2() As Double
        Dim n() As Double
    End Structure

 

    ' ** Definitionen ************************************************************************************************

    ' Definition einer Geraden im 3D-Raum
    Public Shared Sub DefGearde3D(ByRef G As VektorenRechnung.VektorGerade)
        ' ReDim(2) gives indices 0 to 2. G is ByRef because the structure is a value type: on a
        ' copy the caller's arrays would stay Nothing, and every method here reads SV and RV
        ' without checking.
        ReDim G.SV(2)
        ReDim G.RV(2)
    End Sub
    Public Shared Sub DefGearde3D(ByRef G As VektorenRechnung.VektorGeradeDbl)
        ReDim G.SV(2)
        ReDim G.RV(2)
    End Sub

    ''' <summary>
    ''' Also allocates n, which VektorenNormalenVektorAufEbene and VektorenAbstandPunktVonEbene
    ''' write into but do not allocate.
    ''' </summary>
    Public Shared Sub DefFlaeche3D(ByRef F As VektorenRechnung.VektorFlaeche)
        ReDim F.SV(2)
        ReDim F.RV1(2)
        ReDim F.RV2(2)
        ReDim F.n(2)
    End Sub

    Public Shared Sub DefFlaeche3D(ByRef F As VektorenRechnung.VektorFlaecheDbl)
        ReDim F.SV(2)
        ReDim F.RV1(2)
        ReDim F.RV2(2)
        ReDim F.n(2)
    End Sub

    ' *** Basisoperationen für Vektoren **********************************************************************************************

    ' Addition V1 + V2 = V3
    Public Shared Function Vektoren_Summe(ByVal V1() As Single, ByVal V2() As Single) As Single()
        Dim n As Integer                                ' Länge des Vektors
        Dim i As Integer                                ' Zähler

        ' The length comes from V1, so V2 must have at least as many elements.
        n = V1.GetLength(0)                             ' Bestimmt die Länge des Vektors
        Dim Ergebnis(0 To n - 1) As Single
        For i = 0 To n - 1
            Ergebnis(i) = V1(i) + V2(i)
        Next i
        Vektoren_Summe = Ergebnis
    End Function

    Public Shared Function Vektoren_Summe(ByVal V1() As Double, ByVal V2() As Double) As Double()
        Dim n As Integer                                ' Länge des Vektors
        Dim i As Integer                                ' Zähler

        n = V1.GetLength(0)                             ' Bestimmt die Länge des Vektors
        Dim Ergebnis(0 To n - 1) As Double
        For i = 0 To n - 1
            Ergebnis(i) = V1(i) + V2(i)
        Next i
        Vektoren_Summe = Ergebnis
    End Function

    ' Erzeugt einen Nullvektor
    Public Shared Function Null_Vektor(ByVal n As Integer) As Single()
        Dim i As Integer                                ' Zähler

        Dim Ergebnis(0 To n - 1) As Single                   ' n-dimensionaler Vektor
        For i = 0 To n - 1
            Ergebnis(i) = 0
        Next i
        Null_Vektor = Ergebnis
    End Function

    Public Shared Function Null_VektorDbl(ByVal n As Integer) As Double()
        Dim i As Integer                                ' Zähler

        Dim Ergebnis(0 To n - 1) As Double                   ' n-dimensionaler Vektor
        For i = 0 To n - 1
            Ergebnis(i) = 0
        Next i
        Null_VektorDbl = Ergebnis
    End Function

    ' Bestimmt den i-ten Einheitsvektor mit i = 0,1,2,...,N-1
    Public Shared Function Einheits_Vektor(ByVal n As Integer, ByVal i As Integer) As Single()
        ' An i outside 0 to n-1 yields the zero vector.
        Dim k As Integer                                ' Zähler

        Dim Ergebnis(0 To n - 1) As Single               ' n-dimensionaler Vektor
        For k = 0 To n - 1
            If (k = i) Then                             ' entlang der Diagonalen 1 Ansonsten 0
                Ergebnis(k) = 1
            Else
                Ergebnis(k) = 0
            End If
        Next k
        Einheits_Vektor = Ergebnis
    End Function

    Public Shared Function Einheits_VektorDbl(ByVal n As Integer, ByVal i As Integer) As Double()
        Dim k As Integer                                ' Zähler

        Dim Ergebnis(0 To n - 1) As Double               ' n-dimensionaler Vektor
        For k = 0 To n - 1
            If (k = i) Then                             ' entlang der Diagonalen 1 Ansonsten 0
                Ergebnis(k) = 1
            Else
                Ergebnis(k) = 0
            End If
        Next k
        Einheits_VektorDbl = Ergebnis
    End Function

    ' Multiplikation eines Vektors mit einem Skalar
    Public Shared Function VektorUndSkalar_Multiplizieren(ByVal V1() As Single, ByVal scalar As Single) As Single()
        Dim i As Integer                                ' Zähler
        Dim n As Integer                                ' Länge des Vektors

        n = V1.GetLength(0)                             ' Bestimmt die Länge des Vektors
        Dim Ergebnis(0 To n - 1) As Single
        For i = 0 To n - 1
            Ergebnis(i) = scalar * V1(i)
        Next i
        VektorUndSkalar_Multiplizieren = Ergebnis

    End Function

    ' Multiplikation eines Vektors mit einem Skalar
    Public Shared Function VektorUndSkalar_Multiplizieren(ByVal V1() As Double, ByVal scalar As Double) As Double()
        Dim i As Integer                                ' Zähler
        Dim n As Integer                                ' Länge des Vektors

        n = V1.GetLength(0)                             ' Bestimmt die Länge des Vektors
        Dim Ergebnis(0 To n - 1) As Double
        For i = 0 To n - 1
            Ergebnis(i) = scalar * V1(i)
        Next i
        VektorUndSkalar_Multiplizieren = Ergebnis

    End Function

    ' Bestimmt das Skalarprodukt zweier Vektoren
    Public Shared Function VektorenSkalarProdukt(ByVal V1() As Single, ByVal V2() As Single) As Single
        Dim i As Integer                                ' Zähler
        Dim n As Integer                                ' Länge des Vektors

        n = V1.GetLength(0)                             ' Bestimmt die Länge des Vektors
        VektorenSkalarProdukt = 0
        For i = 0 To n - 1
            VektorenSkalarProdukt = VektorenSkalarProdukt + V1(i) * V2(i)
        Next i
    End Function

    Public Shared Function VektorenSkalarProdukt(ByVal V1() As Double, ByVal V2() As Double) As Double
        Dim i As Integer                                ' Zähler
        Dim n As Integer                                ' Länge des Vektors

        n = V1.GetLength(0)                             ' Bestimmt die Länge des Vektors
        VektorenSkalarProdukt = 0
        For i = 0 To n - 1
            VektorenSkalarProdukt = VektorenSkalarProdukt + V1(i) * V2(i)
        Next i
    End Function
    ' *** Weitergehende Operation **********************************************************************************************

    ' Bestimmt die Norm eines Vektors
    Public Shared Function VektorenBetrag(ByVal V() As Single) As Single
        ' Euclidean length, e.g. (3,4) gives 5. An empty array skips the loop and returns 0.
        Dim I As Integer
        Dim vsum As Single

        For I = 0 To UBound(V)                          ' Wurzel aus der Summe der quadrierten Funktionen
            vsum = vsum + V(I) ^ 2
        Next I
        VektorenBetrag = Math.Sqrt(vsum)

    End Function

    Public Shared Function VektorenBetrag(ByVal V() As Double) As Double
        Dim I As Integer
        Dim vsum As Double

        For I = 0 To UBound(V)                          ' Wurzel aus der Summe der quadrierten Funktionen
            vsum = vsum + V(I) ^ 2
        Next I
        VektorenBetrag = Math.Sqrt(vsum)

    End Function

    ' Estimmt den Einschlußwinkel zwischen zwei Vektoren
    Public Shared Function VektorenEinschlussWinkel(ByVal V1() As Single, ByVal V2() As Single) As Single
        Dim num As Single
        Dim den As Single

        num = VektorenSkalarProdukt(V1, V2)
        den = VektorenBetrag(V1) * VektorenBetrag(V2)

        ' The result is in radians, 0 to pi. A zero-length vector makes den 0 and the result NaN.
        ' Rounding can also push num / den just past 1 in magnitude, where Math.Acos returns NaN.
        VektorenEinschlussWinkel = Math.Acos(num / den)


    End Function

    Public Shared Function VektorenEinschlussWinkel(ByVal V1() As Double, ByVal V2() As Double) As Double
        Dim num As Double
        Dim den As Double

        num = VektorenSkalarProdukt(V1, V2)
        den = VektorenBetrag(V1) * VektorenBetrag(V2)

        VektorenEinschlussWinkel = Math.Acos(num / den)


    End Function

    ' Bestimmt die Differenz zweier geometrischer Punkte bzw. Ortsverktoren im 3D-Raum
    Public Shared Function VektorenAbstandPunkte(ByVal V1() As Single, ByVal V2() As Single) As Single
        Dim I As Integer
        ' V(3) has four elements but only 0 to 2 are filled. V(3) stays 0 and adds nothing to the
        ' length, and only the first three coordinates of V1 and V2 are read.
        Dim V(3) As Single

        For I = 0 To 2                                  ' Differenzvektor 
            V(I) = V2(I) - V1(I)
        Next I
        VektorenAbstandPunkte = VektorenBetrag(V)       ' Bestimmung der Länge des Vektors

    End Function

    Public Shared Function VektorenAbstandPunkte(ByVal V1() As Double, ByVal V2() As Double) As Double
        Dim I As Integer
        ' Same four-element buffer as the Single version; V(3) stays 0.
        Dim V(3) As Double

        For I = 0 To 2                                  ' Differenzvektor 
            V(I) = V2(I) - V1(I)
        Next I
        VektorenAbstandPunkte = VektorenBetrag(V)       ' Bestimmung der Länge des Vektors

    End Function

    ' Bestimmt einen Einheitsvektor auf Basis eines durch Referenz übergebenen Vektor
    Public Shared Sub VektorErstelleEinheitsVektor(ByRef V() As Single)
        Dim I As Integer
        Dim den As Single

        ' The vector is changed in place. A zero vector gives den = 0, so every element becomes
        ' NaN.
        den = VektorenBetrag(V)                        ' Länge des übergebenen Vektors
        For I = 0 To UBound(V)                         ' Division jeder Koordinate durch den Betrag
            V(I) = V(I) / den
        Next I
    End Sub

    Public Shared Sub VektorErstelleEinheitsVektor(ByRef V() As Double)
        Dim I As Integer
        Dim den As Double

        den = VektorenBetrag(V)                        ' Länge des übergebenen Vektors
        For I = 0 To UBound(V)                         ' Division jeder Koordinate durch den Betrag
            V(I) = V(I) / den
        Next I
    End Sub

    ' Bestimmt den Schnittpunkt zwischen einer Geraden und einere Ebene unter Annahme eins Einzigen Schnittpunktes
    Public Shared Sub VektorSchnittpunktGeradeDurchEbene(ByVal G As VektorenRechnung.VektorGerade, ByVal F As VektorenRechnung.VektorFlaeche, ByVal SP() As Single)
        ' Solves SV_F + t1*RV1 + t2*RV2 = SV_G + t*RV_G, rearranged to RV1*t1 + RV2*t2 - RV_G*t =
        ' SV_G - SV_F, so Xf = (t1, t2, t) and only Xf(2) is needed for the point. SP must come
        ' with at least three elements, which are written in place, and G and F must have been set
        ' up with DefGearde3D and DefFlaeche3D.
        Dim I As Integer
        Dim Ma(2, 2) As Single
        Dim Va(2) As Single
        Dim Xf(2) As Single

        For I = 0 To 2
            Ma(I, 0) = F.RV1(I)
            Ma(I, 1) = F.RV2(I)
            Ma(I, 2) = -G.RV(I)
            Va(I) = G.SV(I) - F.SV(I)
        Next I

        Call GleichungssystemBerechnen(Ma, Va, Xf)

        ' A zero determinant means the line is parallel to the plane or RV1 and RV2 are
        ' dependent; SP is then set to zero.
        If VektorenDeterminate(Ma) = 0 Then
            Array.Clear(SP, 0, 3)
            Exit Sub

        Else
            ' Example: plane z = 0 from RV1 = (1,0,0) and RV2 = (0,1,0), and a line from (0,0,5)
            ' along (0,0,1). Then det = -1, Xf(2) = -5 and SP = (0,0,0).
            For I = 0 To 2
                SP(I) = G.SV(I) + G.RV(I) * Xf(2)        ' Einsetzen des Parameters in die Geradengleichung
            Next I
        End If


    End Sub

    ''' <summary>
    ''' Double counterpart with the same system, the same zero-determinant branch and the same need
    ''' for a preallocated SP.
    ''' </summary>
    Public Shared Sub VektorSchnittpunktGeradeDurchEbene(ByVal G As VektorenRechnung.VektorGeradeDbl, ByVal F As VektorenRechnung.VektorFlaecheDbl, ByVal SP() As Double)
        Dim I As Integer
        Dim Ma(2, 2) As Double
        Dim Va(2) As Double
        Dim Xf(2) As Double

        For I = 0 To 2
            Ma(I, 0) = F.RV1(I)
            Ma(I, 1) = F.RV2(I)
            Ma(I, 2) = -G.RV(I)
            Va(I) = G.SV(I) - F.SV(I)
        Next I

        Call GleichungssystemBerechnen(Ma, Va, Xf)
        If VektorenDeterminate(Ma) = 0 Then
            Array.Clear(SP, 0, 3)
        Else
            For I = 0 To 2
                SP(I) = G.SV(I) + G.RV(I) * Xf(2)        ' Einsetzen des Parameters in die Geradengleichung
            Next I
        End If
        

    End Sub

    ' Bestimmt die Determinante einer Matrix
    Public Shared Function VektorenDeterminate(ByVal Matrix(,) As Single) As Single
        ' Es handelt sich um eine quadratische Matrix

        Dim V11 As Integer
        ' Determinant by the rule of Sarrus. Matrix must be square, and this diagonal scheme gives
        ' the true determinant only for 3x3. The result is SumP plus SumN, where SumN already
        ' carries the minus sign.
        Dim V12 As Integer
        Dim Sp As Single
        Dim SumP As Single
        Dim SumN As Single

        ' *** Positive Pfade im KochSchema
        For V11 = 0 To UBound(Matrix, 2)   ' Spaltenzähler 
            ' Each positive path starts in column V11 of the top row and moves one column right
            ' per row, wrapping to column 0 past the last column. For V11 = 1 in a 3x3 matrix the
            ' path is M(0,1)*M(1,2)*M(2,0).
            V12 = V11                               ' Aktuelle Spalten
            Sp = 1
            For i = 0 To UBound(Matrix, 1)           ' Zeilenzähler
                Sp = Sp * Matrix(i, V12)
                V12 = V12 + 1
                If V12 > UBound(Matrix, 1) Then     ' Logischer Block
                    V12 = 0                         ' am Ende springen wir auf den Anfang
                End If
            Next i
            SumP = SumP + Sp
        Next V11
        ' *** Negative Pfade im KochSchema
        For V11 = 0 To UBound(Matrix, 2)            ' Spaltenzähler 
            ' Negative paths run from the bottom row upward with the same wrapping. Sp starts at
            ' -1 so the product enters SumN already negated; for V11 = 0 the path is
            ' -M(2,0)*M(1,1)*M(0,2).
            V12 = V11                               ' Aktuelle Spalten
            Sp = -1
            For i = UBound(Matrix, 1) To 0 Step -1        ' Zeilenzähler
                Sp = Sp * Matrix(i, V12)
                V12 = V12 + 1
                If V12 > UBound(Matrix, 2) Then     ' Logischer Block
                    V12 = 0                         ' am Ende springen wir auf den Anfang
                End If
            Next i
            SumN = SumN + Sp
        Next V11

        VektorenDeterminate = SumP + SumN

    End Function

    ''' <summary>
    ''' Same scheme as the Single version. For the identity matrix the positive paths give 1 + 0 + 0
    ''' and every negative path contains a zero, so the result is 1.
    ''' </summary>
    Public Shared Function VektorenDeterminate(ByVal Matrix(,) As Double) As Double
        ' Es handelt sich um eine quadratische Matrix

        Dim V11 As Integer
        Dim V12 As Integer
        Dim Sp As Double
        Dim SumP As Double
        Dim SumN As Double

        ' *** Positive Pfade im KochSchema
        For V11 = 0 To UBound(Matrix, 2)   ' Spaltenzähler 
            V12 = V11                               ' Aktuelle Spalten
            Sp = 1
            For i = 0 To UBound(Matrix, 1)           ' Zeilenzähler
                Sp = Sp * Matrix(i, V12)
                V12 = V12 + 1
                If V12 > UBound(Matrix, 1) Then     ' Logischer Block
                    V12 = 0                         ' am Ende springen wir auf den Anfang
                End If
            Next i
            SumP = SumP + Sp
        Next V11
        ' *** Negative Pfade im KochSchema
        For V11 = 0 To UBound(Matrix, 2)            ' Spaltenzähler 
            V12 = V11                               ' Aktuelle Spalten
            Sp = -1
            For i = UBound(Matrix, 1) To 0 Step -1        ' Zeilenzähler
                Sp = Sp * Matrix(i, V12)
                V12 = V12 + 1
                If V12 > UBound(Matrix, 2) Then     ' Logischer Block
                    V12 = 0                         ' am Ende springen wir auf den Anfang
                End If
            Next i
            SumN = SumN + Sp
        Next V11

        VektorenDeterminate = SumP + SumN

    End Function


    ' Bestimmt den Abstand eines Punktes zu einer Ebene unter Verwendung des Hessischen Ebenergleichung
    Public Shared Function VektorenAbstandPunktVonEbene(ByRef F As VektorenRechnung.VektorFlaeche, ByVal P() As Single) As Single
        Dim n(2) As Single              ' Ebenennormale 
        Dim V(2) As Single

        ' F.n is recomputed first, so any normal stored earlier is ignored and the caller's F.n
        ' holds the new one afterwards. F.n must already be allocated. The result is |(P - SV) .
        ' n| / |n|; with RV1 = (1,0,0), RV2 = (0,1,0) and P = (3,4,5) it is 5. Parallel RV1 and
        ' RV2 give n = 0 and a NaN result.
        Call VektorenNormalenVektorAufEbene(F)
        V(0) = P(0) - F.SV(0)
        V(1) = P(1) - F.SV(1)
        V(2) = P(2) - F.SV(2)

        VektorenAbstandPunktVonEbene = Math.Abs(V(0) * F.n(0) + V(1) * F.n(1) + V(2) * F.n(2)) / VektorenBetrag(F.n)
    End Function

    ''' <summary>
    ''' Double counterpart; it also overwrites the caller's F.n.
    ''' </summary>
    Public Shared Function VektorenAbstandPunktVonEbene(ByRef F As VektorenRechnung.VektorFlaecheDbl, ByVal P() As Double) As Double
        Dim n(2) As Double              ' Ebenennormale 
        Dim V(2) As Double

        Call VektorenNormalenVektorAufEbene(F)
        V(0) = P(0) - F.SV(0)
        V(1) = P(1) - F.SV(1)
        V(2) = P(2) - F.SV(2)

        VektorenAbstandPunktVonEbene = Math.Abs(V(0) * F.n(0) + V(1) * F.n(1) + V(2) * F.n(2)) / VektorenBetrag(F.n)
    End Function
    ' Bestimmt die Normale zu einer durch Stützvektoren definierten Fläche
    Public Shared Sub VektorenNormalenVektorAufEbene(ByRef F As VektorenRechnung.VektorFlaeche)

        ' Cross product RV1 x RV2, not normalized. Its length is the area of the parallelogram
        ' spanned by RV1 and RV2, e.g. (1,0,0) x (0,1,0) = (0,0,1).
        F.n(0) = F.RV1(1) * F.RV2(2) - F.RV1(2) * F.RV2(1)
        F.n(1) = F.RV1(2) * F.RV2(0) - F.RV1(0) * F.RV2(2)
        F.n(2) = F.RV1(0) * F.RV2(1) - F.RV1(1) * F.RV2(0)

    End Sub

    Public Shared Sub VektorenNormalenVektorAufEbene(ByRef F As VektorenRechnung.VektorFlaecheDbl)

        F.n(0) = F.RV1(1) * F.RV2(2) - F.RV1(2) * F.RV2(1)
        F.n(1) = F.RV1(2) * F.RV2(0) - F.RV1(0) * F.RV2(2)
        F.n(2) = F.RV1(0) * F.RV2(1) - F.RV1(1) * F.RV2(0)

    End Sub
    ' Ersetzen einer Spalte durch einen Vektor
    Public Shared Sub VektorenSpaltenAustauschen(ByRef MatrixNeu As Single(,), ByVal MatrixOriginal As Single(,), ByVal V As Single(), ByVal SpaltenNr As Integer)
        ' MatrixNeu is reallocated to the shape of MatrixOriginal on every call, so an array
        ' passed in is replaced, not filled. V needs at least as many elements as there are rows,
        ' and a SpaltenNr outside the column range yields a plain copy.
        Dim Zeile As Integer
        Dim Spalte As Integer

        ReDim MatrixNeu(0 To UBound(MatrixOriginal, 1), 0 To UBound(MatrixOriginal, 2))

        For Spalte = 0 To UBound(MatrixOriginal, 2)               ' Kopiert die Matrix bis auf die durch den Vektor zu ersetzende Spalte
            For Zeile = 0 To UBound(MatrixOriginal, 1)
                If Spalte = SpaltenNr Then
                    MatrixNeu(Zeile, Spalte) = V(Zeile)
                Else
                    MatrixNeu(Zeile, Spalte) = MatrixOriginal(Zeile, Spalte)
                End If
            Next Zeile
        Next Spalte


    End Sub

    Public Shared Sub VektorenSpaltenAustauschen(ByRef MatrixNeu As Double(,), ByVal MatrixOriginal As Double(,), ByVal V As Double(), ByVal SpaltenNr As Integer)
        Dim Zeile As Integer
        Dim Spalte As Integer

        ReDim MatrixNeu(0 To UBound(MatrixOriginal, 1), 0 To UBound(MatrixOriginal, 2))

        For Spalte = 0 To UBound(MatrixOriginal, 2)               ' Kopiert die Matrix bis auf die durch den Vektor zu ersetzende Spalte
            For Zeile = 0 To UBound(MatrixOriginal, 1)
                If Spalte = SpaltenNr Then
                    MatrixNeu(Zeile, Spalte) = V(Zeile)
                Else
                    MatrixNeu(Zeile, Spalte) = MatrixOriginal(Zeile, Spalte)
                End If
            Next Zeile
        Next Spalte


    End Sub
    ' Bestimmung der Komponenten eines Vektors bei Vorgabe einer Matrix und eines Vektors unter der Annahme das die Matrix nicht singulär ist
    Public Shared Sub GleichungssystemBerechnen(ByVal Matrix(,) As Single, ByVal V() As Single, ByRef X() As Single)
        ' Cramer's rule: X(Sn) = det(Matrix with column Sn replaced by V) / det(Matrix). Matrix
        ' must be square, and V needs at least as many elements as Matrix has rows. Example:
        ' diag(2,2,2) with V = (2,4,6) gives det 8 and X = (1,2,3).
        Dim SN As Integer
        Dim MatrixNeu(,) As Single
        Dim DetNenner As Single

        ReDim MatrixNeu(0 To UBound(Matrix, 1), 0 To UBound(Matrix, 2))
        ReDim X(0 To UBound(Matrix, 2))

        ' *** Bestimmung des Nenners
        DetNenner = VektorenDeterminate(Matrix)
        ' A zero determinant leaves X as the all-zero array from the ReDim above, and the caller
        ' gets no other sign of a singular matrix.
        If DetNenner = 0 Then   ' Dann erfogt hier keine Berechnung da sonst sicherlich ein Fehler eintritt
            Exit Sub
        End If

        ' *** Bestimmung des Zählers
        For Sn = 0 To UBound(Matrix, 2)         ' Austausch der Spalten durch den Konstanten Vektor
            ' VektorenSpaltenAustauschen reallocates MatrixNeu on every call, so each pass starts
            ' again from the unchanged Matrix with only column Sn replaced.
            Call VektorenSpaltenAustauschen(MatrixNeu, Matrix, V, Sn)
            X(Sn) = VektorenDeterminate(MatrixNeu) / DetNenner
        Next Sn
    End Sub

    ''' <summary>
    ''' Double counterpart with the same rules on shape, zero determinant and X.
    ''' </summary>
    Public Shared Sub GleichungssystemBerechnen(ByVal Matrix(,) As Double, ByVal V() As Double, ByRef X() As Double)
        Dim SN As Integer
        Dim MatrixNeu(,) As Double
        Dim DetNenner As Double

        ReDim MatrixNeu(0 To UBound(Matrix, 1), 0 To UBound(Matrix, 2))
        ReDim X(0 To UBound(Matrix, 2))

        ' *** Bestimmung des Nenners
        DetNenner = VektorenDeterminate(Matrix)
        If DetNenner = 0 Then   ' Dann erfogt hier keine Berechnung da sonst sicherlich ein Fehler eintritt
            Exit Sub
        End If

        ' *** Bestimmung des Zählers
        For Sn = 0 To UBound(Matrix, 2)         ' Austausch der Spalten durch den Konstanten Vektor
            Call VektorenSpaltenAustauschen(MatrixNeu, Matrix, V, Sn)
            X(Sn) = VektorenDeterminate(MatrixNeu) / DetNenner
        Next Sn
    End Sub
End Class
