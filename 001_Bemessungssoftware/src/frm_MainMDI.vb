' Builds the program's main MDI frame. On load it adapts icons, panels, logos and menu texts to
' the program design held in FIRM, wires the menu and context-menu items to their handlers, and
' hosts the structure form, the position manager and the current calculation form inside its
' panels. RefreshMainForm recomputes that layout on every resize, so the hosted forms follow the
' window size. Menu and toolbar clicks hand off to project, position, language and country
' procedures defined elsewhere. Printing walks a markup text read from the program database page
' by page, with Static variables carrying state between PrintPage calls.
Imports MyTextBox.MyTextBox
Imports System.Globalization.CultureInfo
Imports MyMsgBox.ClassMyMsgBox
Imports MyDBCom.DBCommands
Imports System.ComponentModel
Imports OleDb

Public Class frm_MainMDI

    ''' <summary>
    ''' Country last applied by LaenderEinstellung: "EU", "D" or "I". It starts empty, so the first
    ''' click on any country button always applies that country.
    ''' </summary>
    Private CountryID As String = ""

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------------------------------'
    'MainMDI_Load()
    'Das Forms (Main du MDIParent) wird beim Start des Programms geladen
    'Alle subForms des MainMDIs werden geöffnet
    '----------------------------------------------------------------------------------------------------------------------------------------------------------'

#Region "Laden des Haupformulars"
    ''' <summary>
    ''' The order of steps matters. The design block and menu wiring come first, then the structure
    ''' form is shown and the window size is set. After that the position manager is shown, and the
    ''' layout is refreshed once more after the main tab control is hidden.
    ''' </summary>
    Private Sub frm_MainMDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Anpassung Haupt-Formular je nach Programmdesign
        '----------------------------------------------------------------------------------------------------------------------------------------------------------'
        Try

            ' Any exception in this block jumps to the empty Catch, for example a missing icon
            ' file under MyPath. The rest of that design's settings are then skipped, but loading
            ' carries on.
            Select Case FIRM                        'Abhängig vom Programm-Design
                Case "RENSAVIK"
                    Me.MainMDI_Panel2.Visible = False
                    Me.MainMDI_Panel3.Visible = False
                Case "TORDETRO"
                    Me.Icon = New System.Drawing.Icon(MyPath & "wlogo32x32.ico")
                    Me.MainMDI_Panel2.Visible = False
                    Me.MainMDI_Panel3.Visible = False
                Case "MELLENIA"
                    Me.Icon = New System.Drawing.Icon(MyPath & "IconMELLENIA.ico")
                    Me.MainMDI_Panel2.Visible = False
                    Me.MainMDI_Panel3.Visible = False

                    Me.lab_MELLENIA_Logo.Visible = True
                    Me.lab_MELLENIA_Logo.Width = Me.DisplayRectangle.Width

                    Me.lab_MELLENIA_foot2.Visible = True
                    Me.lab_MELLENIA_foot2.BackColor = Color.FromArgb(238, 121, 0)
                    Me.lab_MELLENIA_foot2.Top = Me.DisplayRectangle.Height - Me.lab_MELLENIA_foot2.Height
                    Me.lab_MELLENIA_foot1.Visible = True
                    Me.lab_MELLENIA_foot1.BackColor = Color.FromArgb(238, 121, 0)
                    Me.lab_MELLENIA_foot1.Top = Me.DisplayRectangle.Height - Me.lab_MELLENIA_foot1.Height

                Case "SOLLAVO"
                    Me.Icon = New System.Drawing.Icon(MyPath & "LogoSOLLAVO.ico")
                    Me.MainMDI_Panel2.Visible = False
                    Me.MainMDI_Panel3.Visible = False
                    ' In single-module mode with key Modul01, this design hides the first country
                    ' button.
                    If SingleModulKey = "Modul01" Then Me.Country_00.Visible = False

                Case "PRIROTO"
                    Me.Icon = New System.Drawing.Icon(MyPath & "LogoPRIROTO.ico")
                    Me.MainMDI_Panel2.Visible = False
                    Me.MainMDI_Panel3.Visible = False

                Case "GALDETRA"
                    Me.Icon = New System.Drawing.Icon(MyPath & "LogoGALDETRA.ico")
                    Me.MainMDI_Panel1.Left = 0
                    Me.MainMDI_Panel1.Top = 29
                    Dim bitMapLogoGALDETRA As Bitmap = frmSTRUCTURE.PicLogoGALDETRA.Image
                    Dim mySizeLogoGALDETRA As New Size
                    ' Scales the logo to a height of 70 while keeping its aspect ratio; a 200 x
                    ' 100 image becomes 140 x 70. The Double result is rounded when it is stored
                    ' in the Integer Width.
                    mySizeLogoGALDETRA.Width = 70 / bitMapLogoGALDETRA.Height * bitMapLogoGALDETRA.Width
                    mySizeLogoGALDETRA.Height = 70
                    With PicLogo
                        .BackColor = Color.White
                        .Visible = True
                    End With
                    PicLogo.Image = New Bitmap(bitMapLogoGALDETRA, mySizeLogoGALDETRA)

                    Me.MainMDI_Panel2.Left = 0
                    Me.MainMDI_Panel2.Top = 29

                    Me.MainMDI_Panel3.Left = Me.MainMDI_Panel2.Width
                    Me.MainMDI_Panel3.Top = 29

                    ' For this design the button captions are read from the database text table in
                    ' the input language currently held in Sprache.
                    btn_MainMenu0101.Text = DBCom.get_TextByTextID("MainMenu0101", Sprache.LandesKennungInput)
                    btn_MainMenu0102.Text = DBCom.get_TextByTextID("MainMenu0102", Sprache.LandesKennungInput)
                    btn_MainMenu0104.Text = DBCom.get_TextByTextID("MainMenu0104", Sprache.LandesKennungInput)
                    btn_MainMenu0106.Text = DBCom.get_TextByTextID("MainMenu0106", Sprache.LandesKennungInput)

                    btn_MainMenu0201.Text = DBCom.get_TextByTextID("MainMenu0201", Sprache.LandesKennungInput)
                    btn_MainMenu0202.Text = DBCom.get_TextByTextID("MainMenu0202", Sprache.LandesKennungInput)
                    btn_MainMenu0203.Text = DBCom.get_TextByTextID("MainMenu0203", Sprache.LandesKennungInput)
                    btn_MainMenu0204.Text = DBCom.get_TextByTextID("MainMenu0204", Sprache.LandesKennungInput)
                    btn_MainMenu0205.Text = DBCom.get_TextByTextID("MainMenu0205", Sprache.LandesKennungInput)

                    btn_MainMenu0207.Text = DBCom.get_TextByTextID("MainMenu0207", Sprache.LandesKennungInput)

            End Select
        Catch
        End Try
        '----------------------------------------------------------------------------------------------------------------------------------------------------------'

        'Formular initialisieren
        '----------------------------------------------------------------------------------------------------------------------------------------------------------'
        MenuInitialisieren(frmMainMDI.MDIMenu)


        'Contextmenue für Auswahl der Einwirkung belegen
        For Each mnuitem As MenuItem In ContextMenuEinwirkungen.MenuItems
            ' Every item of each context menu gets the same handler, which identifies the chosen
            ' entry from the sender.
            AddHandler mnuitem.Click, AddressOf EinwirkungSelected
        Next mnuitem

        'Contextmenue für Auswahl der Lastgruppe belegen
        For Each mnuitem As MenuItem In ContextMenuLastGrp.MenuItems
            AddHandler mnuitem.Click, AddressOf LastgruppeSelected
        Next mnuitem

        'Beispielprogrammierung auf dem Rahmen-Formlar
        AddHandler MenuItem_0101.Click, AddressOf PROJEKT_NEU_Click
        AddHandler MenuItem_0102.Click, AddressOf PROJEKT_OEFFNEN_Click
        AddHandler MenuItem_0103.Click, AddressOf PROJEKT_SPEICHERN_Click
        AddHandler MenuItem_0104.Click, AddressOf PROJEKT_SPEICHERNUNTER_Click
        AddHandler MenuItem_0105.Click, AddressOf PROJEKT_PROJEKTLISTE_Click
        AddHandler MenuItem_0106.Click, AddressOf PROJEKT_PROGRAMMBEENDEN_Click

        AddHandler MenuItem_0201.Click, AddressOf POSITION_NEU_Click
        AddHandler MenuItem_0202.Click, AddressOf POSITION_OEFFNEN_Click
        AddHandler MenuItem_0203.Click, AddressOf POSITION_SPEICHERN_Click
        AddHandler MenuItem_0204.Click, AddressOf POSITION_SPEICHERNUNETR_Click
        AddHandler MenuItem_0205.Click, AddressOf POSITION_LOESCHEN_Click
        AddHandler MenuItem_0206.Click, AddressOf POSITION_UMBENENNEN_Click
        AddHandler MenuItem_0207.Click, AddressOf POSITION_SCHLIESSEN_Click

        'Normeinstellungen
        NormEinstellungenLesen()
        ' Norm settings are read before the matching item is checked below. All four norm items
        ' share NormSelected, which stores the clicked item's text as the current norm.
        AddHandler MenuItem_050201.Click, AddressOf NormSelected
        AddHandler MenuItem_050202.Click, AddressOf NormSelected
        AddHandler MenuItem_05020301.Click, AddressOf NormSelected
        AddHandler MenuItem_05020302.Click, AddressOf NormSelected

        'Spracheinstellung Eingabe
        AddHandler MenuItem_05010101.Click, AddressOf SpracheEingabeSelected
        AddHandler MenuItem_05010102.Click, AddressOf SpracheEingabeSelected
        AddHandler MenuItem_05010103.Click, AddressOf SpracheEingabeSelected
        AddHandler MenuItem_05010104.Click, AddressOf SpracheEingabeSelected


        AddHandler MenuItem_05010201.Click, AddressOf SpracheAusgabeSelected
        AddHandler MenuItem_05010202.Click, AddressOf SpracheAusgabeSelected
        AddHandler MenuItem_05010203.Click, AddressOf SpracheAusgabeSelected
        AddHandler MenuItem_05010204.Click, AddressOf SpracheAusgabeSelected

        ' The norm item is found by its text, so the menu captions must equal the identifiers
        ' stored in CurrentNorm.NormKennung. If no caption matches, no item is checked.
        Dim SelNormItem As MenuItem = get_MenuItemFromItemByText(MenuItem_0502, CurrentNorm.NormKennung)
        If Not IsNothing(SelNormItem) Then SelNormItem.Checked = True
        ' .NET resizes the window when it creates its handle, which has already placed the structure and
        ' position forms in Panel1, at 0,0, before they are shown. Mono raises no such resize and stacks
        ' MDI children like the MDI client does.
        RefreshMainForm()
        frmSTRUCTURE.StartPosition = FormStartPosition.Manual
        frmSTRUCTURE.Show()
        If StructureVisible = False Then
            frmSTRUCTURE.Visible = False
            ' Changing Width and Height raises Resize, which runs RefreshMainForm with the new
            ' size. With the structure form hidden, the frame is 700 x 495 instead of 1024 x 768.
            Me.Width = 700
            Me.Height = 495

        Else
            Me.Width = 1024
            Me.Height = 768
        End If
        Me.BackColor = GlobalBackroundColor
        get_ModulProperties("PosVer01")
        'Steuerelemente werden mit Controls aus der Datenbank belegt
        SteuerelementeInitialisieren()

        frmPosVerwaltung.Show()
        ' In single-module mode the position manager is still created and laid out, but it is kept
        ' hidden.
        If Not SingleModulKey = "" Then frmPosVerwaltung.Visible = False
        ' Clears the current module, so no module form is active after start.
        CurModul.CurForm = Nothing
        CurModul.Key = ""
        CurModul.TabName_Controls = ""
        CurModul.TabName_Labels = ""
        Dim bgColor0 As System.Drawing.Color = Color.FromArgb(255, 255, 255)
        Dim bgColor1 As System.Drawing.Color = Color.FromArgb(255, 255, 255)
        Dim bgColor2 As System.Drawing.Color = Color.FromArgb(255, 255, 255)
        Dim bgColor3 As System.Drawing.Color = Color.FromArgb(255, 255, 255)
        Dim bgColor4 As System.Drawing.Color = Color.FromArgb(255, 255, 255)

        ' Margins are in hundredths of an inch, so 79 gives about 2 cm on each side of the printed
        ' page.
        With PrintDoc.DefaultPageSettings.Margins
            .Left = 79
            .Right = 79
            .Top = 79
            .Bottom = 79
        End With

        ' The main tab control is hidden, and the layout is recalculated once the frame has its
        ' final size and both hosted forms exist.
        TabCon_Main01.Visible = False
        RefreshMainForm()


        'Abhängig vom Programm-Design (Bemessungssoftware)
        Select Case FIRM
            ' Runs after RefreshMainForm and hides all country buttons for RENSAVIK.
            Case "RENSAVIK"
                Me.Country_00.Visible = False
                Me.Country_01.Visible = False
                Me.Country_02.Visible = False
        End Select

    End Sub
#End Region

    Private Sub frm_MainMDI_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Every resize re-lays out the panels and hosted forms, including the size changes made
        ' during load.
        RefreshMainForm()
    End Sub

    ''' <summary>
    ''' Recomputes the whole layout from DisplayRectangle. Panel1 sits between the logo label and
    ''' the footer, and Panel3 sits below the top strip. The footer labels run along the bottom, and
    ''' the structure form, position manager and calculation form fill their panel. Each of these
    ''' forms is only touched when it is not Nothing.
    ''' </summary>
    Private Sub RefreshMainForm()

        With Me.MainMDI_Panel1
            ' Panel1 starts right under the logo label and ends above the footer label. With a
            ' display height of 700, a logo from 0 to 60 and a footer 30 high, it gets Top 60 and
            ' Height 610. Math.Max keeps the height at zero or above when the window becomes very
            ' small.
            .Top = Me.lab_MELLENIA_Logo.Top + Me.lab_MELLENIA_Logo.Height
            .Left = 0
            .Width = Me.DisplayRectangle.Width
            .Height = Math.Max(0, Me.DisplayRectangle.Height - .Top - Me.lab_MELLENIA_foot1.Height)
        End With

        With Me.MainMDI_Panel3
            ' Panel3 starts 29 down and fills the rest of the client area at full width.
            .Top = 29
            .Left = 0
            .Width = Me.DisplayRectangle.Width
            .Height = Math.Max(0, Me.DisplayRectangle.Height - .Top)
        End With

        Me.lab_MELLENIA_Logo.Width = Me.DisplayRectangle.Width
        ' The second footer label sits in the bottom right corner and the first one fills the
        ' width to its left, so together they span the whole bottom edge.
        Me.lab_MELLENIA_foot2.Top = Me.DisplayRectangle.Height - Me.lab_MELLENIA_foot2.Height
        Me.lab_MELLENIA_foot2.Left = Me.DisplayRectangle.Width - Me.lab_MELLENIA_foot2.Width
        Me.lab_MELLENIA_foot1.Top = Me.DisplayRectangle.Height - Me.lab_MELLENIA_foot1.Height
        Me.lab_MELLENIA_foot1.Width = Me.DisplayRectangle.Width - Me.lab_MELLENIA_foot2.Width

        If Not IsNothing(frmSTRUCTURE) Then
            With frmSTRUCTURE

                'Set MDI parent before handling graphics:
                .MdiParent = Me

                'Handle graphics:
                Select Case FIRM
                    Case "RENSAVIK"
                        Me.MainMDI_Panel1.Controls.Add(frmSTRUCTURE)
                        ' This design leaves 170 below the structure form. The tree ends 50 above
                        ' the form's client bottom, and the two check boxes are stacked directly
                        ' under it.
                        .Height = Me.MainMDI_Panel1.Height - .Top - 170
                        .tree_Module.Height = .ClientSize.Height - .tree_Module.Top - 50
                        .chk12.Top = .tree_Module.Top + .tree_Module.Height
                        .chk13.Top = .chk12.Top + .chk12.Height

                    Case "SOLLAVO"
                        Me.MainMDI_Panel1.Controls.Add(frmSTRUCTURE)

                    Case "TORDETRO"
                        Me.MainMDI_Panel1.Controls.Add(frmSTRUCTURE)
                        ' The structure form reaches down to the bottom of Panel1, and the tree
                        ' fills the form below its own top.
                        .Height = Me.MainMDI_Panel1.Height - .Top
                        .tree_Module.Height = .ClientSize.Height - .tree_Module.Top

                    Case "PRIROTO"
                        Me.MainMDI_Panel1.Controls.Add(frmSTRUCTURE)
                        .Height = Me.MainMDI_Panel1.Height - .Top
                        .tree_Module.Height = .ClientSize.Height - .tree_Module.Top

                    Case "MELLENIA"
                        Me.MainMDI_Panel1.Controls.Add(frmSTRUCTURE)
                        .Height = Me.MainMDI_Panel1.Height - .Top
                        .tree_Module.Height = .ClientSize.Height - .tree_Module.Top

                    Case "GALDETRA"
                        ' GALDETRA hosts the structure form in Panel3 instead of Panel1, leaving 175
                        ' below it. The tree is 10 smaller in both directions.
                        .Height = frmMainMDI.MainMDI_Panel3.Height - .Top - 175
                        .Width = frmMainMDI.MainMDI_Panel3.Width
                        .tree_Module.Height = .Height - 10
                        .tree_Module.Width = .Width - 10
                        Me.MainMDI_Panel3.Controls.Add(frmSTRUCTURE)

                End Select


                ' A hidden structure is collapsed to width 0. The calculation form below takes its
                ' left edge from frmSTRUCTURE.Width, so it then starts at the panel's left side.
                If StructureVisible = False Then
                    .Width = 0
                End If

            End With
        End If

        If Not IsNothing(frmPosVerwaltung) Then
            With frmPosVerwaltung
                'Set MDI parent before handling graphics:
                .MdiParent = Me

                'Handle graphics:
                .Top = 0
                .Left = StructureWidth
                ' The position manager only grows here. It widens to the space right of the
                ' structure form when that space is at least its current width. With a panel of
                ' 1000, a structure of 250 and a form of 600 it becomes 750; with a panel of 800
                ' it stays 600.
                If Me.MainMDI_Panel1.Width - frmSTRUCTURE.Width >= .Width Then
                    .Width = Me.MainMDI_Panel1.Width - frmSTRUCTURE.Width
                End If
                .Height = Me.MainMDI_Panel1.Height - .Top

                Me.MainMDI_Panel1.Controls.Add(frmPosVerwaltung)
            End With
        End If



        ' The open calculation form, if there is one, fills Panel1 to the right of the structure
        ' form at full height.
        If Not IsNothing(CurCalModul.CurForm) Then
            With CurCalModul.CurForm
                .Left = frmSTRUCTURE.Width
                .Top = 0
                .Height = Me.MainMDI_Panel1.Height - .Top
                .Width = frmMainMDI.MainMDI_Panel1.Width - frmSTRUCTURE.Width
            End With
        End If

    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------------------------------'
    'MainMDI_Closing()
    'Das Hauptformular wird geschlossen und anschließend die Application beendet
    'Alle Formulare werden automatisch geschlossen
    '----------------------------------------------------------------------------------------------------------------------------------------------------------'

    Private Sub frm_MainMDI_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' For TORDETRO the close path depends on the update state. A cancelled save ends the
        ' program without asking. A failed download asks with message 1027, and only a Yes plus a
        ' successful ControledProgramExit lets it close.
        If FIRM.Equals("TORDETRO") = True Then       'Abhängig vom Programm-Design (nur für Windows)
            If UpdateVerw.SaveAbgebrochen = True Then
                schliesseProgramm()
            ElseIf UpdateVerw.DownloadErfolgreich = False Then
                Dim myres As DialogResult = MBox.DiaResult(1027)
                If myres = Windows.Forms.DialogResult.Yes Then
                    If ControledProgramExit() = True Then
                        schliesseProgramm()
                    Else
                        e.Cancel = True
                    End If
                Else
                    e.Cancel = True
                End If
            Else
                'Versuche ob neuere Version vorhanden ist...
                AddHandler UpdateVerw.SchliesseProgramm, AddressOf schliesseProgramm
                ' The close is not cancelled on this path. The update check runs with
                ' schliesseProgramm attached to its SchliesseProgramm event.
                UpdateVerw.DownloadsVorliegen(True)
            End If
        Else
            ' For every other design ControledProgramExit decides: True exits the application, and
            ' False keeps the window open by cancelling the close.
            If ControledProgramExit() = True Then
                schliesseProgramm()
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ' Schließe Programm
    '----------------------------------------------------------------------------------------------------
    Private Sub schliesseProgramm()
        ' Application.Exit raises Closing on this form again. .NET ignores an Exit inside an Exit;
        ' Mono's would run this handler again without end, so it is taken off first.
        RemoveHandler MyBase.Closing, AddressOf frm_MainMDI_Closing
        Application.Exit()
    End Sub

    '----------------------------------------------------------------------------------------------------------------------------------------------------------'
    'OnClick-Funktionen
    'Aktionen, die innerhalb der Browser- und Projektverwaltung durchgeführt werden
    '----------------------------------------------------------------------------------------------------------------------------------------------------------'

#Region "OnClick-Funktionen für das Menu des Rahmen-Formulars"
#Region "Projektverwaltung"
    Private Sub PROJEKTSTRUKTUR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Diese Subfunktion ist legendlich eine Fehlfunktion und kann ignoriert werden,
        'um das Menuitem aktivieren und überprüfen zu können
    End Sub
    Private Sub PROJEKT_NEU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Mod_ProjekteVerwalten.ProjektNeu()
    End Sub
    Private Sub PROJEKT_OEFFNEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Mod_ProjekteVerwalten.ProjektOeffnen()
    End Sub
    Private Sub PROJEKT_SPEICHERN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Without a project name, Save As runs first. The position is saved only if a name was
        ' actually chosen and a position is open, as in Save As.
        If CurProject.ProjectName = "" Then ProjektSpeichernUnter()
        If CurProject.ProjectName <> "" And Not (IsNothing(CurPosition.CurPosProperties.PositionName) Or CurPosition.CurPosProperties.PositionName = "") Then
            SavePosition(CurPosition)
        End If
    End Sub
    Private Sub PROJEKT_SPEICHERNUNTER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' After Save As, the position is saved only when an open position has a name.
        ProjektSpeichernUnter()
        If Not (IsNothing(CurPosition.CurPosProperties.PositionName) Or CurPosition.CurPosProperties.PositionName = "") Then
            SavePosition(CurPosition)
        End If

    End Sub
    Private Sub PROJEKT_PROJEKTLISTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The project dialog of the start: new, open or end.
        DialogInitialisieren("Dialog01")
    End Sub
    Private Sub PROJEKT_PROGRAMMBEENDEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Exits only after ControledProgramExit agrees, through the same path the close handler
        ' uses.
        If ControledProgramExit() = True Then schliesseProgramm()
    End Sub
#End Region

#Region "Positionsverwaltung"
    Private Sub POSITION_NEU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PositionNeu()
    End Sub
    Private Sub POSITION_OEFFNEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The selected tree node's text is taken as the position name; nothing happens without a
        ' selection.
        If frmSTRUCTURE.tree_Module.SelectedNode Is Nothing Then Exit Sub
        Dim SelPos As PrivateClassPositionenVerwalten = get_PositionByName(frmSTRUCTURE.tree_Module.SelectedNode.Text)
        ' An empty ModulIndex from the lookup stops the action with message 1003.
        If SelPos.ModulIndex = "" Then
            ShowMyMessage(1003)
            Exit Sub
        End If
        PositionOeffnen(SelPos, True)
    End Sub
    Private Sub POSITION_SPEICHERN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PositionSpeichern()
    End Sub
    Private Sub POSITION_SPEICHERNUNETR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PositionSpeichernUnter()
    End Sub
    Private Sub POSITION_LOESCHEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Uses the same selection check and lookup as opening, then deletes the position.
        If frmSTRUCTURE.tree_Module.SelectedNode Is Nothing Then Exit Sub
        Dim SelPos As PrivateClassPositionenVerwalten = get_PositionByName(frmSTRUCTURE.tree_Module.SelectedNode.Text)
        If SelPos.ModulIndex = "" Then
            ShowMyMessage(1003)
            Exit Sub
        End If
        PositionLoeschen(SelPos)
    End Sub
    Private Sub POSITION_UMBENENNEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PositionUmbenennen()
    End Sub
    Private Sub POSITION_SCHLIESSEN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PositionSchliessen(True)
    End Sub
#End Region

#Region "Druckfunktion"
    ''' <summary>
    ''' Prints one page per call from the output markup text. The text holds [PARA]...[/PARA]
    ''' paragraphs, [NEWPAGE] breaks and [IF]key[IS]value[THEN]...[/IF] conditions, and all other
    ''' characters are stepped over. The framework calls this again while HasMorePages is True.
    ''' </summary>
    Private Sub PrintDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDoc.PrintPage
        ' These Static values survive between calls. PrintStrg holds the whole markup, LastPos the
        ' last character already handled, and PageCounter the page number. An empty PrintStrg
        ' marks the first page of a new job.
        Static PageCounter As Integer
        Static LastPos As Integer
        Static PrintStrg As String
        Static LastLine As Integer
        Dim gfx As Graphics
        gfx = e.Graphics
        gfx.PageUnit = GraphicsUnit.Point
        ' Without a print key, message 1008 appears and the page ends with HasMorePages still
        ' False, so nothing more is printed.
        If CurCalModul.PrintKey = "" Then
            ShowMyMessage(1008)
            Exit Sub
        End If


        Try
            Dim loopInput As Integer
            Dim akt_pos As Point
            ' The markup is loaded once per job, on its first page. Rows(0) throws when no row has
            ' this key, and the Catch then ends the job.
            If PrintStrg = "" Then
                Dim strSql As String = "SELECT TextCode FROM Tab_TextCodeForOutput WHERE TextKey='" & Replace(CurCalModul.PrintKey, "'", "''") & "';"
                Dim MyDataTable As DataTable = getDataTableFromDB(strSql, DBCom.ConProgrDB)
                Dim MyDataRow As DataRow = MyDataTable.Rows(0)
                PrintStrg = MyDataRow("TextCode")
                PrinterInitialisieren()
                LastLine = 1
                PageCounter = 1
            End If

            Dim i As Integer
            i = 1

            ' Header and footer are drawn first on every page with the page number, for example "-
            ' 3 -" on the third page.
            KopfFussZeile(gfx, "- " & PageCounter.ToString("0") & " -")

            ' Each page starts writing at the left border and 12 points below the top border,
            ' since PageUnit is Point.
            akt_pos.X = PageProperties.BorderLeft
            akt_pos.Y = PageProperties.BorderTop + 12.0F
            Dim LenghtFormula As Integer
            Dim curFormula As String
            Dim curAkt_pos As Point

            For loopInput = LastPos + 1 To Len(PrintStrg)
                ' Each branch matches a tag that starts at loopInput. The loop variable is then
                ' moved to the last character of the part handled, so the Next step lands on the
                ' first character after it.
                If Mid(PrintStrg, loopInput, 6) = "[PARA]" Then
                    LenghtFormula = InStr(loopInput, PrintStrg, "[/PARA]")
                    curAkt_pos = akt_pos
                    curFormula = Mid(PrintStrg, loopInput + 6, LenghtFormula - (loopInput + 6))
                    ' The paragraph is first laid out with False, and akt_pos comes back moved to
                    ' where it would end. Only if that end is at most 12 above the bottom border
                    ' is the position restored and the paragraph printed with True.
                    PrintParagraph(gfx, curFormula, akt_pos, False)
                    'can the parapraph be completely printed on the actual page?
                    If akt_pos.Y <= PageProperties.BorderBottom - 12.0F Then
                        akt_pos = curAkt_pos
                        PrintParagraph(gfx, curFormula, akt_pos, True)
                        ' LenghtFormula is where "[/PARA]" begins, and adding 6 lands on its last
                        ' character, so Next continues right after the 7-character closing tag.
                        ' With "[/PARA]" at 50, loopInput becomes 56 and the next round starts at
                        ' 57.
                        loopInput = LenghtFormula + 6
                    Else
                        PageCounter = PageCounter + 1

                        ' A paragraph that does not fit is not split. LastPos stops just before
                        ' its "[PARA]", so the next page starts with the whole paragraph.
                        LastPos = loopInput - 1
                        e.HasMorePages = True
                        Exit Sub
                    End If

                ElseIf Mid(PrintStrg, loopInput, 9) = "[NEWPAGE]" Then
                    ' LastPos points at the last character of the 9-character "[NEWPAGE]", so the
                    ' next page continues right after the tag.
                    PageCounter = PageCounter + 1
                    LastPos = loopInput + 8
                    e.HasMorePages = True
                    Exit Sub

                ElseIf Mid(PrintStrg, loopInput, 4) = "[IF]" Then
                    ' The first "[/IF]", "[IS]" and "[THEN]" found after this point are used. For
                    ' "[IF]X[IS]1[THEN]" starting at 10, checkKeys is "X" at 14, checkValues is
                    ' "1" at 19, and "[THEN]" is found at 20.
                    LenghtFormula = InStr(loopInput, PrintStrg, "[/IF]")
                    Dim curPos_1, curPos_2 As Integer
                    Dim checkKeys, checkValues As String
                    Dim CurCheckValue As String
                    curPos_1 = InStr(loopInput + 4, PrintStrg, "[IS]")
                    checkKeys = Mid(PrintStrg, loopInput + 4, curPos_1 - (loopInput + 4))
                    ' VariableValueForOutput gives the current value for checkKeys, which is
                    ' compared as text with checkValues.
                    CurCheckValue = VariableValueForOutput(checkKeys)
                    curPos_1 = curPos_1 + 4
                    curPos_2 = InStr(loopInput, PrintStrg, "[THEN]")
                    checkValues = Mid(PrintStrg, curPos_1, curPos_2 - curPos_1)
                    If CurCheckValue <> checkValues Then
                        ' On a mismatch, the loop jumps to the last character of the 5-character
                        ' "[/IF]", so the whole block is skipped.
                        loopInput = LenghtFormula + 4

                    Else
                        ' On a match, the loop continues after "[THEN]". In the example above,
                        ' loopInput becomes 25 and the next round starts at 26, so the block body
                        ' is printed. The closing "[/IF]" is later stepped over like plain text.
                        loopInput = curPos_2 + 5
                    End If

                End If


            Next

            ' Once the text is used up, the job ends and the Static state is reset, so the next
            ' job reloads the markup.
            PrintStrg = ""
            e.HasMorePages = False
            LastPos = 0

        Catch ex As Exception
            ' Any error ends the job the same way, so a later print starts from a fresh state.
            PrintStrg = ""
            e.HasMorePages = False
            LastPos = 0

        End Try


    End Sub

    Private Sub DRUCKEN_ALLGEMEIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_0401.Click

        Try

            With PrintDialog
                ' Printing runs only after the printer dialog is confirmed. The first paper size
                ' whose name contains "A4" is set in portrait for both the document and the
                ' printer defaults; if none matches, the printer's current size stays.
                If .ShowDialog() = DialogResult.OK Then
                    Dim SupportedPaperSizes As Printing.PrinterSettings.PaperSizeCollection = PrintDoc.PrinterSettings.PaperSizes
                    Dim psize As Printing.PaperSize
                    For Each psize In SupportedPaperSizes
                        PrintDoc.DocumentName = CurPosition.CurPosProperties.PositionName
                        If InStr(psize.PaperName, "A4") <> 0 Then
                            PrintDoc.DefaultPageSettings.PaperSize = psize
                            PrintDoc.DefaultPageSettings.Landscape = False
                            PrintDoc.PrinterSettings.DefaultPageSettings.PaperSize = psize
                            PrintDoc.PrinterSettings.DefaultPageSettings.Landscape = False
                            Exit For
                        End If
                    Next psize
                    ' Print raises PrintPage once per page until HasMorePages is False.
                    PrintDoc.Print()
                End If
            End With

        Catch
        End Try


    End Sub

#End Region

#Region "Language"
    Private Sub SACHBEARBEITER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_0301.Click
        DialogInitialisieren("Dialog06")
    End Sub

#End Region

#Region "Norm"
    Private Sub NormSelected(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The clicked item's caption is stored as the current norm, so the captions double as norm
        ' identifiers.
        Dim d As MenuItem = sender
        SetCurNormIntoDB(d.Text)

    End Sub
#End Region
#End Region

#Region "OnClick-Funktionen für das ToolBarClicked des Rahmen-Formulars"
    Private Sub MainToolBar_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles MainToolBar.ButtonClick
        If e.Button Is ProjektNeu Then
            Mod_ProjekteVerwalten.ProjektNeu()

        ElseIf e.Button Is ProjektSpeichern Then
            ' Without a single-module key, the save button saves the project under a new name. In
            ' single-module mode it saves the current position.
            If SingleModulKey = "" Then
                ProjektSpeichernUnter()
            Else
                PositionSpeichern()
            End If
        ElseIf e.Button Is ProjektOeffnen Then
            Mod_ProjekteVerwalten.ProjektOeffnen()

        ElseIf e.Button Is Country_00 Then
            ' The three country buttons act as a radio group: the clicked one is pushed and the
            ' others are released.
            Me.Country_00.Pushed = True
            Me.Country_01.Pushed = False
            Me.Country_02.Pushed = False
            ' The country is only applied when it differs from the last one applied.
            If CountryID <> "EU" Then LaenderEinstellung("EU")

        ElseIf e.Button Is Country_01 Then
            Me.Country_01.Pushed = True
            Me.Country_00.Pushed = False
            Me.Country_02.Pushed = False
            If CountryID <> "D" Then LaenderEinstellung("D")

        ElseIf e.Button Is Country_02 Then
            Me.Country_02.Pushed = True
            Me.Country_00.Pushed = False
            Me.Country_01.Pushed = False
            If CountryID <> "I" Then LaenderEinstellung("I")

        End If
    End Sub
#End Region

#Region "onClick-Funktionen für das Contextmenu-Einwirkung"
    Private Sub EinwirkungSelected(ByVal sender As Object, ByVal eComExit As System.EventArgs)
        Dim LED As MenuItem = sender
        Dim EinwirkKLED As PrivatePropertiesContextMenuEinwirkungen = get_SelectedKLEDfromContextMenu(LED)

        ' The source control's Tag carries EinwirkungID, LED, menu item text and list number
        ' separated by "|". Code that reads the Tag has to split it in that order.
        ContextMenuEinwirkungen.SourceControl.Tag = EinwirkKLED.EinwirkungID & "|" & EinwirkKLED.LED & "|" & EinwirkKLED.MenuItemText & "|" & EinwirkKLED.ListNr
        ContextMenuEinwirkungen.SourceControl.Text = ""
        ' Clearing the text first makes Text change even when the same entry is picked again, so
        ' text-changed handlers on the source control run in both cases.
        ContextMenuEinwirkungen.SourceControl.Text = EinwirkKLED.LED_Text

    End Sub
#End Region

#Region "onClick-Funktionen für das Contextmenu-Lastgruppen"

    Private Sub LastgruppeSelected(ByVal sender As Object, ByVal eComExit As System.EventArgs)
        Dim LastGrp As MenuItem = sender
        ' The menu item's position selects the load group, so the menu items must be in the same
        ' order as LastGruppen.
        Dim LG As StatikPropertiesLastgruppe = LastGruppen(LastGrp.Index)

        ' Tag gets the group text while the visible Text shows the group ID. Text is cleared first
        ' for the same reason as in EinwirkungSelected.
        ContextMenuLastGrp.SourceControl.Tag = LG.Text

        ContextMenuLastGrp.SourceControl.Text = ""
        ContextMenuLastGrp.SourceControl.Text = LG.ID

    End Sub
#End Region


    Private Sub LaenderEinstellung(ByVal NewCountryID As String)
        ' Switches the distribution data to the new country and reloads it in the structure form
        ' before the languages are adjusted.
        DBCom.change_Distributor(TabNameDistribution, NewCountryID)

        frmSTRUCTURE.get_DistributionInformation(0)

        ' "EU" and "D" select the first language entry in both menus, and "I" selects the third.
        ' Any other value leaves the languages as they are.
        If NewCountryID = "EU" Or NewCountryID = "D" Then
            Me.MenuItem_05010201.Checked = True

            SpracheAusgabeSetzen(Me.MenuItem_05010201)
            Me.MenuItem_05010101.Checked = True
            ' The input language is changed without asking. If it differs from the current one,
            ' SpracheEingabeSetzen ends the program, and CountryID below is then never assigned.
            SpracheEingabeSetzen(Me.MenuItem_05010101, False)

        ElseIf NewCountryID = "I" Then
            Me.MenuItem_05010203.Checked = True

            SpracheAusgabeSetzen(Me.MenuItem_05010203)
            Me.MenuItem_05010103.Checked = True
            SpracheEingabeSetzen(Me.MenuItem_05010103, False)

        End If
        CountryID = NewCountryID

    End Sub

    Private Sub SpracheEingabeSelected(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim selItem As MenuItem = sender
        SpracheEingabeSetzen(selItem)
    End Sub

    ''' <summary>
    ''' Maps the menu position to a language code: 0 to "D", 1 to "GB", 2 to "I" and 3 to "F". Any
    ''' other position keeps "D".
    ''' </summary>
    Private Sub SpracheEingabeSetzen(ByVal SelItem As MenuItem, Optional ByVal CheckTheChange As Boolean = True)
        Dim Text_Sprache As String = "D"
        Select Case SelItem.Index
            Case 0 : Text_Sprache = "D"
            Case 1 : Text_Sprache = "GB"
            Case 2 : Text_Sprache = "I"
            Case 3 : Text_Sprache = "F"
        End Select

        ' Choosing the language already in use does nothing: no question and no end of the
        ' program.
        If Sprache.LandesKennungInput = Text_Sprache Then Exit Sub
        Dim cancel As Boolean
        ' Despite its name, cancel is True when the change goes ahead. That is after a Yes to
        ' message 1030, or always when CheckTheChange is False.
        If CheckTheChange = True Then
            If ShowMyMessage(1030) = Windows.Forms.DialogResult.Yes Then
                cancel = True
            Else
                cancel = False
            End If
        Else
            cancel = True
        End If
        If cancel = True Then
            Sprache.LandesKennungInput = Text_Sprache

            ' Only the chosen item in its submenu stays checked.
            For Each mnuitem As MenuItem In SelItem.Parent.MenuItems
                If mnuitem.Index = SelItem.Index Then
                    mnuitem.Checked = True
                Else
                    mnuitem.Checked = False
                End If
            Next mnuitem

            ' Both the input and the output settings are written from the current check marks of
            ' the two language submenus.
            Sprache.SpracheinstellungenSchreibenKennungFuerEingabe(frmMainMDI.MenuItem_050101.MenuItems)
            Sprache.SpracheinstellungenSchreibenKennungFuerAusgabe(frmMainMDI.MenuItem_050102.MenuItems)

            ' After message 1031, the End statement stops the whole process at once, without
            ' raising the form's Closing handler.
            ShowMyMessage(1031)
            End
        End If

    End Sub

    Private Sub SpracheAusgabeSelected(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim selItem As MenuItem = sender
        SpracheAusgabeSetzen(selItem)

    End Sub
    ''' <summary>
    ''' The output language changes without ending the program. The check marks are set, both
    ''' settings are written, and get_ListeKLED reloads the list. Positions outside 0 to 3 leave
    ''' LandesKennungOutput unchanged.
    ''' </summary>
    Private Sub SpracheAusgabeSetzen(ByVal SelItem As MenuItem)
        Select Case SelItem.Index
            Case 0 : Sprache.LandesKennungOutput = "D"
            Case 1 : Sprache.LandesKennungOutput = "GB"
            Case 2 : Sprache.LandesKennungOutput = "I"
            Case 3 : Sprache.LandesKennungOutput = "F"
        End Select

        Dim curItem As MenuItem
        For Each curItem In SelItem.Parent.MenuItems

            If curItem.Index = SelItem.Index Then
                curItem.Checked = True
            Else
                curItem.Checked = False
            End If

        Next curItem

        Sprache.SpracheinstellungenSchreibenKennungFuerEingabe(frmMainMDI.MenuItem_050101.MenuItems)
        Sprache.SpracheinstellungenSchreibenKennungFuerAusgabe(frmMainMDI.MenuItem_050102.MenuItems)
        get_ListeKLED()

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        VerwalteUpdate(True)


    End Sub

    Private Sub btn_MainMenu9901_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MainMenu9901.Click
        ' Opens the editor form modally, with a new instance for each click.
        Dim frm_EditVM_DB As New frm_EditVM_DB
        Dim dlgRes As DialogResult = frm_EditVM_DB.ShowDialog

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_0402.Click
        ' Opens the print preview modally, with a new instance each time.
        Dim frmDruckVorschau As New frm_DruckVorschauMitTXTextControl
        frmDruckVorschau.ShowDialog()

    End Sub
End Class
