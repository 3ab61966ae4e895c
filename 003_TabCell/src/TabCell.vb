Imports System.ComponentModel
Imports MyControls

Public Class TabCell

#Region "Public Constants"

    ''' <summary>
    ''' Input-type codes: any MyInputType value of 0 or below gets numeric key filtering and range
    ''' checks, and the value 1 turns on label truncation driven by MyFormat.
    ''' </summary>
    Private Const EINGABE_ZAHL = 0
    Private Const EINGABE_TEXT = 1
    Private Const EINGABE_PARA = 2
    ''' <summary>
    ''' Holds the code from the latest Check_InputTextBox run: 0 none, 1 not numeric, 2 out of
    ''' range, 3 required but empty. The code is also the index into ErrList.
    ''' </summary>
    Public ERR_TBox As Integer
    Private Const ERR_TBOX_NONE = 0
    Private Const ERR_TBOX_TYP = 1
    Private Const ERR_TBOX_DEF = 2
    Private Const ERR_TBOX_INPUTISMISSING = 3
    ''' <summary>
    ''' CurEvent takes one of these two values, and Check_InputTextBox reformats the text only when
    ''' it is TBOX_LEAVE.
    ''' </summary>
    Private Const TBOX_CHANGE = 0
    Private Const TBOX_LEAVE = 1
    Private CurEvent As Integer
    Private CursorClickEntry As Boolean
    Private CurTextBox As MyControls.MyTextBox
    Private _ControlToolTip As ToolTip

    ''' <summary>
    ''' For numeric cells this is the .NET format used on leave. For text cells Val of it is the
    ''' label's character limit, so "0.00" gives 0 and means no truncation.
    ''' </summary>
    Private _MyFormat As String = "0.00"
    ''' <summary>
    ''' Sets the digit limits used while typing; its default gives the initial lengths 6, 3 and 2
    ''' below.
    ''' </summary>
    Private _MyMaxNumFormat As String = "000.00"
    Private _MyMaxDef As Single = 999.99F
    Private _MyMaxDefInclude As Boolean = True
    Private _MyMinDef As Single = 0.0F
    Private _MyMinDefInclude As Boolean = True
    Private _MyMustInput As Boolean = False
    Private _MyTextAlign As HorizontalAlignment
    Private _MyInputType As Integer

    Private _LockedForeColor As System.Drawing.Color = Color.Black

    Private _MyShowError As Boolean = True
    Private _MyErrList As String = "|||"
    ''' <summary>
    ''' Splitting "|||" on "|" gives four entries, one for each error code 0 to 3.
    ''' </summary>
    Private ErrList As String() = Split(_MyErrList, "|")

    Private _MySize As Drawing.Size
    Private _MyLocation As Drawing.Point
    Private _MyIndex As Integer
    Private _MyText As String
    Private _FocusEnabled As Boolean = True
    Private _CellVisible As Boolean = True
    Private _MyErrNr As Integer
    Private _Highlight As Boolean = False
    Private MaxTextLength As Integer = 6
    Private MaxSuffixLength As Integer = 2
    Private MaxPrefixLength As Integer = 3

#End Region

    ''' <summary>
    ''' Values for MyInputType: every value of EINGABE_ZAHL or below is numeric input.
    ''' </summary>
    Public Enum MyInpType
        NumInp_AllCharakterNeg = EINGABE_ZAHL
    End Enum

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Public Events"
    Public Event MyValueChanged(ByVal Obj As Object)
    Public Event MyTextBoxChanged(ByVal Obj As Object)
    Public Event MyErrNrChanged(ByVal Obj As Object)
#End Region

#Region "Public Properties"
    Private Sub TabCell_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The text box handlers are attached here, so text box events raised before Load are not
        ' routed to this control's logic.
        AddHandler txt_Cell.Enter, New System.EventHandler(AddressOf txtLabEnter)
        AddHandler txt_Cell.TextChanged, New System.EventHandler(AddressOf txtLabChanged)
        AddHandler txt_Cell.Leave, New System.EventHandler(AddressOf txtLabLeave)
        AddHandler txt_Cell.KeyPress, New System.Windows.Forms.KeyPressEventHandler(AddressOf txtLabKeyPress)
    End Sub
    Private Sub TabCell_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Label and text box are stacked at the control's full size, and the text box is raised or
        ' lowered on enter and leave.
        lab_Cell.Size = Me.Size
        txt_Cell.Size = Me.Size
        _MySize = Me.Size
    End Sub
    Private Sub TabCell_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        lab_Cell.Size = Me.Size
        txt_Cell.Size = Me.Size
        _MySize = Me.Size

    End Sub
    ''' <summary>
    ''' Back color depends on both Highlight and FocusEnabled; the same four colors are repeated in
    ''' the FocusEnabled setter and must stay in step with these.
    ''' </summary>
    Public Property Highlight() As Boolean
        Get
            Return _Highlight
        End Get
        Set(ByVal Value As Boolean)
            Dim C As Color
            If Value Then
                If _FocusEnabled Then C = Color.FromArgb(255, 255, 225) Else C = Color.FromArgb(255, 255, 192)
            Else
                If _FocusEnabled Then C = Color.FromArgb(236, 233, 216) Else C = Color.FromArgb(212, 208, 200)
            End If
            lab_Cell.BackColor = C
            _Highlight = Value
        End Set
    End Property

    ''' <summary>
    ''' Disabling also disables the text box and the whole control, so it can no longer take focus;
    ''' the label is then drawn in LockedForeColor.
    ''' </summary>
    Public Property FocusEnabled() As Boolean
        Get
            Return _FocusEnabled
        End Get
        Set(ByVal Value As Boolean)
            _FocusEnabled = Value
            If Value Then
                lab_Cell.ForeColor = Color.FromKnownColor(KnownColor.WindowText)
                If _Highlight Then
                    lab_Cell.BackColor = Color.FromArgb(255, 255, 225)
                Else
                    lab_Cell.BackColor = Color.FromArgb(236, 233, 216)
                End If
                txt_Cell.Enabled = True
                Me.Enabled = True
            Else
                lab_Cell.ForeColor = _LockedForeColor
                If _Highlight Then
                    lab_Cell.BackColor = Color.FromArgb(255, 255, 192)
                Else
                    lab_Cell.BackColor = Color.FromArgb(212, 208, 200)
                End If
                txt_Cell.Enabled = False
                Me.Enabled = False
            End If
        End Set
    End Property
    Public Property CellVisible() As Boolean
        Get
            Return _CellVisible
        End Get
        Set(ByVal Value As Boolean)
            ' Hiding or showing the cell always clears its text through MyText, which also updates
            ' the label and tooltip.
            _CellVisible = Value
            Me.Visible = Value
            MyText = ""
        End Set
    End Property

    Public Property MyIndex() As Integer
        Get
            Return _MyIndex
        End Get
        Set(ByVal Value As Integer)
            _MyIndex = Value
        End Set
    End Property
    Public Property MyInputType() As Integer
        Get
            Return _MyInputType
        End Get
        Set(ByVal Value As Integer)
            _MyInputType = Value
            ' Changing the type re-validates the current text at once, so the error code and
            ' tooltip follow the new rules.
            Check_InputTextBox()
        End Set
    End Property

    Public ReadOnly Property MyTBox() As MyControls.MyTextBox
        Get
            Return txt_Cell
        End Get
    End Property

    Public ReadOnly Property MyLab() As Label
        Get
            Return lab_Cell
        End Get
    End Property

    Public Property MyFormat() As String
        Get
            Return _MyFormat
        End Get
        Set(ByVal Value As String)
            txt_Cell.Format = Value
            _MyFormat = Value
        End Set
    End Property

    Public Property MyMaxNumFormat() As String
        Get
            Return _MyMaxNumFormat
        End Get
        Set(ByVal Value As String)
            _MyMaxNumFormat = Value
            ' Example for "000.00": length 6, the "." is at position 4, so prefix = 3 and suffix =
            ' 6 - 4 = 2. Without a "." the whole length is the prefix.
            MaxTextLength = Len(Value)
            If InStr(Value, ".") = 0 Then
                MaxPrefixLength = Len(Value)
                MaxSuffixLength = 0
            Else
                MaxPrefixLength = InStr(Value, ".") - 1
                MaxSuffixLength = Len(Value) - InStr(Value, ".")
            End If
        End Set
    End Property

    Public Property MyMaxDef() As Single
        Get
            Return _MyMaxDef
        End Get
        Set(ByVal Value As Single)
            ' The limit is pushed to the inner text box and kept here for this control's own range
            ' check; both copies are set by the setter.
            txt_Cell.MaxDef = CDbl(Value)
            _MyMaxDef = Value
            Check_InputTextBox()
        End Set
    End Property
    Public Property MyMaxDefInclude() As Boolean
        Get
            Return _MyMaxDefInclude
        End Get
        Set(ByVal Value As Boolean)
            txt_Cell.MaxDefInclude = Value
            _MyMaxDefInclude = Value
            Check_InputTextBox()
        End Set
    End Property
    Public Property MyMinDef() As Single
        Get
            Return _MyMinDef
        End Get
        Set(ByVal Value As Single)
            txt_Cell.MinDef = CDbl(Value)
            _MyMinDef = Value
            Check_InputTextBox()
        End Set
    End Property
    Public Property MyMinDefInclude() As Boolean
        Get
            Return _MyMinDefInclude
        End Get
        Set(ByVal Value As Boolean)
            txt_Cell.MinDefInclude = Value
            _MyMinDefInclude = Value
            Check_InputTextBox()
        End Set
    End Property
    Public Property MyMustInput() As Boolean
        Get
            Return _MyMustInput
        End Get
        Set(ByVal Value As Boolean)
            txt_Cell.MustInput = Value
            _MyMustInput = Value
            Check_InputTextBox()
        End Set
    End Property

    Public Property MyText() As String
        Get
            Return _MyText
        End Get
        Set(ByVal Value As String)
            _MyText = Value
            ' Setting txt_Cell.Text fires TextChanged, which re-validates and raises
            ' MyValueChanged and MyTextBoxChanged.
            txt_Cell.Text = Value
            ' Example: text cell with MyFormat "10" and a 15-character value shows the first 10
            ' characters plus "[...]", with the full text as the label's tooltip.
            If _MyInputType = EINGABE_TEXT And Val(_MyFormat) > 0 Then
                If Len(txt_Cell.Text) > Val(_MyFormat) Then
                    lab_Cell.Text = Mid(txt_Cell.Text, 1, CInt(Val(_MyFormat))) & "[...]"
                    MyToolTip.SetToolTip(lab_Cell, txt_Cell.Text)
                Else
                    lab_Cell.Text = txt_Cell.Text
                    MyToolTip.SetToolTip(lab_Cell, "")
                End If
            Else
                lab_Cell.Text = txt_Cell.Text
                MyToolTip.SetToolTip(lab_Cell, "")
            End If

        End Set
    End Property

    Public Property MySize() As Drawing.Size
        Get
            Return _MySize
        End Get
        Set(ByVal Value As Drawing.Size)
            Me.Size = Value
            lab_Cell.Size = Value
            ' Centers the text box vertically. Example: height 30 with a 20-pixel text box gives
            ' Top = 5.
            txt_Cell.Top = CInt((Value.Height - txt_Cell.Height) / 2)
            _MySize = Value
        End Set
    End Property
    Public Property MyLocation() As Drawing.Point
        Get
            Return _MyLocation
        End Get
        Set(ByVal Value As Drawing.Point)
            ' Both children are moved to the same point so they stay stacked.
            lab_Cell.Location = Value
            txt_Cell.Location = Value
            _MyLocation = Value
        End Set
    End Property

    Public Property MyErrNr() As Integer
        Get
            Return _MyErrNr
        End Get
        Set(ByVal Value As Integer)
            _MyErrNr = Value
        End Set
    End Property

    Public Property MyShowError() As Boolean
        Get
            Return _MyShowError
        End Get
        Set(ByVal Value As Boolean)
            _MyShowError = Value
        End Set
    End Property

    Public Property MyErrList() As String
        Get
            Return _MyErrList
        End Get
        Set(ByVal Value As String)
            _MyErrList = Value
            ErrList = Split(Value, "|")
            Check_InputTextBox()
        End Set
    End Property

    Public Property LockedForeColor() As System.Drawing.Color
        Get
            Return _LockedForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            _LockedForeColor = Value
        End Set
    End Property

    Public Property MyTextAlign() As HorizontalAlignment
        Get
            Return _MyTextAlign
        End Get
        Set(ByVal Value As HorizontalAlignment)
            _MyTextAlign = Value
            ' Maps the text box alignment onto the label's middle-row alignment, so both show text
            ' on the same side.
            Select Case Value
                Case HorizontalAlignment.Center
                    lab_Cell.TextAlign = ContentAlignment.MiddleCenter
                Case HorizontalAlignment.Left
                    lab_Cell.TextAlign = ContentAlignment.MiddleLeft
                Case HorizontalAlignment.Right
                    lab_Cell.TextAlign = ContentAlignment.MiddleRight
            End Select
            txt_Cell.TextAlign = Value
        End Set
    End Property

    Public WriteOnly Property ControlToolTip() As System.Windows.Forms.ToolTip
        Set(ByVal Value As System.Windows.Forms.ToolTip)
            _ControlToolTip = Value
        End Set
    End Property

#End Region

#Region "TextBox Events"
    Private Sub txtLabKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim CurTextBox As MyControls.MyTextBox
        Dim CurText As String
        Dim Pos As Integer
        Dim PrefixLength As Integer

        CurTextBox = DirectCast(sender, MyControls.MyTextBox)

        ' Enter is swallowed and replaced by Tab, so pressing Enter moves focus to the next
        ' control.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send(Chr(9))
        End If

        ' Control characters such as Backspace pass through unfiltered.
        If e.KeyChar < " " Then Exit Sub

        'Nur Zahlen zulassen
        If _MyInputType <= EINGABE_ZAHL Then

            ' Comma and period both insert "." at the caret, replacing any selection, so Val can
            ' parse the text regardless of keyboard layout.
            If e.KeyChar = "," Or e.KeyChar = "." Then
                CurTextBox.SelectedText = "."
                e.Handled = True
            ElseIf e.KeyChar = "-" Then
                CurTextBox.SelectedText = "-"
                e.Handled = True
            ElseIf Not (IsNumeric(e.KeyChar)) Then
                ' Any other non-digit is dropped; setting SelectedText to "" also deletes the
                ' current selection.
                CurTextBox.SelectedText = ""
                e.Handled = True
            Else
                ' Builds the text as it would be after the key, with the selection replaced by the
                ' typed digit, and checks that candidate before accepting the key.
                CurText = Mid(CurTextBox.Text, 1, CurTextBox.SelectionStart) + e.KeyChar + Mid(CurTextBox.Text, CurTextBox.SelectionStart + CurTextBox.SelectionLength + 1, Len(CurTextBox.Text) - CurTextBox.SelectionStart - CurTextBox.SelectionLength)
                Pos = InStr(CurText, ".")
                If Pos = 0 Then
                    PrefixLength = Len(CurText)
                Else
                    PrefixLength = Pos - 1
                End If

                ' A leading minus sign allows one extra character in both limits. Example: limits
                ' 3 and 6, where "-123.45" passes but "1234" is rejected with prefix 4 > 3.
                If Mid(CurText, 1, 1) = "-" Then
                    If PrefixLength > MaxPrefixLength + 1 Or Len(CurText) > MaxTextLength + 1 Then
                        e.Handled = True
                    End If
                Else
                    If PrefixLength > MaxPrefixLength Or Len(CurText) > MaxTextLength Then
                        e.Handled = True
                    End If
                End If
            End If

        End If
    End Sub

    Private Sub txtLabChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CurTextBox As MyControls.MyTextBox
        CurTextBox = DirectCast(sender, MyControls.MyTextBox)
        ' _MyText follows every edit, but the label is only refreshed on leave or through the
        ' MyText setter.
        _MyText = CurTextBox.Text
        ' Marks this as a change, so validation while typing never rewrites the text under the
        ' caret.
        CurEvent = TBOX_CHANGE
        Check_InputTextBox()
        RaiseEvent MyValueChanged(Me)
        RaiseEvent MyTextBoxChanged(Me)

    End Sub

    Private Sub txtLabEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTextBox As MyControls.MyTextBox
        CurTextBox = DirectCast(sender, MyControls.MyTextBox)

        ' Brings the text box above the label so it is visible while editing.
        CurTextBox.BringToFront()
        If MouseButtons = MouseButtons.Left Then
            CursorClickEntry = True
        Else
            CursorClickEntry = False
        End If
        Me.CurTextBox = CurTextBox
        With CurTextBox
            .SelectAll()
            .BackColor = Color.FromArgb(0, 255, 255)
        End With
    End Sub

    Private Sub txtLabLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurTextBox As MyControls.MyTextBox

        CurTextBox = DirectCast(sender, MyControls.MyTextBox)

        ' Lowers the text box so the label shows the value again.
        CurTextBox.SendToBack()
        If Not CurTextBox.Text = "" Then
            ' Turns ".5" into "0.5" before validation and formatting.
            If Mid(CurTextBox.Text, 1, 1) = "." And IsNumeric(Mid(CurTextBox.Text, 2, Len(CurTextBox.Text) - 1)) Then
                CurTextBox.Text = "0" & CurTextBox.Text
            End If
        End If

        CurTextBox.BackColor = Color.FromArgb(255, 255, 255)

        ' Validation on leave also applies MyFormat. Its text assignment fires TextChanged, whose
        ' handler resets CurEvent to TBOX_CHANGE and validates the formatted text again.
        CurEvent = TBOX_LEAVE
        Check_InputTextBox()
        ' Uses the same truncation rule as the MyText setter, applied to the now-formatted text.
        If _MyInputType = EINGABE_TEXT And Val(_MyFormat) > 0 Then
            If Len(txt_Cell.Text) > Val(_MyFormat) Then
                lab_Cell.Text = Mid(txt_Cell.Text, 1, CInt(Val(_MyFormat))) & "[...]"
                MyToolTip.SetToolTip(lab_Cell, txt_Cell.Text)
            Else
                lab_Cell.Text = txt_Cell.Text
                MyToolTip.SetToolTip(lab_Cell, "")
            End If
        Else
            lab_Cell.Text = txt_Cell.Text
            MyToolTip.SetToolTip(lab_Cell, "")
        End If

    End Sub
    'Beim Label Click das dazugehörige Textfeld aktivieren
    Private Sub lab_Cell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lab_Cell.Click
        If _FocusEnabled Then
            txt_Cell.Focus()
        Else
            ' A locked cell passes the click on by tabbing to the next control.
            SendKeys.Send(Chr(9))
        End If
    End Sub

#End Region

#Region "Public Functions"

    ''' <summary>
    ''' Sets one error code from the current text box content. The order matters: the missing-input
    ''' check comes before the type check, so an empty required cell reports 3 whatever its type.
    ''' </summary>
    Public Sub Check_InputTextBox()
        Dim CurTBox As Single
        With txt_Cell
            If (_MyMustInput = True) And .Text = "" Then
                ERR_TBox = ERR_TBOX_INPUTISMISSING
            ElseIf _MyInputType <= EINGABE_ZAHL Then
                ' An empty numeric cell that is not required counts as valid.
                If .Text = "" Then
                    ERR_TBox = ERR_TBOX_NONE
                ElseIf (IsNumeric(.Text) = True) Or (IsNumeric(Mid(.Text, 2, Len(.Text) - 1)) = True And Mid(.Text, 1, 1) = ".") Then
                    If CurEvent = TBOX_LEAVE Then
                        If Not (.Text = "") Then
                            ' Example: "5" with "0.00" becomes "5.00". Commas from a comma-decimal
                            ' culture are turned into "." so Val reads the value back.
                            .Text = String.Format("{0:" + _MyFormat + "}", Val(.Text)).Replace(",", ".")
                        End If
                    End If

                    CurTBox = CSng(Val(.Text))
                    ERR_TBox = ERR_TBOX_NONE

                    'Value is within or outside the Range
                    If _MyMinDefInclude Then
                        If CurTBox < _MyMinDef Then ERR_TBox = ERR_TBOX_DEF
                    Else
                        If CurTBox <= _MyMinDef Then ERR_TBox = ERR_TBOX_DEF
                    End If

                    If _MyMaxDefInclude Then
                        If CurTBox > _MyMaxDef Then ERR_TBox = ERR_TBOX_DEF
                    Else
                        If CurTBox >= _MyMaxDef Then ERR_TBox = ERR_TBOX_DEF
                    End If
                Else
                    ERR_TBox = ERR_TBOX_TYP
                End If
            Else
                'Check Text Eingabe
                ERR_TBox = ERR_TBOX_NONE
            End If

            ' The code goes to the text box, the stored error number and the tooltips together, so
            ' all three agree.
            .ErrorNr = ERR_TBox
            _MyErrNr = ERR_TBox
            SET_ErrorProvider(ERR_TBox)

        End With
    End Sub

    ''' <summary>
    ''' TextID indexes ErrList, so a MyErrList with fewer entries than the largest code in use
    ''' throws here.
    ''' </summary>
    Public Sub SET_ErrorProvider(ByVal TextID As Integer)
        _MyErrNr = TextID
        ' With MyShowError off, the tooltips keep their previous text, but the error number and
        ' the event are still updated.
        If _MyShowError = True Then
            MyToolTip.SetToolTip(lab_Cell, ErrList(TextID))
            MyToolTip.SetToolTip(txt_Cell, ErrList(TextID))
        End If
        ' Raised on every validation, even when the code has not changed.
        RaiseEvent MyErrNrChanged(Me)
    End Sub

#End Region

    Private Sub TabCell_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Validating

    End Sub
End Class
