Imports Bemessungssoftware

' Modul01 from its form with the module's rows. The form is shown as a window of its own: inside the
' main window's panel, which no test shows, it would never load. Duopitch roof 35°, rafters e = 70 cm, 6 m
' long, eaves 10 m (A = 120 m²), building 10 m high in wind zone 1 inland (q = 0,65 kN/m²), tiles
' g = 0,55 kN/m² (+ 0,03 battens), snow zone 2 at 300 m, pressure-resistant insulation 140 mm (sigma_10 =
' 0,10 N/mm²) on 24 mm boarding, counter batten C24 40/60, screws at 65° to the rafter.
' The build-up 4 + 14 + 2,4 = 20,4 cm needs l >= 20,4 / cos 25° + 4 · 0,8 = 25,7 cm: DG 8x240 is too short.
' DG 8x280: the head in the batten governs, R_ax,k = 10 · 10^-6 · 350² · 1,0² = 1,225 kN. Worst case 1,35 g
' + 1,5 · 1,0 kN/m² maintenance load (k_mod 1,1): q_p = (1,35 · 0,58 + 1,5) · 0,70 · sin 35° = 0,917 kN/m,
' e = 1,1 · 1,225 / 1,3 · cos 65° / 0,917 = 0,478 m -> 45 cm; battens 120 / 0,70 + 2 · 6 = 183,4 m: 408 screws.
' Suction 0,9 g + 1,5 c_pe q with c_pe -1,2 / -2,0 / -1,5 (area, edge, corner; 35° interpolated) and
' R_ax,d = 0,9 · 1,225 / 1,3 = 0,848 kN: e = 160 / 75 / 75 cm on 22,8 / 67,2 / 30,0 m², 22 + 137 + 62 = 221.
Public Class Modul01Tests
    Inherits ProgrammUmgebung

    <Fact>
    Public Sub DaemmungAufSparrenBefestigen()
        Dim Form = ModulOeffnen(Of frm_Modul01)("Modul01")
        set_MyTextBoxeOnDefault()
        Form.txt_lSp.Text = "6" : Form.txt_lTraufe.Text = "10" : Form.txt_HueNN.Text = "300"
        Form.opt_g2.Checked = True : Form.opt_s3.Checked = True : Form.opt42.Checked = True
        Form.txt_E_Dae.Text = "5" : Form.txt_Sig10.Text = "0.1" : Form.txt_DaeName.Text = "Holzfaser"
        Assert.Equal("120.0", Form.txt_A.Text)
        Assert.Equal("890", Form.txt_s.Text)
        ' The insulation thickness is still missing.
        Assert.Equal(3, Form.txt_d_Dae.ErrorNr)
        Assert.False(Form.btn_P05.Enabled)
        Form.txt_d_Dae.Text = "140"
        Assert.True(Form.btn_P05.Enabled)

        Form.btn_P05.PerformClick()
        Assert.Equal(1, SrListe.Single(Function(s) s.ArtNr = "DG-08240").VM_Node.ImageIndex)
        Dim Passt = SrListe.Single(Function(s) s.ArtNr = "DG-08280")
        Assert.Equal(0, Passt.VM_Node.ImageIndex)
        Assert.Equal("e_Sr=45cm, n_Sr=629", Passt.ToolTipText)

        Form.Tree_VM.SelectedNode = Passt.VM_Node
        Form.btn_P06.PerformClick()
        Assert.Equal("45", OutputVariables("eSr"))
        Assert.Equal("408", OutputVariables("nSr60"))
        Assert.Equal({"160", "75", "75"}, {OutputVariables("e1Sr"), OutputVariables("e2Sr"), OutputVariables("e3Sr")})
        Assert.Equal("221", OutputVariables("nSr90"))

        ' The same velocity pressure entered by hand; choosing the screw again reruns the check, as when
        ' a saved position opens.
        Form.opt_WLZ0.Checked = True : Form.txt_qWind.Text = "0.65"
        Form.Tree_VM.SelectedNode = Nothing : Form.Tree_VM.SelectedNode = Passt.VM_Node
        Assert.Equal("e_Sr=45cm, n_Sr=629", SrListe.Single(Function(s) s.ArtNr = "DG-08280").ToolTipText)
        Form.btn_P06.PerformClick()
        Assert.Equal("Holzfaser", OutputVariables("NameDae"))
        Form.Close()
    End Sub

    ' The shown and saved wind pressure follows the location and the height (zone 2, h = 10 m: inland 0,80,
    ' Baltic coast 1,00; h = 5 m: coast 0,85 kN/m²) and comes back with the position.
    <Fact>
    Public Sub WinddruckFolgtStandortUndHoehe()
        Dim Form = ModulOeffnen(Of frm_Modul01)("Modul01")
        set_MyTextBoxeOnDefault()
        Form.opt_WLZ2.Checked = True
        Assert.Equal("0.80", Form.txt_qWind.Text)
        Form.dd_Standort.SelectedIndex = 1
        Assert.Equal("1.00", Form.txt_qWind.Text)
        Form.txt_optHoehe.Text = "5"
        Assert.Equal("0.85", Form.txt_qWind.Text)

        PositionUebertragen("get_PositionDataSet")
        Form.Close()
        Form = ModulOeffnen(Of frm_Modul01)("Modul01")
        PositionUebertragen("set_PositionDataSet")
        Assert.Equal(1, Form.dd_Standort.SelectedIndex)
        Assert.Equal("0.85", Form.txt_qWind.Text)
        Form.Close()
    End Sub

    ' The DIN 1055 load picker (eksM910/911) builds its tree from T5 rows joined with Lev01; the rows are
    ' stored out of order here (a later group and a later child first), as a database may return them.
    <Fact>
    Public Sub LastannahmenBaumAusUngeordnetenZeilen()
        Dim Datei As String = IO.Path.Combine(DatenbankenKopieren(), "file_temp.pbdb")
        DBCom.ConNormLastannahmenDB = New OleDb.OleDbConnection("Data Source=" & Datei & ";" & DBCom.DB_PROVIDER)
        Dim Befehl As New OleDb.OleDbCommand("", DBCom.ConNormLastannahmenDB)
        DBCom.ConNormLastannahmenDB.Open()
        For Each Satz In {"CREATE TABLE Lev01 (Lev01ID INTEGER PRIMARY KEY, Lev01Text TEXT);",
                         "CREATE TABLE T5 (Lev01ID INTEGER, Lev02ID INTEGER, Lev02Text TEXT, Lev03ID INTEGER, Lev03Text TEXT, Lev04ID INTEGER, Lev04Text TEXT, LZ TEXT, Verweis TEXT);",
                         "INSERT INTO Lev01 VALUES (1, 'Dächer'), (2, 'Decken');",
                         "INSERT INTO T5 (Lev01ID, Lev02ID, Lev02Text, LZ, Verweis) VALUES (2, NULL, NULL, '2', 'D'), (1, 2, 'Flachdach', '1', 'F'), (1, 1, 'Steildach', '3', 'S');"}
            Befehl.CommandText = Satz : Befehl.ExecuteNonQuery()
        Next
        DBCom.ConNormLastannahmenDB.Close()

        Using Form As New frm_DIN1055LZ
            Form.get_LZStructureIntoTree(5)
            Assert.Equal({"Dächer", "Decken"}, Form.TreeLZ.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal({"Steildach", "Flachdach"}, Form.TreeLZ.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal("3|S", Form.TreeLZ.Nodes(0).Nodes(0).Tag)
            Assert.Equal("2|D", Form.TreeLZ.Nodes(1).Tag)
        End Using
    End Sub

End Class
