Imports Bemessungssoftware

' The screw catalogue of a module (Tree_VM, SrListe) from VM_B1_0_0, and the fastener database
' editor frm_EditVM_DB. Both run on the program's globals as MAIN sets them, the editor against a
' copy of the databases so its writes stay in this test.
Public Class SchraubenKatalogTests
    Inherits ProgrammUmgebung

    Private Shared Function Katalog(ModulIndex As String) As TreeView
        CurCalModul.Key = ModulIndex
        Dim Baum As New TreeView
        VM_TreeInitialisieren(Baum)
        Return Baum
    End Function

    <Fact>
    Public Sub KatalogbaumEinesModulsHaeltDieSchraubenSeinerKombinationstabelle()
        Dim Erwartet As DataTable = MyDBCom.DBCommands.getDataTableFromDB(
            "SELECT Tab_Schrauben.SrTyp, Tab_Schrauben.ArtNr, Tab_Kombi_ModulTypDurchmesser.M_yk FROM Tab_Kombi_ModulTypDurchmesser " &
            "INNER JOIN Tab_Schrauben ON Tab_Kombi_ModulTypDurchmesser.SrTyp = Tab_Schrauben.SrTyp AND " &
            "Tab_Kombi_ModulTypDurchmesser.Kopfform = Tab_Schrauben.Kopfform AND Tab_Kombi_ModulTypDurchmesser.Durchmesser = Tab_Schrauben.d_1 " &
            "WHERE Tab_Kombi_ModulTypDurchmesser.ModulIndex = 'Modul14'", DBCom.ConVM_DB)

        Dim Baum As TreeView = Katalog("Modul14")

        Assert.Equal({"DoTec", "DoTec/MZS plus"}, Baum.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Assert.Equal(Erwartet.Rows.Count, SrListe.Length)
        For Each Zeile As DataRow In Erwartet.Rows
            Dim Sr = SrListe.Single(Function(s) s.ArtNr = CStr(Zeile("ArtNr")))
            Assert.Equal(CStr(Zeile("SrTyp")), Sr.VM_Typ)
            Assert.Equal(CSng(Zeile("M_yk")), Sr.M_yk)
            Assert.Equal(Array.IndexOf(SrListe, Sr), CInt(Sr.VM_Node.Tag))
        Next
        ' Leaf DoTec\Senkkopf\d=8mm\L=120mm: values in cm, head form by its name, type values from Tab_SrTyp.
        Dim Blatt = SrListe.Single(Function(s) s.ArtNr = "TG-08120")
        Assert.Equal("DoTec\Senkkopf\d=8mm\L=120mm", Blatt.VM_Node.FullPath)
        Assert.Equal("Senkkopf", Blatt.Kopfform)
        Assert.Equal(0.8F, Blatt.d_1) : Assert.Equal(12.0F, Blatt.l_s) : Assert.Equal(8.0F, Blatt.b)
        Assert.Equal(600, Blatt.VM_ID) : Assert.Equal(5, Blatt.VM_Grp) : Assert.Equal(0.000008F, Blatt.xf1k)
    End Sub

    <Fact>
    Public Sub EditorAendertFuegtHinzuUndLoeschtSchraubenImKatalog()
        DatenbankenKopieren()
        CurCalModul.Key = "Modul14"
        Dim Editor As New frm_EditVM_DB
        Editor.Show()
        Dim Baum = CType(Editor.Controls.Find("Tree_VM", True)(0), TreeView)
        Dim Feld = Function(Name As String) Editor.Controls.Find(Name, True)(0)
        Dim Klick = Sub(Name As String) CType(Feld(Name), Button).PerformClick()

        ' Change: the thread length of DoTec 8x120 countersunk (the editor's tree is sorted by text, so
        ' nodes are found by path). The editor asks before it updates; its questions are answered Yes.
        Baum.SelectedNode = get_TreeNodeByFullPath(Baum, "DoTec\Senkkopf\d=8mm\L=120mm")
        Assert.Equal("TG-08120", Feld("txt_ArtNr").Text)
        Feld("txt_b").Text = "90"
        Using Antwort As New Timer With {.Interval = 200}
            AddHandler Antwort.Tick, Sub()
                                         For Each Dialog As Form In Application.OpenForms.Cast(Of Form).ToList()
                                             If Dialog IsNot Editor AndAlso Dialog.Modal Then Dialog.DialogResult = DialogResult.Yes
                                         Next
                                     End Sub
            Antwort.Start()
            Klick("btn_11")
            ' Add: a new length under the same diameter. Delete: the shortest one.
            Feld("txt_ArtNr").Text = "TG-08130" : Feld("txt_ls").Text = "130"
            Klick("btn_11")
            Baum.SelectedNode = get_TreeNodeByFullPath(Baum, "DoTec\Senkkopf\d=8mm\L=80mm")
            Klick("btn_12")
        End Using
        Editor.Close()

        ' The module's catalogue, read anew, shows all three changes.
        Dim Laengen = Katalog("Modul14").Nodes(0).Nodes(0).Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text)
        Assert.Equal({"L=100mm", "L=120mm", "L=130mm", "L=160mm", "L=200mm", "L=240mm"}, Laengen)
        Assert.Equal(9.0F, SrListe.Single(Function(s) s.ArtNr = "TG-08120").b)
    End Sub

    ' A screw typed in with no screw chosen in the tree (DoTec 8x130 countersunk): saving adds its node under
    ' its diameter and its list entry, deleting it by the same key removes the node again.
    <Fact>
    Public Sub EditorFuegtHinzuUndLoeschtOhneGewaehlteSchraube()
        DatenbankenKopieren()
        CurCalModul.Key = "Modul14"
        Using Editor As New frm_EditVM_DB
            Editor.Show()
            Editor.txt_ArtNr.Text = "TG-08130" : Editor.txt_Type.Text = "DoTec" : Editor.txt_KopfForm.Text = "SEK"
            Editor.txt_d1.Text = "8" : Editor.txt_ls.Text = "130"
            Editor.btn_11.PerformClick()
            Dim Neu = get_TreeNodeByFullPath(Editor.Tree_VM, "DoTec\Senkkopf\d=8mm\L=130mm")
            Assert.Equal("TG-08130", SrListe(CInt(Neu.Tag)).ArtNr)
            Editor.btn_12.PerformClick()
            Assert.Null(get_TreeNodeByFullPath(Editor.Tree_VM, "DoTec\Senkkopf\d=8mm\L=130mm"))
        End Using
    End Sub

    ' DoTec 8x120 chosen, its length typed over to 160 and a thread length of 90 mm saved: the update reaches
    ' the 8x160 screw, in the database and so in the list, and the 8x120 entry keeps its own values.
    <Fact>
    Public Sub EditorAendertDieSchraubeDesEingegebenenSchluessels()
        DatenbankenKopieren()
        CurCalModul.Key = "Modul14"
        Using Editor As New frm_EditVM_DB
            Editor.Show()
            Dim Gewaehlt = get_TreeNodeByFullPath(Editor.Tree_VM, "DoTec\Senkkopf\d=8mm\L=120mm")
            Editor.Tree_VM.SelectedNode = Gewaehlt
            Editor.txt_ls.Text = "160" : Editor.txt_b.Text = "90"
            Beantworte(Function(f) f.GetType().Name = "MessageBoxForm", Sub(f) f.DialogResult = DialogResult.Yes)
            Editor.btn_11.PerformClick()
            Assert.Equal({12.0F, 8.0F}, {SrListe(CInt(Gewaehlt.Tag)).l_s, SrListe(CInt(Gewaehlt.Tag)).b})
            Assert.Equal(9.0F, SrListe(CInt(get_TreeNodeByFullPath(Editor.Tree_VM, "DoTec\Senkkopf\d=8mm\L=160mm").Tag)).b)
        End Using
    End Sub

    ' The fastener database editor opened over module 14 and closed again: the module's tree still leads to
    ' its own screws, DoTec 8x120 with its yield moment of 2,0 kNcm.
    <Fact>
    Public Sub ModulBehaeltSeineSchraubenNachDemEditor()
        Dim Modul = ModulOeffnen(Of frm_Modul14)("Modul14")
        Using Editor As New frm_EditVM_DB
            Editor.Show()
            Editor.Close()
        End Using
        Dim Sr = SrListe(CInt(get_TreeNodeByFullPath(Modul.Tree_VM, "DoTec\Senkkopf\d=8mm\L=120mm").Tag))
        Assert.Equal({"TG-08120", "2"}, {Sr.ArtNr, CStr(Sr.M_yk)})
    End Sub

    ' The upper thread length is checked against the screw length (DoTec 8x120: 120 mm) as it is typed.
    <Fact>
    Public Sub ObereGewindelaengeUeberDerSchraubenlaengeIstEinFehler()
        CurCalModul.Key = "Modul14"
        Using Editor As New frm_EditVM_DB
            Editor.Show()
            Editor.Tree_VM.SelectedNode = get_TreeNodeByFullPath(Editor.Tree_VM, "DoTec\Senkkopf\d=8mm\L=120mm")
            Editor.txt_bKopf.Text = "150"
            Assert.NotEqual(0, Editor.txt_bKopf.ErrorNr)
            Editor.txt_bKopf.Text = "100"
            Assert.Equal(0, Editor.txt_bKopf.ErrorNr)
        End Using
    End Sub

    ' The axial resistance of a catalogue screw (density 350, l_ef = 8 cm, k_mod 0,8): set at 90° to the grain
    ' it carries, set at 30° (below 45°) it carries nothing, characteristic and design value alike, also after
    ' a calculation at 90°.
    <Fact>
    Public Sub SchraubeUnter45GradTraegtAxialNichts()
        Katalog("Modul14")
        For Each ArtNr In {"TG-08120", "VS-08240"}
            Dim Sr = SrListe.Single(Function(s) s.ArtNr = ArtNr)
            Sr.f_1k = Sr.xf1k * 350 ^ 2 : Sr.f_2k = Sr.xf2k * 350 ^ 2
            get_R_ax_MELLENIA(Sr, 8, 90, 0.8)
            Assert.True(Sr.R_axd > 0)
            get_R_ax_MELLENIA(Sr, 8, 30, 0.8)
            Assert.Equal({0.0F, 0.0F}, {Sr.R_axk, Sr.R_axd})
        Next
    End Sub

    ' The compression resistance of a WT screw 6,5 mm (core 4 mm, 9,05 kN / 1,1) over its free length:
    ' unreduced up to a relative slenderness of 0,2, then reduced by the buckling factor chi of curve c,
    ' e.g. freeL 40: lambda 0,745, phi 0,911, chi = 1 / (0,911 + sqrt(0,911² - 0,745²)) = 0,697.
    <Fact>
    Public Sub DruckwiderstandDerWTSchraubeSinktMitDerFreienLaenge()
        Assert.Equal({"8.23", "8.13", "5.73", "2.61"},
                     {10, 12, 40, 80}.Select(Function(L) get_RdDruck_SFSWT(0.65F, L).ToString("0.00")).ToArray())
    End Sub

    ' The design value of a TORDETRO screw 514, d 8 mm, at 90° with k_mod 0,8: R_axd = 0,8 / 1,3 · 0,8 · l_ef,
    ' so 3,94 for l_ef 8; for l_ef 30 (14,77) the design cap 12 (0,8 · 15) governs.
    <Fact>
    Public Sub TordetroSchraube514ErhaeltIhrenBemessungswert()
        Dim Sr As New PrivateVM_Parameter With {.VM_ID = 514, .d_1 = 0.8F}
        get_R_axd_TORDETRO(Sr, 0.8, 8, 90)
        Assert.Equal("3.94", Sr.R_axd.ToString("0.00"))
        get_R_axd_TORDETRO(Sr, 0.8, 30, 90)
        Assert.Equal(12.0F, Sr.R_axd)
    End Sub

    ' The compression tables of ASSY ISOTOP and ASSY VG start at freeL 8: a shorter free length gets the first
    ' value, never more.
    <Fact>
    Public Sub DruckwiderstandUnterDerKleinstenFreienLaengeIstDerErsteTabellenwert()
        Assert.Equal({10.78F, 4.19F}, {get_RdDruck_WUERTHASSYISOTOP(7), get_RdDruck_WUERTHASSYVG(7)})
    End Sub

    ' Likewise the TWIN UD table, which starts at freeL 6.
    <Fact>
    Public Sub DruckwiderstandDerTwinUDUnterDerKleinstenFreienLaengeIstDerErsteTabellenwert()
        Assert.Equal(7.14F, get_RdDruck_SFSTWINUD(5))
    End Sub

End Class
