''' <summary>
''' Finds and sets radio buttons on forms and restyles a control's font to show its checked state.
''' set_ActivRadioButton checks a named control on CurCalModul.CurForm via Get_Control, while
''' search_RadioButtonForActivating walks the control tree itself: it tests only controls without
''' children, so a matching container is never checked, and it stops at the first radio button it
''' checks. get_SelectedRadioButton and DeactivateAllRadioButtons look only at one container's
''' direct children, and the former returns Nothing when none is checked. RadioButtonCheckedChanced
''' passes Checked to set_FontSelectedControl, which rebuilds the font with the same name, size and
''' italic flag and switches Bold.
''' </summary>
Module Mod_RadioButtonsVerwalten

    Public Sub set_ActivRadioButton(ByVal optName As String)
        Dim curControl As Control
        curControl = Get_Control(CurCalModul.CurForm, optName)
        If Not IsNothing(curControl) Then
            If TypeOf (curControl) Is RadioButton Then
                Dim curOpt As RadioButton
                curOpt = CType(curControl, RadioButton)
                curOpt.Checked = True
            End If
        End If
    End Sub

    Public Function search_RadioButtonForActivating(ByVal CurControl As Windows.Forms.Control, ByVal NameOfSearchedControl As String) As Boolean
        'Search into SteuerelementeListe for searchControl
        If CurControl.Controls.Count Then
            For Each curSubControl As Control In CurControl.Controls
                If search_RadioButtonForActivating(curSubControl, NameOfSearchedControl) Then
                    Return True
                End If
            Next
            Return False
        Else
            'SearchCurControl
            If CurControl.Name = NameOfSearchedControl Then
                If TypeOf (CurControl) Is RadioButton Then
                    Dim curOptionBut As RadioButton
                    curOptionBut = CType(CurControl, RadioButton)
                    curOptionBut.Checked = True
                    Return True
                End If
            End If
        End If
        Return False
    End Function

    Public Function get_SelectedRadioButton(ByVal GrpControl As Control) As RadioButton
        For Each mCtl As Control In GrpControl.Controls
            If TypeOf (mCtl) Is RadioButton Then
                Dim rdb As RadioButton = CType(mCtl, RadioButton)
                If rdb.Checked Then
                    Return rdb
                End If
            End If
        Next
    End Function

    Public Sub DeactivateAllRadioButtons(ByVal GrpControl As Control)
        Dim mCtl As Control
        For Each mCtl In GrpControl.Controls
            If TypeOf (mCtl) Is RadioButton Then
                Dim rdb As RadioButton
                rdb = CType(mCtl, RadioButton)
                rdb.Checked = False
            End If
        Next
    End Sub

    Public Sub RadioButtonCheckedChanced(ByVal RB As RadioButton)
        set_FontSelectedControl(RB, RB.Checked)
    End Sub

    Public Sub set_FontSelectedControl(ByVal CurCon As Control, ByVal fBold As Boolean)
        Dim szFont As String, bSize As Single, bItalic As Boolean
        szFont = CurCon.Font.Name
        bSize = CurCon.Font.Size
        bItalic = CurCon.Font.Italic
        Dim newItalic As FontStyle
        If bItalic = True Then : If fBold = True Then : newItalic = FontStyle.Bold Or FontStyle.Italic
            Else : newItalic = FontStyle.Italic : End If
        Else : If fBold = True Then : newItalic = FontStyle.Bold : Else : newItalic = FontStyle.Regular : End If
        End If
        CurCon.Font = New Font(szFont, bSize, newItalic)
    End Sub

End Module
