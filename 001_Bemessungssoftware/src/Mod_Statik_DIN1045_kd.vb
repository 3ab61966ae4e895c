'Hinweis: Die Literaturangaben verweisen auf DIN1045 von 2001-07
Module Mod_Statik_DIN1045_kd
    'Spalte 1 zusammengefasst: k_s 
    'Spalte 2: Rechteckquerschnitt - Mindestbewehrung idR.
    'Spalte 3: Plattenbalken & Platte  - Start [k_s = f(k_d) für k_d > 0.9]
    'Spalte 4: Plattenbalken & Platte - Ende 
    Private k_s() As Single = New Single() {3.09, 3.06, 3.02, 2.98, 2.94, 2.9, 2.86, 2.82, 2.78, 2.74, 2.7, 2.66, 2.62, 2.58, 2.54, 2.5, 2.48, 2.46, 2.44, 2.42, 2.4, 2.38, 2.36, 2.34, 2.32}
    ''' <summary>
    ''' Filled only by DIN1045_kd_definieren; only "C20/25" assigns it, and any other class leaves
    ''' the array as it was.
    ''' </summary>
    Private k_d() As Single
    ''' <summary>
    ''' Ascending and paired index by index with k_s, so both arrays must keep the same length.
    ''' </summary>
    Private k_d_C20() As Single = New Single() {1.54, 1.56, 1.58, 1.6, 1.63, 1.66, 1.7, 1.74, 1.78, 1.83, 1.9, 1.97, 2.06, 2.16, 2.3, 2.48, 2.6, 2.73, 2.9, 3.1, 3.4, 3.82, 4.54, 6.12, 11.1}

    Public Sub DIN1045_kd_definieren(ByRef FKL_Concrete As String)
        'Calculates values d dependent from Concretestrenghtspecifications
        Select Case FKL_Concrete
            Case "C20/25" : k_d = k_d_C20
        End Select
    End Sub

    Structure StatikParameter1045_kd
        Dim M_Ed As Single
        Dim N_Ed As Single
        Dim z_s1 As Single
        Dim b As Single
        Dim h As Single
        Dim d As Single
        Dim M_Eds As Single
        Dim k_d As Single
        Dim k_s As Single
        Dim A_s1 As Single
        Dim FKL As String
    End Structure

    ''' <summary>
    ''' Needs M_Ed, N_Ed, b, h, d and FKL; writes z_s1, M_Eds, k_d, k_s and A_s1 back into Daten.
    ''' </summary>
    Public Sub DIN1045_kd_Biegebemessung(ByRef Daten As StatikParameter1045_kd)
        'Festigkeitsklasse des Beton festlegen & daraus folgend Arrays für k_d definieren
        Call DIN1045_kd_definieren(Daten.FKL)
        'Hebelarm z_s1 nach Seite 73: pkt. 17.6
        Daten.z_s1 = (Daten.h) / 2 - (Daten.h - Daten.d)
        'Ersatzmoment M_Eds unter Berücksichtigung der NormalKraft nach Seite 72: pkt 17.2
        Daten.M_Eds = Daten.M_Ed - Daten.N_Ed * Daten.z_s1
        'berechnen von k_d nach Seite 74: pkt. 17.10.1
        Daten.k_d = Daten.d / Math.Sqrt(Daten.M_Eds / Daten.b)
        'Definieren von k_s nach Seite 74: pkt. 17.10.1
        Dim i As Integer
        ' Above the last k_d entry the last k_s applies.
        Daten.k_s = k_s(UBound(k_s))
        For i = 0 To UBound(k_s)
            ' A k_d at or below the first entry takes the first k_s without interpolation.
            If i = 0 And (Daten.k_d <= k_d(i)) Then
                Daten.k_s = k_s(i)
                Exit For
            ElseIf Daten.k_d <= k_d(i) Then
                ' Linear interpolation between neighbours, e.g. k_d = 1.55 gives 3.09 -
                ' 0.03/0.02*0.01 = 3.075.
                Daten.k_s = k_s(i - 1) - (k_s(i - 1) - k_s(i)) / (k_d(i) - k_d(i - 1)) * (Daten.k_d - k_d(i - 1))
                Exit For
            End If
        Next i
        ' k_s is preset to the last table entry and refined inside the loop; above the last k_d
        ' entry it keeps that last value.
        If Daten.k_s = 0 Then : Daten.A_s1 = 0
        Else
            'Berechnung der erforderlichen Zugbewehrung A_s1 nach Literatur Seite 73: pkt. 17.7
            Daten.A_s1 = Math.Max(0, Daten.k_s * Daten.M_Eds / (100 * Daten.d) + Daten.N_Ed / 43.5)
        End If
    End Sub

End Module
