''' <summary>
''' The program's message box. A message is given by its number (the first value of the call) and is
''' read from the table Tab_MsgBox of the program database DBCon: its text in the language column
''' LandesKennungInput ("D", "GB", "I", "F"), the title from the row named in TitelIndex, the buttons and
''' the icon. Further values of the call are put into the text in place of {0}, {1}, ...
''' </summary>
Public Class ClassMyMsgBox
    Private _DBCon As OleDb.OleDbConnection
    Private _LandesKennungInput As String

    Public Property DBCon() As OleDb.OleDbConnection
        Get
            Return _DBCon
        End Get
        Set(ByVal Value As OleDb.OleDbConnection)
            _DBCon = Value
        End Set
    End Property

    Public Property LandesKennungInput() As String
        Get
            Return _LandesKennungInput
        End Get
        Set(ByVal Value As String)
            _LandesKennungInput = Value
        End Set
    End Property

    ''' <summary>
    ''' Shows the message MsgParaList(0) with the values MsgParaList(1), ... and returns the button pressed.
    ''' </summary>
    Public Function DiaResult(ByVal ParamArray MsgParaList() As Object) As DialogResult
        Dim Titel As String = ""
        Dim Buttons As MessageBoxButtons
        Dim Icon As MessageBoxIcon
        Dim MsgText As String = get_MsgText(Titel, Buttons, Icon, MsgParaList)

        Return MessageBox.Show(MsgText, Titel, Buttons, Icon)
    End Function

    Public Function get_DiaResult(ByVal ParamArray MsgParaList() As Object) As DialogResult
        Return DiaResult(MsgParaList)
    End Function

    ''' <summary>
    ''' Returns the text of the message MsgParaList(0) with the values put in, and its title, buttons and
    ''' icon. A number the table lacks (or the placeholder "XXXX") gives the number and the values as the
    ''' text, no title and an OK button.
    ''' </summary>
    Public Function get_MsgText(ByRef Titel As String, ByRef Buttons As MessageBoxButtons, ByRef Icon As MessageBoxIcon, ByVal ParamArray MsgParaList() As Object) As String
        Dim Werte(MsgParaList.Length - 2) As Object
        Array.Copy(MsgParaList, 1, Werte, 0, Werte.Length)

        Dim CurTable As DataTable = Nothing
        If IsNumeric(MsgParaList(0)) Then
            Dim SelStr As String = "SELECT M.Buttons, M.Icon, M." & LandesKennungInput & " AS MsgText, T." & LandesKennungInput & " AS Titel FROM Tab_MsgBox AS M LEFT JOIN Tab_MsgBox AS T ON M.TitelIndex = T.MsgIndex WHERE M.MsgIndex=?;"
            Dim CurCmd As New OleDb.OleDbCommand(SelStr, DBCon)
            CurCmd.Parameters.AddWithValue("@MsgIndex", CInt(MsgParaList(0)))
            Dim CurOleAdap As New OleDb.OleDbDataAdapter()
            Dim CurDataSet As New DataSet()
            CurOleAdap.SelectCommand = CurCmd
            DBCon.Open()
            CurOleAdap.Fill(CurDataSet, "CurTable")
            DBCon.Close()
            CurTable = CurDataSet.Tables("CurTable")
        End If

        If CurTable Is Nothing OrElse CurTable.Rows.Count = 0 Then
            Titel = ""
            Buttons = MessageBoxButtons.OK
            Icon = MessageBoxIcon.None
            Return String.Join(" ", MsgParaList)
        End If

        Dim CurRow As DataRow = CurTable.Rows(0)
        If Not IsDBNull(CurRow("Titel")) Then Titel = CStr(CurRow("Titel"))
        Buttons = CType(CurRow("Buttons"), MessageBoxButtons)
        Icon = CType(CurRow("Icon"), MessageBoxIcon)
        Return String.Format(CStr(CurRow("MsgText")), Werte)
    End Function
End Class
