' Collects the inputs for one connection check and hands them to the calculation and drawing
' routines. Each radio-button group writes the name of its checked button into a companion text
' box, and get_EingabeParameter later reads those names and the other controls into a Statik_M03.
' Five side buttons switch between stacked panels. Opening panel 4 or 5 runs
' Nachweis_M03_ForAllScrews once while CalculationDone is False, and panel 5 also draws the
' selected member. Load must run first, because it creates the PrintArea, CurSysBMP and panel
' lists that PanelButtonClick relies on.
Imports TXTextControl

Partial Public Class frm_Modul03
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each group gets its handler before its default button is checked, so setting Checked already
    ''' runs the handler. The companion text box is then set explicitly as well, because no event
    ''' fires if the designer had already checked that button.
    ''' </summary>
    Private Sub frm_Modul03_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim r As RadioButton
        Dim i, j As Integer
        Dim Curcontrol As Control
        Dim CurPanel As Panel
        Dim CurRadioBtoon As RadioButton


        Select Case FIRM
            Case "SOLLAVO"
            Case "TORDETRO"
        End Select


        Me.BackColor = GlobalBackroundColor


        ' All buttons of a group share one handler, which tells them apart by the sender.
        For Each Curcontrol In Me.grp_NKL.Controls
            If TypeOf Curcontrol Is RadioButton Then
                r = Curcontrol
                AddHandler r.CheckedChanged, AddressOf optNKL_Changed
            End If
        Next Curcontrol
        Me.opt_NKL1.Checked = True
        Me.txt_NKL.Text = "opt_NKL1"

        For Each Curcontrol In Me.grp_LED.Controls
            If TypeOf Curcontrol Is RadioButton Then
                r = Curcontrol
                AddHandler r.CheckedChanged, AddressOf optLED_Changed
            End If
        Next Curcontrol
        Me.opt_LED1.Checked = True
        Me.txt_LED.Text = "opt_LED1"


        ' The handlers are attached before the lists are filled, so any selection made while
        ' filling already goes through them. The two lists are filled under different keys.
        AddHandler Me.dd_MatBauteil1.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler Me.dd_MatBauteil2.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler Me.dd_FKLBauteil1.SelectedIndexChanged, AddressOf FKLBauteil_Selected
        AddHandler Me.dd_FKLBauteil2.SelectedIndexChanged, AddressOf FKLBauteil_Selected

        ListeMaterialItialisieren(Me.dd_MatBauteil1, "Modul03-1")
        ListeMaterialItialisieren(Me.dd_MatBauteil2, "Modul03-2")

        For Each Curcontrol In Me.grp11.Controls
            If TypeOf Curcontrol Is RadioButton Then
                r = Curcontrol
                AddHandler r.CheckedChanged, AddressOf optSchnittigkeit_CheckedChanged
            End If
        Next Curcontrol
        Me.opt11A.Checked = True
        Me.txt_Schnittigkeit.Text = "opt11A"

        For Each Curcontrol In Me.grp14.Controls
            If TypeOf Curcontrol Is RadioButton Then
                r = Curcontrol
                AddHandler r.CheckedChanged, AddressOf optScherfugen_CheckedChanged
            End If
        Next Curcontrol
        Me.opt12A.Checked = True
        Me.txt_Scherfugen.Text = "opt12A"

        For Each Curcontrol In Me.grp12.Controls
            If TypeOf Curcontrol Is RadioButton Then
                r = Curcontrol
                AddHandler r.CheckedChanged, AddressOf optSchichtfolge_CheckedChanged
            End If
        Next Curcontrol
        Me.opt13.Checked = True
        Me.txt_Schichtfolge.Text = "opt13"

        For Each Curcontrol In Me.grp13.Controls
            If TypeOf Curcontrol Is RadioButton Then
                r = Curcontrol
                AddHandler r.CheckedChanged, AddressOf optVorgebohrt_CheckedChanged
            End If
        Next Curcontrol
        Me.opt16A.Checked = True
        Me.txt_Vorgebohrt.Text = "opt16A"

        For Each Curcontrol In Me.grp23.Controls
            If TypeOf Curcontrol Is RadioButton Then
                r = Curcontrol
                AddHandler r.CheckedChanged, AddressOf optStahlguete_CheckedChanged
            End If
        Next Curcontrol
        Me.opt21.Checked = True
        Me.txt_Stahlguete.Text = "opt21"

        ' The steel group is hidden and moved onto grp21's position, so whenever it is made
        ' visible it takes that slot.
        With Me.grp23
            .Visible = False
            .Location = Me.grp21.Location
        End With

        ' DEFINE_LokalHandler recurses into child controls, so text boxes nested inside groups and
        ' panels are reached from the top-level collection.
        For Each Curcontrol In Controls
            DEFINE_LokalHandler(Curcontrol)
        Next Curcontrol

        VM_TreeInitialisieren(Me.Tree_VM, "")


        ' Top is computed from the client height so that the 270-pixel panel ends at the client's
        ' bottom edge. For example, a client height of 700 gives Top 430 and a bottom edge at 700.
        With MainPanelM03
            .Left = 0
            .Top = Me.ClientSize.Height - 270
        End With
        MainPanelM03.Height = 270
        MainPanelM03.Width = 765

        ' The order matters: PanelButtonClick maps a button's two-digit name suffix to index
        ' suffix minus one, so btn_P03 shows P03.
        ColOfPanels.Add(Me.P01)
        ColOfPanels.Add(Me.P02)
        ColOfPanels.Add(Me.P03)
        ColOfPanels.Add(Me.P04)
        ColOfPanels.Add(Me.P05)

        ' All panels are stacked at the same spot right of the 125-pixel button column, and only
        ' one is shown at a time.
        For j = 0 To ColOfPanels.Count - 1
            CurPanel = ColOfPanels.Item(j)
            With CurPanel
                .Top = 0
                .Left = 125
                .Visible = False
            End With
        Next j


        ColOfPanelButtons.Add(Me.btn_P01)
        ColOfPanelButtons.Add(Me.btn_P02)
        ColOfPanelButtons.Add(Me.btn_P03)
        ColOfPanelButtons.Add(Me.btn_P04)
        ColOfPanelButtons.Add(Me.btn_P05)

        ' Buttons are stacked 45 pixels apart (i=4 gives Top 180). Tag holds the idle image index,
        ' and the highlighted image is Tag minus one. "NONE" leaves the image unset.
        For i = 0 To ColOfPanelButtons.Count - 1
            CurRadioBtoon = ColOfPanelButtons.Item(i)

            With CurRadioBtoon
                AddHandler .Click, AddressOf PanelButtonClick
                AddHandler .MouseMove, AddressOf btn_MouseMove
                AddHandler .MouseLeave, AddressOf btn_MouseLeave
                .ImageList = frmMainMDI.imgList_ButtonsMELLENIA
                If Not .Tag = "NONE" Then
                    .ImageIndex = Val(.Tag)
                End If
                .Top = i * 45
                .Left = 0
            End With
        Next i
        ' Clicking the first panel marks it active and disables the two menu items. Panel 1
        ' neither calculates nor draws, so PrintArea is not needed yet.
        btn_P01.PerformClick()


        ' The picture fills the client area above the bottom panel, with the same 270-pixel
        ' offset.
        With PicSystemImage
            .Left = 0
            .Width = Me.ClientSize.Width
            .Top = 0
            .Height = Me.ClientSize.Height - 270
        End With


        ' Item 0 of BMPCollection is the drawing bitmap and item 1 is the static image. PrintArea
        ' draws into CurSysBMP in points (1/72 inch) rather than pixels.
        CurSysBMP = New Bitmap(PicSystemImage.Width, PicSystemImage.Height)
        BMPCollection.Clear()
        BMPCollection.Add(CurSysBMP)
        BMPCollection.Add(pic_M03_1.Image)
        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point

        ' The result bitmap matches PicErgebnis's client area so drawn results are not scaled.
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = SoluBMP

        PicSystemImage.Invalidate()

    End Sub
    ''' <summary>
    ''' Highlights the clicked button, shows its panel, and on panels 4 and 5 makes sure a
    ''' calculation result exists.
    ''' </summary>
    Private Sub PanelButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CurRadioButton As RadioButton
        Dim CurPanel As Panel
        Dim LP As Integer
        If TypeOf sender Is RadioButton Then
            CurRadioButton = sender
            If Not IsNothing(CheckedButton) Then
                CheckedButton.BackColor = System.Drawing.SystemColors.Control
                CheckedButton.ForeColor = System.Drawing.SystemColors.ControlText
                ' The previous button goes back to its idle image. With Tag "7", an active index
                ' of 6 returns to 7.
                If CheckedButton.ImageIndex <= Val(CheckedButton.Tag) Then
                    CheckedButton.ImageIndex = Val(CheckedButton.Tag)
                End If

            End If
            With CurRadioButton
                .BackColor = ActivatedButtonColor
                .ForeColor = Color.White
                ' Clicking the active button again works, because it was just reset to Tag and now
                ' drops back to Tag minus one.
                If .ImageIndex = Val(.Tag) Then
                    .ImageIndex = Val(.Tag) - 1
                End If
                CheckedButton = CurRadioButton
            End With
            ' The panel number comes from the last two characters of the name, so "btn_P04" gives
            ' 4. Button names must end in two digits that match the ColOfPanels order.
            CurPanelNr = Strings.Right(CurRadioButton.Name, 2)
            CurPanel = ColOfPanels.Item(CurPanelNr - 1)
            CurPanel.Visible = True
            For LP = 0 To (ColOfPanels.Count - 1)
                If Not LP = (CurPanelNr - 1) Then
                    CType(ColOfPanels.Item(LP), Panel).Visible = False
                End If
            Next LP

            ' The calculation runs only while CalculationDone is False. After that, panels 4 and 5
            ' reuse NachweisM03 until the flag is cleared. Only panel 4 refreshes the tree's main
            ' nodes.
            If CurPanelNr = 4 Then
                If CalculationDone = False Then
                    Me.Cursor = Cursors.WaitCursor
                    NachweisM03 = get_EingabeParameter()
                    Nachweis_M03_ForAllScrews(NachweisM03)
                    CalculationDone = True
                    CheckMainNodes(Tree_VM)
                    Me.Cursor = Cursors.Default
                End If
            ElseIf CurPanelNr = 5 Then
                If CalculationDone = False Then
                    Me.Cursor = Cursors.WaitCursor
                    NachweisM03 = get_EingabeParameter()
                    Nachweis_M03_ForAllScrews(NachweisM03)
                    CalculationDone = True
                    Me.Cursor = Cursors.Default
                End If

                ' This requires a selected node in Tree_VM. Its Tag is the member number passed to
                ' the drawing. Without a selected node the drawing and the results are skipped.
                If Tree_VM.SelectedNode IsNot Nothing Then
                    Dim BaunteilNr As Integer = CInt(Tree_VM.SelectedNode.Tag)

                    ' The graphics are initialised, then the bitmap is cleared to white before
                    ' painting, so nothing from an earlier member remains.
                    ModulGrafikInitialisieren(PrintArea)
                    InitialisizePrinterPicDisplay(CurSysBMP)
                    PrintArea.Clear(Color.White)
                    PaintGraphikM03(PrintArea, NachweisM03, NameOfCurTBox, True, True, BaunteilNr, True)
                    ShowSolutions()
                End If
            End If
            ' The two menu items are enabled only while panel 5 is shown.
            If CurPanelNr < 5 Then
                frmMainMDI.MenuItem_0401.Enabled = False
                frmMainMDI.MenuItem_0402.Enabled = False
            Else
                frmMainMDI.MenuItem_0401.Enabled = True
                frmMainMDI.MenuItem_0402.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the function's implicit return variable field by field from the controls. Angles are
    ''' converted from degrees to radians, so 30 becomes about 0.5236.
    ''' </summary>
    Private Function get_EingabeParameter() As Statik_M03
        With get_EingabeParameter
            .Connection.VM.von1zu2 = True
            .Connection.ZwischenSchichtVorh = False
            .Connection.VerstaerkungVorh = False
            '=======================================
            .Connection.ALFA_RAD = Val(txt_ALFA1.Text) / 180 * Math.PI
            .Connection.ALFA_XY_RAD = Val(txt_ALFA_XY.Text) / 180 * Math.PI
            '=======================================
            If txt_BetaSr.Text = "" Then
                .Connection.VM.ALFA_VM_GRAD = 90
            Else
                .Connection.VM.ALFA_VM_GRAD = Val(txt_BetaSr.Text)
            End If
            .Connection.VM.Vorgebohrt = opt16B.Checked
            '========================================
            'Scherflächenmultiplikator
            'Scherflächenmultiplikator bestimmen
            If opt11A.Checked = True Then
                If opt12A.Checked Then
                    .Connection.ScherflaechenMultiplikator = 1
                Else
                    .Connection.ScherflaechenMultiplikator = 2
                End If
            Else
                .Connection.ScherflaechenMultiplikator = 1
            End If
            .Connection.VM.Setztiefe = Val(txt_sVM.Text)
            ' The connection type is chosen from two groups: opt11A gives "HH" or "SH", otherwise
            ' "HHH" or "HSH", and opt13 selects the first option of each pair.
            If opt11A.Checked = True Then
                If opt13.Checked Then
                    .Connection.V_Typ = "HH"
                Else
                    .Connection.V_Typ = "SH"
                End If
            Else
                If opt13.Checked Then
                    .Connection.V_Typ = "HHH"
                Else
                    .Connection.V_Typ = "HSH"
                End If
            End If
            .Connection.MessageOnError = False
            .V_d = Val(txt_V_d.Text)
            .N_d = Val(txt_N_d.Text)

            ' The group's stored button name is mapped to a number. For 0 the text stays empty;
            ' otherwise Get_Control finds the button by that name and its caption is used.
            .LED = get_LED(txt_LED.Text)
            If .LED = 0 Then
                .LED_Text = ""
            Else
                .LED_Text = Get_Control(Me, Me.txt_LED.Text).Text
            End If
            .NKL = get_NKL(txt_NKL.Text)
            If .NKL = 0 Then
                .NKL_Text = ""
            Else
                .NKL_Text = Get_Control(Me, Me.txt_NKL.Text).Text
            End If


            ' With no selection the name is empty, and SelectedItem passed to
            ' get_MaterialListIndex is then Nothing.
            If dd_MatBauteil1.SelectedIndex = -1 Then
                .Connection.Holz1.MatProp.Material.Name = ""
            Else
                .Connection.Holz1.MatProp.Material.Name = dd_MatBauteil1.SelectedItem
            End If
            .Connection.Holz1.MatProp.Material.IndexTabM1 = get_MaterialListIndex(dd_MatBauteil1.SelectedItem).IndexTabM1
            .Connection.Holz1.MatProp.Material.HWS = get_MaterialListIndex(dd_MatBauteil1.SelectedItem).HWS

            .Connection.Holz1.MatProp.FKL.Index = Liste1FKL(Me.dd_FKLBauteil1.SelectedIndex).Index
            .Connection.Holz1.MatProp.Material.Index = get_MaterialListIndex(dd_MatBauteil1.SelectedItem).Index
            If dd_FKLBauteil1.SelectedIndex = -1 Then
                .Connection.Holz1.MatProp.FKL.Name = ""
            Else
                .Connection.Holz1.MatProp.FKL.Name = dd_FKLBauteil1.SelectedItem
            End If

            .Connection.Holz1.t = Val(txt_t1.Text)
            .Connection.Holz1.HolzSpalten.SpaltGefahr = get_MaterialListIndex(dd_MatBauteil1.SelectedItem).Spaltgefahr
            .Connection.Holz1.VM_Schaft = False
            ' For "HH" member 1 uses only the in-plane angle; every other type adds ALFA_RAD. The
            ' next two lines fold the result, so 2.0 rad becomes π-2.0 ≈ 1.142 and -0.3 becomes
            ' 0.3.
            If .Connection.V_Typ = "HH" Then
                .Connection.Holz1.KF_Winkel = .Connection.ALFA_XY_RAD
            Else
                .Connection.Holz1.KF_Winkel = .Connection.ALFA_RAD + .Connection.ALFA_XY_RAD
            End If

            If .Connection.Holz1.KF_Winkel > Math.PI / 2 Then .Connection.Holz1.KF_Winkel = Math.PI - .Connection.Holz1.KF_Winkel
            If .Connection.Holz1.KF_Winkel < 0 Then .Connection.Holz1.KF_Winkel = -.Connection.Holz1.KF_Winkel

            If dd_MatBauteil2.SelectedIndex = -1 Then
                .Connection.Holz2.MatProp.Material.Name = ""
            Else
                .Connection.Holz2.MatProp.Material.Name = dd_MatBauteil2.SelectedItem
            End If

            .Connection.Holz2.MatProp.Material.IndexTabM1 = get_MaterialListIndex(dd_MatBauteil2.SelectedItem).IndexTabM1
            .Connection.Holz2.MatProp.Material.HWS = get_MaterialListIndex(dd_MatBauteil2.SelectedItem).HWS

            .Connection.Holz2.MatProp.FKL.Index = Liste2FKL(dd_FKLBauteil2.SelectedIndex).Index

            If dd_FKLBauteil2.SelectedIndex = -1 Then
                .Connection.Holz2.MatProp.FKL.Name = ""
            Else
                .Connection.Holz2.MatProp.FKL.Name = dd_FKLBauteil2.SelectedItem
            End If

            .Connection.Holz2.MatProp.Material.Index = get_MaterialListIndex(dd_MatBauteil2.SelectedItem).Index
            .Connection.Holz2.t = Val(txt_t2.Text)
            .Connection.Holz2.HolzSpalten.SpaltGefahr = get_MaterialListIndex(dd_MatBauteil2.SelectedItem).Spaltgefahr
            ' The two members differ in VM_Schaft: member 2 is marked true and member 1 false.
            .Connection.Holz2.VM_Schaft = True

            ' For the two three-member types, member 2 uses only the in-plane angle. Otherwise it
            ' gets the summed angle and the same folding as member 1.
            If .Connection.V_Typ = "HHH" Or .Connection.V_Typ = "HSH" Then
                .Connection.Holz2.KF_Winkel = .Connection.ALFA_XY_RAD
            Else
                .Connection.Holz2.KF_Winkel = .Connection.ALFA_RAD + .Connection.ALFA_XY_RAD
            End If

            If .Connection.Holz2.KF_Winkel > Math.PI / 2 Then .Connection.Holz2.KF_Winkel = Math.PI - .Connection.Holz2.KF_Winkel
            If .Connection.Holz2.KF_Winkel < 0 Then .Connection.Holz2.KF_Winkel = -.Connection.Holz2.KF_Winkel

            ' For every type except "HH", the complete parameter sets of the two members are
            ' swapped, including VM_Schaft and KF_Winkel. The captions are swapped too, so they
            ' still describe the data they are attached to.
            If .Connection.V_Typ = "SH" Or .Connection.V_Typ = "HSH" Or .Connection.V_Typ = "HHH" Then

                Dim Temp As StatikParameterHolz
                Temp = .Connection.Holz1
                .Connection.Holz1 = .Connection.Holz2
                .Connection.Holz2 = Temp

                .CaptionHolz1 = Me.grp22.Text
                .CaptionHolz2 = Me.grp21.Text
            Else
                .CaptionHolz1 = Me.grp21.Text
                .CaptionHolz2 = Me.grp22.Text

            End If
            .CaptionStahl = Me.grp23.Text
            .Connection.Verstaerkung.t = 0
            ' Each steel option stores its value in Tag, which is divided by ten. A Tag of 2400
            ' would give 240. The thickness field is divided by ten in the same way.
            If Me.opt21.Checked Then
                .Connection.Stahl.Bezeichnung = Me.opt21.Text
                .Connection.Stahl.f_yk = Val(Me.opt21.Tag) / 10
            Else
                .Connection.Stahl.Bezeichnung = Me.opt22.Text
                .Connection.Stahl.f_yk = Val(Me.opt22.Tag) / 10
            End If
            .Connection.Stahl.t = Val(txt_tSt.Text) / 10
            ' The reinforcement thickness is set to 0, in line with VerstaerkungVorh being set to
            ' False above. The group number is fixed at 5.
            .Connection.VM.VM_Grp = 5
            .Korrosionsgefahr = False

        End With
    End Function
    ''' <summary>
    ''' The handler fires for both the button being checked and the one being unchecked. Only the
    ''' checked one writes its name, and RadioButtonCheckedChanced is called for both.
    ''' </summary>
    Private Sub optNKL_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then

            Dim r As RadioButton
            r = sender
            If r.Checked And Not Me.txt_NKL.Text = r.Name Then Me.txt_NKL.Text = r.Name
            RadioButtonCheckedChanced(r)
        End If

    End Sub
    Private Sub optLED_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then

            Dim r As RadioButton
            r = sender
            If r.Checked And Not Me.txt_LED.Text = r.Name Then Me.txt_LED.Text = r.Name
            RadioButtonCheckedChanced(r)
        End If
    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, handling children before the control itself. Each
    ''' MyTextBox gets the Enter, TextChanged and Leave handlers and is added to
    ''' ColOfMyControlInM03.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)
        Dim my_TBox As MyControls.MyTextBox
        Dim MyAktivGrp As Control
        If CurControl.Controls.Count <> 0 Then
            For Each MyAktivGrp In CurControl.Controls
                DEFINE_LokalHandler(MyAktivGrp)
            Next
        End If
        If TypeOf (CurControl) Is MyControls.MyTextBox Then
            my_TBox = CurControl
            AddHandler my_TBox.Enter, AddressOf TBoxM03Enter
            AddHandler my_TBox.TextChanged, AddressOf TBoxM03TextChanged
            AddHandler my_TBox.Leave, AddressOf TBoxM03Leave
            ColOfMyControlInM03.Add(my_TBox)
        End If

    End Sub

    ''' <summary>
    ''' When opt11A is not checked, opt12B is forced on and both opt12 buttons are locked.
    ''' get_EingabeParameter reads opt12A only under opt11A. Checking opt12B this way also runs
    ''' optScherfugen_CheckedChanged once its handler is attached.
    ''' </summary>
    Private Sub optSchnittigkeit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim r As RadioButton
            r = sender
            If r.Checked Then
                If Not Me.txt_Schnittigkeit.Text = r.Name Then Me.txt_Schnittigkeit.Text = r.Name
                Dim Enab As Boolean
                If opt11A.Checked = True Then
                    Enab = True
                Else
                    Enab = False
                    Me.opt12B.Checked = True
                End If
                Me.opt12A.Enabled = Enab
                Me.opt12B.Enabled = Enab
                ' SetztiefeSchalten runs before BauteileSetzen and the redraw, so the depth field
                ' is updated before members are set and repainted.
                SetztiefeSchalten()
                BauteileSetzen()
                Me.PicSystemImage.Invalidate()
            End If
            RadioButtonCheckedChanced(r)
        End If
    End Sub
    ''' <summary>
    ''' The same N_d rule appears in optVorgebohrt_CheckedChanged, so a change in either group
    ''' re-evaluates both conditions. A cleared field reads as 0 through Val in
    ''' get_EingabeParameter.
    ''' </summary>
    Private Sub optScherfugen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim r As RadioButton
            r = sender
            If r.Checked Then
                If Not Me.txt_Scherfugen.Text = r.Name Then Me.txt_Scherfugen.Text = r.Name
                If opt12B.Checked Or opt16B.Checked Then
                    Me.txt_N_d.Text = ""
                    Me.txt_N_d.Enabled = False
                Else
                    Me.txt_N_d.Enabled = True
                End If
                Me.PicSystemImage.Invalidate()
            End If
            RadioButtonCheckedChanced(r)
        End If
    End Sub
    Private Sub optSchichtfolge_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim r As RadioButton
            r = sender
            If r.Checked Then
                If Not Me.txt_Schichtfolge.Text = r.Name Then Me.txt_Schichtfolge.Text = r.Name
                SetztiefeSchalten()
                BauteileSetzen()

                Me.PicSystemImage.Invalidate()
            End If
            RadioButtonCheckedChanced(r)
        End If
    End Sub
    ''' <summary>
    ''' VB's And binds tighter than Or, so the test is (opt11A and opt14) or (opt11B and opt15). In
    ''' those cases the depth is fixed at "0.0" and locked; otherwise the field is enabled and
    ''' checked by check_Setztiefe.
    ''' </summary>
    Private Sub SetztiefeSchalten()
        If opt11A.Checked = True And opt14.Checked = True Or opt11B.Checked = True And opt15.Checked = True Then
            Me.txt_sVM.Text = "0.0"
            Me.txt_sVM.Enabled = False
        Else
            Me.txt_sVM.Enabled = True
            check_Setztiefe()
        End If

    End Sub
    ''' <summary>
    ''' Both options only ever enable or disable the axial load field. The check mirrors the one in
    ''' the shear-plane handler.
    ''' </summary>
    Private Sub optVorgebohrt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim r As RadioButton
            r = sender
            If r.Checked Then
                If Not Me.txt_Vorgebohrt.Text = r.Name Then Me.txt_Vorgebohrt.Text = r.Name
                If opt12B.Checked Or opt16B.Checked Then
                    Me.txt_N_d.Text = ""
                    Me.txt_N_d.Enabled = False
                Else
                    Me.txt_N_d.Enabled = True
                End If
            End If
            RadioButtonCheckedChanced(r)
        End If
    End Sub
End Class
