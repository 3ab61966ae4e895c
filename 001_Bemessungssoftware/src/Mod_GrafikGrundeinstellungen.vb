Module Mod_GrafikGrundeinstellungen

    Public MyColorConcrete As Drawing.Color = Drawing.Color.Gray                                            'Standard Farbe für Beton
    Public MyColorBlack As Drawing.Color = Drawing.Color.FromArgb(0, 0, 0)                                  'Standard-Farbe 
    Public MyColorHighlight As Drawing.Color = Drawing.Color.FromArgb(255, 0, 0)
    Public MyColorTimberSH As Drawing.Color        'RENSAVIK_FarbeNadelholzSH = {254-222-126}
    Public MyColorTimberHH As Drawing.Color        'RENSAVIK_FarbeNadelholzHH = {194-169-096}
    Public MyColorTimberVSH As Drawing.Color
    Public MyColorTimberVHH As Drawing.Color
    Public BemKetten() As Grafik_Masskette              'Deklaration Grafik-Bemaßungskette

    Public PicScale As Single

    Public Const PIC_DistanceBottom As Integer = 48                                                         'Abstand Bild zum unteren Rand
    Public Const PIC_DistanceTop As Integer = 38                                                            'Abstand Bild zum oberen Rand
    Public Const PIC_DistanceLeft As Integer = 38                                                           'Abstand Bild zum linken Rand
    Public Const PIC_DistanceMiddleLeft As Integer = 16                                                     'Abstand Bild zur Mitte
    Public Const PIC_DistanceMiddleRight As Integer = 32                                                     'Abstand Bild zur Mitte
    Public Const PIC_DistanceRight As Integer = 38                                                          'Abstand Bild zum rechten Rand
    Public Const BEM_ExtensionUp As Integer = 8                    'Verlängerung der Bemaßungskette über H. Düsen Linie hinaus
    Public Const BEM_ExtensionDown As Integer = 3                    'Verlängerung der Bemaßungskette über DSL hinauds
    Public Const BEM_ExtensionSide As Integer = 3                               'Seitliche Verlängerungslinie der Bemaßungskette
    Public Const BEM_SubLine As Integer = 2
    Public Const BEM_Distance As Integer = 24

    Structure Grafik_Masskette
        Dim NameOfTextBox As String
        Dim BemText As String                                                                              'Deklaration Grafik-Bemaßungskette
        Dim BasePnt1 As PointF
        Dim BasePnt2 As PointF                             'Punkte wir bei zeichbasic direkt definiert
        Dim Angle As Single
        Dim Distance As Single
        Dim AltPos As Char
    End Structure

    ''' <summary>
    ''' PicScale is pixels per point. At 96 dpi, an area 960 px wide measures 720 pt, which gives
    ''' 1.333. PageUnit is left at Display on return.
    ''' </summary>
    Public Sub ModulGrafikInitialisieren(ByVal CurDisplay As Drawing.Graphics)
        CurDisplay.PageUnit = GraphicsUnit.Point                    'GraphicsUnit should be point to make an accuratedefinition of thedisplaywith
        Dim PointWidth As Single = CurDisplay.VisibleClipBounds.Width               'Calculate display width in points
        CurDisplay.PageUnit = GraphicsUnit.Display                  'Reset GraphicsUnit back to Screen-Pixel
        PicScale = CurDisplay.VisibleClipBounds.Width / PointWidth  'Define Scale factor based on formerly calculated Points to pixel value
    End Sub

    ''' <summary>
    ''' Margins and paper size come in hundredths of an inch, and multiplying by 0.72 converts them
    ''' to points. For example, an A4 width of 827 becomes 595.4 pt and a margin of 100 becomes 72
    ''' pt, so BorderRight is 523.4.
    ''' </summary>
    Public Sub PrinterInitialisieren()                            'wird durch mekro_druckfunktion angepasst

        PageProperties.BorderLeft = CSng(frmMainMDI.PrintDoc.DefaultPageSettings.Margins.Left * 0.72)
        PageProperties.BorderRight = CSng(frmMainMDI.PrintDoc.DefaultPageSettings.PaperSize.Width * 0.72 - frmMainMDI.PrintDoc.DefaultPageSettings.Margins.Right * 0.72)
        PageProperties.BorderTop = CSng(frmMainMDI.PrintDoc.DefaultPageSettings.Margins.Top * 0.72)
        PageProperties.BorderBottom = CSng(frmMainMDI.PrintDoc.DefaultPageSettings.PaperSize.Height * 0.72 - frmMainMDI.PrintDoc.DefaultPageSettings.Margins.Bottom * 0.72)
        PageProperties.BruttoWidth = PageProperties.BorderRight - PageProperties.BorderLeft
        PageProperties.BruttoHeight = PageProperties.BorderBottom - PageProperties.BorderTop
    End Sub
End Module
