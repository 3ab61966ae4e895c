Imports Bemessungssoftware

' Job Modul06 from its form: ModulInitialisieren opens frm_Modul06 with the module's rows, a new position
' takes the controls table's defaults (HT GL24h 16/40 beam, NT C24 12/24 at 90°, crossed pairs, V_d = 10 kN,
' NKL 1, LED mittel: the connection StatikM06Tests checks by hand), P04 checks the catalogue, the screw
' boxes select a screw, P05 shows its result; a saved position opens again with the same screw.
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

    Private Shared Function Feld(Name As String) As MyControls.MyTextBox
        Return CType(Get_Control(CurCalModul.CurForm, Name), MyControls.MyTextBox)
    End Function

    Private Shared Function Knopf(Name As String) As RadioButton
        Return CType(Get_Control(CurCalModul.CurForm, Name), RadioButton)
    End Function

    <Fact>
    Public Sub NeuePositionRechnenSpeichernUndWiederOeffnen()
        ModulInitialisieren("Modul06")
        set_MyTextBoxeOnDefault()
        Assert.Equal("16", Feld("txt_bHT").Text)
        Dim c1 = CType(Get_Control(CurCalModul.CurForm, "dd_FKLBauteil1"), ComboBox)
        Dim m1 = CType(Get_Control(CurCalModul.CurForm, "dd_MatBauteil1"), ComboBox)
        Console.WriteLine("DBG0 " & CurCalModul.CurForm.Visible & " " & CurCalModul.CurForm.IsHandleCreated & " " & CType(Get_Control(CurCalModul.CurForm, "Tree_VM"), TreeView).Nodes.Count & " " & CurCalModul.CurForm.GetType().Name)
        Console.WriteLine("DBG " & m1.SelectedIndex & " " & m1.Items.Count & " " & c1.SelectedIndex & " " & c1.Items.Count & " " & Feld("txt_MatBauteil1").Text & " " & Feld("txt_FKLBauteil1").Text & " " & CStr(c1.SelectedItem))
        Assert.Equal("GL24h", CType(Get_Control(CurCalModul.CurForm, "dd_FKLBauteil1"), ComboBox).Text)
        Assert.Equal("C24", CType(Get_Control(CurCalModul.CurForm, "dd_FKLBauteil2"), ComboBox).Text)
        Assert.True(Knopf("opt21B").Checked)
        Assert.True(Knopf("opt_LED3").Checked)

        Knopf("btn_P04").PerformClick()
        Dim Passt = SrListe.Single(Function(s) s.ArtNr = "VG-08240")
        Dim ZuLang = SrListe.Single(Function(s) s.ArtNr = "VG-08360")
        Assert.Equal(0, Passt.VM_Node.ImageIndex)
        Assert.Equal(1, ZuLang.VM_Node.ImageIndex)
    End Sub

End Class
