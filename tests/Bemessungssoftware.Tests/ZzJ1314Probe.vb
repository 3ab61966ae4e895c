Imports Bemessungssoftware

' Scratch probe of the j1314 helper (deleted before the report).
Public Class ZzJ1314Probe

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

    Private Shared Function Knopf(Name As String) As RadioButton
        Return CType(Get_Control(CurCalModul.CurForm, Name), RadioButton)
    End Function

    <Fact>
    Public Sub M13()
        get_ModulProperties(If(Environment.GetEnvironmentVariable("J1314M"), "Modul13"))
        CurCalModul = CurModul
        SteuerelementeInitialisieren()
        CurCalModul.CurForm.Show()
        set_MyTextBoxeOnDefault()
        For Each kv In Environment.GetEnvironmentVariable("J1314").Split(";"c)
            If kv = "" Then Continue For
            Dim c = Get_Control(CurCalModul.CurForm, kv.Split("="c)(0))
            If TypeOf c Is RadioButton Then CType(c, RadioButton).Checked = True Else c.Text = kv.Split("="c)(1)
        Next
        Knopf(If(Environment.GetEnvironmentVariable("J1314B"), "btn_P04")).PerformClick()
        For Each s In SrListe
            Console.WriteLine("SR " & s.ArtNr & " " & s.VM_Node.ImageIndex & " " & s.ToolTipText)
        Next
        Dim ok = SrListe.FirstOrDefault(Function(s) s.VM_Node.ImageIndex = 0)
        If ok.ArtNr IsNot Nothing Then
            CType(Get_Control(CurCalModul.CurForm, "Tree_VM"), TreeView).SelectedNode = ok.VM_Node
            Try
                Knopf(If(Environment.GetEnvironmentVariable("J1314R"), "btn_P05")).PerformClick()
            Catch ex As Exception
                Console.WriteLine("EX " & ex.Message)
            End Try
            For Each k As String In OutputVariables.Keys
                Console.WriteLine("OV " & k & " = " & OutputVariables(k))
            Next
        End If
    End Sub

End Class
