' Reads the current module's label and control tables from the program database and applies them
' to the form in CurModul.CurForm. Label rows set the caption in the language column named by
' Sprache.LandesKennungInput, along with visibility, enabled state and font. Control rows set the
' validation settings of each MyTextBox, attach its input handlers, load and check its default
' value, and collect it in ColOfmyTextBoxes. SteuerelementeInitialisieren is the entry point, and
' it needs CurModul and Sprache to be set before it runs.
Imports System.Data
Imports System.Windows.Forms

Imports AllgemeineRoutinen.AllgemeineRoutinenClass
Imports MyDBCom.DBCommands

Module Mod_SteuerelementeInitialisieren

#Region "Defination der Variablen"
    ''' <summary>
    ''' Holds each MyTextBox configured by TextBoxInitialisieren, in table row order, so later group
    ''' checks can scan every box of the current form.
    ''' </summary>
    Public ColOfmyTextBoxes As New ArrayList
#End Region

#Region "Steuerelemente initialisieren (Werte die aus der Datenbank gelesen werden)"
    Sub SteuerelementeInitialisieren()
        Dim DB_Table_ControlInfo As New DataTable
        Dim DBSql As String

        Dim CurTabName As String
        ' The list is emptied first so that boxes from a previously initialised form do not remain
        ' in it.
        If ColOfmyTextBoxes IsNot Nothing Then
            ColOfmyTextBoxes.Clear()
        End If

        CurTabName = CurModul.TabName_Labels
        ' An empty table name skips that step, so a module may have labels only, text boxes only,
        ' or neither.
        If CurTabName <> "" Then
            ' The inner join on TextIndex adds one language column to each label row, and
            ' LabelInitialisieren reads that column as the caption; label rows with no matching
            ' Tab_Language entry are dropped.
            DBSql = "SELECT " & CurTabName & ".*, Tab_Language." & Sprache.LandesKennungInput & " FROM " & CurTabName & " INNER JOIN Tab_Language ON " & CurTabName & ".TextIndex = Tab_Language.TextIndex;"
            DB_Table_ControlInfo = getDataTableFromDB(DBSql, DBCom.ConProgrDB)
            LabelInitialisieren(DB_Table_ControlInfo)
        End If

        CurTabName = CurModul.TabName_Controls
        If CurTabName <> "" Then
            ' Text box rows need no language join, because their text comes from the Default
            ' column.
            DBSql = "SELECT " & CurTabName & ".* FROM " & CurTabName & ";"
            DB_Table_ControlInfo = getDataTableFromDB(DBSql, DBCom.ConProgrDB)
            TextBoxInitialisieren(DB_Table_ControlInfo)
        End If

    End Sub

    Sub LabelInitialisieren(ByVal DB_Table_ControlInfo As DataTable)
        Dim CurControl As Control
        Dim CurDBData As DataRow

        Dim CurFontName As String
        Dim CurFontSize As Single
        Dim CurFontstyle As FontStyle

        For Each CurDBData In DB_Table_ControlInfo.Rows
            CurControl = Get_Control(CurModul.CurForm, CStr(CurDBData.Item("ControlName")))
            ' Rows naming a control that is not on the form are passed over.
            If CurControl Is Nothing Then Continue For

            ' A null text in the language column gives an empty caption instead of an error.
            CurControl.Text = CStr(IIf(IsDBNull(CurDBData.Item(Sprache.LandesKennungInput)), "", CurDBData.Item(Sprache.LandesKennungInput)))
            CurControl.Visible = CurDBData.Item("Visible")
            CurControl.Enabled = CurDBData.Item("Enable")

            CurFontName = CStr(CurDBData.Item("Font"))
            CurFontSize = CSng(CurDBData.Item("Size"))
            ' Bold and Italic are combined into one style: for example Bold true and Italic false
            ' gives FontStyle.Bold, and both false gives the regular font.
            If CurDBData.Item("Bold") Or CurDBData.Item("Italic") Then
                If CurDBData.Item("Bold") Then
                    If CurDBData.Item("Italic") Then
                        CurFontstyle = FontStyle.Bold Or FontStyle.Italic
                    Else
                        CurFontstyle = FontStyle.Bold
                    End If
                Else
                    CurFontstyle = FontStyle.Italic
                End If
                CurControl.Font = New Font(CurFontName, CurFontSize, CurFontstyle)
            Else
                CurControl.Font = New Font(CurFontName, CurFontSize)
            End If

        Next

    End Sub

    ''' <summary>
    ''' Configures each control listed in the controls table that is a MyTextBox. TypeOf is False
    ''' for Nothing, so names not found on the form are skipped, as are controls of other types.
    ''' </summary>
    Sub TextBoxInitialisieren(ByVal DB_Table_ControlInfo As DataTable)
        Dim TextBox As MyControls.MyTextBox
        Dim CurControl As Control
        Dim CurDBData As DataRow

        For Each CurDBData In DB_Table_ControlInfo.Rows
            CurControl = Get_Control(CurModul.CurForm, CStr(CurDBData.Item("ControlName")))

            If TypeOf CurControl Is MyControls.MyTextBox Then
                TextBox = CurControl
                With TextBox
                    .GrpIndex = CurDBData.Item("GrpIndex")
                    If IsDBNull(CurDBData.Item("Format")) Then
                        .Format = ""
                    Else
                        .Format = CStr(CurDBData.Item("Format"))
                    End If
                    .InputTyp = CurDBData.Item("Type")
                    .MustInput = CurDBData.Item("MustInput")
                    .Linked = CStr(IIf(IsDBNull(CurDBData.Item("Linked")), "", CurDBData.Item("Linked")))
                    If IsDBNull(CurDBData.Item("Default")) Then
                        .DefaultValue = ""
                    Else
                        ' Defaults are stored with a point; when DecimalChar is "," a stored "2.5"
                        ' becomes "2,5" before it is shown.
                        If DecimalChar = "." Then
                            .DefaultValue = CurDBData.Item("Default")
                        Else
                            .DefaultValue = Replace(CurDBData.Item("Default"), ".", DecimalChar)
                        End If
                    End If
                    .MinDef = CurDBData.Item("MinDef")
                    .MaxDef = CurDBData.Item("MaxDef")
                    .MinDefInclude = CurDBData.Item("MinDefInclude")
                    .MaxDefInclude = CurDBData.Item("MaxDefInclude")

                    AddHandler TextBox.KeyPress, AddressOf TextBoxesKeySend
                    AddHandler TextBox.Click, AddressOf TextBoxesClick

                    ' The default becomes the starting text and is validated at once, so the error
                    ' provider shows a default that is out of range or missing.
                    TextBox.Text = .DefaultValue
                    Check_InputTextBox(TextBox)
                    SET_ErrorProvider(TextBox, TextBox.ErrorNr)
                End With

                Check_InputTextBox(TextBox)
                ' The box is added only after its settings are loaded, so group checks see its
                ' ErrorNr.
                ColOfmyTextBoxes.Add(TextBox)
            End If
        Next

    End Sub

#End Region

End Module
