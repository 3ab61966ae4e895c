' Gathers the form's inputs into one calculation parameter object and keeps the dependent controls
' consistent while option buttons change. get_EingabeParameter reads text boxes, option buttons
' and dropdowns, converts their values, and fills the Connection with angles, connection type,
' three timber parts and steel. It swaps the first and second timber for every type except "HH".
' Most CheckedChanged handlers copy the checked button's Name into a companion text box, enable,
' disable or clear dependent inputs, and end with RadioButtonCheckedChanced. DEFINE_LokalHandler
' walks the control tree once and wires the Enter, TextChanged and Leave handlers of every
' MyTextBox, collecting them in ColOfMyControlInM03.
Imports OleDb
Imports MyControls
Imports AllgemeineRoutinen


Partial Public Class frm_Modul03_PRIROTO
    Inherits System.Windows.Forms.Form


#Region "Zuweisungen"


#Region "Eingabeparameter gruppiert lesen"
    Private Function get_EingabeParameter() As Mod_StatikM03_Berechnung.Statik_M03

        ' Every field is written on the function's own return variable through With, so the order
        ' below matters: angles and V_Typ are set first because the timber angle rules and the
        ' timber swap further down read them back.
        With get_EingabeParameter

            'Klammerstellung aus 2 in Klammer 30 umrechnen 
            .Connection.VM.Klammer30Gedreht = CBool(opt18A.Checked)
            ' Always True here; only Klammer30Gedreht depends on an input.
            .Connection.VM.von1zu2 = True

            'ALFA_RAD  : Winkel zwischen Fasern BT1 und BT 2
            If IsNumeric(txt_ALFA1.Text) = True Then
                ' Degrees to radians, e.g. 30 gives 30/180·π ≈ 0.5236; non-numeric input falls
                ' back to 0.
                .Connection.ALFA_RAD = CType(Val(AllgemeineRoutinenClass.TextWithDecimalPoint(txt_ALFA1.Text)) / 180.0 * Math.PI, Single)
            Else
                .Connection.ALFA_RAD = 0.0
            End If
            'ALFA_XY_RAD  : Winkel zwischen Kraftrichtung und FaserrichtungBT 2 
            If IsNumeric(txt_ALFA_XY.Text) = True Then
                .Connection.ALFA_XY_RAD = CType(Val(AllgemeineRoutinenClass.TextWithDecimalPoint(txt_ALFA_XY.Text)) / 180.0 * Math.PI, Single)
            Else
                .Connection.ALFA_XY_RAD = 0.0
            End If
            'Querpressung nur HH-Verbindungen und HSH_Verbindungen
            If CStr(txt_BetaSr.Text) = "" Then
                ' The empty check must come before IsNumeric, because IsNumeric("") is False: an
                ' empty field means 90 degrees, while other non-numeric text gives 0.
                .Connection.VM.ALFA_VM_GRAD = 90.0
            Else
                If IsNumeric(txt_BetaSr.Text) = True Then
                    'Winkel zwischen Faserrichtung 1 und Andreaskreuz (Winkel wird am 2. BT gemessen)
                    .Connection.VM.ALFA_VM_GRAD = CType(Val(AllgemeineRoutinenClass.TextWithDecimalPoint(txt_BetaSr.Text)), Single)
                Else
                    .Connection.VM.ALFA_VM_GRAD = 0
                End If
            End If


            'Eingabe der Vorbohrung
            .Connection.VM.Vorgebohrt = CBool(opt16B.Checked)

            'Schnittigkeit abfragen
            If opt11A.Checked Then
                ' Only when opt11A is checked can there be two shear joints (multiplier 2 when
                ' opt12A is not checked); otherwise the multiplier is always 1.
                If opt12A.Checked Then
                    'eine Schnittfuge
                    .Connection.ScherflaechenMultiplikator = 1
                Else
                    'zwei Schnittfugen
                    .Connection.ScherflaechenMultiplikator = 2
                End If
            Else
                .Connection.ScherflaechenMultiplikator = 1
            End If

            'Setztiefe
            If IsNumeric(txt_sVM.Text) = True Then
                .Connection.VM.Setztiefe = CType(Val(AllgemeineRoutinenClass.TextWithDecimalPoint(txt_sVM.Text)), Single)


            Else
                .Connection.VM.Setztiefe = 0.0
            End If

            'Verbindungstyp (Hauptverbindungsrichtung)
            If opt11A.Checked Then
                ' Type code from two choices: opt11A with opt13 gives "HH", opt11A without gives
                ' "SH", otherwise opt13 gives "HHH" and the rest "HSH". These exact strings are
                ' compared again for the angles and the timber swap.
                If opt13.Checked Then
                    .Connection.V_Typ = "HH"
                Else
                    .Connection.V_Typ = "SH"
                End If
            Else
                If opt13.Checked Then
                    .Connection.V_Typ = "HHH"
                Else
                    .Connection.V_Typ = "HSH"
                End If
            End If

            .Connection.MessageOnError = False

            'Charakteristische Kraft in Scherrichtung
            If (IsNumeric(txt_V_d.Text) = True) Then
                ' Input is divided by 1000, e.g. 5000 becomes 5.0; empty or non-numeric input
                ' (also the cleared, disabled N_d box) becomes 0.
                .V_d = CType(Val(AllgemeineRoutinenClass.TextWithDecimalPoint(txt_V_d.Text)) / 1000.0, Single)
            Else
                .V_d = 0.0
            End If

            'Charakteristische Kraft rechtwinklig zur Scherrichtung
            If (IsNumeric(txt_N_d.Text) = True) Then
                .N_d = CType(Val(AllgemeineRoutinenClass.TextWithDecimalPoint(txt_N_d.Text)) / 1000.0, Single)
            Else
                .N_d = 0.0
            End If

            'Lasteinwirkungsdauer
            .LED = get_LED(txt_LED.Text)
            ' get_LED returns 0 when no duration is chosen; otherwise the caption is taken from
            ' the control whose name get_LED was given, which the option handlers keep in txt_LED.
            If .LED = 0 Then
                .LED_Text = ""
            Else
                .LED_Text = Get_Control(Me, txt_LED.Text).Text
            End If

            'Nutzungsklasse
            .NKL = get_NKL(txt_NKL.Text)
            If .NKL = 0 Then
                .NKL_Text = ""
            Else
                .NKL_Text = Get_Control(Me, txt_NKL.Text).Text
            End If

            'Materialauswahl
#Region "Materialauswahl Bt1"


            ' No selection leaves an empty material name; the table data below is looked up from
            ' the same item text.
            If dd_MatBauteil1.SelectedIndex = -1 Then
                .Connection.Holz1.MatProp.Material.Name = ""
            Else
                .Connection.Holz1.MatProp.Material.Name = CStr(dd_MatBauteil1.SelectedItem)
            End If

            .Connection.Holz1.MatProp.Material.IndexTabM1 = get_MaterialListIndex(CStr(dd_MatBauteil1.SelectedItem)).IndexTabM1
            .Connection.Holz1.MatProp.Material.HWS = get_MaterialListIndex(CStr(dd_MatBauteil1.SelectedItem)).HWS
            .Connection.Holz1.MatProp.FKL.Index = Liste1FKL(dd_FKLBauteil1.SelectedIndex).Index
            .Connection.Holz1.MatProp.Material.Index = get_MaterialListIndex(CStr(dd_MatBauteil1.SelectedItem)).Index

            If dd_FKLBauteil1.SelectedIndex = -1 Then
                .Connection.Holz1.MatProp.FKL.Name = ""
            Else
                .Connection.Holz1.MatProp.FKL.Name = CStr(dd_FKLBauteil1.SelectedItem)
            End If
#End Region
            ' Thickness is divided by 10, e.g. 24 becomes 2.4; non-numeric gives 0.
            If (IsNumeric(txt_t1.Text) = True) Then
                .Connection.Holz1.t = CType((Val(AllgemeineRoutinenClass.TextWithDecimalPoint(txt_t1.Text)) / 10.0), Single)
            Else
                .Connection.Holz1.t = 0.0
            End If
            .Connection.Holz1.HolzSpalten.SpaltGefahr = get_MaterialListIndex(CStr(dd_MatBauteil1.SelectedItem)).Spaltgefahr
            ' Only the first timber gets False; the second timber and the reinforcement get True.
            .Connection.Holz1.VM_Schaft = False


            ' Force-to-grain angle of timber 1: for "HH" only ALFA_XY_RAD, for every other type
            ' ALFA_RAD is added.
            If .Connection.V_Typ = "HH" Then
                .Connection.Holz1.KF_Winkel = .Connection.ALFA_XY_RAD
            Else
                .Connection.Holz1.KF_Winkel = .Connection.ALFA_RAD + .Connection.ALFA_XY_RAD
            End If

            ' Folds the angle back into 0..π/2: e.g. ALFA 60° plus XY 45° gives 105°, which
            ' becomes 180° − 105° = 75°.
            If .Connection.Holz1.KF_Winkel > (Math.PI / 2.0) Then
                .Connection.Holz1.KF_Winkel = -.Connection.Holz1.KF_Winkel + (Math.PI)
            End If
            'KF-Winkelgleich Null setzen haengt von Verbindungstyp ab
            If .Connection.Holz1.KF_Winkel < 0.0 Then
                .Connection.Holz1.KF_Winkel = -.Connection.Holz1.KF_Winkel
            End If

            'Materialauswahl
#Region "Materialauswahl Bt2"
            'BT2
            If dd_MatBauteil2.SelectedIndex = -1 Then
                .Connection.Holz2.MatProp.Material.Name = ""
            Else
                .Connection.Holz2.MatProp.Material.Name = CStr(dd_MatBauteil2.SelectedItem)
            End If

            .Connection.Holz2.MatProp.Material.IndexTabM1 = get_MaterialListIndex(CStr(dd_MatBauteil2.SelectedItem)).IndexTabM1
            .Connection.Holz2.MatProp.Material.HWS = get_MaterialListIndex(CStr(dd_MatBauteil2.SelectedItem)).HWS
            .Connection.Holz2.MatProp.FKL.Index = Liste2FKL(dd_FKLBauteil2.SelectedIndex).Index
            If dd_FKLBauteil2.SelectedIndex = -1 Then
                .Connection.Holz2.MatProp.FKL.Name = ""
            Else
                .Connection.Holz2.MatProp.FKL.Name = CStr(dd_FKLBauteil2.SelectedItem)
            End If

            .Connection.Holz2.MatProp.Material.Index = get_MaterialListIndex(CStr(dd_MatBauteil2.SelectedItem)).Index
#End Region
            If (IsNumeric(txt_t2.Text) = True) Then
                .Connection.Holz2.t = CType((Val(AllgemeineRoutinenClass.TextWithDecimalPoint(txt_t2.Text)) / 10.0), Single)
            Else
                .Connection.Holz2.t = 0.0
            End If
            .Connection.Holz2.HolzSpalten.SpaltGefahr = get_MaterialListIndex(CStr(dd_MatBauteil2.SelectedItem)).Spaltgefahr
            .Connection.Holz2.VM_Schaft = True

            ' Timber 2 uses the opposite rule to timber 1: "HHH" and "HSH" take only ALFA_XY_RAD.
            ' Together with the swap below, for "HH", "HHH" and "HSH" the part ending up in Holz1
            ' carries the plain ALFA_XY_RAD angle, while for "SH" both parts carry ALFA_RAD +
            ' ALFA_XY_RAD.
            If .Connection.V_Typ = "HHH" Or .Connection.V_Typ = "HSH" Then
                .Connection.Holz2.KF_Winkel = .Connection.ALFA_XY_RAD
            Else
                .Connection.Holz2.KF_Winkel = .Connection.ALFA_RAD + .Connection.ALFA_XY_RAD
            End If

            If .Connection.Holz2.KF_Winkel > (Math.PI / 2.0) Then
                .Connection.Holz2.KF_Winkel = (Math.PI) - .Connection.Holz2.KF_Winkel

            End If
            If .Connection.Holz2.KF_Winkel < 0.0 Then
                .Connection.Holz2.KF_Winkel = -.Connection.Holz2.KF_Winkel
            End If

            'Materialauswahl
#Region "Materialauswahl Bt3"
            'Zwischenschicht vorhanden
            .Connection.ZwischenSchichtVorh = CBool(opt17B.Checked)
            .Connection.VerstaerkungVorh = CBool(opt17C.Checked)


            .Connection.StarreZwischenSchicht = CBool(opt31A.Checked)

            ' Without a layer the third part gets fixed neutral data: index −1 for material and
            ' strength class, table index 0, HWS True, no splitting risk.
            If opt17A.Checked Then
                'Keine Zwischenschicht vorhanden
                .Connection.Verstaerkung.MatProp.Material.Name = ""
                .Connection.Verstaerkung.MatProp.Material.IndexTabM1 = 0
                .Connection.Verstaerkung.MatProp.Material.HWS = True
                .Connection.Verstaerkung.MatProp.Material.Index = -1
                .Connection.Verstaerkung.MatProp.FKL.Index = -1
                .Connection.Verstaerkung.MatProp.FKL.Name = ""
                .Connection.Verstaerkung.HolzSpalten.SpaltGefahr = False
            Else


                If dd_MatBauteil3.SelectedIndex = -1 Then
                    .Connection.Verstaerkung.MatProp.Material.Name = ""
                Else
                    .Connection.Verstaerkung.MatProp.Material.Name = CStr(dd_MatBauteil3.SelectedItem)
                End If
                .Connection.Verstaerkung.MatProp.Material.IndexTabM1 = get_MaterialListIndex(CStr(dd_MatBauteil3.SelectedItem)).IndexTabM1
                .Connection.Verstaerkung.MatProp.Material.HWS = get_MaterialListIndex(CStr(dd_MatBauteil3.SelectedItem)).HWS
                ' The third part's strength class comes from Liste3FKL at the dropdown's selected
                ' position.
                .Connection.Verstaerkung.MatProp.FKL.Index = Liste3FKL(dd_FKLBauteil3.SelectedIndex).Index

                If dd_FKLBauteil3.SelectedIndex = -1 Then
                    .Connection.Verstaerkung.MatProp.FKL.Name = ""
                Else
                    .Connection.Verstaerkung.MatProp.FKL.Name = CStr(dd_FKLBauteil3.SelectedItem)
                End If

                .Connection.Verstaerkung.MatProp.Material.Index = get_MaterialListIndex(CStr(dd_MatBauteil3.SelectedItem)).Index
                .Connection.Verstaerkung.HolzSpalten.SpaltGefahr = get_MaterialListIndex(CStr(dd_MatBauteil3.SelectedItem)).Spaltgefahr
            End If
#End Region

            'BT3
            If IsNumeric(txt_t3.Text) = True Then
                ' Read whatever the layer option is; with opt17A the handler has emptied txt_t3,
                ' so the thickness becomes 0.
                .Connection.Verstaerkung.t = CType((Val(AllgemeineRoutinenClass.TextWithDecimalPoint(txt_t3.Text)) / 10.0), Single)
            Else
                .Connection.Verstaerkung.t = 0.0
            End If


            .Connection.Verstaerkung.VM_Schaft = True
            ' The third part always uses ALFA_XY_RAD, folded into 0..π/2 in the same way as the
            ' timbers.
            .Connection.Verstaerkung.KF_Winkel = .Connection.ALFA_XY_RAD

            If .Connection.Verstaerkung.KF_Winkel > (Math.PI / 2.0) Then
                .Connection.Verstaerkung.KF_Winkel = (Math.PI) - .Connection.Verstaerkung.KF_Winkel
            End If

            If .Connection.Verstaerkung.KF_Winkel < 0.0 Then
                .Connection.Verstaerkung.KF_Winkel = -.Connection.Verstaerkung.KF_Winkel
            End If


            'Tauschen von Holz1 und Holz2 fuer "SH" und "HSH"
            'akt 06.06.2004 Abfage HHH und taeuschen im Drucbar
            Dim _object As Mod_Statik_DIN1052_AnhangG.StatikParameterHolz
            ' Runs after all angles are set, because the angle rules above assume the unswapped
            ' positions. The captions are swapped with the parts, so grp22's caption stays with
            ' the part it describes.
            If .Connection.V_Typ = "SH" Or .Connection.V_Typ = "HSH" Or .Connection.V_Typ = "HHH" Then
                _object = .Connection.Holz1
                .Connection.Holz1 = .Connection.Holz2
                .Connection.Holz2 = _object
                .CaptionHolz1 = grp22.Text
                .CaptionHolz2 = grp21.Text
            Else
                .CaptionHolz1 = grp21.Text
                .CaptionHolz2 = grp22.Text
            End If

            'BT4 Stahl
            .CaptionStahl = grp23.Text

            'Stahlgüte
            If opt21.Checked = True Then
                ' Only two steel grades: opt22 is used whenever opt21 is not checked. Strength is
                ' the button's Tag divided by 10.
                .Connection.Stahl.Bezeichnung = opt21.Text
                .Connection.Stahl.f_yk = CType((Val(opt21.Tag) / 10.0), Single)

            Else
                .Connection.Stahl.Bezeichnung = opt22.Text
                .Connection.Stahl.f_yk = CType((Val(opt22.Tag) / 10.0), Single)
            End If

            'Stahldicke
            If IsNumeric(txt_tSt.Text) = True Then
                .Connection.Stahl.t = CType((Val(AllgemeineRoutinenClass.TextWithDecimalPoint(txt_tSt.Text)) / 10.0), Single)
            Else
                .Connection.Stahl.t = 0.0
            End If
            .Korrosionsgefahr = chk_21.Checked

            'VM_H1[rad] absolut.Kraftangriffswinkel
            'Klammer 30 muss von 1 zu 2 gerechnet werden 
            If .Connection.VM.Klammer30Gedreht Then 'Klammer 30 gedreht siehe Profil_10.4 (20)

                ' With rotated staples: ALFA 0 gives both angles π/6 (30°); ALFA below π/3, e.g.
                ' 40°, gives BETA_H2 150° and BETA_H1 150° − 40° = 110°; larger ALFA, e.g. 90°,
                ' gives both ALFA/2 = 45°.
                If .Connection.ALFA_RAD = 0 Then
                    .Connection.BETA_H2 = Math.PI / 6.0
                    .Connection.BETA_H1 = .Connection.BETA_H2
                ElseIf .Connection.ALFA_RAD < (Math.PI / 3.0) Then
                    .Connection.BETA_H2 = ((5.0 / 6.0) * Math.PI)
                    .Connection.BETA_H1 = .Connection.BETA_H2 - .Connection.ALFA_RAD
                Else
                    .Connection.BETA_H2 = .Connection.ALFA_RAD / 2.0
                    .Connection.BETA_H1 = .Connection.BETA_H2

                End If
            Else
                ' Without rotation the second angle is 0 and the first equals the angle between
                ' the timbers.
                .Connection.BETA_H2 = 0
                .Connection.BETA_H1 = .Connection.ALFA_RAD

            End If

        End With
    End Function

#End Region

#Region "RadioButton_Changed_Verwaltung"
#Region "optNKL_Changed"
    'Radiobutton(NKL_UEBERGABE) Checked übergabe 
    Private Sub optNKL_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Service-class buttons share this handler; the checked button's Name is written to
        ' txt_NKL, which get_EingabeParameter later passes to get_NKL.
        If TypeOf (sender) Is System.Windows.Forms.RadioButton Then


            Dim aktButton As RadioButton = CType(sender, RadioButton)


            ' Writes only when the button is checked and the text differs, so the text box changes
            ' only on a real switch; RadioButtonCheckedChanced still runs for both the checking
            ' and the unchecking event.
            If ((aktButton.Checked = True) And (Not CStr(txt_NKL.Text) = aktButton.Name)) Then
                txt_NKL.Text = aktButton.Name
            End If
            RadioButtonCheckedChanced(aktButton)
        End If


    End Sub
#End Region

#Region "optLED_Changed"
    'Radiobutton(LED_UEBERGABE) Checked übergabe 
    Private Sub optLED_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs)


        ' Same pattern as the service-class handler, feeding txt_LED for get_LED.
        If TypeOf (sender) Is System.Windows.Forms.RadioButton Then
            Dim aktButton As RadioButton = CType(sender, RadioButton)
            If ((aktButton.Checked = True) And (Not CStr(txt_LED.Text) = aktButton.Name)) Then
                txt_LED.Text = aktButton.Name
            End If
            RadioButtonCheckedChanced(aktButton)
        End If

    End Sub
#End Region

#End Region

#Region "Text-änderung abfragen"

    'Sub handelt rekursiv alle Controls auf dem Form ab.

    Private Sub DEFINE_LokalHandler(ByVal CurControl As Control)

        '------------------------------------

        If CurControl.Controls.Count <> 0 Then
            ' Depth first: children are handled before the control itself, so text boxes inside
            ' nested groups are reached too.
            Dim bControl As Control

            'Erstes untergeordnetes Control lesen      
            For Each bControl In CurControl.Controls
                DEFINE_LokalHandler(bControl)
            Next
        End If


        ' Only MyTextBox controls get handlers and are collected; all other controls are just
        ' passed through.
        If TypeOf (CurControl) Is MyControls.MyTextBox Then

            Dim aTxtBox As MyControls.MyTextBox = CType(CurControl, MyControls.MyTextBox)

            'Events anhaengen
            AddHandler aTxtBox.Enter, AddressOf Me.TBoxM03Enter
            ' AddHandler adds a further subscription each time, so this walk must run only once
            ' per control tree.
            AddHandler aTxtBox.TextChanged, AddressOf Me.TBoxM03TextChanged
            AddHandler aTxtBox.Leave, AddressOf Me.TBoxM03Leave

            'TextBox an Collection anhängen  
            ColOfMyControlInM03.Add(aTxtBox)


            '------------------------------------

        End If


    End Sub

#End Region

#Region "optSchnittigkeit_Checked"

    'optSchnittigkeit.CheckedChange SubMain initialisiert Schnittigkeit 
    'wird durch RB-Verwaltung aufgerufen 
    Private Sub optSchnittigkeit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


        If TypeOf (sender) Is System.Windows.Forms.RadioButton Then


            Dim aktButton As RadioButton = CType(sender, RadioButton)

            If aktButton.Checked = True Then

                ' The Name of the chosen button is kept in txt_Schnittigkeit.
                If Not CStr(txt_Schnittigkeit.Text) = aktButton.Name Then
                    txt_Schnittigkeit.Text = aktButton.Name
                End If
                Dim SchnittfugenAktiv As Boolean

                ' Without opt11A only one shear joint and no intermediate layer are allowed:
                ' opt12B and opt17A are forced before those options are disabled.
                If opt11A.Checked Then
                    SchnittfugenAktiv = True
                Else
                    SchnittfugenAktiv = False
                    opt12B.Checked = True
                    If opt17B.Checked = True Then
                        opt17A.Checked = True

                    End If

                End If


                opt12A.Enabled = SchnittfugenAktiv
                opt12B.Enabled = SchnittfugenAktiv
                If SchnittfugenAktiv = False And opt17B.Checked = True Then
                    opt17A.Checked = True
                End If
                ' Disabled only after opt17B has been unchecked, so an intermediate layer cannot
                ' stay selected while it is unavailable.
                opt17B.Enabled = SchnittfugenAktiv

                ' Setting depth first, then the parts, then a repaint of the system picture.
                SetztiefeSchalten()

                'Schalte VM.3 auf Doppeltes Zahnblech und Vorholen Inaktiv 
                BauteileSetzen()
                'Bild Invalidieren Sonst verschwindet das Verbindungsmittle
                PicSystemImage.Invalidate()
            End If
            RadioButtonCheckedChanced(aktButton)
        End If

    End Sub
#End Region

#Region "optScherfugen_Checked"

    'optScherfugen.CheckedChange An den Systemablauf anpassen 

    Private Sub optScherfugen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        If TypeOf (sender) Is System.Windows.Forms.RadioButton Then


            Dim aktButton As RadioButton = CType(sender, RadioButton)

            If aktButton.Checked = True Then

                If Not CStr(txt_Scherfugen.Text) = aktButton.Name Then
                    txt_Scherfugen.Text = aktButton.Name
                End If

                ' Two shear joints (opt12B) or predrilling (opt16B) clear and lock N_d, so
                ' get_EingabeParameter then reads N_d as 0.
                If opt12B.Checked Or opt16B.Checked Then
                    txt_N_d.Text = ""
                    txt_N_d.Enabled = False
                Else
                    txt_N_d.Enabled = True
                End If

                'Bild Invalidieren Sonst verschwindet das Verbindungsmittle
                PicSystemImage.Invalidate()
            End If
            RadioButtonCheckedChanced(aktButton)
        End If


    End Sub
#End Region

#Region "optSchichtfolge_Checked"
    Private Sub optSchichtfolge_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


        If TypeOf (sender) Is System.Windows.Forms.RadioButton Then


            Dim aktButton As RadioButton = CType(sender, RadioButton)

            If aktButton.Checked = True Then

                ' Layer order is kept in txt_Schichtfolge; setting depth and parts depend on it in
                ' the same way as on the shear count.
                If Not CStr(txt_Schichtfolge.Text) = aktButton.Name Then
                    txt_Schichtfolge.Text = aktButton.Name
                End If
                SetztiefeSchalten()
                'Schalte VM.3 auf Doppeltes Zahnblech und Vorholen Inaktiv 
                BauteileSetzen()
                'Bild Invalidieren Sonst verschwindet das Verbindungsmittle
                PicSystemImage.Invalidate()
            End If
            RadioButtonCheckedChanced(aktButton)
        End If

    End Sub

#End Region

#Region "Sub SetztiefeSchalten"
    Private Sub SetztiefeSchalten()
        ' With opt11A plus opt14, or opt11B plus opt15, the setting depth is fixed at "0.0" and
        ' locked; otherwise the box is reopened and check_Setztiefe runs on its current value.
        If (opt11A.Checked And opt14.Checked) Or (opt11B.Checked And opt15.Checked) Then

            txt_sVM.Text = "0.0"
            txt_sVM.Enabled = False
        Else
            txt_sVM.Enabled = True
            check_Setztiefe()
        End If
    End Sub
#End Region

#Region "chk_21.CheckedChange Verschwinden des Bildes sonst durch SubMain"

    Private Sub chk_21_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_21.CheckedChanged
        ' Mirrors the checkbox as "1" or "0" in txt_chk21.
        If chk_21.Checked Then
            txt_chk21.Text = CStr(1)
        Else
            txt_chk21.Text = CStr(0)
        End If

    End Sub

#End Region
#Region "optVorgebohrt_Checked"
    Private Sub optVorgebohrt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is System.Windows.Forms.RadioButton Then


            Dim aktButton As RadioButton = CType(sender, RadioButton)

            If aktButton.Checked = True Then

                If Not CStr(txt_Vorgebohrt.Text) = aktButton.Name Then
                    txt_Vorgebohrt.Text = aktButton.Name
                End If

                ' Same rule as in optScherfugen_CheckedChanged, repeated here because either of
                ' the two buttons can change the outcome.
                If opt12B.Checked Or opt16B.Checked Then
                    txt_N_d.Text = ""
                    txt_N_d.Enabled = False
                Else
                    txt_N_d.Enabled = True
                End If

            End If
            RadioButtonCheckedChanced(aktButton)
        End If
    End Sub

#End Region


#Region "optKlammerWinkel_Ch"
    Private Sub optKlammerWinkel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If TypeOf (sender) Is System.Windows.Forms.RadioButton Then


            Dim aktButton As RadioButton = CType(sender, RadioButton)

            If aktButton.Checked = True Then
                If Not CStr(txt_Klammer.Text) = aktButton.Name Then
                    txt_Klammer.Text = aktButton.Name
                End If
            End If
            ' Repaints on both the checking and the unchecking event.
            PicSystemImage.Invalidate()
            RadioButtonCheckedChanced(aktButton)
        End If
    End Sub
#End Region

#Region "Sub optZwischenschicht_CheckedChanged"
    Private Sub optZwischenschicht_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


        If TypeOf (sender) Is System.Windows.Forms.RadioButton Then


            Dim aktButton As RadioButton = CType(sender, RadioButton)

            If aktButton.Checked = True Then

                If Not CStr(txt_ZS.Text) = aktButton.Name Then
                    txt_ZS.Text = aktButton.Name
                End If

                ' No layer: the group is disabled, thickness and both lists are emptied, and the
                ' box no longer requires input.
                If opt17A.Checked Then
                    'Keine Zwischenschicht 
                    grp31.Enabled = False
                    txt_t3.Text = ""
                    dd_MatBauteil3.Items.Clear()
                    dd_FKLBauteil3.Items.Clear()


                    'Kein MinDef Handling 
                    txt_t3.MinDefInclude = True
                    txt_t3.MustInput = False
                ElseIf opt17B.Checked Then
                    'Miaterial und FKL Listen initialisieren 
                    ListeMaterialItialisieren(dd_MatBauteil3, "Modul03-3")
                    btn_P03.Text = lab_t32head.Text
                    grp31.Text = lab_t32head.Text
                    grp31.Enabled = True
                    ' The rigid/flexible choice (opt31A/opt31B) is shown only for an intermediate
                    ' layer, not for a reinforcement.
                    opt31A.Visible = True

                    opt31B.Visible = True

                    ' A minimum of 0 is left out of the input check; any other minimum is
                    ' included.
                    If txt_t3.MinDef = 0 Then txt_t3.MinDefInclude = False Else txt_t3.MinDefInclude = True
                    txt_t3.MustInput = True

                Else
                    ListeMaterialItialisieren(dd_MatBauteil3, "Modul03-4")
                    btn_P03.Text = lab_t33head.Text

                    grp31.Text = lab_t33head.Text
                    grp31.Enabled = True

                    opt31A.Visible = False
                    opt31B.Visible = False

                    If txt_t3.MinDef = 0 Then txt_t3.MinDefInclude = False Else txt_t3.MinDefInclude = True
                    txt_t3.MustInput = True
                End If


                ' Re-runs the text change logic, the error marker and the group check, because
                ' MustInput and the minimum settings of txt_t3 have just changed.
                TextBoxesChange(txt_t3)
                SET_ErrorProvider(txt_t3, txt_t3.ErrorNr)
                continueCheck(txt_t3.GrpIndex)

                PicSystemImage.Invalidate()

            End If
            RadioButtonCheckedChanced(aktButton)

        End If

    End Sub
#End Region

#Region "optStahlguete_CheckedChang"
    Private Sub optStahlguete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is System.Windows.Forms.RadioButton Then
            Dim aktButton As RadioButton = CType(sender, RadioButton)

            ' Name of the chosen steel grade button goes to txt_Stahlguete.
            If (aktButton.Checked = True) And (Not CStr(txt_Stahlguete.Text) = aktButton.Name) Then
                txt_Stahlguete.Text = aktButton.Name
            End If
            RadioButtonCheckedChanced(aktButton)
        End If
    End Sub
#End Region

#Region "optStarreZwischenschicht_CheckedChanged"
    Private Sub optStarreZwischenschicht_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is System.Windows.Forms.RadioButton Then
            Dim aktButton As RadioButton = CType(sender, RadioButton)
            ' Rigid or flexible layer choice is kept in txt_starr; get_EingabeParameter reads
            ' opt31A directly.
            If (aktButton.Checked = True) And (Not CStr(txt_starr.Text) = aktButton.Name) Then
                txt_starr.Text = aktButton.Name
            End If
            RadioButtonCheckedChanced(aktButton)
        End If
    End Sub
#End Region

#Region "Sub optVMFormEinstellen_CheckedChange"

    Private Sub optVMFormEinstellen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TypeOf (sender) Is System.Windows.Forms.RadioButton Then

            Dim aktButton As RadioButton = CType(sender, RadioButton)

            ' Fastener geometry choice is kept in txt_VMGeo in the same way as the other options.
            If ((aktButton.Checked = True) And (Not CStr(txt_VMGeo.Text) = aktButton.Name)) Then
                txt_VMGeo.Text = aktButton.Name
            End If

            RadioButtonCheckedChanced(aktButton)
        End If
    End Sub
#End Region

#End Region

End Class
