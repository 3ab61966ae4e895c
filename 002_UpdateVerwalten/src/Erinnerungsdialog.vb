''' <summary>
''' Asks, after the update search or download was declined, in how many days the program shall ask again
''' (-1: never; read by startUpdate as TAGEN) and restarts the count from today.
''' </summary>
Public Class Erinnerungsdialog
    Private _LandesKennungInput As String
    Public DBCon As OleDb.OleDbConnection
    Public UpdateVerw As ProgrammUpdateVerwalten

    Public Property LandesKennungInput() As String
        Get
            Return _LandesKennungInput
        End Get
        Set(ByVal Value As String)
            _LandesKennungInput = Value
        End Set
    End Property

    Private Sub Erinnerungsdialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Box As New MyMsgBox.ClassMyMsgBox
        Dim Titel As String = ""
        Box.DBCon = DBCon
        Box.LandesKennungInput = LandesKennungInput
        lab_Tage.Text = Box.get_MsgText(Titel, Nothing, Nothing, 1024)
        Me.Text = Titel
        num_Tage.Value = Math.Max(-1, Math.Min(365, UpdateVerw.DifDaysComp))
    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        UpdateVerw.update_DifDaysCmpInXml(CInt(num_Tage.Value))
        UpdateVerw.update_DateUpdateSearchInXml()
        Me.Close()
    End Sub
End Class
