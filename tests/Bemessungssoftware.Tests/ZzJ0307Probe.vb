Imports Bemessungssoftware

Public Class ZzJ0307Probe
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

    <Fact>
    Public Sub Probe03()
        get_ModulProperties("Modul03")
        CurCalModul = CurModul
        SteuerelementeInitialisieren()
        Dim f = CurCalModul.CurForm
        f.Show()
        set_MyTextBoxeOnDefault()
        Dim b = CType(Get_Control(f, "btn_P04"), RadioButton)
        Console.WriteLine("P04 enabled " & b.Enabled)
        For Each n In {"txt_t1", "txt_t2", "txt_tSt", "txt_V_d", "txt_N_d", "txt_sVM", "txt_Schichtfolge", "txt_Vorgebohrt", "txt_Scherfugen", "txt_FKLBauteil1"}
            Dim t = CType(Get_Control(f, n), MyControls.MyTextBox)
            Console.WriteLine(n & "=" & t.Text & " err " & t.ErrorNr)
        Next
        CType(Get_Control(f, "txt_V_d"), MyControls.MyTextBox).Text = "1.8"
        b.PerformClick()
        For i = 0 To UBound(SrListe)
            Dim s = SrListe(i)
            Console.WriteLine(s.ArtNr & " " & s.VM_Typ & " " & s.Kopfform & " d=" & s.d_1 & " l=" & s.l_s & " b=" & s.b & " img=" & s.VM_Node.ImageIndex & " " & s.ToolTipText & " Myk=" & s.M_yk)
        Next
        Dim mi = f.GetType().GetMethod("get_EingabeParameter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim M03 As Statik_M03 = mi.Invoke(f, Nothing)
        For Each art In {"TG-08120", "TG-08160", "VS-08160"}
            Dim k = Array.FindIndex(SrListe, Function(x) x.ArtNr = art)
            WinkelEinstellungenM03(M03) : MaterialparameterM03(M03)
            Dim ok = Nachweis_M03_SCHRAUBEN(M03, SrListe(k))
            With M03.Connection
                Console.WriteLine(art & " ok=" & ok & " Vtyp=" & .V_Typ & " kmod=" & .Holz1.MatProp.k_mod & " roh=" & .Holz1.MatProp.charWerte.ROH & " minl=" & .min_l & " maxl=" & .max_l)
                Console.WriteLine(" fh1=" & .Holz1.MatProp.Lockleibung.f_hALFAk & " fh2=" & .Holz2.MatProp.Lockleibung.f_hALFAk & " beff1=" & .Holz1.b_ef & " beff2=" & .Holz2.b_ef & " Myd=" & .VM.MainParas.M_yd)
                Console.WriteLine(" sK=" & .VM.VMKopf.s & " sS=" & .VM.VMSpitze.s & " lefK=" & .VM.VMKopf.L_ef & " lefS=" & .VM.VMSpitze.L_ef & " Raxk=" & .R_axk & " Raxd=" & .R_axd & " f1k=" & .VM.MainParas.f_1k & " f2k=" & .VM.MainParas.f_2k)
                If .BemWerte IsNot Nothing Then
                    For j = 0 To UBound(.BemWerte) : Console.WriteLine("  G" & j & " " & .BemWerte(j).Gleichung & " " & .BemWerte(j).R_d) : Next
                End If
                Console.WriteLine(" dRd=" & .dR_d & " Rd=" & .R_ges.R_d & " a2c=" & M03.aVM_H1.a2c & " a1=" & M03.aVM_H1.a1 & " a2=" & M03.aVM_H1.a2 & " a1t=" & M03.aVM_H1.a1t)
            End With
        Next
        Dim tv = CType(Get_Control(f, "Tree_VM"), TreeView)
        Dim kk = Array.FindIndex(SrListe, Function(x) x.ArtNr = "TG-08120")
        tv.SelectedNode = SrListe(kk).VM_Node
        For Each n In {"txt_SrTyp", "txt_Kopfform", "txt_dSr", "txt_lSr"}
            Dim t = CType(Get_Control(f, n), MyControls.MyTextBox)
            Console.WriteLine(n & "=" & t.Text & " err " & t.ErrorNr)
        Next
        Dim b5 = CType(Get_Control(f, "btn_P05"), RadioButton)
        Console.WriteLine("P05 enabled " & b5.Enabled)
        b5.PerformClick()
        For Each k In OutputVariables.Keys
            Console.WriteLine("OV " & k & "=" & OutputVariables(k))
        Next
        Dim pe = CType(Get_Control(f, "PicErgebnis"), PictureBox)
        pe.Image.Save("/tmp/j0307/m03_result.png")
        Dim bmp As New Drawing.Bitmap(f.Width, f.Height)
        f.DrawToBitmap(bmp, New Drawing.Rectangle(0, 0, f.Width, f.Height))
        bmp.Save("/tmp/j0307/m03_form.png")
    End Sub
End Class
