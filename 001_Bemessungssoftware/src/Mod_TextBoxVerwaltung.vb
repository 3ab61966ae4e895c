' Handles the input behaviour and validation of MyTextBox controls. A key press swaps the opposite
' decimal separator for DecimalChar; entering highlights the box and selects its text; leaving
' restores the colour, adds a leading zero and validates. Check_InputTextBox writes an error code
' to ERR_TBox and the box's ErrorNr, and SET_ErrorProvider turns such a code into a message from
' Tab_ErrProvider on the main form's error provider. CurEvent records whether the last check came
' from a change or a leave, and CursorClickEntry carries the mouse state from Enter to the
' following Click.
Imports System.Data
Imports System.Windows.Forms

Imports MyDBCom.DBCommands
Imports TXTextControl
Imports AllgemeineRoutinen.AllgemeineRoutinenClass
Imports MyControls

Module Mod_TextBoxVerwaltung

#Region "Defination (Const / Variable)"
    ''' <summary>
    ''' These are InputTyp values; only EINGABE_ZAHL gets content checks.
    ''' </summary>
    Public Const EINGABE_ZAHL = 0
    Public Const EINGABE_TEXT = 1
    Public Const EINGABE_PARA = 2

    Public ERR_TBox As Integer
    ''' <summary>
    ''' Error codes are stored in ErrorNr and used as TextIndex in Tab_ErrProvider.
    ''' </summary>
    Public Const ERR_TBOX_NONE = 0
    Public Const ERR_TBOX_TYP = 1
    Public Const ERR_TBOX_DEF = 2
    Public Const ERR_TBOX_INPUTISMISSING = 3


    Private Const TBOX_CHANGE = 0
    Private Const TBOX_LEAVE = 1
    ''' <summary>
    ''' CurEvent starts at TBOX_CHANGE, which is 0, until a box is left. It decides whether
    ''' Check_InputTextBox rewrites the text.
    ''' </summary>
    Private CurEvent As Integer

    ''' <summary>
    ''' Set on Enter when the left mouse button is down. The Click that follows then selects all the
    ''' text again, and every Click clears the flag so later clicks place the caret normally.
    ''' </summary>
    Private CursorClickEntry As Boolean
    Private CurTextBox As MyTextBox
#End Region

    Public Sub TextBoxesKeySend(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim TBox As MyTextBox
        TBox = sender
        ' The pressed character is suppressed and DecimalChar is inserted in its place; for
        ' example "." typed with DecimalChar "," gives ",".
        If e.KeyChar = OpositDecimalChar Then
            e.Handled = True
            TBox.SelectedText = DecimalChar
        End If
    End Sub

    Sub TextBoxesChange(ByVal TBox As MyTextBox)
        ' Marking the event as a change lets the check run without reformatting the text.
        CurEvent = TBOX_CHANGE
        Check_InputTextBox(TBox)
    End Sub

    Sub TextBoxesClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TBox As MyTextBox
        TBox = sender
        If CursorClickEntry Then
            With TBox
                .SelectAll()
                .BackColor = ActivatedButtonColor
            End With
        End If
        CursorClickEntry = False
    End Sub

    Sub TextBoxesEnter(ByVal TBox As MyTextBox)
        If Control.MouseButtons = MouseButtons.Left Then
            CursorClickEntry = True
        Else
            CursorClickEntry = False
        End If

        CurTextBox = TBox
        With TBox
            .SelectAll()
            .BackColor = ActivatedButtonColor
        End With
    End Sub


    Sub TextBoxesLeave(ByVal TBox As MyTextBox)

        If TBox.Text <> "" Then
            ' For example ",5" becomes "0,5" when DecimalChar is ",". A lone separator is left as
            ' it is, because the empty rest is not numeric.
            If Left(TBox.Text, 1) = DecimalChar And IsNumeric(Microsoft.VisualBasic.Right(TBox.Text, Len(TBox.Text) - 1)) Then
                TBox.Text = "0" & TBox.Text
            End If
        End If

        TBox.BackColor = Color.FromArgb(255, 255, 255)
        CurEvent = TBOX_LEAVE
        ' BoxLeft keeps an existing ErrorNr when the box's own check passes.
        Check_InputTextBox(TBox, True)
    End Sub

    ''' <summary>
    ''' Returns False as soon as any box in group CurGrp has a nonzero ErrorNr. The collection is
    ''' late-bound, and an empty collection gives True.
    ''' </summary>
    Function check_IfIndexGrpIsOK(ByVal CurGrp As Integer, ByVal CurColOfmyTextBoxes As Object) As Boolean
        Dim i As Integer
        Dim CurTextBox As MyTextBox

        For i = 0 To CurColOfmyTextBoxes.Count - 1
            CurTextBox = CurColOfmyTextBoxes.Item(i)
            With CurTextBox
                If .GrpIndex = CurGrp And .ErrorNr <> 0 Then
                    Return False
                End If
            End With
        Next

        Return True
    End Function

    Public Sub Check_InputTextBox(ByVal TBox As MyTextBox, Optional ByVal BoxLeft As Boolean = False)
        Dim TBoxValue As Double

        With TBox
            ' A required box that is empty gets code 3 whatever its input type is.
            If .MustInput And TBox.Text = "" Then
                ERR_TBox = ERR_TBOX_INPUTISMISSING
            Else
                Select Case .InputTyp
                    Case EINGABE_ZAHL
                        ' An empty number box that is not required counts as valid.
                        If TBox.Text = "" Then
                            ERR_TBox = ERR_TBOX_NONE
                        Else
                            ' Accepts numeric text, or text that starts with DecimalChar followed
                            ' by a numeric rest, such as ",5".
                            If IsNumeric(TBox.Text) Or (IsNumeric(Microsoft.VisualBasic.Right(TBox.Text, Len(TBox.Text) - 1)) And Left(TBox.Text, 1) = DecimalChar) Then
                                If CurEvent = TBOX_LEAVE And TBox.Text <> "" Then
                                    ' Only after a leave event, the value is parsed with Val,
                                    ' formatted with the box's Format string and passed through
                                    ' KommaInPunkt.
                                    .Text = KommaInPunkt(Val(TextWithDecimalPoint(TBox.Text)).ToString(TBox.Format))
                                End If
                                TBoxValue = Val(TextWithDecimalPoint(.Text))
                                ERR_TBox = ERR_TBOX_NONE

                                ' The Include flags decide whether the limits are inclusive. For
                                ' example, with MinDef 0 and MinDefInclude False a value of 0
                                ' gives code 2; with MinDefInclude True it passes.
                                If .MinDefInclude Then
                                    If TBoxValue < .MinDef Then
                                        ERR_TBox = ERR_TBOX_DEF
                                    End If
                                Else
                                    If TBoxValue <= .MinDef Then
                                        ERR_TBox = ERR_TBOX_DEF
                                    End If
                                End If

                                If .MaxDefInclude Then
                                    If TBoxValue > .MaxDef Then
                                        ERR_TBox = ERR_TBOX_DEF
                                    End If
                                Else
                                    If TBoxValue >= .MaxDef Then
                                        ERR_TBox = ERR_TBOX_DEF
                                    End If
                                End If
                            Else
                                ERR_TBox = ERR_TBOX_TYP
                            End If
                        End If
                    ' Text, parameter and any other input types are always accepted.
                    Case Else
                        ERR_TBox = ERR_TBOX_NONE
                End Select
            End If
            ' A box that is left and passes its own check keeps the code of the form's cross-check, which
            ' the last change (or the rewrite above) wrote after the same own check.
            If Not BoxLeft Or ERR_TBox <> ERR_TBOX_NONE Then TBox.ErrorNr = ERR_TBox
        End With

    End Sub

    ''' <summary>
    ''' Looks up the message for code TextID in the active language. When no row exists the message
    ''' is empty, and SetError with an empty string removes the error icon.
    ''' </summary>
    Sub SET_ErrorProvider(ByVal CurControl As Control, ByVal TextID As Integer)
        Dim SQL As String
        Dim RData As DataRow
        Dim DT_ErrProv As DataTable

        SQL = "SELECT " & Sprache.LandesKennungInput & " FROM Tab_ErrProvider WHERE TextIndex=" & TextID & ";"
        DT_ErrProv = getDataTableFromDB(SQL, DBCom.ConProgrDB)

        If DT_ErrProv.Rows.Count = 0 Then
            SQL = ""
        Else
            RData = DT_ErrProv.Rows(0)
            SQL = CStr(RData.Item(Sprache.LandesKennungInput))
            ' For the range error, code 2, the interval is appended; for example MinDef 0
            ' exclusive and MaxDef 10 inclusive gives " ]0 ; 10] !".
            If TypeOf CurControl Is MyTextBox And TextID = 2 Then
                Dim CurTextBox As MyTextBox
                CurTextBox = CurControl
                SQL = SQL & " " & IIf(CurTextBox.MinDefInclude, "[", "]") & CurTextBox.MinDef & " ; " & CurTextBox.MaxDef & IIf(CurTextBox.MaxDefInclude, "]", "[") & " !"
            End If
        End If

        frmMainMDI.MainErrProv.SetError(CurControl, SQL)

    End Sub

End Module
