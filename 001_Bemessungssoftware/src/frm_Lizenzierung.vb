''' <summary>
''' Collects a company name and two license fields, and unlocks two actions: mailing a license
''' request, and checking and saving an entered license. Both actions start from
''' get_MacAdressFromSystem, which supplies the request code sent by mail and the input for the
''' expected key. btn12 only accepts the license when the second field equals
''' get_KeySingleModul01SOLLAVO of this machine's code. A key-generating button appears only on one
''' specific machine.
''' </summary>
Public Class frm_Lizenzierung

    Private Sub txtFirm_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirm.TextChanged
        If Not (txtFirm.Text = "") Then
            btn11.Enabled = True
        Else
            btn11.Enabled = False
        End If
    End Sub

    Private Sub txt_Lic1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Lic1.TextChanged
        ' Len below 15 already covers an empty field, so both fields need at least 15 characters
        ' before btn12 is enabled.
        If (txt_Lic1.Text = "") Or (txt_Lic2.Text = "") Or (Len(txt_Lic1.Text) < 15) Or (Len(txt_Lic2.Text) < 15) Then
            btn12.Enabled = False
        Else
            btn12.Enabled = True
        End If
    End Sub

    Private Sub txt_Lic2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Lic2.TextChanged
        ' Same check as the txt_Lic1 handler, so editing either field re-evaluates both.
        If (txt_Lic1.Text = "") Or (txt_Lic2.Text = "") Or (Len(txt_Lic1.Text) < 15) Or (Len(txt_Lic2.Text) < 15) Then
            btn12.Enabled = False
        Else
            btn12.Enabled = True
        End If
    End Sub

    Private Sub btn11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn11.Click
        Dim LadCode As String = get_MacAdressFromSystem()
        Dim swText As String = "Lizenz-Anforderung für Firma " & txtFirm.Text & " mit Anforderungs-Code: " & LadCode

        Dim myString As String = "mailto:info@lizenzen.example?subject=Lizenz-Anforderung SOLLAVO-Bemessungs-Software Modul-1&body=" & swText
        ' Process.Start opens the mailto URI in the system's default mail handler.
        Process.Start(myString)

    End Sub

    Private Sub btn12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn12.Click
        Dim MAC As String = get_MacAdressFromSystem()
        Dim Key As String = get_KeySingleModul01SOLLAVO(MAC)

        ' Both failures show message 1009, so the user cannot tell which field was rejected.
        If get_SubFirmID(Trim(txt_Lic1.Text)) = 0 Then
            ShowMyMessage(1009)
            Exit Sub
        End If
        If Not (Trim(txt_Lic2.Text) = Key) Then
            ShowMyMessage(1009)
            Exit Sub
        End If

        LizenzFileSchreiben(Trim(txt_Lic1.Text), Trim(txt_Lic2.Text))
        ShowMyMessage(1010)
        ' Setting DialogResult closes the form when it is shown modally.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btn14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn14.Click
        ' Uses the same key function as btn12, but feeds it the first field's text instead of this
        ' machine's code.
        txt_Lic2.Text = get_KeySingleModul01SOLLAVO(Trim(txt_Lic1.Text))
    End Sub

    Private Sub frm_Lizenzierung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btn14.Visible = False
        Dim Mac As String = get_MacAdressFromSystem()
        If Mac = "001485DA3B2D" Then
            btn14.Visible = True
        Else
            btn14.Visible = False
        End If
    End Sub

    Private Sub btn13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn13.Click
        'Close Lizenzierung
    End Sub


End Class
