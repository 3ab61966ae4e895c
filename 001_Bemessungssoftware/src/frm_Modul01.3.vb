' Drives the input form of a calculation module. On load it rearranges and initializes controls,
' wires CheckedChanged handlers to the option groups, and builds ordered lists of six panels and
' their selector buttons. Clicking a selector button shows the matching panel. On panels 5 and 6
' it gathers every input into NachweisM01.Eingabe through get_EingabeParameter, which first calls
' get_TextEingabeParameter and the snow routine, and then runs Nachweis_M01_ForAllScrews once. The
' option handlers copy the checked button's name into a text box and keep dependent fields (roof
' area, site list, wind pressure) in step. NachweisM01, CalculationDone, CheckedButton and
' CurPanelNr are shared across these methods.
Imports System.Math
Imports OleDb
Imports TXTextControl
Imports Bemessungssoftware.Mod_AllgemeineDefinitionen
Imports Bemessungssoftware.Mod_StatikM01_Berechnung
Imports Bemessungssoftware.Mod_Statik_DIN1055_T5
Imports Bemessungssoftware.Mod_Statik_DIN1055_T4
Imports Bemessungssoftware.Mod_VerwalteListen
Imports Bemessungssoftware.Mod_Enumerationen
Imports Bemessungssoftware.Mod_GeometrieRoutinen

Imports AllgemeineRoutinen.AllgemeineRoutinenClass
Imports Bemessungssoftware.Mod_ComboBoxVerwalten

Partial Public Class frm_Modul01
    Inherits System.Windows.Forms.Form

#Region "Variable deklaration"


    'Modultpezifisch


#End Region

#Region "Form Sub"

    Private Sub frm_Modul01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Projektansicht
        picbox_Projektion.Width = 655
        picbox_Projektion.Height = 600
        picbox_Projektion.Visible = False

        txt_AlfaSr.Text = "65"

        'Grafik setzen
        PicSystemImage.BackColor = Color.White
        PicSystemImage.Image = picbox_V2B.Image
        '###################################
        'Parameter Initialisieren

        Dim i, nn As Integer
        Dim Contr As Control
        Dim opt_Button As RadioButton
        Dim tempCont As Control
        Dim PanelTemp As Panel
        Dim temp As Single

        '##################################
        'Anpassungen für die europäischen ['WINDOWS XP Versionen'] alle Änderungen Abhängig von der Spracheinstellung treffen

        'Änderungen im System Setting
        'Doppeltlasten auf zwei Zeilen länger
        temp = lab_t28head.Top
        ' Exchanges the vertical positions of the t28 and t24 head labels through temp; the symbol
        ' and unit rows reuse the head's saved position, while the index row saves its own before
        ' swapping.
        lab_t28head.Top = lab_t24head.Top
        lab_t24head.Top = temp

        lab_t28symbol.Top = lab_t24symbol.Top
        lab_t24symbol.Top = temp

        lab_t28unit.Top = lab_t24unit.Top
        lab_t24unit.Top = temp

        temp = lab_t28index.Top
        lab_t28index.Top = lab_t24index.Top
        lab_t24index.Top = temp

        temp = txt_lTraufe.Top
        ' Swaps the vertical positions of txt_lTraufe and txt_A in the same way.
        txt_lTraufe.Top = txt_A.Top
        txt_A.Top = temp

        'Schraubenanordnung
        opt42.Top = opt41.Top
        ' opt42 takes opt41's place and opt41 is hidden, yet opt41 is still checked as the default
        ' further down, so get_EingabeParameter starts on its non-pressure-resistant branch.
        opt41.Visible = False

        'Eingabe WLZ interne Version
        If Sprache.LandesKennungInput = "F" Or Sprache.LandesKennungInput = "I" Then
            opt_WLZ0.Checked = True
            opt_WLZ1.Enabled = False
            opt_WLZ2.Enabled = False
            opt_WLZ3.Enabled = False
            opt_WLZ4.Enabled = False
        End If

        Dim Firma As String = "MELLENIA"
        ' Firma is fixed, so only the second Case runs: optimisation is switched on and the second
        ' material option, its panel and txt_Pakete are hidden.
        Select Case Firma
            Case "SOLLAVO"
                NachweisM01.Optimieren = True

                txt_Projekt.Visible = False
            Case "TORDETRO", "MELLENIA"
                NachweisM01.Optimieren = True

                opt_Mat2GL.Visible = False
                P_GL_OSB.Visible = False
                txt_Pakete.Visible = False

        End Select


        ' The t49 row and the angle box are shown only when M01_INTERN is true; the angle (default
        ' 65 above) still reaches EinSchraubWinkel_GRAD either way.
        lab_t49head.Visible = M01_INTERN
        lab_t49symbol.Visible = M01_INTERN
        lab_t49index.Visible = M01_INTERN
        lab_t49unit.Visible = M01_INTERN
        txt_AlfaSr.Visible = M01_INTERN

        'VM anpassen
        If NachweisM01.Optimieren Then
            ' Stretches the tree down to the top of opt51A.
            Tree_VM.Height = opt51A.Top - Tree_VM.Top
        End If

        Me.BackColor = GlobalBackroundColor
        '#####################################################################
        'Allgemeine Initialisierung

        'Handler in den einzelnen Bereichen setzen

        '############################### OptDACHFORM
        For Each Contr In Me.grp22.Controls
            ' Handlers are attached before the default is set, so checking opt24 raises the event
            ' if the state changes; txt_optDach is then set explicitly because no event fires when
            ' the button is already checked.
            If TypeOf Contr Is RadioButton Then
                opt_Button = Contr
                AddHandler opt_Button.CheckedChanged, AddressOf optDachform_Changed
            End If
        Next


        opt24.Checked = True
        txt_optDach.Text = "opt24"

        '############################### OptHUNN


        For Each Contr In Me.grp23.Controls
            If TypeOf Contr Is RadioButton Then
                opt_Button = Contr
                AddHandler opt_Button.CheckedChanged, AddressOf optHuNN_Changed
            End If
        Next

        opt26.Checked = True
        txt_optHNN.Text = "opt26"

        '############################### OptWLZ

        'Standortsituation
        ListeStandortSituation(0) = Mod_ComboBoxVerwalten.get_ItemListForComboBox("01cbox-0")
        ' These lists must be filled before opt_WLZ1 is checked below, because optWLZ_Changed
        ' reads ListeStandortSituation(Tag - 1).
        ListeStandortSituation(1) = Mod_ComboBoxVerwalten.get_ItemListForComboBox("01cbox-1")
        ListeStandortSituation(2) = Mod_ComboBoxVerwalten.get_ItemListForComboBox("01cbox-2")
        ListeStandortSituation(3) = Mod_ComboBoxVerwalten.get_ItemListForComboBox("01cbox-3")

        For Each Contr In Me.grp24.Controls
            If TypeOf Contr Is RadioButton Then
                opt_Button = Contr
                AddHandler opt_Button.CheckedChanged, AddressOf optWLZ_Changed
            End If
        Next
        opt_WLZ1.Checked = True
        txt_optWLZ.Text = "opt_WLZ1"

        '###################################### opt_E
        For Each Contr In Me.grp31.Controls
            If TypeOf Contr Is RadioButton Then
                opt_Button = Contr
                AddHandler opt_Button.CheckedChanged, AddressOf optEigenlast_Changed
            End If
        Next
        opt_g1.Checked = True
        txt_optg.Text = "opt_g1"

        '###################################### opt_S
        For Each Contr In Me.grp32.Controls
            If TypeOf Contr Is RadioButton Then
                opt_Button = Contr
                AddHandler opt_Button.CheckedChanged, AddressOf optSchneelast_Changed
            End If
        Next
        opt_s1.Checked = True
        txt_opts.Text = "opt_s1"

        '###################################### Teil IV
        For Each Contr In Me.grp41.Controls
            If TypeOf Contr Is RadioButton Then
                opt_Button = Contr
                AddHandler opt_Button.CheckedChanged, AddressOf optDaemmstoff_Changed
            End If
        Next
        opt41.Checked = True
        txt_opt4.Text = "opt41"


        For Each Contr In P_GL_NH.Controls
            If TypeOf Contr Is RadioButton Then
                opt_Button = Contr
                AddHandler opt_Button.CheckedChanged, AddressOf optGL1_Changed
            End If
        Next
        opt_GL11.Checked = True
        txt_optGL1.Text = "opt_GL11"


        '###################################### Teil V
        'Optionen Gegenlager 2
        For Each Contr In P_GL_OSB.Controls
            If TypeOf Contr Is RadioButton Then
                opt_Button = Contr
                AddHandler opt_Button.CheckedChanged, AddressOf optGL2_Changed
            End If
        Next
        opt_GL21.Checked = True
        txt_optGL2.Text = "opt_GL21"


        'Materialauswahl
        For Each Contr In grp43.Controls
            If TypeOf Contr Is RadioButton Then
                opt_Button = Contr
                AddHandler opt_Button.CheckedChanged, AddressOf optMatGL_Changed
            End If
        Next
        opt_Mat1GL.Checked = True
        txt_optGLMat.Text = "opt_Mat1GL"

        'Standardhandler
        For Each tempCont In Me.Controls
            ' Iterates only the form's direct child controls; controls nested in groups or panels
            ' are not visited here.
            DEFINE_LokalHandler(tempCont)
        Next

        'VolumenModell
        VM_TreeInitialisieren(Tree_VM, "")

        '############################################################
        '#Panels
        'Linke Seite
        MainPanelM01.Left = 0
        ' Docks a 270-pixel strip at the bottom, and PicSystemImage fills the area above it; e.g.
        ' a client height of 800 puts the strip at 530 and makes the picture 530 high.
        MainPanelM01.Top = ClientSize.Height - 270
        MainPanelM01.Height = 270
        MainPanelM01.Width = 765

        'Panels einlesen und initialisieren/Verstecken
        ColOfPanels.Add(P01)
        ' The order of ColOfPanels defines index = panel number - 1, which PanelButtonClick relies
        ' on.
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)
        ColOfPanels.Add(P06)

        For i = 0 To ColOfPanels.Count - 1
            PanelTemp = ColOfPanels(i)
            With PanelTemp
                .Top = 0
                ' Panels sit 125 pixels right of the button column, which starts at Left 0.
                .Left = 125
                .Visible = False
            End With
        Next i

        '####################################################################
        'Buttons
        ColOfPanelButtons.Add(btn_P01)
        ' Buttons are added in the same order as the panels.
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)
        ColOfPanelButtons.Add(btn_P06)

        For nn = 0 To ColOfPanelButtons.Count - 1
            ' Items are cast to RadioButton; PanelButtonClick ignores senders of any other type.
            opt_Button = ColOfPanelButtons(nn)
            With opt_Button
                AddHandler .Click, AddressOf PanelButtonClick
                AddHandler .MouseMove, AddressOf btn_MouseMove
                AddHandler .MouseLeave, AddressOf btn_MouseLeave

                .ImageList = frmMainMDI.imgList_ButtonsMELLENIA

                ' Tag holds the base image index, and "NONE" leaves the index untouched; while a
                ' button is active, PanelButtonClick shows Tag - 1.
                If Not .Tag = "NONE" Then
                    .ImageIndex = Val(.Tag)
                End If

                ' Stacks buttons 45 pixels apart, e.g. btn_P04 (nn = 3) gets Top 135.
                .Top = nn * 45
                .Left = 0

            End With

        Next nn
        ' Must run after both collections are filled and the Click handlers attached; it shows P01
        ' through PanelButtonClick.
        btn_P01.PerformClick()

        '#######################################################################
        'Picturebox

        With PicSystemImage
            .Left = 0
            .Width = ClientSize.Width
            .Top = 0
            .Height = ClientSize.Height - 270
        End With


        '######################################################################
        'muss gemacht werden
        txt_Projekt.Text = CurProject.ProjectName

        'Grafik Initialisieren

        CurSysBMP = New Bitmap(655, 600)

        BMPCollection.Clear()
        ' Positions are fixed: index 1 is swapped between the saddle and pent images in
        ' PanelButtonClick, and CurSysBMP sits at index 5.
        BMPCollection.Add(LogoBMP)
        BMPCollection.Add(picbox_BereicheSattel.Image)
        BMPCollection.Add(picbox_V0.Image)
        BMPCollection.Add(picbox_V1.Image)
        BMPCollection.Add(picbox_V2.Image)
        BMPCollection.Add(CurSysBMP)

        ' PrintArea draws into CurSysBMP, so drawings appear in that collection entry.
        PrintArea = Graphics.FromImage(CurSysBMP)
        ' Sized to PicErgebnis's client area as it is at load time.
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = SoluBMP

    End Sub
#End Region

#Region "Panel und StartButtons"
    ''' <summary>
    ''' Highlights the clicked selector button and resets the previous one, shows the panel whose
    ''' number ends the button name, and on panels 5 and 6 computes the results and prepares their
    ''' display.
    ''' </summary>
    Private Sub PanelButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim ButtonSender As RadioButton = sender
            Dim i As Integer

            ''######################################################################
            ' Button auswahl anzeigen

            'Vorhergehenden Button zurücksetzen, wenn vorhanden
            If Not IsNothing(CheckedButton) Then
                CheckedButton.BackColor = SystemColors.Control
                CheckedButton.ForeColor = SystemColors.ControlText

                'Imagelist wiederherstellen
                If CheckedButton.ImageIndex <= Val(CheckedButton.Tag) Then
                    CheckedButton.ImageIndex = Val(CheckedButton.Tag)
                End If

            End If

            'Aktuellen Button zum "Checked" Button machen und nur diesen.
            With ButtonSender
                .BackColor = ActivatedButtonColor
                .ForeColor = Color.White

                'Imagelist abschalten
                If .ImageIndex = Val(.Tag) Then .ImageIndex = Val(.Tag) - 1


            End With

            'Hier für den Code hinzufügen-Bauköasteneffekt
            CheckedButton = ButtonSender


            '###########################################
            'NEUE FUNKTION: ButtonSender.Name muss mit der jeweiligen
            'Panelnummer enden in beiden Richtungen gleich, weil die
            'Namen der Panels automatisch generiert werden.

            'Panelnummer bestimmen
            CurPanelNr = CInt(Strings.Right(ButtonSender.Name, 2))

            'Affiziertes Panel anzeigen und den anderen Vorhergehenden verstecken
            Dim Temp As Panel

            ' CurPanelNr comes from the last two characters of the button name, e.g. btn_P05 gives
            ' 5 and ColOfPanels(4), which is P05; a name not ending in two digits makes CInt
            ' throw.
            Temp = ColOfPanels(CurPanelNr - 1)
            Temp.Visible = True
            For i = 0 To ColOfPanels.Count - 1
                If i <> CurPanelNr - 1 Then
                    CType(ColOfPanels(i), Panel).Visible = False
                End If
            Next

            'Optionen einblenden. Nur wenn es Berechnungsprofile braucht
            'hier diesen Anteil zunächst eineblenden
            Select Case CurPanelNr
                ' The calculation runs only while CalculationDone is False; whichever of panels 5
                ' and 6 is visited first computes, and later visits reuse the results.
                Case 5
                    'Berechung im Falle dass
                    If Not CalculationDone Then ' rechnen Nachweis für Haupträger
                        Me.Cursor = Cursors.WaitCursor
                        ' Inputs are read at click time, so edits made afterwards are not used
                        ' while CalculationDone stays True.
                        NachweisM01.Eingabe = get_EingabeParameter()
                        Nachweis_M01_ForAllScrews(NachweisM01, "")
                        CalculationDone = True 'Berechnung werd nur mit einem Wert ausgeführt
                        'Nicht mehr Berechnen!

                        CheckMainNodes(Tree_VM)
                        Me.Cursor = Cursors.Default
                    End If

                Case 6
                    If Not CalculationDone Then ' rechnen Nachweis für Haupträger
                        Me.Cursor = Cursors.WaitCursor
                        NachweisM01.Eingabe = get_EingabeParameter()
                        Nachweis_M01_ForAllScrews(NachweisM01, "")
                        CalculationDone = True 'Berechnung werd nur mit einem Wert ausgeführt
                        'Nicht mehr Berechnen!

                        CheckMainNodes(Tree_VM)
                        Me.Cursor = Cursors.Default
                    End If

                    'Hauptschraube bestimmen. Daeche und Optimierung wird ausgeschlossen
                    If NachweisM01.Eingabe.DaeDruckfest Then
                        'Daeche
                        NachweisM01.VarId = 0
                    Else


                        ' Pressure-resistant insulation gives VarId 0; otherwise the Tag of the
                        ' button checked in P05 is used, replaced by 1 when Optimieren is False
                        ' (Load sets it True).
                        NachweisM01.VarId = Val(get_SelectedRadioButton(P05).Tag)
                        'Optimierung
                        If Not NachweisM01.Optimieren Then
                            ' Glulam
                            NachweisM01.VarId = 1
                        End If

                    End If


                    'Summenpunkt anzeigen im VM. Alle anderen dazugehörigen Unterpunkte bis auf Schraubenanordnung werden aufgeklappt
                    '########################################################
                    ' Without a selected node in Tree_VM its Tag and the results are skipped.
                    Dim SI As Integer
                    ' SI receives the node's Tag and is not read further in this method.
                    If Tree_VM.SelectedNode IsNot Nothing Then SI = Tree_VM.SelectedNode.Tag

                    'Bilder als Hintergrund austauschen
                    If opt24.Checked Then
                        'projektionssicht und Systembilder
                        BMPCollection(1) = picbox_BereicheSattel.Image
                    Else

                        'projektionssicht und Systembilder
                        BMPCollection(1) = picbox_BereichePult.Image
                    End If


                    'Berechung im Falle dass
                    If Tree_VM.SelectedNode IsNot Nothing Then ShowSolutions()

                    'Dachflächen darstellen 16.05
                    DachflaechenProjektion()

            End Select

            'Menüpunkt einstellen
            If CurPanelNr < 6 Then
                ' Menu items 0401 and 0402 are enabled only on panel 6, the one that shows
                ' results.
                frmMainMDI.MenuItem_0401.Enabled = False
                frmMainMDI.MenuItem_0402.Enabled = False
            Else
                frmMainMDI.MenuItem_0401.Enabled = True
                frmMainMDI.MenuItem_0402.Enabled = True
            End If
        End If

    End Sub
    Private Sub set_WahlSchraubenanordnung()
        ' Acts only for non-pressure-resistant insulation; otherwise the enabled state of opt51B
        ' and opt51C is left as it was.
        If Not NachweisM01.Eingabe.DaeDruckfest Then
            If NachweisM01.WahlAnordnung Then
                opt51B.Enabled = True
                opt51C.Enabled = True
            Else
                opt51B.Enabled = False
                opt51C.Enabled = False
            End If
        End If
    End Sub
#End Region

#Region "Functions"
    ''' <summary>
    ''' Fills the text and snow fields first, overrides sk for zone "0", then converts the numeric
    ''' boxes and options into the input record.
    ''' </summary>
    Private Function get_EingabeParameter() As StatikEingabeM01
        'Die ungrad zahligen Optionen sind immer druckfeste Därme

        get_TextEingabeParameter()
        get_ParameterSchnee()
        ' Runs after the snow routine, so the box value wins for zone "0"; e.g. txt_s 5 gives sk
        ' 5E-07.
        If NachweisM01.Berechnung.Schnee.Zone = "0" Then
            'bei der Zone 0  das Feld füllen
            NachweisM01.Berechnung.Schnee.sk = Val(txt_s.Text) / 10 ^ 7
        End If

        ' Starts from the texts get_TextEingabeParameter has just read; the caller assigns the result.
        Dim Ret As StatikEingabeM01 = NachweisM01.Eingabe
        Dim MatName As String

        'Allgemein
        With Ret

            'Alle Längen im [cm]
            .hFirst = Val(txt_optHoehe.Text) '#################################################
            ' Height class: values up to 8 give 1, values above 8 up to 18 give 2, and anything
            ' higher gives 3; e.g. 12 gives 2. qWind_schreiben uses the same thresholds.
            Select Case .hFirst
                Case Is <= 8
                    .hID = 1
                Case Is <= 18
                    .hID = 2
                Case Else
                    .hID = 3
            End Select

            'Einbauort
            If Val(txt_HueNN.Text) > 1000 Then
                ' True for altitudes up to and including 1000, e.g. 1000 gives True and 1001 gives
                ' False.
                .HuNN1000 = False
            Else
                .HuNN1000 = True
            End If


            .WLZ = Val(get_SelectedRadioButton(grp24).Tag) ' #################################
            ' The wind pressure typed in the box is used only when the wind-zone tag is 0;
            ' otherwise it is 0.
            .qWindDef = IIf(.WLZ = 0, Val(txt_qWind.Text), 0)


            .NorddtTiefebene = IIf(chk_31.Checked, True, False)

            ' SelectedIndex + 1, so a list with no selection (-1) gives 0.
            .StandortID = dd_Standort.SelectedIndex + 1
            .StandortText = dd_Standort.SelectedItem


            .DN_Grad = Val(txt_DN.Text)
            .e_Sp = Val(txt_eSp.Text)
            ' Rafter length is scaled by 100 (4.5 gives 450) and area by 10^4 (60 gives 600000).
            .L_Sp = Val(txt_lSp.Text) * 100
            .L_Gl = 0
            .LFirst = 0
            .LOrtgang = 0
            .A_Dach = Val(txt_A.Text) * 10 ^ 4 ' umrechnen auf cm^2

            .SattelDach = opt24.Checked
            .Dachform = IIf(opt24.Checked, opt24.Text, opt25.Text)

            'Einheitlasten
            .g = Val(txt_g.Text) / 1000 ' msg umrechen in [kN/cm2]################################
            ' Both load values are divided by 1000, e.g. 0.75 gives 0.00075.
            .s_0 = Val(txt_s.Text) / 1000 ' umrechen in [kN/cm2]##############################
            'Daemmung und Duebelanordung

            If opt41.Checked Then
                ' With opt41 the stiffness and Sima10 are zero and the arrangement text comes from
                ' the t46 label; otherwise both values are divided by 10 and the text comes from
                ' t47.
                .DaeDruckfest = False
                .E_Dae = 0
                .Sima10 = 0
                .SrAnordnung = lab_t46head.Text

            Else
                .DaeDruckfest = True
                .E_Dae = Val(txt_E_Dae.Text) / 10 ' in [kN/cm2]###########################################
                .Sima10 = Val(txt_Sig10.Text) / 10 ' in [kN/cm2]###########################################
                .SrAnordnung = lab_t47head.Text

            End If

            ' Thickness and tUK1 are divided by 10, e.g. 120 gives 12.
            .d_Dae = Val(txt_d_Dae.Text) / 10
            .tUK1 = Val(txt_t1UK.Text) / 10
            .EinSchraubWinkel_GRAD = Val(txt_AlfaSr.Text)

            'MatSpzefisch
            If opt_Mat1GL.Checked Then
                .MatGLisNH = True
                .MatName = opt_Mat1GL.Text
                .bGL = Val(txt_hGL.Text) / 10   'in MELLENIA einheitlich gerechnet
                .hGL = Val(txt_bGL.Text) / 10
                ' MatIndexGL is 5 for the first material and 136 for the second; MatIndexSp is
                ' always 5.
                .MatIndexGL = 5
            Else
                .MatGLisNH = False
                .MatName = opt_Mat2GL.Text
                ' For the second material bGL is fixed at 20 and hGL is the Tag of the checked
                ' P_GL_OSB button divided by 10, e.g. Tag "220" gives 22.
                MatName = get_SelectedRadioButton(P_GL_OSB).Tag
                .bGL = 20.0
                .hGL = Val(MatName) / 10
                .MatIndexGL = 136
            End If

            .MatIndexSp = 5
        End With

        Return Ret
    End Function
    Private Sub get_TextEingabeParameter()
        ' Copies the texts straight into NachweisM01.Eingabe, which get_EingabeParameter then uses
        ' as its starting record.
        NachweisM01.Eingabe.txt1 = txt_Projekt.Text
        NachweisM01.Eingabe.txt2 = txt_Auftrag.Text
        NachweisM01.Eingabe.txt3 = txt_Strasse.Text
        NachweisM01.Eingabe.txt4 = txt_Ort.Text
        NachweisM01.Eingabe.txt5 = txt_Tel.Text
        NachweisM01.Eingabe.txt6 = txt_Fax.Text
        NachweisM01.Eingabe.txt7 = txt_Mail.Text
        NachweisM01.Eingabe.EindeckungText = txt_gText.Text
        NachweisM01.Eingabe.NameDae = txt_DaeName.Text
    End Sub

    Private Sub get_ParameterSchnee()
        NachweisM01.Berechnung.Schnee.DF_1.ALFA_Grad = Val(txt_DN.Text)

        NachweisM01.Berechnung.Schnee.DF_1.Schneefanggitter = False
        NachweisM01.Berechnung.Schnee.A = Val(txt_HueNN.Text)
        ' Zone holds the Tag string of the checked grp32 button; get_EingabeParameter compares it
        ' with "0".
        NachweisM01.Berechnung.Schnee.Zone = get_SelectedRadioButton(grp32).Tag 'Wert aus dem Optionsfeld auslesen.

        ' Fills the snow fields before get_EingabeParameter applies its zone "0" override.
        get_Schneelast_DIN1055T5_2005(NachweisM01.Berechnung.Schnee)
    End Sub
#End Region

#Region "Events"
    Private Sub optDachform_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim temprb As RadioButton = sender

            ' CheckedChanged fires for both the unchecked and the newly checked button; the
            ' Checked test stores only the new name.
            If temprb.Checked And txt_optDach.Text <> temprb.Name Then txt_optDach.Text = temprb.Name

            'Checked/Unchecked
            Call RadioButtonCheckedChanced(temprb)

            'Dachfläche
            If opt24.Checked Then
                ' The saddle roof doubles the area, e.g. lengths 5 and 10 give 100 instead of 50;
                ' the result is formatted with txt_A.Format and passed through KommaInPunkt.
                txt_A.Text = KommaInPunkt((Val(txt_lSp.Text) * 2 * Val(txt_lTraufe.Text)).ToString(txt_A.Format))
            Else
                txt_A.Text = KommaInPunkt((Val(txt_lSp.Text) * 1 * Val(txt_lTraufe.Text)).ToString(txt_A.Format))
            End If

        End If
    End Sub

    Private Sub optHuNN_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf sender Is RadioButton Then
            Dim temprb As RadioButton = sender

            If temprb.Checked And txt_optHNN.Text <> temprb.Name Then txt_optHNN.Text = temprb.Name

            'Checked/Unchecked
            Call RadioButtonCheckedChanced(temprb)

        End If
    End Sub

    Private Sub optWLZ_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Der Druck wird bei jetzigem aufruf berechnet
        If TypeOf sender Is RadioButton Then
            Dim temprb As RadioButton = sender

            If temprb.Checked And txt_optWLZ.Text <> temprb.Name Then txt_optWLZ.Text = temprb.Name

            'Dropdown Liste einstellen
            If CInt(temprb.Tag) = 0 Then
                dd_Standort.Items.Clear()
                dd_Standort.Enabled = False
                txt_qWind.Enabled = True
                txt_qWind.MustInput = True
            Else
                dd_Standort.Enabled = True
                txt_qWind.Enabled = False
                txt_qWind.MustInput = False
                'Standorte einstellen
                set_ListContent(dd_Standort, ListeStandortSituation(CInt(temprb.Tag) - 1) & "0")
                qWind_schreiben()

            End If

            ' Validation runs on both paths, so the error indicator follows the changed MustInput
            ' setting.
            TextBoxesChange(txt_qWind)
            SET_ErrorProvider(txt_qWind, txt_qWind.ErrorNr)
            continueCheck(txt_qWind.GrpIndex)

            'Checked/Unchecked
            Call RadioButtonCheckedChanced(temprb)

        End If
    End Sub

    Private Sub qWind_schreiben()
        'Geschwindigkeitsdruck mit vorgegebenem Höhenbeiwert berechen

        Dim tempH_ID As Integer
        ' Same height classes as get_EingabeParameter, e.g. 20 gives 3.
        Select Case Val(txt_optHoehe.Text)
            Case Is <= 8
                tempH_ID = 1
            Case Is <= 18
                tempH_ID = 2
            Case Else
                tempH_ID = 3
        End Select

        ' The pressure is computed from the wind-zone tag, the site index + 1 and the height
        ' class, and formatted to two decimals.
        txt_qWind.Text = KommaInPunkt(get_Geschwindigkeitsdruck(Val(get_SelectedRadioButton(grp24).Tag), dd_Standort.SelectedIndex + 1, tempH_ID).ToString("0.00"))

    End Sub

#End Region

End Class
