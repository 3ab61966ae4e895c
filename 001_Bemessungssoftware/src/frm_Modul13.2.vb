' Collects the inputs for a screwed connection between two stacked parts, runs the check for all
' screws and shows the results and a drawing on a set of panels. The Load handler wires the option
' groups, fills the material lists, lays out the five panels and their switch buttons, and creates
' the bitmaps used for drawing. Each option group records the name of its checked button in a text
' box, and get_EingabeParameter later reads those names, the checked Tags and the input fields
' into NachweisM13. PanelButtonClick switches panels, and on panel 4 or 5 it runs the calculation
' once and then reuses the result until CalculationDone is cleared again.
Imports Bemessungssoftware.Mod_Statik_DIN_AnhangF
Imports Bemessungssoftware.Mod_MaterialVerwalten

Partial Public Class frm_Modul13
    Inherits System.Windows.Forms.Form

    Private Sub frm_Modul13_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i, j As Integer
        Dim CurControl As Control
        Dim CurPanel As Panel
        Dim CurButton As RadioButton

        ' Index 1 holds the secondary part (part 1 inputs) and index 0 holds the primary part
        ' (part 2 inputs), as get_EingabeParameter fills them.
        NachweisM13.QuerschnittsWerte_t0.TQS = New PrivateParameterVerbundTeilquerschnitt2() {Nothing, Nothing}
        NachweisM13.Spannungen_t0 = New StatikSpannungenVerbundQuerschnitt() {Nothing, Nothing}

        Me.BackColor = GlobalBackroundColor

        ' Handlers are attached before the default button is checked, so setting Checked below
        ' runs the handler and its side effects, such as enabling or clearing fields.
        For Each CurControl In grp_NKL.Controls
            If TypeOf CurControl Is RadioButton Then
                Dim CurButtN As RadioButton = CurControl
                AddHandler CurButtN.CheckedChanged, AddressOf optNKL_Changed
            End If
        Next

        opt_NKL1.Checked = True
        ' Set explicitly because CheckedChanged does not fire if the button is already checked in
        ' the designer, and the hidden text box must still hold the checked button's name for
        ' get_NKL and Get_Control.
        txt_NKL.Text = "opt_NKL1"

        For Each CurControl In grp_LED.Controls
            If TypeOf CurControl Is RadioButton Then
                Dim CurButtL As RadioButton = CurControl
                AddHandler CurButtL.CheckedChanged, AddressOf optLED_Changed
            End If
        Next

        opt_LED1.Checked = True
        txt_LED.Text = "opt_LED1"

        ' The four screw-variant groups follow the same pattern: a handler keeps a hidden text box
        ' on the checked button's name, and option A is the default.
        For Each CurControl In grp21.Controls
            If TypeOf CurControl Is RadioButton Then
                Dim CurButtL21 As RadioButton = CurControl
                AddHandler CurButtL21.CheckedChanged, AddressOf VarianteEinschraubTiefe_Changed
            End If
        Next
        opt21A.Checked = True
        txt_sSrVar.Text = "opt21A"

        For Each CurControl In grp22.Controls
            If TypeOf CurControl Is RadioButton Then
                Dim CurButtL22 As RadioButton = CurControl
                AddHandler CurButtL22.CheckedChanged, AddressOf VarianteEinschraubWinkel_Changed
            End If
        Next
        opt22A.Checked = True
        txt_AlfaSrVar.Text = "opt22A"

        For Each CurControl In grp23.Controls
            If TypeOf CurControl Is RadioButton Then
                Dim CurButtL23 As RadioButton = CurControl
                AddHandler CurButtL23.CheckedChanged, AddressOf VarianteVMAbstand_Changed
            End If
        Next
        opt23A.Checked = True
        txt_eSrVar.Text = "opt23A"

        For Each CurControl In grp24.Controls
            If TypeOf CurControl Is RadioButton Then
                Dim CurButtL24 As RadioButton = CurControl
                AddHandler CurButtL24.CheckedChanged, AddressOf VarianteEinschraubrichtung_Changed
            End If
        Next
        opt24A.Checked = True
        txt_oprSrRichtung.Text = "opt24A"


        For Each CurControl In grp31.Controls
            If TypeOf CurControl Is RadioButton Then
                Dim CurButtL As RadioButton = CurControl
                AddHandler CurButtL.CheckedChanged, AddressOf BemessungsVariante_Changed
            End If
        Next
        opt31A.Checked = True
        txt_BemVar.Text = "opt31A"

        ' These are attached before the lists are filled, so any selection made while filling also
        ' reaches the handlers.
        AddHandler DD_MatBauteil1.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler DD_MatBauteil2.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler DD_FKLBauteil1.SelectedIndexChanged, AddressOf FKLBauteil_Selected
        AddHandler DD_FKLBauteil2.SelectedIndexChanged, AddressOf FKLBauteil_Selected

        ListeMaterialItialisieren(DD_MatBauteil1, "Modul13-1")
        ListeMaterialItialisieren(DD_MatBauteil2, "Modul13-2")

        ' Each control on the form itself goes through DEFINE_LokalHandler. Controls nested inside
        ' groups are not passed here individually.
        For Each CurControl In Me.Controls
            DEFINE_LokalHandler(CurControl)
        Next

        VM_TreeInitialisieren(Tree_VM, "")

        ' The bottom 270 pixels hold the panel area. PicSystemImage fills the client height above
        ' it, so both depend on the same constant.
        With MainPanelM13
            .Left = 0
            .Top = Me.ClientSize.Height - 270
            .Height = 270
            .Width = 765
        End With

        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)

        ' All panels share one spot to the right of the button column, and only the one chosen by
        ' PanelButtonClick is made visible.
        For j = 0 To ColOfPanels.Count - 1
            CurPanel = ColOfPanels.Item(j)
            With CurPanel
                .Top = 0
                .Left = 125
                .Visible = False
            End With
        Next

        ' The order of adding must match the button names, because PanelButtonClick derives the
        ' list index from the last two characters of the name.
        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)

        For i = 0 To ColOfPanelButtons.Count - 1
            CurButton = ColOfPanelButtons.Item(i)
            With CurButton
                AddHandler .Click, AddressOf PanelButtonClick
                AddHandler .MouseMove, AddressOf btn_MouseMove
                AddHandler .MouseLeave, AddressOf btn_MouseLeave
                .ImageList = frmMainMDI.imgList_ButtonsMELLENIA
                ' A Tag of "NONE" leaves the image unset. Otherwise the Tag is the image index of
                ' the inactive state, and PanelButtonClick uses Tag minus 1 for the active state.
                If Not .Tag = "NONE" Then
                    .ImageIndex = Val(.Tag)
                End If
                ' Buttons are stacked 45 pixels apart: 0, 45, 90, 135 and 180 for the five
                ' buttons.
                .Top = i * 45
                .Left = 0
            End With
        Next

        ' Opens panel 1 through the normal click path. Only panels 4 and 5 calculate or draw, so
        ' this runs safely before PrintArea exists.
        btn_P01.PerformClick()

        With PicSystemImage
            .Left = 0
            .Width = Me.ClientSize.Width
            .Top = 0
            .Height = Me.ClientSize.Height - 270
        End With
        ' The drawing is made on an 800×450 bitmap in point units. BMPCollection holds this bitmap
        ' and the sketch image.
        CurSysBMP = New Bitmap(800, 450)
        BMPCollection.Clear()
        BMPCollection.Add(CurSysBMP)
        BMPCollection.Add(picbox_Skizze.Image)
        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point

        ' Sized once to the client area of PicErgebnis at load time.
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = SoluBMP
    End Sub

#Region "Panel Kopfdaten"
    ''' <summary>
    ''' Handles the five panel buttons, which are radio buttons. It restyles the old and new button,
    ''' shows the matching panel, runs the calculation when panel 4 or 5 is entered, and enables the
    ''' two main menu items only on panel 5.
    ''' </summary>
    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurButt As RadioButton = sender
            Dim i As Integer

            If Not IsNothing(CheckedButton) Then
                CheckedButton.BackColor = SystemColors.Control
                CheckedButton.ForeColor = SystemColors.ControlText
                ' Restores the inactive image: a button showing Tag minus 1 goes back to Tag.
                If CheckedButton.ImageIndex <= Val(CheckedButton.Tag) Then
                    CheckedButton.ImageIndex = Val(CheckedButton.Tag)
                End If
            End If

            With CurButt
                .BackColor = ActivatedButtonColor
                .ForeColor = Color.White
                ' With Tag "3", the inactive image is 3 and the active one is 2, so this only
                ' shifts once even on a repeated click.
                If .ImageIndex = Val(.Tag) Then
                    .ImageIndex = Val(.Tag) - 1
                End If
            End With
            CheckedButton = CurButt
            ' "btn_P03" gives "03", which is used as 3, so ColOfPanels index 2 is shown and all
            ' others are hidden.
            CurPanelNr = Strings.Right(CurButt.Name, 2)

            With CType(ColOfPanels.Item(CurPanelNr - 1), Panel)
                .Visible = True
            End With
            For i = 0 To ColOfPanels.Count - 1
                If i <> CurPanelNr - 1 Then
                    With CType(ColOfPanels.Item(i), Panel)
                        .Visible = False
                    End With
                End If
            Next
            If CurPanelNr = 4 Then
                ' The inputs are read before the check, so the check works on the current form
                ' values. CalculationDone stops later visits from recalculating.
                If Not CalculationDone Then
                    Me.Cursor = Cursors.WaitCursor
                    Call get_EingabeParameter()
                    Call Nachweis_M13_ForAllScrews(NachweisM13)
                    CalculationDone = True
                    CheckMainNodes(Tree_VM)

                    Me.Cursor = Cursors.Default
                End If
            ElseIf CurPanelNr = 5 Then
                Dim CurVM_ID As Integer


                ' Same calculation as for panel 4, so panel 5 can be opened directly without
                ' visiting panel 4 first.
                If Not CalculationDone Then

                    Me.Cursor = Cursors.WaitCursor

                    Call get_EingabeParameter()
                    Call Nachweis_M13_ForAllScrews(NachweisM13)
                    CalculationDone = True
                    CheckMainNodes(Tree_VM)

                    Me.Cursor = Cursors.Default

                End If

                ' The drawing and the results need a selected node in Tree_VM, because its Tag is
                ' read as the fastener ID.
                If Tree_VM.SelectedNode IsNot Nothing Then
                    CurVM_ID = Tree_VM.SelectedNode.Tag

                    ' The graphics are set up and cleared before each drawing, so a different
                    ' selected fastener replaces the old picture rather than overlaying it.
                    Call ModulGrafikInitialisieren(PrintArea)
                    Call InitialisizePrinterPicDisplay(CurSysBMP)
                    PrintArea.Clear(Color.White)
                    Call PaintGraphikM13(PrintArea, NachweisM13, NameOfCurTBox, True, True, CurVM_ID, True, False)
                    Call ShowSolutions()
                End If
            End If

            ' Panels are numbered 1 to 5, so only panel 5 enables both menu items.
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
    ''' Copies all form inputs into NachweisM13 and, depending on the design variant, sets up load
    ''' cases or given internal forces. Val turns empty or non-numeric text into 0 instead of
    ''' failing.
    ''' </summary>
    Private Sub get_EingabeParameter()
        Dim i As Integer

        NachweisM13.ScherVerbindung.Connection.V_Typ = "HH"

        With NachweisM13
            .Eingabe.t_Schalung = Val(txt_tSchalung.Text)

            i = 1  'sekundär

            .QuerschnittsWerte_t0.TQS(i).QGeo.b = Val(txt_bT1.Text)
            .QuerschnittsWerte_t0.TQS(i).QGeo.h = Val(txt_hT1.Text)
            .QuerschnittsWerte_t0.TQS(i).QGeo.QuerschnittsID = 1
            ' z0i is measured from the outer edge of part 1 to each part's centre: h1/2 for the
            ' secondary part.
            .QuerschnittsWerte_t0.TQS(i).z0i = .QuerschnittsWerte_t0.TQS(i).QGeo.h / 2
            .QuerschnittsWerte_t0.TQS(i).SelMat.Mat = get_MaterialListIndex(DD_MatBauteil1.SelectedItem)
            ' The FKL list entry is taken at the same position as the dropdown's SelectedIndex, so
            ' Liste1FKL must stay in the dropdown's order.
            .QuerschnittsWerte_t0.TQS(i).SelMat.FKL_ID = Liste1FKL(DD_FKLBauteil1.SelectedIndex).Index
            .QuerschnittsWerte_t0.TQS(i).SelMat.NameFKL = Liste1FKL(DD_FKLBauteil1.SelectedIndex).Name
            .QuerschnittsWerte_t0.TQS(i).VM.VM_ParaM03.ALFA_VM_GRAD = Val(txt_AlfaSr.Text)
            .QuerschnittsWerte_t0.TQS(i).VM.VM_ParaM03.VMKopf.ParaWT.ALFA_Grad = 0
            .QuerschnittsWerte_t0.TQS(i).VM.VM_ParaM03.VMSchaft.ParaWT.ALFA_Grad = 0
            .QuerschnittsWerte_t0.TQS(i).VM.eVM = Val(txt_eSr.Text)
            .QuerschnittsWerte_t0.TQS(i).VM.VM_ParaM03.Setztiefe = Val(txt_sSr.Text)
            ' Both parts get the same screw data: angle, spacing, setting depth, group 5 and ID
            ' 614.
            .QuerschnittsWerte_t0.TQS(i).VM.VM_ParaM03.VM_Grp = 5
            .QuerschnittsWerte_t0.TQS(i).VM.VM_ParaM03.MainParas.VM_ID = 614
            .QuerschnittsWerte_t0.TQS(i).VM.VM_ParaM03.von1zu2 = True

            i = 0  'primär

            .QuerschnittsWerte_t0.TQS(i).QGeo.b = Val(txt_bT2.Text)
            .QuerschnittsWerte_t0.TQS(i).QGeo.h = Val(txt_hT2.Text)
            .QuerschnittsWerte_t0.TQS(i).QGeo.QuerschnittsID = 1
            ' The primary part lies beyond part 1 and the layer t_Schalung. For example, h1 = 10,
            ' t = 2 and h2 = 20 give 10 + 2 + 10 = 22, against 5 for the secondary part.
            .QuerschnittsWerte_t0.TQS(i).z0i = .QuerschnittsWerte_t0.TQS(1).QGeo.h _
                                     + .Eingabe.t_Schalung _
                                     + .QuerschnittsWerte_t0.TQS(i).QGeo.h / 2
            .QuerschnittsWerte_t0.TQS(i).SelMat.Mat = get_MaterialListIndex(DD_MatBauteil2.SelectedItem)
            .QuerschnittsWerte_t0.TQS(i).SelMat.FKL_ID = Liste2FKL(DD_FKLBauteil2.SelectedIndex).Index
            .QuerschnittsWerte_t0.TQS(i).SelMat.NameFKL = Liste2FKL(DD_FKLBauteil2.SelectedIndex).Name
            .QuerschnittsWerte_t0.TQS(i).VM.VM_ParaM03.ALFA_VM_GRAD = Val(txt_AlfaSr.Text)
            .QuerschnittsWerte_t0.TQS(i).VM.VM_ParaM03.VMKopf.ParaWT.ALFA_Grad = 0
            .QuerschnittsWerte_t0.TQS(i).VM.VM_ParaM03.VMSchaft.ParaWT.ALFA_Grad = 0
            .QuerschnittsWerte_t0.TQS(i).VM.eVM = Val(txt_eSr.Text)
            .QuerschnittsWerte_t0.TQS(i).VM.VM_ParaM03.Setztiefe = Val(txt_sSr.Text)
            .QuerschnittsWerte_t0.TQS(i).VM.VM_ParaM03.VM_Grp = 5
            .QuerschnittsWerte_t0.TQS(i).VM.VM_ParaM03.MainParas.VM_ID = 614
            .QuerschnittsWerte_t0.TQS(i).VM.VM_ParaM03.von1zu2 = True


            ' Each variant number is the Tag of the checked button in its group. Val returns 0
            ' for a Tag that is not numeric. The angle is the one in txt_AlfaSr, the option's
            ' or the one typed for the free angle (whose option's Tag is 0).
            .Eingabe.Var_sVM = Val(get_SelectedRadioButton(grp21).Tag)
            .Eingabe.Var_AlfaVM = Val(txt_AlfaSr.Text)
            .Eingabe.Var_eVM = Val(get_SelectedRadioButton(grp23).Tag)
            .Eingabe.e0_VM = Val(txt_eSr.Text)
            .Eingabe.Var_Bem = Val(get_SelectedRadioButton(grp31).Tag)
            ' The screwing direction is read from the button state directly. txt_oprSrRichtung
            ' only records the name of the checked button.
            .Eingabe.TopToBottom = opt24A.Checked

            .Eingabe.sVM = Val(txt_sSr.Text)
            ' The system length and the loads are scaled by 100 in opposite directions. For
            ' example, txt_LSys "5" gives 500 and txt_g "5" gives 0.05.
            .Eingabe.L_Sys = Val(txt_LSys.Text) * 100
            .Eingabe.g = Val(txt_g.Text) / 100
            .Eingabe.q1 = Val(txt_q.Text) / 100

            ' The hidden text box holds a button name. Index 0 leaves the text empty; otherwise
            ' the NKL text comes from that button's Tag and the LED text from its caption.
            .Eingabe.IndexNKL = get_NKL(txt_NKL.Text)
            If .Eingabe.IndexNKL = 0 Then
                .Eingabe.NKL_Text = ""
            Else
                .Eingabe.NKL_Text = Get_Control(Me, txt_NKL.Text).Tag
            End If
            .Eingabe.IndexLED = get_LED(txt_LED.Text)
            If .Eingabe.IndexLED = 0 Then
                .Eingabe.LED_Text = ""
            Else
                .Eingabe.LED_Text = Get_Control(Me, txt_LED.Text).Text
            End If

            .QuerschnittsWerte_t0.QuerschnittID = 103

            ' Only values 0, 1 and 2 set L_ef and loads. Any other variant value leaves them as
            ' they were from an earlier call.
            Select Case .Eingabe.Var_Bem
                Case Is = 0 '							 'Abstand zu 2. Lastfall
                    ' ReDim (2) gives indices 0 to 2. Only 1 and 2 are filled: a first case with
                    ' KLED 1 and a second one with the chosen LED class.
                    ReDim EinzelLastfall(2)
                    i = 1
                    With EinzelLastfall(i)
                        .ID_LF = 0
                        .KLED = 1
                        .LGrp = 0
                        .Beschreibung = Me.lab_t31head.Text
                        ReDim .SG(1, AnzIntervalle)
                        .Aussergew = False
                    End With
                    i = 2
                    With EinzelLastfall(i)
                        .ID_LF = 1
                        ' The full NachweisM13 name is needed because the inner With refers to
                        ' EinzelLastfall(i).
                        .KLED = NachweisM13.Eingabe.IndexLED
                        .LGrp = 0
                        .Beschreibung = Me.lab_t32head.Text
                        ReDim .SG(1, AnzIntervalle)
                        .Aussergew = False
                    End With

                    ReDim StatischesSystem.Staebe(1)

                    ' In this variant the effective length equals the system length. The other two
                    ' variants read txt_L_ef instead.
                    .QuerschnittsWerte_t0.L_ef = .Eingabe.L_Sys

                Case Is = 1 '							 'Vorgabe M,V,N
                    .QuerschnittsWerte_t0.L_ef = Val(txt_L_ef.Text) * 100
                    ' The given forces go to the primary part (index 0), scaled like the inputs
                    ' above: Md ×100, Nd /100, Vd unchanged.
                    .Spannungen_t0(0).Md = Val(txt_Md.Text) * 100
                    .Spannungen_t0(0).Vd = Val(txt_Vd.Text)
                    .Spannungen_t0(0).Nd = Val(txt_nd.Text) / 100
                Case Is = 2 '							 'Nachweis über Tragfähigkeit

                    .QuerschnittsWerte_t0.L_ef = Val(txt_L_ef.Text) * 100

                    ' The forces are zeroed so values left from a run with variant 1 do not carry
                    ' over.
                    .Spannungen_t0(0).Md = 0
                    .Spannungen_t0(0).Vd = 0
                    .Spannungen_t0(0).Nd = 0
            End Select


        End With '							 NachweisM13
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the button being unchecked and the one being checked. Only the
    ''' checked one writes its name, and the compare skips a write that would change nothing.
    ''' </summary>
    Private Sub optNKL_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurButt As RadioButton = sender
            If CurButt.Checked And Not txt_NKL.Text = CurButt.Name Then
                txt_NKL.Text = CurButt.Name
            End If
            RadioButtonCheckedChanced(CurButt)
        End If
    End Sub
    Private Sub optLED_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurButt As RadioButton = sender
            If CurButt.Checked And Not txt_LED.Text = CurButt.Name Then
                txt_LED.Text = CurButt.Name
            End If
            RadioButtonCheckedChanced(CurButt)
        End If
    End Sub
    Private Sub VarianteEinschraubTiefe_Changed(ByVal sender As Object, ByVal e As System.EventArgs)

        If TypeOf sender Is RadioButton Then
            Dim CurButt As RadioButton = sender
            If CurButt.Checked And Not txt_sSrVar.Text = CurButt.Name Then
                txt_sSrVar.Text = CurButt.Name
            End If
            Call RadioButtonCheckedChanced(CurButt)
            ' opt21C opens txt_sSr for the given depth. Any other choice clears and disables it.
            If opt21C.Checked Then
                txt_sSr.Enabled = True
            Else
                txt_sSr.Text = ""
                txt_sSr.Enabled = False
            End If
            PicSystemImage.Invalidate()
        End If
    End Sub
    Private Sub VarianteEinschraubWinkel_Changed(ByVal sender As Object, ByVal e As System.EventArgs)

        If TypeOf sender Is RadioButton Then
            Dim CurButt As RadioButton = sender
            If CurButt.Checked And Not txt_AlfaSrVar.Text = CurButt.Name Then
                txt_AlfaSrVar.Text = CurButt.Name
            End If
            Call RadioButtonCheckedChanced(CurButt)
            ' The free angle starts blank for typing. Otherwise the sender's Tag is shown
            ' read-only, and get_EingabeParameter reads this text as the angle.
            If opt22C.Checked Then
                txt_AlfaSr.Enabled = True
                txt_AlfaSr.Text = ""
            Else
                txt_AlfaSr.Enabled = False
                txt_AlfaSr.Text = CurButt.Tag
            End If
            ' Redraws the system image so the sketch follows the chosen option.
            PicSystemImage.Invalidate()
        End If
    End Sub
    ''' <summary>
    ''' Only records the choice. The spacing value itself is read from txt_eSr in
    ''' get_EingabeParameter.
    ''' </summary>
    Private Sub VarianteVMAbstand_Changed(ByVal sender As Object, ByVal e As System.EventArgs)

        If TypeOf sender Is RadioButton Then
            Dim CurButt As RadioButton = sender
            If CurButt.Checked And Not txt_eSrVar.Text = CurButt.Name Then
                txt_eSrVar.Text = CurButt.Name
            End If
            Call RadioButtonCheckedChanced(CurButt)
        End If
    End Sub
    Private Sub VarianteEinschraubrichtung_Changed(ByVal sender As Object, ByVal e As System.EventArgs)

        If TypeOf sender Is RadioButton Then
            Dim CurButt As RadioButton = sender
            If CurButt.Checked And Not txt_oprSrRichtung.Text = CurButt.Name Then
                txt_oprSrRichtung.Text = CurButt.Name
            End If
            Call RadioButtonCheckedChanced(CurButt)
        End If
        ' Placed outside the type check, so any sender causes a redraw.
        PicSystemImage.Invalidate()
    End Sub

#End Region

End Class
