Imports MatrixVektorAlgebra.VektorenRechnung

'#################################################################################################################################
'
'                            Matrizenrechnung
'             Die Parameter werden meistens in ByVal- Form übergeben.
'             Ausnahme sind einige Rechnungen, bei denen die Variable direkt geändert werden soll.
'
'#################################################################################################################################
'*****************************************************************************
'
'                           Matrix_A transponieren
'
'*****************************************************************************
Public Class MatrizenRechnung

 '*****************************************************************************
    '
    '                       Transponieren einer Matrix
    '
    '*****************************************************************************
    Public Shared Function Matrix_Transponieren(ByVal Matrix_A As Single(,)) As Single(,)

        ' Returns a new m x n array from a zero-based n x m input and leaves the input unchanged.
        ' For a 2 x 3 input the result is 3 x 2, with result(2, 0) = Matrix_A(0, 2).
        Dim i, j, n, m As Integer
        Dim result As Single(,)

        ' Dimensionen der Matrizen ermitteln
        n = Matrix_A.GetLength(0)
        m = Matrix_A.GetLength(1)

        ReDim result(0 To m - 1, 0 To n - 1)

        For i = 0 To n - 1
            For j = 0 To m - 1
                result(j, i) = Matrix_A(i, j)
            Next
        Next

        Return result

    End Function

    ''' <summary>
    ''' Double version of the same transpose, with the same shape rule.
    ''' </summary>
    Public Shared Function Matrix_Transponieren(ByVal Matrix_A As Double(,)) As Double(,)

        Dim i, j, n, m As Integer
        Dim result As Double(,)

        ' Dimensionen der Matrizen ermitteln
        n = Matrix_A.GetLength(0)
        m = Matrix_A.GetLength(1)

        ReDim result(0 To m - 1, 0 To n - 1)

        For i = 0 To n - 1
            For j = 0 To m - 1
                result(j, i) = Matrix_A(i, j)
            Next
        Next

        Return result

    End Function

    ''' <summary>
    ''' This overload copies only indices 1 to UBound, so row and column 0 are never read or
    ''' written. It expects 1-based data in arrays declared (0 To n, 0 To m).
    ''' </summary>
    Public Shared Sub MatrixTransponieren(ByVal Matrix(,) As Single, ByRef Matrix_T(,) As Single)

        Dim i As Integer
        Dim j As Integer

        Dim n, m As Integer

        n = UBound(Matrix, 1)
        m = UBound(Matrix, 2)

        ' Matrix_T is not resized here. The caller must allocate it with upper bounds of at least
        ' (m, n), or the write raises IndexOutOfRangeException.
        For i = 1 To n
            For j = 1 To m
                Matrix_T(j, i) = Matrix(i, j)
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Double version with the same 1-based convention and the same need for a preallocated
    ''' Matrix_T.
    ''' </summary>
    Public Shared Sub MatrixTransponieren(ByVal Matrix(,) As Double, ByRef Matrix_T(,) As Double)

        Dim i As Integer
        Dim j As Integer

        Dim n, m As Integer

        n = UBound(Matrix, 1)
        m = UBound(Matrix, 2)

        For i = 1 To n
            For j = 1 To m
                Matrix_T(j, i) = Matrix(i, j)
            Next j
        Next i

    End Sub

    '****************************************************************************************
    '
    '           Invertieren einer (n,n)-Matrix mittels LR-Zerlegung
    '
    '****************************************************************************************
    Public Shared Function Matrix_Invertieren(ByVal Matrix_A As Single(,)) As Single(,)

        'Matrizendefinition
        Dim LR_Matrix(,) As Single
        ' Matrix_A must be square, because only GetLength(0) is read. No rows are exchanged, so a
        ' zero pivot gives Infinity or NaN entries instead of an exception.
        Dim Result_T(,) As Single     'transponierte Lösungsmatrix
        Dim i, j As Integer           'Durchlaufindizes
        Dim n As Integer              'Dimension der Matrix
        Dim y_tmp(), x_tmp() As Single 'Hilfsvektoren für die Lösung der yi-xi-Gleichungssysteme

        'Dimension holen 
        n = Matrix_A.GetLength(0)

        'Matrizen (dim)
        ReDim LR_Matrix(0 To n - 1, 0 To n - 1)
        ReDim Result_T(0 To n - 1, 0 To n - 1)

        'Hilfsvektoren (dim)
        ReDim y_tmp(0 To n - 1)

        'LR-Zerlegung durchführen. Wir ermitteln hier die LU- Zerlegung für eine n x n Matrix 
        LR_Matrix = LRZerlegung(Matrix_A)

        'Nun die Spaltenvektoren der Inversen ermitteln
        For j = 0 To n - 1
            'yi-xi Gleichungssysteme bilden und lösen
            y_tmp = Vorwaertselimination(LR_Matrix, VektorenRechnung.Einheits_Vektor(n, j))   'yi-Vektor ermitteln
            ' Rueckwaertselimination overwrites the elements of y_tmp. y_tmp is reassigned on the
            ' next pass, so nothing relies on its old contents.
            x_tmp = Rueckwaertselimination(LR_Matrix, y_tmp)                                  'xi-Vektor ermitteln
            'Ergebnisvektoren sammeln: Die transponierte Lösungsmatrix durch Zeilensammlung bilden
            For i = 0 To n - 1
                ' x_tmp solves L·R·x = right-hand side j and is stored as column j. With unit
                ' vectors as right-hand sides the result is A⁻¹ itself. For example, [[4,3],[6,3]]
                ' gives [[-0.5,0.5],[1,-0.6667]].
                Result_T(i, j) = x_tmp(i)
            Next i
        Next j

        Return Result_T                       'die ursprüngliche Matrix war bereits die transponierte

    End Function

    ''' <summary>
    ''' Double version. It has the same square-input rule and the same no-pivoting behaviour.
    ''' </summary>
    Public Shared Function Matrix_Invertieren(ByVal Matrix_A As Double(,)) As Double(,)

        'Matrizendefinition
        Dim LR_Matrix(,) As Double
        Dim Result_T(,) As Double
        Dim i, j As Integer
        Dim n As Integer
        Dim y_tmp(), x_tmp() As Double


        'Dimension holen
        n = Matrix_A.GetLength(0)

        'Matrizen (dim)
        ReDim LR_Matrix(0 To n - 1, 0 To n - 1)
        ReDim Result_T(0 To n - 1, 0 To n - 1)

        'Hilfsvektoren (dim)
        ReDim y_tmp(0 To n - 1)

        'LR-Zerlegung durchführen. Die LU- Zerlegung für eine n x n Matrix 
        LR_Matrix = LRZerlegung(Matrix_A)

        'Nun die Spaltenvektoren der Inversen ermitteln
        Dim Einheitsvektor() As Double
        For j = 0 To n - 1
            'yi-xi Gleichungssysteme bilden und lösen
            Einheitsvektor = VektorenRechnung.Einheits_VektorDbl(n, j)
            y_tmp = Vorwaertselimination(LR_Matrix, Einheitsvektor)   'yi-Vektor ermitteln
            x_tmp = Rueckwaertselimination(LR_Matrix, y_tmp)  'xi-Vektor ermitteln
            'Ergebnisvektoren sammeln: Die transponierte Lösungsmatrix
            For i = 0 To n - 1
                ' Same column-wise assembly as the Single version.
                Result_T(i, j) = x_tmp(i)
            Next i
        Next j

        Return Result_T 'die ursprüngliche Matrix war bereits die transponierte

    End Function

    '*****************************************************************************
    '
    '                             LU-Zerlegung
    '
    '*****************************************************************************
    Private Shared Function LRZerlegung(ByVal Matrix_A As Single(,)) As Single(,)
        ' Both factors are stored in one array. Below the diagonal are the factors of L, whose
        ' unit diagonal is not stored; on and above the diagonal is R. Example: [[4,3],[6,3]]
        ' becomes [[4,3],[1.5,-1.5]], because 6/4 = 1.5 and 3 - 1.5·3 = -1.5.
        Dim n, i, j, k As Integer
        Dim hilfMat(,) As Single

        n = Matrix_A.GetLength(0)
        ReDim hilfMat(0 To n - 1, 0 To n - 1)

        'Kopieren
        For i = 0 To n - 1                          'Zeilendurchlauf
            For k = 0 To n - 1                      'Spaltendurchlauf
                ' The copy keeps the caller's array unchanged, since passing an array ByVal does
                ' not copy its contents. Extra columns are ignored, and fewer than n columns raise
                ' IndexOutOfRangeException.
                hilfMat(i, k) = Matrix_A(i, k)
            Next k
        Next i

        'Zerlegung 
        For j = 0 To n - 2      'Spalten 
            ' j stops at n - 2 because the last column has no rows below the diagonal. A 1 x 1
            ' matrix is returned exactly as copied.
            For i = j + 1 To n - 1 'Zeilen(unterhalb der Diagonalen von A )
                ' This divides by the current pivot without exchanging rows, so a zero pivot gives
                ' Infinity or NaN.
                hilfMat(i, j) = hilfMat(i, j) / hilfMat(j, j) 'Faktoren lij im unteren Dreieck ermitteln
                ' k starts at j + 1 so that the L factors already stored in columns 0 to j of row
                ' i are kept.
                For k = j + 1 To n - 1
                    hilfMat(i, k) = hilfMat(i, k) - hilfMat(i, j) * hilfMat(j, k) 'Matrixelemente updaten
                Next k 'Spaltendurchlauf
            Next i 'Zeilendurchlauf
        Next j ' Spaltendurchlauf

        Return hilfMat

    End Function

    ''' <summary>
    ''' Double version with the same storage layout and the same no-pivoting behaviour.
    ''' </summary>
    Private Shared Function LRZerlegung(ByVal Matrix_A As Double(,)) As Double(,)
        Dim n, i, j, k As Integer
        Dim hilfMat(,) As Double

        n = Matrix_A.GetLength(0)
        ReDim hilfMat(0 To n - 1, 0 To n - 1)

        'Kopieren

        For i = 0 To n - 1                          'Zeilendurchlauf
            For k = 0 To n - 1                      'Spaltendurchlauf
                hilfMat(i, k) = Matrix_A(i, k)
            Next k
        Next i

        'Zerlegung
        For j = 0 To n - 2      'Spalten
            For i = j + 1 To n - 1 'Zeilen(unterhalb der Diagonalen von A )
                hilfMat(i, j) = hilfMat(i, j) / hilfMat(j, j) 'Faktoren lij im unteren Dreieck ermitteln
                For k = j + 1 To n - 1
                    hilfMat(i, k) = hilfMat(i, k) - hilfMat(i, j) * hilfMat(j, k)
                Next k 'Spaltendurchlauf
            Next i 'Zeilendurchlauf
        Next j ' Spaltendurchlauf

        Return hilfMat

    End Function

    '********************************************************************************************************************
    '
    '             Vorwärtselimination
    '             I * y = b  --> y = I^-1 * b    ... I = Aii = 1, b = Einheitsvektor
    '
    '             ATmp ist die durch LU- Zerlegung ermittelte Hilfsmatrix
    '             i.e.. aus A entsteht: L((lij),i>j) und R((rij),i<=j), eine untere Dreiecksmatrix L und obere Dreiecksmatrix R
    '             Wegen rii = 1 braucht keine Normierung vorgenommen werden.  
    '
    '*********************************************************************************************************************
    Private Shared Function Vorwaertselimination(ByVal ATmp(,) As Single, ByVal b() As Single) As Single()

        ' Solves L·y = b with the unit diagonal of L taken as implied, so no division is needed.
        ' The diagonal stored in ATmp belongs to R and is not used here.
        Dim n, i, j As Integer
        Dim yTmp() As Single

        n = ATmp.GetLength(0)     ' Dimension ermitteln
        ReDim yTmp(0 To n - 1)     ' Zwischenspeicher dimensionieren

        'Setzen des ersten Elementes des Ergebnisvektors y_1 für das Vorgehen oberhalb des Stabdiagramms

        For i = 0 To n - 1
            ' b is copied, so the caller's vector is not modified.
            yTmp(i) = b(i)
        Next

        'Nun Berechnung der Zwischenwerte oberhalb des Stabdiagramms
        For i = 1 To n - 1                          'Zeilendurchlauf, Der Index 0 wurde beseits beim Setzen behandelt
            ' Row 0 needs no update. Rows must be processed in increasing order, because yTmp(j)
            ' for j < i must already be final when row i is reached.
            For j = 0 To i - 1                      ' Werte links von der Diagonalen ALi  
                yTmp(i) = yTmp(i) - ATmp(i, j) * yTmp(j)
            Next
        Next

        Vorwaertselimination = yTmp

    End Function


    ''' <summary>
    ''' Double version with the same implied unit diagonal and the same copy of b.
    ''' </summary>
    Private Shared Function Vorwaertselimination(ByVal ATmp(,) As Double, ByVal b() As Double) As Double()

        Dim n, i, j As Integer
        Dim yTmp() As Double


        n = ATmp.GetLength(0)     ' Dimension ermitteln
        ReDim yTmp(0 To n - 1)     ' Zwischenspeicher dimensionieren

        'Setzen des ersten Elementes des Ergebnisvektors y_1 für das Vorgehen oberhalb des Stabdiagramms

        For i = 0 To n - 1
            yTmp(i) = b(i)
        Next

        'Nun Berechnung der Zwischenwerte oberhalb des Stabdiagramms
        For i = 1 To n - 1  'Zeilendurchlauf, Der Index 0 wurde beseits beim Setzen behandelt
            For j = 0 To i - 1  ' Werte links von der Diagonalen ALi  
                yTmp(i) = yTmp(i) - ATmp(i, j) * yTmp(j)
            Next
        Next

        Vorwaertselimination = yTmp

    End Function

    '********************************************************************************************************************
    '
    '             Rückwärtselimination
    '
    '             ATmp ist die durch LR- Zerlegung ermittelte Hilfsmatrix
    '             i.e.. aus A entsteht: L((lij),i>j) und R((rij),i<=j), eine untere Dreiecksmatrix L  und obere Dreiecksmatrix R)
    '             rxTmp ist der Resultatevektor 
    '
    '*******************************************************************************************************************
    Private Shared Function Rueckwaertselimination(ByVal ATmp(,) As Single, ByVal bTmp() As Single) As Single()

        ' Solves R·x = bTmp from the last row upward. Each x(i) needs the finished values x(j) for
        ' j > i.
        Dim nTmp As Integer
        Dim i, j As Integer
        Dim rxTmp() As Single

        ' Dimension ermitteln
        nTmp = ATmp.GetLength(0)

        ReDim rxTmp(0 To nTmp - 1)

        For i = nTmp - 1 To 0 Step -1

            For j = i + 1 To nTmp - 1
                ' bTmp is updated in place. Arrays are reference types, so the caller's vector is
                ' changed even though it is passed ByVal.
                bTmp(i) = bTmp(i) - ATmp(i, j) * rxTmp(j)
            Next

            ' Divides by the diagonal of R; a zero there gives Infinity or NaN.
            rxTmp(i) = bTmp(i) / ATmp(i, i)
        Next

        Rueckwaertselimination = rxTmp

    End Function

    ''' <summary>
    ''' Double version. It also changes the caller's bTmp in place.
    ''' </summary>
    Private Shared Function Rueckwaertselimination(ByVal ATmp(,) As Double, ByVal bTmp() As Double) As Double()

        Dim nTmp, i, j As Integer
        Dim rxTmp() As Double


        'Dimension ermitteln
        nTmp = ATmp.GetLength(0)

        ReDim rxTmp(0 To nTmp - 1)

        For i = nTmp - 1 To 0 Step -1

            For j = i + 1 To nTmp - 1
                bTmp(i) = bTmp(i) - ATmp(i, j) * rxTmp(j)
            Next

            rxTmp(i) = bTmp(i) / ATmp(i, i)
        Next

        Rueckwaertselimination = rxTmp

    End Function

    '*****************************************************************************
    '
    '                          c = a + b  Addition
    '
    '*****************************************************************************
    Public Shared Function Matrizen_Summe(ByVal Matrix_A As Single(,), ByVal Matrix_B As Single(,)) As Single(,)

        ' The shape is taken from Matrix_A only. Matrix_B must be at least as large in both
        ' dimensions, and any extra rows or columns of Matrix_B are ignored.
        Dim i, j, n, m As Integer
        Dim result As Single(,)

        ' Dimensionen der Matrizen ermitteln
        n = Matrix_A.GetLength(0)
        m = Matrix_A.GetLength(1)
        ReDim result(0 To n - 1, 0 To m - 1)

        For i = 0 To n - 1
            For j = 0 To m - 1
                result(i, j) = Matrix_A(i, j) + Matrix_B(i, j)
            Next
        Next

        Matrizen_Summe = result

    End Function

    ''' <summary>
    ''' Double version with the same shape rule.
    ''' </summary>
    Public Shared Function Matrizen_Summe(ByVal Matrix_A As Double(,), ByVal Matrix_B As Double(,)) As Double(,)

        Dim i, j, n, m As Integer
        Dim result As Double(,)

        ' Dimensionen der Matrizen ermitteln
        n = Matrix_A.GetLength(0)
        m = Matrix_A.GetLength(1)
        ReDim result(0 To n - 1, 0 To m - 1)

        For i = 0 To n - 1
            For j = 0 To m - 1
                result(i, j) = Matrix_A(i, j) + Matrix_B(i, j)
            Next
        Next

        Matrizen_Summe = result

    End Function

    '*****************************************************************************
    '
    '                           Matrix_A * Matrix_B 
    '
    '*****************************************************************************
    'falls keine variable Feldlänge gefordert: n x m mal m x p
    Public Shared Function Matrizen_Multiplizieren(ByVal Matrix_A As Single(,), ByVal Matrix_B As Single(,)) As Single(,)

        ' An n x m matrix times an m x p matrix gives n x p. The inner length m comes from
        ' Matrix_A, so Matrix_B needs at least m rows, and extra rows are ignored. Example:
        ' [[1,2]]·[[3],[4]] = [[11]].
        Dim i, j, k, n, m, p As Integer
        Dim result As Single(,)
        Dim hilf As Single

        ' Dimensionen der Matrizen ermitteln
        n = Matrix_A.GetLength(0)
        m = Matrix_A.GetLength(1)
        p = Matrix_B.GetLength(1)
        ReDim result(0 To n - 1, 0 To p - 1)

        For i = 0 To n - 1
            For j = 0 To p - 1
                ' The sum is accumulated in the element type, so in this version every partial sum
                ' is rounded to single precision.
                hilf = 0
                For k = 0 To m - 1
                    hilf = hilf + Matrix_A(i, k) * Matrix_B(k, j)
                Next
                result(i, j) = hilf
            Next
        Next

        Matrizen_Multiplizieren = result

    End Function

    ''' <summary>
    ''' Double version with the same dimension rules.
    ''' </summary>
    Public Shared Function Matrizen_Multiplizieren(ByVal Matrix_A As Double(,), ByVal Matrix_B As Double(,)) As Double(,)

        Dim i, j, k, n, m, p As Integer
        Dim result As Double(,)
        Dim hilf As Double

        ' Dimensionen der Matrizen ermitteln
        n = Matrix_A.GetLength(0)
        m = Matrix_A.GetLength(1)
        p = Matrix_B.GetLength(1)
        ReDim result(0 To n - 1, 0 To p - 1)

        For i = 0 To n - 1
            For j = 0 To p - 1
                hilf = 0
                For k = 0 To m - 1
                    hilf = hilf + Matrix_A(i, k) * Matrix_B(k, j)
                Next
                result(i, j) = hilf
            Next
        Next

        Matrizen_Multiplizieren = result

    End Function

    '*****************************************************************************
    'Falls Felder definiert und  Matrix_C in der Prozedurkopf mit übergeben
    Public Shared Sub MatrizenProdukt2D(ByVal Matrix_A(,) As Single, ByVal Matrix_B(,) As Single, ByRef Matrix_C(,) As Single)

        ' ReDim without Preserve discards whatever the caller's Matrix_C held. The new array runs
        ' from 0 to the upper bounds, but only indices from 1 upward are filled, so row and column
        ' 0 stay 0.
        ReDim Matrix_C(UBound(Matrix_A, 1), UBound(Matrix_B, 2))

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        For i = 1 To UBound(Matrix_A, 1)
            For j = 1 To UBound(Matrix_B, 2)
                Matrix_C(i, j) = 0
                ' Index 0 of the inner dimension is skipped, so Matrix_A(i, 0) and Matrix_B(0, j)
                ' never contribute.
                For k = 1 To UBound(Matrix_A, 2)
                    Matrix_C(i, j) = Matrix_C(i, j) + Matrix_A(i, k) * Matrix_B(k, j)
                Next k
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Double version with the same 1-based convention, which also replaces the caller's Matrix_C.
    ''' </summary>
    Public Shared Sub MatrizenProdukt2D(ByVal Matrix_A(,) As Double, ByVal Matrix_B(,) As Double, ByRef Matrix_C(,) As Double)

        ReDim Matrix_C(UBound(Matrix_A, 1), UBound(Matrix_B, 2))

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        For i = 1 To UBound(Matrix_A, 1)
            For j = 1 To UBound(Matrix_B, 2)
                Matrix_C(i, j) = 0
                For k = 1 To UBound(Matrix_A, 2)
                    Matrix_C(i, j) = Matrix_C(i, j) + Matrix_A(i, k) * Matrix_B(k, j)
                Next k
            Next j
        Next i

    End Sub

    '*****************************************************************************
    '
    '                               Nullmatrix
    '
    '*****************************************************************************
    Public Shared Function Null_Matrix(ByVal n As Integer, ByVal m As Integer) As Single(,)

        ' n is the row count and m the column count, both zero-based. n = 0 or m = 0 gives an
        ' empty array.
        Dim i, j As Integer
        Dim result(0 To n - 1, 0 To m - 1) As Single

        For i = 0 To n - 1
            For j = 0 To m - 1
                result(i, j) = 0
            Next
        Next

        Null_Matrix = result

    End Function

    Public Shared Function Null_MatrixDbl(ByVal n As Integer, ByVal m As Integer) As Double(,)

        Dim i, j As Integer
        Dim result(0 To n - 1, 0 To m - 1) As Double

        For i = 0 To n - 1
            For j = 0 To m - 1
                result(i, j) = 0
            Next
        Next

        Null_MatrixDbl = result

    End Function

    '*****************************************************************************
    '
    '                               Einheitsmatrix
    '
    '*****************************************************************************
    Public Shared Function Einheits_Matrix(ByVal n As Integer) As Single(,)

        Dim i As Integer
        Dim j As Integer
        Dim result(0 To n - 1, 0 To n - 1) As Single

        For i = 0 To n - 1
            For j = 0 To n - 1
                If i = j Then
                    result(i, j) = 1
                Else
                    result(i, j) = 0
                End If
            Next
        Next

        Einheits_Matrix = result

    End Function

    Public Shared Function Einheits_MatrixDbl(ByVal n As Integer) As Double(,)

        Dim i As Integer
        Dim j As Integer
        Dim result(0 To n - 1, 0 To n - 1) As Double

        For i = 0 To n - 1
            For j = 0 To n - 1
                If i = j Then
                    result(i, j) = 1
                Else
                    result(i, j) = 0
                End If
            Next
        Next

        Einheits_MatrixDbl = result

    End Function


    '*****************************************************************************
    '
    '                        Matrix_A * scalar Skalarmultinplikation
    '
    '*****************************************************************************


    Public Shared Function MatrixUndSkalar_Multiplizieren(ByVal Matrix_A As Single(,), ByVal scalar As Single) As Single(,)

        Dim i, j, n, m As Integer
        Dim result As Single(,)

        ' Dimensionen der Matrizen ermitteln
        n = Matrix_A.GetLength(0)
        m = Matrix_A.GetLength(1)

        ReDim result(0 To n - 1, 0 To m - 1)

        For i = 0 To n - 1
            For j = 0 To m - 1
                result(i, j) = scalar * Matrix_A(i, j)
            Next
        Next

        MatrixUndSkalar_Multiplizieren = result

    End Function

    Public Shared Function MatrixUndSkalar_Multiplizieren(ByVal Matrix_A As Double(,), ByVal scalar As Double) As Double(,)

        Dim i, j, n, m As Integer
        Dim result As Double(,)

        ' Dimensionen der Matrizen ermitteln
        n = Matrix_A.GetLength(0)
        m = Matrix_A.GetLength(1)

        ReDim result(0 To n - 1, 0 To m - 1)

        For i = 0 To n - 1
            For j = 0 To m - 1
                result(i, j) = scalar * Matrix_A(i, j)
            Next
        Next

        MatrixUndSkalar_Multiplizieren = result

    End Function

End Class
