' Shows a generated calculation report in a text control as a print preview, where it can be
' zoomed, printed or saved. On load, the control is sized and its page layout set, the report's
' bitmaps are written to disk, and a Word template is loaded with its header and footer merge
' fields filled in. The body is then built from an XML file named after the current module's print
' key. Resize and Paint keep the control's size in step with the window through the shared _width
' and _height fields. FormClosing deletes the bitmap files that Load wrote.
Imports TXTextControl
Imports TextDarstellungMitTXTextControl

Public Class frm_DruckVorschauMitTXTextControl
    Inherits System.Windows.Forms.Form
#Region "Variablendeklarationen"
    ''' <summary>
    ''' Toggled by Button8 and first applied at the end of TextControlInitialisieren, so the grid
    ''' lines start hidden.
    ''' </summary>
    Dim IsGridLines As Boolean = False
    ''' <summary>
    ''' The usable page width that is passed to XmlZuTextControl. It is only valid after
    ''' TextControlInitialisieren has run.
    ''' </summary>
    Dim SeitenBreite As Integer
#End Region
#Region " Windows Form-Designer generierter Code "

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem InitializeComponent-Aufruf hinzu.

    End Sub
#End Region
    Private Sub TextControlInitialisieren()

        ' Sizes the text control from whichever form is active, or from the main window while the
        ' application is not in the foreground; Resize and Paint repeat this so the control follows
        ' the window.
        Dim AktivesFenster As Form = If(Form.ActiveForm, frmMainMDI)
        _width = AktivesFenster.Width - 24
        _height = AktivesFenster.Height - 88

        xTextControl_Ausgabe.Width = _width
        xTextControl_Ausgabe.Height = _height

        'Calculate the size of the PrintableArea
        For i As Integer = 1 To xTextControl_Ausgabe.Sections.Count

            xTextControl_Ausgabe.Sections(i).Format.PageSize = New Size(827, 1169)
            xTextControl_Ausgabe.Sections(i).Format.PageMargins = New PageMargins(60, 60, 80, 80)

        Next
        ' Takes the page width between the left and right margins and scales it by 0.254. For
        ' example, a width of 707 gives 179.578, which CInt rounds to 180.
        SeitenBreite = CInt((xTextControl_Ausgabe.Sections(1).Format.PageSize.Width - xTextControl_Ausgabe.Sections(1).Format.PageMargins.Left - _
                       xTextControl_Ausgabe.Sections(1).Format.PageMargins.Right) * 2.54 / 10)
        TextControlAllgemeineRoutinen.GridLinesEinAus(IsGridLines, xTextControl_Ausgabe)
    End Sub
    ''' <summary>
    ''' Last computed size of the control, shared by TextControlInitialisieren, Resize and Paint.
    ''' Resize and Paint reuse it while no form is active.
    ''' </summary>
    Private _width As Integer
    Private _height As Integer

    Private Sub frm_DruckVorschauMitTXTextControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Must run first, because SeitenBreite is set here and handed on further down.
        TextControlInitialisieren()

        '****************************************************************************************
        'Bild sichern
        For i As Integer = 0 To BMPCollection.Count - 1
            Dim pic As System.Drawing.Bitmap
            pic = BMPCollection(i)
            pic.Save(Replace(MyPath, "\", "/") & "pic" & i & ".bmp")
        Next

        Dim lSettings As New LoadSettings()
        lSettings.ApplicationFieldFormat = CType(7, TXTextControl.ApplicationFieldFormat)
        ' Only fields of these two type names are recognised when loading, so the MERGEFIELD
        ' entries can be matched below.
        lSettings.ApplicationFieldTypeNames = New String() {"MERGEFIELD", "PRINTDATE"}
        xTextControl_Ausgabe.Load(MyPath & "TemplateMELLENIA.docx", TXTextControl.StreamType.WordprocessingML, lSettings)

        ' Only fields inside headers and footers are filled in. Merge fields in the body keep
        ' their template text.
        For Each xSection As TXTextControl.Section In xTextControl_Ausgabe.Sections
            For Each HeaderFooter As TXTextControl.HeaderFooter In xSection.HeadersAndFooters
                For Each oTextField As TXTextControl.ApplicationField In HeaderFooter.ApplicationFields
                    ' A field is matched by its first parameter, the merge field name. Any other
                    ' MERGEFIELD is left unchanged.
                    If oTextField.TypeName = "MERGEFIELD" AndAlso oTextField.Parameters(0) = "PROJEKT_POSITION" Then
                        oTextField.Text = CurProject.ProjectName & " [" & CurPosition.CurPosProperties.PositionName & "]"
                    End If
                    If oTextField.TypeName = "MERGEFIELD" AndAlso oTextField.Parameters(0) = "PROGRAMM_NAME" Then
                        oTextField.Text = PROGRAMM_NAME
                    End If
                Next
            Next
        Next

        ' The XML source is chosen by the current module's PrintKey, for example PrintKey "X"
        ' reads MyPath & "X.xml".
        Dim XMlPath As String = MyPath & CurCalModul.PrintKey & ".xml"
        Dim XmlZuTextControl As New TextDarstellungMitTXTextControl.XmlZuTextControl(xTextControl_Ausgabe, XMlPath, DBCom, Sprache)
        ' These properties are all set before behandleRoot, so they are in place when the body is
        ' built from the XML.
        XmlZuTextControl.OutputVariables = OutputVariables
        XmlZuTextControl.BMPCollection = BMPCollection
        XmlZuTextControl.MyPath = MyPath
        XmlZuTextControl.SeitenBreite = SeitenBreite
        XmlZuTextControl.behandleRoot()

        ' Changing the index raises SelectedIndexChanged, which applies the initial zoom factor.
        cbox_Zoom.SelectedIndex = 1
    End Sub
    ''' <summary>
    ''' Uses the main window's shared SaveFileDialog. Returns True only when the user confirms with
    ''' OK, and the chosen name and FilterIndex stay on that dialog for the caller.
    ''' </summary>
    Private Function AusgabeExport() As Boolean
        With frmMainMDI.SaveFileDialog
            .OverwritePrompt = True
            .CheckFileExists = False
            .CheckPathExists = False
            .CreatePrompt = False
            .AddExtension = True
            .FileName = CurProject.ProjectName & "-" & CurPosition.CurPosProperties.PositionName
            .DefaultExt = "pdf"
            .Filter = "AdobePDF|*.pdf|Word|*.doc|RichText|*.rtf"
            .Title = "Ausgabe speichern"
            If .ShowDialog() = DialogResult.OK Then
                Return True
            Else
                Return False
            End If
        End With
    End Function

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If AusgabeExport() = True Then
            ' FilterIndex counts from 1 in the order of the Filter string: 1 is PDF, 2 is Word, 3
            ' is RTF. Any other value saves nothing.
            Select Case frmMainMDI.SaveFileDialog.FilterIndex
                Case 1
                    xTextControl_Ausgabe.Save(frmMainMDI.SaveFileDialog.FileName, TXTextControl.StreamType.AdobePDF)
                Case 2
                    xTextControl_Ausgabe.Save(frmMainMDI.SaveFileDialog.FileName, TXTextControl.StreamType.MSWord)
                Case 3
                    xTextControl_Ausgabe.Save(frmMainMDI.SaveFileDialog.FileName, TXTextControl.StreamType.RichTextFormat)
            End Select
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' A bare file name with no folder is resolved against the process's current directory, not
        ' MyPath.
        xTextControl_Ausgabe.Save(CurProject.ProjectName & " " & CurPosition.CurPosProperties.PositionName & ".doc", StreamType.MSWord)
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        xTextControl_Ausgabe.Print("printDocument")
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        xTextControl_Ausgabe.ZoomFactor = 100
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        xTextControl_Ausgabe.ZoomFactor = 50
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        xTextControl_Ausgabe.ZoomFactor = 200
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        xTextControl_Ausgabe.ZoomFactor = 150
    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' The same flag is passed on, so the state stays in step with what the control shows.
        IsGridLines = Not (IsGridLines)
        TextControlAllgemeineRoutinen.GridLinesEinAus(IsGridLines, xTextControl_Ausgabe)
    End Sub

    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Like Button2, this writes to the current directory, here as PDF.
        xTextControl_Ausgabe.Save(CurProject.ProjectName & " " & CurPosition.CurPosProperties.PositionName & ".pdf", StreamType.AdobePDF)
    End Sub

    Private Sub frm_DruckVorschauMitTXTextControl_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' ActiveForm is Nothing while the application is not in the foreground. The last known
        ' size is then reused. It is read once, as it can change between two reads.
        Dim AktivesFenster As Form = Form.ActiveForm
        If Not AktivesFenster Is Nothing Then
            _width = AktivesFenster.Width - 24
            _height = AktivesFenster.Height - 88
        End If

        xTextControl_Ausgabe.Width = _width
        xTextControl_Ausgabe.Height = _height

    End Sub

    ''' <summary>
    ''' Repeats the Resize logic on every repaint, so the control also follows size changes that
    ''' raise no Resize event.
    ''' </summary>
    Private Sub frm_DruckVorschauMitTXTextControl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim AktivesFenster As Form = Form.ActiveForm
        If Not AktivesFenster Is Nothing Then
            _width = AktivesFenster.Width - 24
            _height = AktivesFenster.Height - 88
        End If
        xTextControl_Ausgabe.Width = _width
        xTextControl_Ausgabe.Height = _height

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbox_Zoom.SelectedIndexChanged
        ' Drops the last character of the selected entry, for example "150%" becomes "150" and
        ' then 150. An entry without a trailing character would lose a digit.
        Dim myZoom As Integer = CInt(Mid(cbox_Zoom.SelectedItem, 1, Len(cbox_Zoom.SelectedItem) - 1))
        xTextControl_Ausgabe.ZoomFactor = myZoom
    End Sub
    Private Sub frm_DruckVorschauMitTXTextControl_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Uses the unaltered MyPath, while Load saved with forward slashes. On Windows, both forms
        ' point to the same files.
        For i As Integer = 0 To BMPCollection.Count - 1
            If System.IO.File.Exists(MyPath & "pic" & i & ".bmp") Then
                System.IO.File.Delete(MyPath & "pic" & i & ".bmp")
            End If
        Next
    End Sub
End Class
