' Collects the form's current input into the NachweisM14 Eingabe and Para structures and keeps
' dependent controls consistent when options change. Most radio-button handlers copy the checked
' button's Name into a hidden text box and call RadioButtonCheckedChanced. The handlers for
' options that change the layout also re-run VerstaerkungEinstellen and/or
' EinschraubRichtungSchalten, or invalidate PicSystemImage so the sketch is redrawn.
' get_EingabeParameter reads the control state in one pass and also resets load-case slots 1 and 2
' and StatischesSystem.Staebe. DEFINE_LokalHandler wires the text-box events, and
' MatBauteil_Selected refills the strength-class list that belongs to the chosen material box.
Imports MyMsgBox
Imports MyDBCom
Imports System.Math
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports TXTextControl

Partial Public Class frm_Modul14
    Inherits System.Windows.Forms.Form

#Region "Erweiterung des Klassenkpfes"

    ''' <summary>
    ''' Reads every relevant control and writes the result into NachweisM14, EinzelLastfall and
    ''' StatischesSystem. The order matters: Holz2 is filled after the member-2 branch, and only
    ''' then copied into Holz1 for the steel variants. V_Typ is assigned twice, and the value that
    ''' remains comes from the fastener-group block near the end.
    ''' </summary>
    Private Sub get_EingabeParameter()
        '-------------------------------------------------------------------------------------
        '   Ermitteln der Klartext-Eingabedaten
        '-------------------------------------------------------------------------------------
        'Eingabe
        If opt21A.Checked = True Then NachweisM14.Eingabe.nBauteile = 1 Else NachweisM14.Eingabe.nBauteile = 2
        If opt22A.Checked = True Then NachweisM14.Eingabe.VerstaerkungHolz = True Else NachweisM14.Eingabe.VerstaerkungHolz = False
        ' First mapping of V_Typ: opt21A with opt22A gives "HH", opt21A alone gives "SH", opt22A
        ' alone gives "HHH", and neither gives "SHS".
        If opt21A.Checked = True Then
            If opt22A.Checked = True Then
                NachweisM14.Para.V_Typ = "HH"
            Else
                NachweisM14.Para.V_Typ = "SH"
            End If
        Else
            If opt22A.Checked = True Then
                NachweisM14.Para.V_Typ = "HHH"
            Else
                NachweisM14.Para.V_Typ = "SHS"
            End If
        End If
        ' Val reads only a leading number with a dot as decimal separator. "2.5" becomes 250,
        ' while "2,5" stops at the comma and becomes 200.
        NachweisM14.Eingabe.LSys = Val(txt_LSys.Text) * 100
        If NachweisM14.Eingabe.VerstaerkungHolz = True Then
            'Holz
            If dd_MatBauteil2.SelectedIndex = -1 Then NachweisM14.Para.Holz1.MatProp.Material.Name = "" Else NachweisM14.Para.Holz1.MatProp.Material.Name = dd_MatBauteil2.SelectedItem
            ' Each member-2 material property comes from a separate get_MaterialListIndex lookup
            ' on the same selected item.
            NachweisM14.Para.Holz1.MatProp.Material.IndexTabM1 = Mod_MaterialVerwalten.get_MaterialListIndex(dd_MatBauteil2.SelectedItem).IndexTabM1
            NachweisM14.Para.Holz1.MatProp.Material.IndexTabM2 = Mod_MaterialVerwalten.get_MaterialListIndex(dd_MatBauteil2.SelectedItem).IndexTabM2
            NachweisM14.Para.Holz1.MatProp.Material.HWS = Mod_MaterialVerwalten.get_MaterialListIndex(dd_MatBauteil2.SelectedItem).HWS
            ' The strength-class index is taken from the Liste2FKL entry at the drop-down's
            ' SelectedIndex, so that list and the drop-down items must stay in the same order.
            NachweisM14.Para.Holz1.MatProp.FKL.Index = Mod_MaterialVerwalten.Liste2FKL(dd_FKLBauteil2.SelectedIndex).Index
            If dd_FKLBauteil2.SelectedIndex = -1 Then NachweisM14.Para.Holz1.MatProp.FKL.Name = "" Else NachweisM14.Para.Holz1.MatProp.FKL.Name = dd_FKLBauteil2.SelectedItem
            NachweisM14.Para.Holz1.MatProp.Material.Index = Mod_MaterialVerwalten.get_MaterialListIndex(dd_MatBauteil2.SelectedItem).Index
            NachweisM14.Para.Holz1.t = Val(txt_b2.Text)
            NachweisM14.Para.Holz1.h = Val(txt_h2.Text)
            NachweisM14.Para.Holz1.Querschnittswerte.QuerschnittsID = 1
            NachweisM14.Para.Holz1.HolzSpalten.SpaltGefahr = Mod_MaterialVerwalten.get_MaterialListIndex(dd_MatBauteil2.SelectedItem).Spaltgefahr
            'Bauteil 2: Flachlach oder Holzschaft
            NachweisM14.Para.Holz1.VM_Schaft = False
            ' PI / 2 is the 90 degree angle expressed in radians.
            NachweisM14.Para.Holz1.KF_Winkel = PI / 2
        Else
            'Stahl
            Dim radiostahl As RadioButton
            ' IIf falls back to opt24B whenever opt24A is not checked, so one of the two grade
            ' buttons is always used.
            radiostahl = IIf(opt24A.Checked = True, opt24A, opt24B)
            NachweisM14.Para.Stahl.Bezeichnung = radiostahl.Text
            ' The button's Tag is divided by ten; for example a Tag of "2350" gives 235.
            NachweisM14.Para.Stahl.f_yk = Val(radiostahl.Tag) / 10
            ' opt23B means dimensions are entered by hand. b and h of the section are copied from
            ' t and h before get_StandardQuerschnittsParameter is called with QuerschnittsID
            ' already set to 1.
            If opt23B.Checked = True Then
                NachweisM14.Para.Stahl.Flachstahl = True
                NachweisM14.Para.Stahl.t = Val(txt_bStahl.Text)
                NachweisM14.Para.Stahl.h = Val(txt_hStahl.Text)
                NachweisM14.Para.Stahl.Querschnittswerte.b = NachweisM14.Para.Stahl.t
                NachweisM14.Para.Stahl.Querschnittswerte.h = NachweisM14.Para.Stahl.h
                NachweisM14.Para.Stahl.Querschnittswerte.QuerschnittsID = 1
                get_StandardQuerschnittsParameter(NachweisM14.Para.Stahl.Querschnittswerte)
            Else
                NachweisM14.Para.Stahl.Flachstahl = False
                ' Looks up the selected profile by name, doubling any single quote so that a name
                ' containing an apostrophe still forms a valid SQL literal. If no row matches,
                ' none of the profile values below are assigned.
                Dim TBtmp As DataTable = DBCommands.getDataTableFromDB("SELECT * FROM Tab_StahlbauProfile WHERE ProfilName='" & Replace(CStr(dd_ProfilStahl.SelectedItem), "'", "''") & "';", DBCom.ConNormDB)
                If TBtmp.Rows.Count <> 0 Then
                    NachweisM14.Para.Stahl.ProfilName = CStr(TBtmp.Rows(0).Item("ProfilName"))
                    NachweisM14.Para.Stahl.Querschnittswerte.A = CSng(TBtmp.Rows(0).Item("A"))
                    ' The A_n and Iy_n values are set equal to the plain table values A and Iy.
                    NachweisM14.Para.Stahl.Querschnittswerte.A_n = NachweisM14.Para.Stahl.Querschnittswerte.A
                    NachweisM14.Para.Stahl.Querschnittswerte.Iy = CSng(TBtmp.Rows(0).Item("Iy"))
                    NachweisM14.Para.Stahl.Querschnittswerte.Iy_n = NachweisM14.Para.Stahl.Querschnittswerte.Iy
                    NachweisM14.Para.Stahl.Querschnittswerte.minWy_n = CSng(TBtmp.Rows(0).Item("Wy"))
                    NachweisM14.Para.Stahl.Querschnittswerte.Sy = CSng(TBtmp.Rows(0).Item("Sy"))
                    ' The table columns b, h and s are divided by ten before use; a stored value
                    ' of 200 becomes 20.
                    NachweisM14.Para.Stahl.Querschnittswerte.b = TBtmp.Rows(0).Item("b") / 10   'statische Flanschbreite
                    NachweisM14.Para.Stahl.Querschnittswerte.h = TBtmp.Rows(0).Item("h") / 10   'Gesamthöhe (= niedrigster Querschnitt)
                    NachweisM14.Para.Stahl.h = NachweisM14.Para.Stahl.Querschnittswerte.h
                    NachweisM14.Para.Stahl.t = TBtmp.Rows(0).Item("s") / 10   'Steghöhe
                End If
            End If
        End If
        ' Member 1 is always read into Holz2 from the Bauteil1 controls, whatever member 2 is made
        ' of.
        If dd_MatBauteil1.SelectedIndex = -1 Then NachweisM14.Para.Holz2.MatProp.Material.Name = "" Else NachweisM14.Para.Holz2.MatProp.Material.Name = dd_MatBauteil1.SelectedItem
        NachweisM14.Para.Holz2.MatProp.Material.IndexTabM1 = Mod_MaterialVerwalten.get_MaterialListIndex(dd_MatBauteil1.SelectedItem).IndexTabM1
        NachweisM14.Para.Holz2.MatProp.Material.IndexTabM2 = Mod_MaterialVerwalten.get_MaterialListIndex(dd_MatBauteil1.SelectedItem).IndexTabM2
        NachweisM14.Para.Holz2.MatProp.Material.HWS = Mod_MaterialVerwalten.get_MaterialListIndex(dd_MatBauteil1.SelectedItem).HWS
        NachweisM14.Para.Holz2.MatProp.FKL.Index = Mod_MaterialVerwalten.Liste1FKL(dd_FKLBauteil1.SelectedIndex).Index
        If dd_FKLBauteil1.SelectedIndex = -1 Then NachweisM14.Para.Holz2.MatProp.FKL.Name = "" Else NachweisM14.Para.Holz2.MatProp.FKL.Name = dd_FKLBauteil1.SelectedItem
        NachweisM14.Para.Holz2.MatProp.Material.Index = Mod_MaterialVerwalten.get_MaterialListIndex(dd_MatBauteil1.SelectedItem).Index
        NachweisM14.Para.Holz2.t = Val(txt_b1.Text)
        NachweisM14.Para.Holz2.h = Val(txt_h1.Text)
        NachweisM14.Para.Holz2.Querschnittswerte.QuerschnittsID = 1
        NachweisM14.Para.Holz2.HolzSpalten.SpaltGefahr = Mod_MaterialVerwalten.get_MaterialListIndex(dd_MatBauteil1.SelectedItem).Spaltgefahr

        'Bauteil 1: HOLZ Schaft
        NachweisM14.Para.Holz2.VM_Schaft = True
        NachweisM14.Para.Holz2.KF_Winkel = PI / 2


        ' opt33A sets both RichtungVH and von1zu2 to True; any other choice sets both to False.
        If opt33A.Checked = True Then
            'einhängen
            NachweisM14.Eingabe.RichtungVH = True
            NachweisM14.Para.VM.von1zu2 = True
        Else
            'einbringen
            NachweisM14.Eingabe.RichtungVH = False
            NachweisM14.Para.VM.von1zu2 = False
        End If

        'Gruppe des Verbindungsmittels
        NachweisM14.Para.VM.VM_Grp = Val(get_SelectedRadioButton(grp31).Tag)
        'vorgebohrt
        If cbox_31.Checked = True Then
            NachweisM14.Para.VM.Vorgebohrt = True
        Else
            NachweisM14.Para.VM.Vorgebohrt = False
        End If

        NachweisM14.Para.VM.Setztiefe = Val(txt_sVM.Text)
        'Anordnung der Verbindungsmittel
        If opt32A.Checked = True Then
            ' Only opt32A gives nVM = 2; every other arrangement gives 1.
            NachweisM14.Eingabe.nVM = 2
        Else
            NachweisM14.Eingabe.nVM = 1
        End If
        NachweisM14.Eingabe.ALFA_Sr_GRAD = Val(txt_ALFA_Sr_GRAD.Text)
        ' Converts degrees to radians; 30 degrees gives about 0.5236.
        NachweisM14.Eingabe.ALFA_Sr_RAD = PI * NachweisM14.Eingabe.ALFA_Sr_GRAD / 180
        NachweisM14.Eingabe.aVerstaerkung = Val(txt_aGrp1.Text)
        'Lastabtragende Eigenschaften
        NachweisM14.Eingabe.Nutzung.LED = get_LED(txt_LED.Text)
        ' An LED of 0 is treated as no selection. Otherwise txt_LED holds the Name of the checked
        ' button, written by optLED_Changed, and Get_Control resolves that name to read the
        ' button's Text. The NKL branch below reads Tag instead.
        If NachweisM14.Eingabe.Nutzung.LED = 0 Then
            NachweisM14.Eingabe.Nutzung.LED_Text = ""
        Else
            NachweisM14.Eingabe.Nutzung.LED_Text = Get_Control(Me, txt_LED.Text).Text
        End If
        NachweisM14.Eingabe.Nutzung.NKL = get_NKL(txt_NKL.Text)
        If NachweisM14.Eingabe.Nutzung.NKL = 0 Then
            NachweisM14.Eingabe.Nutzung.NKL_Text = ""
        Else
            NachweisM14.Eingabe.Nutzung.NKL_Text = Get_Control(Me, txt_NKL.Text).Tag
        End If

        'Wichtige Schnittgrößen eintragen
        Dim i As Integer

        'Eigengewicht
        i = 1
        ' Slot 1 is fixed with ID_LF 0 and KLED 1. Slot 2 takes its KLED from the LED selection.
        EinzelLastfall(i).ID_LF = 0
        EinzelLastfall(i).KLED = 1
        EinzelLastfall(i).LGrp = 0
        EinzelLastfall(i).Beschreibung = lab_t41head.Text
        ' ReDim allocates SG as 2 by (AnzIntervalle + 1) elements and discards whatever the slot
        ' held before.
        ReDim EinzelLastfall(i).SG(1, AnzIntervalle)
        EinzelLastfall(i).Aussergew = False

        'Ständige Last
        i = 2
        EinzelLastfall(i).ID_LF = 1
        EinzelLastfall(i).KLED = get_LED(txt_LED.Text)
        EinzelLastfall(i).LGrp = 0
        EinzelLastfall(i).Beschreibung = lab_t42head.Text
        ReDim EinzelLastfall(i).SG(1, AnzIntervalle)
        EinzelLastfall(i).Aussergew = False
        ' Leaves Staebe with two elements, indices 0 and 1, and clears any earlier bar data.
        ReDim StatischesSystem.Staebe(1)

        ' Both inputs are divided by 100; for example "5" becomes 0.05.
        NachweisM14.Eingabe.g = Val(txt_g.Text) / 100
        NachweisM14.Eingabe.q1 = Val(txt_q.Text) / 100
        ' In the steel variants Holz1 takes the Holz2 values, so this must stay after Holz2 is
        ' filled above.
        If (NachweisM14.Para.V_Typ = "SH" Or NachweisM14.Para.V_Typ = "SHS") Then
            NachweisM14.Para.Holz1 = NachweisM14.Para.Holz2
        End If

        NachweisM14.Para.ZwischenSchichtVorh = False
        NachweisM14.Para.VerstaerkungVorh = False

        NachweisM14.Para.ALFA_RAD = 0
        NachweisM14.Para.ALFA_XY_RAD = 0
        NachweisM14.Para.VM.ALFA_VM_GRAD = 90

        NachweisM14.Para.VM.Vorgebohrt = cbox_31.Checked
        ' The final V_Typ and shear-plane factor depend on the fastener group. Groups 4 and up get
        ' a factor of 2 with two members (else 1) and the two-part types HH or SH. Lower groups
        ' get factor 1 and the three-part types HHH or SHS.
        If NachweisM14.Para.VM.VM_Grp >= 4 Then
            'Nägel
            If NachweisM14.Eingabe.nBauteile = 2 Then
                NachweisM14.Para.ScherflaechenMultiplikator = 2
            Else
                NachweisM14.Para.ScherflaechenMultiplikator = 1
            End If

            If NachweisM14.Eingabe.VerstaerkungHolz = True Then
                NachweisM14.Para.V_Typ = "HH"
            Else
                NachweisM14.Para.V_Typ = "SH"
            End If
        Else
            NachweisM14.Para.ScherflaechenMultiplikator = 1
            If NachweisM14.Eingabe.VerstaerkungHolz = True Then
                NachweisM14.Para.V_Typ = "HHH"
            Else
                NachweisM14.Para.V_Typ = "SHS"
            End If

        End If
        NachweisM14.Para.VM.Setztiefe = Val(txt_sVM.Text)
        ' Switches off message output on error for the calculation that uses these parameters.
        NachweisM14.Para.MessageOnError = False
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the button being cleared and the one being checked. Only the
    ''' checked button writes its Name into txt_NKL, and only when the name differs, while
    ''' RadioButtonCheckedChanced runs for both.
    ''' </summary>
    Private Sub optNKL_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf (sender) Is RadioButton Then
            Dim RB As RadioButton = CType(sender, RadioButton)
            If RB.Checked = True And txt_NKL.Text <> RB.Name Then txt_NKL.Text = RB.Name
            RadioButtonCheckedChanced(RB)
        End If
    End Sub
    Private Sub optLED_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf (sender) Is RadioButton Then
            Dim RB As RadioButton = CType(sender, RadioButton)
            If RB.Checked = True And txt_LED.Text <> RB.Name Then txt_LED.Text = RB.Name
            RadioButtonCheckedChanced(RB)
        End If
    End Sub
    ''' <summary>
    ''' Also re-evaluates the screw direction and redraws the sketch, because the arrangement
    ''' affects both.
    ''' </summary>
    Private Sub VerstaerkungsAnordnung_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf (sender) Is RadioButton Then
            Dim RB As RadioButton = CType(sender, RadioButton)
            If RB.Checked = True And txt_nVerstaerkung.Text <> RB.Name Then txt_nVerstaerkung.Text = RB.Name
            RadioButtonCheckedChanced(RB)
            EinschraubRichtungSchalten()
            PicSystemImage.Invalidate()
        End If
    End Sub
    Private Sub EinschraubRichtungSchalten()
        ' The condition is true exactly when opt22B is checked. In that case the direction is
        ' forced to opt33A and grp34 is locked, so get_EingabeParameter then sets RichtungVH to
        ' True.
        If (opt21A.Checked = True And opt22B.Checked = True) Or opt22B.Checked = True Then
            opt33A.Checked = True
            grp34.Enabled = False
        Else
            grp34.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' VerstaerkungEinstellen runs before EinschraubRichtungSchalten, so the controls for member 2
    ''' are rebuilt before the direction lock is decided.
    ''' </summary>
    Private Sub VerstaerkungsMaterial_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf (sender) Is RadioButton Then
            Dim RB As RadioButton = CType(sender, RadioButton)
            If RB.Checked = True And txt_MatVerstaerkung.Text <> RB.Name Then txt_MatVerstaerkung.Text = RB.Name
            RadioButtonCheckedChanced(RB)
            VerstaerkungEinstellen()
            EinschraubRichtungSchalten()
            PicSystemImage.Invalidate()
        End If
    End Sub
    Private Sub VarianteStahlQuerschnitt_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf (sender) Is RadioButton Then
            Dim RB As RadioButton = CType(sender, RadioButton)
            If RB.Checked = True And txt_VarStahlQuerschnitt.Text <> RB.Name Then txt_VarStahlQuerschnitt.Text = RB.Name
            RadioButtonCheckedChanced(RB)
            VerstaerkungEinstellen()
            PicSystemImage.Invalidate()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the member-2 controls for the chosen material each time it is called. Values typed
    ''' earlier are therefore replaced by defaults: "0.00" for required boxes, or blank for boxes
    ''' that are not needed.
    ''' </summary>
    Private Sub VerstaerkungEinstellen()
        '-----------------------------------------------------------------------------------------------
        ' Anpassen der Stabeigenschaften
        '-----------------------------------------------------------------------------------------------
        If opt22A.Checked = True Then
            '
            ' Verstärkung aus Holz
            '
            grp23.Enabled = False
            grp24.Visible = True
            ' Preselects the first material only when the list has items.
            If dd_MatBauteil2.Items.Count > 0 Then dd_MatBauteil2.SelectedIndex = 0
            txt_b2.MustInput = True
            txt_b2.Text = "0.00"
            txt_h2.MustInput = True
            txt_h2.Text = "0.00"
            grp25.Visible = False
            dd_ProfilStahl.SelectedIndex = -1
            opt24A.Checked = True
            txt_sVM.Enabled = True
            ' StahlBereinigen clears the steel error marks and re-checks txt_b2 and txt_h2, which
            ' were already set to "0.00" above. The steel boxes are then blanked and checked as
            ' optional.
            StahlBereinigen()
            txt_bStahl.MustInput = False
            txt_bStahl.Text = ""
            Check_InputTextBox(txt_bStahl)
            txt_hStahl.MustInput = False
            txt_hStahl.Text = ""
            Check_InputTextBox(txt_hStahl)
            grp32.Enabled = True
            '
        Else
            '
            ' Verstärkung aus Stahl
            '
            grp23.Enabled = True
            grp24.Visible = False
            txt_b2.MustInput = False
            txt_b2.Text = ""
            Check_InputTextBox(txt_b2)
            txt_h2.MustInput = False
            txt_h2.Text = ""
            Check_InputTextBox(txt_h2)
            dd_MatBauteil2.SelectedIndex = -1
            grp25.Visible = True
            Dim zeige As Boolean
            Dim sText As String
            'entscheiden über Aufmaße aus Profiltabelle
            If opt23A.Checked = True Then
                zeige = False
                sText = ""
            Else
                zeige = True
                sText = "0.00"
            End If
            If zeige = True Then
                dd_ProfilStahl.SelectedIndex = -1
                txt_bStahl.MustInput = True
                txt_hStahl.MustInput = True
            Else
                If dd_ProfilStahl.Items.Count > 0 Then dd_ProfilStahl.SelectedIndex = 0
                txt_bStahl.MustInput = False
                txt_hStahl.MustInput = False
            End If
            dd_ProfilStahl.Enabled = Not zeige
            txt_bStahl.Text = sText
            Check_InputTextBox(txt_bStahl)
            txt_bStahl.Enabled = zeige
            txt_hStahl.Text = sText
            Check_InputTextBox(txt_hStahl)
            txt_hStahl.Enabled = zeige

            ' With steel, txt_sVM is fixed at "0.0" and disabled, arrangement opt32C is forced,
            ' and grp32 is locked.
            txt_sVM.Text = "0.0"
            txt_sVM.Enabled = False
            opt32C.Checked = True
            grp32.Enabled = False
            HolzBereinigen()
        End If
        ' Called after both branches, so the check for step 2 always sees the rebuilt controls.
        continueCheck(2)
    End Sub
    ''' <summary>
    ''' ErrorNr is reset before SET_ErrorProvider is called, so the provider receives 0 for both
    ''' timber boxes.
    ''' </summary>
    Private Sub HolzBereinigen()
        '-------------------------------------------------------------------------
        ' Von Stahl als Verstärkung auf Holz als Verstärkung umstellen
        ' Variable aus dem Holzteil rücksetzen
        '-------------------------------------------------------------------------
        txt_b2.ErrorNr = 0
        txt_b2.MustInput = False
        SET_ErrorProvider(txt_b2, txt_b2.ErrorNr)
        txt_h2.ErrorNr = 0
        txt_h2.MustInput = False
        SET_ErrorProvider(txt_h2, txt_h2.ErrorNr)
    End Sub
    Private Sub StahlBereinigen()
        '-------------------------------------------------------------------------
        ' Von Holz als Verstärkung auf Stahl als Verstärkung umstellen
        ' Variable aus dem Stahlteil rücksetzen
        '-------------------------------------------------------------------------
        txt_bStahl.ErrorNr = 0
        txt_bStahl.MustInput = False
        SET_ErrorProvider(txt_bStahl, txt_bStahl.ErrorNr)
        txt_hStahl.ErrorNr = 0
        txt_hStahl.MustInput = False
        SET_ErrorProvider(txt_hStahl, txt_hStahl.ErrorNr)
        ' Marks the timber boxes as required again and passes them through TextBoxesChange so
        ' their state is re-evaluated at once.
        txt_b2.MustInput = True
        txt_h2.MustInput = True
        TextBoxesChange(txt_b2)
        TextBoxesChange(txt_h2)
    End Sub
    Private Sub StahlGuete_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf (sender) Is RadioButton Then
            Dim RB As RadioButton = CType(sender, RadioButton)
            If RB.Checked = True And txt_StahlGuete.Text <> RB.Name Then txt_StahlGuete.Text = RB.Name
            RadioButtonCheckedChanced(RB)
        End If
    End Sub
    Private Sub WahlVerbindungsmittel_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf (sender) Is RadioButton Then
            Dim RB As RadioButton = CType(sender, RadioButton)
            If RB.Checked = True And txt_VM.Text <> RB.Name Then txt_VM.Text = RB.Name
            RadioButtonCheckedChanced(RB)
        End If
        ' The redraw happens even when the sender is not a RadioButton.
        PicSystemImage.Invalidate()
    End Sub
    Private Sub AnordnungVM_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf (sender) Is RadioButton Then
            Dim RB As RadioButton = CType(sender, RadioButton)
            If RB.Checked = True And txt_VMAnordnung.Text <> RB.Name Then txt_VMAnordnung.Text = RB.Name
            RadioButtonCheckedChanced(RB)
            ' The arrangement button's Tag becomes the angle text that get_EingabeParameter later
            ' reads in degrees.
            txt_ALFA_Sr_GRAD.Text = RB.Tag
            ' Only arrangement opt32C allows the pre-drilled option; any other arrangement
            ' unchecks and disables cbox_31.
            If opt32C.Checked = True Then
                cbox_31.Enabled = True
            Else
                cbox_31.Checked = False
                cbox_31.Enabled = False
            End If
            PicSystemImage.Invalidate()
        End If
    End Sub
    Private Sub EinbringrichtungVM_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If TypeOf (sender) Is RadioButton Then
            Dim RB As RadioButton = CType(sender, RadioButton)
            If RB.Checked = True And txt_Richtung.Text <> RB.Name Then txt_Richtung.Text = RB.Name
            RadioButtonCheckedChanced(RB)
        End If
        PicSystemImage.Invalidate()

    End Sub
    ''' <summary>
    ''' Walks the control tree depth-first, children before their parent. Each MyTextBox found gets
    ''' the Enter, TextChanged and Leave handlers and is added to ColOfMyControlInM14. Calling this
    ''' twice on the same tree attaches the handlers twice and adds each box again.
    ''' </summary>
    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)
        If CurControl.Controls.Count <> 0 Then
            For Each MyControl As Control In CurControl.Controls
                DEFINE_LokalHandler(MyControl)
            Next
        End If

        If TypeOf (CurControl) Is MyControls.MyTextBox Then
            Dim MyBox As MyControls.MyTextBox = CType(CurControl, MyControls.MyTextBox)
            AddHandler MyBox.Enter, AddressOf TBoxM14Enter
            AddHandler MyBox.TextChanged, AddressOf TBoxM14TextChanged
            AddHandler MyBox.Leave, AddressOf TBoxM14Leave
            ColOfMyControlInM14.Add(MyBox)
        End If
    End Sub
    ''' <summary>
    ''' dd_MatBauteil1 refreshes dd_FKLBauteil1 with list number 1. Any other combo box is treated
    ''' as member 2 and refreshes dd_FKLBauteil2 with list number 2. The selected index is stored as
    ''' text, and a cleared selection stores -1.
    ''' </summary>
    Private Sub MatBauteil_Selected(sender As System.Object, e As System.EventArgs)
        If TypeOf (sender) Is ComboBox Then
            Dim commB As ComboBox = CType(sender, ComboBox)
            If commB.Name = "dd_MatBauteil1" Then
                'Ermitteln der Indexliste der Material/FKL - kombinationen
                listeFKLInitialisieren(dd_FKLBauteil1, get_MaterialListIndex(commB.SelectedItem), 1)
                txt_MatBauteil1.Text = commB.SelectedIndex
            Else
                'Ermitteln der Indexliste der Material/FKL - kombinationen
                listeFKLInitialisieren(dd_FKLBauteil2, get_MaterialListIndex(commB.SelectedItem), 2)
                txt_MatBauteil2.Text = commB.SelectedIndex
            End If
        End If
    End Sub

#End Region

End Class
