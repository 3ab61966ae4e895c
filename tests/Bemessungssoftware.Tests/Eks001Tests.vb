Imports System.Reflection
Imports Bemessungssoftware

' eks001 from its form with the module's rows, shown as a window of its own. Two systems picked in
' frm_SelStatSys switch the span cells; the wind pressure (zone 2 inland, h = 12 m: 0,80 kN/m², DIN 1055-4
' Tab. B.3) and the snow load (zone 2, A = 500 m: 0,25 + 1,91 · (640/760)² = 1,60 kN/m², DIN 1055-5) show as
' the form writes them; the roof form comes back with the position. Loads on a system with overhangs go to
' the members SystemDltGenerieren builds. Panel 6 builds the system and its stiffness
' matrix: a flat two-span beam 2 x 4,00 m, C24 10/20 (E = 1100 kN/cm², I = 10 · 20³/12 = 6667 cm⁴), members
' hinged at the outer supports, so each adds 3 E I / l³ = 3 · 1100 · 6667 / 400³ = 0,34375 kN/cm to the
' vertical freedoms of its ends, and the axial freedom of node 1 has E A / l = 1100 · 200 / 400 = 550 kN/cm.
Public Class Eks001Tests
    Inherits ProgrammUmgebung

    ' The picker as btn_StSys_Click uses it, shown without blocking.
    Private Shared Sub SystemWaehlen(Form As frm_Modul_St01, Knopf As String)
        Dim Dialog As New frm_SelStatSys
        Dialog.MyImageList = Form.imgListSys
        Dialog.MyStaticSystem = Form.txt_StSys.Text
        Dialog.Show()
        CType(Dialog.Controls(Knopf), RadioButton).PerformClick()
        Form.txt_StSys.Text = Dialog.MyStaticSystem
    End Sub

    Private Shared Function Felder(Form As frm_Modul_St01) As String
        Return String.Concat(Enumerable.Range(0, 6).Select(
            Function(i) If(CType(Form.grp11.Controls("Tab_Stab" & i), TabCell.TabCell).FocusEnabled, "1", "0")))
    End Function

    <Fact>
    Public Sub SystemLastenUndSteifigkeitsmatrix()
        Dim Form = ModulOeffnen(Of frm_Modul_St01)("eks001")
        set_MyTextBoxeOnDefault()
        Assert.Equal("C24", Form.dd_FKLBauteil1.Text)

        SystemWaehlen(Form, "opt_131")
        Assert.Equal("111101", Felder(Form))
        ' A uniform load in every position: the spans lie on members 1 to 3, each overhang on the member beside it.
        For Each i In {0, 1, 2, 3, 5}
            CType(Form.grp11.Controls("Tab_Stab" & i), TabCell.TabCell).MyText = "3"
        Next
        Dim Lasten = Form.P04.Controls.OfType(Of LoadConfig.LoadConfigControl)().Single()
        For i = 1 To 6 : Lasten.MyTabLoadLine(1).Cells(i).MyText = "1" : Next
        GetType(frm_Modul_St01).GetMethod("get_EingabeParameter", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, Nothing)
        Dim Nachweis = GetType(frm_Modul_St01).GetField("NachweisSt01", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
        Dim Stablasten = CType(Nachweis.GetType().GetField("BeamLoads").GetValue(Nachweis), StructurenDefinieren.SructurenDefInterface.PrivateStatikStablast())
        Assert.Equal({1, 1, 2, 3, 3}, Stablasten.Skip(1).Select(Function(l) l.StabNr))
        SystemWaehlen(Form, "opt_020")
        Assert.Equal("4", Form.txt_StSys.Text)
        Assert.Equal("011000", Felder(Form))

        ' A letter in a span cell: the cell's hint is the first general check of Tab_ErrProvider.
        Dim Feld1 = CType(Form.grp11.Controls("Tab_Stab1"), TabCell.TabCell)
        Feld1.MyTBox.Text = "x"
        Dim Hinweis = CType(GetType(TabCell.TabCell).GetProperty("MyToolTip", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Feld1), ToolTip)
        Assert.Equal("Bitte eine Zahl eingeben.", Hinweis.GetToolTip(Feld1.MyTBox))
        Feld1.MyText = "4" : CType(Form.grp11.Controls("Tab_Stab2"), TabCell.TabCell).MyText = "4"
        Form.txt_DN.Text = "0" : Form.txt_bSp.Text = "10"

        Form.opt21c.Checked = True
        Form.txt_H.Text = "12"
        Form.opt_WLZ2.Checked = True
        Assert.Equal("0.80", Form.txt_qWind.Text)
        Form.txt_HueNN.Text = "500"
        Form.opt_s3.Checked = True
        Assert.Equal("1.60", Form.txt_sk.Text)

        Form.btn_P06.PerformClick()
        Dim K = CType(GetType(frm_Modul_St01).Assembly.GetType("Bemessungssoftware.Mod_Statik_VV").
            GetField("K_Sys", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Double(,))
        Assert.Equal(9, UBound(K, 1))
        Assert.Equal(550.0, K(1, 1), 3)
        Assert.Equal(0.34375, K(2, 2), 5)
        Assert.Equal(-0.34375, K(2, 5), 5)
        Assert.Equal(0.6875, K(5, 5), 5)
        Assert.Equal(0.34375, K(8, 8), 5)

        PositionUebertragen("get_PositionDataSet")
        Form.Close()
        Form = ModulOeffnen(Of frm_Modul_St01)("eks001")
        PositionUebertragen("set_PositionDataSet")
        Assert.True(Form.opt21c.Checked)
        Assert.True(Form.opt_WLZ2.Checked)
        Assert.Equal("1.60", Form.txt_sk.Text)
        Form.Close()
    End Sub

    ' Wind pressure and snow load follow the location, the building height and the altitude typed after the
    ' zone (wind zone 2: inland 0,65, coast 0,85 / 1,00 kN/m² up to 8 / 18 m; snow zone 1 at 500 m: 0,19 + 0,91 ·
    ' (640/760)² = 0,84 kN/m²), the location comes back with the position, and panel 6 rebuilds the matrix
    ' after the spans and the width changed: 2 x 5,00 m, b = 12 cm, 3 · 1100 · 13824 / 500³ = 0,365 kN/cm.
    <Fact>
    Public Sub WindSchneeUndSteifigkeitFolgenDerEingabe()
        Dim Form = ModulOeffnen(Of frm_Modul_St01)("eks001")
        set_MyTextBoxeOnDefault()
        Form.opt_WLZ2.Checked = True
        Form.dd_Standort.SelectedIndex = 1
        Assert.Equal("0.85", Form.txt_qWind.Text)
        Form.txt_H.Text = "12"
        Assert.Equal("1.00", Form.txt_qWind.Text)
        Form.txt_HueNN.Text = "500"
        Assert.Equal("0.84", Form.txt_sk.Text)

        SystemWaehlen(Form, "opt_020")
        Form.txt_DN.Text = "0" : Form.txt_bSp.Text = "10"
        Dim K = Function() CType(GetType(frm_Modul_St01).Assembly.GetType("Bemessungssoftware.Mod_Statik_VV").
            GetField("K_Sys", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Double(,))(2, 2)
        For Each Feld In {"Tab_Stab1", "Tab_Stab2"} : CType(Form.grp11.Controls(Feld), TabCell.TabCell).MyText = "4" : Next
        Form.btn_P06.PerformClick()
        Assert.Equal(0.34375, K(), 5)
        For Each Feld In {"Tab_Stab1", "Tab_Stab2"} : CType(Form.grp11.Controls(Feld), TabCell.TabCell).MyText = "5" : Next
        Form.txt_bSp.Text = "12"
        Form.btn_P06.PerformClick()
        Assert.Equal(0.365, K(), 3)

        PositionUebertragen("get_PositionDataSet")
        Form.Close()
        Form = ModulOeffnen(Of frm_Modul_St01)("eks001")
        PositionUebertragen("set_PositionDataSet")
        Assert.Equal(1, Form.dd_Standort.SelectedIndex)
        Assert.Equal({"1.00", "0.84"}, {Form.txt_qWind.Text, Form.txt_sk.Text})
        Form.Close()
    End Sub

    ' Two spans of 4,00 m. The second span's dimension runs between the centres of the drawn supports, which the
    ' core depth t_V shifts alike (by half a support width at 0, not at all at 100 cm), so its length stays.
    ' Pitched at 30° (C24 10/20), each member is l = 400 / cos 30° = 461,88 cm long, E A / l = 476,31 and
    ' 3 E I / l³ = 0,22327 kN/cm. The node freedoms enter the system one to one and the members turn them: node 1
    ' gets E A / l · cos² + 3 E I / l³ · sin² = 357,29 horizontally and E A / l · sin² + 3 E I / l³ · cos² = 119,25
    ' vertically, node 2 twice that vertically and nothing horizontally (held there).
    <Fact>
    Public Sub ZweifeldtraegerBemassungUndGeneigteSteifigkeitsmatrix()
        Dim Form = ModulOeffnen(Of frm_Modul_St01)("eks001")
        set_MyTextBoxeOnDefault()
        SystemWaehlen(Form, "opt_020")
        For Each Feld In {"Tab_Stab1", "Tab_Stab2"} : CType(Form.grp11.Controls(Feld), TabCell.TabCell).MyText = "4" : Next
        Dim Feld2 = Function(tV As String)
                        Form.txt_tvSp.Text = tV
                        Form.PicSystemImage.Refresh()
                        Return BemKetten(2).BasePnt2.X - BemKetten(2).BasePnt1.X
                    End Function
        Assert.Equal(Feld2("100"), Feld2("0"), 3)

        Form.txt_DN.Text = "30" : Form.txt_bSp.Text = "10"
        Form.btn_P06.PerformClick()
        Dim K = CType(GetType(frm_Modul_St01).Assembly.GetType("Bemessungssoftware.Mod_Statik_VV").
            GetField("K_Sys", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Double(,))
        Assert.Equal(357.29, K(1, 1), 1)
        Assert.Equal(119.25, K(2, 2), 1)
        Assert.Equal(0.0, K(4, 4), 5)
        Assert.Equal(238.49, K(5, 5), 1)
        Form.Close()
    End Sub

End Class
