<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Status
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lbox_Status As System.Windows.Forms.ListBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbox_Status = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'lbox_Status
        '
        Me.lbox_Status.Location = New System.Drawing.Point(8, 8)
        Me.lbox_Status.Name = "lbox_Status"
        Me.lbox_Status.Size = New System.Drawing.Size(400, 264)
        Me.lbox_Status.TabIndex = 0
        '
        'frm_Status
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(416, 278)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbox_Status)
        Me.Name = "frm_Status"
        Me.ShowInTaskbar = False
        Me.Text = "Beabeitungsstatus"
        Me.ResumeLayout(False)

    End Sub
End Class
