' Collects the input for a timber connection check (two timber parts, steel part, fastener
' options, load values), runs the calculation and shows the graphic and the results. Each
' radio-button group writes the name of its checked button into a text box, and
' get_EingabeParameter reads those text boxes and the buttons to build one Statik_M03 value. Five
' panels work as an accordion driven by PanelButtonClick. Opening panel 4 or 5 triggers
' Nachweis_M03_ForAllScrews once, guarded by CalculationDone. Load must run first, because it
' fills ColOfPanels and ColOfPanelButtons and creates CurSysBMP, PrintArea and SoluBMP, which the
' click handler uses.
Imports MyControls
Imports System.Math

Partial Public Class frm_Modul03_SOLLAVO
    Inherits System.Windows.Forms.Form

#Region "Eigene Methoden"
    ''' <summary>
    ''' In each block the handlers are attached before the default button is checked, so that check
    ''' reaches the handler. The explicit Text assignment after it still sets the text box if the
    ''' button was already checked, because then no CheckedChanged event fires.
    ''' </summary>
    Private Sub frm_Modul03_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' -------------------------------------------------------------
        ' Initialisiert das Formular (Buttons, Textboxes, ...)
        ' -------------------------------------------------------------

        ' Hintergrundfarbe setzen (Defaultwert sollte mit MDI Form übereinstimmen)
        ' Die Einstellungen können unter Menüpunkt EINSTELLUNGEN/Grafiken geändert werden
        '#########################################################
        Dim GlobalGUI As String = "MELLENIA"
        '#########################################################
        Select Case GlobalGUI
            Case "SOLLAVO"
            Case "TORDETRO"
        End Select
        ' GlobalBackroundColor is shared with the rest of the program, so this form takes the
        ' colour chosen there.
        Me.BackColor = GlobalBackroundColor


        ' ------------------------ Textboxen und Optionfelder definieren --------------------------
        ' Angabe der Nebenklassifizierung
        For Each RadioCtrl As Control In grp_NKL.Controls
            ' Only RadioButton children get the handler; labels or other controls in the group are
            ' passed over.
            If TypeOf RadioCtrl Is RadioButton Then
                Dim CurOpt As RadioButton = RadioCtrl
                AddHandler CurOpt.CheckedChanged, AddressOf optNKL_Changed
            End If
        Next
        opt_NKL1.Checked = True
        ' txt_NKL stores the name of the checked button. get_NKL maps that name to a number, and
        ' Get_Control finds the button again to read its caption.
        CType(txt_NKL, TextBox).Text = "opt_NKL1"
        ' Angabe der Lasteinwirkungsdauer
        For Each RadioCtrl As Control In grp_LED.Controls
            If TypeOf RadioCtrl Is RadioButton Then
                Dim CurOpt As RadioButton = RadioCtrl
                AddHandler CurOpt.CheckedChanged, AddressOf optLED_Changed
            End If
        Next
        opt_LED1.Checked = True
        CType(txt_LED, TextBox).Text = "opt_LED1"

        ' Materialien und Klassifizierung
        AddHandler dd_MatBauteil1.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler dd_MatBauteil2.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler dd_FKLBauteil1.SelectedIndexChanged, AddressOf FKLBauteil_Selected
        AddHandler dd_FKLBauteil2.SelectedIndexChanged, AddressOf FKLBauteil_Selected
        ListeMaterialItialisieren(dd_MatBauteil1, "Modul03-1")
        ListeMaterialItialisieren(dd_MatBauteil2, "Modul03-2")


        ' Verbindungsmittel
        For Each RadioCtrl As Control In grp11.Controls
            If TypeOf RadioCtrl Is RadioButton Then
                Dim CurOpt As RadioButton = RadioCtrl
                AddHandler CurOpt.CheckedChanged, AddressOf optSchnittigkeit_CheckedChanged
            End If
        Next
        ' Checking opt11A runs optSchnittigkeit_CheckedChanged, which enables opt12A/opt12B, sets
        ' txt_sVM and calls BauteileSetzen before the shear-joint default below is set.
        opt11A.Checked = True
        CType(txt_Schnittigkeit, TextBox).Text = "opt11A"

        For Each RadioCtrl As Control In grp14.Controls
            If TypeOf RadioCtrl Is RadioButton Then
                Dim CurOpt As RadioButton = RadioCtrl
                AddHandler CurOpt.CheckedChanged, AddressOf optScherfugen_CheckedChanged
            End If
        Next
        ' The grp14 buttons drive the shear-joint handler, which also decides whether txt_N_d is
        ' enabled.
        opt12A.Checked = True
        CType(txt_Scherfugen, TextBox).Text = "opt12A"

        For Each RadioCtrl As Control In grp12.Controls
            If TypeOf RadioCtrl Is RadioButton Then
                Dim CurOpt As RadioButton = RadioCtrl
                AddHandler CurOpt.CheckedChanged, AddressOf optSchichtfolge_CheckedChanged
            End If
        Next
        ' opt13 is the layer order that get_EingabeParameter turns into V_Typ "HH" or "HHH".
        opt13.Checked = True
        CType(txt_Schichtfolge, TextBox).Text = "opt13"

        For Each RadioCtrl As Control In grp13.Controls
            If TypeOf RadioCtrl Is RadioButton Then
                Dim CurOpt As RadioButton = RadioCtrl
                AddHandler CurOpt.CheckedChanged, AddressOf optVorgebohrt_CheckedChanged
            End If
        Next
        ' opt16A is the default; get_EingabeParameter reads only opt16B.Checked as Vorgebohrt, so
        ' this means not pre-drilled.
        opt16A.Checked = True
        CType(txt_Vorgebohrt, TextBox).Text = "opt16A"

        ' Stahlteil
        For Each RadioCtrl As Control In grp23.Controls
            If TypeOf RadioCtrl Is RadioButton Then
                Dim CurOpt As RadioButton = RadioCtrl
                AddHandler CurOpt.CheckedChanged, AddressOf optStahlguete_CheckedChanged
            End If
        Next
        opt21.Checked = True
        CType(txt_Stahlguete, TextBox).Text = "opt21"
        ' grp23 is moved onto grp21's position and hidden, so the two groups share one spot on the
        ' form.
        With grp23
            .Visible = False
            .Location = grp21.Location
        End With

        ' ------------------------------------------------------------
        ' Durchlaufen der Steuerelemente
        ' ------------------------------------------------------------
        For Each CurControl As Control In Me.Controls
            ' Walks every control recursively so that MyTextBox controls nested in panels and
            ' groups also get their handlers.
            DEFINE_LokalHandler(CurControl)
        Next


        ' ------------------------------------------------------------
        ' Definition der Daten zur Einstellung der Tree-Views
        ' ------------------------------------------------------------
        ' Einstellung des Tree-Views
        VM_TreeInitialisieren(Tree_VM, "")

        ' ------------------------------------------------------------
        ' Panels: Formatieren
        ' ------------------------------------------------------------
        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)

        ' Panels are stacked 25 px apart: k = 0 gives Top 5 and k = 4 gives Top 105. Tag 0 marks a
        ' panel in this upper, stacked position.
        Dim k As Integer
        For k = 0 To ColOfPanels.Count - 1
            Dim CurPnl As Panel = ColOfPanels(k)
            With CurPnl
                .Top = 5 + 25 * k
                .Left = 5
                .Tag = 0
            End With
        Next

        ' ------------------------------------------------------------
        ' Panel-Buttons: Formatieren
        ' ------------------------------------------------------------
        Dim j As Integer
        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)
        For j = 0 To ColOfPanelButtons.Count - 1
            Dim CurBt As Button = ColOfPanelButtons(j)
            ' Each panel button shows image 0 of the main window's tree image list.
            AddHandler CurBt.Click, AddressOf PanelButtonClick
            CurBt.ImageList = frmMainMDI.imgList_TreeViewVM
            CurBt.ImageIndex = 0
        Next
        ' Opens panel 1 through PanelButtonClick, which needs ColOfPanels filled above.
        btn_P01.PerformClick()


        ' -------------------------------------------------------------
        ' Panels: Plazieren der Panels
        ' -------------------------------------------------------------
        PicSystemImage.Left = 5
        PicSystemImage.Top = 405

        ' -------------------------------------------------------------
        ' Initialisieren der Bilddarstellung der Graphic im Ausdruckmodus
        ' -------------------------------------------------------------
        CurSysBMP = New Bitmap(PicSystemImage.Width, PicSystemImage.Height)
        BMPCollection.Clear()
        BMPCollection.Add(CurSysBMP)
        BMPCollection.Add(pic_M03_1.Image)
        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point

        ' -------------------------------------------------------------
        ' Initialisieren der Ergebnisdarstellung
        ' -------------------------------------------------------------
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = SoluBMP

    End Sub

    ''' <summary>
    ''' Each panel can only be up (Tag 0) or 270 px down (Tag 1, 54 steps of 5 px). Panels up to the
    ''' clicked number move up if they are down, and later panels move down if they are up. Example
    ''' from the start: btn_P02 moves panels 3 to 5 from 55, 80, 105 to 325, 350, 375. btn_P04 then
    ''' lifts panels 3 and 4 to 55 and 80, leaving panel 5 at 375, so panel 4's content shows
    ''' between them.
    ''' </summary>
    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Anzeigen des nächsten Panels, so dass die nachfolgenden Panels nach unten verschoben werden
        If TypeOf sender Is Button Then
            Dim CurBT As Button = sender
            ' The panel number is the last two characters of the button name, e.g. "btn_P03" gives
            ' "03", which the comparisons below treat as 3.
            CurPanelNr = Microsoft.VisualBasic.Right(CurBT.Name, 2)

            Dim CurPanel As Panel
            Dim j As Integer
            Dim i As Integer
            For j = 1 To 54
                For i = 1 To ColOfPanels.Count
                    If i <= CurPanelNr Then
                        ' Verschiebe Panels nach oben
                        CurPanel = ColOfPanels(i - 1)
                        If Not CurPanel.Tag = 0 Then
                            CurPanel.Top = CurPanel.Top - 5
                            ' Tag changes only on the last step, so the Tag tests stay the same
                            ' for all 54 steps and each panel moves the full distance or not at
                            ' all.
                            If j = 54 Then
                                CurPanel.Tag = 0
                            End If
                        End If
                    Else
                        ' verschiebe Panels nach unten
                        CurPanel = ColOfPanels(i - 1)
                        If CurPanel.Tag = 0 Then
                            CurPanel.Top = CurPanel.Top + 5
                            If j = 54 Then
                                CurPanel.Tag = 1
                            End If
                        End If
                    End If
                Next
            Next

            ' Panels 1 to 3 only collect input; only panels 4 and 5 compute.
            Select Case CurPanelNr
                Case 4
                    ' The calculation runs only while CalculationDone is False and sets it True.
                    ' Later visits to panel 4 or 5 reuse NachweisM03 until the flag is cleared
                    ' again.
                    If CalculationDone = False Then
                        Me.Cursor = Cursors.WaitCursor
                        NachweisM03 = get_EingabeParameter()
                        Nachweis_M03_ForAllScrews(NachweisM03)
                        CalculationDone = True
                        ' ------------------------------------------------------------
                        ' Checkliste im Tree-View verwalten
                        ' ------------------------------------------------------------
                        CheckMainNodes(Tree_VM)
                        Me.Cursor = Cursors.Default
                    End If
                    ' Nix zu drucken...

                Case 5
                    If CalculationDone = False Then
                        Me.Cursor = Cursors.WaitCursor
                        NachweisM03 = get_EingabeParameter()
                        Nachweis_M03_ForAllScrews(NachweisM03)
                        CalculationDone = True
                        Me.Cursor = Cursors.Default
                    End If

                    ' Needs a selected node in Tree_VM, else the drawing and the results are
                    ' skipped. Its Tag is the integer passed to PaintGraphikM03 to choose what is drawn.
                    If Tree_VM.SelectedNode IsNot Nothing Then
                        Dim CurVM_Tag As Integer = CType(Tree_VM.SelectedNode.Tag, Integer)
                        ' The graphics settings are set up and the bitmap is passed to the display
                        ' before drawing, and the surface is cleared to white so nothing from an
                        ' earlier node stays visible.
                        ModulGrafikInitialisieren(PrintArea)
                        InitialisizePrinterPicDisplay(CurSysBMP)
                        PrintArea.Clear(Color.White)
                        PaintGraphikM03(PrintArea, NachweisM03, NameOfCurTBox, True, True, CurVM_Tag, True)
                        ShowSolutions()
                    End If

            End Select

            ' ------------------------------------------------------------
            ' Menüpunkt zur Unterscheidung Check auf alle Verbindungsmittel oder aktuelles Verbindungsmittel
            ' ------------------------------------------------------------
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
    ''' Builds the parameters in the function's implicit return value; fields not set here keep the
    ''' structure's default values. Text fields are read with Val, so empty or non-numeric text
    ''' gives 0.
    ''' </summary>
    Private Function get_EingabeParameter() As Statik_M03
        ' ------------------------------------------------------------
        ' Übernahme aller Eingaben
        ' ------------------------------------------------------------

        get_EingabeParameter.Connection.VM.von1zu2 = True
        get_EingabeParameter.Connection.ZwischenSchichtVorh = False
        get_EingabeParameter.Connection.VerstaerkungVorh = False
        ' Degrees to radians, e.g. 30 gives 30 / 180 * PI = 0.5236.
        get_EingabeParameter.Connection.ALFA_RAD = (Val(txt_ALFA1.Text) / 180) * PI
        get_EingabeParameter.Connection.ALFA_XY_RAD = (Val(txt_ALFA_XY.Text) / 180) * PI
        ' An empty field means 90 degrees; Val("") would otherwise give 0.
        If txt_BetaSr.Text = "" Then
            get_EingabeParameter.Connection.VM.ALFA_VM_GRAD = 90
        Else
            get_EingabeParameter.Connection.VM.ALFA_VM_GRAD = Val(txt_BetaSr.Text)
        End If

        get_EingabeParameter.Connection.VM.Vorgebohrt = opt16B.Checked

        ' The multiplier is 2 only when opt11A is checked and opt12A is not; every other
        ' combination gives 1.
        If opt11A.Checked Then
            If opt12A.Checked Then
                get_EingabeParameter.Connection.ScherflaechenMultiplikator = 1
            Else
                get_EingabeParameter.Connection.ScherflaechenMultiplikator = 2
            End If
        Else
            get_EingabeParameter.Connection.ScherflaechenMultiplikator = 1
        End If

        get_EingabeParameter.Connection.VM.Setztiefe = Val(txt_sVM.Text)


        ' opt11A with opt13 gives "HH" and opt11A without it gives "SH". Otherwise opt13 gives
        ' "HHH" and its absence gives "HSH". The code below branches on these strings.
        If opt11A.Checked Then
            If opt13.Checked Then
                get_EingabeParameter.Connection.V_Typ = "HH"
            Else
                get_EingabeParameter.Connection.V_Typ = "SH"
            End If
        Else
            If opt13.Checked Then
                get_EingabeParameter.Connection.V_Typ = "HHH"
            Else
                get_EingabeParameter.Connection.V_Typ = "HSH"
            End If
        End If
        get_EingabeParameter.Connection.MessageOnError = False
        get_EingabeParameter.V_d = Val(txt_V_d.Text)
        get_EingabeParameter.N_d = Val(txt_N_d.Text)
        get_EingabeParameter.LED = get_LED(txt_LED.Text)
        ' 0 means the stored button name was not matched, so the caption is left empty instead of
        ' looking up a control.
        If get_EingabeParameter.LED = 0 Then
            get_EingabeParameter.LED_Text = ""
        Else
            get_EingabeParameter.LED_Text = Get_Control(Me, txt_LED.Text).Text
        End If
        get_EingabeParameter.NKL = get_NKL(txt_NKL.Text)
        If get_EingabeParameter.NKL = 0 Then
            get_EingabeParameter.NKL_Text = ""
        Else
            get_EingabeParameter.NKL_Text = Get_Control(Me, txt_NKL.Text).Text
        End If


        If Me.dd_MatBauteil1.SelectedIndex = -1 Then
            get_EingabeParameter.Connection.Holz1.MatProp.Material.Name = ""
        Else
            get_EingabeParameter.Connection.Holz1.MatProp.Material.Name = CType(Me.dd_MatBauteil1.SelectedItem, System.String)
        End If

        get_EingabeParameter.Connection.Holz1.MatProp.Material.IndexTabM1 = get_MaterialListIndex(CType(Me.dd_MatBauteil1.SelectedItem, System.String)).IndexTabM1
        get_EingabeParameter.Connection.Holz1.MatProp.Material.HWS = get_MaterialListIndex(CType(Me.dd_MatBauteil1.SelectedItem, System.String)).HWS
        ' The class comes from Liste1FKL at the dropdown's SelectedIndex, so a class must be
        ' selected in dd_FKLBauteil1.
        get_EingabeParameter.Connection.Holz1.MatProp.FKL.Index = CType(Liste1FKL(Me.dd_FKLBauteil1.SelectedIndex), PrivateListeFKLn).Index
        get_EingabeParameter.Connection.Holz1.MatProp.Material.Index = get_MaterialListIndex(CType(Me.dd_MatBauteil1.SelectedItem, System.String)).Index
        get_EingabeParameter.Connection.Holz1.t = Val(txt_t1.Text)
        get_EingabeParameter.Connection.Holz1.HolzSpalten.SpaltGefahr = get_MaterialListIndex(CType(Me.dd_MatBauteil1.SelectedItem, System.String)).Spaltgefahr
        get_EingabeParameter.Connection.Holz1.VM_Schaft = False

        ' Part 1's angle uses only ALFA_XY for "HH" and the sum of both angles otherwise. It is
        ' then folded toward 0 to 90 degrees: 60 + 45 = 105 degrees becomes 180 - 105 = 75, and
        ' -20 becomes 20.
        If get_EingabeParameter.Connection.V_Typ = "HH" Then
            get_EingabeParameter.Connection.Holz1.KF_Winkel = get_EingabeParameter.Connection.ALFA_XY_RAD
        Else
            get_EingabeParameter.Connection.Holz1.KF_Winkel = get_EingabeParameter.Connection.ALFA_RAD + get_EingabeParameter.Connection.ALFA_XY_RAD
        End If
        If get_EingabeParameter.Connection.Holz1.KF_Winkel > PI / 2 Then
            get_EingabeParameter.Connection.Holz1.KF_Winkel = PI - get_EingabeParameter.Connection.Holz1.KF_Winkel
        End If
        If get_EingabeParameter.Connection.Holz1.KF_Winkel < 0 Then
            get_EingabeParameter.Connection.Holz1.KF_Winkel = -get_EingabeParameter.Connection.Holz1.KF_Winkel
        End If


        If Me.dd_MatBauteil2.SelectedIndex = -1 Then
            get_EingabeParameter.Connection.Holz2.MatProp.Material.Name = ""
        Else
            get_EingabeParameter.Connection.Holz2.MatProp.Material.Name = CType(Me.dd_MatBauteil2.SelectedItem, System.String)
        End If
        get_EingabeParameter.Connection.Holz2.MatProp.Material.IndexTabM1 = get_MaterialListIndex(CType(Me.dd_MatBauteil2.SelectedItem, System.String)).IndexTabM1
        get_EingabeParameter.Connection.Holz2.MatProp.Material.HWS = get_MaterialListIndex(CType(Me.dd_MatBauteil2.SelectedItem, System.String)).HWS
        get_EingabeParameter.Connection.Holz2.MatProp.FKL.Index = CType(Liste2FKL(Me.dd_FKLBauteil2.SelectedIndex), PrivateListeFKLn).Index
        get_EingabeParameter.Connection.Holz2.MatProp.Material.Index = get_MaterialListIndex(CType(Me.dd_MatBauteil2.SelectedItem, System.String)).Index
        get_EingabeParameter.Connection.Holz2.t = Val(txt_t2.Text)
        get_EingabeParameter.Connection.Holz2.HolzSpalten.SpaltGefahr = get_MaterialListIndex(CType(Me.dd_MatBauteil2.SelectedItem, System.String)).Spaltgefahr
        ' Part 2 is marked as the one carrying the fastener shank; part 1 is not.
        get_EingabeParameter.Connection.Holz2.VM_Schaft = True
        ' Part 2 takes the opposite rule from part 1: ALFA_XY alone for "HHH" and "HSH", the sum
        ' otherwise.
        If get_EingabeParameter.Connection.V_Typ = "HHH" Or get_EingabeParameter.Connection.V_Typ = "HSH" Then
            get_EingabeParameter.Connection.Holz2.KF_Winkel = get_EingabeParameter.Connection.ALFA_XY_RAD
        Else
            get_EingabeParameter.Connection.Holz2.KF_Winkel = get_EingabeParameter.Connection.ALFA_RAD + get_EingabeParameter.Connection.ALFA_XY_RAD
        End If
        If get_EingabeParameter.Connection.Holz2.KF_Winkel > PI / 2 Then
            get_EingabeParameter.Connection.Holz2.KF_Winkel = PI - get_EingabeParameter.Connection.Holz2.KF_Winkel
        End If
        If get_EingabeParameter.Connection.Holz2.KF_Winkel < 0 Then
            get_EingabeParameter.Connection.Holz2.KF_Winkel = -get_EingabeParameter.Connection.Holz2.KF_Winkel
        End If

        ' For every type except "HH" the two parts swap. Holz1 then holds the data read from
        ' dd_MatBauteil2, including VM_Schaft = True.
        If (get_EingabeParameter.Connection.V_Typ = "SH") Or (get_EingabeParameter.Connection.V_Typ = "HSH") Or (get_EingabeParameter.Connection.V_Typ = "HHH") Then
            Dim CurTemp As StatikParameterHolz
            CurTemp = get_EingabeParameter.Connection.Holz1
            get_EingabeParameter.Connection.Holz1 = get_EingabeParameter.Connection.Holz2
            get_EingabeParameter.Connection.Holz2 = CurTemp
        End If

        get_EingabeParameter.Connection.Verstaerkung.t = 0
        If opt21.Checked Then
            get_EingabeParameter.Connection.Stahl.Bezeichnung = opt21.Text
            ' The steel strength is the checked button's Tag divided by 10, and the steel
            ' thickness below is also the entered value divided by 10, e.g. 80 gives 8.
            get_EingabeParameter.Connection.Stahl.f_yk = Val(opt21.Tag) / 10
        Else
            get_EingabeParameter.Connection.Stahl.Bezeichnung = opt22.Text
            get_EingabeParameter.Connection.Stahl.f_yk = Val(opt22.Tag) / 10
        End If
        get_EingabeParameter.Connection.Stahl.t = Val(txt_tSt.Text) / 10
        ' Fastener group 5 and no corrosion risk are fixed here and cannot be changed on this
        ' form.
        get_EingabeParameter.Connection.VM.VM_Grp = 5
        get_EingabeParameter.Korrosionsgefahr = False

    End Function

    ''' <summary>
    ''' CheckedChanged fires for both the button being cleared and the one being checked, so only
    ''' the checked one writes its name. The comparison skips writing a name that is already stored.
    ''' </summary>
    Private Sub optNKL_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' bei Optionsänderung
        ' -Übergeben der ControlClass in Textbox um Selecteditem zu speichern
        If TypeOf sender Is RadioButton Then
            Dim CurRB As RadioButton = sender
            If CurRB.Checked And Not txt_NKL.Text = CurRB.Name Then
                txt_NKL.Text = CurRB.Name
            End If
        End If

    End Sub

    Private Sub optLED_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' bei Optionsänderung
        ' -Übergeben der ControlClass in Textbox um Selecteditem zu speichern
        If TypeOf sender Is RadioButton Then
            Dim CurRB As RadioButton = sender
            If CurRB.Checked And Not txt_LED.Text = CurRB.Name Then
                txt_LED.Text = CurRB.Name
            End If
        End If
    End Sub

    ''' <summary>
    ''' Visits children before the control itself, at any depth. Each MyTextBox gets Enter,
    ''' TextChanged and Leave handlers and is added to ColOfMyControlInM03, so calling this twice on
    ''' the same controls would attach every handler twice.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)
        ' ------------------------------------------------------------
        ' Durchlaufen aller Steuerelemente und Festlegen der Eingabeparameter
        ' ------------------------------------------------------------
        If CurControl.Controls.Count <> 0 Then
            Dim LoacControlElement As Control

            For Each LoacControlElement In CurControl.Controls
                DEFINE_LokalHandler(LoacControlElement)
            Next
        End If

        If TypeOf CurControl Is MyTextBox Then
            Dim CurTBox As MyTextBox = CurControl
            AddHandler CurTBox.Enter, AddressOf Me.TBoxM03Enter
            AddHandler CurTBox.TextChanged, AddressOf Me.TBoxM03TextChanged
            AddHandler CurTBox.Leave, AddressOf Me.TBoxM03Leave
            ColOfMyControlInM03.Add(CurTBox)
        End If
    End Sub

    Private Sub optSchnittigkeit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurRB As RadioButton = sender
            If CurRB.Checked = True Then
                If Not txt_Schnittigkeit.Text = CurRB.Name Then
                    txt_Schnittigkeit.Text = CurRB.Name
                End If

                'Bemerkung Einschnittige Verbindung kann nicht durch Scherfugen verstärkt werden
                Dim Aktiv As Boolean
                ' Outside opt11A, opt12B is forced and both shear-joint buttons are locked.
                ' Forcing opt12B also runs optScherfugen_CheckedChanged, which clears and disables
                ' txt_N_d.
                If opt11A.Checked Then
                    Aktiv = True
                Else
                    Aktiv = False
                    opt12B.Checked = True
                End If
                opt12A.Enabled = Aktiv
                opt12B.Enabled = Aktiv

                'Bemerkung 2: Einschnittige Verb. mit StbH zur Krafteinleitung kann nicht gebohrt
                '             werden
                If (opt11A.Checked And opt14.Checked) Or (opt11B.Checked And opt15.Checked) Then
                    txt_sVM.Text = "0.0"
                    txt_sVM.Enabled = False
                Else
                    txt_sVM.Enabled = True
                End If

                ' The parts are reset and the picture box is invalidated so the sketch is redrawn
                ' for the new option.
                BauteileSetzen()
                PicSystemImage.Invalidate()

            End If
        End If
    End Sub

    Private Sub optScherfugen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurRB As RadioButton = sender
            If CurRB.Checked = True Then
                If Not txt_Scherfugen.Text = CurRB.Name Then
                    txt_Scherfugen.Text = CurRB.Name
                End If

                'Bemerkung 3: Bei Verstärkung einer einschnittigen Verbindung mit Scherfugen Verstärkung, 1-schnittig aber sowie
                '             Bei Vorgebohrte Bolzen oder Dübel V_type E oder F/E keine Axiale Belastung möglich
                If opt12B.Checked Or opt16B.Checked Then
                    txt_N_d.Text = ""
                    txt_N_d.Enabled = False
                Else
                    txt_N_d.Enabled = True
                End If
                PicSystemImage.Invalidate()
            End If

        End If
    End Sub

    Private Sub optSchichtfolge_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurRB As RadioButton = sender
            If CurRB.Checked = True Then
                If Not txt_Schichtfolge.Text = CurRB.Name Then
                    txt_Schichtfolge.Text = CurRB.Name
                End If

                BauteileSetzen()
                PicSystemImage.Invalidate()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Repeats the axial-load rule from the shear-joint handler so it holds whichever of the two
    ''' groups changes last; unlike that handler it does not redraw the picture.
    ''' </summary>
    Private Sub optVorgebohrt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurRB As RadioButton = sender
            If CurRB.Checked = True Then
                If Not txt_Vorgebohrt.Text = CurRB.Name Then
                    txt_Vorgebohrt.Text = CurRB.Name
                End If

                'Bemerkung 3: Bei Verstärkung einer einschnittigen Verbindung mit Scherfugen Verstärkung, 1-schnittig aber sowie
                '             Bei Vorgebohrte Bolzen oder Dübel V_type E oder F/E keine Axiale Belastung möglich
                If opt12B.Checked Or opt16B.Checked Then
                    txt_N_d.Text = ""
                    txt_N_d.Enabled = False
                Else
                    txt_N_d.Enabled = True
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Only records the checked name; get_EingabeParameter reads opt21 and opt22 directly for the
    ''' steel values.
    ''' </summary>
    Private Sub optStahlguete_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim CurRB As RadioButton = sender
            If CurRB.Checked And Not txt_Stahlguete.Text = CurRB.Name Then
                txt_Stahlguete.Text = CurRB.Name
            End If
        End If
    End Sub

#End Region

End Class
