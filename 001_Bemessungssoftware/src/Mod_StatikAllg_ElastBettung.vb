''' <summary>
''' Computes bending moments, bedding pressure and strain for a beam resting on an elastic
''' insulation layer under equally spaced point loads Fs1 and Fs2, both reading and writing a single
''' StatikParameterBalkenBettung passed ByRef. Both routines derive a bedding stiffness K_ges from
''' one or two layers and a characteristic length tmp_lambda from E_GL, the second moment of area of
''' the b_GL by h_GL section and K_ges. Endlich_elastisch_gebetteter_Balken places the loads on a
''' finite beam, adds end-correction terms and scans positions every 0.05 for the extremes.
''' UnEndlich_elastisch_gebetteter_Balken superposes influence series for an infinite beam instead.
''' </summary>
Module Mod_StatikAllg_ElastBettung

#Region "Strukturen"
  ''' <summary>
  ''' One insulation layer; both routines multiply E_Modul by 10 and divide d by 100 before using
  ''' them.
  ''' </summary>
  Structure StatikDaemstoffParameter
    Dim E_Modul As Single
    Dim d As Single
  End Structure
  ''' <summary>
  ''' Inputs are the layers, E_GL, b_GL, h_GL, the load spacing eSr and ZweiLagig. The finite
  ''' routine writes maxM, minM, SigmaD and maxEps. The infinite routine writes max_y, maxM, maxQ,
  ''' SigmaD and minM.
  ''' </summary>
  Structure StatikParameterBalkenBettung
    Dim Daemmstoff1 As StatikDaemstoffParameter
    Dim Daemmstoff2 As StatikDaemstoffParameter
    Dim E_GL As Single
    Dim eSr As Single

    Dim b_GL As Single
    Dim h_GL As Single

    Dim maxM As Single
    Dim minM As Single

    Dim maxQ As Single

    Dim SigmaD As Single
    Dim maxEps As Single

    Dim max_y As Single

    Dim ZweiLagig As Boolean
  End Structure

#End Region

  Sub Endlich_elastisch_gebetteter_Balken(ByVal Fs1 As Double, ByVal Fs2 As Double, ByRef ParaBettung As StatikParameterBalkenBettung)
#Region "Dimensionierungen"
    Dim tmp_x As Single     'Abstand zum linken Balkenende in'm
    Dim tmp_Anzahl As Integer

    Dim tmp_Verfeinerung As Integer
    Dim tmp_N As Integer
    Dim tmp_max As Integer

    Dim tmp_betta As Single

    Dim tmp_B_D As Single
    Dim tmp_D_D As Single
    Dim tmp_C_D As Single
    Dim tmp_eqGO As Single
    Dim max_eqGO As Single
    Dim eqSr_Max_Stellen As Single

    Dim i As Short
    Dim j As Short

    Dim tmp_C(4) As Single
    Dim tmp_Theta(4) As Single
    Dim tmp_Theta_exp_cos(4) As Single
    Dim tmp_Theta_e_a_cos(4) As Single
    Dim tmp_Theta_exp_sin(4) As Single

    Dim tmp_Sum_exp_cos(1) As Single
    Dim tmp_Sum_e_a_cos(1) As Single

    Dim tmp_F() As Single
    Dim tmp_G() As Single
    Dim tmp_A() As Single
    Dim tmp_Q(,) As Single

    Dim tmp_exp_sin() As Single
    Dim tmp_exp_cos(,) As Single
    Dim tmp_e_a_cos(,) As Single

    Dim tmp_n_C As Single
    Dim DO_GO As Single
    Dim tmp_w19 As Single

    Dim int_schrittweite_x As Single
#End Region

    ' With eSr = 0 the routine returns before the outputs are reset, so they keep their previous
    ' values.
    If ParaBettung.eSr = 0 Then Exit Sub
    ParaBettung.maxM = 0
    ParaBettung.minM = 0
    ParaBettung.maxEps = 0
    ParaBettung.SigmaD = 0
    eqSr_Max_Stellen = 35

    ' Example: eSr = 70 gives tmp_N = 7, tmp_Verfeinerung = 2 and a step of 0.35. That makes tmp_x
    ' = 0.4 + 7*2*0.35 = 5.3 and tmp_Anzahl = 15 load positions.
    tmp_N = Math.Ceiling(460 / ParaBettung.eSr)
    tmp_Verfeinerung = Math.Ceiling(ParaBettung.eSr / eqSr_Max_Stellen)

    int_schrittweite_x = ParaBettung.eSr / 100 / tmp_Verfeinerung
    tmp_x = 0.4F + tmp_N * tmp_Verfeinerung * int_schrittweite_x
    tmp_Anzahl = tmp_N * tmp_Verfeinerung + 1 'Anzahl der für die Kraft benötigte Stellen

    ReDim tmp_F(tmp_Anzahl)
    ReDim tmp_Q(tmp_Anzahl, 1)
    ReDim tmp_G(tmp_Anzahl)
    ReDim tmp_A(Fix(tmp_x / 0.05F + 1))
    ReDim tmp_exp_sin(tmp_Anzahl)
    ReDim tmp_exp_cos(tmp_Anzahl, 1)
    ReDim tmp_e_a_cos(tmp_Anzahl, 1)

    ' Every inner position carries Fs1. G(i) puts position 1 at 0.2 and position tmp_Anzahl at
    ' tmp_x - 0.2, so the loads leave 0.2 free at each end.
    For i = 2 To tmp_Anzahl - 1
      tmp_F(i) = Fs1
      tmp_G(i) = 0.2F + (i - 1) * int_schrittweite_x
    Next

    ' The step equals tmp_Verfeinerung, so positions 1, 1+V, ... up to tmp_Anzahl carry Fs1 + Fs2
    ' at the full spacing eSr/100. For eSr = 70 these are positions 1, 3, ..., 15; the positions
    ' in between keep Fs1 only.
    For i = 1 To tmp_Anzahl Step ((tmp_Anzahl - 1) / tmp_N)
      tmp_F(i) = Fs1 + Fs2
      tmp_G(i) = 0.2F + (i - 1) * int_schrittweite_x
    Next

    tmp_G(0) = 0

    '###################################################################

    'Daten des Dämmstoffs
    Dim E_D As Single
    Dim h_D As Single

    Dim K_ges As Single
    Dim I_GL As Single

    'Beiwert
    Dim tmp_lambda As Single

    'Flächenmoment 2.Grades der Spanplatte
    I_GL = ParaBettung.b_GL * ParaBettung.h_GL ^ 3 / 12

    ' For two layers E_D is the thickness-weighted mean of both moduli and K_ges = E_D/h_D. For
    ' one layer K_ges widens b_GL by d/2 relative to E_Modul/d.
    If ParaBettung.ZweiLagig = True Then
      'Widerstand OK Lage
      E_D = (ParaBettung.Daemmstoff1.d / (ParaBettung.Daemmstoff1.d + ParaBettung.Daemmstoff2.d) * ParaBettung.Daemmstoff1.E_Modul + _
                  ParaBettung.Daemmstoff2.d / (ParaBettung.Daemmstoff1.d + ParaBettung.Daemmstoff2.d) * ParaBettung.Daemmstoff2.E_Modul) * 10 'Umrechnung in N/cm^2 
      h_D = (ParaBettung.Daemmstoff1.d + ParaBettung.Daemmstoff2.d) / 100  'Umrechnung in m
      K_ges = E_D / h_D

    Else
      'Widerstand LK Lage
      E_D = ParaBettung.Daemmstoff1.E_Modul * 10 'Umrechnung in N/cm^2 
      h_D = ParaBettung.Daemmstoff1.d / 100  'Umrechnung in m
      K_ges = ParaBettung.Daemmstoff1.E_Modul * (ParaBettung.b_GL + ParaBettung.Daemmstoff1.d / 2) / (ParaBettung.Daemmstoff1.d * ParaBettung.b_GL)

    End If

    'Berechnung Lamnda nach Beiwert
    tmp_lambda = ((4 * ParaBettung.E_GL * I_GL) / (ParaBettung.b_GL * K_ges)) ^ 0.25 / 100

    ' Q(i,0) is the distance of each load from the left end divided by tmp_lambda, and Q(i,1) is
    ' its distance from the right end.
    For i = 1 To tmp_Anzahl
      tmp_Q(i, 0) = tmp_G(i) / tmp_lambda
    Next

    For i = 1 To tmp_Anzahl
      tmp_Q(i, 1) = tmp_x / tmp_lambda - tmp_Q(i, 0)
    Next

    tmp_Theta(1) = tmp_x / tmp_lambda + Math.PI / 4
    tmp_Theta(2) = tmp_x / tmp_lambda + Math.PI / 2
    tmp_Theta(3) = tmp_Theta(1)
    tmp_Theta(4) = tmp_Theta(2)

    ' Accumulates, for each end, the decayed (cos - sin) and cos influence of all loads. The sums
    ' start at zero because VB initialises local arrays.
    For i = 0 To 1
      For j = 1 To tmp_Anzahl
        tmp_exp_cos(j, i) = Math.Exp(-tmp_Q(j, i)) * (Math.Cos(tmp_Q(j, i)) - Math.Sin(tmp_Q(j, i)))
        tmp_e_a_cos(j, i) = Math.Exp(-tmp_Q(j, i)) * Math.Cos(tmp_Q(j, i))
        tmp_Sum_exp_cos(i) += tmp_exp_cos(j, i) * tmp_F(j)
        tmp_Sum_e_a_cos(i) += tmp_e_a_cos(j, i) * tmp_F(j)
      Next
    Next

    ' C(1) and C(2) come from the left-end sums and C(3) and C(4) from the right-end sums. They
    ' are the correction coefficients applied in the scan below.
    tmp_C(1) = tmp_Sum_e_a_cos(0) / 0.3224
    tmp_C(2) = tmp_Sum_exp_cos(0) / 0.2079
    tmp_C(3) = tmp_Sum_e_a_cos(1) / 0.3224
    tmp_C(4) = tmp_Sum_exp_cos(1) / 0.2079

    'Berechnung Lambda für Schrittweite 5cm
    j = 0

    ' Records sample positions from 0 to tmp_x every 0.05; tmp_max ends as the index of the last
    ' position written.
    For tmp_betta = 0 To tmp_x Step 0.05
      tmp_A(j) = tmp_betta
      j += 1

    Next
    tmp_max = j - 1

    ' For each sample position, the four Theta values measure the distance to each end plus a π/4
    ' or π/2 offset. B_D, C_D and D_D first collect the end corrections weighted by C(1..4).
    For i = 0 To tmp_max
      tmp_Theta(1) = tmp_A(i) / tmp_lambda + Math.PI / 4
      tmp_Theta(2) = tmp_A(i) / tmp_lambda + Math.PI / 2
      tmp_Theta(3) = (tmp_x - tmp_A(i)) / tmp_lambda + Math.PI / 4
      tmp_Theta(4) = (tmp_x - tmp_A(i)) / tmp_lambda + Math.PI / 2

      tmp_B_D = 0
      tmp_C_D = 0
      tmp_D_D = 0

      For j = 1 To 4
        tmp_Theta_exp_sin(j) = Math.Exp(-tmp_Theta(j)) * (Math.Cos(tmp_Theta(j)) + Math.Sin(tmp_Theta(j)))
        tmp_Theta_exp_cos(j) = Math.Exp(-tmp_Theta(j)) * (Math.Cos(tmp_Theta(j)) - Math.Sin(tmp_Theta(j)))
        tmp_Theta_e_a_cos(j) = Math.Exp(-tmp_Theta(j)) * (Math.Cos(tmp_Theta(j)))
        If j < 3 Then 'da x=Theta 1 und 2 negativ sein müssen, damit die Funktion richtig ist
          tmp_Theta_e_a_cos(j) = -tmp_Theta_e_a_cos(j)
        End If

        tmp_B_D += tmp_Theta_exp_sin(j) * tmp_C(j)
        tmp_C_D += tmp_Theta_exp_cos(j) * tmp_C(j)
        tmp_D_D += tmp_Theta_e_a_cos(j) * tmp_C(j)
      Next

      ' Adds the direct load terms using the absolute distance |G - a|/tmp_lambda. The cos term
      ' flips sign for loads left of the sample point, so it changes sign across each load.
      For j = 1 To tmp_Anzahl
        If tmp_G(j) < tmp_A(i) Then
          tmp_Q(j, 0) = (tmp_A(i) - tmp_G(j)) / tmp_lambda
        Else
          tmp_Q(j, 0) = (tmp_G(j) - tmp_A(i)) / tmp_lambda
        End If

        tmp_exp_sin(j) = Math.Exp(-tmp_Q(j, 0)) * (Math.Cos(tmp_Q(j, 0)) + Math.Sin(tmp_Q(j, 0)))
        tmp_exp_cos(j, 0) = Math.Exp(-tmp_Q(j, 0)) * (Math.Cos(tmp_Q(j, 0)) - Math.Sin(tmp_Q(j, 0)))
        tmp_e_a_cos(j, 0) = Math.Exp(-tmp_Q(j, 0)) * Math.Cos(tmp_Q(j, 0))
        If tmp_G(j) < tmp_A(i) Then
          tmp_e_a_cos(j, 0) = -tmp_e_a_cos(j, 0)
        End If

        tmp_B_D += tmp_exp_sin(j) * tmp_F(j)
        tmp_C_D += tmp_exp_cos(j, 0) * tmp_F(j)
        tmp_D_D += tmp_e_a_cos(j, 0) * tmp_F(j)
      Next

      ' Converts the sums into bedding pressure (B_D/2λ) and bending moment (C_D·λ/4) at this
      ' point.
      tmp_eqGO = tmp_B_D / (2 * tmp_lambda)
      DO_GO = 0.5 * (tmp_D_D)
      tmp_n_C = tmp_C_D * tmp_lambda / 4 'Momentenformel Biegung

      ' Both extremes start at 0, so minM stays 0 when no moment is negative and maxM stays 0 when
      ' none is positive. max_eqGO likewise keeps only positive pressures.
      If tmp_n_C > ParaBettung.maxM Then ParaBettung.maxM = tmp_n_C
      If tmp_n_C < ParaBettung.minM Then ParaBettung.minM = tmp_n_C
      If tmp_eqGO > max_eqGO Then max_eqGO = tmp_eqGO
    Next

    ParaBettung.maxM = ParaBettung.maxM * 100

    ParaBettung.minM = ParaBettung.minM * 100

    ' SigmaD scales the peak pressure by the width b_GL/100 and by 10000.
    ParaBettung.SigmaD = max_eqGO / (ParaBettung.b_GL / 100) / 10000

    ' E_D/10 returns to the layer's E_Modul, so maxEps is SigmaD/E in percent.
    ParaBettung.maxEps = ParaBettung.SigmaD / (E_D / 10) * 100
    tmp_w19 = ParaBettung.maxEps / 100 * h_D

  End Sub
  ''' <summary>
  ''' Treats the beam as infinite. Fs1 is repeated at a fixed spacing of 35 and Fs2 at spacing eSr,
  ''' and each group's peak effects are obtained from truncated influence series.
  ''' </summary>
  Sub UnEndlich_elastisch_gebetteter_Balken(ByVal Fs1 As Double, ByVal Fs2 As Double, ByRef ParaBettung As StatikParameterBalkenBettung)
    Dim eqSr_Max_Stellen As Single = 35

    'Daten des Dämmstoffs
    Dim E_D As Single
    Dim h_D As Single

    Dim K_ges As Single
    Dim I_GL As Single

    'Beiwert
    Dim tmp_lambda As Single

    Dim tmp_n As Integer

    Dim sr_x As Single

    Dim tmp_Sum_eqGO As Single
    Dim tmp_Sum_B_D As Single
    Dim tmp_Sum_C_D As Single

    'Flächenmoment 2.Grades der Spanplatte
    I_GL = ParaBettung.b_GL * ParaBettung.h_GL ^ 3 / 12

    If ParaBettung.ZweiLagig = True Then
      'Widerstand OK Lage
      E_D = (ParaBettung.Daemmstoff1.d / (ParaBettung.Daemmstoff1.d + ParaBettung.Daemmstoff2.d) * ParaBettung.Daemmstoff1.E_Modul + _
                  ParaBettung.Daemmstoff2.d / (ParaBettung.Daemmstoff1.d + ParaBettung.Daemmstoff2.d) * ParaBettung.Daemmstoff2.E_Modul) * 10 'Umrechnung in N/cm^2 
      h_D = (ParaBettung.Daemmstoff1.d + ParaBettung.Daemmstoff2.d) / 100  'Umrechnung in m
      ' K_ges in the units of the single layer: E_Modul / d.
      K_ges = E_D / 10 / (h_D * 100)
    Else
      'Widerstand LK Lage
      E_D = ParaBettung.Daemmstoff1.E_Modul * 10 'Umrechnung in N/cm^2 
      h_D = ParaBettung.Daemmstoff1.d / 100  'Umrechnung in m
      K_ges = ParaBettung.Daemmstoff1.E_Modul * (ParaBettung.b_GL + ParaBettung.Daemmstoff1.d / 2) / (ParaBettung.Daemmstoff1.d * ParaBettung.b_GL)

    End If

    'Berechnung Lamnda nach Beiwert
    tmp_lambda = (4 * ParaBettung.E_GL * I_GL / (ParaBettung.b_GL * K_ges)) ^ 0.25

    ' Each sum starts at 1, the load directly at the evaluated point. Each series step then adds
    ' neighbours on both sides, hence the factor 2.
    tmp_n = 1
    tmp_Sum_eqGO = 1
    tmp_Sum_B_D = 1
    tmp_Sum_C_D = 1

    'Berechnung um der Kerne auf  1 zuzubekommen, damit die Reihen addiert werden können
    tmp_n = 1

    'Berechnung Theta
    Do
      ' A series stops at its first non-positive term. With tmp_lambda = 100 the (cos + sin)
      ' series adds n = 1..6, where 7*0.35 exceeds 3π/4. The (cos - sin) series adds n = 1..2,
      ' past π/4, and the cos series adds n = 1..4, past π/2.
      sr_x = tmp_n * eqSr_Max_Stellen / tmp_lambda

      If Not (Math.E ^ (-sr_x) * (Math.Cos(sr_x) + Math.Sin(sr_x)) > 0) Then Exit Do

      tmp_Sum_eqGO += (2 * Math.E ^ (-sr_x) * (Math.Cos(sr_x) + Math.Sin(sr_x)))

      tmp_n += 1
    Loop

    tmp_n = 1

    Do
      sr_x = tmp_n * eqSr_Max_Stellen / tmp_lambda

      If Not (Math.E ^ (-sr_x) * (Math.Cos(sr_x) - Math.Sin(sr_x)) > 0) Then Exit Do

      tmp_Sum_B_D += (2 * Math.E ^ (-sr_x) * (Math.Cos(sr_x) - Math.Sin(sr_x)))

      tmp_n += 1
    Loop

    tmp_n = 1

    Do
      sr_x = tmp_n * eqSr_Max_Stellen / tmp_lambda

      If Not (Math.E ^ (-sr_x) * Math.Cos(sr_x) > 0) Then Exit Do

      tmp_Sum_C_D += (2 * Math.E ^ (-sr_x) * Math.Cos(sr_x))

      tmp_n += 1
    Loop

    ' Deflection, moment, shear and pressure for the Fs1 group use the three sums with λ³/8EI,
    ' λ/4, 1/2 and 1/(2λ·b_GL).
    ParaBettung.max_y = (tmp_Sum_eqGO * Fs1 * tmp_lambda ^ 3 / (8 * ParaBettung.E_GL * I_GL))
    ParaBettung.maxM = (tmp_Sum_B_D * Fs1 * tmp_lambda / 4)
    ParaBettung.maxQ = (tmp_Sum_C_D * Fs1 / 2)

    ParaBettung.SigmaD = (tmp_Sum_eqGO * Fs1 / (2 * tmp_lambda * ParaBettung.b_GL))

    tmp_Sum_eqGO = 1
    tmp_Sum_B_D = 1
    tmp_Sum_C_D = 1

    'Berechnung um der Kerne auf  1 zuzubekommen, damit die Reihen addiert werden können
    tmp_n = 1

    'Berechnung Theta
    Do
      ' The same three series are repeated with spacing eSr for Fs2, and their results are added.
      ' eSr must be positive: with 0 every term is 1 and these loops never end.
      sr_x = tmp_n * ParaBettung.eSr / tmp_lambda

      If Not (Math.E ^ (-sr_x) * (Math.Cos(sr_x) + Math.Sin(sr_x)) > 0) Then Exit Do

      tmp_Sum_eqGO += (2 * Math.E ^ (-sr_x) * (Math.Cos(sr_x) + Math.Sin(sr_x)))

      tmp_n += 1
    Loop

    tmp_n = 1

    Do
      sr_x = tmp_n * ParaBettung.eSr / tmp_lambda

      If Not (Math.E ^ (-sr_x) * (Math.Cos(sr_x) - Math.Sin(sr_x)) > 0) Then Exit Do

      tmp_Sum_B_D += (2 * Math.E ^ (-sr_x) * (Math.Cos(sr_x) - Math.Sin(sr_x)))

      tmp_n += 1
    Loop

    tmp_n = 1

    Do
      sr_x = tmp_n * ParaBettung.eSr / tmp_lambda

      If Not (Math.E ^ (-sr_x) * Math.Cos(sr_x) > 0) Then Exit Do

      tmp_Sum_C_D += (2 * Math.E ^ (-sr_x) * Math.Cos(sr_x))

      tmp_n += 1
    Loop

    ParaBettung.max_y += (tmp_Sum_eqGO * Fs2 * tmp_lambda ^ 3 / (8 * ParaBettung.E_GL * I_GL))
    ParaBettung.maxM += (tmp_Sum_B_D * Fs2 * tmp_lambda / 4)
    ParaBettung.maxQ += tmp_Sum_C_D * Fs2 / 2

    ParaBettung.SigmaD += (tmp_Sum_eqGO * Fs2 / (2 * tmp_lambda * ParaBettung.b_GL))

    ' The infinite case gives a single moment, so minM mirrors maxM.
    ParaBettung.minM = ParaBettung.maxM

  End Sub

End Module
