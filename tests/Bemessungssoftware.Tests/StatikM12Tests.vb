Imports Bemessungssoftware

' Modul12: end support of a C24 beam 12/24 (f_c,90,k = 2,5 N/mm², rho_k = 350) on a support 12 x 12 cm,
' 10 cm from the beam end, no load nearby; service class 1, load duration mittel: f_c,90,d = 0,8 · 2,5
' / 1,3 = 1,538 N/mm², k_c,90 = 1,5 (softwood), l_ef,1 = 120 + 30 + 30 mm. Without screws
' R_90,d = 1,5 · 120 · 180 · 1,538 = 49,85 kN.
Public Class StatikM12Tests
    Inherits ProgrammUmgebung

    Public Sub New()
        SrListe = {StatikM10Tests.Schraube(20), StatikM10Tests.Schraube(30)}
    End Sub

    Private Shared Function Auflager(V_d As Single) As Statik_M12
        Dim M12 As Statik_M12
        With M12.Input
            .bT = 12 : .hT = 24 : .bLager = 12 : .lLager = 12 : .dl_Lager = 10 : .L1 = -1 : .LagerTyp = 1
            .MatFKLIndex = 5 : .MatGrpIndex = 0 : .NKL = 1 : .LED = 3 : .V_d = V_d
        End With
        Return M12
    End Function

    <Fact>
    Public Sub UnverstaerktesAuflagerReicht()
        Dim M12 = Auflager(40)
        Nachweis_M12_ForAllScrews(M12)
        Assert.Equal(0, SrListe(0).VM_Node.ImageIndex)
        ' The 300 mm screw is longer than the beam is high.
        Assert.Equal(1, SrListe(1).VM_Node.ImageIndex)

        Nachweis_M12_SelectedScrew(SrListe(0), M12)
        Assert.Equal(0, M12.Calcul.n)
        Assert.Equal(1.5, M12.Calcul.k_c90, 4)
        Assert.Equal(18.0, M12.Calcul.l_ef1, 4)
        Assert.Equal(49.85, M12.Calcul.R_90d, 2)
    End Sub

    ' Screw 200 mm, l_ef = 19 cm: R_ax,d = 0,8 / 1,3 · 0,98 · 0,8 · 19 = 9,17 kN < R_ki,d = 11,2 kN.
    ' At most 2 screws along the grain (a_1,c = a_1 = 5d) and 4 across (a_2,c = 3d, a_2 = 2,5d).
    ' Tips: l_ef,2 = 19 + (n_0 - 1) · 4 + min(19; 4 + 10), so 33 cm (60,92 kN) for one screw along the
    ' grain, 37 cm (68,31 kN) for two. V_d = 65 kN: n_0 = 2, n_90 = 1, R_1,90,d = 49,85 + 2 · 9,17 =
    ' 68,18 kN. V_d = 75 kN: the tips never carry it.
    <Fact>
    Public Sub VerstaerktesAuflager()
        Dim M12 = Auflager(65)
        Nachweis_M12_ForAllScrews(M12)
        Assert.Equal(0, SrListe(0).VM_Node.ImageIndex)
        Assert.Equal(2, SrListe(0).Anzahl)

        Nachweis_M12_SelectedScrew(SrListe(0), M12)
        Assert.Equal(9.167, M12.Calcul.R_axd, 2)
        Assert.Equal(11.2, M12.Calcul.R_kid, 4)
        Assert.Equal(2, M12.Calcul.n0)
        Assert.Equal(1, M12.Calcul.n90)
        Assert.Equal(37.0, M12.Calcul.l_ef2, 4)
        Assert.Equal(68.18, M12.Calcul.R_190d, 2)
        Assert.Equal(68.31, M12.Calcul.R_290d, 2)
        Assert.Equal(68.18, M12.Calcul.R_90d, 2)

        M12 = Auflager(75)
        Nachweis_M12_ForAllScrews(M12)
        Assert.Equal(1, SrListe(0).VM_Node.ImageIndex)
        Nachweis_M12_SelectedScrew(SrListe(0), M12)
        Assert.Equal(8, M12.Calcul.n)
        Assert.Equal(68.31, M12.Calcul.R_90d, 2)
    End Sub

End Class
