' Form that collects the inputs for a screw connection between two timber members, runs the check
' from Statik_M06 and shows a system drawing and a result sheet. Load wires the option buttons,
' the combo boxes and every MyTextBox, then stacks five input panels that the buttons btn_P01 to
' btn_P05 switch between. get_EingabeParameter copies the controls into the shared NachweisM06
' record before each calculation and each repaint. The check runs lazily when panel 4 or 5 is
' opened, or when all four screw boxes are filled. CalculationDone records that it has run, and it
' is cleared by any change to another text box. Button image indices hold each panel's state and
' gate access to panels 4 and 5.
Imports MyMsgBox
Imports LoadCombiClass
Imports MyControls
Imports Bemessungssoftware.Mod_StatikAllgemein
Imports Bemessungssoftware.Mod_AllgemeineRoutinen
Imports Mod_MaterialVerwalten

Imports Mod_StatikM06_Berechnung.Statik_M06
Public Class frm_Modul06

    ''' <summary>
    ''' ColOfPanels and ColOfPanelButtons are filled in the same order in Load, so index i of one
    ''' belongs to index i of the other. Both PanelButtonClick and continueCheck rely on that
    ''' pairing.
    ''' </summary>
    Private ColOfPanels, ColOfPanelButtons As New ArrayList
    ''' <summary>
    ''' OldButton is the panel button currently under the mouse, used for hover colouring.
    ''' CheckedButton is the panel button last clicked, whose colours and image are restored when
    ''' another one is clicked.
    ''' </summary>
    Private OldButton, CheckedButton As RadioButton
    Private NachweisM06 As Statik_M06
    ''' <summary>
    ''' Every MyTextBox found by DEFINE_LokalHandler, including those nested in containers.
    ''' check_IfIndexGrpIsOK evaluates this list per group.
    ''' </summary>
    Private ColOfMyControlInM06 As New ArrayList
    ''' <summary>
    ''' Name of the text box that has focus, or empty after Leave. PaintGraphikM06 receives it so
    ''' the drawing can reflect the active input.
    ''' </summary>
    Private NameOfCurTBox As String
    Private CurPanelNr As Integer
    ''' <summary>
    ''' Set after Nachweis_M06_ForAllScrews has run, so opening panel 4 or 5 does not recalculate.
    ''' Reset in TBoxM06TextChanged whenever a box other than the four screw boxes changes.
    ''' </summary>
    Private CalculationDone As Boolean = False
    ''' <summary>
    ''' Result sheet bitmap shown in PicErgebnis and redrawn by ShowSolutions.
    ''' </summary>
    Private SoluBMP As Bitmap
    ''' <summary>
    ''' Points-based Graphics on CurSysBMP, used for the system drawing when panel 5 opens. It is
    ''' separate from the on-screen Paint graphics.
    ''' </summary>
    Private PrintArea As Graphics
    Private CurSysBMP As System.Drawing.Image

    Private Sub frm_Modul06_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Festlegungen
        'txt_AlfaV aus der Eingabemaske entfernt. Nur noch txt_AlfaH = Alfa_F zur Verfügung stehend
        txt_AlfaV.Visible = False
        'Eingabe1
        Panel21.Visible = False
        '===================================================
        'Standard Eigenschaften zuweisen
        '===================================================
        Me.BackColor = GlobalBackroundColor
        '===================================================

        'Change-Ereignis für NKL RadioButtons festlegen

        Dim i As Integer
        Dim curControl As Control
        Dim rd_bTMP As RadioButton
        For Each curControl In grp_NKL.Controls
            If TypeOf curControl Is RadioButton Then
                rd_bTMP = DirectCast(curControl, RadioButton)

                ' Handlers are attached before the default is checked, so setting Checked below
                ' can already run optNKL_Changed. The explicit text assignment that follows sets
                ' the hidden box even when the button was checked in the designer and no
                ' CheckedChanged fires.
                AddHandler rd_bTMP.CheckedChanged, AddressOf optNKL_Changed

            End If
        Next
        opt_NKL1.Checked = True
        txt_NKL.Text = "opt_NKL1"

        'Change-Ereignis für LED RadioButtons festlegen
        For Each curControl In grp_LED.Controls
            If TypeOf curControl Is RadioButton Then
                rd_bTMP = DirectCast(curControl, RadioButton)

                AddHandler rd_bTMP.CheckedChanged, AddressOf optLED_Changed
            End If
        Next
        opt_LED1.Checked = True
        txt_LED.Text = "opt_LED1"

        'Change-Ereignis für VarHT RadioButtons festlegen
        For Each curControl In grp11.Controls
            If TypeOf curControl Is RadioButton Then
                rd_bTMP = DirectCast(curControl, RadioButton)

                AddHandler rd_bTMP.CheckedChanged, AddressOf optVarHT_Changed
            End If
        Next
        opt11A.Checked = True
        txt_AlfaSr.Text = "opt11A"

        'Change-Ereignis für txt_Alfa-V/H-RadioButtons festlegen
        For Each curControl In Panel21.Controls
            If TypeOf curControl Is RadioButton Then
                rd_bTMP = DirectCast(curControl, RadioButton)

                AddHandler rd_bTMP.CheckedChanged, AddressOf optSchraubenAusrichtung_Changed
            End If
        Next
        opt23A.Checked = True
        txt_AlfaSr.Text = "opt23A"

        'Change-Ereignis für Schraubenbild-RadioButtons festlegen
        For Each curControl In grp23.Controls
            If TypeOf curControl Is RadioButton Then
                rd_bTMP = DirectCast(curControl, RadioButton)

                AddHandler rd_bTMP.CheckedChanged, AddressOf optSchraubenbild_Changed
            End If
        Next
        opt21B.Checked = True
        txt_SrBild.Text = "opt21B"


        'Change-Ereignis für Torsionslagerung-RadioButtons festlegen
        For Each curControl In grp24.Controls
            If TypeOf curControl Is RadioButton Then
                rd_bTMP = DirectCast(curControl, RadioButton)

                AddHandler rd_bTMP.CheckedChanged, AddressOf optTrosionsLagerung_Changed
            End If
        Next
        opt22A.Checked = True
        txt_HTLager.Text = "opt22A"

        'TextChanged - Event für MatBauteil1, 2 festlegen
        AddHandler dd_MatBauteil1.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler dd_MatBauteil2.SelectedIndexChanged, AddressOf MatBauteil_Selected

        'TextChanged - Event für FKLBauteil1, 2 festlegen
        AddHandler dd_FKLBauteil1.SelectedIndexChanged, AddressOf FKLBauteil_Selected
        AddHandler dd_FKLBauteil2.SelectedIndexChanged, AddressOf FKLBauteil_Selected
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Bauteile dd_MatBauteil initialisieren()
        ListeMaterialItialisieren(dd_MatBauteil1, "Modul06-1")
        ListeMaterialItialisieren(dd_MatBauteil2, "Modul06-2")
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '===================================================
        'Anpassung der Textboxen und der Labels an akt. Modul
        '===================================================
        Dim CurFormControl As Control
        For Each CurFormControl In Me.Controls
            ' Recursive over all nested containers, so text boxes inside panels and group boxes
            ' also get the Enter, TextChanged and Leave handlers.
            DEFINE_LokalHandler(CurFormControl)
        Next CurFormControl
        '===================================================
        'TreeView initialisieren
        VM_TreeInitialisieren(Tree_VM, "")
        'MainPanelM01 formatieren
        '===================================================
        MainPanelM06.Left = 0
        MainPanelM06.Top = Me.ClientSize.Height - 270
        MainPanelM06.Height = 270
        MainPanelM06.Width = 765
        '===================================================
        '===================================================
        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)

        ' All five panels share the same spot right of the 125-wide button column and start
        ' hidden. PanelButtonClick makes exactly one of them visible.
        For i = 0 To ColOfPanels.Count - 1
            Dim rd_PTMP As Panel = CType(ColOfPanels(i), Panel)
            With rd_PTMP
                .Top = 0
                .Left = 125
                .Visible = False
            End With
        Next i
        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)

        ' Each button's Tag is the base image index, shown as not active and complete. Tag-1 marks
        ' the active button and Tag+1 marks an incomplete group; for Tag 10 the images are 9, 10
        ' and 11. A Tag of "NONE" leaves the image index untouched.
        For i = 0 To ColOfPanelButtons.Count - 1
            Dim rd_btnTMP As RadioButton = CType(ColOfPanelButtons(i), RadioButton)
            With rd_btnTMP
                AddHandler .Click, AddressOf PanelButtonClick
                AddHandler .MouseMove, AddressOf btn_MouseMove
                AddHandler .MouseLeave, AddressOf btn_MouseLeave
                .ImageList = frmMainMDI.imgList_ButtonsMELLENIA
                If Not (.Tag = "NONE") Then .ImageIndex = CInt(Val(.Tag))
                ' Buttons are stacked vertically 45 units apart: 0, 45, 90, 135, 180.
                .Top = i * 45
                .Left = 0
            End With
        Next i

        ' Runs PanelButtonClick for the first button, so panel 1 is shown and the result menu
        ' items are disabled from the start.
        btn_P01.PerformClick()

        '===================================================
        'Formatieren des PicSystemImage
        '===================================================
        With PicSystemImage
            .Left = 0
            .Width = Me.ClientSize.Width
            .Top = 0
            .Height = Me.ClientSize.Height - 270
        End With


        ' Off-screen system drawing in a fixed 800 by 450 size. It replaces whatever BMPCollection
        ' held before, and PrintArea draws on it when panel 5 opens.
        CurSysBMP = New Bitmap(800, 450)
        BMPCollection.Clear()
        BMPCollection.Add(CurSysBMP)

        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point


        '===================================================
        'Geometrie berechnen und Matrices anfüllen
        '===================================================
        '* beim Eingeben eines Wertes in Eingabe Positionstabelle

        '===================================================
        'Eingabetext definieren
        '===================================================
        NachweisM06.Eingabe.AddText = lab_t01head.Text

        '===================================================
        'Ausgabebitmap formatieren
        '===================================================
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = SoluBMP


    End Sub
    ''' <summary>
    ''' Switches panels, updates button colours and images, triggers the calculation for panels 4
    ''' and 5, and enables the result menu only on panel 5.
    ''' </summary>
    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim rdb_tmp As RadioButton = CType(sender, RadioButton)

            If Not (IsNothing(CheckedButton)) Then
                CheckedButton.BackColor = SystemColors.Control
                CheckedButton.ForeColor = SystemColors.ControlText
                ' Restores the previous button from its active image (Tag-1) back to Tag. An
                ' incomplete image (Tag+1) is left alone because it is greater than Tag.
                If CheckedButton.ImageIndex <= Val(CheckedButton.Tag) Then CheckedButton.ImageIndex = CInt(Val(CheckedButton.Tag))
            End If


            rdb_tmp.BackColor = ActivatedButtonColor
            rdb_tmp.ForeColor = Color.White
            ' Only a button showing its normal image switches to the active one. An incomplete
            ' button keeps Tag+1, so the warning stays visible while it is selected.
            If rdb_tmp.ImageIndex = Val(rdb_tmp.Tag) Then rdb_tmp.ImageIndex = CInt(Val(rdb_tmp.Tag) - 1)

            CheckedButton = rdb_tmp

            ' Panel number comes from the last two characters of the button name; "btn_P04" gives
            ' "04", which is 4 and maps to ColOfPanels index 3.
            CurPanelNr = CType(Strings.Right(rdb_tmp.Name, 2), Integer)

            Dim rd_Ptmp As Panel = CType(ColOfPanels(CurPanelNr - 1), Panel)
            rd_Ptmp.Visible = True
            Dim i As Integer
            For i = 0 To ColOfPanels.Count - 1
                If i <> CurPanelNr - 1 Then
                    CType(ColOfPanels(i), Panel).Visible = False
                End If
            Next
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            If CurPanelNr = 4 Then 'P04
                If Not (CalculationDone) Then 'erst hier Berechnung aufrufen
                    Me.Cursor = Cursors.WaitCursor
                    Call get_EingabeParameter()
                    Nachweis_M06_ForAllScrews(NachweisM06)
                    CalculationDone = True
                    CheckMainNodes(Tree_VM)
                    Me.Cursor = Cursors.Default
                End If
            ElseIf CurPanelNr = 5 Then 'P05
                If Not (CalculationDone) Then 'erst hier Berechnung aufrufen
                    Me.Cursor = Cursors.WaitCursor
                    Call get_EingabeParameter()
                    Nachweis_M06_ForAllScrews(NachweisM06)
                    CalculationDone = True
                    Me.Cursor = Cursors.Default
                End If
                ' This requires a selected tree node whose Tag holds the screw number. Without
                ' one the drawing and the results are skipped.
                If Tree_VM.SelectedNode IsNot Nothing Then
                    Dim SrNr As Integer = CType(Tree_VM.SelectedNode.Tag, Integer)
                    ' The drawing and the result sheet both use the screw number taken from the
                    ' selected node's Tag.
                    ModulGrafikInitialisieren(PrintArea)
                    InitialisizePrinterPicDisplay(CType(CurSysBMP, Bitmap))
                    PrintArea.Clear(Color.White)

                    PaintGraphikM06(PrintArea, NachweisM06, NameOfCurTBox, True, True, SrNr, True)

                    Call ShowSolutions()
                End If
            End If

            'Ausgabefunktionen Menu'
            If CurPanelNr < 5 Then
                'Funktionen nicht aktiv:
                'Liste Ergebnisse, Weiteregebe Ergebnisse an Positionsliste
                frmMainMDI.MenuItem_0401.Enabled = False
                frmMainMDI.MenuItem_0402.Enabled = False
            Else
                'Funktionen aktiv:
                'Liste Ergebnisse, Weiteregebe Ergebnisse an Positionsliste
                frmMainMDI.MenuItem_0401.Enabled = True
                frmMainMDI.MenuItem_0402.Enabled = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' Copies every input control into NachweisM06.Eingabe and NachweisM06.Geo. Val turns empty or
    ''' non-numeric text into 0, so missing numbers reach the check as zero rather than raising an
    ''' error.
    ''' </summary>
    Private Sub get_EingabeParameter()

        'Geometrieeingabe:
        NachweisM06.Geo.Alfa_H_GRAD = CType(Val(txt_AlfaH.Text), Single)
        NachweisM06.Geo.Alfa_V_GRAD = CType(Val(txt_AlfaV.Text), Single)

        'Schrauben:
        NachweisM06.Eingabe.nSrGrp = CType(Val(dd_nVMGrp.SelectedItem), Integer)  'nVM, nSr
        ' Bolt layout variant: opt23A gives variant 1, any other state gives 2.
        If opt23A.Checked Then
            NachweisM06.Eingabe.SrVar = 1 'in Nachweis ist immer Var 1 als Hauptvariante durchgerechnet (liefert größere Posidonien)
        Else
            NachweisM06.Eingabe.SrVar = 2
        End If

        'Schrauben als Paare ja/nein(nein nur in Zahnstange möglich) für nSrGrp = 2; MomentMügl Var 1 zw. Grund+ZST, sonst 1 VM
        If opt21A.Checked Then
            NachweisM06.Eingabe.SrPaare = False 'Schraubengruppe mit 2 Schrauben (als einzelne Schrauben behandelt) 
        Else
            NachweisM06.Eingabe.SrPaare = True '1 Schraubengruppe mit 2 Schrauben (als Paar Schrauben behandelt)
        End If

        'Torsionssteifigkeit: jede Schraube in Gruppe trägt einen Teil Querkraft,nVM+nDM =nSr
        If opt22A.Checked Then
            NachweisM06.Eingabe.Torsionssteif = True 'keine Verlagerung möglich
        Else
            NachweisM06.Eingabe.Torsionssteif = False 'Verlagerung bis HT möglich
        End If

        'Hauptträger (gemeinsamer HT)
        If opt11A.Checked Then
            NachweisM06.Eingabe.HtRiegel = True  'ja
        Else
            NachweisM06.Eingabe.HtRiegel = False 'nein
        End If

        'Belastung:
        NachweisM06.Eingabe.V_d = CType(Val(txt_V_d.Text), Single)  'V_d

        'Belastungsart (LastEinwirkungsDauer = LED)
        'In Sub frmModul_LoadEvent 'gibt's die RadioButtonEventhandles ab, wodurch das txtbox_tag befüllt wird
        NachweisM06.Eingabe.LED = get_LED(txt_LED.Text)
        If (NachweisM06.Eingabe.LED = 0) Then
            NachweisM06.Eingabe.LED_Text = ""
        Else
            NachweisM06.Eingabe.LED_Text = Get_Control(Me, txt_LED.Text).Text
        End If

        'Nutzungsklassen (NKL)
        'In Sub frmModul_LoadEvent 'gibt's die RadioButtonEventhandles ab, wodurch das txtbox_tag befüllt wird
        NachweisM06.Eingabe.NKL = get_NKL(txt_NKL.Text)
        If (NachweisM06.Eingabe.NKL = 0) Then
            NachweisM06.Eingabe.NKL_Text = ""
        Else
            ' Unlike the LED text, the service class text is read from the Tag of the named
            ' button, not from its caption.
            NachweisM06.Eingabe.NKL_Text = CType(Get_Control(Me, txt_NKL.Text).Tag, String)
        End If

        'Material Bauteil 1 + FKL
        NachweisM06.Eingabe.MatHt.MatProp.Material.IndexTabM1 = CType(get_MaterialListIndex((CType(dd_MatBauteil1.SelectedItem, String))).IndexTabM1, Integer)
        NachweisM06.Eingabe.MatHt.MatProp.Material.HWS = CType(get_MaterialListIndex((CType(dd_MatBauteil1.SelectedItem, String))).HWS, Boolean)
        NachweisM06.Eingabe.MatHt.MatProp.FKL.Index = Liste1FKL(dd_FKLBauteil1.SelectedIndex).Index
        NachweisM06.Eingabe.MatHt.MatProp.Material.Index = CType(get_MaterialListIndex((CType(dd_MatBauteil1.SelectedItem, String))).Index, Integer)
        NachweisM06.Eingabe.MatHt.t = CType(Val(txt_bHT.Text), Single)
        NachweisM06.Eingabe.MatHt.h = CType(Val(txt_hHT.Text), Single)
        ' With nothing selected (index -1) the names are stored as empty strings instead of
        ' reading SelectedItem.
        If dd_MatBauteil1.SelectedIndex = -1 Then
            NachweisM06.Eingabe.MatHt.MatProp.Material.Name = ""
        Else
            NachweisM06.Eingabe.MatHt.MatProp.Material.Name = CType(dd_MatBauteil1.SelectedItem, String)
        End If
        If dd_FKLBauteil1.SelectedIndex = -1 Then
            NachweisM06.Eingabe.MatHt.MatProp.FKL.Name = ""
        Else
            NachweisM06.Eingabe.MatHt.MatProp.FKL.Name = CType(dd_FKLBauteil1.SelectedItem, String)
        End If


        'Material Bauteil 2 + FKL
        NachweisM06.Eingabe.MatNt.MatProp.Material.IndexTabM1 = CType(get_MaterialListIndex((CType(dd_MatBauteil2.SelectedItem, String))).IndexTabM1, Integer)
        NachweisM06.Eingabe.MatNt.MatProp.Material.HWS = CType(get_MaterialListIndex((CType(dd_MatBauteil2.SelectedItem, String))).HWS, Boolean)
        NachweisM06.Eingabe.MatNt.MatProp.FKL.Index = Liste2FKL(dd_FKLBauteil2.SelectedIndex).Index
        NachweisM06.Eingabe.MatNt.MatProp.Material.Index = CType(get_MaterialListIndex((CType(dd_MatBauteil2.SelectedItem, String))).Index, Integer)
        NachweisM06.Eingabe.MatNt.t = CType(Val(txt_bNT.Text), Single)
        NachweisM06.Eingabe.MatNt.h = CType(Val(txt_hNT.Text), Single)
        If dd_MatBauteil2.SelectedIndex = -1 Then
            NachweisM06.Eingabe.MatNt.MatProp.Material.Name = ""
        Else
            NachweisM06.Eingabe.MatNt.MatProp.Material.Name = CType(dd_MatBauteil2.SelectedItem, String)
        End If
        If dd_FKLBauteil2.SelectedIndex = -1 Then
            NachweisM06.Eingabe.MatNt.MatProp.FKL.Name = ""
        Else
            NachweisM06.Eingabe.MatNt.MatProp.FKL.Name = CType(dd_FKLBauteil2.SelectedItem, String)
        End If
    End Sub
    ''' <summary>
    ''' Fires for both the button being checked and the one being unchecked. Only the checked one
    ''' writes its name into txt_NKL, and RadioButtonCheckedChanced runs for both.
    ''' </summary>
    Private Sub optNKL_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim rb_tmp As RadioButton = CType(sender, RadioButton)
            If rb_tmp.Checked And txt_NKL.Text <> rb_tmp.Name Then
                txt_NKL.Text = rb_tmp.Name
            End If
            RadioButtonCheckedChanced(rb_tmp)
        End If
    End Sub
    Private Sub optLED_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim rb_tmp As RadioButton = CType(sender, RadioButton)
            If rb_tmp.Checked And txt_LED.Text <> rb_tmp.Name Then
                txt_LED.Text = rb_tmp.Name
            End If
            RadioButtonCheckedChanced(rb_tmp)
        End If
    End Sub
    Private Sub optVarHT_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim rb_tmp As RadioButton = CType(sender, RadioButton)
            If rb_tmp.Checked And txt_VarHT.Text <> rb_tmp.Name Then
                txt_VarHT.Text = rb_tmp.Name
            End If
            RadioButtonCheckedChanced(rb_tmp)
            ' Without a common main beam the angles are fixed at 90 and 0 and the bolt layout is
            ' forced to opt23A and locked. Setting txt_AlfaH to 90 also runs TBoxM06TextChanged,
            ' which disables Panel21 because 90 is above 50.
            If opt11A.Checked Then
                txt_AlfaH.Enabled = True
                txt_AlfaV.Enabled = True
                opt23A.Enabled = True
                opt23B.Enabled = True
            Else
                txt_AlfaH.Text = "90.0"
                txt_AlfaH.Enabled = False
                txt_AlfaV.Text = "0.0"
                txt_AlfaV.Enabled = False
                opt23A.Checked = True
                opt23A.Enabled = False
                opt23B.Enabled = False
            End If
            PicSystemImage.Invalidate()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as optNKL_Changed, storing the checked name in txt_AlfaSr and repainting the
    ''' system image.
    ''' </summary>
    Private Sub optSchraubenAusrichtung_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim rb_tmp As RadioButton = CType(sender, RadioButton)
            If rb_tmp.Checked And txt_AlfaSr.Text <> rb_tmp.Name Then
                txt_AlfaSr.Text = rb_tmp.Name
            End If
            RadioButtonCheckedChanced(rb_tmp)
            PicSystemImage.Invalidate()
        End If
    End Sub
    Private Sub optSchraubenbild_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim rb_tmp As RadioButton = CType(sender, RadioButton)
            If rb_tmp.Checked And txt_SrBild.Text <> rb_tmp.Name Then
                txt_SrBild.Text = rb_tmp.Name
            End If
            RadioButtonCheckedChanced(rb_tmp)
            PicSystemImage.Invalidate()
        End If
    End Sub
    Private Sub optTrosionsLagerung_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim rb_tmp As RadioButton = CType(sender, RadioButton)
            If rb_tmp.Checked And txt_HTLager.Text <> rb_tmp.Name Then
                txt_HTLager.Text = rb_tmp.Name
            End If
            RadioButtonCheckedChanced(rb_tmp)
        End If
    End Sub
    ''' <summary>
    ''' Depth-first walk that registers children before their container. Only MyTextBox instances
    ''' get handlers and are added to ColOfMyControlInM06.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)
        If CurControl.Controls.Count <> 0 Then
            Dim tmpNextControl As Control
            For Each tmpNextControl In CurControl.Controls
                DEFINE_LokalHandler(tmpNextControl)
            Next tmpNextControl
        End If
        If TypeOf CurControl Is MyTextBox Then
            Dim curTextBox As MyTextBox = CType(CurControl, MyTextBox)

            AddHandler curTextBox.Enter, AddressOf TBoxM06Enter
            AddHandler curTextBox.TextChanged, AddressOf TBoxM06TextChanged
            AddHandler curTextBox.Leave, AddressOf TBoxM06Leave

            ColOfMyControlInM06.Add(curTextBox)
        End If
    End Sub
    ''' <summary>
    ''' A new material rebuilds the matching strength class list for that member (1 or 2). The combo
    ''' position is also mirrored into a text box as a string, where it is -1 when nothing is
    ''' selected.
    ''' </summary>
    Private Sub MatBauteil_Selected(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is ComboBox Then
            Dim dd_tmp As ComboBox = CType(sender, ComboBox)
            If dd_tmp.Name = "dd_MatBauteil1" Then
                listeFKLInitialisieren(dd_FKLBauteil1, get_MaterialListIndex(CType(dd_tmp.SelectedItem, String)), 1)
                txt_MatBauteil1.Text = CType(dd_tmp.SelectedIndex, String)
            Else
                listeFKLInitialisieren(dd_FKLBauteil2, get_MaterialListIndex(CType(dd_tmp.SelectedItem, String)), 2)
                txt_MatBauteil2.Text = CType(dd_tmp.SelectedIndex, String)
            End If
        End If
    End Sub
    Private Sub FKLBauteil_Selected(ByVal sender As Object, ByVal e As System.EventArgs)
        If TypeOf sender Is ComboBox Then
            Dim dd_tmp As ComboBox = CType(sender, ComboBox)
            If dd_tmp.Name = "dd_FKLBauteil1" Then
                txt_FKLBauteil1.Text = CType(dd_tmp.SelectedIndex, String)
            Else
                txt_FKLBauteil2.Text = CType(dd_tmp.SelectedIndex, String)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the screw data of the selected node into the four screw info boxes, then repaints the
    ''' system image for the new selection.
    ''' </summary>
    Private Sub Tree_VM_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect
        set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)

        PicSystemImage.Invalidate() 'Veranlast Re-Paint vom PicSystemImage
    End Sub
    Private Sub frm_Modul06_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The drawing keeps a minimum of 765 by 355, and the 270-high input panel is placed
        ' directly below it. When the window is smaller, the panel moves below the visible area
        ' instead of overlapping the drawing.
        PicSystemImage.Width = System.Math.Max(765, Me.ClientSize.Width)
        PicSystemImage.Height = System.Math.Max(355, Me.ClientSize.Height - 270)
        MainPanelM06.Top = PicSystemImage.Height
        PicSystemImage.Invalidate()
    End Sub
    Private Sub TBoxM06Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tmpTextBox As MyTextBox = CType(sender, MyTextBox)
        ' Remembered so the repaint can show the picture for the focused input. TBoxM06Leave
        ' clears it again.
        NameOfCurTBox = tmpTextBox.Name ' die tbox musst mittels Property = control nam der picture box geführt werden, um das bild des aktuellen textboxes an die klassenzuweisung heranzuführen
        PicSystemImage.Invalidate()

        TextBoxesEnter(tmpTextBox)
    End Sub
    Private Sub TBoxM06TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tmpTextBox As MyTextBox = CType(sender, MyTextBox)

        TextBoxesChange(tmpTextBox)


        ' CheckCurrentTextBox is switched off around programmatic text changes, so the follow-up
        ' TextChanged skips this whole block.
        If CheckCurrentTextBox Then
            If tmpTextBox.InputTyp = EINGABE_ZAHL Then
                If tmpTextBox.Name = "txt_AlfaH" Then
                    ' An angle of 50 degrees or less enables Panel21, for example 45; above 50,
                    ' for example 60, disables it. Each switch resets the layout to opt23A, and
                    ' nothing happens while the state stays the same.
                    If Val(txt_AlfaH.Text) <= 50.0# Then
                        If Not (Panel21.Enabled) Then
                            Panel21.Enabled = True
                            opt23A.Checked = True
                        End If
                    Else
                        If Panel21.Enabled Then
                            Panel21.Enabled = False
                            opt23A.Checked = True
                        End If
                    End If
                End If
            End If
            If tmpTextBox.Name = "txt_Kopfform" Then
                ' Writing the converted head shape raises TextChanged again. The flag keeps that
                ' nested run out of this block, so the conversion is not applied twice.
                CheckCurrentTextBox = False
                tmpTextBox.Text = Mod_VM_TreeVerwalten.KopfFormUmschluesseln(tmpTextBox.Text)
                CheckCurrentTextBox = True
            End If

            ' Runs only when one of the four screw boxes changed and all four now hold text. Only
            ' then can a tree node be matched.
            If (tmpTextBox.Name = "txt_SrTyp" Or tmpTextBox.Name = "txt_Kopfform" Or tmpTextBox.Name = "txt_dSr" Or tmpTextBox.Name = "txt_lSr") _
            And Not (txt_SrTyp.Text = "" Or txt_Kopfform.Text = "" Or txt_dSr.Text = "" Or txt_lSr.Text = "") Then

                'Parameter aller 4 Boxen verfügbar, die Hauptbereichsknoten müssen dem näheren Sachverhalt
                'entsprechend korrigiert werden
                'Aufsuchen des geeigneten Hauptbereich- und UnterbereichKnoten
                Dim tmptreeknoten As TreeNode = Mod_VM_TreeVerwalten.get_TreeNodeToBeSelected(Tree_VM, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
                If Not (IsNothing(tmptreeknoten)) Then

                    Call get_EingabeParameter() 'um richtige Nachweise zu rechnen
                    tmptreeknoten.EnsureVisible()
                    ' Selecting the node raises AfterSelect, which fills the info boxes and
                    ' repaints the system image.
                    Tree_VM.SelectedNode = tmptreeknoten 'Veranlasst automatisch seperates Repaint von PicSystemImage
                    If Not (CalculationDone) Then 'erst hier Berechnung aufrufen
                        Me.Cursor = Cursors.WaitCursor
                        ' Nachweis_M06_SelectedScrew below relies on these results, so the check
                        ' for all screws runs first.
                        Nachweis_M06_ForAllScrews(NachweisM06)
                        PicSystemImage.Invalidate() 'Veranlast Re-Paint vom PicSystemImage
                        CalculationDone = True
                        Me.Cursor = Cursors.Default
                    End If
                    Dim SrNr As Integer = CType(Tree_VM.SelectedNode.Tag, Integer)
                    ' The node's Tag is the index into SrListe, so the detailed check is run for
                    ' that one screw.
                    Nachweis_M06_SelectedScrew(SrListe(SrNr), NachweisM06)

                End If
            End If
        End If

        SET_ErrorProvider(tmpTextBox, tmpTextBox.ErrorNr)

        ' Any change to a box other than the four screw boxes makes the current screw choice and
        ' results stale. The screw boxes are cleared, the tree is collapsed, and the next visit to
        ' panel 4 or 5 recalculates.
        If Not (tmpTextBox.Name = "txt_dSr" Or tmpTextBox.Name = "txt_lSr" Or tmpTextBox.Name = "txt_SrTyp" Or tmpTextBox.Name = "txt_Kopfform") Then
            txt_dSr.Text = ""
            txt_lSr.Text = ""
            txt_Kopfform.Text = ""
            txt_SrTyp.Text = ""
            Tree_VM.CollapseAll()

            CalculationDone = False
        End If

        'Überprüfen, ob alle Texte in der aktuellen GrpIndex vorhanden sind und ggf den ImageIndex entsprechend ändern
        If tmpTextBox.GrpIndex <> 0 Then
            Call continueCheck(tmpTextBox.GrpIndex)
        End If

    End Sub
    Private Sub TBoxM06Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim tmpTextBox As MyTextBox = CType(sender, MyTextBox)
        TextBoxesLeave(tmpTextBox)

        NameOfCurTBox = ""
        PicSystemImage.Invalidate()
    End Sub
    ''' <summary>
    ''' Sets the image of the panel button for the given group and then enables or disables btn_P04
    ''' and btn_P05. A group number with no matching button makes the lookup throw, and the method
    ''' returns without changes.
    ''' </summary>
    Private Sub continueCheck(ByVal CurGrpindex As Integer)
        Dim rd_bTMP As RadioButton
        Try
            rd_bTMP = CType(ColOfPanelButtons(CurGrpindex - 1), RadioButton)
        Catch
            Exit Sub
        End Try
        ' A complete group shows Tag, or Tag-1 when its button is checked; an incomplete group
        ' shows Tag+1. With Tag 20, a complete checked button shows 19 and an incomplete one shows
        ' 21.
        If check_IfIndexGrpIsOK(CurGrpindex, ColOfMyControlInM06) = True Then
            If rd_bTMP.Checked = False Then
                rd_bTMP.ImageIndex = CInt(Val(rd_bTMP.Tag))
            Else
                rd_bTMP.ImageIndex = CInt(Val(rd_bTMP.Tag) - 1)
            End If
        Else
            rd_bTMP.ImageIndex = CInt(Val(rd_bTMP.Tag) + 1)
        End If


        Dim bool_P04, bool_P05 As Boolean
        bool_P04 = True
        bool_P05 = True

        ' If any of buttons 1 to 3 shows its incomplete image, both result panels are locked. An
        ' incomplete button 4 locks only panel 5.
        For i As Integer = 1 To 3
            rd_bTMP = CType(ColOfPanelButtons(i - 1), RadioButton)
            If rd_bTMP.ImageIndex = (Val(rd_bTMP.Tag) + 1) Then
                bool_P04 = False
                bool_P05 = False
                Exit For
            End If
        Next
        rd_bTMP = CType(ColOfPanelButtons(3), RadioButton)
        If rd_bTMP.ImageIndex = (Val(rd_bTMP.Tag) + 1) Then
            bool_P05 = False
        End If
        btn_P04.Enabled = bool_P04
        btn_P05.Enabled = bool_P05

    End Sub
    ''' <summary>
    ''' Draws the result sheet for the selected screw into SoluBMP. Only runs while panel 5 is
    ''' shown, and it reads the screw number from the selected node's Tag.
    ''' </summary>
    Private Sub ShowSolutions()
        Dim tmpDataTable As DataTable
        Dim tmpDataRow As DataRow
        Dim tmpQuery As String
        Dim tmpTextFormula As String

        If CurPanelNr <> 5 Then Exit Sub 'Nur wenn Panel5 anzeigen

        Me.Cursor = Cursors.WaitCursor 'CursorIcon -> Warten

        '=============================================
        'Zur Ausgabe notwendige Variablen definieren
        '=============================================
        Dim PrintArea As Graphics = Graphics.FromImage(SoluBMP)
        InitialisizeBITMAP(SoluBMP)
        set_OutputVariablesM06(NachweisM06, CType(Tree_VM.SelectedNode.Tag, Integer))

        'Formel(Ergebnis) aus Datenbank holen

        tmpQuery = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='M06-D-DIN1052-08';"

        tmpDataTable = MyDBCom.DBCommands.getDataTableFromDB(tmpQuery, DBCom.ConProgrDB)
        tmpDataRow = tmpDataTable.Rows(0)
        tmpTextFormula = CType(tmpDataRow("TextCode"), String)

        'Textformel aus DB holen und Solution ausgeben
        PrintArea.Clear(PicErgebnis.BackColor)
        SendOutputToDisplay(PrintArea, tmpTextFormula)
        PicErgebnis.Refresh()
        PrintArea.Dispose()

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Redraws the system image on every paint, reading the current inputs first so the drawing
    ''' follows each edit.
    ''' </summary>
    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint
        ''''''''''''''''''''''''''''''''''''''''''''''''
        'Ausgabebereich definieren
        'Ausgabebereich initialisiseren
        'Ausgabebereich löschen
        ''''''''''''''''''''''''''''''''''''''''''''''''
        Dim PrintArea As Graphics = e.Graphics
        ModulGrafikInitialisieren(PrintArea)
        InitialisizeDisplay(PicSystemImage)


        Call get_EingabeParameter()

        'Grafik um Text der Pos ergänzen?
        'Schraubennummer erst wirksam bei Pos-Grafik.
        'Bei Textgrafik wird immer der jeweilige Text in der Textbox gezeigt
        Dim isPosGrafic As Boolean
        Dim SrNr As Integer
        ' An empty txt_lSr or no selected node means no screw is chosen. SrNr then stays 0 and the
        ' drawing omits the position text.
        If txt_lSr.Text = "" OrElse Tree_VM.SelectedNode Is Nothing Then
            isPosGrafic = False
        Else
            isPosGrafic = True
            SrNr = CType(Tree_VM.SelectedNode.Tag, Integer) 'Bereich in TreeknotenTag gespeichert, der die Nummer des Bereichs wiedergibt
        End If


        PrintArea.Clear(Color.FromName("Control"))
        ' Tag+1 is the incomplete image. Only when neither panel 1 nor panel 2 is incomplete is
        ' the geometry computed with 45.0 and the full drawing made; otherwise a reduced drawing
        ' is made with both flags False.
        If Not (btn_P01.ImageIndex = CInt(btn_P01.Tag) + 1 Or btn_P02.ImageIndex = CInt(btn_P02.Tag) + 1) Then 'P01 oder P02 nicht aktiv
            Call get_EingabeParameter()
            M06GeometrieRechnen(45.0, NachweisM06)
            PaintGraphikM06(PrintArea, NachweisM06, NameOfCurTBox, isPosGrafic, True, SrNr, True)
        Else 'P01 oder P02 sind noch nicht freigegeben
            PaintGraphikM06(PrintArea, NachweisM06, NameOfCurTBox, isPosGrafic, False, SrNr, False)
        End If

    End Sub
    Private Sub PicSystemImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicSystemImage.Resize
        PicSystemImage.Invalidate()
    End Sub
    ''' <summary>
    ''' Hover highlight: the button under the mouse gets MovingButtonColor unless it is checked. The
    ''' previously hovered button returns to its normal or active colour.
    ''' </summary>
    Private Sub btn_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim rd As RadioButton = CType(sender, RadioButton)
        ' Repeated MouseMove events over the same button change nothing.
        If rd Is OldButton Then Exit Sub


        If Not (IsNothing(OldButton)) Then
            If OldButton.Checked = False Then
                OldButton.BackColor = SystemColors.Control
            Else
                OldButton.BackColor = ActivatedButtonColor
            End If
        End If
        If rd.Checked = False Then
            rd.BackColor = MovingButtonColor
        End If
        OldButton = rd

    End Sub
    ''' <summary>
    ''' Restores the last hovered button's colour and forgets it, so the next MouseMove starts
    ''' fresh.
    ''' </summary>
    Private Sub btn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        If IsNothing(OldButton) Then Exit Sub

        If OldButton.Checked = False Then
            OldButton.BackColor = SystemColors.Control
        Else
            OldButton.BackColor = ActivatedButtonColor
        End If
        OldButton = Nothing
    End Sub

End Class
