Imports MatrixVektorAlgebra

' The stiffness method of the beam statics (Mod_Statik_VV) rests on these 1-based matrix routines.
Public Class MatrizenRechnungTests

    <Fact>
    Public Sub ProduktUndTransponierteSindEinsBasiert()
        Dim A(2, 3) As Double   ' 2x3, index 0 unused
        A(1, 1) = 1 : A(1, 2) = 2 : A(1, 3) = 3
        A(2, 1) = 4 : A(2, 2) = 5 : A(2, 3) = 6
        Dim AT(3, 2) As Double
        MatrizenRechnung.MatrixTransponieren(A, AT)
        Assert.Equal(6.0, AT(3, 2))
        Assert.Equal(2.0, AT(2, 1))

        Dim C(,) As Double = Nothing
        MatrizenRechnung.MatrizenProdukt2D(A, AT, C)   ' A * A^T = [[14, 32], [32, 77]]
        Assert.Equal(2, UBound(C, 1))
        Assert.Equal(2, UBound(C, 2))
        Assert.Equal(14.0, C(1, 1))
        Assert.Equal(32.0, C(1, 2))
        Assert.Equal(32.0, C(2, 1))
        Assert.Equal(77.0, C(2, 2))
    End Sub

    <Fact>
    Public Sub GleichungssystemNachCramer()
        ' 3x3, 0-based: 2x + y + z = 7, x + 3y + 2z = 13, x + y + 4z = 15  ->  x = 1, y = 2, z = 3
        Dim M(,) As Double = {{2, 1, 1}, {1, 3, 2}, {1, 1, 4}}
        Dim V() As Double = {7, 13, 15}
        Dim X() As Double = Nothing
        VektorenRechnung.GleichungssystemBerechnen(M, V, X)
        Assert.Equal(1.0, X(0), 9)
        Assert.Equal(2.0, X(1), 9)
        Assert.Equal(3.0, X(2), 9)

        ' a singular system leaves the result at zero
        Dim S(,) As Double = {{1, 2, 3}, {2, 4, 6}, {1, 1, 1}}
        VektorenRechnung.GleichungssystemBerechnen(S, V, X)
        Assert.Equal(0.0, X(0))
    End Sub
End Class
