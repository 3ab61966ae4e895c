<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Sachbearbeiter
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang der Basisklasse und führt die vom Komponenten-Designer erstellte "Dispose"-Routine aus.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Komponenten-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Komponenten-Designer erforderlich.
    'Das Bearbeiten ist mit dem Komponenten-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    Friend WithEvents lab_t11head As System.Windows.Forms.Label
    Friend WithEvents lab_t13head As System.Windows.Forms.Label
    Friend WithEvents lab_t12head As System.Windows.Forms.Label
    Friend WithEvents txt_Name As MyControls.MyTextBox
    Friend WithEvents txt_Tel As MyControls.MyTextBox
    Friend WithEvents txt_Fax As MyControls.MyTextBox
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.txt_Name = New MyControls.MyTextBox()
		Me.lab_t11head = New System.Windows.Forms.Label()
		Me.lab_t13head = New System.Windows.Forms.Label()
		Me.lab_t12head = New System.Windows.Forms.Label()
		Me.txt_Tel = New MyControls.MyTextBox()
		Me.txt_Fax = New MyControls.MyTextBox()
		Me.btn_OK = New System.Windows.Forms.Button()
		Me.btn_Cancel = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'txt_Name
		'
		Me.txt_Name.BackColor = System.Drawing.Color.White
		Me.txt_Name.DefaultValue = Nothing
		Me.txt_Name.DiplayText = Nothing
		Me.txt_Name.ErrorNr = 0
		Me.txt_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_Name.ForeColor = System.Drawing.Color.Black
		Me.txt_Name.Format = Nothing
		Me.txt_Name.GrpIndex = 0
		Me.txt_Name.InputTyp = 0
		Me.txt_Name.Linked = Nothing
		Me.txt_Name.Location = New System.Drawing.Point(216, 20)
		Me.txt_Name.MaxDef = CType(0, Double)
		Me.txt_Name.MaxDefInclude = False
		Me.txt_Name.MinDef = CType(0, Double)
		Me.txt_Name.MinDefInclude = False
		Me.txt_Name.MustInput = False
		Me.txt_Name.Name = "txt_Name"
		Me.txt_Name.Size = New System.Drawing.Size(336, 20)
		Me.txt_Name.TabIndex = 36
		Me.txt_Name.Text = "txt_Name"
		'
		'lab_t11head
		'
		Me.lab_t11head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lab_t11head.Location = New System.Drawing.Point(16, 24)
		Me.lab_t11head.Name = "lab_t11head"
		Me.lab_t11head.Size = New System.Drawing.Size(200, 16)
		Me.lab_t11head.TabIndex = 35
		Me.lab_t11head.Text = "lab_t11head"
		'
		'lab_t13head
		'
		Me.lab_t13head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lab_t13head.Location = New System.Drawing.Point(16, 80)
		Me.lab_t13head.Name = "lab_t13head"
		Me.lab_t13head.Size = New System.Drawing.Size(200, 16)
		Me.lab_t13head.TabIndex = 39
		Me.lab_t13head.Text = "lab_t13head"
		'
		'lab_t12head
		'
		Me.lab_t12head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lab_t12head.Location = New System.Drawing.Point(16, 52)
		Me.lab_t12head.Name = "lab_t12head"
		Me.lab_t12head.Size = New System.Drawing.Size(200, 16)
		Me.lab_t12head.TabIndex = 38
		Me.lab_t12head.Text = "lab_t12head"
		'
		'txt_Tel
		'
		Me.txt_Tel.BackColor = System.Drawing.Color.White
		Me.txt_Tel.DefaultValue = Nothing
		Me.txt_Tel.DiplayText = Nothing
		Me.txt_Tel.ErrorNr = 0
		Me.txt_Tel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_Tel.ForeColor = System.Drawing.Color.Black
		Me.txt_Tel.Format = Nothing
		Me.txt_Tel.GrpIndex = 0
		Me.txt_Tel.InputTyp = 0
		Me.txt_Tel.Linked = Nothing
		Me.txt_Tel.Location = New System.Drawing.Point(216, 48)
		Me.txt_Tel.MaxDef = CType(0, Double)
		Me.txt_Tel.MaxDefInclude = False
		Me.txt_Tel.MinDef = CType(0, Double)
		Me.txt_Tel.MinDefInclude = False
		Me.txt_Tel.MustInput = False
		Me.txt_Tel.Name = "txt_Tel"
		Me.txt_Tel.Size = New System.Drawing.Size(336, 20)
		Me.txt_Tel.TabIndex = 40
		Me.txt_Tel.Text = "txt_Tel"
		'
		'txt_Fax
		'
		Me.txt_Fax.BackColor = System.Drawing.Color.White
		Me.txt_Fax.DefaultValue = Nothing
		Me.txt_Fax.DiplayText = Nothing
		Me.txt_Fax.ErrorNr = 0
		Me.txt_Fax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_Fax.ForeColor = System.Drawing.Color.Black
		Me.txt_Fax.Format = Nothing
		Me.txt_Fax.GrpIndex = 0
		Me.txt_Fax.InputTyp = 0
		Me.txt_Fax.Linked = Nothing
		Me.txt_Fax.Location = New System.Drawing.Point(216, 76)
		Me.txt_Fax.MaxDef = CType(0, Double)
		Me.txt_Fax.MaxDefInclude = False
		Me.txt_Fax.MinDef = CType(0, Double)
		Me.txt_Fax.MinDefInclude = False
		Me.txt_Fax.MustInput = False
		Me.txt_Fax.Name = "txt_Fax"
		Me.txt_Fax.Size = New System.Drawing.Size(336, 20)
		Me.txt_Fax.TabIndex = 41
		Me.txt_Fax.Text = "txt_Fax"
		'
		'btn_OK
		'
		Me.btn_OK.Location = New System.Drawing.Point(16, 124)
		Me.btn_OK.Name = "btn_OK"
		Me.btn_OK.Size = New System.Drawing.Size(264, 28)
		Me.btn_OK.TabIndex = 42
		Me.btn_OK.Text = "btn_OK"
		'
		'btn_Cancel
		'
		Me.btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btn_Cancel.Location = New System.Drawing.Point(288, 124)
		Me.btn_Cancel.Name = "btn_Cancel"
		Me.btn_Cancel.Size = New System.Drawing.Size(264, 28)
		Me.btn_Cancel.TabIndex = 43
		Me.btn_Cancel.Text = "btn_Cancel"
		'
		'frm_Sachbearbeiter
		'
		Me.AcceptButton = Me.btn_OK
		Me.AutoScale = False
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.btn_Cancel
		Me.ClientSize = New System.Drawing.Size(568, 166)
		Me.ControlBox = False
		Me.Controls.Add(Me.btn_Cancel)
		Me.Controls.Add(Me.btn_OK)
		Me.Controls.Add(Me.txt_Fax)
		Me.Controls.Add(Me.txt_Tel)
		Me.Controls.Add(Me.lab_t13head)
		Me.Controls.Add(Me.lab_t12head)
		Me.Controls.Add(Me.txt_Name)
		Me.Controls.Add(Me.lab_t11head)
		Me.Name = "frm_Sachbearbeiter"
		Me.Text = "frm_Sachbearbeiter"
		Me.ResumeLayout(False)

	End Sub

End Class
