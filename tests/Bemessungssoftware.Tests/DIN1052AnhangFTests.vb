Imports Bemessungssoftware

' The material layer every calculation module reads: k_mod, the characteristic values of the norm
' database and the service and load-duration classes the forms pass as option button names.
Public Class DIN1052AnhangFTests
    Inherits ProgrammUmgebung

    ' Tab. F.1 for softwood (group 0), service classes 1 to 3, load-duration classes ständig to sehr kurz.
    <Fact>
    Public Sub kModJeNutzungsklasseUndLasteinwirkungsdauer()
        Dim Erwartet(,) As Single = {{0.6, 0.7, 0.8, 0.9, 1.1}, {0.6, 0.7, 0.8, 0.9, 1.1}, {0.5, 0.55, 0.65, 0.7, 0.9}}
        For NKL As Integer = 1 To 3
            For LED As Integer = 1 To 5
                Assert.Equal(Erwartet(NKL - 1, LED - 1), get_kMod(0, NKL, LED))
            Next
        Next
        ' OSB is not allowed in service class 3.
        Assert.Equal(0.0F, get_kMod(11, 3, 3))
    End Sub

    ' Values in kN/cm²; OSB/3 takes the row of its thickness range (1.5 cm lies in 10 to 18 mm).
    <Theory>
    <InlineData(5, 0.0, 0, 2.4, 1.4, 2.1, 0.2, 1100.0, 350.0)>
    <InlineData(136, 1.5, 11, 1.64, 0.94, 1.54, 0.68, 493.0, 550.0)>
    Public Sub CharakteristischeWerteDerFestigkeitsklasse(FKL As Integer, t As Double, Gruppe As Integer, f_mk As Double, f_t0k As Double, f_c0k As Double, f_vk As Double, E_0mean As Double, ROH As Double)
        Dim Werte = get_charFestigkeiten(FKL, t)
        Assert.Equal(Gruppe, Werte.MatGrpIndex)
        Assert.Equal(f_mk, Werte.f_mk, 4)
        Assert.Equal(f_t0k, Werte.f_t0k, 4)
        Assert.Equal(f_c0k, Werte.f_c0k, 4)
        Assert.Equal(f_vk, Werte.f_vk, 4)
        Assert.Equal(E_0mean, Werte.E_0mean, 2)
        Assert.Equal(ROH, Werte.ROH, 2)
    End Sub

    <Fact>
    Public Sub NutzungsklasseUndLasteinwirkungsdauerAusDemFormular()
        Assert.Equal(2, get_NKL("opt_NKL2"))
        Assert.Equal(5, get_LED("opt_LED5"))
        Assert.Equal(0, get_NKL("opt_NKL4"))
        Assert.Equal(0, get_LED("txt_LED"))
    End Sub

End Class
