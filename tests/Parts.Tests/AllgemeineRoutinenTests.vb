Imports System.Globalization
Imports System.Threading
Imports AllgemeineRoutinen

Public Class AllgemeineRoutinenTests

    ' The forms accept a number typed with a comma or a point; KommaInPunkt and TextWithDecimalPoint turn it
    ' into what Val() reads.
    <Fact>
    Public Sub KommaInPunktGibtWasValLiest()
        Dim alt = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Try
            Assert.Equal(3.5, Val(AllgemeineRoutinenClass.KommaInPunkt("3,5")))
            Assert.Equal(3.5, Val(AllgemeineRoutinenClass.KommaInPunkt("3.5")))
            Assert.Equal(3.5, Val(AllgemeineRoutinenClass.TextWithDecimalPoint("3,5")))
        Finally
            Thread.CurrentThread.CurrentCulture = alt
        End Try
    End Sub

    ' The Modul03 output names the screw from parts of its catalogue tree path (type\head\d\length).
    <Fact>
    Public Sub TeilKetteZaehltAbEinsUndGibtHinterDemEndeLeer()
        Dim Pfad = "DoTec\Senkkopf\d=8mm\L=240mm"
        Assert.Equal("DoTec", AllgemeineRoutinenClass.get_xTeilKette(Pfad, "\"c, 1))
        Assert.Equal("L=240mm", AllgemeineRoutinenClass.get_xTeilKette(Pfad, "\"c, 4))
        Assert.Equal("", AllgemeineRoutinenClass.get_xTeilKette(Pfad, "\"c, 5))
    End Sub
End Class
