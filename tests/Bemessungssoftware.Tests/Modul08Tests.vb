Imports Bemessungssoftware

' Modul08: the notched beam end (DIN 1052:2008, 11.2) and its reinforcement with fully threaded screws.
' C24 12/40 (f_v,k = 2,0 N/mm², rho_k = 350), notch to h_e = 30 cm, support force c = 10 cm from the notch,
' NKL 1, LED mittel (k_mod = 0,8), V_d = 25 kN: alpha = 0,75,
' k_v = 5 / (sqrt(400) · (sqrt(0,75 · 0,25) + 0,8 · 10/40 · sqrt(1/0,75 - 0,75²))) = 0,411,
' f_v,d = 0,8 · 2,0 / 1,3 = 1,231 N/mm², R_d = k_v · 1,231 · 120 · 300 / 1,5 = 12,13 kN < 25 kN,
' F_t,90,d = 1,3 · 25 · (3 · 0,25² - 2 · 0,25³) = 5,08 kN.
Public Class Modul08Tests
    Inherits ProgrammUmgebung

    ' The 200 mm screw is centred on the notch depth: l_ef = 10 cm on each side of the crack,
    ' R_ax,k = 0,98 · 0,8 · 10 = 7,84 kN, R_ax,d = 0,8 / 1,3 · 7,84 = 4,82 kN, two of them carry 5,08 kN
    ' (four fit across b = 12 cm at a_2,c = 3d, a_2 = 2,5d). The 500 mm screw is longer than h.
    <Fact>
    Public Sub AusklinkungMitSchraubenVerstaerkung()
        SrListe = {StatikM10Tests.Schraube(20), StatikM10Tests.Schraube(50)}
        Dim AK As Statik_Ausklinkung
        With AK.Eingabe
            .b = 12 : .h = 40 : .h_e = 30 : .c = 10 : .eps = 90
            .MatIndex = 5 : .MatGrpIndex = 0 : .NKL = 1 : .LED = 3 : .V_d = 25
        End With
        Nachweis_Ausklinkung(AK)
        Assert.Equal(12.13, AK.NW_Querschnitt.R_d, 2)
        Assert.Equal(5.078, AK.SchraubenVerstaerkung.F_t90d, 3)
        Assert.Equal(10.0, SrListe(0).l_ef, 4)
        Assert.Equal(4.82, SrListe(0).R_axd, 2)
        Assert.Equal(2, SrListe(0).Anzahl)
        Assert.Equal(0, SrListe(0).VM_Node.ImageIndex)
        Assert.Equal(1, SrListe(1).VM_Node.ImageIndex)
    End Sub

    ' The form (with its rows, shown as a window of its own) refuses a residual depth below 0,3 · h: the
    ' screw panel stays closed.
    <Fact>
    Public Sub ZuTiefeAusklinkungWirdAbgewiesen()
        Dim Form = ModulOeffnen(Of frm_Modul08)("Modul08")
        set_MyTextBoxeOnDefault()
        Assert.True(Form.btn_P04.Enabled)
        Form.txt_h_e.Text = "10"
        Assert.Equal(801, Form.txt_h_e.ErrorNr)
        Assert.False(Form.btn_P04.Enabled)
        Form.Close()
    End Sub

    ' The cross checks of two heights clear their own mark once it no longer holds: h_e = 10 is right again
    ' when h goes from 40 to 30, and h_e = 45 (802 under h = 40) is too low (801) under h = 200. Leaving a
    ' box (its text rewritten) keeps the mark while it holds. In Modul10, a1's own mark (empty) stays while
    ' the check h1 > 0,3 · h, which marks a1, comes and goes.
    <Fact>
    Public Sub QuerpruefungenRaeumenIhreFehler()
        Dim M08 = ModulOeffnen(Of frm_Modul08)("Modul08")
        set_MyTextBoxeOnDefault()
        M08.txt_h_e.Text = "10"
        Assert.Equal(801, M08.txt_h_e.ErrorNr)
        M08.txt_h.Text = "30"
        Assert.Equal(0, M08.txt_h_e.ErrorNr)
        Assert.True(M08.btn_P04.Enabled)
        M08.txt_h.Text = "40" : M08.txt_h_e.Text = "45"
        Assert.Equal(802, M08.txt_h_e.ErrorNr)
        M08.txt_h.Text = "200"
        Assert.Equal(801, M08.txt_h_e.ErrorNr)
        TextBoxesLeave(M08.txt_h_e) : TextBoxesLeave(M08.txt_c)
        Assert.Equal(801, M08.txt_h_e.ErrorNr)
        Assert.False(M08.btn_P04.Enabled)
        M08.Close()

        Dim M10 = ModulOeffnen(Of frm_Modul10)("Modul10")
        set_MyTextBoxeOnDefault()
        M10.txt_h1.Text = "6"
        TextBoxesLeave(M10.txt_a1)
        Assert.Equal(1004, M10.txt_a1.ErrorNr)
        M10.txt_a1.Text = ""
        M10.txt_h1.Text = "12"
        Assert.Equal(3, M10.txt_a1.ErrorNr)
        Assert.False(M10.btn_P04.Enabled)
        M10.Close()
    End Sub

End Class
