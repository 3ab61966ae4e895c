Imports Bemessungssoftware

' Modul06: HT GL24h 16/40, NT C24 12/24 at 90°, crossed pairs of fully threaded screws d = 8 mm as in
' the catalogue (VG-08240), NKL 1, LED mittel (k_mod 0,8). Hand check: both screws cross the joint 12 cm deep, a 24 cm screw sits 12 cm in each beam.
' Tension screw R_ax,d = min(0,8/1,3·1,155·1·12·0,8 = 6,82; 0,8/1,3·0,98·0,857·12·0,8 = 4,96); compression
' screw NT side 0,8/1,3·0,98·0,857·(12 - 0,5)·0,8 = 4,76 governs. Pair: 2·4,76·sin 45° = 6,73 kN; the
' 12 cm NT takes 2 pairs (a2c 2,4, a2 2,0). NT transverse tension: rows 7,76 and 16,24 cm above its
' bottom, a/h = 0,677, k_r = 1,629, t_ef = 6·0,8 = 4,8: R_90,d = 10,49 kN.
Public Class StatikM06Tests
    Inherits ProgrammUmgebung

    Public Sub New()
        SrListe = {Schraube(24), Schraube(36)}
    End Sub

    Private Shared Function Schraube(l_s As Single) As PrivateVM_Parameter
        Dim Sr As PrivateVM_Parameter
        Sr.VM_Typ = "DoTec/MZS plus" : Sr.d_1 = 0.8 : Sr.d_2 = 0.53 : Sr.d_k = 1.0 : Sr.k = 0.5
        Sr.l_s = l_s : Sr.b = l_s - 1 : Sr.bKopf = l_s - 1 : Sr.xf1k = 0.000008 : Sr.f_uk = 100 : Sr.VM_Node = New TreeNode
        Return Sr
    End Function

    ' As frm_Modul06.get_EingabeParameter fills it.
    Private Shared Function Anschluss(b_NT As Single, V_d As Single) As Statik_M06
        Dim M06 As Statik_M06
        M06.Geo.Alfa_H_GRAD = 90 : M06.Geo.Alfa_V_GRAD = 0
        With M06.Eingabe
            .SrVar = 1 : .SrPaare = True : .Torsionssteif = True : .HtRiegel = True : .V_d = V_d
            .LED = get_LED("opt_LED3") : .NKL = get_NKL("opt_NKL1")
            .MatHt.MatProp.Material.Index = 1 : .MatHt.MatProp.FKL.Index = 20 : .MatHt.t = 16 : .MatHt.h = 40
            .MatNt.MatProp.Material.Index = 0 : .MatNt.MatProp.FKL.Index = 5 : .MatNt.t = b_NT : .MatNt.h = 24
        End With
        Return M06
    End Function

    ' V_d = 10 kN: two pairs of 24 cm screws carry 13,45 kN; the 36 cm screw is longer than the
    ' 16,97 + 16,47 cm of timber along its axis. The report recomputes the same capacities.
    <Fact>
    Public Sub ZweiPaareTragenLangeSchraubePasstNicht()
        Dim M06 As Statik_M06 = Anschluss(12, 10)
        Nachweis_M06_ForAllScrews(M06)
        Assert.Equal(0, SrListe(0).VM_Node.ImageIndex)
        Assert.Equal(1, SrListe(1).VM_Node.ImageIndex)
        Assert.True(M06.SrHtNt.L_FreiU < 0)

        set_OutputVariablesM06(M06, 0)
        Assert.Equal(2, M06.nGrp)
        Assert.Equal("4.96", OutputVariables("R_axd1"))
        Assert.Equal("4.76", OutputVariables("R_axd"))
        Assert.Equal("13.45", OutputVariables("V_Ed"))
        Assert.Equal("8.96", OutputVariables("maxR_cd"))
        Assert.Equal("False", OutputVariables("QUERZUG_HT"))
        Assert.Equal("True", OutputVariables("QUERZUG_NT"))
        Assert.Equal("10.49", OutputVariables("R_90d_NT"))
    End Sub

    ' A 10 cm NT takes one pair only (6,73 kN < 10 kN); at 12 kN two pairs carry 13,45 kN but the
    ' NT splits (R_90,d 10,49 kN < 12 kN).
    <Theory>
    <InlineData(10, 10, 1)>
    <InlineData(12, 12, 2)>
    Public Sub ZuVielLastOderQuerzugImNebentraeger(b_NT As Single, V_d As Single, nGrp As Integer)
        Dim M06 As Statik_M06 = Anschluss(b_NT, V_d)
        Nachweis_M06_ForAllScrews(M06)
        Assert.Equal(1, SrListe(0).VM_Node.ImageIndex)
        Nachweis_M06_SelectedScrew(SrListe(0), M06)
        Assert.Equal(nGrp, M06.nGrp)
    End Sub

End Class
