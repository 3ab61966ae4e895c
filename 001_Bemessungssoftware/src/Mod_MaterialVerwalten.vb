''' <summary>
''' Loads the material classes into the global MaterialListe and uses that list to fill combo boxes.
''' It fills them with a module's allowed materials, and with the strength classes (FKL) of a chosen
''' material, written into one of three parallel lists. GlobaleMateriallisteEinlesen must run before
''' ListeMaterialItialisieren and get_MaterialListIndex, because both search MaterialListe. Combo
''' entries are the localized names from Sprache.LandesKennungInput, and get_MaterialListIndex maps
''' a name back to its record. The list and the combo must therefore be built in the same language.
''' check_If_NKL_is_Okay reads a class number from the first Tag character of each radio button in a
''' group.
''' </summary>
Module Mod_MaterialVerwalten
    Public MaterialListe() As PrivateDatensatzMaterial
    Public Structure PrivateDatensatzMaterial
        Dim Name As String
        Dim Index As Integer
        Dim IndexTabM1 As Integer
        Dim IndexTabM2 As Integer
        Dim Spaltgefahr As Boolean
        Dim HWS As Boolean
        Dim DefaulFKL As Integer
    End Structure
    Public Structure PrivateMaterialeigenschaftenBauteil
        Dim Material As PrivateDatensatzMaterial

        Dim FKL As PrivateListeFKLn
        Dim charWerte As StatikCharakteristischeWerte
        Dim Lockleibung As StatikParameterLochleibungsfestigkeit
        Dim k_mod As Single
    End Structure
    Public Structure PrivatePropertiesSelectedMaterial

        Dim Mat As PrivateDatensatzMaterial
        Dim FKL_ID As Integer
        Dim NameFKL As String
    End Structure

    Public Sub GlobaleMateriallisteEinlesen()
        Dim i As Integer
        Dim SQL As String
        Dim MyRS1 As DataTable

        SQL = "SELECT * FROM MaterialKlassen ORDER BY IndexMatGrp;"
        MyRS1 = MyDBCom.DBCommands.getDataTableFromDB(SQL, DBCom.ConNormDB)

        ' The upper bound is count - 1. With no rows this is -1, an empty array, and the later
        ' loops over it do not run.
        ReDim MaterialListe(MyRS1.Rows.Count - 1)

        For Each MyRS1_Row As DataRow In MyRS1.Rows
            With MaterialListe(i)
                .Index = MyRS1_Row.Item("IndexMatGrp")
                .Name = MyRS1_Row.Item(Sprache.LandesKennungInput)
                .IndexTabM1 = MyRS1_Row.Item("IndexTabM1")
                .IndexTabM2 = MyRS1_Row.Item("IndexTabM2")
                .Spaltgefahr = MyRS1_Row.Item("Spaltgefahr")
                .HWS = MyRS1_Row.Item("HWS")
                ' A null default class is stored as 0. listeFKLInitialisieren then falls back to
                ' the first entry unless some FKL row has index 0.
                .DefaulFKL = IIf(IsDBNull(MyRS1_Row.Item("Default")), 0, MyRS1_Row.Item("Default"))
            End With
            i = i + 1
        Next

    End Sub
    Public Sub ListeMaterialItialisieren(ByVal dd_Mat As ComboBox, ByVal CurKey As String)
        Dim i As Integer
        Dim SQL As String
        Dim MyRS1 As DataTable
        ' The combo follows the Nr order of this module's rows. A MaterialNr with no matching
        ' Index in MaterialListe adds nothing.
        SQL = "SELECT * FROM Tab_ModulMatKombi WHERE ModulIndex='" & Replace(CurKey, "'", "''") & "' ORDER BY Nr;"
        MyRS1 = MyDBCom.DBCommands.getDataTableFromDB(SQL, DBCom.ConProgrDB)

        dd_Mat.Items.Clear()

        For Each MyRS1_Row As DataRow In MyRS1.Rows
            For i = 0 To UBound(MaterialListe)
                If MyRS1_Row.Item("MaterialNr") = MaterialListe(i).Index Then
                    dd_Mat.Items.Add(MaterialListe(i).Name)
                    Exit For
                End If
            Next i
        Next

        ' Requires at least one item; setting SelectedIndex 0 on an empty ComboBox throws
        ' ArgumentOutOfRangeException.
        dd_Mat.SelectedIndex = 0
    End Sub
    Public Function get_MaterialListIndex(ByVal CurMatName As String) As PrivateDatensatzMaterial
        Dim i As Integer
        For i = 0 To UBound(MaterialListe)
            ' The first entry with that name is returned. If no name matches, the function ends
            ' without Return and yields a default structure with Name Nothing and all numbers 0.
            If CurMatName = MaterialListe(i).Name Then
                Return MaterialListe(i)

            End If
        Next i
    End Function
    Public Structure PrivateListeFKLn
        Dim Index As Integer
        Dim Name As String
        Dim Teil2 As Boolean
        Dim MaxMatNKL As Integer
    End Structure

    Public Liste1FKL() As PrivateListeFKLn
    Public Liste2FKL() As PrivateListeFKLn
    Public Liste3FKL() As PrivateListeFKLn
    ''' <summary>
    ''' ListenNr chooses which of Liste1FKL, Liste2FKL or Liste3FKL is rebuilt, so three independent
    ''' selections can coexist. Items are added in array order, so the combo's SelectedIndex is also
    ''' the index into the rebuilt list.
    ''' </summary>
    Public Sub listeFKLInitialisieren(ByVal dd_FKL As ComboBox, ByVal SelectedMat As PrivateDatensatzMaterial, ByVal ListenNr As Integer)
        Dim SQL As String
        Dim MyRS1 As DataTable
        Dim i As Integer
        SQL = "SELECT * FROM FestigkeitenTeil1 " &
                "WHERE IndexMatGrp=" & SelectedMat.Index & " " &
                "ORDER BY IndexNR;"

        MyRS1 = MyDBCom.DBCommands.getDataTableFromDB(SQL, DBCom.ConNormDB)
        'Den ComboBox leeren
        dd_FKL.Items.Clear()

        '! Liste 1
        If ListenNr = 1 Then
            ReDim Liste1FKL(MyRS1.Rows.Count - 1)
            For Each MyRS1_Row As DataRow In MyRS1.Rows
                With Liste1FKL(i)
                    .Index = MyRS1_Row.Item("IndexNr")
                    .Name = MyRS1_Row.Item("FKL_" & Sprache.LandesKennungInput)
                    .Teil2 = MyRS1_Row.Item("Teil2")
                    .MaxMatNKL = MyRS1_Row.Item("MaxNKL")

                    dd_FKL.Items.Add(.Name)
                    ' If several rows carry the default index, the last of them stays selected.
                    If .Index = SelectedMat.DefaulFKL Then
                        dd_FKL.SelectedIndex = i
                    End If
                End With
                i = i + 1
            Next
        ElseIf ListenNr = 2 Then
            ReDim Liste2FKL(MyRS1.Rows.Count - 1)
            For Each MyRS1_Row As DataRow In MyRS1.Rows
                With Liste2FKL(i)
                    .Index = MyRS1_Row.Item("IndexNr")
                    .Name = MyRS1_Row.Item("FKL_" & Sprache.LandesKennungInput)
                    .Teil2 = MyRS1_Row.Item("Teil2")
                    .MaxMatNKL = MyRS1_Row.Item("MaxNKL")
                    dd_FKL.Items.Add(.Name)
                    If .Index = SelectedMat.DefaulFKL Then
                        dd_FKL.SelectedIndex = i
                    End If
                End With
                i = i + 1
            Next
            'Liste 3
        ElseIf ListenNr = 3 Then
            ReDim Liste3FKL(MyRS1.Rows.Count - 1)
            For Each MyRS1_Row As DataRow In MyRS1.Rows
                With Liste3FKL(i)
                    .Index = MyRS1_Row.Item("IndexNr")
                    .Name = MyRS1_Row.Item("FKL_" & Sprache.LandesKennungInput)
                    .Teil2 = MyRS1_Row.Item("Teil2")
                    .MaxMatNKL = MyRS1_Row.Item("MaxNKL")
                    dd_FKL.Items.Add(.Name)
                    If .Index = SelectedMat.DefaulFKL Then
                        dd_FKL.SelectedIndex = i
                    End If
                End With
                i = i + 1
            Next
        End If
        'Erste Initialisieren
        If dd_FKL.SelectedIndex = -1 Then dd_FKL.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Each radio button's class is the first character of its Tag. Radios whose class is above NKl
    ''' are disabled. The others are re-enabled only when the Tag is a single character, so longer
    ''' tags keep their current state. The function returns False when the checked radio exceeds
    ''' NKl, and then checks the radio of class 1. For example, with NKl = 2 and Tag "3" checked,
    ''' that radio is disabled, the result is False, and class 1 gets selected.
    ''' </summary>
    Public Function check_If_NKL_is_Okay(ByVal CurGrp As GroupBox, ByVal NKl As Integer) As Boolean
        Dim curControl As Control
        Dim curRadio As RadioButton
        check_If_NKL_is_Okay = True
        Dim lstRadio0 As RadioButton
        For Each curControl In CurGrp.Controls
            If TypeOf curControl Is RadioButton Then
                curRadio = curControl
                If curRadio.Checked And Val(Left(curRadio.Tag, 1)) > NKl Then check_If_NKL_is_Okay = False
                ' If several radios have class 1, the last one in the Controls order is kept.
                If Val(Left(curRadio.Tag, 1)) = 1 Then
                    lstRadio0 = curControl
                End If

                If Val(Left(curRadio.Tag, 1)) > NKl Then
                    curRadio.Enabled = False
                ElseIf Len(curRadio.Tag) = 1 Then
                    curRadio.Enabled = True
                End If
            End If
        Next
        ' Checking this radio clears the other radios in the same group, because WinForms radio
        ' buttons in one container are mutually exclusive.
        If Not check_If_NKL_is_Okay Then lstRadio0.Checked = True

    End Function

End Module
