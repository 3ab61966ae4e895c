' Mirrors chk_31's state into txt_chk as "1" or "0" and toggles its font highlighting.
Partial Public Class frm_Modul01_GALDETRA
    Inherits System.Windows.Forms.Form

#Region "Checkboxen"
    Private Sub chk_31_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_31.CheckedChanged
        If chk_31.Checked Then
            txt_chk.Text = "1"
            set_FontSelectedControl(chk_31, True)
        Else
            txt_chk.Text = "0"
            set_FontSelectedControl(chk_31, False)
        End If

        ' Runs after either branch, so every toggle empties txt_Zusatz.
        txt_Zusatz.Text = ""
    End Sub

#End Region 'Checboxen

End Class
