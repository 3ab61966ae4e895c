' Draws the page header and footer onto a print Graphics. KopfFussZeile stores the Graphics in the
' module field CurOutputArea and hands off to one layout routine. Each layout measures the text
' height, sets up three tab columns and sets DeltaLineFaktor to -1 for rows above BorderTop or +1
' for rows below BorderBottom. It then asks set_KopfFussZeilenZellen for each cell rectangle,
' prints the cell and its markup text at CurCursorPos, and finally draws border rules with
' draw_KopfFussLinie. CurOutputArea, CurTextHeight and DeltaLineFaktor must all be set before any
' cell is requested.
Imports System.Drawing.Printing
Imports System.Math
Imports Bemessungssoftware.Mod_FormInitialisierung.BasicPos
Imports Bemessungssoftware.Mod_FormInitialisierung.Positionen
Module Mod_KopfFussZeilen
    ''' <summary>
    ''' Used only for measuring: the text height in each layout and text widths in
    ''' set_KopfFussZeilenZellen. It has the same name and size as the [FONT] prefix that most
    ''' printed strings carry.
    ''' </summary>
    Private CurFnt As Font = Bemessungssoftware.Mod_AusgabeFormel.set_FontProperties("NAME=Microsoft Sans Serif,SIZE=10")
    Private CurTextHeight As Single
    Private CurCursorPos As Point
    ''' <summary>
    ''' Sign picks the side of the page: -1 stacks rows upward from BorderTop (header), +1 stacks
    ''' them downward from BorderBottom (footer). Its absolute value also sets the cell height.
    ''' </summary>
    Private DeltaLineFaktor As Integer
    ''' <summary>
    ''' Assigned only in KopfFussZeile, so calling a layout routine or helper directly would draw on
    ''' whatever Graphics the previous call left here.
    ''' </summary>
    Private CurOutputArea As Graphics


    Sub KopfFussZeile(ByVal PrinterArea As Graphics, Optional ByVal Pages As String = "")
        CurOutputArea = PrinterArea
        ' The selector is the literal "MELLENIA", so only KopfFussZeileMELLENIA runs. The other
        ' branches, including the empty GALDETRA case that draws nothing, are reached only if this
        ' literal changes.
        Select Case "MELLENIA"
            Case "SOLLAVO"
                ' An empty SingleModulKey selects the layout with a footer; otherwise the
                ' single-version layout draws header cells only.
                If Mod_FormInitialisierung.SingleModulKey = "" Then
                    KopfFussZeileSOLLAVO(Pages)
                Else
                    KopfFussZeileSingleVersionSOLLAVO(Pages)
                End If
            Case "PRIROTO"
                KopfFussZeilePRIROTO(Pages)
            Case "GALDETRA"
            Case "MELLENIA"
                KopfFussZeileMELLENIA(Pages)
            Case Else
                KopfFussZeileStandard(Pages)
        End Select
    End Sub


    ''' <summary>
    ''' Two header rows: project on row 2 and program name on row 1 in column 0, an empty middle
    ''' cell, and the page text at the right. Only the top rule is drawn.
    ''' </summary>
    Sub KopfFussZeileStandard(ByVal Pages As String)
        CurTextHeight = get_TextHight(CurOutputArea, CurFnt)
        set_SeitenTabs("[COL]40/L,20/C,40/R[/COL]")
        CurCursorPos.Y = PageProperties.BorderTop
        DeltaLineFaktor = -1

        Dim PrivateProp As PrivatePropertiesOfBox
        Dim CellRect As Rectangle = set_KopfFussZeilenZellen(0, 2)
        CurCursorPos.Y = CellRect.Y
        PrintCell(CurOutputArea, 0, CurCursorPos, CellRect, False)
        ' The position name is appended only when no SingleModulKey is set.
        If Mod_FormInitialisierung.SingleModulKey = "" Then
            DirektausgabeFormel(CurOutputArea, "[FONT]NAME=Microsoft Sans Serif,SIZE=10[/FONT]" & Mod_FormInitialisierung.CurProject.ProjectName & " [" & Mod_FormInitialisierung.CurPosition.CurPosProperties.PositionName & "]", CurCursorPos, True, PrivateProp)
        Else
            DirektausgabeFormel(CurOutputArea, "[FONT]NAME=Microsoft Sans Serif,SIZE=10[/FONT]" & Mod_FormInitialisierung.CurProject.ProjectName, CurCursorPos, True, PrivateProp)
        End If
        CellRect = set_KopfFussZeilenZellen(0, 1)
        CurCursorPos.Y = CellRect.Y
        PrintCell(CurOutputArea, 0, CurCursorPos, CellRect, False)
        DirektausgabeFormel(CurOutputArea, "[FONT]NAME=Microsoft Sans Serif,SIZE=10[/FONT]" & PROGRAMM_NAME, CurCursorPos, True, PrivateProp)

        CellRect = set_KopfFussZeilenZellen(1, 1)
        CurCursorPos.Y = CellRect.Y
        PrintCell(CurOutputArea, 1, CurCursorPos, CellRect, False)

        ' Passing Pages makes the cell exactly as wide as the measured page text instead of the
        ' full column.
        CellRect = set_KopfFussZeilenZellen(2, 1, Pages)
        CurCursorPos.Y = CellRect.Y
        PrintCell(CurOutputArea, 2, CurCursorPos, CellRect, False)
        DirektausgabeFormel(CurOutputArea, "[FONT]NAME=Microsoft Sans Serif,SIZE=10[/FONT]" & Pages, CurCursorPos, True, PrivateProp)

        Call draw_KopfFussLinie(True, False)
    End Sub

    Sub KopfFussZeileSingleVersionSOLLAVO(ByVal Pages As String)
        CurTextHeight = get_TextHight(CurOutputArea, CurFnt)
        set_SeitenTabs("[COL]40/L,20/C,40/R[/COL]")
        CurCursorPos.Y = PageProperties.BorderTop
        DeltaLineFaktor = -1

        Dim PrivateProp As PrivatePropertiesOfBox
        Dim CellRect As Rectangle = set_KopfFussZeilenZellen(0, 1)
        CurCursorPos.Y = CellRect.Y
        PrintCell(CurOutputArea, 0, CurCursorPos, CellRect, False)
        If Mod_FormInitialisierung.SingleModulKey = "" Then
            DirektausgabeFormel(CurOutputArea, "[FONT]NAME=Microsoft Sans Serif,SIZE=10[/FONT]" & Mod_FormInitialisierung.CurProject.ProjectName & " [" & Mod_FormInitialisierung.CurPosition.CurPosProperties.PositionName & "]", CurCursorPos, True, PrivateProp)
        Else
            DirektausgabeFormel(CurOutputArea, "[FONT]NAME=Microsoft Sans Serif,SIZE=10[/FONT]" & Mod_FormInitialisierung.CurProject.ProjectName, CurCursorPos, True, PrivateProp)
        End If

        ' CurCursorPos.Y is not reset here because cells 1 and 2 are also on row 1 and share cell
        ' 0's Y.
        CellRect = set_KopfFussZeilenZellen(1, 1)
        PrintCell(CurOutputArea, 1, CurCursorPos, CellRect, False)

        CellRect = set_KopfFussZeilenZellen(2, 1, Pages)
        PrintCell(CurOutputArea, 2, CurCursorPos, CellRect, False)
        DirektausgabeFormel(CurOutputArea, "[FONT]NAME=Microsoft Sans Serif,SIZE=10[/FONT]" & Pages, CurCursorPos, True, PrivateProp)

    End Sub


    Sub KopfFussZeileSOLLAVO(ByVal Pages As String)
        CurTextHeight = get_TextHight(CurOutputArea, CurFnt)
        set_SeitenTabs("[COL]40/L,20/C,40/R[/COL]")
        CurCursorPos.Y = PageProperties.BorderTop
        DeltaLineFaktor = -1

        Dim PrivateProp As PrivatePropertiesOfBox
        ' The cell width comes from the project and position text, which is printed here without
        ' the [FONT] prefix.
        Dim CellRect As Rectangle = set_KopfFussZeilenZellen(0, 1, CurProject.ProjectName & " [" & CurPosition.CurPosProperties.PositionName & "]")
        CurCursorPos.Y = CellRect.Y
        PrintCell(CurOutputArea, 0, CurCursorPos, CellRect, False)
        DirektausgabeFormel(CurOutputArea, CurProject.ProjectName & " [" & CurPosition.CurPosProperties.PositionName & "]", CurCursorPos, True, PrivateProp)

        CellRect = set_KopfFussZeilenZellen(1, 1)
        PrintCell(CurOutputArea, 1, CurCursorPos, CellRect, False)

        CellRect = set_KopfFussZeilenZellen(2, 1, CurSachbearbeiter.Name)
        PrintCell(CurOutputArea, 2, CurCursorPos, CellRect, False)
        DirektausgabeFormel(CurOutputArea, "[FONT]NAME=Microsoft Sans Serif,SIZE=10[/FONT]" & CurSachbearbeiter.Name, CurCursorPos, True, PrivateProp)

        ' ----------------------------------------------------------------------------
        CurCursorPos.Y = PageProperties.BorderBottom
        ' From here on, rows lie below BorderBottom: row 1 starts 0.7 text heights under it.
        DeltaLineFaktor = 1
        CellRect = set_KopfFussZeilenZellen(0, 1)
        CurCursorPos.Y = CellRect.Y
        PrintCell(CurOutputArea, 0, CurCursorPos, CellRect, False)
        ' The left footer cell holds picture markup instead of text.
        DirektausgabeFormel(CurOutputArea, "[PIC]NR=99999,SCALE=18[/PIC]", CurCursorPos, True, PrivateProp)

        CellRect = set_KopfFussZeilenZellen(1, 1, PROGRAMM_NAME)
        PrintCell(CurOutputArea, 1, CurCursorPos, CellRect, False)
        DirektausgabeFormel(CurOutputArea, "[FONT]NAME=Microsoft Sans Serif,SIZE=10[/FONT]" & PROGRAMM_NAME, CurCursorPos, True, PrivateProp)

        CellRect = set_KopfFussZeilenZellen(2, 1, Pages)
        PrintCell(CurOutputArea, 2, CurCursorPos, CellRect, False)
        DirektausgabeFormel(CurOutputArea, Pages, CurCursorPos, True, PrivateProp)

        Call draw_KopfFussLinie(True, True)

    End Sub

    Sub KopfFussZeileMELLENIA(ByVal Pages As String)
        CurTextHeight = get_TextHight(CurOutputArea, CurFnt)
        ' Column widths here are 40, 40 and 20, so the page text sits in a narrower right column.
        set_SeitenTabs("[COL]40/L,40/C,20/R[/COL]")
        CurCursorPos.Y = PageProperties.BorderTop
        DeltaLineFaktor = -1

        Dim PrivateProp As PrivatePropertiesOfBox
        Dim CellRect As Rectangle = set_KopfFussZeilenZellen(0, 2)
        CurCursorPos.Y = CellRect.Y
        PrintCell(CurOutputArea, 0, CurCursorPos, CellRect, False)
        DirektausgabeFormel(CurOutputArea, "[FONT]NAME=Microsoft Sans Serif,SIZE=10[/FONT]" & CurProject.ProjectName & " [" & CurPosition.CurPosProperties.PositionName & "]", CurCursorPos, True, PrivateProp)

        CellRect = set_KopfFussZeilenZellen(0, 1)
        CurCursorPos.Y = CellRect.Y
        PrintCell(CurOutputArea, 0, CurCursorPos, CellRect, False)
        DirektausgabeFormel(CurOutputArea, "[FONT]NAME=Microsoft Sans Serif,SIZE=10[/FONT]" & PROGRAMM_NAME, CurCursorPos, True, PrivateProp)

        ' Row 3 starts 2.7 text heights above BorderTop, putting the picture cell above both text
        ' rows.
        CellRect = set_KopfFussZeilenZellen(2, 3)
        CurCursorPos.Y = CellRect.Y
        PrintCell(CurOutputArea, 2, CurCursorPos, CellRect, False)
        DirektausgabeFormel(CurOutputArea, "[PIC]NR=99999,SCALE=18[/PIC]", CurCursorPos, True, PrivateProp)

        ' ----------------------------------------------------------------------------
        CurCursorPos.Y = PageProperties.BorderBottom
        DeltaLineFaktor = 1
        ' Only the Y of this cell is used; column 2 on the same row has the same Y.
        CellRect = set_KopfFussZeilenZellen(0, 1)
        CurCursorPos.Y = CellRect.Y

        CellRect = set_KopfFussZeilenZellen(2, 1, Pages)
        PrintCell(CurOutputArea, 2, CurCursorPos, CellRect, False)
        DirektausgabeFormel(CurOutputArea, Pages, CurCursorPos, True, PrivateProp)

        Call draw_KopfFussLinie(True, True)

    End Sub


    Sub KopfFussZeilePRIROTO(ByVal Pages As String)
        CurTextHeight = get_TextHight(CurOutputArea, CurFnt)
        set_SeitenTabs("[COL]35/L,55/L,10/R[/COL]")
        CurCursorPos.Y = PageProperties.BorderTop
        DeltaLineFaktor = -1

        Dim PrivateProp As PrivatePropertiesOfBox
        Dim CellRect As Rectangle = set_KopfFussZeilenZellen(0, 1)

        ' Lifts the picture so it ends 0.3 logo heights below the text line's bottom. With cell Y
        ' 86, text height 20 and logo height 40, the result is 86 + 20 - 28 = 78.
        CurCursorPos.Y = CellRect.Y + CurTextHeight - 0.7 * LogoBMP.Height
        PrintCell(CurOutputArea, 0, CurCursorPos, CellRect, False)
        DirektausgabeFormel(CurOutputArea, "[PIC]NR=99999,SCALE=30[/PIC]", CurCursorPos, True, PrivateProp)

        ' CellRect is still the column 0, row 1 cell, so this restores the text row's Y for
        ' columns 1 and 2.
        CurCursorPos.Y = CellRect.Y
        CellRect = set_KopfFussZeilenZellen(1, 1, PROGRAMM_NAME)
        PrintCell(CurOutputArea, 1, CurCursorPos, CellRect, False)
        DirektausgabeFormel(CurOutputArea, PROGRAMM_NAME, CurCursorPos, True, PrivateProp)

        CurCursorPos.Y = CellRect.Y
        CellRect = set_KopfFussZeilenZellen(2, 1, Pages)
        PrintCell(CurOutputArea, 2, CurCursorPos, CellRect, False)
        DirektausgabeFormel(CurOutputArea, Pages, CurCursorPos, True, PrivateProp)

        ' The footer state is set, but only the rules follow; draw_KopfFussLinie reads the borders
        ' directly.
        CurCursorPos.Y = PageProperties.BorderBottom
        DeltaLineFaktor = 1
        Call draw_KopfFussLinie(True, True)

    End Sub

    ''' <summary>
    ''' Returns a cell in tab column SpaltenIndex, ZeilenIndex rows away from the border chosen by
    ''' DeltaLineFaktor. An empty CellText makes the cell span the whole column; otherwise it is as
    ''' wide as the text measured in CurFnt.
    ''' </summary>
    Private Function set_KopfFussZeilenZellen(ByVal SpaltenIndex As Integer, ByVal ZeilenIndex As Integer, Optional ByVal CellText As String = "") As Rectangle
        Dim CellRect As Rectangle
        Dim myStringFormat As StringFormat = StringFormat.GenericTypographic
        myStringFormat.FormatFlags = StringFormatFlags.MeasureTrailingSpaces

        CellRect.X = xLeftOfTab(SpaltenIndex)
        If CellText = "" Then
            CellRect.Width = xRightOfTab(SpaltenIndex) - CellRect.X
        Else
            CellRect.Width = CurOutputArea.MeasureString(CellText, CurFnt, 0, myStringFormat).Width
        End If
        ' With DeltaLineFaktor at -1 or 1, every cell is one text height tall.
        CellRect.Height = Abs(DeltaLineFaktor) * (CurTextHeight)
        If DeltaLineFaktor < 0 Then
            ' The 0.3 offset pulls header rows toward the border. With BorderTop 100 and text
            ' height 20: row 1 gives 100 + (-1 + 0.3) * 20 = 86, and row 2 gives 66.
            CellRect.Y = PageProperties.BorderTop + (ZeilenIndex * DeltaLineFaktor + 0.3) * CurTextHeight
        Else
            ' With BorderBottom 1000 and text height 20, row 1 gives 1000 + (1 - 0.3) * 20 = 1014,
            ' so the first footer row starts 14 units below the border.
            CellRect.Y = PageProperties.BorderBottom + (ZeilenIndex * DeltaLineFaktor - 0.3) * CurTextHeight
        End If
        myStringFormat.Dispose()
        Return CellRect
    End Function

    ''' <summary>
    ''' Draws one-unit black rules across the full border width at the top border, the bottom
    ''' border, or both. The pen is created and disposed on each call.
    ''' </summary>
    Private Sub draw_KopfFussLinie(Optional ByVal KopfLinie As Boolean = False, Optional ByVal FussLinie As Boolean = False)

        Dim a As New Pen(Color.Black, 1)
        If KopfLinie = True Then
            CurOutputArea.DrawLine(a, PageProperties.BorderLeft, PageProperties.BorderTop, PageProperties.BorderRight, PageProperties.BorderTop)
        End If
        If FussLinie = True Then
            CurOutputArea.DrawLine(a, PageProperties.BorderLeft, PageProperties.BorderBottom, PageProperties.BorderRight, PageProperties.BorderBottom)
        End If

        a.Dispose()
    End Sub
End Module
