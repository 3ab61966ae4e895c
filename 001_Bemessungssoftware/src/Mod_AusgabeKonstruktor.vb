' Builds output elements. It looks up variable values, reads formula code from Tab_Formeln in the
' norm database, and reads texts from Tab_Language in the output language of the program database.
' It also draws metafiles and bitmaps at a running base point. Both drawing routines parse options
' from a comma-separated control string and draw only when Output is True. They can move
' BasePnt.Y, which is passed ByRef, so the caller can place the next element underneath. A False
' Output lets a caller measure the layout without painting anything.
Option Explicit On
Imports System.Drawing.Printing
Imports System.Data
Module Mod_AusgabeKonstruktor

#Region "Holt den Wert des angefragten Variablennamens aus der Liste der Variablen"
    Public ReadOnly Property VariableValueForOutput(ByVal CurVarName As String) As String
        Get
            ' Delegates to the OutputVariables collection of Mod_AusgabeFormel, indexed by name,
            ' so an unknown name behaves however that collection does.
            Return Mod_AusgabeFormel.OutputVariables(CurVarName)
        End Get
    End Property
#End Region

#Region "Aktuellen Code der aktuellen Formel in Tab_Formeln aufsuchen"
    Public ReadOnly Property FormulaCodeFromDB(ByVal CurFormulaNr As String) As String
        Get
            Dim SQL As String
            Dim CurRow As System.Data.DataRow

            ' Doubling single quotes keeps the formula number inside the SQL string literal.
            SQL = "SELECT * FROM Tab_Formeln WHERE FormelNr='" & Replace(CurFormulaNr, "'", "''") & "';"
            ' Only the first matching row is used, and an empty result makes Rows(0) throw.
            CurRow = DBCommands.getDataTableFromDB(SQL, DBCom.ConNormDB).Rows(0)

            Return CStr(CurRow.Item("FormelCode"))
        End Get
    End Property
#End Region

#Region "Aktuelles Textelement holen"
    Public ReadOnly Property TextElement(ByVal CurTextID As String) As String
        Get
            ' The selected column is the output language code, so the text comes back in the
            ' output language, not the input language.
            Dim SQL As String = "SELECT " & Sprache.LandesKennungOutput & " FROM Tab_Language WHERE TextIndex='" & Replace(CurTextID, "'", "''") & "';"
            Dim CurRow As DataRow = DBCommands.getDataTableFromDB(SQL, DBCom.ConProgrDB).Rows(0)
            ' A DBNull cell becomes an empty string, so missing translations print as nothing.
            Return CStr(IIf(IsDBNull(CurRow.Item(Sprache.LandesKennungOutput)), "", CurRow.Item(Sprache.LandesKennungOutput)))
        End Get

    End Property
#End Region

#Region "WMF einlesen und ausgeben"
    Public Sub draw_WMFFromFile(ByVal PrinterArea As Graphics, ByRef BasePnt As Point, ByVal CurText As String, ByVal Output As Boolean)
        Dim CurPosition As Integer
        Dim CurPosition1 As Integer
        Dim FilePath As String
        Dim Metafile As System.Drawing.Imaging.Metafile
        ' The path runs from just after "FILE=" to the next comma or the end of the text; e.g.
        ' "FILE=a.wmf,X" gives start 6, comma 11, length 5, "a.wmf".
        CurPosition = InStr(CurText, "FILE=") + 5
        CurPosition1 = InStr(CurPosition, CurText, ",")
        If CurPosition1 = 0 Then CurPosition1 = Len(CurText) + 1
        FilePath = Mid(CurText, CurPosition, CurPosition1 - CurPosition)
        ' The path is relative to MyPath.
        Metafile = New System.Drawing.Imaging.Metafile(MyPath & FilePath)

        If Output Then
            PrinterArea.DrawImage(Metafile, BasePnt)
        End If
        ' Y advances by the metafile height even when Output is False, so a measuring pass and a
        ' drawing pass end at the same position.
        BasePnt.Y = BasePnt.Y + Metafile.Height
        ' Disposing releases the metafile file once its height has been read.
        Metafile.Dispose()
    End Sub
#End Region

#Region "Grafik aus Liste holen, Größe ermitteln und ausgeben"
    Public Sub draw_ImageFromList(ByVal PrinterArea As Graphics, ByRef BasePnt As Point, ByVal CurText As String, ByVal Output As Boolean)

        Dim CurPosition As Integer
        Dim CurPosition1 As Integer
        Dim CurPicNr As Integer
        Dim CurPic As Image
        Dim CurWith As Single
        Dim CurScale As Single
        Dim CurHeight As Single
        Dim Isotrop As Boolean = True
        Dim TargetRect As Rectangle
        Dim SourceRect As Rectangle

        ' Here CurPosition1 is the last character of the number (inclusive end); e.g.
        ' "NR=3,WIDTH=50" gives start 4, comma 5, end 4, number "3".
        CurPosition = InStr(CurText, "NR=") + 3
        CurPosition1 = InStr(CurPosition, CurText, ",")
        If CurPosition1 = 0 Then CurPosition1 = Len(CurText) Else CurPosition1 = CurPosition1 - 1
        CurPicNr = CInt(Val(Mid(CurText, CurPosition, CurPosition1 - CurPosition + 1)))
        ' The value 99999 selects LogoBMP instead of an entry in BMPCollection.
        If CurPicNr = 99999 Then
            CurPic = LogoBMP
        Else
            CurPic = CType(BMPCollection(CurPicNr), Image)
        End If
        ' CurScale first holds the natural width in points (pixels / dpi * 72; 300 px at 150 dpi
        ' gives 144) and CurHeight the natural height; below, CurScale is replaced by target width
        ' / natural width.
        CurScale = CurPic.Width / CurPic.HorizontalResolution * 72
        CurHeight = CurPic.Height / CurPic.VerticalResolution * 72

        'Breite ermitteln
        CurPosition = InStr(CurText, "WIDTH=")
        ' Width precedence: WIDTH= gives an absolute width; otherwise SCALE= gives a percentage of
        ' BruttoWidth (0 meaning natural size); with neither, the image stretches from BasePnt.X
        ' to BruttoWidth.
        If CurPosition = 0 Then
            CurPosition = InStr(CurText, "SCALE=")
            If CurPosition = 0 Then
                Isotrop = False
                CurWith = PageProperties.BruttoWidth - BasePnt.X
                CurScale = CurWith / CurScale
            Else
                CurPosition = CurPosition + 6
                CurPosition1 = InStr(CurPosition, CurText, ",")
                If CurPosition1 = 0 Then
                    CurPosition1 = Len(CurText)
                Else
                    CurPosition1 = CurPosition1 - 1
                End If
                ' SCALE=0 keeps the natural width, a factor of 1, and is the only path that leaves
                ' Isotrop True.
                If CType(Mid(CurText, CurPosition, CurPosition1 - CurPosition + 1), Single) = 0 Then
                    CurWith = CurScale
                    CurScale = CurWith / CurScale
                Else
                    Isotrop = False
                    ' E.g. SCALE=50 with BruttoWidth 600 gives width 300; with natural width 144
                    ' the factor is about 2.08.
                    CurWith = CType(Mid(CurText, CurPosition, CurPosition1 - CurPosition + 1), Single) / 100 * PageProperties.BruttoWidth
                    CurScale = CurWith / CurScale
                End If
            End If
        Else
            Isotrop = False
            CurPosition = CurPosition + 6
            CurPosition1 = InStr(CurPosition, CurText, ",")
            If CurPosition1 = 0 Then
                CurPosition1 = Len(CurText)
            Else
                CurPosition1 = CurPosition1 - 1
            End If
            ' The WIDTH value is taken as is, in the same units as BruttoWidth.
            CurWith = CType(Mid(CurText, CurPosition, CurPosition1 - CurPosition + 1), Single)
            CurScale = CurWith / CurScale
        End If

        CurPosition = InStr(CurText, "HEIGHT=")
        ' Without HEIGHT= the height is scaled by the width factor, keeping the aspect ratio; with
        ' HEIGHT= the value is divided by 100 and used directly, e.g. HEIGHT=5000 gives 50.
        If CurPosition = 0 Then
            CurHeight = CurScale * CurHeight

        Else
            Isotrop = False

            CurPosition = CurPosition + 7
            CurPosition1 = InStr(CurPosition, CurText, ",")
            If CurPosition1 = 0 Then
                CurPosition1 = Len(CurText)
            Else
                CurPosition1 = CurPosition1 - 1
            End If

            CurHeight = CType(Mid(CurText, CurPosition, CurPosition1 - CurPosition + 1), Single) / 100
        End If

        SourceRect = New Rectangle(0, 0, CurPic.Width, CurPic.Height)
        ' Rectangle takes integers, so the Single width and height are converted implicitly
        ' because Option Strict is not on here.
        TargetRect = New Rectangle(BasePnt.X, BasePnt.Y, CurWith, CurHeight)

        If Output Then
            ' An isotropic image is drawn at its own size from its resolution; every other case is
            ' stretched into TargetRect from the whole source bitmap in pixels.
            If Isotrop Then
                PrinterArea.DrawImage(CurPic, BasePnt)
            Else
                PrinterArea.DrawImage(CurPic, TargetRect, SourceRect, GraphicsUnit.Pixel)
            End If
        End If

        CurPosition = InStr(CurText, "ADD_DY")
        ' Unlike the metafile routine, Y advances only when "ADD_DY" appears somewhere in the
        ' control text; a non-zero InStr result counts as True.
        If CurPosition Then BasePnt.Y = CType(BasePnt.Y + CurHeight, Integer)

    End Sub
#End Region
End Module
