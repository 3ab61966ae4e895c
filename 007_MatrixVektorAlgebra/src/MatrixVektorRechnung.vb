' Multiplies a matrix by a vector and returns a new vector that has one entry per matrix row,
' without changing either input. Each result entry is the dot product of one matrix row with V.
' The Single and Double overloads run the same shared, stateless loop.
Imports MatrixVektorAlgebra.VektorenRechnung
Imports MatrixVektorAlgebra.MatrizenRechnung

'#################################################################################################################################
'
'            Gemische Matrix- und Vektorrechnung
'             Die Parameter werden meistens in ByVal- Form übergeben.
'             Ausnahme sind einige Rechnungen, bei denen die Variablen direkt geändert werden .
'
'#################################################################################################################################
'*****************************************************************************
'
'                 MatrixA * Vector - Multiplikation
'
'*****************************************************************************
Public Class MatrixVektorRechnung

    ''' <summary>
    ''' For an n x m matrix, V needs at least m entries. Extra entries are ignored, and fewer raise
    ''' an index exception. Example: rows (1,2) and (3,4) times (5,6) give (1*5+2*6, 3*5+4*6) =
    ''' (17,39).
    ''' </summary>
    Public Shared Function MatrixUndVektor_Multiplizieren(ByVal Matrix_A As Single(,), ByVal V As Single()) As Single()
        Dim i, j, n, m As Integer
        Dim result() As Single
        Dim hilf As Single

        ' Dimensionen der Matrizen ermitteln
        n = Matrix_A.GetLength(0)
        m = Matrix_A.GetLength(1)

        ReDim result(0 To n - 1)

        For i = 0 To n - 1
            ' The accumulator is reset for each row so that sums from earlier rows do not carry
            ' over.
            hilf = 0
            For j = 0 To m - 1
                hilf = hilf + Matrix_A(i, j) * V(j)
            Next
            result(i) = hilf
        Next

        Return result

    End Function

    ''' <summary>
    ''' The Double overload has the same algorithm and size rules as the Single version.
    ''' </summary>
    Public Shared Function MatrixUndVektor_Multiplizieren(ByVal Matrix_A As Double(,), ByVal V As Double()) As Double()
        Dim i, j, n, m As Integer
        Dim result() As Double
        Dim hilf As Double

        ' Dimensionen der Matrizen ermitteln
        n = Matrix_A.GetLength(0)
        m = Matrix_A.GetLength(1)

        ReDim result(0 To n - 1)

        For i = 0 To n - 1
            hilf = 0
            For j = 0 To m - 1
                hilf = hilf + Matrix_A(i, j) * V(j)
            Next
            result(i) = hilf
        Next

        Return result

    End Function

End Class
