Public Class SmokeTests
    <Fact>
    Public Sub Smoke()
        Assert.True(True)
    End Sub
End Class
