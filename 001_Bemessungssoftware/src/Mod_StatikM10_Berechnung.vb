Imports System.Math

''' <summary>
''' Modul10: connection loaded perpendicular to the grain (Queranschluss, DIN 1052:2008, 11.1.5) and
''' its reinforcement with fully threaded screws (DIN 1052:2008, 11.4). Lengths are in cm, forces in
''' kN and strengths in kN/cm², as everywhere in the Statik modules.
''' </summary>
Module Mod_StatikM10_Berechnung

    Structure Statik_M10
        Dim Eingabe As Statik_M10_Eingabe
        Dim Querzug As Statik_M10_Querzug
        Dim Verstaerkung As Statik_M10_Verstaerkung
    End Structure

    Structure Statik_M10_Eingabe
        '-------Holzbalken----------
        Dim h As Single
        Dim b As Single
        '-------Anschluss: n Reihen, die oberste h_1 unter dem unbeanspruchten Rand, Abstand a_1----------
        Dim n As Integer
        Dim h_1 As Single
        Dim a_1 As Single
        Dim a_r As Single
        Dim d_VM As Single
        Dim t_VM As Single
        Dim l_g As Single
        Dim einseitig As Boolean
        Dim Kragarm As Boolean
        Dim NameAnschlussTyp As String
        ''' <summary>
        ''' Index in the connection list: 0 and 1 (nails, screws) give t_ef up to 12·d, all others
        ''' (dowels, bolts) up to 6·d.
        ''' </summary>
        Dim TypNrAnschluss As Integer
        Dim AnschlussID As Integer
        ''' <summary>
        ''' Design force perpendicular to the grain of the whole connection, both sides together.
        ''' </summary>
        Dim F_90d As Single
        '-------Material----------
        Dim MatIndex As Integer
        Dim MatGrpIndex As Integer
        Dim TabM1Grp As Integer
        Dim MatName As String
        Dim MatFKL As String
        Dim NKL As Integer
        Dim LED As Integer
        Dim NKL_Text As String
        Dim LED_Text As String
    End Structure

    Structure Statik_M10_Querzug
        Dim charWerte As StatikCharakteristischeWerte
        Dim k_mod As Single
        Dim g_M As Single
        Dim f__t90d As Single
        Dim a As Single             'Abstand der obersten Reihe vom beanspruchten Rand
        Dim alfa As Single
        Dim t_ef As Single
        Dim k_s As Single
        Dim k_r As Single
        Dim k_g As Single
        Dim R_90d As Single
        Dim F_t90d As Single        'von der Verstärkung aufzunehmende Querzugkraft
        Dim Erforderlich As Boolean 'F_90d > R_90d
    End Structure

    Structure Statik_M10_Verstaerkung
        Dim aVM As PrivateVM_Abstaende
        Dim nQuer As Integer        'Schrauben je Seite des Anschlusses über die Breite b
        Dim l_ef_u As Single        'Gewinde zwischen beanspruchtem Rand und Rissebene
        Dim l_ef_o As Single        'Gewinde oberhalb der Rissebene
        Dim l_ef As Single
    End Structure

    ''' <summary>
    ''' Checks the connection, then sizes the reinforcement for every screw of SrListe and marks its
    ''' tree node (image 0 suitable, 1 unsuitable). Afterwards M10.Verstaerkung holds the last screw.
    ''' </summary>
    Sub Nachweis_M10(ByRef M10 As Statik_M10)
        Dim i As Integer
        Dim ok As Boolean

        QuerzugM10(M10)
        For i = 0 To UBound(SrListe)
            ok = SchraubeM10(M10, i)
            With SrListe(i)
                If ok Then
                    .ToolTipText = .Anzahl & " x " & .VM_Typ & " " & (.d_1 * 10).ToString("0.0") & "x" & (.l_s * 10).ToString("0")
                    .VM_Node.ImageIndex = 0
                    .VM_Node.SelectedImageIndex = 0
                Else
                    .ToolTipText = ""
                    .VM_Node.ImageIndex = 1
                    .VM_Node.SelectedImageIndex = 1
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' R_90,d = k_g · k_s · k_r · (6,5 + 18·α²) · (t_ef · h)^0,8 · f_t,90,d (DIN 1052:2008, 11.1.5) and
    ''' the force a reinforcement has to take, F_t,90,d = (1 - 3·α² + 2·α³) · F_90,d (11.4).
    ''' </summary>
    Sub QuerzugM10(ByRef M10 As Statik_M10)
        Dim i As Integer
        Dim Summe As Single
        Dim nSeiten As Integer

        With M10.Querzug
            .charWerte = get_charFestigkeiten(M10.Eingabe.MatIndex, M10.Eingabe.b)
            .k_mod = get_kMod(M10.Eingabe.MatGrpIndex, M10.Eingabe.NKL, M10.Eingabe.LED)
            .g_M = 1.3
            .f__t90d = .k_mod * .charWerte.f_t90k / .g_M

            .a = M10.Eingabe.h - M10.Eingabe.h_1
            .alfa = .a / M10.Eingabe.h

            ' t_ef = min(b; t; 12·d) for nails and screws, min(b; t; 6·d) for dowels and bolts. A
            ' two-sided connection counts with both penetrations, up to the width b.
            nSeiten = If(M10.Eingabe.einseitig, 1, 2)
            .t_ef = Min(M10.Eingabe.b, nSeiten * Min(M10.Eingabe.t_VM, If(M10.Eingabe.TypNrAnschluss <= 1, 12, 6) * M10.Eingabe.d_VM))

            .k_s = Max(1, 0.7 + 1.4 * M10.Eingabe.a_r / M10.Eingabe.h)

            ' k_r = n / Σ (h_1 / h_i)², with row i at h_i = h_1 + (i - 1)·a_1 below the unloaded edge.
            For i = 1 To Max(1, M10.Eingabe.n)
                Summe = Summe + (M10.Eingabe.h_1 / (M10.Eingabe.h_1 + (i - 1) * M10.Eingabe.a_1)) ^ 2
            Next
            .k_r = Max(1, M10.Eingabe.n) / Summe

            ' Neighbouring connections at a clear distance l_g < 2·h: k_g = l_g / (4·h) + 0,5. No
            ' distance given means no neighbour.
            If M10.Eingabe.l_g > 0 Then
                .k_g = Min(1, M10.Eingabe.l_g / (4 * M10.Eingabe.h) + 0.5)
            Else
                .k_g = 1
            End If

            ' The formula takes t_ef and h in mm and f_t,90,d in N/mm² and gives N.
            .R_90d = .k_g * .k_s * .k_r * (6.5 + 18 * .alfa ^ 2) * (100 * .t_ef * M10.Eingabe.h) ^ 0.8 * 10 * .f__t90d / 1000
            .Erforderlich = M10.Eingabe.F_90d > .R_90d
            .F_t90d = (1 - 3 * .alfa ^ 2 + 2 * .alfa ^ 3) * M10.Eingabe.F_90d
        End With
    End Sub

    ''' <summary>
    ''' Sizes the reinforcement with screw i of SrListe: screws driven from the loaded edge through the
    ''' crack plane at the row farthest from it (distance a), one row across the width b on each side of
    ''' the connection, each side taking F_t90d / 2. Writes Anzahl, l_ef, f_1k, R_axk, R_axd and g_Max
    ''' of the screw; Anzahl is at least 2 so the sketch can always draw it.
    ''' </summary>
    Function SchraubeM10(ByRef M10 As Statik_M10, ByVal i As Integer) As Boolean
        Dim Con As StatikParameterVerbindungsmittelDimensionierung
        Dim nSeite As Integer = 1
        Dim d As Single = SrListe(i).d_1

        With M10.Verstaerkung
            ' Spacings in multiples of d, as the sketch draws them. An unknown type has none.
            .aVM = get_aVM_M10(SrListe(i).VM_Typ)
            If .aVM.a2 > 0 Then
                .nQuer = Max(0, Floor((M10.Eingabe.b - 2 * .aVM.a2c * d) / (.aVM.a2 * d)) + 1)
            Else
                .nQuer = 0
            End If

            ' The thread runs back from the tip over the length b of the screw.
            .l_ef_o = Max(0, Min(SrListe(i).l_s - M10.Querzug.a, SrListe(i).b))
            .l_ef_u = Max(0, Min(M10.Querzug.a, SrListe(i).b - .l_ef_o))
            .l_ef = Min(.l_ef_u, .l_ef_o)
            ' An anchorage shorter than 4·d does not count.
            If .l_ef < 4 * d Then .l_ef = 0

            SrListe(i).l_ef = .l_ef
            SrListe(i).R_axk = 0
            SrListe(i).R_axd = 0
            Con.VMSpitze.L_ef = .l_ef
            Con.VMKopf.L_ef = .l_ef
            Con.ALFA_VM_GRAD = 90
            get_R_ax(SrListe(i), Con, M10.Querzug.charWerte.ROH, M10.Querzug.k_mod, M10.Querzug.charWerte.ROH, M10.Querzug.k_mod)
            SrListe(i).g_Max = SrListe(i).g_M

            If SrListe(i).R_axd > 0 Then nSeite = Max(1, CInt(Ceiling(M10.Querzug.F_t90d / (2 * SrListe(i).R_axd))))
            SrListe(i).Anzahl = 2 * nSeite

            Return SrListe(i).l_s <= M10.Eingabe.h And SrListe(i).R_axd > 0 And nSeite <= .nQuer
        End With
    End Function

End Module
