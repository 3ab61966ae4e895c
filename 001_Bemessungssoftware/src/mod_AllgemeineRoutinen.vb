Module Mod_AllgemeineRoutinen

    ''' <summary>
    ''' Throws on Nothing, because Replace is called on TXT itself.
    ''' </summary>
    Function KommaInPunkt(ByVal TXT As String) As String
        ' Ersetzt alle "," durch "."
        KommaInPunkt = TXT.Replace(",", ".")
    End Function
    Function PunktInKomma(ByVal TXT As String) As String
        ' Ersetzt alle "." durch ","
        PunktInKomma = TXT.Replace(".", ",")
    End Function

    ''' <summary>
    ''' CDbl parses with the current culture, so every "." first becomes the separator that culture
    ''' reads as the decimal point. For example, "2.5" gives 2.5 under either culture.
    ''' </summary>
    Function DblStr(ByVal CurText As String) As Double
        ' Ersetzt alle "." durch das Dezimaltrennzeichen und gibt zurück
        DblStr = CDbl(AllgemeineRoutinen.AllgemeineRoutinenClass.PunktInKommaOrPunkt(CurText))
    End Function

    ''' <summary>
    ''' Val reads only a leading number with a period as decimal point. "3,5" counts as 3 and text
    ''' without a number counts as 0. An empty argument list throws at x(LBound(x)).
    ''' </summary>
    Function Min(ByVal ParamArray x() As Object) As Double
        Dim i As Integer
        Min = Val(x(LBound(x)))
        For i = LBound(x) To UBound(x)
            If Val(x(i)) < Min Then
                Min = Val(x(i))
            End If
        Next i
    End Function

    Function Max(ByVal ParamArray x() As Object) As Double
        Dim i As Integer
        Max = Val(x(LBound(x)))
        For i = LBound(x) To UBound(x)
            If Val(x(i)) > Max Then
                Max = Val(x(i))
            End If
        Next i
    End Function


    Function PointToCentimeter(ByVal CurVal As Single) As Single
        ' 72 points per inch and 2.54 cm per inch, so 72 pt gives 2.54 cm.
        PointToCentimeter = CurVal * 2.54 / 72
    End Function
    Function CentimeterToPoint(ByVal CurVal As Single) As Single
        CentimeterToPoint = CurVal * 72 / 2.54
    End Function

    ''' <summary>
    ''' Nummer counts from 1. "a;b;c" with ";" and 2 gives "b", and 4 gives "". A Nummer of 0 or
    ''' less throws.
    ''' </summary>
    Function get_xTeilKette(ByVal TextKette As String, ByVal TrennZeichen As Char, ByVal Nummer As Integer) As String
        Dim TEILE() As String
        TEILE = Split(TextKette, TrennZeichen)
        If UBound(TEILE) + 1 < Nummer Then
            get_xTeilKette = ""
        Else
            get_xTeilKette = TEILE(Nummer - 1)
        End If
    End Function

    ''' <summary>
    ''' Double instead of Integer keeps e.g. 13! = 6227020800 representable. Zahl of 0 or below
    ''' returns 1, and above 170 the result becomes positive infinity.
    ''' </summary>
    Function Fakultaet(ByVal Zahl As Integer) As Double
        Dim Index As Integer
        Fakultaet = 1

        For Index = Zahl To 1 Step -1
            Fakultaet = Fakultaet * Index
        Next
    End Function
End Module
