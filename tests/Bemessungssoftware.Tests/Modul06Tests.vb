Imports System.Reflection
Imports Bemessungssoftware

' Job Modul06 from its form with the module's rows, shown as a window of its own (inside the main window's
' panel, which no test shows, it would never load). A new position takes the controls table's defaults
' (HT GL24h 16/40 beam, NT C24 12/24 at 90°, crossed pairs, V_d = 10 kN, NKL 1, LED mittel: the connection
' StatikM06Tests checks by hand: two pairs of VG 8x240 carry 13,45 kN, VG 8x360 is too long), P04 checks the
' catalogue, the tree selects a screw, P05 shows its result; the position's columns bring the same screw and
' result back in a new form; an angle below 30° is refused.
Public Class Modul06Tests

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
    Private Shared Function Oeffnen() As frm_Modul06
        get_ModulProperties("Modul06")
        CurCalModul = CurModul
        SteuerelementeInitialisieren()
        CurCalModul.CurForm.Show()
        Return CType(CurCalModul.CurForm, frm_Modul06)
    End Function

    ' SavePosition's and PositionOeffnen's transfer between the text boxes and the project columns.
    Private Shared Sub Position(Name As String)
        GetType(frm_Modul06).Assembly.GetType("Bemessungssoftware.Mod_PositionenVerwalten").
            GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, Nothing)
    End Sub

    <Fact>
    Public Sub NeuePositionRechnenUndWiederOeffnen()
        Dim Form = Oeffnen()
        set_MyTextBoxeOnDefault()
        Assert.Equal("GL24h", Form.dd_FKLBauteil1.Text)
        Assert.Equal("C24", Form.dd_FKLBauteil2.Text)

        Form.btn_P04.PerformClick()
        Dim Passt = Array.FindIndex(SrListe, Function(s) s.ArtNr = "VG-08240")
        Assert.Equal(0, SrListe(Passt).VM_Node.ImageIndex)
        Assert.Equal(1, SrListe.Single(Function(s) s.ArtNr = "VG-08360").VM_Node.ImageIndex)
        Form.Tree_VM.SelectedNode = SrListe(Passt).VM_Node
        Assert.True(Form.btn_P05.Enabled)
        Form.btn_P05.PerformClick()
        Assert.Equal("13.45", OutputVariables("V_Ed"))
        Assert.Equal("4", OutputVariables("n_Sr"))

        Position("get_PositionDataSet")
        Form.Close()
        Form = Oeffnen()
        Position("set_PositionDataSet")
        Assert.Equal("L=240mm", Form.txt_lSr.Text)
        Assert.Same(SrListe(Passt).VM_Node, Form.Tree_VM.SelectedNode)
        Form.btn_P05.PerformClick()
        Assert.Equal("13.45", OutputVariables("V_Ed"))

        Form.txt_AlfaH.Text = "20"
        Assert.Equal(ERR_TBOX_DEF, Form.txt_AlfaH.ErrorNr)
        Assert.False(Form.btn_P04.Enabled)
        Form.Close()
    End Sub

End Class
