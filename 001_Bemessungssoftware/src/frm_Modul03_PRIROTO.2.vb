' Sets up the calculation form's inputs and its panel navigation, and reveals one panel per button
' click. The load handler wires each option group's radio buttons to a handler, checks a default
' button in each group and writes that button's name into a text box. It also fills two material
' lists, builds the tree and lays out a strip of seven panels beside six stacked buttons. Last, it
' creates the drawing bitmap and its Graphics. PanelButtonClick finds the panel from the clicked
' button's name. For panels 5 and 6 it runs the calculation once, guarded by CalculationDone, and
' on panel 6 it draws into that same bitmap.
Imports System.Drawing.Printing
Imports System.Math
Imports Bemessungssoftware.MyMsgBox
Imports Bemessungssoftware.Mod_StatikM03_Berechnung
Imports Bemessungssoftware.Mod_StatikM03_Grafik
Imports Bemessungssoftware.Mod_VM_TreeVerwalten
Imports Bemessungssoftware.Mod_AllgemeineBerechnungen
Imports Bemessungssoftware.Konstanten
Imports Tools

Partial Public Class frm_Modul03_PRIROTO
    Inherits System.Windows.Forms.Form

#Region "Form loading"

    Private Sub frm_Modul03_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Füllt die Oberfläche mit den Standartwerten

        'Sonderfälle befüllen


        Select Case "MELLENIA"
            Case "SOLLAVO"
                'SOLLAVO Spezialeigenschaften
            Case "TORDETRO"
                'Würth Spezialeigenschaften
        End Select

        Me.BackColor = GlobalBackroundColor
        ' Handlers are attached before the default is set, so the Checked assignment below reaches
        ' optNKL_Changed whenever it changes the button's state.
        For Each Ctrl As Control In Me.grp_NKL.Controls
            If TypeOf (Ctrl) Is RadioButton Then
                Dim RDBtn As RadioButton
                RDBtn = CType(Ctrl, RadioButton)
                AddHandler RDBtn.CheckedChanged, AddressOf optNKL_Changed
            End If
        Next

        Me.opt_NKL1.Checked = True
        ' The text box holds the checked option as the button's name in plain text, matching the
        ' default just chosen.
        Me.txt_NKL.Text = "opt_NKL1"

        For Each Ctrl As Control In Me.grp_LED.Controls
            If TypeOf (Ctrl) Is RadioButton Then
                Dim RDBtn As RadioButton
                RDBtn = CType(Ctrl, RadioButton)
                AddHandler RDBtn.CheckedChanged, AddressOf optLED_Changed
            End If
        Next

        Me.opt_LED1.Checked = True
        Me.txt_LED.Text = "opt_LED1"

        'Die beiden fixen Materialien in das Dropdown laden

        AddHandler Me.dd_MatBauteil1.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler Me.dd_MatBauteil2.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler Me.dd_MatBauteil3.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler Me.dd_FKLBauteil1.SelectedIndexChanged, AddressOf FKLBauteil_Selected
        AddHandler Me.dd_FKLBauteil2.SelectedIndexChanged, AddressOf FKLBauteil_Selected
        AddHandler Me.dd_FKLBauteil3.SelectedIndexChanged, AddressOf FKLBauteil_Selected

        ' Only the first two material lists are filled here, each under its own key string;
        ' dd_MatBauteil3 gets a handler but no list in this routine.
        Call ListeMaterialItialisieren(dd_MatBauteil1, "Modul_HB03-1")
        Call ListeMaterialItialisieren(dd_MatBauteil2, "Modul_HB03-2")


        '------------------------------------------------------------------------
        '           Manuelles Laden der Radiobuttons :-(
        '------------------------------------------------------------------------

        '11
        For Each Ctrl As Control In Me.grp11.Controls
            If TypeOf (Ctrl) Is RadioButton Then
                Dim RDBtn As RadioButton
                RDBtn = CType(Ctrl, RadioButton)
                AddHandler RDBtn.CheckedChanged, AddressOf optSchnittigkeit_CheckedChanged
            End If
        Next

        Me.opt11A.Checked = True
        Me.txt_Schnittigkeit.Text = "opt11A"

        '14 Scherfugen
        For Each Ctrl As Control In Me.grp14.Controls
            If TypeOf (Ctrl) Is RadioButton Then
                Dim RDBtn As RadioButton
                RDBtn = CType(Ctrl, RadioButton)
                AddHandler RDBtn.CheckedChanged, AddressOf optScherfugen_CheckedChanged
            End If
        Next
        Me.opt12A.Checked = True
        Me.txt_Scherfugen.Text = "opt12A"


        '12 Schichtfolge
        For Each Ctrl As Control In Me.grp12.Controls
            If TypeOf (Ctrl) Is RadioButton Then
                Dim RDBtn As RadioButton
                RDBtn = CType(Ctrl, RadioButton)
                AddHandler RDBtn.CheckedChanged, AddressOf optSchichtfolge_CheckedChanged
            End If
        Next
        Me.opt13.Checked = True
        Me.txt_Schichtfolge.Text = "opt13"

        '13 vorgebohrt
        For Each Ctrl As Control In Me.grp13.Controls
            If TypeOf (Ctrl) Is RadioButton Then
                Dim RDBtn As RadioButton
                RDBtn = CType(Ctrl, RadioButton)
                AddHandler RDBtn.CheckedChanged, AddressOf optVorgebohrt_CheckedChanged
            End If
        Next
        Me.opt16A.Checked = True
        Me.txt_Vorgebohrt.Text = "opt16A"


        '15 Zwischenschicht
        For Each Ctrl As Control In Me.grp15.Controls
            If TypeOf (Ctrl) Is RadioButton Then
                Dim RDBtn As RadioButton
                RDBtn = CType(Ctrl, RadioButton)
                AddHandler RDBtn.CheckedChanged, AddressOf optZwischenschicht_CheckedChanged
            End If
        Next
        Me.opt17A.Checked = True
        Me.txt_ZS.Text = "opt17A"

        '16 Klammer 
        For Each Ctrl As Control In Me.grp16.Controls
            If TypeOf (Ctrl) Is RadioButton Then
                Dim RDBtn As RadioButton
                RDBtn = CType(Ctrl, RadioButton)
                AddHandler RDBtn.CheckedChanged, AddressOf optKlammerWinkel_CheckedChanged
            End If
        Next
        Me.opt18A.Checked = True
        Me.txt_Klammer.Text = "opt18A"

        '23 Stahlgüte - hier sind grp2 und grp23 ident,
        For Each Ctrl As Control In Me.grp23.Controls
            If TypeOf (Ctrl) Is RadioButton Then
                Dim RDBtn As RadioButton
                RDBtn = CType(Ctrl, RadioButton)
                AddHandler RDBtn.CheckedChanged, AddressOf optStahlguete_CheckedChanged
            End If
        Next
        Me.opt21.Checked = True
        Me.txt_Stahlguete.Text = "opt21"


        '31 u 32 Stahlgut und Zwischenschicht
        For Each Ctrl As Control In Me.grp31.Controls
            If TypeOf (Ctrl) Is RadioButton Then
                Dim RDBtn As RadioButton
                RDBtn = CType(Ctrl, RadioButton)
                AddHandler RDBtn.CheckedChanged, AddressOf optStarreZwischenschicht_CheckedChanged
            End If
        Next
        Me.opt31A.Checked = True
        Me.txt_starr.Text = "opt31A"


        For Each Ctrl As Control In Me.grp71.Controls
            If TypeOf (Ctrl) Is RadioButton Then
                Dim RDBtn As RadioButton
                RDBtn = CType(Ctrl, RadioButton)
                AddHandler RDBtn.CheckedChanged, AddressOf optVMFormEinstellen_CheckedChanged
            End If
        Next
        Me.opt71A.Checked = True
        Me.txt_VMGeo.Text = "opt71A"


        ' grp23 is hidden and moved onto grp21's position, so the two groups share one spot on the
        ' form.
        With grp23
            .Visible = False
            .Location = grp21.Location
        End With

        '------------------------------------------------------------------------
        '           Alle Events anbinden, das beim Verlassen einer Textbox 
        '           was passiert
        '------------------------------------------------------------------------

        For Each Ctrl As Control In Me.Controls
            ' Only the form's direct child controls are passed here, so whether controls nested in
            ' groups and panels get leave handlers depends on DEFINE_LokalHandler.
            DEFINE_LokalHandler(Ctrl)
        Next

        VM_TreeInitialisierenNEW(Tree_VM)

        ' The bottom strip is fixed at 270 high, and PicSystemImage takes the rest of the client
        ' area. For a client height of 800, the strip starts at 530 and the picture is 530 high.
        MainPanelM03.Left = 0
        MainPanelM03.Top = ClientSize.Height - 270
        MainPanelM03.Height = 270
        MainPanelM03.Width = 765

        Dim KK As Integer
        Dim kk2 As Integer
        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)
        ColOfPanels.Add(P06)
        ColOfPanels.Add(P07)
        ' All seven panels sit at the top of the strip, 125 to the right, leaving room for the
        ' button column; they all start hidden.
        For KK = 0 To ColOfPanels.Count - 1
            'ColPanel ist eine Arraylist mit den drehbaren Panels
            With CType(ColOfPanels.Item(KK), Panel)
                .Top = 0
                .Left = 125
                .Visible = False
            End With
        Next

        'Hier die PanelButtons durcharbeiten
        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)
        ColOfPanelButtons.Add(btn_P06)
        For kk2 = 0 To ColOfPanelButtons.Count - 1
            With CType(ColOfPanelButtons.Item(kk2), RadioButton)
                AddHandler .Click, AddressOf PanelButtonClick
                AddHandler .MouseMove, AddressOf btn_MouseMove
                AddHandler .MouseLeave, AddressOf btn_MouseLeave
                .ImageList = frmMainMDI.imgList_Buttons
                ' A Tag of "NONE" leaves the button without an image. Any other Tag is read with
                ' Val as an index into the shared image list, so "3" gives index 3, and
                ' non-numeric text gives 0.
                If Not (.Tag = "NONE") Then
                    .ImageIndex = CInt(Val(.Tag))
                End If
                ' Buttons are stacked 45 apart: the first sits at 0 and the sixth at 225.
                .Top = kk2 * 45
                .Left = 0
            End With
        Next
        ' Clicking the first button runs PanelButtonClick, which shows P01 and highlights btn_P01.
        ' This needs ColOfPanels filled, which is why it comes after the panel loop.
        btn_P01.PerformClick()

        'Position und Groesse von pics setzen
        With PicSystemImage
            .Left = 0
            .Width = ClientSize.Width

            .Top = 0
            .Height = ClientSize.Height - 270
        End With
        ' The system bitmap matches the picture's size. It goes first in BMPCollection, followed
        ' by the three images already on the form.
        CurSysBMP = New Bitmap(PicSystemImage.Width, PicSystemImage.Height)
        BMPCollection.Clear()
        BMPCollection.Add(CurSysBMP)
        BMPCollection.Add(pic_M03_1.Image)
        BMPCollection.Add(pic_M03_2.Image)
        BMPCollection.Add(pic_M03_3.Image)

        ' PrintArea draws into CurSysBMP in points. The panel-6 branch of PanelButtonClick reuses
        ' it, so it must exist before that panel is opened.
        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point

        ' The result bitmap is sized to PicErgebnis's client area and shown as its image.
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = CType(SoluBMP, Image)
        PicSystemImage.Invalidate()

        ' Text_DefVM keeps grp71's caption as it stood at load time.
        Text_DefVM = Me.grp71.Text

        frmMainMDI.ToolTip.SetToolTip(Me.opt11A, "Test opt11A")

    End Sub

    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim KK As Int32
        Dim CurPanel As Panel
        Dim CurRad_Prt As Int32
        Dim clickedButton As RadioButton

        If TypeOf (sender) Is RadioButton Then
            clickedButton = CType(sender, RadioButton)
            ' The button clicked before returns to the system color, the new one turns cyan, and
            ' CheckedButton remembers it for the next click.
            If Not IsNothing(CheckedButton) Then CheckedButton.BackColor = SystemColors.Control
            clickedButton.BackColor = Color.FromArgb(0, 255, 255)
            CheckedButton = clickedButton


            ' The panel number comes from the last two characters of the button name: btn_P05
            ' gives "05", so 5, so index 4 in ColOfPanels. A name without two trailing digits
            ' makes CInt throw.
            CurPanelNr = CInt(Strings.Right(clickedButton.Name, 2))
            CurPanel = CType(ColOfPanels.Item(CurPanelNr - 1), System.Windows.Forms.Panel)
            CurPanel.Visible = True

            ' Every other panel is hidden, so exactly one panel from the list is visible after a
            ' click.
            For KK = 0 To ColOfPanels.Count - 1
                If KK <> CurPanelNr - 1 Then
                    CType(ColOfPanels.Item(KK), System.Windows.Forms.Panel).Visible = False
                End If
            Next

            ' Panels 5 and 6 need results. The inputs are read and the check runs for all screws
            ' only while CalculationDone is False, so a second visit reuses NachweisM03. Only
            ' panel 5 refreshes the tree's main nodes.
            If CurPanelNr = 5 Then
                'Wenn die Eingaben noch nicht berechnet wurden
                If CalculationDone = False Then
                    Me.Cursor = Cursors.WaitCursor
                    NachweisM03 = Me.get_EingabeParameter
                    Call Nachweis_M03_ForAllScrews(NachweisM03)
                    CalculationDone = True
                    Call CheckMainNodes(Me.Tree_VM)
                    Me.Cursor = Cursors.Default
                End If
            ElseIf CurPanelNr = 6 Then
                If CalculationDone = False Then
                    Me.Cursor = Cursors.WaitCursor
                    NachweisM03 = Me.get_EingabeParameter
                    Call Nachweis_M03_ForAllScrews(NachweisM03)
                    CalculationDone = True
                    Me.Cursor = Cursors.Default
                End If
                ' Without a selected node in Tree_VM (SelectedNode is Nothing) the drawing and
                ' the results are skipped; its Tag is the value passed to PaintGraphikM03.
                If Tree_VM.SelectedNode IsNot Nothing Then
                    ' The selected node's Tag is turned into an integer with CInt, so a Tag that
                    ' is not numeric raises an error.
                    CurRad_Prt = CInt(Tree_VM.SelectedNode.Tag)
                    'kopiert aus btn_Print.click
                    Call ModulGrafikInitialisieren(PrintArea)
                    Call InitialisizePrinterPicDisplay(CType(CurSysBMP, Bitmap))
                    PrintArea.Clear(Color.White)
                    Call PaintGraphikM03(PrintArea, NachweisM03, NameOfCurTBox, True, True, CurRad_Prt, True)

                    Call ShowSolutions()
                End If
            End If

            ' The two main-menu items are disabled for panels 1 to 5 and enabled from panel 6 on.
            ' With buttons ending at btn_P06, only that button enables them.
            If CurPanelNr < 6 Then
                frmMainMDI.MenuItem_0401.Enabled = False
                frmMainMDI.MenuItem_0402.Enabled = False
            Else
                frmMainMDI.MenuItem_0401.Enabled = True
                frmMainMDI.MenuItem_0402.Enabled = True
            End If

        End If

    End Sub


#End Region
#Region "Grafische Elementeinstellungen"
#End Region
End Class
