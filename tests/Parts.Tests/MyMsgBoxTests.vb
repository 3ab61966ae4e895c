''' <summary>
''' Tests how ClassMyMsgBox.get_MsgText builds text, title and buttons from the program database in
''' the input language, with a plain fallback for numbers that have no row.
''' </summary>
Public Class MyMsgBoxTests
    ' The box as MAIN sets it up: the program database and the input language.
    Private Function Box(ByVal Sprache As String) As MyMsgBox.ClassMyMsgBox
        Dim MBox As New MyMsgBox.ClassMyMsgBox
        MBox.DBCon = New OleDb.OleDbConnection("Data Source=" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "struc_db.pbdb") & ";Provider=Microsoft.Jet.OLEDB.4.0;")
        MBox.LandesKennungInput = Sprache
        Return MBox
    End Function

    <Fact>
    Public Sub MeldungInDerGewaehltenSpracheMitWert()
        Dim Titel As String = "", Buttons As MessageBoxButtons, Icon As MessageBoxIcon
        ' Message 1004 puts the passed value inside its quotes and asks with OK and Cancel.
        Dim Text As String = Box("GB").get_MsgText(Titel, Buttons, Icon, 1004, "Pos 1")
        Assert.Equal("Delete the position ""Pos 1""?", Text)
        Assert.Equal("Question", Titel)
        Assert.Equal(MessageBoxButtons.OKCancel, Buttons)
    End Sub

    <Fact>
    Public Sub NummerOhneZeileZeigtNummerUndWerte()
        Dim Titel As String = "", Buttons As MessageBoxButtons, Icon As MessageBoxIcon
        ' A number that has no row returns that number and the value, joined by a space, with an
        ' OK button.
        Assert.Equal("9999 Pos 1", Box("D").get_MsgText(Titel, Buttons, Icon, 9999, "Pos 1"))
        Assert.Equal(MessageBoxButtons.OK, Buttons)
        Assert.Equal("XXXX", Box("D").get_MsgText(Titel, Buttons, Icon, "XXXX"))
    End Sub
End Class
