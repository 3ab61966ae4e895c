Imports System.Math
Imports Bemessungssoftware.Mod_Statik_TordetroSchrauben

Module Mod_Statik_DIN1052_Abs12_7

    ''' <summary>
    ''' All spacings are multiples of d. ALFA_RAD drives a1, a1t and a2t. BETA_RAD drives a2c, and
    ''' a2 only when BetaKlammer30 is set.
    ''' </summary>
    Public Function get_KlammerAbstaendeDIN1052(ByVal ALFA_RAD As Single,
                                                ByVal BETA_RAD As Single,
                                                ByVal MatId As Integer,
                                                ByVal d As Single,
                                                ByVal BetaKlammer30 As Boolean) As Mod_Statik_TordetroSchrauben.PrivateVM_Abstaende
        'get_DefaultBefestigungsMittelAbstaende:             Bereitstellung der Standartmäßigen Abstände in d
        '
        'input:
        '****
        'ALFA_RAD           angreifender Winkel im Bogenmaß
        'd                  VM-Durchmesser in mm

        'output
        '******
        'get_DefaultAbstaende   Defaultabstände der Verbindungsmittel in mm.

        Dim b As Single = 0

        ' A panel (1000) takes fixed values and ignores both angles and BetaKlammer30.
        If MatId = 1000 Then 'BSP-Platte
            'Es gelten die Anforderungen der Kantholz für senkrecht zur Faserrichtung angreifende Kräfte
            get_KlammerAbstaendeDIN1052.a1 = 3 * d
            get_KlammerAbstaendeDIN1052.a2 = 3 * d
            get_KlammerAbstaendeDIN1052.a1t = 3 * d
            get_KlammerAbstaendeDIN1052.a1c = 1.5 * d
            get_KlammerAbstaendeDIN1052.a2t = 3 * d
            get_KlammerAbstaendeDIN1052.a2c = 1.5 * d
        Else
            If BetaKlammer30 Then
                get_KlammerAbstaendeDIN1052.a1 = (10 + 5 * Cos(ALFA_RAD)) * d 'Abstand in Faserrichtung Holzbauteil 2
                get_KlammerAbstaendeDIN1052.a2 = (5 + 10 * Sin(BETA_RAD)) * d 'Abstand rechtwinklig zur Farserrichtung

            Else
                get_KlammerAbstaendeDIN1052.a1 = (15 + 5 * Cos(ALFA_RAD)) * d   'Abstand in Faserrichtung Holzbauteil 2
                get_KlammerAbstaendeDIN1052.a2 = 10 * d  'Abstand rechtwinklig zur Farserrichtung
            End If
            If MatId = 14 Or MatId = 22 Then 'Stabdübel
                get_KlammerAbstaendeDIN1052.a1 = 20 * d
            End If

            ' These values are set for every MatId and then replaced for the groups listed below.
            ' Example at ALFA_RAD = BETA_RAD = 0: a1t = 20·d, a1c = 15·d, a2t = 10·d, a2c = 5·d.
            get_KlammerAbstaendeDIN1052.a1t = (15 + 5 * Cos(ALFA_RAD)) * d 'Abstand in Faserrichtung Holzbauteil 1
            get_KlammerAbstaendeDIN1052.a1c = 15 * d  'Abstand gegen die Faserrichtung  Holzbauteil 1
            get_KlammerAbstaendeDIN1052.a2t = (10 + 5 * Sin(ALFA_RAD)) * d  'Abstand rechtwinklig zur Farserrichtung
            get_KlammerAbstaendeDIN1052.a2c = (5 + 5 * Sin(BETA_RAD)) * d  'Abstand rechtwinklig zur Farserrichtung

            ' For 14 and 22, a1 is 20·d regardless of BetaKlammer30. a2 is never overridden here,
            ' so it keeps the BetaKlammer30 result.
            Select Case MatId
                Case 5, 21 'Gipskartonschreauben



                    get_KlammerAbstaendeDIN1052.a1c = 3 * d + b
                    get_KlammerAbstaendeDIN1052.a1t = 4 * d + b
                    get_KlammerAbstaendeDIN1052.a2c = 3 * d + b
                    get_KlammerAbstaendeDIN1052.a2t = 4 * d + b
                Case 7, 9, 11, 20 'Nägel
                    get_KlammerAbstaendeDIN1052.a1c = 3 * d + b
                    get_KlammerAbstaendeDIN1052.a1t = 7 * d + b
                    get_KlammerAbstaendeDIN1052.a2c = 3 * d + b
                    get_KlammerAbstaendeDIN1052.a2t = 7 * d + b
                Case 14, 22 'Stabdübel  
                    get_KlammerAbstaendeDIN1052.a1 = 20 * d
                    get_KlammerAbstaendeDIN1052.a1c = 7 * d + b
                    get_KlammerAbstaendeDIN1052.a1t = 10 * d + b
                    get_KlammerAbstaendeDIN1052.a2c = 7 * d + b
                    get_KlammerAbstaendeDIN1052.a2t = 10 * d + b
            End Select
        End If

    End Function

End Module
