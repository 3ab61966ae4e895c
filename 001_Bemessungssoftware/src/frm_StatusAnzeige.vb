''' <summary>
''' Refresh repaints synchronously, so changed status label text is drawn at once instead of waiting
''' for a later paint message.
''' </summary>
Public Class frm_StatusAnzeige

    Private Sub lab_SubStatus_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lab_SubStatus.TextChanged
        Me.Refresh()
    End Sub

    Private Sub lab_MainStatus_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lab_MainStatus.TextChanged
        Me.Refresh()
    End Sub

End Class
