Imports Bemessungssoftware

' Job Modul07 from its form with the module's rows (shown as a window of its own). The controls table's
' defaults: single shear timber-timber, C24 t1 = t2 = 12 cm, parallel screws at alpha = 60° to the joint,
' N_d = 3 kN, NKL 1, LED mittel (k_mod 0,8). Lengths: 12 / sin 60° + 4 · 0,8 = 17,06 <= l <= 24 / sin 60°
' = 27,71 cm, each side needs l_ef >= 2 · a_2,c / sin 60° = 2 · 3,2 / 0,866 = 7,39 cm.
' VG-08240 (fully threaded): 13,86 cm in member 1, 24 - 13,86 = 10,14 cm in member 2, screw-grain angle
' 60°: R_ax,k = 8·10^-6 · 350² · 0,8 · 10,14 / (sin² 60° + 4/3 cos² 60°) = 7,34 kN, R_ax,d = 0,8 / 1,3 ·
' 7,34 = 4,52 kN, R_d = 4,52 · (cos 60° + sin 60° / 4) = 3,24 kN: N_d / R_d = 0,93.
' VG-08200 reaches only 6,14 cm into member 2, VG-08300 is longer than 27,71 cm.
Public Class Modul07Tests
    Inherits ProgrammUmgebung

    ' A screw angle below the table's 30° is refused and locks the screw panel.
    <Fact>
    Public Sub GeneigteSchraubenAufZugUndAbscheren()
        Dim Form = ModulOeffnen(Of frm_Modul07)("Modul07")
        set_MyTextBoxeOnDefault()
        Form.txt_BetaSr.Text = "20"
        Assert.Equal(2, Form.txt_BetaSr.ErrorNr)
        Assert.False(Form.btn_P05.Enabled)
        Form.txt_BetaSr.Text = "60"
        Form.btn_P05.PerformClick()
        Dim Passt = SrListe.Single(Function(s) s.ArtNr = "VG-08240")
        Assert.Equal(0, Passt.VM_Node.ImageIndex)
        Assert.Equal(1, SrListe.Single(Function(s) s.ArtNr = "VG-08200").VM_Node.ImageIndex)
        Assert.Equal(1, SrListe.Single(Function(s) s.ArtNr = "VG-08300").VM_Node.ImageIndex)

        ' The sketch, painted after the selection, puts the chosen screw into the check.
        Form.Tree_VM.SelectedNode = Passt.VM_Node
        Application.DoEvents()
        Form.btn_P06.PerformClick()
        Assert.Equal({"10.1", "7.34", "4.52", "0.93"},
                     {"l_efSpitze", "R_axk", "R_axd", "mue"}.Select(Function(k) OutputVariables(k)).ToArray())
        Form.Close()
    End Sub

End Class
