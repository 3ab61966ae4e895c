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

Public Class ZzJ0307Probe7
    Public Sub New()
        Dim x As New ZzJ0307Probe()
    End Sub

    <Fact>
    Public Sub Probe07()
        get_ModulProperties("Modul07")
        CurCalModul = CurModul
        SteuerelementeInitialisieren()
        Dim f = CurCalModul.CurForm
        f.Show()
        set_MyTextBoxeOnDefault()
        For Each n In {"txt_t1", "txt_t2", "txt_tSt", "txt_V_d", "txt_N_d", "txt_sVM", "txt_BetaSr", "txt_Schichtfolge", "txt_SrVar", "txt_Scherfugen", "txt_FKLBauteil1"}
            Dim t = CType(Get_Control(f, n), MyControls.MyTextBox)
            Console.WriteLine(n & "=" & t.Text & " err " & t.ErrorNr & " must " & t.MustInput)
        Next
        Dim b = CType(Get_Control(f, "btn_P05"), RadioButton)
        Console.WriteLine("P05 enabled " & b.Enabled)
        b.PerformClick()
        For i = 0 To UBound(SrListe)
            Dim s = SrListe(i)
            Console.WriteLine(s.ArtNr & " d=" & s.d_1 & " l=" & s.l_s & " b=" & s.b & " bK=" & s.bKopf & " img=" & s.VM_Node.ImageIndex)
        Next
        Dim fi = f.GetType().GetField("NachweisM07", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each art In {"TG-08200", "VG-08240", "VS-08240", "VG-08200", "VG-08300"}
            Dim M07 As StatikM07 = fi.GetValue(f)
            M07.Sr.MainParas = SrListe(Array.FindIndex(SrListe, Function(x) x.ArtNr = art))
            Nachweis_M07_SelectedScrew(M07)
            With M07.Sr
                Console.WriteLine(art & " Rd=" & M07.R_d & " Nd=" & M07.N_d & " minL=" & .Min_L & " maxL=" & .Max_L & " sK=" & .VMKopf.s & " sS=" & .VMSpitze.s & " lefK=" & .VMKopf.L_ef & " lefS=" & .VMSpitze.L_ef & " bK=" & .VMKopf.ParaWT.BETA_Grad & " bS=" & .VMSpitze.ParaWT.BETA_Grad)
                Console.WriteLine("   Raxd=" & .MainParas.R_axd & " Raxk=" & .MainParas.R_axk & " f1k=" & .MainParas.f_1k & " RaxdK=" & .VMKopf.R_axd & " RaxdS=" & .VMSpitze.R_axd & " rtdS=" & .VMSpitze.R_td & " rcdS=" & .VMSpitze.R_cd & " kmodS=" & .VMSpitze.k_mod & " rohS=" & .VMSpitze.ROH_Mat & " rohK=" & .VMKopf.ROH_Mat & " a2c=" & .aVM.a2c & " n=" & M07.nFaktor & " m=" & M07.ScherflaechenMultiplikator)
            End With
        Next
        Dim tv = CType(Get_Control(f, "Tree_VM"), TreeView)
        For Each art In {"VG-08240", "VG-08200"}
            Dim kk = Array.FindIndex(SrListe, Function(x) x.ArtNr = art)
            tv.SelectedNode = SrListe(kk).VM_Node
            f.Refresh()
            Console.WriteLine("after refresh MainParas=" & CType(fi.GetValue(f), StatikM07).Sr.MainParas.ArtNr)
            Application.DoEvents()
            Console.WriteLine("after doevents MainParas=" & CType(fi.GetValue(f), StatikM07).Sr.MainParas.ArtNr & " vis " & f.Visible & " " & CType(Get_Control(f, "PicSystemImage"), PictureBox).Visible)
            For Each n In {"txt_SrTyp", "txt_Kopfform", "txt_dSr", "txt_lSr"}
                Dim t = CType(Get_Control(f, n), MyControls.MyTextBox)
                Console.WriteLine(n & "=" & t.Text & " err " & t.ErrorNr & " grp " & t.GrpIndex)
            Next
            Dim b6 = CType(Get_Control(f, "btn_P06"), RadioButton)
            b6.PerformClick()
            Console.WriteLine(art & " P06 " & b6.Enabled)
            For Each k In {"r_axd", "r_axk", "mue", "l_efkopf", "l_efspitze", "beta_kopf", "beta_spitze", "f1k_kopf", "f1k_spitze", "r_axd_kopf", "r_axd_spitze", "r_td_spitze", "r_cd_spitze", "roh_kopf", "roh_spitze", "schraube", "k_mod_kopf", "druckkopf", "druckspitze"}
                Console.WriteLine("  " & k & "=" & OutputVariables(k))
            Next
            Dim pe = CType(Get_Control(f, "PicErgebnis"), PictureBox)
            pe.Image.Save("/tmp/j0307/m07_result_" & art & ".png")
        Next
    End Sub
End Class
