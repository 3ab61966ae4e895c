Imports Bemessungssoftware.AllgemeineRoutinen.AllgemeineRoutinenClass
Imports Bemessungssoftware.Mod_Statik_TordetroSchrauben
Imports Bemessungssoftware.Mod_Statik_DIN1052_AnhangG

Module Mod_Statik_DIN1052_Abs12_5

    ''' <summary>
    ''' Only bolts (group 4) change ParaSpalten, a2c and a2t. Every other group returns False, the
    ''' Boolean default. The ByRef spacings a2c and a2t are first read to choose Min_t1, and may
    ''' then be widened for the caller.
    ''' </summary>
    Public Function check_SpaltgefahrNachDIN1052Abs12_5(ByVal VM_Grp As Integer, ByVal VM_ID As Integer, ByVal d_VM As Single, ByVal tHolz As Single, ByVal ROH As Single, ByRef ParaSpalten As StatikParameterHolzSpalten, ByRef a2c As Single, ByRef a2t As Single) As Boolean

        '**************************************************************************************
        'check_SpaltgefahrNachDIN1052Abs12_5:   Einstellen der zugehörigen Minimal-Holzdicke, 
        '                                       sowie der max VM-Abstände bei denen keine Spaltgefahr besteht.
        'Datum      08.02.2010
        '
        'inputs
        '******
        'd_VM       Nenndurchmesser des VM
        'VM_Grp     Materialgruppe des VM
        'VM_ID      Materialname  
        'tHolz      Holzdicke t1 aus gemessenen Maßen
        'ROH        Spezifische Dichte des Holzes

        'outputs
        '*******
        'VMAbstaendeVergroessern    = True wenn größere Abstände als minimal erforderliche vorliegen
        'Spaltgefahr                True wenn Spaltgefahr besteht

        '**************************************************************************************

        Select Case VM_Grp
            Case 4 'Bolzen

                ' The spacing limit depends on density. Up to 420 a spacing below 10·d_VM needs
                ' the thicker Min_t1. Between 420 and 500 the limit is 14·d_VM. From 500 on, the
                ' thicker value always applies.
                If ROH <= 420 Then 'Abschnitt 12.5 (4)  3 Nadelholz
                    If (a2c < 10 * d_VM) Or (a2t < (10 * d_VM)) Then
                        ' The constant 30 applies to 10·d_VM and the result is divided by 10, so
                        ' Min_t1 comes back in the unit of d_VM. Example: d_VM = 1.2 and ROH = 380
                        ' give Max(168, 126·380/200 = 239.4)/10 = 23.94.
                        ParaSpalten.Min_t1 = Max(14 * d_VM * 10, (13 * d_VM * 10 - 30) * ROH / 200) / 10
                    Else
                        ParaSpalten.Min_t1 = Max(7 * d_VM * 10, (13 * d_VM * 10 - 30) * ROH / 400) / 10
                    End If
                ElseIf ROH < 500 Then
                    If (a2c < 14 * d_VM) Or (a2t < (14 * d_VM)) Then
                        ParaSpalten.Min_t1 = Max(14 * d_VM * 10, (13 * d_VM * 10 - 30) * ROH / 200) / 10
                    Else
                        ParaSpalten.Min_t1 = Max(7 * d_VM * 10, (13 * d_VM * 10 - 30) * ROH / 400) / 10
                    End If
                Else
                    ParaSpalten.Min_t1 = Max(14 * d_VM * 10, (13 * d_VM * 10 - 30) * ROH / 200) / 10
                End If

                'Unabhängig vom Abstand gültig!
                ParaSpalten.Min_t2 = Max(7 * d_VM * 10, (13 * d_VM * 10 - 30) * ROH / 400) / 10

                ' Min_t1 was chosen from the spacings before they are widened here, so this block
                ' must stay after it. a2c is doubled, but a2t is set to 10·d_VM whatever it was
                ' before. Both values go back to the caller.
                If ParaSpalten.SpaltGefahr And ParaSpalten.Min_t1 > tHolz Then 'Dicke der zu durchdbohrenden Teile ist kleiner als minimal zugelassene Dicke t1.
                    'Durchgangslöcher und Schraubenabstände nach 12.7.1 (3) bedingt vergrößert. !!!!!!!!!!!
                    'Vorbohren daher empfohlen!
                    ParaSpalten.VMAbstaendeVergroessern = True
                    a2c = a2c * 2
                    a2t = 10 * d_VM
                Else
                    ParaSpalten.VMAbstaendeVergroessern = False
                End If

                ' The result depends only on Min_t2, which ignores the spacings, so widening them
                ' above does not change it. True is only possible when the caller has already set
                ' SpaltGefahr.
                If ParaSpalten.SpaltGefahr And ParaSpalten.Min_t2 > tHolz Then 'Dicke der zu durchdbohrenden Teile ist kleiner als minimal zugelassene Dicke t2.
                    check_SpaltgefahrNachDIN1052Abs12_5 = True
                Else
                    check_SpaltgefahrNachDIN1052Abs12_5 = False
                End If

            ' The listed IDs return False explicitly. Any other ID in group 5 also returns False
            ' by default.
            Case 5
                Select Case VM_ID
                    Case 472, 514, 614 ' Gipskartonschrauben 
                        check_SpaltgefahrNachDIN1052Abs12_5 = False
                End Select

        End Select


    End Function
    ''' <summary>
    ''' All spacings are multiples of d, so they come out in the unit of d. The a1 and a1t terms use
    ''' Cos and the a2t terms use Sin, so at ALFA_RAD = 0 the Sin terms vanish.
    ''' </summary>
    Public Function get_NagelAbstaendeDIN1052(ByVal ALFA_RAD As Single,
                                              ByVal ROH As Single,
                                              ByVal MatGrp As Integer,
                                              ByVal VM_ID As Integer,
                                              ByVal d As Single,
                                              ByVal b_R As Single,
                                              ByVal Vorgebohrt As Boolean,
                                              ByVal StahlBlechVerbindung As Boolean) As Mod_Statik_TordetroSchrauben.PrivateVM_Abstaende

        'get_DefaultBefestigungsMittelAbstaende:             Bereitstellung der Standartmäßigen Abstände in d
        '
        'input:
        '****
        'ALFA_RAD               angreifender Winkel im Bogenmaß
        'd                      VM-Durchmesser in mm
        'ROH                    Rohdichte des Kantholzes 
        'MAT_Grp                Holzart (1=NH,Kantholz BSP 13=BSH, 3=NH, 4=LH, 21=VM) 
        'VM_ID                  Materialgruppe des Verbindungsmittels 5=Nagel, 
        '                                                             20=Sondernagel aus Stahlblech, 
        '                                                             23=Stabdübel aus Stahl
        '                                                              6=Nadel in Kantholz bei BSP
        '                                                              7=Nadel in BSP-Brettlage
        'StahlblechVerbindung   True wenn Stahlblech Nagel
        'Vorgebohrt             True wenn vorgebohrt
        'output
        '******
        'get_DefaultAbstaende   Defaultabstände der Verbindungsmittel in mm.

        Dim b As Single = 0

        ' A panel (1000) takes these fixed values and skips the angle, predrilling, steel-plate
        ' and per-group rules below.
        If MatGrp = 1000 Then 'BSP-Platte
            'Es gelten die Anforderungen der Kantholz für senkrecht zur Faserrichtung angreifende Kräfte
            get_NagelAbstaendeDIN1052.a1 = 3 * d
            get_NagelAbstaendeDIN1052.a2 = 3 * d
            get_NagelAbstaendeDIN1052.a1t = 3 * d
            get_NagelAbstaendeDIN1052.a1c = 1.5 * d
            get_NagelAbstaendeDIN1052.a2t = 3 * d
            get_NagelAbstaendeDIN1052.a2c = 1.5 * d
        Else
            'Normale Abstände in d:
            If Vorgebohrt Then
                ' Example: at ALFA_RAD = 0, a1 = 5·d and a2t = 3·d. At π/2, a1 = 3·d and a2t =
                ' 7·d.
                get_NagelAbstaendeDIN1052.a1 = (3 + 2 * Math.Cos(ALFA_RAD)) * d
                get_NagelAbstaendeDIN1052.a2 = 3 * d
                get_NagelAbstaendeDIN1052.a1t = (7 + 5 * Math.Cos(ALFA_RAD)) * d
                get_NagelAbstaendeDIN1052.a1c = 7 * d
                get_NagelAbstaendeDIN1052.a2t = (3 + 4 * Math.Sin(ALFA_RAD)) * d
                get_NagelAbstaendeDIN1052.a2c = 3 * d
            Else
                ' Groups 1 and 13 use the softwood values whatever ROH is. The d < 0.5 split is in
                ' the unit of d.
                If ROH <= 420 Or MatGrp = 1 Or MatGrp = 13 Then 'Nadelholz oder Bsp bis 420kg/m³
                    If d < 0.5 Then
                        get_NagelAbstaendeDIN1052.a1 = (5 + 5 * Math.Cos(ALFA_RAD)) * d
                        get_NagelAbstaendeDIN1052.a2 = 5 * d
                        get_NagelAbstaendeDIN1052.a1t = (7 + 5 * Math.Cos(ALFA_RAD)) * d
                        get_NagelAbstaendeDIN1052.a1c = 7 * d
                        get_NagelAbstaendeDIN1052.a2t = (5 + 2 * Math.Sin(ALFA_RAD)) * d
                        get_NagelAbstaendeDIN1052.a2c = 5 * d

                    Else
                        get_NagelAbstaendeDIN1052.a1 = (5 + 7 * Math.Cos(ALFA_RAD)) * d
                        get_NagelAbstaendeDIN1052.a2 = 5 * d
                        get_NagelAbstaendeDIN1052.a1t = (10 + 5 * Math.Cos(ALFA_RAD)) * d
                        get_NagelAbstaendeDIN1052.a1c = 10 * d
                        get_NagelAbstaendeDIN1052.a2t = (5 + 5 * Math.Sin(ALFA_RAD)) * d
                        get_NagelAbstaendeDIN1052.a2c = 5 * d
                    End If

                Else 'Laubholz
                    get_NagelAbstaendeDIN1052.a1 = (7 + 8 * Math.Cos(ALFA_RAD)) * d
                    get_NagelAbstaendeDIN1052.a2 = 7 * d
                    get_NagelAbstaendeDIN1052.a1t = (15 + 5 * Math.Cos(ALFA_RAD)) * d
                    get_NagelAbstaendeDIN1052.a1c = 15 * d
                    If d < 0.5 Then
                        get_NagelAbstaendeDIN1052.a2t = (7 + 2 * Math.Sin(ALFA_RAD)) * d
                    Else
                        get_NagelAbstaendeDIN1052.a2t = (7 + 5 * Math.Sin(ALFA_RAD)) * d
                    End If
                    get_NagelAbstaendeDIN1052.a2c = 7 * d
                End If
            End If
            ' a1 drops to 70 % but not below 5·d. a2 is raised so that a1·a2 keeps at least half
            ' the original product, and never falls below half the old a2. Zwisch and a2_alt must
            ' be taken before a1 is overwritten. Example: a1 = 12·d and a2 = 5·d give a1 = 8.4·d
            ' and a2 = Max(2.5·d, 30·d²/8.4·d) ≈ 3.57·d. With d = 0 the quotient is 0/0, and
            ' Math.Max passes the NaN on to a2.
            If StahlBlechVerbindung Then
                Dim Zwisch As Single = 0.5 * get_NagelAbstaendeDIN1052.a1 * get_NagelAbstaendeDIN1052.a2
                Dim a2_alt As Single = get_NagelAbstaendeDIN1052.a2
                get_NagelAbstaendeDIN1052.a1 = Math.Max(0.7 * get_NagelAbstaendeDIN1052.a1, 5 * d)
                get_NagelAbstaendeDIN1052.a2 = Math.Max(0.5 * a2_alt, Zwisch / get_NagelAbstaendeDIN1052.a1)
            End If

            ' These overrides run after the steel-plate reduction. Groups 5 and 21 scale the
            ' already reduced a1 and a2 by 0.85, and groups 14 and 22 reset a1 to 20·d whatever
            ' came before. Edge and end distances become fixed multiples of d and lose the angle
            ' term.
            Select Case MatGrp 'Holzart
                Case 5, 21 'Gipskartonschreauben
                    get_NagelAbstaendeDIN1052.a1 = 0.85 * get_NagelAbstaendeDIN1052.a1
                    get_NagelAbstaendeDIN1052.a2 = 0.85 * get_NagelAbstaendeDIN1052.a2
                    get_NagelAbstaendeDIN1052.a1c = 3 * d + b
                    get_NagelAbstaendeDIN1052.a1t = 4 * d + b
                    get_NagelAbstaendeDIN1052.a2c = 3 * d + b
                    get_NagelAbstaendeDIN1052.a2t = 4 * d + b
                Case 7, 9, 11, 20 'Nägel
                    get_NagelAbstaendeDIN1052.a1c = 3 * d + b
                    get_NagelAbstaendeDIN1052.a1t = 7 * d + b
                    get_NagelAbstaendeDIN1052.a2c = 3 * d + b
                    get_NagelAbstaendeDIN1052.a2t = 7 * d + b
                Case 14, 22 'Stabdübel  
                    get_NagelAbstaendeDIN1052.a1 = 20 * d
                    get_NagelAbstaendeDIN1052.a1c = 7 * d + b
                    get_NagelAbstaendeDIN1052.a1t = 10 * d + b
                    get_NagelAbstaendeDIN1052.a2c = 7 * d + b
                    get_NagelAbstaendeDIN1052.a2t = 10 * d + b
            End Select
        End If

    End Function


End Module
