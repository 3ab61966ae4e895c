<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_AddNewVM
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txt_Bez As MyControls.MyTextBox
    Friend WithEvents lab_t11index As System.Windows.Forms.Label
    Friend WithEvents lab_t11unit As System.Windows.Forms.Label
    Friend WithEvents lab_t11symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t11head As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txt_Bez = New MyControls.MyTextBox()
        Me.lab_t11index = New System.Windows.Forms.Label()
        Me.lab_t11unit = New System.Windows.Forms.Label()
        Me.lab_t11symbol = New System.Windows.Forms.Label()
        Me.lab_t11head = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txt_Bez
        '
        Me.txt_Bez.DefaultValue = Nothing
        Me.txt_Bez.DiplayText = Nothing
        Me.txt_Bez.ErrorNr = 0
        Me.txt_Bez.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Bez.Format = Nothing
        Me.txt_Bez.GrpIndex = 0
        Me.txt_Bez.InputTyp = 0
        Me.txt_Bez.Linked = Nothing
        Me.txt_Bez.Location = New System.Drawing.Point(210, 25)
        Me.txt_Bez.MaxDef = 0
        Me.txt_Bez.MaxDefInclude = False
        Me.txt_Bez.MinDef = 0
        Me.txt_Bez.MinDefInclude = False
        Me.txt_Bez.MustInput = False
        Me.txt_Bez.Name = "txt_Bez"
        Me.txt_Bez.Size = New System.Drawing.Size(42, 20)
        Me.txt_Bez.TabIndex = 35
        Me.txt_Bez.Text = "txt_Bez"
        '
        'lab_t11index
        '
        Me.lab_t11index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t11index.Location = New System.Drawing.Point(180, 35)
        Me.lab_t11index.Name = "lab_t11index"
        Me.lab_t11index.Size = New System.Drawing.Size(28, 16)
        Me.lab_t11index.TabIndex = 39
        Me.lab_t11index.Text = "lab_t11index"
        '
        'lab_t11unit
        '
        Me.lab_t11unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t11unit.Location = New System.Drawing.Point(265, 25)
        Me.lab_t11unit.Name = "lab_t11unit"
        Me.lab_t11unit.Size = New System.Drawing.Size(40, 16)
        Me.lab_t11unit.TabIndex = 38
        Me.lab_t11unit.Text = "lab_t11unit"
        '
        'lab_t11symbol
        '
        Me.lab_t11symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t11symbol.Location = New System.Drawing.Point(160, 25)
        Me.lab_t11symbol.Name = "lab_t11symbol"
        Me.lab_t11symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t11symbol.TabIndex = 37
        Me.lab_t11symbol.Text = "lab_t11symbol"
        Me.lab_t11symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t11head
        '
        Me.lab_t11head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t11head.Location = New System.Drawing.Point(15, 25)
        Me.lab_t11head.Name = "lab_t11head"
        Me.lab_t11head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t11head.TabIndex = 36
        Me.lab_t11head.Text = "lab_t11head"
        '
        'frm_AddNewVM
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(802, 461)
        Me.Controls.Add(Me.txt_Bez)
        Me.Controls.Add(Me.lab_t11index)
        Me.Controls.Add(Me.lab_t11unit)
        Me.Controls.Add(Me.lab_t11symbol)
        Me.Controls.Add(Me.lab_t11head)
        Me.Name = "frm_AddNewVM"
        Me.Text = "frm_AddNewVM"
        Me.ResumeLayout(False)

    End Sub

End Class
