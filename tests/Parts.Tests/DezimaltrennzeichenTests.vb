Imports System.Globalization
Imports System.Threading
Imports AllgemeineRoutinen

' The forms accept a number typed with a comma or a point; KommaInPunkt turns it into what Val() reads.
Public Class DezimaltrennzeichenTests

    <Fact>
    Public Sub KommaInPunktGibtWasValLiest()
        Dim alt = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Try
            Assert.Equal(3.5, Val(AllgemeineRoutinenClass.KommaInPunkt("3,5")))
            Assert.Equal(3.5, Val(AllgemeineRoutinenClass.KommaInPunkt("3.5")))
        Finally
            Thread.CurrentThread.CurrentCulture = alt
        End Try
    End Sub
End Class
