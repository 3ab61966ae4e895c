Module Mod_Statik_DIN1052_Tab_G1
    ''' <summary>
    ''' Writes K_ser and K into CurTQS.VM. t_Schalung is only read for connector ID 648.
    ''' </summary>
    Public Sub get_VerschiebungsModul(ByRef CurTQS As PrivateParameterVerbundTeilquerschnitt2, Optional ByVal t_Schalung As Single = 0.0)

        Select Case CurTQS.VM.VM_ParaM03.VM_Grp
            Case 5 'Befestigung flächig über Verbindemittel  
                Select Case CurTQS.VM.VM_ParaM03.MainParas.VM_ID
                    '            bei Dübelleisten mit Stahlstiften (vorgebohrt), Nagelplatten, Nägeln, Zwischenbrettern oder Natronkleber:
                    'K_ser,mod = 0,05 d1 (380..450)^1,5 / 100   KN/mm2
                    Case 472 'DG 660 Dübelleiste
                        ' Angles are matched exactly to 90 or 45. Any other angle leaves K_ser as
                        ' it was.
                        If CurTQS.VM.VM_ParaM03.ALFA_VM_GRAD = 90 Then
                            ' Uses the smaller of head and tip density, clamped to 380..450.
                            ' Example: densities 420 and 500 with d_1 = 0.6 give 0.05 * 6 *
                            ' 420^1.5 / 100 ≈ 25.8.
                            CurTQS.VM.K_ser = (0.05 * (CurTQS.VM.VM_ParaM03.MainParas.d_1 * 10.0F) * ((Math.Min(450.0F, Math.Max(380.0F, Math.Min(CurTQS.VM.VM_ParaM03.VMKopf.ROH_Mat, CurTQS.VM.VM_ParaM03.VMSpitze.ROH_Mat))) ^ 1.5)) / 100.0)
                            '            bei Zahnblechverbindern in DIN 1058:
                            'K_ser,mod = 7,5 d1 (mittl. Anz. Reihen) (mittl. L_ef) / 100
                        ElseIf CurTQS.VM.VM_ParaM03.ALFA_VM_GRAD = 45 Then
                            CurTQS.VM.K_ser = (7.5 * (CurTQS.VM.VM_ParaM03.MainParas.d_1 * 10.0F) * (10.0) * (Math.Min(CurTQS.VM.VM_ParaM03.VMKopf.L_ef, CurTQS.VM.VM_ParaM03.VMSpitze.L_ef)) / 100.0)
                        End If
                    Case 514
                        'bei mittelharzmodifizierten Phenoplastleimen (ROH1040a auf 860kg/m³):
                        '            K_ser,mod = ((rk*rs) 1,5 d1 0,8) / (25 * 100)
                        CurTQS.VM.K_ser = ((Math.Sqrt(CurTQS.VM.VM_ParaM03.VMKopf.ROH_Mat * CurTQS.VM.VM_ParaM03.VMSpitze.ROH_Mat)) ^ 1.5 * ((10.0F * CurTQS.VM.VM_ParaM03.MainParas.d_1) ^ 0.8) / 25.0 / 100.0)

                    Case 614
                        ' bei projektgeschraubten Dübelverbindungen, Bolzen und Schrauben, Holzschrauben:
                        '                 K_ser,mod = ((rk*rs) 1,5 (d1*10) 0,8) / (25 * 100)

                        If CurTQS.VM.VM_ParaM03.ALFA_VM_GRAD = 90 Then
                            '                bei Anschluss 90 Grad (gilt nicht für Holzschrauben):
                            '                K_ser,mod = ((rk*rs) 1,5 (d1*10) 0,8) / (25 * 100)
                            CurTQS.VM.K_ser = ((Math.Sqrt(CurTQS.VM.VM_ParaM03.VMKopf.ROH_Mat * CurTQS.VM.VM_ParaM03.VMSpitze.ROH_Mat)) ^ 1.5 *
                                               ((CurTQS.VM.VM_ParaM03.MainParas.d_1 * 10.0F) ^ 0.8) /
                                               25.0 / 100.0)
                        ElseIf CurTQS.VM.VM_ParaM03.ALFA_VM_GRAD = 45 Then
                            ' Only the head L_ef enters here, not the smaller of head and tip.
                            CurTQS.VM.K_ser = ((780.0 * ((CurTQS.VM.VM_ParaM03.MainParas.d_1 * 10.0F) ^ 0.2)) * ((10.0F * CurTQS.VM.VM_ParaM03.VMKopf.L_ef) ^ 0.4) / 100.0)
                            ' Math.Cos takes radians, so the RAD field is used. The factor is
                            ' about 0.707 at 45° when both angle fields hold the same angle.
                            CurTQS.VM.K_ser *= Math.Cos(CurTQS.VM.VM_ParaM03.ALFA_VM_RAD)
                        End If

                    Case 648
                        'Bei Deckenauflagerung mit runder Sechskantkopfschraube mit Scheiben: (= Verbindungsmittel auf Deckenblech)
                        'K_ser = 5 mm (wenn Spalt ca. Dicke der Schalung)

                        'Bei Sparrenseitenbefestigung mit runder Sechskantkopfschraube mit Scheiben:
                        'K_ser = 15 mm

                        If CurTQS.VM.VM_ParaM03.ALFA_VM_GRAD = 90.0 Then
                            ' Any positive formwork thickness selects the smaller value.
                            If t_Schalung > 0.0 Then
                                CurTQS.VM.K_ser = 5.0
                            Else
                                CurTQS.VM.K_ser = 15.0
                            End If
                        Else
                            CurTQS.VM.K_ser = CurTQS.VM.VM_ParaM03.VMSpitze.L_ef * 10
                        End If

                    ' Same formulas as connector 614.
                    Case 695
                        'für Metall-SD bei projektgeschraubten Dübelverbindungen, Bolzen und Schrauben, Holzschrauben:
                        'K_ser,mod = ((rk*rs) 1,5 (d1*10) 0,8) / (25 * 100)
                        If CurTQS.VM.VM_ParaM03.ALFA_VM_GRAD = 90 Then
                            'bei Anschluss 90 Grad (gilt nicht für Holzschrauben):
                            'K_ser,mod = ((rk*rs) 1,5 (d1*10) 0,8) / (25 * 100)
                            CurTQS.VM.K_ser = ((Math.Sqrt(CurTQS.VM.VM_ParaM03.VMKopf.ROH_Mat * CurTQS.VM.VM_ParaM03.VMSpitze.ROH_Mat)) ^ 1.5 *
                                               ((CurTQS.VM.VM_ParaM03.MainParas.d_1 * 10.0F) ^ 0.8) /
                                               25.0 / 100.0)
                        ElseIf CurTQS.VM.VM_ParaM03.ALFA_VM_GRAD = 45 Then
                            CurTQS.VM.K_ser = ((780.0 * ((CurTQS.VM.VM_ParaM03.MainParas.d_1 * 10.0F) ^ 0.2)) * ((10.0F * CurTQS.VM.VM_ParaM03.VMKopf.L_ef) ^ 0.4) / 100.0)
                            CurTQS.VM.K_ser *= Math.Cos(CurTQS.VM.VM_ParaM03.ALFA_VM_RAD)
                        End If


                End Select

        End Select
        ' This runs for every group and ID, so an unmatched case still rescales whatever K_ser
        ' already held. Example: K_ser 15 gives K 10.
        CurTQS.VM.K = (2.0 / 3.0) * CurTQS.VM.K_ser
    End Sub


End Module
