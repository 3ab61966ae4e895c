Imports Bemessungssoftware

' Modul10: the Queranschluss check (DIN 1052:2008, 11.1.5) and its reinforcement with screws. Beam
' C24 12/24 (f_t,90,k = 0,4 N/mm², rho_k = 350), service class 1, load duration mittel (k_mod = 0,8):
' f_t,90,d = 0,8 · 0,4 / 1,3 = 0,246 N/mm². Two rows of dowels d = 12 mm, t = 120 mm, the upper one
' h_1 = 12 cm below the unloaded edge, a_1 = 4 cm, a_r = 6 cm: a = 12 cm, alpha = 0,5,
' k_s = 0,7 + 1,4 · 6 / 24 = 1,05, k_r = 2 / (1 + (12/16)²) = 1,28.
Public Class StatikM10Tests
    Inherits ProgrammUmgebung

    Public Sub New()
        ' Sample fully threaded screws d = 8 mm, 200 and 300 mm long, f_1,k = 80 · 10^-6 · rho_k² N/mm².
        SrListe = {Schraube(20), Schraube(30)}
    End Sub

    Friend Shared Function Schraube(l_s As Single) As PrivateVM_Parameter
        Return New PrivateVM_Parameter With {.VM_Typ = "DoTec/MZS plus", .VM_ID = 695, .d_1 = 0.8F, .l_s = l_s, .b = l_s - 1,
                                             .xf1k = 0.000008F, .g_M = 1.3F, .VM_Node = New TreeNode()}
    End Function

    Private Shared Function Queranschluss(F_90d As Single, einseitig As Boolean) As Statik_M10
        Dim M10 As Statik_M10
        With M10.Eingabe
            .b = 12 : .h = 24 : .n = 2 : .h_1 = 12 : .a_1 = 4 : .a_r = 6
            .d_VM = 1.2F : .t_VM = 12 : .TypNrAnschluss = 2 : .einseitig = einseitig
            .MatIndex = 5 : .MatGrpIndex = 0 : .NKL = 1 : .LED = 3 : .F_90d = F_90d
        End With
        Return M10
    End Function

    ' One-sided: t_ef = min(120; 120; 6 · 12) = 72 mm,
    ' R_90,d = 1,05 · 1,28 · (6,5 + 18 · 0,25) · (72 · 240)^0,8 · 0,246 = 8934 N > 5 kN.
    ' Two-sided: t_ef = min(120; 2 · 72) = 120 mm, R_90,d = 13,44 kN.
    <Fact>
    Public Sub VerstaerkungNichtErforderlich()
        Dim M10 = Queranschluss(5, True)
        Nachweis_M10(M10)
        Assert.Equal(7.2, M10.Querzug.t_ef, 4)
        Assert.Equal(1.28, M10.Querzug.k_r, 4)
        Assert.Equal(8.934, M10.Querzug.R_90d, 2)
        Assert.False(M10.Querzug.Erforderlich)

        M10 = Queranschluss(5, False)
        Nachweis_M10(M10)
        Assert.Equal(13.44, M10.Querzug.R_90d, 2)
    End Sub

    ' F_t,90,d = (1 - 3 · 0,25 + 2 · 0,125) · F_90,d = 0,5 · F_90,d. The 200 mm screw from the loaded
    ' edge reaches 8 cm past the crack plane at a = 12 cm: R_ax,d = 0,8 / 1,3 · 0,98 · 0,8 · 8 = 3,86 kN;
    ' two screws fit across b = 12 cm (a_2,c = 4d, a_2 = 5d). F_90,d = 20 kN: 10 / 2 / 3,86 -> 2 per
    ' side, 4 screws. F_90,d = 40 kN: 3 per side do not fit. The 300 mm screw is longer than h.
    <Fact>
    Public Sub VerstaerkungMitSchrauben()
        Dim M10 = Queranschluss(20, True)
        Nachweis_M10(M10)
        Assert.True(M10.Querzug.Erforderlich)
        Assert.Equal(10.0, M10.Querzug.F_t90d, 3)
        Assert.Equal(3.86, SrListe(0).R_axd, 2)
        Assert.Equal(4, SrListe(0).Anzahl)
        Assert.Equal(0, SrListe(0).VM_Node.ImageIndex)
        Assert.Equal(1, SrListe(1).VM_Node.ImageIndex)

        set_OutputVariablesM10(M10, 0)
        Assert.Equal("4", OutputVariables("n_Sr"))
        Assert.Equal("TRUE", OutputVariables("Verstaerkung"))

        M10 = Queranschluss(40, True)
        Nachweis_M10(M10)
        Assert.Equal(6, SrListe(0).Anzahl)
        Assert.Equal(1, SrListe(0).VM_Node.ImageIndex)
    End Sub

End Class
