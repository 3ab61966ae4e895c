' Drives an input form for a structural check: the Load handler wires radio-button groups, sets
' their defaults, stacks six slide-in panels and prepares the bitmaps used for output drawing.
' PanelButtonClick slides the panels to the chosen step. Opening step 5 or 6 runs the calculation
' once, until CalculationDone is cleared, by passing EingabeParameter to
' Nachweis_M01_ForAllScrews. EingabeParameter first calls get_TextEingabeParameter and
' get_ParameterSchnee, then converts the textbox and radio values into NachweisM01.Eingabe. The
' radio handlers keep the hidden txt_opt* boxes holding the name of the checked button in each
' group, and they switch dependent fields on and off.
Imports TXTextControl

Partial Public Class frm_Modul01_SOLLAVO

    Private Sub frm_Modul01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Default screw angle, which EingabeParameter later reads as EinSchraubWinkel_GRAD.
        txt_AlfaSr.Text = 60
        ' The OSB and P7 panels are moved onto the NH panel's position, so the three panels
        ' overlay one another in the same spot.
        P_GL_OSB.Left = P_GL_NH.Left
        P_GL_OSB.Top = P_GL_NH.Top
        P_GL_P7.Left = P_GL_NH.Left
        P_GL_P7.Top = P_GL_NH.Top
        lab_t61head.Visible = False
        txt_Pakete.Visible = False
        PicErgebnis.Visible = False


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
        End Select

        ' The opt51 choices are only usable when optimising; without it, A is forced. With it, the
        ' tree is shortened so it ends just above opt51A.
        opt51A.Enabled = NachweisM01.Optimieren
        opt51B.Enabled = NachweisM01.Optimieren
        opt51C.Enabled = NachweisM01.Optimieren
        If NachweisM01.Optimieren = False Then opt51A.Checked = True
        If NachweisM01.Optimieren Then Tree_VM.Height = opt51A.Top - Tree_VM.Top

        '### Hintergrundfarbe einstellen
        BackColor = GlobalBackroundColor
        '### Ende

        AddHandler btn_21.Click, AddressOf btnDiBT_Click
        ' Both buttons share btnDiBT_Click.
        AddHandler btn_31.Click, AddressOf btnDiBT_Click

        '### Setzen der Optionsbuttons
        '### Optionsbutton 22 (Dachform)

        For Each Ctrl As Control In grp22.Controls
            If TypeOf Ctrl Is RadioButton Then
                Dim RBTN As RadioButton = Ctrl
                AddHandler RBTN.CheckedChanged, AddressOf optDachform_Changed
            End If
        Next
        ' Handlers are attached before the default is checked. If the default was not already
        ' checked in the designer, the same handler path runs for it, as a user click would.
        opt24.Checked = True
        txt_optDach.Text = "opt24"

        For Each Ctrl As Control In grp23.Controls
            If TypeOf Ctrl Is RadioButton Then
                Dim RBTN As RadioButton = Ctrl
                AddHandler RBTN.CheckedChanged, AddressOf optHuNN_Changed
            End If
        Next
        opt26.Checked = True
        txt_optHNN.Text = "opt26"

        '### Einlesen Ortliste für alle Standorte
        ListeStandortSituation(0) = get_ItemListForComboBox("01cbox-0")
        ListeStandortSituation(1) = get_ItemListForComboBox("01cbox-1")
        ListeStandortSituation(2) = get_ItemListForComboBox("01cbox-2")
        ListeStandortSituation(3) = get_ItemListForComboBox("01cbox-3")

        '### Optionsbutton 24 (Windlastzone)
        For Each Ctrl As Control In grp24.Controls
            If TypeOf Ctrl Is RadioButton Then
                Dim RBTN As RadioButton = Ctrl
                AddHandler RBTN.CheckedChanged, AddressOf optWLZ_Changed
            End If
        Next

        opt_WLZ1.Checked = True
        txt_optWLZ.Text = "opt_WLZ1"

        '### Optionsbutton 31 (Eigenlast)
        For Each Ctrl As Control In grp31.Controls
            If TypeOf Ctrl Is RadioButton Then
                Dim RBTN As RadioButton = Ctrl
                AddHandler RBTN.CheckedChanged, AddressOf optEigenlast_Changed
            End If
        Next
        opt_g1.Checked = True
        txt_optg.Text = "opt_g1"

        '### Optionsbutton 32 (Schneelast)
        For Each Ctrl As Control In grp32.Controls
            If TypeOf Ctrl Is RadioButton Then
                Dim RBTN As RadioButton = Ctrl
                AddHandler RBTN.CheckedChanged, AddressOf optSchneelast_Changed
            End If
        Next
        opt_s1.Checked = True
        txt_opts.Text = "opt_s1"

        '### Optionsbutton 41 (OK-Ausbildung)
        For Each Ctrl As Control In grp41.Controls
            If TypeOf Ctrl Is RadioButton Then
                Dim RBTN As RadioButton = Ctrl
                AddHandler RBTN.CheckedChanged, AddressOf optDaemmstoff_Changed
            End If
        Next

        opt41.Checked = True
        txt_opt4.Text = "opt41"

        '### Optionsbutton P_GL_NH (GL-Wahl -> 1. Material: NH)
        For Each Ctrl As Control In P_GL_NH.Controls
            If TypeOf Ctrl Is RadioButton Then
                Dim RBTN As RadioButton = Ctrl
                AddHandler RBTN.CheckedChanged, AddressOf optGL1_Changed
            End If
        Next
        ' The three GL panels each keep their own default, so switching material in grp43 finds a
        ' valid selection in the panel it shows.
        opt_GL11.Checked = True
        txt_optGL1.Text = "opt_GL11"

        '### Optionsbutton P_GL_OSB (GL-Wahl -> 2. Material: OSB)
        For Each Ctrl As Control In P_GL_OSB.Controls
            If TypeOf Ctrl Is RadioButton Then
                Dim RBTN As RadioButton = Ctrl
                AddHandler RBTN.CheckedChanged, AddressOf optGL2_Changed
            End If
        Next
        opt_GL21.Checked = True
        txt_optGL2.Text = "opt_GL21"


        '### Optionsbutton P_GL_P7 (GL-Wahl -> 3. Material: Leichtspanplatte)
        For Each Ctrl As Control In P_GL_P7.Controls
            If TypeOf Ctrl Is RadioButton Then
                Dim RBTN As RadioButton = Ctrl
                AddHandler RBTN.CheckedChanged, AddressOf optGL3_Changed
            End If
        Next
        opt_GL31.Checked = True
        txt_optGL3.Text = "opt_GL31"

        '### Optionsbutton grp43 (Materialauswahl der Gurtbleche)
        For Each Ctrl As Control In grp43.Controls
            If TypeOf Ctrl Is RadioButton Then
                Dim RBTN As RadioButton = Ctrl
                AddHandler RBTN.CheckedChanged, AddressOf optMatGL_Changed
            End If
        Next
        opt_Mat1GL.Checked = True
        txt_optGLMat.Text = "opt_Mat1GL"


        '### Deklaration der lokalen Handler für alle Textboxen, Optionsbuttons, Comboboxen
        '### für PgUp/PgDown-Steuerung in Abhängigkeit von Click, 
        '### Button_Click (ReadOnlyChecked) und IsValid (VisibleChecked)
        For Each Ctrl As Control In Me.Controls
            DEFINE_LokalHandler(Ctrl)
        Next

        '### Initialisierung VM-Tree
        VM_TreeInitialisieren(Tree_VM, "")

        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)
        ColOfPanels.Add(P06)

        ' Tag 0 marks a panel in its raised position and Tag 1 a lowered one. Panel 0 starts
        ' raised at Top 5, and the others start 245 lower: index 1 at 275, index 5 at 375. The 245
        ' matches the 49 steps of 5 pixels in PanelButtonClick.
        For I As Integer = 0 To ColOfPanels.Count - 1
            Dim CurPanel As Panel = ColOfPanels(I)
            With CurPanel
                If I = 0 Then
                    .Top = 5 + 25 * I
                    .Tag = 0
                Else
                    .Top = 5 + 25 * I + 245
                    .Tag = 1
                End If
                .Left = 5
            End With
        Next

        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)
        ColOfPanelButtons.Add(btn_P06)

        ' Each step button uses the tree's image list at index 0, and all buttons go through
        ' PanelButtonClick.
        For I As Integer = 0 To ColOfPanelButtons.Count - 1
            Dim CurBTN As Button = ColOfPanelButtons(I)
            AddHandler CurBTN.Click, AddressOf PanelButtonClick
            CurBTN.ImageList = frmMainMDI.imgList_TreeViewVM
            CurBTN.ImageIndex = 0
        Next

        PicSystemImage.Left = 5
        PicSystemImage.Top = 405

        PicSystemImage.Visible = False

        txt_Projekt.Text = CurProject.ProjectName

        ' Requires picbox_V1.Image to be set, since its size defines the drawing bitmap.
        CurSysBMP = New Bitmap(picbox_V1.Image.Width, picbox_V1.Image.Height)
        ' Order matters: PanelButtonClick replaces index 1 with the roof-area image, and index 5
        ' is CurSysBMP, which PrintArea draws into in points.
        BMPCollection.Add(LogoBMP)
        BMPCollection.Add(picbox_BereicheSattel.Image)
        BMPCollection.Add(picbox_V0.Image)
        BMPCollection.Add(picbox_V1.Image)
        BMPCollection.Add(picbox_V2.Image)
        BMPCollection.Add(CurSysBMP)

        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point

        ' SoluBMP matches PicErgebnis's client area and becomes its image, so results drawn into
        ' it appear in the result box.
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)

        PicErgebnis.Image = SoluBMP

    End Sub

    ''' <summary>
    ''' Accordion behaviour plus the calculation trigger: highlights the clicked button, slides
    ''' panels, computes on steps 5 and 6, and enables the two main-menu items only on step 6.
    ''' </summary>
    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)

        If TypeOf sender Is Button Then

            Dim CurBTN As Button = sender
            For I As Integer = 0 To ColOfPanelButtons.Count - 1
                Dim Chk As Boolean
                Dim BTN As Button = ColOfPanelButtons(I)
                ' Only the clicked button gets the selected font; all others are reset.
                If BTN.Name = CurBTN.Name Then Chk = True Else Chk = False
                set_FontSelectedControl(BTN, Chk)
            Next

            ' The last two characters of the button name, e.g. "03" from btn_P03, are converted
            ' implicitly to the step number 3. This relies on each button name ending in two
            ' digits.
            CurPanelNr = Strings.Right(CurBTN.Name, 2)

            ' The result label, package box and result picture show only on step 6.
            If CurPanelNr = 6 Then
                lab_t61head.Visible = True
                txt_Pakete.Visible = True
                PicErgebnis.Visible = True
            Else
                lab_t61head.Visible = False
                txt_Pakete.Visible = False
                PicErgebnis.Visible = False
            End If

            ' 49 steps of 5 pixels move each panel exactly 245. Panels up to the chosen number
            ' rise if lowered, and the rest drop if raised. For step 3, P01 to P03 end at 5, 30
            ' and 55, while P04 to P06 stay at 325, 350 and 375. Tag is flipped only on the last
            ' step, so the Tag test stays true for all 49 moves.
            For I As Integer = 1 To 49
                For J As Integer = 1 To ColOfPanels.Count
                    If J <= CurPanelNr Then
                        Dim CurPanel As Panel = ColOfPanels(J - 1)
                        If Not CurPanel.Tag = 0 Then
                            CurPanel.Top = CurPanel.Top - 5
                            If I = 49 Then
                                CurPanel.Tag = 0
                            End If
                        End If
                    Else
                        Dim CurPanel As Panel = ColOfPanels(J - 1)
                        If CurPanel.Tag = 0 Then
                            CurPanel.Top = CurPanel.Top + 5
                            If I = 49 Then
                                CurPanel.Tag = 1
                            End If
                        End If
                    End If
                Next

            Next

            ' CalculationDone makes repeated visits reuse the previous result. The flag must be
            ' set after the run, and the tree nodes are refreshed from it.
            If CurPanelNr = 5 Then
                If Not CalculationDone Then
                    Me.Cursor = Cursors.WaitCursor
                    '.####### Einlesen der Eingabeparameter in Form NachweisM01.Eingabe
                    NachweisM01.Eingabe = EingabeParameter
                    '###### Berechnung des/der Nachweise
                    Nachweis_M01_ForAllScrews(NachweisM01, "")
                    CalculationDone = True
                    CheckMainNodes(Tree_VM)
                    Me.Cursor = Cursors.Default
                End If

            ElseIf CurPanelNr = 6 Then

                ' Step 6 can be opened directly, so it runs the same one-time calculation before
                ' showing results.
                If Not CalculationDone Then
                    Me.Cursor = Cursors.WaitCursor
                    '.####### Einlesen der Eingabeparameter in Form NachweisM01.Eingabe
                    NachweisM01.Eingabe = EingabeParameter
                    '###### Berechnung der Nachweise
                    Nachweis_M01_ForAllScrews(NachweisM01, "")
                    CalculationDone = True
                    CheckMainNodes(Tree_VM)
                    Me.Cursor = Cursors.Default
                End If
                '.####### Druckfestes System
                If NachweisM01.Eingabe.DaeDruckfest Then
                    NachweisM01.VarId = 0
                Else
                    '.####### Variable Nachweise
                    NachweisM01.VarId = Val(get_SelectedRadioButton(P05).Tag)
                End If

                ' Without a selected node in Tree_VM the drawing and the results are skipped.
                If Tree_VM.SelectedNode IsNot Nothing Then
                    Dim RightNodeId As Integer = Tree_VM.SelectedNode.Tag

                    '################################
                    ' Erzeugen der aktualisierten Grafik des Knotens
                    PrintArea.Clear(Color.White)
                    ' Slot 1 of BMPCollection gets the saddle- or mono-pitch area image to match
                    ' the roof form, before ShowSolutions draws.
                    If opt24.Checked Then
                        BMPCollection(1) = picbox_BereicheSattel.Image
                    Else
                        BMPCollection(1) = picbox_BereichePult.Image
                    End If

                    ShowSolutions()
                End If

            End If

            ' The two menu items are enabled only while step 6 is open.
            If CurPanelNr < 6 Then
                frmMainMDI.MenuItem_0401.Enabled = False
                frmMainMDI.MenuItem_0402.Enabled = False
            Else
                frmMainMDI.MenuItem_0401.Enabled = True
                frmMainMDI.MenuItem_0402.Enabled = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds the calculation input. Header texts and snow load are written into NachweisM01 first,
    ''' then the field values are read and unit-scaled. The Eingabe it returns is assigned back to
    ''' NachweisM01.Eingabe by the caller.
    ''' </summary>
    Private ReadOnly Property EingabeParameter() As Mod_StatikM01_Berechnung.StatikEingabeM01
        Get
            '### Holen der Globalen Parameter
            get_TextEingabeParameter()
            ' Must run before the next line, which reads Schnee.Zone set here and may override sk
            ' computed here.
            get_ParameterSchnee()

            '### Initialisierung der lokalen Variablen für Eingabe
            If NachweisM01.Berechnung.Schnee.Zone = "0" Then NachweisM01.Berechnung.Schnee.sk = Val(txt_s.Text) / 10000000
            Dim Eingabe As Mod_StatikM01_Berechnung.StatikEingabeM01 = NachweisM01.Eingabe
            Eingabe.hFirst = Val(txt_optHoehe.Text)

            Dim MatIndexGL As String
            Dim h As Single = Eingabe.hFirst

            ' Height class by ridge height: up to 8 gives 1, up to 18 gives 2, above gives 3. For
            ' example, 10 gives 2 and 18.5 gives 3.
            If h <= 8 Then
                Eingabe.hID = 1
            ElseIf h <= 18 Then
                Eingabe.hID = 2
            Else
                Eingabe.hID = 3
            End If

            ' True for altitudes up to and including 1000.
            If Val(txt_HueNN.Text) > 1000 Then Eingabe.HuNN1000 = False Else Eingabe.HuNN1000 = True
            Eingabe.WLZ = Val(get_SelectedRadioButton(grp24).Tag)

            ' A custom wind pressure is taken only for the WLZ0 option; every zone from the list
            ' sends 0.
            If opt_WLZ0.Checked Then
                Eingabe.qWindDef = Val(txt_qWind.Text)
            Else
                Eingabe.qWindDef = 0
            End If

            Eingabe.NorddtTiefebene = IIf(chk_31.Checked, True, False)

            ' StandortID is 1-based. An empty list gives 0, and a filled list with no selection
            ' gives SelectedIndex −1 + 1 = 0.
            If dd_Standort.Items.Count = 0 Then
                Eingabe.StandortID = 0
                Eingabe.StandortText = ""
            Else
                Eingabe.StandortID = dd_Standort.SelectedIndex + 1
                Eingabe.StandortText = dd_Standort.SelectedItem
            End If

            Eingabe.DN_Grad = Val(txt_DN.Text)
            Eingabe.e_Sp = Val(txt_eSp.Text)
            ' Scaling of entered values: lengths ×100, area ×10000 (txt_A "12" gives 120000),
            ' loads /1000, and the insulation and substructure values /10.
            Eingabe.L_Sp = Val(txt_lSp.Text) * 100
            Eingabe.L_Gl = Val(txt_lGL.Text) * 100
            Eingabe.LFirst = 0
            Eingabe.LOrtgang = 0

            Eingabe.A_Dach = Val(txt_A.Text) * 10000

            ' opt24 is the saddle roof; the caption of the checked roof button becomes the text.
            Eingabe.SattelDach = opt24.Checked
            Eingabe.Dachform = IIf(opt24.Checked, opt24.Text, opt25.Text)


            Eingabe.g = Val(txt_g.Text) / 1000
            Eingabe.s_0 = Val(txt_s.Text) / 1000

            ' opt41 means non-pressure-resistant insulation, so its modulus and stress are zero.
            ' Each case takes its arrangement text from a different label.
            If opt41.Checked Then
                Eingabe.DaeDruckfest = False
                Eingabe.E_Dae = 0
                Eingabe.Sima10 = 0
                Eingabe.SrAnordnung = lab_t46head.Text
            Else
                Eingabe.DaeDruckfest = True
                Eingabe.E_Dae = Val(txt_E_Dae.Text) / 10
                Eingabe.Sima10 = Val(txt_Sig10.Text) / 10
                Eingabe.SrAnordnung = lab_t47head.Text
            End If

            Eingabe.d_Dae = Val(txt_d_Dae.Text) / 10
            Eingabe.tUK1 = Val(txt_t1UK.Text) / 10
            Eingabe.EinSchraubWinkel_GRAD = Val(txt_AlfaSr.Text)


            '##############################################################
            ' Materialauswahl der Gurtbleche aus der Datenbank oder 
            ' Auswahl der Gurtbleche NH
            If opt_Mat1GL.Checked Then
                Eingabe.MatGLisNH = True
                Eingabe.MatName = opt_Mat1GL.Text
                MatIndexGL = get_SelectedRadioButton(P_GL_NH).Tag
                Eingabe.bGL = Val(txt_bGL.Text)
                Eingabe.hGL = Val(txt_hGL.Text)
                Eingabe.MatIndexGL = 5
            ElseIf opt_Mat2GL.Checked Then
                Eingabe.MatGLisNH = False
                Eingabe.MatName = opt_Mat2GL.Text
                MatIndexGL = get_SelectedRadioButton(P_GL_OSB).Tag
                Eingabe.bGL = 20
                Eingabe.hGL = Val(MatIndexGL) / 10
                Eingabe.MatIndexGL = 136
            Else
                Eingabe.MatGLisNH = False
                Eingabe.MatName = opt_Mat3GL.Text
                MatIndexGL = get_SelectedRadioButton(P_GL_P7).Tag
                Eingabe.bGL = 20
                Eingabe.hGL = Val(MatIndexGL) / 10
                Eingabe.MatIndexGL = 190
            End If
            '##############################################################

            Eingabe.MatIndexSp = 5

            Return Eingabe
        End Get
    End Property

    ''' <summary>
    ''' Copies the project and address header texts, the covering text and the insulation name into
    ''' the calculation input for output.
    ''' </summary>
    Private Sub get_TextEingabeParameter()
        With NachweisM01
            .Eingabe.txt1 = txt_Projekt.Text
            .Eingabe.txt2 = txt_Auftrag.Text
            .Eingabe.txt3 = txt_Strasse.Text
            .Eingabe.txt4 = txt_Ort.Text
            .Eingabe.txt5 = txt_Tel.Text
            .Eingabe.txt6 = txt_Fax.Text
            .Eingabe.txt7 = txt_Mail.Text
            .Eingabe.txt22 = txt_Auftrag2.Text
            .Eingabe.txt23 = txt_Strasse2.Text
            .Eingabe.txt24 = txt_Ort2.Text
            .Eingabe.txt25 = txt_Tel2.Text
            .Eingabe.txt26 = txt_Fax2.Text
            .Eingabe.txt27 = txt_Mail2.Text
            .Eingabe.EindeckungText = txt_gText.Text
            .Eingabe.NameDae = txt_DaeName.Text
        End With
    End Sub

    ''' <summary>
    ''' Sets pitch, altitude and zone first, because get_Schneelast_DIN1055T5_2005 computes the snow
    ''' values from those fields of the same Schnee object.
    ''' </summary>
    Private Sub get_ParameterSchnee()
        NachweisM01.Berechnung.Schnee.DF_1.ALFA_Grad = Val(txt_DN.Text)
        NachweisM01.Berechnung.Schnee.DF_1.Schneefanggitter = False
        NachweisM01.Berechnung.Schnee.A = Val(txt_HueNN.Text)

        NachweisM01.Berechnung.Schnee.Zone = get_SelectedRadioButton(grp32).Tag

        '### Berechnung Schneelast mit DIN 1055-T5 / 2005
        get_Schneelast_DIN1055T5_2005(NachweisM01.Berechnung.Schnee)

    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button gaining and the one losing the check. Only the checked
    ''' one writes its name, while both are passed to RadioButtonCheckedChanced.
    ''' </summary>
    Private Sub optDachform_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim RBTN As RadioButton = sender
            If RBTN.Checked And Not txt_optDach.Text = RBTN.Name Then
                txt_optDach.Text = RBTN.Name
            End If
            RadioButtonCheckedChanced(RBTN)
        End If
    End Sub

    ''' <summary>
    ''' Stores the index in txt_ddOrt. The wind pressure is rewritten unless a custom value is in
    ''' use.
    ''' </summary>
    Private Sub dd_Standort_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles dd_Standort.SelectedIndexChanged
        txt_ddOrt.Text = dd_Standort.SelectedIndex
        If Not opt_WLZ0.Checked Then Staudruck_Schreiben()
    End Sub


    Private Sub optHuNN_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim RBTN As RadioButton = sender
            If RBTN.Checked And Not txt_optHNN.Text = RBTN.Name Then
                txt_optHNN.Text = RBTN.Name
            End If
            RadioButtonCheckedChanced(RBTN)
        End If
    End Sub
    ''' <summary>
    ''' Tag 0 switches to a user-entered wind pressure: the location list is cleared and disabled,
    ''' and txt_qWind becomes mandatory. Tags 1 to 4 fill the list from ListeStandortSituation(0 to
    ''' 3) and clear the manual value.
    ''' </summary>
    Private Sub optWLZ_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim RBTN As RadioButton = sender
            If RBTN.Checked And Not txt_optWLZ.Text = RBTN.Name Then
                txt_optWLZ.Text = RBTN.Name
            End If
            If CInt(RBTN.Tag) = 0 Then
                dd_Standort.Items.Clear()
                dd_Standort.Enabled = False
                txt_qWind.Enabled = True
                txt_qWind.MustInput = True
            Else
                dd_Standort.Enabled = True
                txt_qWind.Enabled = False
                txt_qWind.Text = ""
                txt_qWind.MustInput = False
                set_ListContent(dd_Standort, ListeStandortSituation(CInt(RBTN.Tag) - 1) & "0")
            End If

            If Not opt_WLZ0.Checked Then
                Staudruck_Schreiben()
            End If

            ' Re-validates txt_qWind after its MustInput flag changes, so its error marker matches
            ' the new state.
            TextBoxesChange(txt_qWind)
            SET_ErrorProvider(txt_qWind, txt_qWind.ErrorNr)

            RadioButtonCheckedChanced(RBTN)
        End If
    End Sub

    ''' <summary>
    ''' opt_g4 is the custom load: the text and value fields are emptied and enabled. For the other
    ''' buttons, the description starts at character 17 of the caption (1-based Mid) and the load
    ''' value comes from the Tag, with both fields locked.
    ''' </summary>
    Private Sub optEigenlast_Changed(ByVal sender As Object, ByVal e As System.EventArgs)

        If TypeOf sender Is RadioButton Then
            Dim RBTN As RadioButton = sender
            If RBTN.Checked And Not txt_optg.Text = RBTN.Name Then
                txt_optg.Text = RBTN.Name
            End If
            '### Abfrage der eigenen Lastannahme  IDX = 4
            Dim TD As String
            Dim G_VAL As String
            Dim OnOff As Boolean
            If RBTN.Name = "opt_g4" Then
                TD = ""
                G_VAL = ""
                OnOff = True
            Else
                TD = RBTN.Text
                TD = Mid(TD, 17)
                G_VAL = RBTN.Tag
                OnOff = False
            End If
            txt_gText.Text = TD
            txt_gText.Enabled = OnOff
            txt_g.Text = G_VAL
            txt_g.Enabled = OnOff

            RadioButtonCheckedChanced(RBTN)

        End If

    End Sub


End Class
