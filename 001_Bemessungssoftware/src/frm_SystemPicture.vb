''' <summary>
''' Shows a picture box whose height follows the form's client area each time the form is resized.
''' </summary>
Public Class frm_SystemPicture

    Private Sub frm_SystemPicture_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frm_SystemPicture_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Ten pixels less than the client height, so a client height of 400 gives 390; this
        ' handler leaves the width unchanged.
        Me.PicSystemImage.Height = Me.ClientSize.Height - 10

    End Sub


    Private Sub PicSystemImage_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PicSystemImage.Paint

    End Sub
End Class
