Imports Microsoft.Win32
Imports System.Resources
Imports System.Drawing.Printing
Imports MyMsgBox
Imports MyControls
Imports TXTextControl

Partial Public Class frm_Modul15
    Inherits System.Windows.Forms.Form

#Region "         --- NEU ---"
    Private Sub frm_Modul15_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Both arrays are sized to indices 0 and 1, which get_EingabeParameter fills as component
        ' 2 and component 1. ReDim without Preserve discards any earlier contents.
        ReDim NachweisM15.QuerschnittsWerte_t0.TQS(1)
        ReDim NachweisM15.QuerschnittsWerte_tX.TQS(1)
        ReDim NachweisM15.Spannungen_t0(1)
        ReDim NachweisM15.Spannungen_tX(1)

        Me.BackColor = GlobalBackroundColor

        Dim i As Integer
        Dim c As Control

#Region "           --- Grk Umstellung ---"


        ' The handlers are attached before opt_NKL1 is checked, so that setting it raises
        ' optNKL_Changed. The explicit text assignment also covers the case where the button was
        ' already checked and no event fires.
        For Each c In Me.grp_NKL.Controls
            If TypeOf c Is RadioButton Then
                With DirectCast(c, RadioButton)
                    AddHandler .CheckedChanged, AddressOf optNKL_Changed
                End With
            End If
        Next

        Me.opt_NKL1.Checked = True
        Me.txt_NKL.Text = "opt_NKL1"

        For Each c In Me.grp_LED.Controls
            If TypeOf c Is RadioButton Then
                With DirectCast(c, RadioButton)
                    AddHandler .CheckedChanged, AddressOf optLED_Changed
                End With
            End If
        Next

        Me.opt_LED1.Checked = True
        Me.txt_LED.Text = "opt_LED1"

        ' Checking opt22A after attaching the handler runs VarianteEinschraubWinkel_Changed. That
        ' handler sets txt_AlfaSr from the button's Tag and locks the text box.
        For Each c In grp22.Controls
            If TypeOf c Is RadioButton Then
                With DirectCast(c, RadioButton)
                    AddHandler .CheckedChanged, AddressOf VarianteEinschraubWinkel_Changed
                End With
            End If
        Next

        Me.opt22A.Checked = True
        txt_AlfaSrVar.Text = "opt22A"

#End Region

        ' The handlers are attached before the lists are filled. Any selection made while filling
        ' therefore already builds the matching strength class list.
        AddHandler dd_MatBauteil1.SelectedIndexChanged, AddressOf MatBauteil_Selected
        AddHandler dd_MatBauteil2.SelectedIndexChanged, AddressOf MatBauteil_Selected

        AddHandler dd_FKLBauteil1.SelectedIndexChanged, AddressOf FKLBauteil_Selected
        AddHandler dd_FKLBauteil2.SelectedIndexChanged, AddressOf FKLBauteil_Selected

        ListeMaterialItialisieren(dd_MatBauteil1, "Modul15-1")
        ListeMaterialItialisieren(dd_MatBauteil2, "Modul15-2")

        '-----------------
        ' TextBox` s der Klasse 'MyTextBox' werden in der Auflistung 'ColOfMyControlInM15'
        ' aufgenommen und erhalten assozierte EventProcs.
        ' -----------------
        For Each c In Me.Controls
            DEFINE_LokalHandler(c)
        Next

        'TreeView Variantenmanager 
        VM_TreeInitialisieren(Tree_VM, "")

        MainPanelM15.Left = 0
        With MainPanelM15
            ' The panel takes the bottom 270 pixels of the client area, and PicSystemImage below
            ' fills the height above it.
            .Top = ClientSize.Height - 270
            .Height = 270
            .Width = 765
        End With

        '-----------------
        ' OptionButtonArray
        ' -----------------
        ColOfPanels.Add(P01)
        ColOfPanels.Add(P02)
        ColOfPanels.Add(P03)
        ColOfPanels.Add(P04)
        ColOfPanels.Add(P05)
        Dim N As Integer
        Dim P As Panel
        ' All panels share the same position and start hidden. PanelButtonClick makes exactly one
        ' of them visible.
        For i = 0 To ColOfPanels.Count - 1
            P = CType(ColOfPanels(i), Panel)
            With P
                .Top = 0
                .Left = 125
                .Visible = False
            End With
        Next

        '-----------------
        ' ButtonArray
        ' -----------------
        ColOfPanelButtons.Add(btn_P01)
        ColOfPanelButtons.Add(btn_P02)
        ColOfPanelButtons.Add(btn_P03)
        ColOfPanelButtons.Add(btn_P04)
        ColOfPanelButtons.Add(btn_P05)

        Dim myRB As RadioButton
        For N = 0 To ColOfPanelButtons.Count - 1
            myRB = CType(ColOfPanelButtons(N), RadioButton)
            With myRB
                AddHandler .Click, AddressOf PanelButtonClick
                AddHandler .MouseMove, AddressOf btn_MouseMove
                AddHandler .MouseLeave, AddressOf btn_MouseLeave

                .ImageList = frmMainMDI.imgList_Buttons

                ' A Tag of "NONE" leaves the button without an image. Any other Tag is read with
                ' Val, so a non-numeric Tag gives image index 0.
                If Not .Tag = "NONE" Then .ImageIndex = CInt(Val(.Tag))

                ' The buttons are stacked 45 pixels apart, so the fifth one sits at 180.
                .Top = N * 45
                .Left = 0
            End With
        Next

        ' This shows panel 1 through the normal click path. That path uses neither CurSysBMP nor
        ' PrintArea, which are only created further down.
        btn_P01.PerformClick()

        With PicSystemImage
            .Left = 0
            .Width = ClientSize.Width
            .Top = 0
            .Height = ClientSize.Height - 270
        End With

        '-----------------
        ' Grafikinitialisierung
        ' Hat einmal im Form_Load Ereigniss zu erfolgen !
        ' -----------------
        CurSysBMP = New Bitmap(800, 450)
        ' The order matters: index 0 holds the system bitmap and index 1 the sketch image.
        BMPCollection.Clear()
        BMPCollection.Add(CurSysBMP)
        BMPCollection.Add(picbox_Skizze.Image)
        PrintArea = Graphics.FromImage(CurSysBMP)
        PrintArea.PageUnit = GraphicsUnit.Point

        ' The bitmap takes the client size of PicErgebnis at load time. Later size changes are not
        ' applied to it.
        SoluBMP = New Bitmap(PicErgebnis.ClientSize.Width, PicErgebnis.ClientSize.Height)
        PicErgebnis.Image = SoluBMP

    End Sub

    Private Sub PanelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)

        If TypeOf sender Is RadioButton Then
            Dim C As Integer
            Dim P As Panel, i As Integer
            Dim btnDown As RadioButton = CType(sender, RadioButton)

            ' CheckedButton is Nothing on the first click, so there is no earlier highlight to
            ' reset.
            If Not IsNothing(CheckedButton) Then CheckedButton.BackColor = SystemColors.Control

            btnDown.BackColor = Color.FromArgb(0, 255, 255)
            CheckedButton = btnDown

            ' The panel number comes from the last two characters of the button name, so "btn_P04"
            ' gives 4 and selects ColOfPanels(3). Every button name must end in two digits, and
            ' ColOfPanels must keep the same order as the buttons.
            CurPanelNr = CInt(Strings.Right(btnDown.Name, 2))
            P = CType(ColOfPanels(CurPanelNr - 1), Panel)
            P.Visible = True


            ' Für die anderen Panels, die Visibility auf FALSE setzen. 
            ' ---------------------------------------------------------
            For i = 0 To ColOfPanels.Count - 1
                If Not i = CurPanelNr - 1 Then CType(ColOfPanels(i), Panel).Visible = False
            Next
            '----------------------------


            Select Case CurPanelNr
                Case 4
                    ' The calculation runs only while CalculationDone is False. The input
                    ' parameters must be collected before Nachweis_M13_ForAllScrews reads
                    ' NachweisM15.
                    If Not CalculationDone Then
                        Me.Cursor = Cursors.WaitCursor
                        get_EingabeParameter()

                        Nachweis_M13_ForAllScrews(NachweisM15)
                        CalculationDone = True
                        CheckMainNodes(Tree_VM)
                        Me.Cursor = Cursors.Default

                    End If

                Case 5
                    If Not CalculationDone Then
                        Me.Cursor = Cursors.WaitCursor
                        get_EingabeParameter()

                        Nachweis_M13_ForAllScrews(NachweisM15)
                        CalculationDone = True
                        CheckMainNodes(Tree_VM)
                        Me.Cursor = Cursors.Default
                    End If

                    ' The drawing and the results need a selected node in Tree_VM. Its Tag is
                    ' converted to Integer and passed to PaintGraphikM13.
                    If Tree_VM.SelectedNode IsNot Nothing Then
                        C = CInt(Tree_VM.SelectedNode.Tag)
                        ModulGrafikInitialisieren(PrintArea)

                        ' Die Drucker-Bitmap muss auf den Querschnitt eingestellt werden, damit beim Clear(white)
                        ' nicht der Gesamtbereich auf weiß gesetzt wird.
                        ' Zum Löschen auf weiß ist immer die TRANSFORMIERTE Bitmap anzusprechen.
                        '---------------------------------

                        InitialisizePrinterPicDisplay(CurSysBMP)
                        PrintArea.Clear(Color.White)
                        PaintGraphikM13(PrintArea, _
                                        NachweisM15, _
                                        NameOfCurTBox, _
                                        True, True, _
                                        C, True, True)

                        ShowSolutions()
                    End If

            End Select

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

    Private Sub get_EingabeParameter()

        ' Die für die Berechnung notwendigen Daten werden jeweils in der TQS `s abgelegt.
        ' --------------------------------------------------------------------------------

        NachweisM15.ScherVerbindung.Connection.V_Typ = "HH"

        NachweisM15.Eingabe.t_Schalung = Val(txt_hT2.Text)
        ' Component 2 needs a selected strength class. Liste2FKL is indexed with SelectedIndex,
        ' which is −1 when nothing is selected.
        NachweisM15.MatSchalung.Material = get_MaterialListIndex(CStr(dd_MatBauteil2.SelectedItem))
        NachweisM15.MatSchalung.FKL = Liste2FKL(dd_FKLBauteil2.SelectedIndex)

        ' --------------------------------------------------------------------------------
        ' --------------------------------------------------------------------------------
        ' Die Daten für Bauteil 1 (Index = 1) werden für 't0' und 'tx' im Index 1 der TQS-Arrays abgelegt.
        ' --------------------------------------------------------------------------------
        Dim QSIndex As Integer = 1
        ' --------------------------------------------------------------------------------

        '-----------------
        'Die Daten für den Zeitpunkt t0 werden im Index 1 der TQS-Arrays abgelegt.
        '-----------------

        ' Querschnittsdaten, Höhe, Breite, ID
        ' ------------------------------------------------------

        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).QGeo.b = Val(txt_bT1.Text)
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).QGeo.h = Val(txt_hT1.Text)
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).QGeo.QuerschnittsID = 1

        ' Berechnung des Querschnittsschwerpunktes vom Systemursprung (0,0)
        '-----------------------------------------

        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).z0i = NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).QGeo.h / 2

        ' Der Index zur Variablenreferenzierung kann unter Verwendung dieser Funktion auch für das Material verwendet werden.
        ' ---------------------------------------------------------------------------------------------------------------
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).SelMat.Mat = get_MaterialListIndex(CStr(dd_MatBauteil1.SelectedItem))
        ' The same applies to Liste1FKL and dd_FKLBauteil1.
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).SelMat.FKL_ID = Liste1FKL(dd_FKLBauteil1.SelectedIndex).Index
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).SelMat.NameFKL = Liste1FKL(dd_FKLBauteil1.SelectedIndex).Name

        'Füllparameter für den Statikkern 
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).VM.VM_ParaM03.ALFA_VM_GRAD = Val(txt_AlfaSr.Text)

        ' Die DLL Mod_Statik_DIN1052_Abs8_6_2 wird mit structs quereinander kompatibel, wenn diese Parameter
        ' auch belegt werden. Ob diese sämtlich für die (hier im Moment nur durchzuführende DIN 1052) Berechnung
        ' auch notwendig sind, stand zu diesem Zeitpunkt (18.07.2007) nicht klar fest. Da in der
        ' 'StatikInterfaceks_Call_Setup' mit den selben structs gearbeitet wird, war hier nur eine 1:1 Übertragung
        ' notwendig.
        ' ------------------------------------------------------------------------------------------------------------
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).VM.VM_ParaM03.VMKopf.ParaWT.ALFA_Grad = 0
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).VM.VM_ParaM03.VMSchaft.ParaWT.ALFA_Grad = 0
        ' Apart from ALFA_VM_GRAD, these connection values are fixed and identical for both
        ' components and both time points.
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).VM.eVM = 0

        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).VM.VM_ParaM03.Setztiefe = 0
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).VM.VM_ParaM03.VM_Grp = 5
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).VM.VM_ParaM03.MainParas.VM_ID = 648
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).VM.VM_ParaM03.von1zu2 = True
        '-----------------


        '-----------------
        'Die Daten für den Zeitpunkt t = x sind identisch zu denen, für den Zeitpunkt t0.
        '-----------------

        ' Querschnittsdaten, Höhe, Breite, ID
        ' ------------------------------------------------------
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).QGeo.b = Val(txt_bT1.Text)
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).QGeo.h = Val(txt_hT1.Text)
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).QGeo.QuerschnittsID = 1

        ' Berechnung des Querschnittsschwerpunktes vom Systemursprung (0,0)
        '-----------------------------------------

        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).z0i = NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).QGeo.h / 2

        ' Der Index zur Variablenreferenzierung kann unter Verwendung dieser Funktion auch für das Material verwendet werden.
        ' ---------------------------------------------------------------------------------------------------------------
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).SelMat.Mat = get_MaterialListIndex(CStr(dd_MatBauteil1.SelectedItem))
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).SelMat.FKL_ID = Liste1FKL(dd_FKLBauteil1.SelectedIndex).Index
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).SelMat.NameFKL = Liste1FKL(dd_FKLBauteil1.SelectedIndex).Name

        'Füllparameter für den Statikkern 
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).VM.VM_ParaM03.ALFA_VM_GRAD = Val(txt_AlfaSr.Text)

        ' Die DLL Mod_Statik_DIN1052_Abs8_6_2 wird mit structs quereinander kompatibel, wenn diese Parameter
        ' auch belegt werden. Ob diese sämtlich für die (hier im Moment nur durchzuführende DIN 1052) Berechnung
        ' auch notwendig sind, stand zu diesem Zeitpunkt (18.07.2007) nicht klar fest. Da in der
        ' 'StatikInterfaceks_Call_Setup' mit den selben structs gearbeitet wird, war hier nur eine 1:1 Übertragung
        ' notwendig.
        ' ------------------------------------------------------------------------------------------------------------
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).VM.VM_ParaM03.VMKopf.ParaWT.ALFA_Grad = 0
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).VM.VM_ParaM03.VMSchaft.ParaWT.ALFA_Grad = 0
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).VM.eVM = 0

        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).VM.VM_ParaM03.Setztiefe = 0
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).VM.VM_ParaM03.VM_Grp = 5
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).VM.VM_ParaM03.MainParas.VM_ID = 648
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).VM.VM_ParaM03.von1zu2 = True
        '-----------------


        ' --------------------------------------------------------------------------------
        ' --------------------------------------------------------------------------------
        ' Die Daten für Bauteil 2 (Index = 0)
        '------------------

        '-----------------
        'Die Daten für den Zeitpunkt t0 werden im Index 0 der TQS-Arrays abgelegt.
        '-----------------

        QSIndex = 0
        '-----
        ' Querschnittsdaten, Höhe, Breite, ID, 
        ' --------------------
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).QGeo.b = Val(txt_bT2.Text)
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).QGeo.h = Val(txt_hBeton.Text)
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).QGeo.QuerschnittsID = 1

        ' Berechnung des Querschnittsschwerpunktes vom Systemursprung (0,0)
        ' Schalungshöhe 't_Schalung' wird mit der Höhe von Bauteil 1 addiert
        ' zzgl. der halben Höhe dieses Querschnittes.
        '-----------------------------------------

        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).z0i = NachweisM15.QuerschnittsWerte_t0.TQS(1).QGeo.h + NachweisM15.Eingabe.t_Schalung + NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).QGeo.h / 2

        'Füllparameter für den Statikkern 
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).VM.VM_ParaM03.ALFA_VM_GRAD = Val(txt_AlfaSr.Text)

        ' Die DLL Mod_Statik_DIN1052_Abs8_6_2 wird mit structs quereinander kompatibel, wenn diese Parameter
        ' auch belegt werden. Ob diese sämtlich für die (hier im Moment nur durchzuführende DIN 1052) Berechnung
        ' auch notwendig sind, stand zu diesem Zeitpunkt (18.07.2007) nicht klar fest. Da in der
        ' 'StatikInterfaceks_Call_Setup' mit den selben structs gearbeitet wird, war hier nur eine 1:1 Übertragung
        ' notwendig.
        ' ------------------------------------------------------------------------------------------------------------
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).VM.VM_ParaM03.VMKopf.ParaWT.ALFA_Grad = 0
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).VM.VM_ParaM03.VMSchaft.ParaWT.ALFA_Grad = 0
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).VM.eVM = 0

        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).VM.VM_ParaM03.Setztiefe = 0
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).VM.VM_ParaM03.VM_Grp = 5
        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).VM.VM_ParaM03.MainParas.VM_ID = 648

        NachweisM15.QuerschnittsWerte_t0.TQS(QSIndex).VM.VM_ParaM03.von1zu2 = True
        '-----------------


        '-----------------
        'Die Daten für den Zeitpunkt t = x sind identisch zu denen, für den Zeitpunkt t0.
        '-----------------

        QSIndex = 0

        ' Querschnittsdaten, Höhe, Breite, ID
        ' ------------------------------------------------------------
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).QGeo.b = Val(txt_bT2.Text)
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).QGeo.h = Val(txt_hBeton.Text)
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).QGeo.QuerschnittsID = 1

        ' Berechnung des Querschnittsschwerpunktes vom Systemursprung (0,0)
        ' Schalungshöhe 't_Schalung' wird mit der Höhe von Bauteil 1 addiert
        ' zzgl. der halben Höhe dieses Querschnittes.
        '-----------------------------------------

        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).z0i = NachweisM15.QuerschnittsWerte_t0.TQS(1).QGeo.h + NachweisM15.Eingabe.t_Schalung + NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).QGeo.h / 2

        'Füllparameter für den Statikkern 
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).VM.VM_ParaM03.ALFA_VM_GRAD = Val(txt_AlfaSr.Text)

        ' Die DLL Mod_Statik_DIN1052_Abs8_6_2 wird mit structs quereinander kompatibel, wenn diese Parameter
        ' auch belegt werden. Ob diese sämtlich für die (hier im Moment nur durchzuführende DIN 1052) Berechnung
        ' auch notwendig sind, stand zu diesem Zeitpunkt (18.07.2007) nicht klar fest. Da in der
        ' 'StatikInterfaceks_Call_Setup' mit den selben structs gearbeitet wird, war hier nur eine 1:1 Übertragung
        ' notwendig.
        ' ------------------------------------------------------------------------------------------------------------
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).VM.VM_ParaM03.VMKopf.ParaWT.ALFA_Grad = 0
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).VM.VM_ParaM03.VMSchaft.ParaWT.ALFA_Grad = 0
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).VM.eVM = 0

        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).VM.VM_ParaM03.Setztiefe = 0
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).VM.VM_ParaM03.VM_Grp = 5
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).VM.VM_ParaM03.MainParas.VM_ID = 648
        NachweisM15.QuerschnittsWerte_tX.TQS(QSIndex).VM.VM_ParaM03.von1zu2 = True
        '-----------------


        ' Die Traglasten werden in Abhänigkeit der Schraubenneigung, der Schraubenkategorie und dem
        ' Schraubenabstand berechnet.
        '-----------------
        NachweisM15.Eingabe.Var_sVM = 2
        ' The angle variant is read from the Tag of the checked button in grp22. A non-numeric Tag
        ' gives 0.
        NachweisM15.Eingabe.Var_AlfaVM = CInt(Val(Mod_RadioButtonsVerwalten.get_SelectedRadioButton(grp22).Tag))
        NachweisM15.Eingabe.Var_eVM = 0
        NachweisM15.Eingabe.e0_VM = 0

        NachweisM15.Eingabe.Var_Bem = 0

        NachweisM15.Eingabe.TopToBottom = True
        ' Screw length from the concrete height and the screw angle in degrees, shortened by 5.
        ' For example, hBeton 10 at 45° gives 10 / 0.7071 − 5 = 9.14. An angle of 0, which is also
        ' what an empty txt_AlfaSr gives through Val, makes the sine 0, so the Double division
        ' yields Infinity.
        NachweisM15.Eingabe.sVM = Val(txt_hBeton.Text) / Math.Sin(Val(txt_AlfaSr.Text) / 180 * Math.PI) - 5

        ' The span input is multiplied by 100 and narrowed to Single, so 4.5 becomes 450.
        NachweisM15.Eingabe.L_Sys = CSng(Val(txt_LSys.Text) * 100)

        ' The area value is divided by 10000 and multiplied by the width bT2. For example, 5 and
        ' 62.5 give 5 / 10000 * 62.5 = 0.03125. q1 below is scaled the same way.
        NachweisM15.Eingabe.g = Val(txt_g.Text) / 10000 * Val(txt_bT2.Text)
        NachweisM15.Eingabe.q1 = Val(txt_q.Text) / 10000 * Val(txt_bT2.Text)

        ' Die Grenznutzungsklasse kann über eine Funktion ermittelt werden,
        ' wobei das Resultat im Klartext und der ENUM(Integer)Wert vorliegt.
        ' -----------------------------------------------------------------
        NachweisM15.Eingabe.IndexNKL = get_NKL(txt_NKL.Text)
        ' Index 0 leaves the text empty. Otherwise the Tag of the control named in txt_NKL is
        ' used.
        If NachweisM15.Eingabe.IndexNKL = 0 Then
            NachweisM15.Eingabe.NKL_Text = ""
        Else : NachweisM15.Eingabe.NKL_Text = CStr(Get_Control(Me, txt_NKL.Text).Tag)
        End If

        ' Die Lastgruppe kann über eine Funktion ermittelt werden,
        ' wobei das Resultat im Klartext und der ENUM(Integer)Wert vorliegt.
        ' ------------------------------------------------------------------
        NachweisM15.Eingabe.IndexLED = get_LED(txt_LED.Text)
        ' Unlike the service class above, the load duration text is taken from the control's Text,
        ' not its Tag.
        If NachweisM15.Eingabe.IndexLED = 0 Then
            NachweisM15.Eingabe.LED_Text = ""
        Else : NachweisM15.Eingabe.LED_Text = CStr(Get_Control(Me, txt_LED.Text).Text)
        End If

        NachweisM15.QuerschnittsWerte_t0.QuerschnittID = 103

        ' This creates indices 0 to 2. Only load cases 1 and 2 are filled, and index 0 keeps its
        ' default values.
        ReDim EinzelLastfall(2)


        '-----------------
        ' Lastfall ZW1 (ständige Last)
        '-----------------
        Dim LF1 As Integer = 1
        EinzelLastfall(LF1).ID_LF = 0
        EinzelLastfall(LF1).KLED = 1
        EinzelLastfall(LF1).LGrp = 0
        EinzelLastfall(LF1).Beschreibung = lab_t31head.Text
        ' The array has two rows and AnzIntervalle + 1 columns.
        EinzelLastfall(LF1).SG = New Mod_Statik_VV.StatikVVStabSchnittgroessen(1, AnzIntervalle) {}
        EinzelLastfall(LF1).Aussergew = False

        '-----------------
        ' Lastfall ZW2 (Nutzlast)
        '-----------------
        Dim LF2 As Integer = 2
        EinzelLastfall(LF2).ID_LF = 1
        ' The permanent load case always uses 1, while this case follows the selected load
        ' duration class.
        EinzelLastfall(LF2).KLED = NachweisM15.Eingabe.IndexLED
        EinzelLastfall(LF2).LGrp = 0
        EinzelLastfall(LF2).Beschreibung = lab_t32head.Text
        EinzelLastfall(LF2).SG = New Mod_Statik_VV.StatikVVStabSchnittgroessen(1, AnzIntervalle) {}
        EinzelLastfall(LF2).Aussergew = False
        ' These coefficients are fixed and do not change with the selected load duration class.
        EinzelLastfall(LF2).PSI_0 = 0.7
        EinzelLastfall(LF2).PSI_1 = 0.5
        EinzelLastfall(LF2).PSI_2 = 0.3

        ' ReDim without Preserve clears any bars from an earlier calculation.
        ReDim StatischesSystem.Staebe(1)


        ' The effective length equals the system length at both time points.
        NachweisM15.QuerschnittsWerte_t0.L_ef = NachweisM15.Eingabe.L_Sys
        NachweisM15.QuerschnittsWerte_tX.L_ef = NachweisM15.Eingabe.L_Sys


    End Sub


    Private Sub optNKL_Changed(ByVal sender As Object, ByVal e As System.EventArgs)

        If TypeOf sender Is RadioButton Then

            Dim btnDown As RadioButton = CType(sender, RadioButton)

            ' Both the newly checked and the unchecked button raise this event. Only the checked
            ' one writes its name, but RadioButtonCheckedChanced runs for both.
            If btnDown.Checked And Not txt_NKL.Text = btnDown.Name Then
                txt_NKL.Text = btnDown.Name
            End If

            ' Die im ButtonArray aufgenommenen RadioButton besitzen Tags, in denen wiederum die Namen der zugehörigen
            ' Textboxen aufgenommen sind.
            ' ------------------------------------------------------------------------------------------------------------
            RadioButtonCheckedChanced(btnDown)

        End If

    End Sub

    Private Sub optLED_Changed(ByVal sender As Object, ByVal e As System.EventArgs)

        If TypeOf sender Is RadioButton Then

            Dim btnDown As RadioButton = CType(sender, RadioButton)

            If btnDown.Checked And Not txt_LED.Text = btnDown.Name Then
                txt_LED.Text = btnDown.Name
            End If

            ' Die im ButtonArray aufgenommenen RadioButton besitzen Tags, in denen wiederum die Namen der zugehörigen
            ' Textboxen aufgenommen sind.
            ' ---------------------------------------------------------------------------------------------------------
            RadioButtonCheckedChanced(btnDown)

        End If

    End Sub

    Private Sub VarianteEinschraubWinkel_Changed(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Bei Änderung des Radiobuttons wird die Grafik als Ereigniss upgedated !
        ' =================================================================================

        If TypeOf sender Is RadioButton Then

            Dim btnDown As RadioButton = CType(sender, RadioButton)

            ' As with the other option groups, only the checked button writes its name.
            If btnDown.Checked And Not txt_AlfaSrVar.Text = btnDown.Name Then
                txt_AlfaSrVar.Text = btnDown.Name
            End If

            ' Die im ButtonArray aufgenommenen RadioButton besitzen Tags, in denen wiederum die Namen der zugehörigen
            ' Textboxen aufgenommen sind.
            ' ------------------------------------------------------------------------------------------------------------
            RadioButtonCheckedChanced(btnDown)

            ' Bei individueller Winkelanordnung muss das Textfeld freigegeben werden, bei Vorgabewerten wird es erneut gesperrt.
            ' --------------------------------------------------------------------------------------------------
            If opt22C.Checked Then
                txt_AlfaSr.Enabled = True : txt_AlfaSr.Text = ""
            Else
                txt_AlfaSr.Enabled = False : txt_AlfaSr.Text = CStr(btnDown.Tag)
            End If


            ' The system image is redrawn on every change of the angle variant.
            PicSystemImage.Invalidate()

        End If

    End Sub

    Private Sub Check_CurrentTextBox(ByVal TBox As MyTextBox)

        Check_InputTextBox(TBox)
        SET_ErrorProvider(TBox, TBox.ErrorNr)

    End Sub
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)

        Dim c As Control

        ' Da die TextBoxen in Gruppenboxen eingebettet sind, muss auch eine rekursive Abfrage stattfinden.
        ' -----------------------------------------------------------------------------------------------
        ' Ist das aktuelle Control ein Panel oder eine GroupBox, so dürfte der Count der Enthaltenen
        ' Controls > 0 sein. Bei jedem Wert Count > 0 müssen weitere DEFINE_LokalHandler(c) Aufrufe
        ' beim weitersuchen initialisiert werden.
        ' -----------------------------------------------------------------------------------------------
        '--------------------
        If Not CurControl.Controls.Count = 0 Then

            For Each c In CurControl.Controls
                DEFINE_LokalHandler(c)
            Next

        End If
        '----------------------------

        Dim CtrlI As MyTextBox

        ' Es werden nur MyTextBox`s  aufgenommen.
        ' --------------------------------------------------------------
        If (TypeOf CurControl Is MyTextBox) Then '--------------------
            CtrlI = CType(CurControl, MyTextBox) '--------------------

            AddHandler CtrlI.Enter, AddressOf TBoxM15Enter
            AddHandler CtrlI.TextChanged, AddressOf TBoxM15TextChanged
            AddHandler CtrlI.Leave, AddressOf TBoxM15Leave

            ' This runs once from Load. A second pass would attach the handlers twice and add each
            ' box again.
            ColOfMyControlInM15.Add(CtrlI)
        End If
        '----------------------------

    End Sub

    Private Sub MatBauteil_Selected(ByVal sender As Object, ByVal e As System.EventArgs)

        '' Die Änderung der Materialien Combobox erfordert ggf. eine Änderung des Festigkeitsklassencomboboxcontents
        '' In der TBox des Bauteiles soll der ListenIndex protokolliert werden
        '' ----------------------------------------------------------------------------
        If TypeOf sender Is ComboBox Then
            Dim combo As ComboBox = CType(sender, ComboBox)

            ' Any combo box other than dd_MatBauteil1 is treated as component 2.
            If combo.Name = "dd_MatBauteil1" Then
                listeFKLInitialisieren(dd_FKLBauteil1, get_MaterialListIndex(CStr(combo.SelectedItem)), 1)
                ' SelectedIndex is stored as text, which becomes "-1" when nothing is selected.
                txt_MatBauteil1.Text = CStr(combo.SelectedIndex)
            Else
                listeFKLInitialisieren(dd_FKLBauteil2, get_MaterialListIndex(CStr(combo.SelectedItem)), 2)
                txt_MatBauteil2.Text = CStr(combo.SelectedIndex)
            End If

        End If

    End Sub
    Private Sub FKLBauteil_Selected(ByVal sender As Object, ByVal e As System.EventArgs)

        '' In der TBox des Bauteiles soll der ListenIndex protokolliert werden
        '' ----------------------------------------------------------------------------
        If TypeOf sender Is ComboBox Then
            Dim combo As ComboBox = CType(sender, ComboBox)
            If combo.Name = "dd_FKLBauteil1" Then
                txt_FKLBauteil1.Text = CStr(combo.SelectedIndex)
            Else
                txt_FKLBauteil2.Text = CStr(combo.SelectedIndex)
            End If

        End If

    End Sub

    ' =============================
    ' Tree_VM AfterSelect-Ereigniss
    ' =============================
    Private Sub Tree_VM_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tree_VM.AfterSelect


        ' The info boxes and the image are updated only when CheckCurrentTextBox is True.
        If CheckCurrentTextBox Then
            set_SelectedTreeNodeIntoInfoBoxes(Tree_VM.SelectedNode, txt_SrTyp, txt_Kopfform, txt_dSr, txt_lSr)
            PicSystemImage.Invalidate()
        End If

    End Sub

#End Region

End Class
