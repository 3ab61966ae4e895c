''' <summary>
''' Draws an inclined beam with its support blocks and dimension entries from a StatikParaSt01
''' record. PaintGraphikSt01 walks the digit string MyStatSys to sum segment lengths, derives one
''' scale factor that fits the sloped beam onto the page, and draws the beam as a parallelogram. It
''' then places support blocks along the slope and fills BemKetten before calling draw_Bemassung. A
''' zero angle or section size, and most zero lengths, are replaced by fixed fallbacks.
''' </summary>
Module Mod_StatikSt01_Grafik

    ''' <summary>
    ''' Drawn length used instead of a segment length of zero, so such segments still take up space.
    ''' </summary>
    Private Min_dL As Single = 200.0F
    ''' <summary>
    ''' Support block size, in the same units as the segment lengths before scaling by L_Draw.
    ''' </summary>
    Private bLager As Single = 16.0F
    Private hLager As Single = 30.0F

    Public Sub PaintGraphikSt01(ByVal Display As Graphics, ByVal CurPara As StatikParaSt01, ByVal NameOfCurTBox As String)
        Dim dL As Single
        Dim ShowdL As Boolean = True
        Dim L_System As Single
        Dim iL_System As Single
        Dim iQuerschn As Integer
        Dim i As Integer
        Dim MyLs As Single
        Dim MyLb As Single
        Dim MyNr As Integer
        Dim LastNr As Integer
        Dim MyUD As Integer
        Dim MyStartPnt As PointF
        Dim StartP_Draw(), AnsteigEnd_Draw() As PointF
        Dim BasisP, SpaltP, sVM_Draw As Single

        ' Each character is one position, and a 1 marks a segment counted from LxStab(i - 1).
        ' "1011" with lengths 300, 0, 0, 400 gives MyUD 3, MyNr 1 and iL_System 300 + 200 + 400 =
        ' 900. CDbl needs every character to be numeric.
        For i = 1 To Len(CurPara.BeamProperties.MyStatSys)
            If CDbl(Mid(CurPara.BeamProperties.MyStatSys, i, 1)) = 1 Then
                MyUD += 1
                If (i > 1) And (i < Len(CurPara.BeamProperties.MyStatSys)) Then MyNr += 1
                L_System += CurPara.BeamProperties.LxStab(i - 1)
                If CurPara.BeamProperties.LxStab(i - 1) = 0.0F Then
                    iL_System += Min_dL
                    ShowdL = False
                Else
                    iL_System += CurPara.BeamProperties.LxStab(i - 1)
                End If
            End If
        Next
        LastNr = MyNr + 1

        ' A zero angle is drawn at 35 degrees, and MyLb is the slope in radians.
        If CurPara.BeamProperties.DN1_Grad = 0.0F Then
            MyLs = 35.0F
            ShowdL = False
        Else
            MyLs = CurPara.BeamProperties.DN1_Grad
        End If
        MyLb = MyLs * Math.PI / 180

        ' Only SpaltP, the beam depth drawn at right angles to the axis, is used later. It falls
        ' back to twice b, or to 20 when b is also zero.
        If CurPara.BeamProperties.Querschnitt.b = 0.0F Then
            BasisP = 10.0F
        Else
            BasisP = CurPara.BeamProperties.Querschnitt.b
        End If
        If CurPara.BeamProperties.Querschnitt.h = 0.0F Then
            SpaltP = 2 * BasisP
        Else
            SpaltP = CurPara.BeamProperties.Querschnitt.h
        End If

        sVM_Draw = CurPara.BeamProperties.tV

        ' ReDim clears earlier entries. Indices 1 to MyUD are filled below, and index 0 keeps its
        ' default.
        ReDim BemKetten(MyUD)

        Dim MaxSysLine, MaxPageHeight, L_Draw As Single
        MaxSysLine = (PageProperties.BruttoWidth - 4 * 19)
        MaxPageHeight = (PageProperties.BruttoHeight - 86)
        ' The smaller of the width fit and the height fit. The height term adds the beam's rise,
        ' iL_System times tan, so at 35 degrees and 900 the divisor is about 120 + 24 + 630.
        L_Draw = (Math.Min((MaxSysLine) / iL_System, (MaxPageHeight / (6.0F * 20.0F + 2.0F * 10.0F / Math.Cos(MyLb) + iL_System * Math.Tan(MyLb)))))

        Dim LgerPnt As PointF
        LgerPnt.X = 0.0F
        LgerPnt.Y = 0.0F

        ' Point 0 is placed so the span sits mid-page, one support height above the bottom margin.
        ' Point 1 lies one depth SpaltP across the axis, point 2 lies iL_System along it, and
        ' point 3 lies back across, closing the parallelogram.
        ReDim StartP_Draw(3)
        StartP_Draw(0).X = (0.5 * PageProperties.BruttoWidth + L_Draw * (-0.5 * iL_System + SpaltP * Math.Sin(MyLb)))
        StartP_Draw(0).Y = MaxPageHeight + 38 - (L_Draw * hLager)

        StartP_Draw(1).X = (StartP_Draw(0).X - (L_Draw * SpaltP * Math.Sin(MyLb)))
        StartP_Draw(1).Y = (StartP_Draw(0).Y - (L_Draw * SpaltP * Math.Cos(MyLb)))

        StartP_Draw(2).X = (StartP_Draw(1).X + (L_Draw * iL_System * Math.Cos(MyLb)))
        StartP_Draw(2).Y = (StartP_Draw(1).Y - (L_Draw * iL_System * Math.Sin(MyLb)))

        StartP_Draw(3).X = (StartP_Draw(2).X + (L_Draw * SpaltP * Math.Sin(MyLb)))
        StartP_Draw(3).Y = (StartP_Draw(2).Y + (L_Draw * SpaltP * Math.Cos(MyLb)))

        draw_Balkenabschnitt(Display, LgerPnt, 0.0F, StartP_Draw, "2222", MyColorTimberSH, MyColorBlack)

        ReDim AnsteigEnd_Draw(3)
        ' Each support advances this point by its segment length, so support positions are
        ' cumulative.
        MyStartPnt = StartP_Draw(0)
        iQuerschn = 0
        For i = 1 To Len(CurPara.BeamProperties.MyStatSys)
            ' Position 1 always gets a block, as does each marked interior position, but the last
            ' position never does.
            If (i = 1) Or ((i < Len(CurPara.BeamProperties.MyStatSys)) And (CDbl(Mid(CurPara.BeamProperties.MyStatSys, i, 1)) = 1)) Then
                ' A zero length becomes Min_dL, except at position 1 when it is marked 0.
                If (CurPara.BeamProperties.LxStab(i - 1) <> 0.0F) Or ((i = 1) And (CDbl(Mid(CurPara.BeamProperties.MyStatSys, 1, 1)) = 0)) Then
                    dL = CurPara.BeamProperties.LxStab(i - 1)
                Else
                    dL = Min_dL
                End If
                MyStartPnt.X = (MyStartPnt.X + (L_Draw * (dL) * Math.Cos(MyLb)))
                MyStartPnt.Y = (MyStartPnt.Y - (L_Draw * (dL) * Math.Sin(MyLb)))

                ' The block reaches bLager minus the smaller of bLager/2 and tV/sin to the right
                ' of the axis point. With tV 4 at 35 degrees that is about 9.0 right and 7.0 left,
                ' and from about tV 4.6 on the block is centred.
                AnsteigEnd_Draw(0).X = (MyStartPnt.X + L_Draw * (bLager - Math.Min((bLager / 2.0F), (sVM_Draw / Math.Sin(MyLb)))))
                AnsteigEnd_Draw(0).Y = MyStartPnt.Y
                AnsteigEnd_Draw(1).X = AnsteigEnd_Draw(0).X
                AnsteigEnd_Draw(1).Y = (AnsteigEnd_Draw(0).Y + (L_Draw * hLager))
                AnsteigEnd_Draw(2).X = (AnsteigEnd_Draw(1).X - L_Draw * bLager)
                AnsteigEnd_Draw(2).Y = AnsteigEnd_Draw(1).Y
                AnsteigEnd_Draw(3).X = AnsteigEnd_Draw(2).X
                AnsteigEnd_Draw(3).Y = (AnsteigEnd_Draw(2).Y - (L_Draw * hLager))

                draw_Balkenabschnitt(Display, LgerPnt, 0.0F, AnsteigEnd_Draw, "2222", MyColorTimberHH, MyColorBlack)
            End If
        Next

        For i = 1 To Len(CurPara.BeamProperties.MyStatSys)
            If CDbl(Mid(CurPara.BeamProperties.MyStatSys, i, 1)) = 1 Then
                iQuerschn += 1
                If CurPara.BeamProperties.LxStab(i - 1) = 0.0F Then
                    dL = Min_dL
                Else
                    dL = CurPara.BeamProperties.LxStab(i - 1)
                End If
                With BemKetten(iQuerschn)
                    ' & binds looser than -, so i = 3 gives "Tab_Stab2", matching the LxStab
                    ' index.
                    .NameOfTextBox = "Tab_Stab" & i - 1
                    If iQuerschn = 1 Then
                        ' The first entry runs from below point 0 to the centre of the first
                        ' block. Each later entry starts at the previous end and adds the
                        ' horizontal projection dL times cos.
                        .BasePnt1.X = StartP_Draw(0).X
                        .BasePnt1.Y = (StartP_Draw(0).Y + (L_Draw * hLager))
                        .BasePnt2.X = (.BasePnt1.X + L_Draw * ((dL) * Math.Cos(MyLb) + (bLager - Math.Min((bLager / 2.0F), (sVM_Draw / Math.Sin(MyLb)))) - bLager / 2.0F))
                        .BasePnt2.Y = .BasePnt1.Y
                    Else
                        .BasePnt1 = BemKetten(iQuerschn - 1).BasePnt2
                        .BasePnt2.X = (.BasePnt1.X + L_Draw * ((dL) * Math.Cos(MyLb)))
                        .BasePnt2.Y = .BasePnt1.Y
                    End If
                    ' Shows the entered length over 100, so 350 reads 3.50, and a zero length
                    ' reads 0.00 though it is drawn as Min_dL.
                    .BemText = (CurPara.BeamProperties.LxStab(i - 1) / 100.0F).ToString("0.00")
                    .Angle = 0.0F
                    .Distance = 24.0F
                    .AltPos = "C"c
                End With
            End If
        Next


        draw_Bemassung(Display, NameOfCurTBox)

    End Sub
End Module
