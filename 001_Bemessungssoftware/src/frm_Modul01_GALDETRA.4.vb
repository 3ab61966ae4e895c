' Drives a roof-fastening design form: Load lays out its sliding panels, wires radio-button groups
' to handlers and fills defaults. Each radio handler writes the checked button's name into a
' hidden text box. Panel buttons slide the panels open. Opening panel 5 or 6 gathers the inputs
' into NachweisM01.Eingabe through get_EingabeParameter and runs the calculation once until
' CalculationDone is reset. Panel 6 also selects the variant and redraws the result bitmaps. The
' wind pressure txt_qWind is either typed in by hand or derived by qWind_schreiben from the wind
' zone, the location list and the height.
Imports VB = Microsoft.VisualBasic
Partial Public Class frm_Modul01_GALDETRA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here: each radio group gets its handler before its default is checked, so that
    ''' handler already runs for the default. ListeStandortSituation is filled before the wind-zone
    ''' default, because optWLZ_Changed reads it.
    ''' </summary>
    Private Sub frm_Modul01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txt_AlfaSr.Text = "60"

        ' The OSB panel is stacked exactly over the softwood panel. opt_Mat1GL/opt_Mat2GL decide
        ' which one applies.
        P_GL_OSB.Left = P_GL_NH.Left
        P_GL_OSB.Top = P_GL_NH.Top

        lab_t61head.Visible = False
        txt_Pakete.Visible = False

        PicErgebnis.Visible = False

        ' # Logo-Grafik laden
        Dim LogoGrafik As Bitmap = frmSTRUCTURE.PicLogoGALDETRA.Image
        Dim LogoSize As Size
        ' Scales the logo to a height of 70 while keeping its aspect ratio. For example, a 200×100
        ' image becomes 140×70.
        LogoSize.Width = 70 / LogoGrafik.Height * LogoGrafik.Width
        LogoSize.Height = 70
        With PicLogo
            .Top = 5
            .Left = 5
            .Height = 70
            .Width = 310
            .BackColor = Color.White
            .Visible = True
        End With
        PicLogo.Image = New Bitmap(LogoGrafik, LogoSize)

        ' Optimieren is assigned only for the three listed selector values. For any other value it
        ' keeps whatever it held before, and the opt51 buttons below follow it.
        Select Case "MELLENIA"

            Case "SOLLAVO"
                NachweisM01.Optimieren = True
                opt42.Enabled = True
                txt_Projekt.Visible = False

            Case "TORDETRO"
                NachweisM01.Optimieren = True
                opt_Mat2GL.Visible = False
                P_GL_OSB.Visible = False
                txt_Pakete.Visible = False

            Case "GALDETRA"
                NachweisM01.Optimieren = False
                opt_Mat2GL.Visible = False
                P_GL_OSB.Visible = False
                txt_Pakete.Visible = False
        End Select


        opt51A.Enabled = NachweisM01.Optimieren
        opt51B.Enabled = NachweisM01.Optimieren
        opt51C.Enabled = NachweisM01.Optimieren
        If NachweisM01.Optimieren = False Then
            opt51A.Checked = True
        End If

        If NachweisM01.Optimieren Then
            ' When optimisation is on, the tree is stretched down to the top of the opt51 buttons
            ' so it does not cover them.
            Tree_VM.Height = opt51A.Top - Tree_VM.Top
        End If

        Me.BackColor = GlobalBackroundColor

        ' Both buttons share btnDiBT_Click.
        AddHandler btn_21.Click, AddressOf btnDiBT_Click
        AddHandler btn_31.Click, AddressOf btnDiBT_Click

        ' # Dächer
        For Each c As Control In grp22.Controls
            If TypeOf c Is RadioButton Then
                With CType(c, RadioButton)
                    AddHandler .CheckedChanged, AddressOf optDachform_Changed
                End With
            End If
        Next
        ' The explicit text assignment after checking keeps the hidden text box set even when the
        ' button was already checked, since CheckedChanged would not fire then.
        opt24.Checked = True
        txt_optDach.Text = "opt24"

        For Each c As Control In grp23.Controls
            If TypeOf c Is RadioButton Then
                With CType(c, RadioButton)
                    AddHandler .CheckedChanged, AddressOf optHuNN_Changed
                End With
            End If
        Next
        opt26.Checked = True
        txt_optHNN.Text = "opt26"

        ' Each slot holds an item list fetched by key. optWLZ_Changed later picks slot Tag−1 for
        ' the chosen wind zone, so zone tags 1–4 map to slots 0–3.
        ListeStandortSituation(0) = get_ItemListForComboBox("01cbox-0")
        ListeStandortSituation(1) = get_ItemListForComboBox("01cbox-1")
        ListeStandortSituation(2) = get_ItemListForComboBox("01cbox-2")
        ListeStandortSituation(3) = get_ItemListForComboBox("01cbox-3")

        ' # Windlast
        ' ## WLZ
        For Each c As Control In grp24.Controls
            If TypeOf c Is RadioButton Then
                With CType(c, RadioButton)
                    AddHandler .CheckedChanged, AddressOf optWLZ_Changed
                End With
            End If
        Next
        opt_WLZ1.Checked = True
        txt_optWLZ.Text = "opt_WLZ1"

        ' # Schneelast
        ' ## Eigenlast g in KN/m²
        For Each c As Control In grp31.Controls
            If TypeOf c Is RadioButton Then
                With CType(c, RadioButton)
                    AddHandler .CheckedChanged, AddressOf optEigenlast_Changed
                End With
            End If
        Next
        opt_g1.Checked = True
        txt_optg.Text = "opt_g1"

        ' ## Zonenwahl der Schneelast
        For Each c As Control In grp32.Controls
            If TypeOf c Is RadioButton Then
                With CType(c, RadioButton)
                    AddHandler .CheckedChanged, AddressOf optSchneelast_Changed
                End With
            End If
        Next
        opt_s1.Checked = True
        txt_opts.Text = "opt_s1"

        ' # Verbindungsmittel
        ' ## Dämmstoffdicke
        For Each c As Control In grp41.Controls
            If TypeOf c Is RadioButton Then
                With CType(c, RadioButton)
                    AddHandler .CheckedChanged, AddressOf optDaemmstoff_Changed
                End With
            End If
        Next
        opt41.Checked = True
        txt_opt4.Text = "opt41"

        ' ## Glulam     
        For Each c As Control In P_GL_NH.Controls
            If TypeOf c Is RadioButton Then
                With CType(c, RadioButton)
                    AddHandler .CheckedChanged, AddressOf optGL1_Changed
                End With
            End If
        Next
        opt_GL11.Checked = True
        txt_optGL1.Text = "opt_GL11"

        For Each c As Control In P_GL_OSB.Controls
            If TypeOf c Is RadioButton Then
                With CType(c, RadioButton)
                    AddHandler .CheckedChanged, AddressOf optGL2_Changed
                End With
            End If
        Next
        opt_GL21.Checked = True
        txt_optGL2.Text = "opt_GL21"

        ' # Material
        For Each c As Control In grp43.Controls
            If TypeOf c Is RadioButton Then
                With CType(c, RadioButton)
                    AddHandler .CheckedChanged, AddressOf optMatGL_Changed
                End With
            End If
        Next
        opt_Mat1GL.Checked = True
        txt_optGLMat.Text = "opt_Mat1GL"

        ' # Alle Textboxen und DropDownListen 
        For Each c As Control In Me.Controls
            ' Only the form's direct child controls are passed here. Nested controls are reached
            ' only if DEFINE_LokalHandler recurses.
            DEFINE_LokalHandler(c)
        Next

        VM_TreeInitialisieren(Tree_VM, "")

        dd_SelVM.Items.Clear()
        ' Entry 0 is a fixed text, not a tree node. PanelButtonClick passes an empty name for it,
        ' and any other entry passes its node text.
        dd_SelVM.Items.Add(DBCom.get_TextByTextID("01ddSelVM0001", Sprache.LandesKennungInput))
        For Each n As TreeNode In Tree_VM.Nodes
            dd_SelVM.Items.Add(n.Text)
        Next
        dd_SelVM.SelectedIndex = 0

        Dim r As Integer, p As Integer

        'Panels vertikal anordnen
        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)
        ColOfPanels.Add(P06)

        Dim CurPanel As Panel
        ' Tag 0 marks a panel as moved up, and Tag 1 as pushed down by 420. P01 sits at 80.
        ' P02..P06 sit at 530, 560, 590, 620 and 650, each 30 apart so only their header buttons
        ' show.
        For p = 0 To ColOfPanels.Count - 1
            CurPanel = ColOfPanels(p)
            With CurPanel
                If p = 0 Then
                    .Top = 5 + 30 * p + 75
                    .Tag = 0
                Else
                    .Top = 5 + 30 * p + 420 + 75
                    .Tag = 1
                End If
                .Left = 5
            End With
        Next

        ' # Panelbereich
        ' ## Buttondaten einlesen
        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)
        ColOfPanelButtons.Add(btn_P06)

        Dim CurrentButton As Button
        For r = 0 To ColOfPanelButtons.Count - 1
            CurrentButton = ColOfPanelButtons(r)
            ' Every panel button shares PanelButtonClick. That handler takes the panel number from
            ' the last two characters of the button name.
            AddHandler CurrentButton.Click, AddressOf PanelButtonClick
            CurrentButton.ImageList = frmMainMDI.imgList_TreeViewVM
            CurrentButton.ImageIndex = 0
        Next

        PicSystemImage.Left = 325
        PicSystemImage.Top = 0
        PicSystemImage.Height = frmMainMDI.MainMDI_Panel1.Height
        ' The system image fills the area to the right of the 325-wide panel column.
        PicSystemImage.Width = frmMainMDI.MainMDI_Panel1.Width - 325
        PicSystemImage.Visible = True
        PicSystemImage.BackColor = Color.White

        txt_Projekt.Text = CurProject.ProjectName

        ' CurSysBMP is sized like picbox_V1's image and drawn through PrintArea in points.
        CurSysBMP = New Bitmap(picbox_V1.Image.Width, picbox_V1.Image.Height)

        ' Position in BMPCollection matters. PanelButtonClick swaps index 1 between the gable and
        ' mono-pitch area images.
        BMPCollection.Add(LogoBMP)
        BMPCollection.Add(picbox_BereicheSattel.Image)
        BMPCollection.Add(picbox_V0.Image)
        BMPCollection.Add(picbox_V1.Image)
        BMPCollection.Add(picbox_V2.Image)
        BMPCollection.Add(CurSysBMP)

        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point

        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = SoluBMP

    End Sub


    Private Sub dd_SelVM_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles dd_SelVM.SelectedIndexChanged
        ' The index is stored as text through implicit conversion.
        txt_dd_SelVM.Text = dd_SelVM.SelectedIndex
    End Sub

    Private Sub optDachform_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' CheckedChanged fires on both the button being checked and the one being cleared. The
        ' Checked test lets only the newly checked button write its name.
        ' RadioButtonCheckedChanced still runs for both.
        If TypeOf sender Is RadioButton Then
            Dim rBtn As RadioButton = sender
            If rBtn.Checked And txt_optDach.Text <> rBtn.Name Then
                txt_optDach.Text = rBtn.Name
            End If
            RadioButtonCheckedChanced(rBtn)
        End If

    End Sub

    Private Sub dd_Standort_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles dd_Standort.SelectedIndexChanged
        txt_ddOrt.Text = dd_Standort.SelectedIndex
        ' A recalculation happens only when a wind zone with a location list (Tag ≠ 0) is
        ' selected. For zone 0 the pressure stays as typed.
        If Val(get_SelectedRadioButton(grp24).Tag) <> 0 Then
            qWind_schreiben()
        End If
    End Sub

    Private Sub optHuNN_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim rBtn As RadioButton = sender
            If rBtn.Checked And txt_optHNN.Text <> rBtn.Name Then
                txt_optHNN.Text = rBtn.Name
            End If
            RadioButtonCheckedChanced(rBtn)
        End If

    End Sub

    Private Sub optWLZ_Changed(ByVal sender As Object, ByVal e As System.EventArgs)

        If TypeOf sender Is RadioButton Then

            Dim rBtn As RadioButton = sender
            If rBtn.Checked And txt_optWLZ.Text <> rBtn.Name Then
                txt_optWLZ.Text = rBtn.Name
            End If

            ' With Tag 0 the location list is emptied and the pressure becomes a required manual
            ' entry. get_EingabeParameter later detects this case by the empty list.
            If CInt(rBtn.Tag) = 0 Then
                dd_Standort.Items.Clear()
                dd_Standort.Enabled = False
                txt_qWind.Enabled = True
                txt_qWind.MustInput = True
            Else
                dd_Standort.Enabled = True
                txt_qWind.Enabled = False
                txt_qWind.MustInput = False
                ' The list key is the zone's slot text followed by "0". The pressure is recomputed
                ' at once for the newly filled list.
                set_ListContent(dd_Standort, ListeStandortSituation(CInt(rBtn.Tag) - 1) & "0")
                qWind_schreiben()
            End If

            ' Revalidates txt_qWind after its enabled and required state changed, then updates its
            ' error marker and the check state of its group.
            TextBoxesChange(txt_qWind)
            SET_ErrorProvider(txt_qWind, txt_qWind.ErrorNr)
            continueCheck(txt_qWind.GrpIndex)
            RadioButtonCheckedChanced(rBtn)

        End If

    End Sub

    Private Sub qWind_schreiben()

        Dim Hoehe As Double = Val(txt_optHoehe.Text)
        Dim HoeheID As Integer
        ' Height bands: up to 8 gives 1, up to 18 gives 2, anything higher gives 3. For example,
        ' 12 gives band 2. get_EingabeParameter uses the same bands for hID.
        If Hoehe <= 8 Then
            HoeheID = 1
        ElseIf Hoehe <= 18 Then
            HoeheID = 2
        Else
            HoeheID = 3
        End If

        ' The zone comes from the selected tag and the location is the list index plus 1. The
        ' result is formatted with two decimals, which may use a comma depending on culture, and
        ' then passed through KommaInPunkt.
        txt_qWind.Text = AllgemeineRoutinen.AllgemeineRoutinenClass.KommaInPunkt(get_Geschwindigkeitsdruck(CInt(Val(get_SelectedRadioButton(grp24).Tag)), dd_Standort.SelectedIndex + 1, HoeheID).ToString("0.00"))

    End Sub

    Private Sub PanelButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If TypeOf sender Is Button Then
            Dim sButton As Button = sender
            Dim curButton As Button
            ' Only the clicked button gets the selected font. All other buttons in the collection
            ' are reset.
            For id As Integer = 0 To ColOfPanelButtons.Count - 1
                curButton = ColOfPanelButtons(id)
                Dim curB As Boolean
                If curButton.Name = sButton.Name Then
                    curB = True
                Else
                    curB = False
                End If
                set_FontSelectedControl(curButton, curB)
            Next

            ' For example, "btn_P03" gives "03", which converts to 3.
            CurPanelNr = VB.Right(sButton.Name, 2)

            If CurPanelNr = 6 Then
                PicErgebnis.Visible = True
            Else
                PicErgebnis.Visible = False
            End If

            Dim CurPanel As Panel

            ' The panels slide in 60 steps of 7, a total of 420. Panels up to CurPanelNr that are
            ' still down move up. Later panels that are up move down. The Tag flips only on the
            ' last step. For example, clicking P03 from the start moves P02 and P03 to 110 and
            ' 140, while P04–P06 stay at 590 onward.
            For k As Integer = 1 To 60
                For c As Integer = 1 To ColOfPanels.Count
                    If c <= CurPanelNr Then
                        CurPanel = ColOfPanels(c - 1)
                        With CurPanel
                            If Not .Tag = 0 Then
                                .Top = .Top - 7
                                If k = 60 Then
                                    .Tag = 0
                                End If
                            End If
                        End With
                    Else
                        CurPanel = ColOfPanels(c - 1)
                        With CurPanel
                            If .Tag = 0 Then
                                .Top = .Top + 7
                                If k = 60 Then
                                    .Tag = 1
                                End If
                            End If
                        End With
                    End If
                Next
            Next
            ' Panels 5 and 6 both need results. The full calculation over all screws runs only
            ' while CalculationDone is False, so reopening the panel reuses the earlier results.
            If CurPanelNr = 5 Then
                ' Vorberechnung auch für Schaubilder durchführen
                If CalculationDone = False Then
                    Me.Cursor = Cursors.WaitCursor
                    NachweisM01.Eingabe = get_EingabeParameter()
                    Nachweis_M01_ForAllScrews(NachweisM01, CStr(IIf(dd_SelVM.SelectedIndex = 0, "", dd_SelVM.SelectedItem)))
                    CalculationDone = True
                    CheckMainNodes(Tree_VM)
                    Me.Cursor = Cursors.Default
                End If
            ElseIf CurPanelNr = 6 Then

                If CalculationDone = False Then
                    Me.Cursor = Cursors.WaitCursor
                    NachweisM01.Eingabe = get_EingabeParameter()
                    Nachweis_M01_ForAllScrews(NachweisM01, CStr(IIf(dd_SelVM.SelectedIndex = 0, "", dd_SelVM.SelectedItem)))
                    CalculationDone = True
                    CheckMainNodes(Tree_VM)
                    Me.Cursor = Cursors.Default
                End If

                ' With pressure-resistant insulation, variant 0 is always used. Otherwise the
                ' variant is the Tag of the radio button selected in P05.
                If NachweisM01.Eingabe.DaeDruckfest = True Then
                    NachweisM01.VarId = 0
                Else
                    NachweisM01.VarId = Val(get_SelectedRadioButton(P05).Tag)
                End If

                ' The drawing and the results are skipped if Tree_VM has no selected node.
                If Tree_VM.SelectedNode IsNot Nothing Then
                    Dim CurShapeMM4 As Integer = CInt(Tree_VM.SelectedNode.Tag)
                    ' The drawing surface is cleared before the area image for the current roof
                    ' form is chosen and ShowSolutions draws.
                    PrintArea.Clear(Color.White)

                    If opt24.Checked = True Then
                        BMPCollection(1) = picbox_BereicheSattel.Image
                    Else
                        BMPCollection(1) = picbox_BereichePult.Image
                    End If

                    ShowSolutions()
                End If

            End If

            ' The two main-menu items are enabled only while the result panel 6 is open.
            If CurPanelNr < 6 Then
                frmMainMDI.MenuItem_0401.Enabled = False
                frmMainMDI.MenuItem_0402.Enabled = False
            Else
                frmMainMDI.MenuItem_0401.Enabled = True
                frmMainMDI.MenuItem_0402.Enabled = True
            End If

        End If

    End Sub

    Private Function get_EingabeParameter() As StatikEingabeM01

        ' Texts are read first and the snow routine runs second. A manually entered snow value for
        ' zone "0" then overrides whatever the routine stored in sk.
        get_TextEingabeParameter()

        get_ParameterSchnee()

        If NachweisM01.Berechnung.Schnee.Zone = "0" Then
            ' In zone "0", sk is txt_s divided by 10,000,000, while s_0 below uses division by
            ' 1000.
            NachweisM01.Berechnung.Schnee.sk = Val(txt_s.Text) / 10000000
        End If

        ' Starts from the texts get_TextEingabeParameter has just read.
        get_EingabeParameter = NachweisM01.Eingabe
        With get_EingabeParameter

            .hFirst = Val(txt_optHoehe.Text)
            ' Same height bands as qWind_schreiben: up to 8, up to 18, above 18.
            Select Case .hFirst
                Case Is <= 8
                    .hID = 1
                Case Is <= 18
                    .hID = 2
                Case Else
                    .hID = 3
            End Select

            ' The flag is True for altitudes up to and including 1000, and False above that.
            If Val(txt_HueNN.Text) > 1000 Then
                .HuNN1000 = False
            Else
                .HuNN1000 = True
            End If

            .WLZ = Val(get_SelectedRadioButton(grp24).Tag)
            .NorddtTiefebene = IIf(chk_31.Checked, True, False)

            ' An empty location list means zone Tag 0 (see optWLZ_Changed). The typed pressure is
            ' then taken, and no location is recorded. Otherwise qWindDef is 0 and the location
            ' index is 1-based.
            If dd_Standort.Items.Count = 0 Then
                ' WLZ0 ausgewählt
                .StandortID = 0
                .StandortText = ""
                .qWindDef = Val(txt_qWind.Text)
            Else
                .StandortID = dd_Standort.SelectedIndex + 1
                .StandortText = dd_Standort.SelectedItem
                .qWindDef = 0
            End If

            .DN_Grad = Val(txt_DN.Text)
            .e_Sp = Val(txt_eSp.Text)
            ' Inputs are rescaled here: the length is multiplied by 100 and the area by 10,000.
            ' Loads are divided by 1000, insulation and layer values by 10.
            .L_Sp = Val(txt_lSp.Text) * 100
            .L_Gl = 0
            .LFirst = 0
            .LOrtgang = 0
            .A_Dach = Val(txt_A.Text) * 10000
            .SattelDach = opt24.Checked
            .Dachform = IIf(opt24.Checked, opt24.Text, opt25.Text)
            .g = Val(txt_g.Text) / 1000
            .s_0 = Val(txt_s.Text) / 1000
            ' opt41 means non-pressure-resistant insulation. Its stiffness and strength are
            ' zeroed, and the arrangement text comes from a different heading label.
            If opt41.Checked Then
                .DaeDruckfest = False
                .E_Dae = 0
                .Sima10 = 0
                .SrAnordnung = lab_t46head.Text
            Else
                .DaeDruckfest = True
                .E_Dae = Val(txt_E_Dae.Text) / 10
                .Sima10 = Val(txt_Sig10.Text) / 10
                .SrAnordnung = lab_t47head.Text
            End If

            .d_Dae = Val(txt_d_Dae.Text) / 10
            .tUK1 = Val(txt_t1UK.Text) / 10

            .EinSchraubWinkel_GRAD = Val(txt_AlfaSr.Text)

            Dim zahlNrSp As String
            ' For the softwood option, cross-section and material index 5 come from the text
            ' boxes. For the OSB option, the width is fixed at 20 and the height is the selected
            ' button's Tag divided by 10, with material index 136.
            If opt_Mat1GL.Checked Then
                .MatGLisNH = True
                .MatName = opt_Mat1GL.Text
                zahlNrSp = get_SelectedRadioButton(P_GL_NH).Tag
                .bGL = Val(txt_hGL.Text) / 10
                .hGL = Val(txt_bGL.Text) / 10
                .MatIndexGL = 5
            Else
                .MatGLisNH = False
                .MatName = opt_Mat2GL.Text
                zahlNrSp = get_SelectedRadioButton(P_GL_OSB).Tag
                .bGL = 20
                .hGL = Val(zahlNrSp) / 10
                .MatIndexGL = 136
            End If
            .MatIndexSp = 5
        End With

    End Function

    Private Sub get_TextEingabeParameter()

        NachweisM01.Eingabe.txt1 = txt_Projekt.Text
        NachweisM01.Eingabe.txt2 = txt_Auftrag.Text
        NachweisM01.Eingabe.txt3 = txt_Strasse.Text

        NachweisM01.Eingabe.txt4 = txt_Ort.Text
        NachweisM01.Eingabe.txt5 = txt_Tel.Text
        NachweisM01.Eingabe.txt6 = txt_Fax.Text
        NachweisM01.Eingabe.txt7 = txt_Mail.Text
        NachweisM01.Eingabe.EindeckungText = txt_gText.Text
        NachweisM01.Eingabe.NameDae = txt_DaeName.Text

    End Sub

    Private Sub get_ParameterSchnee()

        ' Roof pitch, altitude and the zone Tag are copied into the snow structure. The snow-load
        ' routine then fills in its results in place, with no snow-guard assumed.
        NachweisM01.Berechnung.Schnee.DF_1.ALFA_Grad = Val(txt_DN.Text)
        NachweisM01.Berechnung.Schnee.DF_1.Schneefanggitter = False
        NachweisM01.Berechnung.Schnee.A = Val(txt_HueNN.Text)
        NachweisM01.Berechnung.Schnee.Zone = get_SelectedRadioButton(grp32).Tag
        get_Schneelast_DIN1055T5_2005(NachweisM01.Berechnung.Schnee)

    End Sub

End Class
