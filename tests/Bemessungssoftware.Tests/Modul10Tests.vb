Imports Bemessungssoftware

' Modul10 from its form with the module's rows, shown as a window of its own (inside the main window's
' panel, which no test shows, it would never load). A new position takes the controls table's defaults
' (C24 12/24, two rows of dowels d = 12 mm, F_90,d = 20 kN, NKL 1, LED mittel: the connection StatikM10Tests
' checks by hand), P04 checks the catalogue, the tree selects a screw, P05 shows its result; rows that
' reach past the beam are refused.
Public Class Modul10Tests
    Inherits ProgrammUmgebung

    ' VG 8x200 from the loaded edge: 2 per side of R_ax,d = 3,86 kN carry F_t,90,d = 10 kN; VG 8x300 is
    ' longer than h = 24 cm.
    <Fact>
    Public Sub NeuePositionRechnenUndSchraubeWaehlen()
        Dim Form = ModulOeffnen(Of frm_Modul10)("Modul10")
        set_MyTextBoxeOnDefault()
        Assert.Equal("C24", Form.dd_FKLTraeger.Text)
        Assert.Equal("Stabdübel", Form.dd_VM.Text)

        Form.btn_P04.PerformClick()
        Dim Passt = Array.FindIndex(SrListe, Function(s) s.ArtNr = "VG-08200")
        Assert.Equal(0, SrListe(Passt).VM_Node.ImageIndex)
        Assert.Equal(4, SrListe(Passt).Anzahl)
        Assert.Equal(1, SrListe.Single(Function(s) s.ArtNr = "VG-08300").VM_Node.ImageIndex)

        Form.Tree_VM.SelectedNode = SrListe(Passt).VM_Node
        Assert.Equal("L=200mm", Form.txt_lSr.Text)
        Assert.True(Form.btn_P05.Enabled)
        Form.btn_P05.PerformClick()
        Assert.Equal(3.86.ToString("0.00"), OutputVariables("R_axd"))
        Assert.Equal("4", OutputVariables("n_Sr"))

        Form.txt_a1.Text = "15"
        Assert.Equal(1002, Form.txt_a1.ErrorNr)
        Assert.False(Form.btn_P04.Enabled)
        Form.Close()
    End Sub

    ' A beam 4 cm wide, narrower than the two edge distances of the sketch's sample screw (2 · 4 · 0,6 =
    ' 4,8 cm): the sketch still draws one column of screws across the width.
    <Fact>
    Public Sub SkizzeSchmalerTraeger()
        Dim Fehler As Exception = Nothing
        Dim Melden As Threading.ThreadExceptionEventHandler = Sub(s, e) Fehler = e.Exception
        AddHandler Application.ThreadException, Melden
        Try
            Dim Form = ModulOeffnen(Of frm_Modul10)("Modul10")
            set_MyTextBoxeOnDefault()
            Form.txt_tVM.Text = "4"
            Form.txt_b.Text = "4"
            Assert.Equal(0, Form.txt_b.ErrorNr)
            Form.PicSystemImage.Refresh()
            Form.Close()
        Finally
            RemoveHandler Application.ThreadException, Melden
        End Try
        Assert.Null(Fehler)
    End Sub

End Class
