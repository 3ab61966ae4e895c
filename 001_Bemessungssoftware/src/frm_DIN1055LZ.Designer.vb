<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_DIN1055LZ
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btn_01 As System.Windows.Forms.Button
    Friend WithEvents btn_02 As System.Windows.Forms.Button
    Friend WithEvents lab_01 As System.Windows.Forms.Label
    Friend WithEvents imgListDIN1055T4 As System.Windows.Forms.ImageList
    Friend WithEvents txt_01 As MyControls.MyTextBox
    Friend WithEvents lab_02 As System.Windows.Forms.Label
    Friend WithEvents txt_02 As MyControls.MyTextBox
    Friend WithEvents lab_03 As System.Windows.Forms.Label
    Friend WithEvents TreeLZ As System.Windows.Forms.TreeView
    Friend WithEvents txt_03 As MyControls.MyTextBox

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frm_DIN1055LZ))
        Me.btn_01 = New System.Windows.Forms.Button()
        Me.btn_02 = New System.Windows.Forms.Button()
        Me.lab_01 = New System.Windows.Forms.Label()
        Me.imgListDIN1055T4 = New System.Windows.Forms.ImageList(Me.components)
        Me.txt_01 = New MyControls.MyTextBox()
        Me.txt_02 = New MyControls.MyTextBox()
        Me.lab_02 = New System.Windows.Forms.Label()
        Me.lab_03 = New System.Windows.Forms.Label()
        Me.TreeLZ = New System.Windows.Forms.TreeView()
        Me.txt_03 = New MyControls.MyTextBox()
        Me.SuspendLayout()
        '
        'btn_01
        '
        Me.btn_01.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btn_01.Location = New System.Drawing.Point(5, 415)
        Me.btn_01.Name = "btn_01"
        Me.btn_01.Size = New System.Drawing.Size(135, 30)
        Me.btn_01.TabIndex = 1
        Me.btn_01.Text = "btn_01"
        '
        'btn_02
        '
        Me.btn_02.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_02.Location = New System.Drawing.Point(145, 415)
        Me.btn_02.Name = "btn_02"
        Me.btn_02.Size = New System.Drawing.Size(135, 30)
        Me.btn_02.TabIndex = 2
        Me.btn_02.Text = "btn_02"
        '
        'lab_01
        '
        Me.lab_01.Location = New System.Drawing.Point(5, 5)
        Me.lab_01.Name = "lab_01"
        Me.lab_01.Size = New System.Drawing.Size(140, 20)
        Me.lab_01.TabIndex = 3
        Me.lab_01.Text = "lab_01"
        Me.lab_01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'imgListDIN1055T4
        '
        Me.imgListDIN1055T4.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgListDIN1055T4.ImageStream = CType(resources.GetObject("imgListDIN1055T4.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgListDIN1055T4.TransparentColor = System.Drawing.Color.Transparent
        '
        'txt_01
        '
        Me.txt_01.DefaultValue = Nothing
        Me.txt_01.DiplayText = Nothing
        Me.txt_01.Enabled = False
        Me.txt_01.ErrorNr = 0
        Me.txt_01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_01.Format = Nothing
        Me.txt_01.GrpIndex = 0
        Me.txt_01.InputTyp = 0
        Me.txt_01.Linked = Nothing
        Me.txt_01.Location = New System.Drawing.Point(145, 5)
        Me.txt_01.MaxDef = 0
        Me.txt_01.MaxDefInclude = False
        Me.txt_01.MinDef = 0
        Me.txt_01.MinDefInclude = False
        Me.txt_01.MustInput = False
        Me.txt_01.Name = "txt_01"
        Me.txt_01.Size = New System.Drawing.Size(455, 20)
        Me.txt_01.TabIndex = 4
        Me.txt_01.Text = ""
        '
        'txt_02
        '
        Me.txt_02.DefaultValue = Nothing
        Me.txt_02.DiplayText = Nothing
        Me.txt_02.Enabled = False
        Me.txt_02.ErrorNr = 0
        Me.txt_02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_02.Format = Nothing
        Me.txt_02.GrpIndex = 0
        Me.txt_02.InputTyp = 0
        Me.txt_02.Linked = Nothing
        Me.txt_02.Location = New System.Drawing.Point(620, 5)
        Me.txt_02.MaxDef = 0
        Me.txt_02.MaxDefInclude = False
        Me.txt_02.MinDef = 0
        Me.txt_02.MinDefInclude = False
        Me.txt_02.MustInput = False
        Me.txt_02.Name = "txt_02"
        Me.txt_02.Size = New System.Drawing.Size(20, 20)
        Me.txt_02.TabIndex = 5
        Me.txt_02.Text = ""
        Me.txt_02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lab_02
        '
        Me.lab_02.Location = New System.Drawing.Point(605, 5)
        Me.lab_02.Name = "lab_02"
        Me.lab_02.Size = New System.Drawing.Size(15, 20)
        Me.lab_02.TabIndex = 6
        Me.lab_02.Text = "/"
        Me.lab_02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_03
        '
        Me.lab_03.Location = New System.Drawing.Point(5, 30)
        Me.lab_03.Name = "lab_03"
        Me.lab_03.Size = New System.Drawing.Size(145, 20)
        Me.lab_03.TabIndex = 7
        Me.lab_03.Text = "lab_03"
        Me.lab_03.Visible = False
        '
        'TreeLZ
        '
        Me.TreeLZ.ImageIndex = -1
        Me.TreeLZ.Location = New System.Drawing.Point(5, 55)
        Me.TreeLZ.Name = "TreeLZ"
        Me.TreeLZ.SelectedImageIndex = -1
        Me.TreeLZ.Size = New System.Drawing.Size(635, 355)
        Me.TreeLZ.TabIndex = 14
        '
        'txt_03
        '
        Me.txt_03.DefaultValue = Nothing
        Me.txt_03.DiplayText = Nothing
        Me.txt_03.Enabled = False
        Me.txt_03.ErrorNr = 0
        Me.txt_03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_03.Format = Nothing
        Me.txt_03.GrpIndex = 0
        Me.txt_03.InputTyp = 0
        Me.txt_03.Linked = Nothing
        Me.txt_03.Location = New System.Drawing.Point(145, 30)
        Me.txt_03.MaxDef = 0
        Me.txt_03.MaxDefInclude = False
        Me.txt_03.MinDef = 0
        Me.txt_03.MinDefInclude = False
        Me.txt_03.MustInput = False
        Me.txt_03.Name = "txt_03"
        Me.txt_03.Size = New System.Drawing.Size(455, 20)
        Me.txt_03.TabIndex = 15
        Me.txt_03.Text = ""
        '
        'frm_DIN1055LZ
        '
        Me.AcceptButton = Me.btn_01
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btn_02
        Me.ClientSize = New System.Drawing.Size(647, 451)
        Me.Controls.Add(Me.txt_03)
        Me.Controls.Add(Me.TreeLZ)
        Me.Controls.Add(Me.lab_03)
        Me.Controls.Add(Me.lab_02)
        Me.Controls.Add(Me.txt_02)
        Me.Controls.Add(Me.txt_01)
        Me.Controls.Add(Me.lab_01)
        Me.Controls.Add(Me.btn_02)
        Me.Controls.Add(Me.btn_01)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_DIN1055LZ"
        Me.ShowInTaskbar = False
        Me.Text = "frm_DIN1055-LZ"
        Me.ResumeLayout(False)

    End Sub

End Class
