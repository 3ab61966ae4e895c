''' <summary>
''' Prints a grey two-line test-version watermark along the diagonal of the printable area, using
''' the borders in PageProperties.
''' </summary>
Module Mod_EinstellungenDemoModus
    Public Sub PrintEinstellungenDemoModus(ByVal CurOutputArea As System.Drawing.Graphics)
        Dim CurFont As New Font("MS Sans Serif", 20)
        Dim BackRoundColor As New Pen(Color.Gray)
        Dim CurBrush As New SolidBrush(Color.Gray)
        Dim CurHight, CurWidth, CurAngel As Single
        Dim TextFormat As StringFormat = StringFormat.GenericTypographic
        TextFormat.FormatFlags = StringFormatFlags.MeasureTrailingSpaces

        ' Slope of the diagonal: a 500 by 700 point area gives atan(1.4), about 54.5 degrees.
        ' Rotating by the negative angle makes the text rise from bottom left to top right.
        CurAngel = Math.Atan((PageProperties.BorderBottom - PageProperties.BorderTop) / (PageProperties.BorderRight - PageProperties.BorderLeft))
        CurOutputArea.TranslateTransform((PageProperties.BorderRight + PageProperties.BorderLeft) / 2, (PageProperties.BorderBottom + PageProperties.BorderTop) / 2)
        CurOutputArea.RotateTransform(-CurAngel * 180 / Math.PI)

        CurWidth = CurOutputArea.MeasureString("TEST-VERSION ! - TEST-VERSION ! - TEST-VERSION !", CurFont, 0, TextFormat).Width
        CurHight = get_TextHight(CurOutputArea, CurFont)
        ' Each line is offset by half its width to centre it. The first sits one text height above
        ' the centre, the second half a height below.
        CurOutputArea.DrawString("TEST-VERSION ! - TEST-VERSION ! - TEST-VERSION !", CurFont, CurBrush, -CurWidth / 2, -CurHight)

        CurFont = New Font("MS Sans Serif", 20, FontStyle.Bold)
        CurWidth = CurOutputArea.MeasureString("Nicht für die Ausführung freigegeben !", CurFont, 0, TextFormat).Width
        CurHight = get_TextHight(CurOutputArea, CurFont)
        CurOutputArea.DrawString("Nicht für die Ausführung freigegeben !", CurFont, CurBrush, -CurWidth / 2, 0.5 * CurHight)

        ' Leaves the identity transform, whatever the caller had set.
        CurOutputArea.ResetTransform()
        CurFont.Dispose()
        CurBrush.Dispose()
        BackRoundColor.Dispose()
    End Sub
End Module
