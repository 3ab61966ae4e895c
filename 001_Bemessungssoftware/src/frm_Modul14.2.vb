' Sets up a tabbed input form for a two-component connection check and switches between its six
' input panels. The Load handler fills the steel profile list from the database and wires every
' option radio button and dropdown to its handler. It then sets a default option for each group,
' lays out the panels beside a column of image buttons, and prepares the drawing bitmaps.
' PanelButtonClick is the shared click handler for those buttons: it highlights the clicked button
' and shows its panel. Opening panel 5 or 6 first reads the inputs and runs the check for all
' fasteners, then panel 6 draws the system and its results.
Partial Public Class frm_Modul14
    Inherits System.Windows.Forms.Form

#Region "Global variables"

#End Region

#Region "Controls"

#End Region

#Region "Form initialization"


    Private Sub frm_Modul14_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' ReDim without Preserve discards any earlier contents and leaves three elements, indices
        ' 0 to 2.
        ReDim EinzelLastfall(2)

        ' grp25 is placed exactly over grp24, and both take grp11's size, so the two groups share
        ' one area on the form.
        grp25.Location = grp24.Location
        grp24.Size = grp11.Size
        grp25.Size = grp11.Size

        Dim i, j As Integer
        Dim btn_Temp As RadioButton
        Dim RSTemp As DataTable
        ' Only profiles with ProfilGrpID 11 are loaded, sorted by height h, so the dropdown lists
        ' them from the lowest section upward.
        RSTemp = MyDBCom.DBCommands.getDataTableFromDB("SELECT * FROM Tab_StahlbauProfile WHERE ProfilGrpID=11 ORDER BY h", DBCom.ConNormDB)
        Dim CtlpL_Temp As Panel
        For Each RowTemp As DataRow In RSTemp.Rows
            dd_ProfilStahl.Items.Add(RowTemp("ProfilName"))
        Next

        ' With no matching rows the dropdown stays empty and nothing is selected, since setting
        ' index 0 on an empty list would fail.
        If RSTemp.Rows.Count > 0 Then
            dd_ProfilStahl.SelectedIndex = 0
        End If

        Me.BackColor = GlobalBackroundColor
        '-------------------------------------------------------------
        ' Panels mit allen Optionboxen erzeugen --> für Abfrage
        '-------------------------------------------------------------

        'Bauteil 1
        'Neue Knopflast
        For Each ctl_Temp As System.Windows.Forms.Control In grp_NKL.Controls
            ' Only RadioButtons get the handler; other child controls of the group are ignored.
            If TypeOf ctl_Temp Is RadioButton Then
                Dim RB As RadioButton
                RB = ctl_Temp
                AddHandler RB.CheckedChanged, AddressOf optNKL_Changed
            End If
        Next
        ' The handler is attached before the default is checked, so this assignment can already
        ' raise optNKL_Changed. The text box is then set to the option's name either way.
        opt_NKL1.Checked = True
        txt_NKL.Text = "opt_NKL1"

        'LED
        For Each ctl_Temp As System.Windows.Forms.Control In grp_LED.Controls
            If TypeOf ctl_Temp Is RadioButton Then
                Dim RB As RadioButton
                RB = ctl_Temp
                AddHandler RB.CheckedChanged, AddressOf optLED_Changed
            End If
        Next
        ' Same pattern as above: the default is checked after wiring, and txt_LED records the
        ' chosen option by control name.
        opt_LED1.Checked = True
        txt_LED.Text = "opt_LED1"

        'Verstärkungen soll über den Stegen angeordnet werden
        For Each ctl_Temp As System.Windows.Forms.Control In grp21.Controls
            If TypeOf ctl_Temp Is RadioButton Then
                Dim RB As RadioButton
                RB = ctl_Temp
                AddHandler RB.CheckedChanged, AddressOf VerstaerkungsAnordnung_Changed
            End If
        Next
        ' txt_nVerstaerkung holds the name of the checked placement option, here the first one,
        ' opt21A.
        opt21A.Checked = True
        txt_nVerstaerkung.Text = "opt21A"

        'Verstärkungen soll Stahl sein
        For Each ctl_Temp As System.Windows.Forms.Control In grp22.Controls
            If TypeOf ctl_Temp Is RadioButton Then
                Dim RB As RadioButton
                RB = ctl_Temp
                AddHandler RB.CheckedChanged, AddressOf VerstaerkungsMaterial_Changed
            End If
        Next
        ' The material option defaults to opt22A, and its control name is written to
        ' txt_MatVerstaerkung.
        opt22A.Checked = True
        txt_MatVerstaerkung.Text = "opt22A"

        'Profilblechstück oberhalb und unterhalb
        For Each ctl_Temp As System.Windows.Forms.Control In grp23.Controls
            If TypeOf ctl_Temp Is RadioButton Then
                Dim RB As RadioButton
                RB = ctl_Temp
                AddHandler RB.CheckedChanged, AddressOf VarianteStahlQuerschnitt_Changed
            End If
        Next
        ' The cross-section variant defaults to opt23A, recorded by name in
        ' txt_VarStahlQuerschnitt.
        opt23A.Checked = True
        txt_VarStahlQuerschnitt.Text = "opt23A"


        '-------------------------------------------------------------
        ' Panels mit allen Optionboxen erzeugen --> für Abfrage
        '-------------------------------------------------------------


        'Bauteil 2
        For Each ctl_Temp As System.Windows.Forms.Control In grp25.Controls
            ' Radio buttons in grp25 are wired to StahlGuete_Changed, while the default checked
            ' here is opt24A.
            If TypeOf ctl_Temp Is RadioButton Then
                Dim RB As RadioButton
                RB = ctl_Temp
                AddHandler RB.CheckedChanged, AddressOf StahlGuete_Changed
            End If
        Next
        opt24A.Checked = True
        txt_StahlGuete.Text = "opt24A"

        For Each ctl_Temp As System.Windows.Forms.Control In grp31.Controls
            If TypeOf ctl_Temp Is RadioButton Then
                Dim RB As RadioButton
                RB = ctl_Temp
                AddHandler RB.CheckedChanged, AddressOf WahlVerbindungsmittel_Changed
            End If
        Next
        ' The fastener choice defaults to opt31E rather than the first option in the group.
        opt31E.Checked = True
        txt_VM.Text = "opt31E"

        For Each ctl_Temp As System.Windows.Forms.Control In grp32.Controls
            If TypeOf ctl_Temp Is RadioButton Then
                Dim RB As RadioButton
                RB = ctl_Temp
                AddHandler RB.CheckedChanged, AddressOf AnordnungVM_Changed
            End If
        Next
        opt32A.Checked = True
        txt_VMAnordnung.Text = "opt32A"

        For Each ctl_Temp As System.Windows.Forms.Control In grp34.Controls
            If TypeOf ctl_Temp Is RadioButton Then
                Dim RB As RadioButton
                RB = ctl_Temp
                AddHandler RB.CheckedChanged, AddressOf EinbringrichtungVM_Changed
            End If
        Next
        ' The insertion-direction default is opt33A, and its name is stored in txt_Richtung.
        opt33A.Checked = True
        txt_Richtung.Text = "opt33A"

        '-------------------------------------------------------------
        ' Eventliste füllen (material & Einwirkungshandler)
        '-------------------------------------------------------------

        AddHandler dd_MatBauteil1.SelectedIndexChanged, AddressOf MatBauteil_Selected
        ' Both material dropdowns share one handler, and both effect-class dropdowns below share
        ' another.
        AddHandler dd_MatBauteil2.SelectedIndexChanged, AddressOf MatBauteil_Selected

        AddHandler dd_FKLBauteil1.SelectedIndexChanged, AddressOf FKLBauteil_Selected
        AddHandler dd_FKLBauteil2.SelectedIndexChanged, AddressOf FKLBauteil_Selected

        '================================================================================
        ' Materialliste initalisieren
        '================================================================================
        ListeMaterialItialisieren(dd_MatBauteil1, "Modul14-1")
        ' Each material list is filled with its own key, so the two components can offer different
        ' materials.
        ListeMaterialItialisieren(dd_MatBauteil2, "Modul14-2")

        '================================================================================
        ' Lokale Handler einfügen
        '================================================================================
        Dim ctlchild As Control
        ' Only direct children of the form are passed here; any handling of nested controls is up
        ' to DEFINE_LokalHandler.
        For Each ctlchild In Me.Controls
            DEFINE_LokalHandler(ctlchild)
        Next

        '----------------------------
        'Tree View Verbindungsmittel initialisieren
        '----------------------------
        VM_TreeInitialisieren(Tree_VM, "")

        '================================================================================
        ' Graphikbutons initialisiseren
        '================================================================================
        With MainPanelM14
            .Left = 0
            ' The main panel takes the bottom 270 pixels of the client area; PicSystemImage is
            ' sized below to fill the space above it.
            .Top = Me.ClientSize.Height - 270
            .Height = 270
            .Width = 765
        End With

        '================================================================================
        ' Eingabe-Panels initial, alle panels ausblenden:
        '================================================================================
        'Alle Panels erfassen
        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)
        ColOfPanels.Add(P06)

        ' All six input panels share one position, 125 pixels from the left so they sit to the
        ' right of the button column, and start hidden.
        For j = 0 To ColOfPanels.Count - 1
            CtlpL_Temp = ColOfPanels(j)
            With CtlpL_Temp
                .Top = 0
                .Left = 125
                .Visible = False
            End With
        Next

        '================================================================================
        ' Graphikbutons initialisiseren
        '================================================================================
        'Alle Schaltflächen erfassen
        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)
        ColOfPanelButtons.Add(btn_P06)

        For i = 0 To ColOfPanelButtons.Count - 1
            btn_Temp = ColOfPanelButtons(i)
            With btn_Temp
                ' All six buttons share PanelButtonClick, which finds the matching panel from the
                ' last two characters of the button name.
                AddHandler .Click, AddressOf PanelButtonClick
                AddHandler .MouseMove, AddressOf btn_MouseMove
                AddHandler .MouseLeave, AddressOf btn_MouseLeave
                .ImageList = frmMainMDI.imgList_ButtonsMELLENIA

                ' A Tag of "NONE" leaves the button without an image. Otherwise the Tag's numeric
                ' value is the button's normal image index.
                If Not .Tag = "NONE" Then .ImageIndex = Val(.Tag)
                ' Buttons are stacked 45 pixels apart: button 0 at top 0, button 2 at top 90.
                .Top = i * 45
                .Left = 0
            End With
        Next

        ' Simulating a click on the first button runs PanelButtonClick, so panel 1 is shown and
        ' highlighted and the print menu items start disabled.
        btn_P01.PerformClick()

        With PicSystemImage
            .Left = 0
            .Width = Me.ClientSize.Width
            .Top = 0
            .Height = Me.ClientSize.Height - 270
        End With

        'Initialize System images
        CurSysBMP = New Bitmap(800, 450)
        BMPCollection.Clear()
        BMPCollection.Add(CurSysBMP)
        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point

        'Initialize Solution Images
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = SoluBMP

    End Sub

#End Region

#Region "Methods for Conrol Events"

    Private Sub PanelButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Any sender other than a RadioButton is ignored.
        If TypeOf (sender) Is RadioButton Then

            Dim i As Integer
            Dim btn_Temp As RadioButton
            btn_Temp = CType(sender, RadioButton)

            '---------------------------------------------------------------
            ' Check as checked & uncheck other
            '---------------------------------------------------------------
            If IsNothing(CheckedButton) = False Then
                CheckedButton.BackColor = SystemColors.Control
                CheckedButton.ForeColor = SystemColors.ControlText
                ' Restores the previous button's normal image. With Tag "7", the active button
                ' showed image 6. Since 6 <= 7, it goes back to 7.
                If CheckedButton.ImageIndex <= Val(CheckedButton.Tag) Then CheckedButton.ImageIndex = Val(CheckedButton.Tag)
            End If
            btn_Temp.BackColor = ActivatedButtonColor
            btn_Temp.ForeColor = Color.White
            ' The active button uses the image just before its normal one. With Tag "7" it
            ' switches from 7 to 6, and only if it currently shows 7.
            If btn_Temp.ImageIndex = Val(btn_Temp.Tag) Then btn_Temp.ImageIndex = Val(btn_Temp.Tag) - 1
            CheckedButton = btn_Temp

            '---------------------------------------------------------------
            ' Show panels
            '---------------------------------------------------------------
            CurPanelNr = CInt(Strings.Right(btn_Temp.Name, 2))
            Dim CurPanel As Panel = ColOfPanels(CurPanelNr - 1)
            CurPanel.Visible = True

            Dim VMNr As Integer
            For i = 0 To ColOfPanels.Count - 1
                If i <> CurPanelNr - 1 Then CType(ColOfPanels(i), Panel).Visible = False
            Next

            '-------------------------------------------------------------------------------------------------
            ' Load List VM (in Array VMandQuerschnitt sorted)
            '-------------------------------------------------------------------------------------------------
            If CurPanelNr = 5 Then
                If Not (CalculationDone) Then
                    Me.Cursor = Cursors.WaitCursor
                    'Eingabe in das statische System aufnehmen
                    Call get_EingabeParameter()
                    'Nachweis durchführen
                    Call Nachweis_M14_ForAllScrews(NachweisM14)
                    CalculationDone = True
                    'Checken welche Knoten selektiert sind
                    Call CheckMainNodes(Tree_VM)
                    Me.Cursor = Cursors.Default
                End If

                '-----------------------------------------------------------------------------
                ' Draw System
                '-----------------------------------------------------------------------------
            ElseIf CurPanelNr = 6 Then
                ' Panel 6 repeats the same guarded calculation, so it works even if panel 5 was
                ' never opened.
                If Not (CalculationDone) Then
                    Me.Cursor = Cursors.WaitCursor
                    'Eingabe in das statische System aufnehmen
                    Call get_EingabeParameter()
                    'Nachweis durchführen
                    Call Nachweis_M14_ForAllScrews(NachweisM14)
                    CalculationDone = True
                    'Checken welche Knoten selektiert sind
                    Call CheckMainNodes(Tree_VM)
                    Me.Cursor = Cursors.Default
                End If

                ' This needs a selected node in Tree_VM whose Tag converts to an integer. Without
                ' a selected node, SelectedNode is Nothing and the system drawing and the results are
                ' skipped.
                If Tree_VM.SelectedNode IsNot Nothing Then
                    VMNr = CInt(Tree_VM.SelectedNode.Tag)
                    ' The graphics are set up and cleared to white before drawing, so each redraw
                    ' starts from an empty picture.
                    ModulGrafikInitialisieren(PrintArea)
                    InitialisizePrinterPicDisplay(CurSysBMP)
                    PrintArea.Clear(Color.White)
                    Call PaintGraphikM14(PrintArea, NachweisM14, NameOfCurTBox, _
                    True, True, VMNr, True)

                    'Zeichnen der Ergebnise
                    Call ShowSolutions()
                End If
            End If
            '-------------------------------------------------------------------------------------------------
            ' Set Print option
            '-------------------------------------------------------------------------------------------------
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

End Class
