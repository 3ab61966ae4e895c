''' <summary>
''' Tests how TabCell.TabCell validates input: MyErrNr is 0 for valid input, 1 for a non-number, 2
''' outside the limits and 3 for missing required input. Setting some properties re-checks the cell
''' without a call to Check_InputTextBox.
''' </summary>
Public Class TabCellTests
    ' A cell as frm_Modul_St01 sets up its span cells: numeric, required, "0.00".
    Private Function Zelle(ByVal Text As String) As TabCell.TabCell
        Dim Cell As New TabCell.TabCell
        Cell.MyFormat = "0.00" : Cell.MyMustInput = True
        Cell.MyInputType = TabCell.TabCell.MyInpType.NumInp_AllCharakterNeg
        Cell.MyText = Text
        Cell.Check_InputTextBox()
        Return Cell
    End Function

    <Fact>
    Public Sub ZahlWirdGeprueft()
        Assert.Equal(0, Zelle("12.5").MyErrNr)
        Assert.Equal(1, Zelle("12a").MyErrNr)
    End Sub

    <Fact>
    Public Sub TextWirdNichtAlsZahlGeprueft()
        Dim Cell As TabCell.TabCell = Zelle("Schnee")
        ' Switching MyInputType to 1 re-checks at once and treats "Schnee" as plain text, which
        ' clears the number error.
        Cell.MyInputType = 1
        Assert.Equal(0, Cell.MyErrNr)
    End Sub

    <Fact>
    Public Sub GrenzenMitUndOhneRandwert()
        Dim Cell As TabCell.TabCell = Zelle("0")
        Assert.Equal(0, Cell.MyErrNr)
        Cell.MyText = "-0.01" : Cell.Check_InputTextBox()
        Assert.Equal(2, Cell.MyErrNr)
        ' Clearing MyMinDefInclude re-checks at once, so the lower limit 0 itself now fails.
        Cell.MyText = "0" : Cell.MyMinDefInclude = False
        Assert.Equal(2, Cell.MyErrNr)
        Cell.MyText = "999.99" : Cell.Check_InputTextBox()
        Assert.Equal(0, Cell.MyErrNr)
        ' These cells' upper limit is 999.99, so 1000 lies above it.
        Cell.MyText = "1000" : Cell.Check_InputTextBox()
        Assert.Equal(2, Cell.MyErrNr)
        Cell.MyText = "999.99" : Cell.MyMaxDefInclude = False
        Assert.Equal(2, Cell.MyErrNr)
    End Sub

    <Fact>
    Public Sub FehlendeEingabe()
        Assert.Equal(3, Zelle("").MyErrNr)
        Dim Cell As TabCell.TabCell = Zelle("")
        ' Turning MustInput off also re-checks, so the empty cell becomes valid.
        Cell.MyMustInput = False
        Assert.Equal(0, Cell.MyErrNr)
    End Sub
End Class
