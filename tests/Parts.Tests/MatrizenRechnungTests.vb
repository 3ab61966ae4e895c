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

    <Fact>
    Public Sub SchnittpunktGeradeDurchEbene()
        ' Plane through (1,1,0) along x and y; the line from (1,1,0) along z meets it at t = 0.
        Dim F As VektorenRechnung.VektorFlaeche, G As VektorenRechnung.VektorGerade, SP(2) As Single
        F.SV = {1, 1, 0} : F.RV1 = {1, 0, 0} : F.RV2 = {0, 1, 0} : G.SV = {1, 1, 0} : G.RV = {0, 0, 1}
        VektorenRechnung.VektorSchnittpunktGeradeDurchEbene(G, F, SP)
        Assert.Equal({1.0F, 1.0F, 0.0F}, SP)
        ' A line parallel to the plane has no single point: SP is set to zero.
        G.RV = {1, 1, 0}
        VektorenRechnung.VektorSchnittpunktGeradeDurchEbene(G, F, SP)
        Assert.Equal({0.0F, 0.0F, 0.0F}, SP)

        Dim FD As VektorenRechnung.VektorFlaecheDbl, GD As VektorenRechnung.VektorGeradeDbl, SPD() As Double = {9, 9, 9}
        FD.SV = {1, 1, 0} : FD.RV1 = {1, 0, 0} : FD.RV2 = {0, 1, 0} : GD.SV = {1, 1, 0} : GD.RV = {0, 0, 1}
        VektorenRechnung.VektorSchnittpunktGeradeDurchEbene(GD, FD, SPD)
        Assert.Equal({1.0, 1.0, 0.0}, SPD)
        GD.RV = {1, 1, 0}
        VektorenRechnung.VektorSchnittpunktGeradeDurchEbene(GD, FD, SPD)
        Assert.Equal({0.0, 0.0, 0.0}, SPD)
    End Sub
End Class
