' Form setup and input handling for a screw connection check. The load routine attaches
' CheckedChanged handlers to each option group, and each handler copies the checked button's Name
' into a matching text box (txt_NKL, txt_LED, txt_Schnittigkeit and others). The handlers also
' enforce rules between groups: they force and enable or disable options and required thicknesses.
' Side buttons btn_P01..btn_P06 switch between panels P01..P06. Opening panel 5 or 6 while
' CalculationDone is False runs get_EingabeParameter, which fills the shared NachweisM07 record,
' and then runs the calculation for all screws. Panel 6 then draws into CurSysBMP through
' PrintArea and shows the results.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows.Forms


Partial Public Class frm_Modul07
	Inherits System.Windows.Forms.Form

#Region "initialize me and Show_me"
    ''' <summary>
    ''' Registers every handler and then sets each default, so setting a default fires the handler
    ''' already attached. It also saves the load-time enabled state of txt_sVM in sVM_ENABLED, which
    ''' SetztiefeSchalten later restores.
    ''' </summary>
    Private Sub frm_Modul07_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Index As Integer
        Dim CurControl As Control
        Dim CurRadio As RadioButton
        Dim CurBtn As Control
        Dim BtnPanel As Panel

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'speichert ob das Feld im Initalzustand aktiviert ist sVM
        sVM_ENABLED = txt_sVM.Enabled


        Me.BackColor = GlobalBackroundColor

        'Die Funktion setzt die Nutzungklasse und die Lasteinwirkungsdauer auf initial
        '   die OptionButtons (1), (2)

        For Each CurControl In grp_NKL.Controls
            ' Only RadioButton children receive the handler; other controls in the group box are
            ' ignored.
            If TypeOf CurControl Is RadioButton Then
                '(1) Nutzungsklasse
                CurRadio = CType(CurControl, RadioButton)
                AddHandler CurRadio.CheckedChanged, AddressOf optNKL_Changed
            End If
        Next
        ' Setting Checked fires optNKL_Changed only if the state actually changes. The explicit
        ' assignment below still stores the name when opt_NKL1 was already checked in the
        ' designer.
        opt_NKL1.Checked = True
        txt_NKL.Text = "opt_NKL1" 'Standardnutzung NKL 1


        For Each CurControl In grp_LED.Controls
            If TypeOf CurControl Is RadioButton Then
                '(2) Lasteinwirkungsdauer
                CurRadio = CType(CurControl, RadioButton)
                AddHandler CurRadio.CheckedChanged, AddressOf optLED_Changed
            End If
        Next
        ' Same pattern as the usage class. txt_LED holds the name of the checked button, and
        ' get_LED decodes it later in get_EingabeParameter.
        opt_LED1.Checked = True
        txt_LED.Text = "opt_LED1" ' Lasteinwirkungsdauer lang, Standardnutzung


        'Materialauswahl der Bauteile
        AddHandler dd_MatBauteil1.SelectedIndexChanged, AddressOf MatBauteil_Selected
        ' Both material drop-downs share one handler, and both FKL drop-downs share another.
        AddHandler dd_MatBauteil2.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler dd_FKLBauteil1.SelectedIndexChanged, AddressOf FKLBauteil_Selected
        AddHandler dd_FKLBauteil2.SelectedIndexChanged, AddressOf FKLBauteil_Selected

        'Listen initialisieren
        ListeMaterialItialisieren(dd_MatBauteil1, "Modul07-1")
        ListeMaterialItialisieren(dd_MatBauteil2, "Modul07-2")

        'Schnittigkeit
        For Each CurControl In grp11.Controls
            If TypeOf CurControl Is RadioButton Then
                CurRadio = CType(CurControl, RadioButton)
                AddHandler CurRadio.CheckedChanged, AddressOf optSchnittigkeit_CheckedChanged
            End If
        Next
        ' The defaults are set one after another, so a handler fired here sees the later groups in
        ' their designer state. For example, SetztiefeSchalten reads opt14 and opt15 before opt13
        ' has been set.
        opt11A.Checked = True
        txt_Schnittigkeit.Text = "opt11A"

        'Scherfugen
        For Each CurControl In grp14.Controls
            If TypeOf CurControl Is RadioButton Then
                CurRadio = CType(CurControl, RadioButton)
                AddHandler CurRadio.CheckedChanged, AddressOf optScherfugen_CheckedChanged
            End If
        Next
        opt12A.Checked = True
        txt_Scherfugen.Text = "opt12A"

        'Schichtfolge
        For Each CurControl In grp12.Controls
            If TypeOf CurControl Is RadioButton Then
                CurRadio = CType(CurControl, RadioButton)
                AddHandler CurRadio.CheckedChanged, AddressOf optSchichtfolge_CheckedChanged
            End If
        Next
        ' Checking opt13 runs the Else branch of optSchichtfolge_CheckedChanged. That makes txt_t1
        ' required, clears txt_tSt and makes it optional, and enables opt31B.
        opt13.Checked = True
        txt_Schichtfolge.Text = "opt13"

        'Schraubenanordnung
        For Each CurControl In grp31.Controls
            If TypeOf CurControl Is RadioButton Then
                CurRadio = CType(CurControl, RadioButton)
                AddHandler CurRadio.CheckedChanged, AddressOf optSchraubeAnordnung_CheckedChanged
            End If
        Next
        opt31A.Checked = True
        txt_SrVar.Text = "opt31A"

        'Stahlguete
        For Each CurControl In grp23.Controls
            If TypeOf CurControl Is RadioButton Then
                CurRadio = CType(CurControl, RadioButton)
                AddHandler CurRadio.CheckedChanged, AddressOf optStahlguete_CheckedChanged
            End If
        Next
        opt21.Checked = True
        txt_Stahlguete.Text = "opt21"

        ' The steel grade group starts hidden at the same position as grp21, so the two occupy one
        ' spot on the form.
        With grp23
            .Visible = False
            .Location = grp21.Location
        End With

        ' Only the form's top-level controls are iterated here; DEFINE_LokalHandler recurses into
        ' their children. Running this a second time would attach duplicate handlers and add
        ' duplicate entries to ColOfMyControlInM07.
        For Each CurBtn In Controls
            Call DEFINE_LokalHandler(CurBtn)
        Next CurBtn

        Call VM_TreeInitialisieren(Tree_VM, "")

        ' The bottom 270 units of the client area hold the button and panel strip, and
        ' PicSystemImage fills the rest. With a client height of 720, the panel's Top is 450 and
        ' the picture's Height is 450.
        With MainPanelM07
            .Left = 0
            .Top = ClientSize.Height - 270
            .Height = 270
            .Width = 765
        End With

        ' The order matters: PanelButtonClick maps a button name ending in 01..06 to ColOfPanels
        ' index 0..5.
        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)
        ColOfPanels.Add(P06)

        ' All six panels are stacked at the same place to the right of the 125-wide button column,
        ' and all start hidden. PanelButtonClick makes exactly one of them visible.
        For Index = 0 To ColOfPanels.Count - 1
            BtnPanel = CType(ColOfPanels.Item(Index), Panel)
            With BtnPanel
                .Top = 0
                .Left = 125
                .Visible = False
            End With
        Next

        'Buttons mit ImageList ausstatten
        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)
        ColOfPanelButtons.Add(btn_P06)

        ' The buttons are stacked vertically 45 units apart, so index 3 gets Top 135. The Tag
        ' holds the base image index, and a Tag of "NONE" leaves ImageIndex unchanged.
        For Index = 0 To ColOfPanelButtons.Count - 1
            CurRadio = CType(ColOfPanelButtons.Item(Index), RadioButton)
            With CurRadio
                AddHandler .Click, AddressOf PanelButtonClick
                AddHandler CurRadio.MouseMove, AddressOf btn_MouseMove 'wird bei MouseMve dener Type von Button angesphrochen ...
                AddHandler CurRadio.MouseLeave, AddressOf btn_MouseLeave 'macht die Farbe beim verlassen mit der Maus von Button2 rahmenlos
                .ImageList = frmMainMDI.imgList_ButtonsMELLENIA
                If Not CurRadio.Tag = "NONE" Then
                    .ImageIndex = CInt(Val(CurRadio.Tag))
                End If
                .Top = Index * 45
                .Left = 0
            End With
        Next

        ' Runs PanelButtonClick for the first button. This shows P01, sets CheckedButton and,
        ' since CurPanelNr is below 6, disables the two print menu items.
        btn_P01.PerformClick()

        With PicSystemImage
            .Left = 0
            .Width = ClientSize.Width
            .Top = 0
            .Height = ClientSize.Height - 270
        End With

        ' The drawing bitmap has a fixed size of 800 by 450, independent of the picture control.
        ' BMPCollection is cleared first so that it holds only this bitmap.
        CurSysBMP = New Bitmap(800, 450)
        'Hashtable aktualisieren

        BMPCollection.Clear()
        BMPCollection.Add(CurSysBMP)

        ' Everything drawn through PrintArea lands in CurSysBMP. Panel 6 clears and redraws it for
        ' each visit.
        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point 'ESSENTIAL ... in points arbeiten

        'ausgangsbild rekonstruieren, z.B. aus Picture-Control
        ' "CurSysBMP" ist Ausgangsbasis für weitere Bilder

        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        ' The result bitmap takes the picture control's client size at load time; later resizing
        ' is not applied to it.
        PicErgebnis.Image = SoluBMP

    End Sub

#Region "Neueinstellungen für Modul07"

    'Radiobutton handler für die Auswahl von Nutzungklasse
    Private Sub optNKL_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' CheckedChanged fires for both the button being unchecked and the one being checked. Only
        ' the checked one writes its name, so txt_NKL ends up with the selected button.
        ' RadioButtonCheckedChanced runs for both events.
        If TypeOf sender Is RadioButton Then
            Dim OptBtn As RadioButton = CType(sender, RadioButton)
            If OptBtn.Checked And txt_NKL.Text <> OptBtn.Name Then txt_NKL.Text = OptBtn.Name
            RadioButtonCheckedChanced(OptBtn)
        End If
    End Sub

    'Radiobutton handler für die Auswahl von der Lastwirtandungsdauer
    Private Sub optLED_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Same handling as optNKL_Changed, writing into txt_LED.
        If TypeOf sender Is RadioButton Then
            Dim OptBtn As RadioButton = CType(sender, RadioButton)
            If OptBtn.Checked And txt_LED.Text <> OptBtn.Name Then txt_LED.Text = OptBtn.Name
            RadioButtonCheckedChanced(OptBtn)
        End If

    End Sub


    ''' <summary>
    ''' Depth-first: children are processed before the control itself, so nested MyTextBox controls
    ''' at any depth get the enter, text-changed and leave handlers. They are also collected in
    ''' ColOfMyControlInM07.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)
        'alle Kinder abarbeiten ...
        Dim ChildControl As Control

        If CurControl.Controls.Count <> 0 Then
            For Each ChildControl In CurControl.Controls
                Call DEFINE_LokalHandler(ChildControl)
            Next
        End If

        If TypeOf CurControl Is MyControls.MyTextBox Then
            Dim CurMyTextBox As MyControls.MyTextBox = CType(CurControl, MyControls.MyTextBox)
            'These handles are needed to change the Front- und Backgroundcolor on Focus
            AddHandler CurMyTextBox.Enter, AddressOf TBoxM07Enter
            AddHandler CurMyTextBox.TextChanged, AddressOf TBoxM07TextChanged
            AddHandler CurMyTextBox.Leave, AddressOf TBoxM07Leave
            ColOfMyControlInM07.Add(CurMyTextBox)
        End If
    End Sub


    '(3) Schnittigkeit
    Private Sub optSchnittigkeit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Switching to opt11B forces opt12B and opt31B and disables all four dependent buttons, so
        ' the user cannot pick them while that option is selected. Switching back to opt11A
        ' enables them again but leaves opt12B and opt31B checked.
        If TypeOf sender Is RadioButton Then

            Dim OptBtn As RadioButton = CType(sender, RadioButton)
            Dim Bauteiletrigger As Boolean

            ' The unchecked half of a switch skips the dependency logic and only updates the
            ' radio-button state below.
            If OptBtn.Checked Then
                If txt_Schnittigkeit.Text <> OptBtn.Name Then txt_Schnittigkeit.Text = OptBtn.Name

                ' 2. Zweischnittig, Abhänhigkeit Scherfugen(opt12A,opt12B) Schraubenanordnung(opt31A,opt31B)
                If opt11A.Checked Then
                    Bauteiletrigger = True
                Else
                    Bauteiletrigger = False
                    ' These assignments fire optScherfugen_CheckedChanged and
                    ' optSchraubeAnordnung_CheckedChanged, which update their text boxes before
                    ' the buttons are disabled.
                    opt12B.Checked = True
                    opt31B.Checked = True 'ALFA0=0Grad
                End If

                opt12A.Enabled = Bauteiletrigger
                opt12B.Enabled = Bauteiletrigger
                opt31A.Enabled = Bauteiletrigger
                opt31B.Enabled = Bauteiletrigger

                ' The depth rule runs first, then BauteileSetzen, then a redraw of the system
                ' image.
                SetztiefeSchalten()
                BauteileSetzen()
                PicSystemImage.Invalidate()
            End If
            'update active radiobuttons
            RadioButtonCheckedChanced(OptBtn)
        End If
    End Sub


    '(4) Scherfugen
    Private Sub optScherfugen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The Invalidate call sits outside the Checked test, so a switch requests a redraw from
        ' both the unchecked and the checked button.
        If TypeOf sender Is RadioButton Then
            Dim OptBtn As RadioButton = CType(sender, RadioButton)

            If OptBtn.Checked Then
                If txt_Scherfugen.Text <> OptBtn.Name Then
                    txt_Scherfugen.Text = OptBtn.Name
                End If
            End If
            'update active radiobuttons
            RadioButtonCheckedChanced(OptBtn)
            PicSystemImage.Invalidate()
        End If
    End Sub


    '(5) Schichfolge
    Private Sub optSchichtfolge_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim OptBtn As RadioButton = CType(sender, RadioButton)

            If OptBtn.Checked Then
                If txt_Schichtfolge.Text <> OptBtn.Name Then
                    txt_Schichtfolge.Text = OptBtn.Name
                End If

                SetztiefeSchalten()
                BauteileSetzen()


                ' With opt14 the arrangement is forced to opt31A and opt31B is disabled. The wood
                ' thickness txt_t1 becomes optional and is cleared, while the steel thickness
                ' txt_tSt becomes required. The Else branch reverses all of this.
                If OptBtn.Name = "opt14" Then
                    'Einschnittig und Schichtfolge A(Holzbauteil in die Mitte)
                    ' 3. Einschnittig a) 5. Schichtfolge
                    ' A52
                    opt31A.Checked = True
                    opt31B.Enabled = False

                    ' 3. Einschnittig b) 1) tSt>=8mm
                    ' A53
                    txt_t1.MustInput = False
                    txt_t1.Text = ""
                    ' MustInput is changed before the check runs on the box, and the error
                    ' provider is updated right after, so the marker follows the new requirement
                    ' at once.
                    Call Check_InputTextBox(txt_t1) 'Check, whether input check in txtbox succeeds
                    Call SET_ErrorProvider(txt_t1, txt_t1.ErrorNr)
                    txt_tSt.MustInput = True
                    Call Check_InputTextBox(txt_tSt) 'Check, whether input checkn in txtbox succeeds
                    Call SET_ErrorProvider(txt_tSt, txt_tSt.ErrorNr)

                Else
                    opt31B.Enabled = True
                    txt_t1.MustInput = True
                    Call Check_InputTextBox(txt_t1) 'Check, whether input check in txtbox succeeds
                    Call SET_ErrorProvider(txt_t1, txt_t1.ErrorNr)
                    txt_tSt.MustInput = False
                    txt_tSt.Text = ""
                    Call Check_InputTextBox(txt_tSt) 'Check, whether input check in txtbox succeeds
                    Call SET_ErrorProvider(txt_tSt, txt_tSt.ErrorNr)
                End If
                'Check, whether input check in txtbox succeeds
                Call continueCheck(txt_t1.GrpIndex)
                PicSystemImage.Invalidate()
            End If

            'update active radiobuttons
            RadioButtonCheckedChanced(OptBtn)
        End If
    End Sub


#End Region

#End Region


#Region "Steuerblock"

    ''' <summary>
    ''' Visual state and panel switch for the side buttons. The previously active button gets its
    ''' default colours back, and its image is reset to its Tag index. The clicked button is
    ''' highlighted and shows image Tag minus 1; for example, Tag "7" shows image 7 when inactive
    ''' and 6 when active.
    ''' </summary>
    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is RadioButton Then
            '.click still throws status changed events and changes buttonstates
            Dim ClickedButton As RadioButton = CType(sender, RadioButton)
            If Not IsNothing(CheckedButton) Then
                CheckedButton.BackColor = SystemColors.Control
                CheckedButton.ForeColor = SystemColors.ControlText
                If CheckedButton.ImageIndex <= Val(CheckedButton.Tag) Then CheckedButton.ImageIndex = CType(Val(CheckedButton.Tag), Int32)
            End If
            ClickedButton.BackColor = ActivatedButtonColor
            ClickedButton.ForeColor = Color.White

            If ClickedButton.ImageIndex = Val(ClickedButton.Tag) Then _
            ClickedButton.ImageIndex = CType(Val(ClickedButton.Tag) - 1, Int32)
            CheckedButton = CType(sender, RadioButton)

            ' The panel number comes from the last two characters of the button name: btn_P05
            ' gives "05", so CurPanelNr is 5 and ColOfPanels index 4 is shown. Button names must
            ' therefore end in two digits.
            Dim ClickedButtonName As String = Microsoft.VisualBasic.Right(CheckedButton.Name, 2)
            CurPanelNr = CInt(ClickedButtonName)

            Dim AssociatedPanel As Panel = CType(ColOfPanels.Item(CurPanelNr - 1), Panel)
            AssociatedPanel.Visible = True

            Dim Index As Integer
            For Index = 0 To ColOfPanels.Count - 1
                If Index <> CurPanelNr - 1 Then _
                    CType(ColOfPanels.Item(Index), Panel).Visible = False
            Next

            ' The calculation runs only while CalculationDone is False. get_EingabeParameter must
            ' come first because it fills NachweisM07, which the calculation then uses.
            If CurPanelNr = 5 Then
                If Not CalculationDone Then
                    Me.Cursor = Cursors.WaitCursor
                    Call get_EingabeParameter()

                    'Die Funktion 'Nachweis_M07_ForAllScrews' führt die Berechnung für die Auswahl alle Schrauben durch.

                    Call Nachweis_M07_ForAllScrews(NachweisM07)


                    CalculationDone = True
                    CheckMainNodes(Tree_VM) 'Untersuchen, ob die Eingabedaten ausreichen
                    Me.Cursor = Cursors.Default
                End If

            ElseIf CurPanelNr = 6 Then
                ' Panel 6 makes sure the calculation exists in the same way before drawing, so
                ' opening it directly also computes.
                If Not CalculationDone Then
                    Me.Cursor = Cursors.WaitCursor
                    Call get_EingabeParameter()
                    Call Nachweis_M07_ForAllScrews(NachweisM07)

                    CalculationDone = True
                    CheckMainNodes(Tree_VM) 'Untersuchen, ob die Eingabedaten ausreichen
                    Me.Cursor = Cursors.Default
                End If

                ' Requires a selected node in Tree_VM whose Tag converts to Integer. Without a
                ' selected node the drawing and the results are skipped.
                If Tree_VM.SelectedNode IsNot Nothing Then
                    Dim NodeIndex As Integer = CType(Tree_VM.SelectedNode.Tag, Integer)

                    ' The graphics are initialised and the bitmap cleared to white before
                    ' PaintGraphikM07 draws the connection for the screw chosen in the tree.
                    ' ShowSolutions runs after the drawing.
                    ModulGrafikInitialisieren(PrintArea)
                    InitialisizePrinterPicDisplay(CurSysBMP)
                    PrintArea.Clear(Color.White)

                    PaintGraphikM07(PrintArea, NachweisM07, NameOfCurTBox, True, True, NodeIndex, True)

                    ShowSolutions()
                End If
            End If


            'Punkt (2)
            If CurPanelNr < 6 Then
                'there is no print possibility
                frmMainMDI.MenuItem_0401.Enabled = False
                frmMainMDI.MenuItem_0402.Enabled = False
            Else
                ' The two print menu items are enabled only while panel 6 is shown.
                frmMainMDI.MenuItem_0401.Enabled = True
                frmMainMDI.MenuItem_0402.Enabled = True
            End If
        End If
    End Sub
#End Region

#Region "Berechnung Rahmen"

    ''' <summary>
    ''' Converts the form state into NachweisM07. The connection type works as follows: opt11A with
    ''' opt13 gives HH, opt11A otherwise gives SH, opt11B with opt13 gives HHH, and opt11B otherwise
    ''' gives HSH. Empty or non-numeric text boxes become 0 through Val.
    ''' </summary>
    Private Sub get_EingabeParameter()
        'Eingabeparameter für die Berechnung werden bestimmt.


        '#### 1) Verbindungstyp V_TYP (HH, SH, HHH, HSH)
        If opt11A.Checked Then
            If opt13.Checked Then 'Schichtfolge A
                NachweisM07.V_Typ = "HH"
            Else 'Schichtfolge B oder Standardausführung
                NachweisM07.V_Typ = "SH"
            End If
        Else
            If opt13.Checked Then 'Schichtfolge A
                NachweisM07.V_Typ = "HHH"
            Else 'Schichtfolge B oder Standardausführung
                NachweisM07.V_Typ = "HSH"
            End If
        End If


        '#### 2) Scherfläche Ausführung beachte DinPocket Abschnitt 3.2.3
        If opt11A.Checked Then
            ' The shear-plane multiplier is 2 only for opt11A combined with opt12B. Every opt11B
            ' case uses 1.
            If opt12A.Checked Then
                NachweisM07.ScherflaechenMultiplikator = 1
            Else
                '#### 3 Faktor 2 für die Bestimmung von zulässige Schraubenkraft
                NachweisM07.ScherflaechenMultiplikator = 2
            End If
        Else
            NachweisM07.ScherflaechenMultiplikator = 1
        End If


        '#### 4) 
        NachweisM07.ALFA_Bauteile_RAD = CType( _
                                                Val(txt_ALFA1.Text) / 180 * Math.PI, Single)


        '#### 5) 
        NachweisM07.ALFA_Kraft_RAD = CType(Val(txt_ALFA_XY.Text) / 180 * Math.PI, Single)

        '#### 6)
        NachweisM07.SrParallel = opt31A.Checked
        ' Parallel arrangement (opt31A) gives nFaktor 1; any other arrangement gives 2.
        If NachweisM07.SrParallel Then
            NachweisM07.nFaktor = 1
        Else
            NachweisM07.nFaktor = 2
        End If


        '#### 7)
        NachweisM07.Sr.Setztiefe = Val(txt_sVM.Text)

        ' Degrees are converted to radians as value / 180 * π, so 90 gives about 1.5708.
        NachweisM07.Sr.ALFA_VM_GRAD = Val(txt_BetaSr.Text)
        NachweisM07.Sr.ALFA_VM_RAD = CType( _
                                                (NachweisM07.Sr.ALFA_VM_GRAD) / 180 * Math.PI, Single)

        '#### 9 ####
        NachweisM07.N_d = Val(txt_N_d.Text)


        '#### 10 #### 
        NachweisM07.Nutzung.LED = get_LED(txt_LED.Text)
        ' A result of 0 from get_LED leaves the caption empty. Otherwise the caption is read from
        ' the control whose name is stored in txt_LED.
        If NachweisM07.Nutzung.LED = 0 Then
            NachweisM07.Nutzung.LED_Text = ""
        Else
            NachweisM07.Nutzung.LED_Text = Get_Control(Me, txt_LED.Text).Text
        End If
        '#### 12 #### 
        NachweisM07.Nutzung.NKL = get_NKL(txt_NKL.Text)
        If NachweisM07.Nutzung.NKL = 0 Then
            NachweisM07.Nutzung.NKL_Text = ""
        Else
            NachweisM07.Nutzung.NKL_Text = Get_Control(Me, txt_NKL.Text).Text
        End If



        'Material und FKL der Bauteile bestimmen
        'Bauteil 1
        If dd_MatBauteil1.SelectedIndex = -1 Then
            ' With no selection (SelectedIndex -1) the material name is stored as an empty string.
            NachweisM07.Holz1.MatProp.Material.Name = ""
        Else
            NachweisM07.Holz1.MatProp.Material.Name = CStr(dd_MatBauteil1.SelectedItem)
        End If
        If dd_FKLBauteil1.SelectedIndex = -1 Then
            NachweisM07.Holz1.MatProp.FKL.Name = ""
        Else
            NachweisM07.Holz1.MatProp.FKL.Name = CStr(dd_FKLBauteil1.SelectedItem)
        End If
        NachweisM07.Holz1.MatProp.Material.IndexTabM1 = _
            get_MaterialListIndex(CStr(dd_MatBauteil1.SelectedItem)).IndexTabM1
        NachweisM07.Holz1.MatProp.Material.HWS = _
            get_MaterialListIndex(CStr(dd_MatBauteil1.SelectedItem)).HWS
        NachweisM07.Holz1.MatProp.FKL.Index = Liste1FKL(dd_FKLBauteil1.SelectedIndex).Index
        NachweisM07.Holz1.MatProp.Material.Index = _
            get_MaterialListIndex(CStr(dd_MatBauteil1.SelectedItem)).Index

        NachweisM07.Holz1.t = Val(txt_t1.Text)
        NachweisM07.Holz1.HolzSpalten.SpaltGefahr = _
            get_MaterialListIndex(CStr(dd_MatBauteil1.SelectedItem)).Spaltgefahr
        NachweisM07.Holz1.VM_Schaft = False
        ' For HH, component 1 uses the force angle alone; every other type adds the angle between
        ' the components. For example, 30° plus 80° gives 110°, which is above π/2, so it is
        ' folded to 180° − 110° = 70°.
        If NachweisM07.V_Typ = "HH" Then
            NachweisM07.Holz1.KF_Winkel = NachweisM07.ALFA_Kraft_RAD
        Else
            NachweisM07.Holz1.KF_Winkel = NachweisM07.ALFA_Bauteile_RAD + NachweisM07.ALFA_Kraft_RAD
        End If

        If NachweisM07.Holz1.KF_Winkel > Math.PI / 2 Then
            NachweisM07.Holz1.KF_Winkel = CType(Math.PI - NachweisM07.Holz1.KF_Winkel, Single)
        End If
        ' Negative angles are mirrored. For example, 200° folds to −20° on the line above and
        ' becomes 20° here, so the result lies between 0 and π/2 for sums from −180° to 270°.
        If NachweisM07.Holz1.KF_Winkel < 0 Then NachweisM07.Holz1.KF_Winkel = -NachweisM07.Holz1.KF_Winkel

        'Holzteil 2
        If dd_MatBauteil2.SelectedIndex = -1 Then
            NachweisM07.Holz2.MatProp.Material.Name = ""
        Else
            NachweisM07.Holz2.MatProp.Material.Name = CStr(dd_MatBauteil2.SelectedItem)
        End If
        If dd_FKLBauteil2.SelectedIndex = -1 Then
            NachweisM07.Holz2.MatProp.FKL.Name = ""
        Else
            NachweisM07.Holz2.MatProp.FKL.Name = CStr(dd_FKLBauteil2.SelectedItem)
        End If
        NachweisM07.Holz2.MatProp.Material.IndexTabM1 = _
            get_MaterialListIndex(CStr(dd_MatBauteil2.SelectedItem)).IndexTabM1
        NachweisM07.Holz2.MatProp.Material.HWS = _
            get_MaterialListIndex(CStr(dd_MatBauteil2.SelectedItem)).HWS
        NachweisM07.Holz2.MatProp.FKL.Index = Liste2FKL(dd_FKLBauteil2.SelectedIndex).Index
        NachweisM07.Holz2.MatProp.Material.Index = _
            get_MaterialListIndex(CStr(dd_MatBauteil2.SelectedItem)).Index

        NachweisM07.Holz2.t = Val(txt_t2.Text)
        NachweisM07.Holz2.HolzSpalten.SpaltGefahr = _
            get_MaterialListIndex(CStr(dd_MatBauteil2.SelectedItem)).Spaltgefahr
        NachweisM07.Holz2.VM_Schaft = True
        ' Component 2 uses the force angle alone for HHH and HSH, and the sum for HH and SH. It is
        ' then folded into the same range as component 1.
        If NachweisM07.V_Typ = "HHH" Or NachweisM07.V_Typ = "HSH" Then
            NachweisM07.Holz2.KF_Winkel = NachweisM07.ALFA_Kraft_RAD
        Else
            NachweisM07.Holz2.KF_Winkel = NachweisM07.ALFA_Bauteile_RAD + NachweisM07.ALFA_Kraft_RAD
        End If

        If NachweisM07.Holz2.KF_Winkel > Math.PI / 2 Then
            NachweisM07.Holz2.KF_Winkel = CType(Math.PI - NachweisM07.Holz2.KF_Winkel, Single)
        End If
        If NachweisM07.Holz2.KF_Winkel < 0 Then NachweisM07.Holz2.KF_Winkel = -NachweisM07.Holz2.KF_Winkel

        Dim Tempsc As StatikParameterHolz
        ' For SH, HSH and HHH the two wood records are exchanged, together with their VM_Schaft
        ' flags, and the captions are exchanged to match. In these types Holz1 therefore describes
        ' the second component of the form.
        If NachweisM07.V_Typ = "SH" Or NachweisM07.V_Typ = "HSH" _
            Or NachweisM07.V_Typ = "HHH" Then 'Umtausch
            Tempsc = NachweisM07.Holz1
            NachweisM07.Holz1 = NachweisM07.Holz2
            NachweisM07.Holz2 = Tempsc
            NachweisM07.CaptionHolz1 = grp22.Text
            NachweisM07.CaptionHolz2 = grp21.Text
        Else
            NachweisM07.CaptionHolz1 = grp21.Text
            NachweisM07.CaptionHolz2 = grp22.Text
        End If
        NachweisM07.CaptionStahl = grp23.Text

        'Stahl
        If opt21.Checked Then
            NachweisM07.Stahl.Bezeichnung = opt21.Text
            ' The yield strength is the checked button's Tag divided by 10; a Tag of 3550 gives
            ' 355.
            NachweisM07.Stahl.f_yk = CType(Val(opt21.Tag) / 10, Single)
        Else
            NachweisM07.Stahl.Bezeichnung = opt22.Text
            NachweisM07.Stahl.f_yk = CType(Val(opt22.Tag) / 10, Single)
        End If
        NachweisM07.Stahl.t = Val(txt_tSt.Text)

        ' A single screw is checked only when a screw length is present and a node in Tree_VM is
        ' selected.
        If txt_lSr.Text <> "" AndAlso Tree_VM.SelectedNode IsNot Nothing Then
            ' The selected tree node's Tag is used as an index into SrListe to pick the screw.
            NachweisM07.Sr.MainParas = SrListe(CType(Tree_VM.SelectedNode.Tag, Integer))
            Call Nachweis_M07_SelectedScrew(NachweisM07)
        End If

    End Sub

#End Region

    'Wird aufgerufen, um die Abhängikeit Einfügetiefe im VM (opt11A) Schichtfolge (opt14) auseinander zu setzen
    Private Sub SetztiefeSchalten()
        '2. opt11A und opt14 setztiefe=0.0, Schraubenstück von IVS_XV hat kein hochstehende Mantelklappe
        If (opt11A.Checked And opt14.Checked) _
            Or (opt11B.Checked And opt15.Checked) Then
            ' Single shear with opt14, or double shear with opt15, fixes the depth at 0.0 and
            ' locks the box, even if a value was entered before.
            txt_sVM.Text = "0.0" 'In jedem Fall 0.0, auch bei Edit
            txt_sVM.Enabled = False
        Else
            ' Otherwise the box returns to its enabled state from load time, and check_Setztiefe
            ' runs on the current value.
            txt_sVM.Enabled = sVM_ENABLED
            Call check_Setztiefe()
        End If
    End Sub


End Class
