Imports System.Reflection
Imports Bemessungssoftware

' Job Modul12 from its form with the module's rows, shown as a window of its own (inside the main window's
' panel, which no test shows, it would never load). A new position takes the controls table's defaults
' (C24 12/24 on an end support 12 x 12 cm, 10 cm overhang, no load nearby, NKL 1, LED mittel); with V_d = 65 kN
' it is the support StatikM12Tests checks by hand: two VG 8x200 along the grain carry R_90,d = 68,18 kN,
' VG 8x300 is longer than the beam is high. The tree selects a screw, P05 shows its result; the position's
' columns bring the same screw back in a new form; a support wider than the beam is refused.
Public Class Modul12Tests

    Public Sub New()
        MyPath = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c) & "\"
        DecimalChar = "."c : OpositDecimalChar = ","c
        DBTabModule = "MELLENIA_Tab_Module"
        DBCom = New MyDBCom.DBCommands
        DBCom.MyPath = MyPath : DBCom.Struc_DB = "struc_db" : DBCom.VM_DB = "VM_B1_0_0"
        DBCom.ProgrammDatenbankenInitialisieren()
        Sprache = New MyDBCom.Spracheinstellungen(DBCom)
        Sprache.LandesKennungInput = "D" : Sprache.LandesKennungOutput = "D"
        NormEinstellungenLesen()
        GlobaleMateriallisteEinlesen()
        get_ListeKLED()
        UmschluesselungsTabelleSchrauben()
        ReDim CurPosition.T10(50) : ReDim CurPosition.T50(25) : ReDim CurPosition.MEMO(4)
    End Sub

    ' ModulInitialisieren without placing the form in the main window.
    Private Shared Function Oeffnen() As frm_Modul12
        get_ModulProperties("Modul12")
        CurCalModul = CurModul
        SteuerelementeInitialisieren()
        CurCalModul.CurForm.Show()
        Return CType(CurCalModul.CurForm, frm_Modul12)
    End Function

    ' SavePosition's and PositionOeffnen's transfer between the text boxes and the project columns.
    Private Shared Sub Position(Name As String)
        GetType(frm_Modul12).Assembly.GetType("Bemessungssoftware.Mod_PositionenVerwalten").
            GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, Nothing)
    End Sub

    <Fact>
    Public Sub NeuePositionRechnenUndWiederOeffnen()
        Dim Form = Oeffnen()
        set_MyTextBoxeOnDefault()
        Assert.Equal("C24", Form.dd_FKLBauteil1.Text)
        Assert.True(Form.opt21A.Checked)
        Form.txt_V_d.Text = "65"

        Form.btn_P04.PerformClick()
        Dim Passt = Array.FindIndex(SrListe, Function(s) s.ArtNr = "VG-08200")
        Assert.Equal(0, SrListe(Passt).VM_Node.ImageIndex)
        Assert.Equal(1, SrListe.Single(Function(s) s.ArtNr = "VG-08300").VM_Node.ImageIndex)
        Form.Tree_VM.SelectedNode = SrListe(Passt).VM_Node
        Form.btn_P05.PerformClick()
        Assert.Equal("2", OutputVariables("n_Sr"))
        Assert.Equal("68.18", OutputVariables("R_90d"))

        Position("get_PositionDataSet")
        Form.Close()
        Form = Oeffnen()
        Position("set_PositionDataSet")
        Assert.Equal("65", Form.txt_V_d.Text)
        Assert.Same(SrListe(Passt).VM_Node, Form.Tree_VM.SelectedNode)

        Form.txt_bLager.Text = "14"
        Assert.Equal(ERR_TBOX_DEF, Form.txt_bLager.ErrorNr)
        Assert.False(Form.btn_P04.Enabled)
        Form.Close()
    End Sub

End Class
