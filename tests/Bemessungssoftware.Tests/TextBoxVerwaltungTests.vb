Imports Bemessungssoftware

Public Class TextBoxVerwaltungTests
    Inherits ProgrammUmgebung

    ' A number box as TextBoxInitialisieren sets it up from its controls-table row, typed into.
    Private Function Feld(ByVal Text As String) As MyControls.MyTextBox
        Dim TBox As New MyControls.MyTextBox
        TBox.InputTyp = EINGABE_ZAHL : TBox.Format = "0.00" : TBox.MustInput = True
        ' Limits are 0 included and 10 excluded, so "0" passes while "-0.01" and "10" give ErrorNr
        ' 2.
        TBox.MinDef = 0 : TBox.MinDefInclude = True : TBox.MaxDef = 10 : TBox.MaxDefInclude = False
        TBox.Text = Text
        ' TextBoxesChange only validates and sets ErrorNr, and the text stays as typed.
        TextBoxesChange(TBox)
        Return TBox
    End Function

    <Fact>
    Public Sub ZahlWirdBeimVerlassenFormatiert()
        Dim TBox As MyControls.MyTextBox = Feld("2.5")
        Assert.Equal(0, TBox.ErrorNr)
        Assert.Equal("2.5", TBox.Text)
        ' Format "0.00" is applied only on leaving, so "2.5" becomes "2.50".
        TextBoxesLeave(TBox)
        Assert.Equal("2.50", TBox.Text)
        ' Text that is not a number gives ErrorNr 1.
        Assert.Equal(1, Feld("12a").ErrorNr)
    End Sub

    <Fact>
    Public Sub GrenzenMitUndOhneRandwert()
        Assert.Equal(0, Feld("0").ErrorNr)
        Assert.Equal(2, Feld("-0.01").ErrorNr)
        Assert.Equal(2, Feld("10").ErrorNr)
        Dim TBox As MyControls.MyTextBox = Feld("0")
        TBox.MinDefInclude = False : TBox.MaxDefInclude = True
        ' After the include flags are swapped, TextBoxesChange runs again: 0 now fails, 10 passes
        ' and 10.5 is still above.
        TextBoxesChange(TBox)
        Assert.Equal(2, TBox.ErrorNr)
        TBox.Text = "10" : TextBoxesChange(TBox)
        Assert.Equal(0, TBox.ErrorNr)
        TBox.Text = "10.5" : TextBoxesChange(TBox)
        Assert.Equal(2, TBox.ErrorNr)
    End Sub

    <Fact>
    Public Sub FehlendeEingabeUndTextfeld()
        Dim TBox As MyControls.MyTextBox = Feld("")
        ' An empty required box gives ErrorNr 3. With MustInput off it is valid, and a text box
        ' skips the number checks.
        Assert.Equal(3, TBox.ErrorNr)
        TBox.MustInput = False : TextBoxesChange(TBox)
        Assert.Equal(0, TBox.ErrorNr)
        TBox.InputTyp = EINGABE_TEXT : TBox.Text = "Dach" : TextBoxesChange(TBox)
        Assert.Equal(0, TBox.ErrorNr)
    End Sub
End Class
