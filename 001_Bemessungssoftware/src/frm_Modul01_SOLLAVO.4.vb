' Derives the wind velocity pressure from the entered height, the chosen wind zone and the site,
' then writes it with two decimals and a point separator into the result field.
Partial Public Class frm_Modul01_SOLLAVO
    Inherits System.Windows.Forms.Form

    Private Sub Staudruck_Schreiben()
        Dim Gelaendekategorie As Integer
        Dim H As Double = Val(txt_optHoehe.Text)

        ' Height bands: up to 8 gives 1, up to 18 gives 2, above gives 3; e.g. 12 yields 2, and
        ' unreadable text yields 0, hence 1.
        If H <= 8 Then
            Gelaendekategorie = 1
        ElseIf H <= 18 Then
            Gelaendekategorie = 2
        Else
            Gelaendekategorie = 3
        End If
        Dim Windzone As Integer = CInt(Val(Mod_RadioButtonsVerwalten.get_SelectedRadioButton(grp24).Tag))
        ' The site list index is zero-based, hence +1.
        txt_qWind.Text = AllgemeineRoutinen.AllgemeineRoutinenClass.KommaInPunkt( _
             Mod_Statik_DIN1055_T4.get_Geschwindigkeitsdruck(Windzone, dd_Standort.SelectedIndex + 1, Gelaendekategorie).ToString("0.00"))
    End Sub

End Class
