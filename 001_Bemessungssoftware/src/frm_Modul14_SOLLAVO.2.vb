' Collects the input for a timber connection check with screws, runs it and shows the system
' drawing and results. On load the form wires radio groups, load-duration buttons, material combos
' and every nested custom text box to handlers, then stacks five panels and opens the first. Radio
' handlers copy the checked button's name into text boxes, which get_EingabeParameter later reads
' together with the other fields into NachweisM14 and EinzelLastfall. Opening panel 4 or 5 runs
' that read and the check only while CalculationDone is False. Panel 5 also draws the screw
' selected in Tree_VM into the shared PrintArea bitmap.
Option Explicit On
Imports MyControls
Partial Public Class frm_Modul14_SOLLAVO
    Inherits System.Windows.Forms.Form

    Private Sub frm_Modul14_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Indices 0 to 3 exist afterwards; get_EingabeParameter fills 1 to 3 (H, Q1, Q2).
        ReDim EinzelLastfall(3)

        Me.BackColor = GlobalBackroundColor

        Dim CurCon As Control
        For Each CurCon In grp_NKL.Controls
            If TypeOf CurCon Is RadioButton Then
                ' Every radio button directly inside grp_NKL reports to optNKL_Changed, which
                ' mirrors the checked button's name into txt_NKL.
                AddHandler CType(CurCon, RadioButton).CheckedChanged, AddressOf Me.optNKL_Changed
            End If
        Next

        ' Initialisierung des Windows-Formulars
        opt_NKL1.Checked = True
        ' Setting Checked raises CheckedChanged only if the value actually changes, so the text is
        ' also set here for the case where opt_NKL1 was already checked.
        txt_NKL.Text = "opt_NKL1"

        For Each CurCon In grp32.Controls
            If TypeOf CurCon Is RadioButton Then
                AddHandler CType(CurCon, RadioButton).CheckedChanged, AddressOf Me.AnordnungVM_Changed
            End If
        Next
        ' The handler is already attached, so this check runs AnordnungVM_Changed, which also sets
        ' the screw angle text and the pre-drilling checkbox.
        opt32A.Checked = True
        txt_VMAnordnung.Text = "opt32A"

        For Each CurCon In grp34.Controls
            If TypeOf CurCon Is RadioButton Then
                AddHandler CType(CurCon, RadioButton).CheckedChanged, AddressOf Me.EinbringrichtungVM_Changed
            End If
        Next
        opt33A.Checked = True
        txt_Richtung.Text = "opt33A"

        ' Both load-duration buttons share one click and one text handler; get_EingabeParameter
        ' reads their class with get_KLED_fromButton.
        AddHandler btn_31.Click, AddressOf Me.btnKLED_Click
        AddHandler btn_32.Click, AddressOf Me.btnKLED_Click
        AddHandler btn_31.TextChanged, AddressOf Me.btnKLED_TextChanged
        AddHandler btn_32.TextChanged, AddressOf Me.btnKLED_TextChanged


        ' The handlers are attached before the lists are filled, so a selection made while filling
        ' already refills the matching FKL list.
        AddHandler dd_MatBauteil1.SelectedIndexChanged, AddressOf Me.MatBauteil_Selected
        AddHandler dd_MatBauteil2.SelectedIndexChanged, AddressOf Me.MatBauteil_Selected

        AddHandler dd_FKLBauteil1.SelectedIndexChanged, AddressOf Me.FKLBauteil_Selected
        AddHandler dd_FKLBauteil2.SelectedIndexChanged, AddressOf Me.FKLBauteil_Selected

        ListeMaterialItialisieren(dd_MatBauteil1, "Modul14-1")
        ListeMaterialItialisieren(dd_MatBauteil2, "Modul14-2")

        Dim CurControl As Control
        ' DEFINE_LokalHandler recurses, so text boxes nested inside group boxes and panels are
        ' wired too, not only direct children of the form.
        For Each CurControl In Me.Controls
            DEFINE_LokalHandler(CurControl)
        Next

        VM_TreeInitialisieren(Tree_VM, "")

        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)

        Dim curPanel As Panel
        Dim i As Integer
        ' Panels start stacked 25 points apart (P01 at 5, P05 at 105); Tag 0 marks a panel as
        ' being in its upper position.
        For i = 0 To ColOfPanels.Count - 1
            curPanel = CType(ColOfPanels.Item(i), Panel)
            With curPanel
                .Top = 5 + (25 * i)
                .Left = 5
                .Tag = 0
            End With
        Next

        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)

        Dim curButton As Button
        Dim z As Integer
        ' Each panel button gets the same click handler, which reads the panel number from the
        ' button's name.
        For z = 0 To ColOfPanelButtons.Count - 1
            curButton = CType(ColOfPanelButtons.Item(z), Button)
            AddHandler curButton.Click, AddressOf Me.PanelButtonClick
            curButton.ImageList = frmMainMDI.imgList_TreeViewVM
            curButton.ImageIndex = 0
        Next

        ' Opening panel 1 moves P02 to P05 down by 270 points each (54 steps of 5), so P02 ends at
        ' 300 and P05 at 375.
        btn_P01.PerformClick()
        PicSystemImage.Left = 5
        PicSystemImage.Top = 405

        ' The drawing uses points as page unit, so coordinates passed to PaintGraphikM14 are in
        ' points on an 800 by 450 pixel bitmap.
        CurSysBMP = New Bitmap(800, 450)
        BMPCollection.Clear()
        BMPCollection.Add(CurSysBMP)
        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point

        ' The result bitmap takes the picture box size at load time; frm_Modul14_Resize does not
        ' recreate it.
        SoluBMP = New Bitmap(Me.PicErgebnis.ClientSize.Width, Me.PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = SoluBMP

    End Sub
    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is Button Then
            Dim CurButton As Button = CType(sender, Button)

            ' The last two characters of the button name give the panel number, e.g. "btn_P03"
            ' gives 3; a name not ending in two digits makes the conversion throw.
            CurPanelNr = CType(Strings.Right(CurButton.Name, 2), Integer)

            ' 54 steps of 5 points move a panel by 270 points in total, the same distance used
            ' when the form opened.
            Dim di_max As Integer = 54

            ' Panels up to the chosen one move up if they are down (Tag not 0), later panels move
            ' down if they are up. Tag flips only on the last step, so the test holds for all 54
            ' steps. Example: with panel 1 open, clicking 3 moves P02 and P03 up and leaves P04
            ' and P05 down.
            For di As Integer = 1 To di_max
                For i As Integer = 1 To ColOfPanels.Count
                    If i <= CurPanelNr Then
                        Dim CurPanel As Panel = CType(ColOfPanels.Item(i - 1), Panel)
                        If Not CurPanel.Tag = 0 Then
                            CurPanel.Top = CurPanel.Top - 5
                            If di = di_max Then CurPanel.Tag = 0
                        End If
                    Else
                        Dim CurPanel As Panel = CType(ColOfPanels.Item(i - 1), Panel)
                        If CurPanel.Tag = 0 Then
                            CurPanel.Top = CurPanel.Top + 5
                            If di = di_max Then CurPanel.Tag = 1
                        End If
                    End If
                Next
            Next

            ' Panels 4 and 5 both need results, so whichever opens first reads the inputs and runs
            ' the check. Later openings reuse the results while CalculationDone stays True.
            Select Case CurPanelNr
                Case 4
                    If Not CalculationDone Then
                        Me.Cursor = Cursors.WaitCursor
                        get_EingabeParameter()
                        Nachweis_M14_ForAllScrews(NachweisM14)
                        CalculationDone = True
                        CheckMainNodes(Tree_VM)
                        Me.Cursor = Cursors.Default
                    End If
                Case 5
                    If Not CalculationDone Then
                        Me.Cursor = Cursors.WaitCursor
                        get_EingabeParameter()
                        Nachweis_M14_ForAllScrews(NachweisM14)
                        CalculationDone = True
                        CheckMainNodes(Tree_VM)
                        Me.Cursor = Cursors.Default
                    End If

                    ' The system and the results need a selected screw node in Tree_VM. Its Tag holds
                    ' the index of the screw to draw.
                    If Tree_VM.SelectedNode IsNot Nothing AndAlso IsNumeric(Tree_VM.SelectedNode.Tag) Then
                        ' The node's Tag is the screw index passed to PaintGraphikM14.
                        Dim CurSr As Integer = CInt(Tree_VM.SelectedNode.Tag)

                        ' The graphics are set up again and cleared to white before each drawing,
                        ' so an earlier screw does not show through.
                        ModulGrafikInitialisieren(PrintArea)
                        InitialisizePrinterPicDisplay(CType(CurSysBMP, Bitmap))

                        PrintArea.Clear(Color.White)
                        PaintGraphikM14(PrintArea, NachweisM14, NameOfCurTBox, True, True, CurSr, True)
                        ShowSolutions()
                    End If

            End Select

            ' Menu items 0401 and 0402 are enabled only while panel 5 is open.
            If CurPanelNr < 5 Then
                frmMainMDI.MenuItem_0401.Enabled = False
                frmMainMDI.MenuItem_0402.Enabled = False
            Else
                frmMainMDI.MenuItem_0401.Enabled = True
                frmMainMDI.MenuItem_0402.Enabled = True
            End If

        End If
    End Sub
    Private Sub get_EingabeParameter()

        '**********************************
        '
        '    EINGABEPARAMETER DES SYSTEMS
        '
        '**********************************
        NachweisM14.Eingabe.LSys = Val(txt_LSys.Text) * 100

        ' The combos for component 2 feed Holz1, and those for component 1 feed Holz2. With no
        ' selection the name becomes an empty string.
        If dd_MatBauteil2.SelectedIndex = -1 Then
            NachweisM14.Para.Holz1.MatProp.Material.Name = ""
        Else
            NachweisM14.Para.Holz1.MatProp.Material.Name = dd_MatBauteil2.SelectedItem
        End If
        ' get_MaterialListIndex is called once per field with the same selected item, and each
        ' call's result supplies one value.
        NachweisM14.Para.Holz1.MatProp.Material.IndexTabM1 = get_MaterialListIndex(dd_MatBauteil2.SelectedItem).IndexTabM1
        NachweisM14.Para.Holz1.MatProp.Material.IndexTabM2 = get_MaterialListIndex(dd_MatBauteil2.SelectedItem).IndexTabM2
        NachweisM14.Para.Holz1.MatProp.Material.HWS = get_MaterialListIndex(dd_MatBauteil2.SelectedItem).HWS
        NachweisM14.Para.Holz1.MatProp.FKL.Index = Liste2FKL(dd_FKLBauteil2.SelectedIndex).Index
        If dd_FKLBauteil2.SelectedIndex = -1 Then
            NachweisM14.Para.Holz1.MatProp.FKL.Name = ""
        Else
            NachweisM14.Para.Holz1.MatProp.FKL.Name = dd_FKLBauteil2.SelectedItem
        End If
        NachweisM14.Para.Holz1.MatProp.Material.Index = get_MaterialListIndex(dd_MatBauteil2.SelectedItem).Index
        NachweisM14.Para.Holz1.t = Val(txt_b2.Text)
        NachweisM14.Para.Holz1.h = Val(txt_h2.Text)
        NachweisM14.Para.Holz1.Querschnittswerte.QuerschnittsID = 1
        NachweisM14.Para.Holz1.HolzSpalten.SpaltGefahr = get_MaterialListIndex(dd_MatBauteil2.SelectedItem).Spaltgefahr
        ' Only Holz2 is marked as holding the screw shank. Both parts use a force-to-grain angle
        ' of π/2, i.e. 90 degrees.
        NachweisM14.Para.Holz1.VM_Schaft = False
        NachweisM14.Para.Holz1.KF_Winkel = Math.PI / 2

        ' One component with timber reinforcement is fixed, so the block below always runs and
        ' V_Typ is "HH" before the group rule further down.
        NachweisM14.Eingabe.nBauteile = 1
        NachweisM14.Eingabe.VerstaerkungHolz = True
        NachweisM14.Para.V_Typ = "HH"
        If NachweisM14.Eingabe.VerstaerkungHolz Then
            If dd_MatBauteil1.SelectedIndex = -1 Then
                NachweisM14.Para.Holz2.MatProp.Material.Name = ""
            Else
                NachweisM14.Para.Holz2.MatProp.Material.Name = dd_MatBauteil1.SelectedItem
            End If
            NachweisM14.Para.Holz2.MatProp.Material.IndexTabM1 = get_MaterialListIndex(dd_MatBauteil1.SelectedItem).IndexTabM1
            NachweisM14.Para.Holz2.MatProp.Material.IndexTabM2 = get_MaterialListIndex(dd_MatBauteil1.SelectedItem).IndexTabM2
            NachweisM14.Para.Holz2.MatProp.Material.HWS = get_MaterialListIndex(dd_MatBauteil1.SelectedItem).HWS
            NachweisM14.Para.Holz2.MatProp.FKL.Index = Liste1FKL(dd_FKLBauteil1.SelectedIndex).Index
            If dd_FKLBauteil1.SelectedIndex = -1 Then
                NachweisM14.Para.Holz2.MatProp.FKL.Name = ""
            Else
                NachweisM14.Para.Holz2.MatProp.FKL.Name = dd_FKLBauteil1.SelectedItem
            End If
            NachweisM14.Para.Holz2.MatProp.Material.Index = get_MaterialListIndex(dd_MatBauteil1.SelectedItem).Index
            NachweisM14.Para.Holz2.t = Val(txt_b1.Text)
            NachweisM14.Para.Holz2.h = Val(txt_h1.Text)
            NachweisM14.Para.Holz2.Querschnittswerte.QuerschnittsID = 1
            NachweisM14.Para.Holz2.HolzSpalten.SpaltGefahr = get_MaterialListIndex(dd_MatBauteil1.SelectedItem).Spaltgefahr
            NachweisM14.Para.Holz2.VM_Schaft = True
            NachweisM14.Para.Holz2.KF_Winkel = Math.PI / 2
        End If

        '*****************************
        'EINGABEPARAMETER FÜR TYP "HH"
        '*****************************
        If opt33A.Checked Then
            NachweisM14.Eingabe.RichtungVH = True
            NachweisM14.Para.VM.von1zu2 = True
        Else
            NachweisM14.Eingabe.RichtungVH = False
            NachweisM14.Para.VM.von1zu2 = False
        End If

        ' VM_Grp 5 is above 3, so the group rule further down always takes its first branch and
        ' yields multiplier 1 and V_Typ "HH".
        NachweisM14.Para.VM.VM_Grp = 5
        If cbox_31.Checked Then
            NachweisM14.Para.VM.Vorgebohrt = True
        Else
            NachweisM14.Para.VM.Vorgebohrt = False
        End If
        NachweisM14.Para.VM.Setztiefe = Val(txt_sVM.Text)

        ' opt32A gives two screws, every other arrangement one.
        If opt32A.Checked Then
            NachweisM14.Eingabe.nVM = 2
        Else
            NachweisM14.Eingabe.nVM = 1
        End If
        NachweisM14.Eingabe.ALFA_Sr_GRAD = Val(txt_ALFA_Sr_GRAD.Text)
        ' Degrees to radians, e.g. 45 gives π·45/180 ≈ 0.785.
        NachweisM14.Eingabe.ALFA_Sr_RAD = (Math.PI * NachweisM14.Eingabe.ALFA_Sr_GRAD) / 180
        NachweisM14.Eingabe.aVerstaerkung = 0

        '************************
        'EINGABEPARAMETER FÜR NKL
        '************************
        NachweisM14.Eingabe.Nutzung.NKL = get_NKL(CType(txt_NKL.Text, String))

        ' When get_NKL returns 0 the text stays empty; otherwise it is the Tag of the control
        ' whose name txt_NKL holds.
        If NachweisM14.Eingabe.Nutzung.NKL = 0 Then
            NachweisM14.Eingabe.Nutzung.NKL_Text = ""
        Else
            NachweisM14.Eingabe.Nutzung.NKL_Text = CType(Get_Control(Me, CType(txt_NKL.Text, String)).Tag, String)
        End If

        'Eingabeparameter Lastfall H
        Dim i As Integer = 1
        ' Load case H always has duration class 1; Q1 and Q2 take theirs from btn_31 and btn_32.
        EinzelLastfall(i).ID_LF = 0
        EinzelLastfall(i).KLED = 1
        EinzelLastfall(i).LGrp = 0
        EinzelLastfall(i).Beschreibung = lab_t31head.Text
        ' ReDim creates a new zeroed array of size 2 by AnzIntervalle+1 on every call, so earlier
        ' internal forces are dropped.
        ReDim EinzelLastfall(i).SG(1, AnzIntervalle)
        EinzelLastfall(i).Aussergew = False

        'Eingabeparameter Lastfall Q1
        Dim j As Integer = 2
        EinzelLastfall(j).ID_LF = 1
        EinzelLastfall(j).KLED = get_KLED_fromButton(btn_31)
        EinzelLastfall(j).LGrp = 0
        EinzelLastfall(j).Beschreibung = lab_t32head.Text
        ReDim EinzelLastfall(j).SG(1, AnzIntervalle)
        EinzelLastfall(j).Aussergew = False

        'Eingabeparameter Lastfall Q2
        Dim k As Integer = 3
        EinzelLastfall(k).ID_LF = 2
        EinzelLastfall(k).KLED = get_KLED_fromButton(btn_32)
        EinzelLastfall(k).LGrp = 0
        EinzelLastfall(k).Beschreibung = lab_t39head.Text
        ReDim EinzelLastfall(k).SG(1, AnzIntervalle)
        EinzelLastfall(k).Aussergew = False

        'Eingabeparameter System (Anschluss)
        ReDim StatischesSystem.Staebe(1)
        ' The loads are divided by 100 while LSys above is multiplied by 100, e.g. g = 150 gives
        ' 1.5 and LSys = 2.5 gives 250.
        NachweisM14.Eingabe.g = Val(txt_g.Text) / 100
        NachweisM14.Eingabe.q1 = Val(txt_q1.Text) / 100
        NachweisM14.Eingabe.q2 = Val(txt_q2.Text) / 100

        'Eingabeparameter zur Berechnung
        If NachweisM14.Para.V_Typ = "SH" Or NachweisM14.Para.V_Typ = "SHS" Then
            ' Holz1 takes Holz2's value only for V_Typ "SH" or "SHS"; with "HH" set above this
            ' does not happen here.
            NachweisM14.Para.Holz1 = NachweisM14.Para.Holz2
        End If
        NachweisM14.Para.ZwischenSchichtVorh = False
        NachweisM14.Para.VerstaerkungVorh = False
        NachweisM14.Para.ALFA_RAD = 0
        NachweisM14.Para.ALFA_XY_RAD = 0
        NachweisM14.Para.VM.ALFA_VM_GRAD = 90
        ' This repeats the value set from cbox_31 above.
        NachweisM14.Para.VM.Vorgebohrt = cbox_31.Checked

        ' Groups above 3 use a multiplier of 2 only for two components and choose "HH" or "SH".
        ' Other groups use 1 with "HHH" or "SHS".
        If NachweisM14.Para.VM.VM_Grp > 3 Then 'Verbindungsmittelgruppe X2/X3
            If NachweisM14.Eingabe.nBauteile = 2 Then
                NachweisM14.Para.ScherflaechenMultiplikator = 2
            Else
                NachweisM14.Para.ScherflaechenMultiplikator = 1
            End If
            If NachweisM14.Eingabe.VerstaerkungHolz Then
                NachweisM14.Para.V_Typ = "HH"
            Else
                NachweisM14.Para.V_Typ = "SH"
            End If
        Else 'Verbindungsmittelgruppe X1
            NachweisM14.Para.ScherflaechenMultiplikator = 1
            If NachweisM14.Eingabe.VerstaerkungHolz Then
                NachweisM14.Para.V_Typ = "HHH"
            Else
                NachweisM14.Para.V_Typ = "SHS"
            End If
        End If
        ' Errors are not reported as messages during the check run.
        NachweisM14.Para.MessageOnError = False
    End Sub
    Private Sub optNKL_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is RadioButton Then
            Dim CurButton As RadioButton = CType(sender, RadioButton)
            ' The handler runs for the unchecked and the checked button of a change; only the
            ' checked one writes its name. Both go to RadioButtonCheckedChanced.
            If CurButton.Checked = True And CurButton.Name <> (CType(txt_NKL, System.Windows.Forms.TextBox)).Text Then
                CType(txt_NKL, System.Windows.Forms.TextBox).Text = CurButton.Name
            End If
            RadioButtonCheckedChanced(CurButton)
        End If
    End Sub
    Private Sub EinschraubRichtungSchalten()
        grp34.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows grp24, picks the first material if any exist, resets both dimensions to "0.00" and
    ''' then calls continueCheck(2).
    ''' </summary>
    Private Sub VerstaerkungEinstellen()

        grp24.Visible = True
        If dd_MatBauteil2.Items.Count > 0 Then
            dd_MatBauteil2.SelectedIndex = 0
        End If
        CType(txt_b2, System.Windows.Forms.TextBox).Text = "0.00"
        CType(txt_h2, System.Windows.Forms.TextBox).Text = "0.00"
        txt_sVM.Enabled = True

        continueCheck(2)
    End Sub
    ''' <summary>
    ''' Clears the error number and input requirement of txt_b2 and txt_h2 and updates their error
    ''' display to match.
    ''' </summary>
    Private Sub HolzBereinigen()

        txt_b2.ErrorNr = 0
        txt_b2.MustInput = False
        SET_ErrorProvider(txt_b2, txt_b2.ErrorNr)

        txt_h2.ErrorNr = 0
        txt_h2.MustInput = False
        SET_ErrorProvider(txt_h2, txt_h2.ErrorNr)

    End Sub
    Private Sub AnordnungVM_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is RadioButton Then
            Dim CurButton As RadioButton = CType(sender, RadioButton)
            If CurButton.Checked = True Then
                If CurButton.Name <> txt_VMAnordnung.Text Then
                    txt_VMAnordnung.Text = CurButton.Name
                End If
            End If
            RadioButtonCheckedChanced(CurButton)
            ' The angle text comes from the sender's Tag; get_EingabeParameter reads it as the
            ' screw angle in degrees.
            txt_ALFA_Sr_GRAD.Text = CurButton.Tag
            ' Pre-drilling can be chosen only with opt32C. Otherwise the box is unchecked and
            ' disabled, so Vorgebohrt ends up False.
            If opt32C.Checked Then
                cbox_31.Enabled = True
            Else
                cbox_31.Checked = False
                cbox_31.Enabled = False
            End If

            ' The system picture is redrawn to show the new arrangement.
            PicSystemImage.Invalidate()
        End If
    End Sub
    Private Sub EinbringrichtungVM_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is RadioButton Then
            Dim CurButton As RadioButton = CType(sender, RadioButton)
            If CurButton.Checked = True Then
                If CurButton.Name <> txt_Richtung.Text Then
                    txt_Richtung.Text = CurButton.Name
                End If
            End If
            RadioButtonCheckedChanced(CurButton)
        End If
        PicSystemImage.Invalidate()
    End Sub
    ''' <summary>
    ''' Walks the control tree depth first, handling children before the control itself. Each
    ''' MyTextBox gets enter, text and leave handlers and is added to ColOfMyControlInM14. Calling
    ''' it twice for the same control would attach the handlers twice.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)
        Dim curTBox As MyControls.MyTextBox = Nothing
        If CurControl.Controls.Count = 0 Then
        Else
            Dim curCon As Control
            For Each curCon In CurControl.Controls
                DEFINE_LokalHandler(curCon)
            Next
        End If

        If TypeOf CurControl Is MyTextBox Then
            curTBox = CType(CurControl, MyTextBox)
            AddHandler curTBox.Enter, AddressOf Me.TBoxM14Enter
            AddHandler curTBox.TextChanged, AddressOf Me.TBoxM14TextChanged
            AddHandler curTBox.Leave, AddressOf Me.TBoxM14Leave
            ColOfMyControlInM14.Add(curTBox)
        End If

    End Sub
    Private Sub MatBauteil_Selected(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf sender Is ComboBox Then
            Dim CurCombo As ComboBox = CType(sender, ComboBox)
            ' Only dd_MatBauteil1 refills dd_FKLBauteil1 with list number 1; every other combo
            ' using this handler refills dd_FKLBauteil2 with list number 2. The selected index is
            ' also stored as text.
            If CurCombo.Name = "dd_MatBauteil1" Then
                'Ermitteln der Holzartengruppe anhand des angeklickten Holzarten (entspricht 14.4-4) und zuweisen der
                'entsprechende FKL
                listeFKLInitialisieren(dd_FKLBauteil1, get_MaterialListIndex(CurCombo.SelectedItem), 1)
                txt_MatBauteil1.Text = CStr(CurCombo.SelectedIndex)
            Else
                listeFKLInitialisieren(dd_FKLBauteil2, get_MaterialListIndex(CurCombo.SelectedItem), 2)
                txt_MatBauteil2.Text = CStr(CurCombo.SelectedIndex)
            End If
        End If
    End Sub
    Private Sub FKLBauteil_Selected(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf sender Is ComboBox Then
            Dim CurCombo As ComboBox = CType(sender, ComboBox)

            ' Only the selected index is stored, as text, in the matching text box.
            If CurCombo.Name = "dd_FKLBauteil1" Then
                txt_FKLBauteil1.Text = CStr(CurCombo.SelectedIndex)
            Else
                txt_FKLBauteil2.Text = CStr(CurCombo.SelectedIndex)
            End If
        End If
    End Sub
    Private Sub Tree_VM_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect
        ' The info boxes and the picture update only when CheckCurrentTextBox returns True.
        If CheckCurrentTextBox Then
            set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
            PicSystemImage.Invalidate()
        End If
    End Sub
    ''' <summary>
    ''' Last node under the mouse, kept so the tooltip changes only when the pointer reaches a
    ''' different node.
    ''' </summary>
    Private n As TreeNode
    Private Sub tree_VM_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tree_VM.MouseMove

        Dim curNode As TreeNode = Me.Tree_VM.GetNodeAt(Me.Tree_VM.PointToClient(System.Windows.Forms.Control.MousePosition))
        Dim CurSknoten As Integer
        ' Leaving all nodes only records Nothing as the last node.
        If IsNothing(curNode) Then
            If curNode Is n Then
                Return
            Else
                n = curNode
            End If
        Else
            If curNode Is n Then
                Return
            Else
                ' A numeric Tag is an index into SrListe, whose entry supplies the tooltip. An
                ' empty text removes all tooltips.
                If IsNumeric(curNode.Tag) Then
                    'Knotenindezierung auflösen und Schraubenkoordinate sichern
                    CurSknoten = curNode.Tag
                    If Not SrListe(CurSknoten).ToolTipText = "" Then
                        frmMainMDI.ToolTip.SetToolTip(Tree_VM, SrListe(CurSknoten).ToolTipText)
                    Else
                        frmMainMDI.ToolTip.RemoveAll()
                    End If
                    n = curNode
                Else
                    ' Nodes without a numeric Tag have no screw, so their tooltips are removed.
                    frmMainMDI.ToolTip.RemoveAll()
                    n = curNode
                End If
            End If
        End If

    End Sub
    Private Sub frm_Modul14_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Below a form height of 650 the picture keeps 240; otherwise it fills from its top at 405
        ' with a 5 margin, e.g. height 800 gives 390.
        If Me.Height < 650 Then
            PicSystemImage.Height = 240
        Else
            PicSystemImage.Height = Me.Height - 405 - 5
        End If
    End Sub
    Private Sub TBoxM14Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim curTextBox As MyControls.MyTextBox = CType(sender, MyControls.MyTextBox)
        ' PaintGraphikM14 receives this name when panel 5 draws the system, and the picture is
        ' redrawn now.
        NameOfCurTBox = curTextBox.Name
        PicSystemImage.Invalidate()
        TextBoxesEnter(curTextBox)
    End Sub
End Class
