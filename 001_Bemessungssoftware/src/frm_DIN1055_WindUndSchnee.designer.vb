Partial Class frm_DIN1055_WindUndSchnee
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txt_opt12 As MyControls.MyTextBox
    Friend WithEvents opt12E As System.Windows.Forms.RadioButton
    Friend WithEvents opt12D As System.Windows.Forms.RadioButton
    Friend WithEvents opt12C As System.Windows.Forms.RadioButton
    Friend WithEvents opt12B As System.Windows.Forms.RadioButton
    Friend WithEvents opt12A As System.Windows.Forms.RadioButton
    Friend WithEvents dd_Standort As System.Windows.Forms.ComboBox
    Friend WithEvents txt_ddOrt As MyControls.MyTextBox
    Friend WithEvents txt_opt11 As MyControls.MyTextBox
    Friend WithEvents opt11F As System.Windows.Forms.RadioButton
    Friend WithEvents opt11E As System.Windows.Forms.RadioButton
    Friend WithEvents opt11D As System.Windows.Forms.RadioButton
    Friend WithEvents opt11C As System.Windows.Forms.RadioButton
    Friend WithEvents opt11B As System.Windows.Forms.RadioButton
    Friend WithEvents opt11A As System.Windows.Forms.RadioButton
    Friend WithEvents txt_sk As MyControls.MyTextBox
    Friend WithEvents lab_12i As System.Windows.Forms.Label
    Friend WithEvents lab_12u As System.Windows.Forms.Label
    Friend WithEvents lab_12s As System.Windows.Forms.Label
    Friend WithEvents lab_12h As System.Windows.Forms.Label
    Friend WithEvents txt_HueNN As MyControls.MyTextBox
    Friend WithEvents lab_11i As System.Windows.Forms.Label
    Friend WithEvents lab_11u As System.Windows.Forms.Label
    Friend WithEvents lab_11s As System.Windows.Forms.Label
    Friend WithEvents lab_11h As System.Windows.Forms.Label
    Friend WithEvents txt_Pos As MyControls.MyTextBox
    Friend WithEvents dd_Pos As System.Windows.Forms.ComboBox
    Friend WithEvents btnMenu01 As System.Windows.Forms.Button
    Friend WithEvents btnMenu02 As System.Windows.Forms.Button
    Friend WithEvents btnMenu03 As System.Windows.Forms.Button
    Friend WithEvents btnMenu04 As System.Windows.Forms.Button
    Friend WithEvents grp11 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_Wind As System.Windows.Forms.GroupBox
    Friend WithEvents lab_13h As System.Windows.Forms.Label
    Friend WithEvents grp_Schnee As System.Windows.Forms.GroupBox
    Friend WithEvents tree_Schnee As System.Windows.Forms.TreeView
    Friend WithEvents tree_Wind As System.Windows.Forms.TreeView
    Friend WithEvents lab_14h As System.Windows.Forms.Label
    Friend WithEvents lab_14i As System.Windows.Forms.Label
    Friend WithEvents lab_14u As System.Windows.Forms.Label
    Friend WithEvents lab_14s As System.Windows.Forms.Label
    Friend WithEvents btn12 As System.Windows.Forms.Button
    Friend WithEvents btn11 As System.Windows.Forms.Button
    Friend WithEvents txt_treeSLZ As MyControls.MyTextBox
    Friend WithEvents txt_treeWLZ As MyControls.MyTextBox
    Friend WithEvents txt_q As MyControls.MyTextBox
    Friend WithEvents btn31 As System.Windows.Forms.Button
    Friend WithEvents txt_LEW1 As MyControls.MyTextBox
    Friend WithEvents lab_LEW1 As System.Windows.Forms.Label
    Friend WithEvents btn_P01 As System.Windows.Forms.RadioButton

    'Hinweis: Die folgende Prozedur wird vom Windows Form-Designer benötigt.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frm_DIN1055_WindUndSchnee))
        Me.grp11 = New System.Windows.Forms.GroupBox
        Me.grp_Wind = New System.Windows.Forms.GroupBox
        Me.txt_treeWLZ = New MyControls.MyTextBox
        Me.txt_q = New MyControls.MyTextBox
        Me.lab_14i = New System.Windows.Forms.Label
        Me.lab_14u = New System.Windows.Forms.Label
        Me.lab_14s = New System.Windows.Forms.Label
        Me.lab_14h = New System.Windows.Forms.Label
        Me.tree_Wind = New System.Windows.Forms.TreeView
        Me.txt_opt12 = New MyControls.MyTextBox
        Me.opt12E = New System.Windows.Forms.RadioButton
        Me.opt12D = New System.Windows.Forms.RadioButton
        Me.opt12C = New System.Windows.Forms.RadioButton
        Me.opt12B = New System.Windows.Forms.RadioButton
        Me.opt12A = New System.Windows.Forms.RadioButton
        Me.dd_Standort = New System.Windows.Forms.ComboBox
        Me.txt_ddOrt = New MyControls.MyTextBox
        Me.lab_13h = New System.Windows.Forms.Label
        Me.grp_Schnee = New System.Windows.Forms.GroupBox
        Me.txt_treeSLZ = New MyControls.MyTextBox
        Me.tree_Schnee = New System.Windows.Forms.TreeView
        Me.txt_opt11 = New MyControls.MyTextBox
        Me.opt11F = New System.Windows.Forms.RadioButton
        Me.opt11E = New System.Windows.Forms.RadioButton
        Me.opt11D = New System.Windows.Forms.RadioButton
        Me.opt11C = New System.Windows.Forms.RadioButton
        Me.opt11B = New System.Windows.Forms.RadioButton
        Me.opt11A = New System.Windows.Forms.RadioButton
        Me.txt_sk = New MyControls.MyTextBox
        Me.lab_12i = New System.Windows.Forms.Label
        Me.lab_12u = New System.Windows.Forms.Label
        Me.lab_12s = New System.Windows.Forms.Label
        Me.lab_12h = New System.Windows.Forms.Label
        Me.txt_HueNN = New MyControls.MyTextBox
        Me.lab_11i = New System.Windows.Forms.Label
        Me.lab_11u = New System.Windows.Forms.Label
        Me.lab_11s = New System.Windows.Forms.Label
        Me.lab_11h = New System.Windows.Forms.Label
        Me.txt_Pos = New MyControls.MyTextBox
        Me.dd_Pos = New System.Windows.Forms.ComboBox
        Me.btnMenu01 = New System.Windows.Forms.Button
        Me.btnMenu02 = New System.Windows.Forms.Button
        Me.btnMenu03 = New System.Windows.Forms.Button
        Me.btnMenu04 = New System.Windows.Forms.Button
        Me.btn12 = New System.Windows.Forms.Button
        Me.btn11 = New System.Windows.Forms.Button
        Me.btn31 = New System.Windows.Forms.Button
        Me.txt_LEW1 = New MyControls.MyTextBox
        Me.lab_LEW1 = New System.Windows.Forms.Label
        Me.btn_P01 = New System.Windows.Forms.RadioButton
        Me.grp11.SuspendLayout()
        Me.grp_Wind.SuspendLayout()
        Me.grp_Schnee.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp11
        '
        Me.grp11.Controls.Add(Me.grp_Wind)
        Me.grp11.Controls.Add(Me.grp_Schnee)
        Me.grp11.Controls.Add(Me.txt_HueNN)
        Me.grp11.Controls.Add(Me.lab_11i)
        Me.grp11.Controls.Add(Me.lab_11u)
        Me.grp11.Controls.Add(Me.lab_11s)
        Me.grp11.Controls.Add(Me.lab_11h)
        Me.grp11.Location = New System.Drawing.Point(5, 70)
        Me.grp11.Name = "grp11"
        Me.grp11.Size = New System.Drawing.Size(620, 440)
        Me.grp11.TabIndex = 38
        Me.grp11.TabStop = False
        Me.grp11.Text = "grp11"
        '
        'grp_Wind
        '
        Me.grp_Wind.Controls.Add(Me.txt_treeWLZ)
        Me.grp_Wind.Controls.Add(Me.txt_q)
        Me.grp_Wind.Controls.Add(Me.lab_14i)
        Me.grp_Wind.Controls.Add(Me.lab_14u)
        Me.grp_Wind.Controls.Add(Me.lab_14s)
        Me.grp_Wind.Controls.Add(Me.lab_14h)
        Me.grp_Wind.Controls.Add(Me.tree_Wind)
        Me.grp_Wind.Controls.Add(Me.txt_opt12)
        Me.grp_Wind.Controls.Add(Me.opt12E)
        Me.grp_Wind.Controls.Add(Me.opt12D)
        Me.grp_Wind.Controls.Add(Me.opt12C)
        Me.grp_Wind.Controls.Add(Me.opt12B)
        Me.grp_Wind.Controls.Add(Me.opt12A)
        Me.grp_Wind.Controls.Add(Me.dd_Standort)
        Me.grp_Wind.Controls.Add(Me.txt_ddOrt)
        Me.grp_Wind.Controls.Add(Me.lab_13h)
        Me.grp_Wind.Location = New System.Drawing.Point(5, 230)
        Me.grp_Wind.Name = "grp_Wind"
        Me.grp_Wind.Size = New System.Drawing.Size(610, 205)
        Me.grp_Wind.TabIndex = 41
        Me.grp_Wind.TabStop = False
        Me.grp_Wind.Text = "grp_Wind"
        '
        'txt_treeWLZ
        '
        Me.txt_treeWLZ.DefaultValue = Nothing
        Me.txt_treeWLZ.DiplayText = Nothing
        Me.txt_treeWLZ.ErrorNr = 0
        Me.txt_treeWLZ.Format = Nothing
        Me.txt_treeWLZ.GrpIndex = 0
        Me.txt_treeWLZ.InputTyp = 0
        Me.txt_treeWLZ.Linked = Nothing
        Me.txt_treeWLZ.Location = New System.Drawing.Point(295, 70)
        Me.txt_treeWLZ.MaxDef = 0
        Me.txt_treeWLZ.MaxDefInclude = False
        Me.txt_treeWLZ.MinDef = 0
        Me.txt_treeWLZ.MinDefInclude = False
        Me.txt_treeWLZ.MustInput = False
        Me.txt_treeWLZ.Name = "txt_treeWLZ"
        Me.txt_treeWLZ.Size = New System.Drawing.Size(170, 20)
        Me.txt_treeWLZ.TabIndex = 86
        Me.txt_treeWLZ.Tag = "RadioButton"
        Me.txt_treeWLZ.Text = "txt_treeWLZ"
        Me.txt_treeWLZ.Visible = False
        '
        'txt_q
        '
        Me.txt_q.DefaultValue = Nothing
        Me.txt_q.DiplayText = Nothing
        Me.txt_q.ErrorNr = 0
        Me.txt_q.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_q.Format = Nothing
        Me.txt_q.GrpIndex = 0
        Me.txt_q.InputTyp = 0
        Me.txt_q.Linked = Nothing
        Me.txt_q.Location = New System.Drawing.Point(495, 170)
        Me.txt_q.MaxDef = 0
        Me.txt_q.MaxDefInclude = False
        Me.txt_q.MinDef = 0
        Me.txt_q.MinDefInclude = False
        Me.txt_q.MustInput = False
        Me.txt_q.Name = "txt_q"
        Me.txt_q.Size = New System.Drawing.Size(42, 20)
        Me.txt_q.TabIndex = 81
        Me.txt_q.Text = "txt_q"
        '
        'lab_14i
        '
        Me.lab_14i.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_14i.Location = New System.Drawing.Point(475, 185)
        Me.lab_14i.Name = "lab_14i"
        Me.lab_14i.Size = New System.Drawing.Size(16, 16)
        Me.lab_14i.TabIndex = 85
        Me.lab_14i.Text = "14"
        '
        'lab_14u
        '
        Me.lab_14u.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_14u.Location = New System.Drawing.Point(560, 175)
        Me.lab_14u.Name = "lab_14u"
        Me.lab_14u.Size = New System.Drawing.Size(45, 16)
        Me.lab_14u.TabIndex = 84
        Me.lab_14u.Text = "14"
        Me.lab_14u.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_14s
        '
        Me.lab_14s.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_14s.Location = New System.Drawing.Point(455, 175)
        Me.lab_14s.Name = "lab_14s"
        Me.lab_14s.Size = New System.Drawing.Size(20, 16)
        Me.lab_14s.TabIndex = 83
        Me.lab_14s.Text = "14"
        Me.lab_14s.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_14h
        '
        Me.lab_14h.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_14h.Location = New System.Drawing.Point(165, 175)
        Me.lab_14h.Name = "lab_14h"
        Me.lab_14h.Size = New System.Drawing.Size(285, 16)
        Me.lab_14h.TabIndex = 82
        Me.lab_14h.Text = "lab_14h"
        Me.lab_14h.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tree_Wind
        '
        Me.tree_Wind.HideSelection = False
        Me.tree_Wind.ImageIndex = -1
        Me.tree_Wind.Location = New System.Drawing.Point(165, 20)
        Me.tree_Wind.Name = "tree_Wind"
        Me.tree_Wind.SelectedImageIndex = -1
        Me.tree_Wind.Size = New System.Drawing.Size(440, 125)
        Me.tree_Wind.TabIndex = 80
        '
        'txt_opt12
        '
        Me.txt_opt12.DefaultValue = Nothing
        Me.txt_opt12.DiplayText = Nothing
        Me.txt_opt12.ErrorNr = 0
        Me.txt_opt12.Format = Nothing
        Me.txt_opt12.GrpIndex = 0
        Me.txt_opt12.InputTyp = 0
        Me.txt_opt12.Linked = Nothing
        Me.txt_opt12.Location = New System.Drawing.Point(260, 5)
        Me.txt_opt12.MaxDef = 0
        Me.txt_opt12.MaxDefInclude = False
        Me.txt_opt12.MinDef = 0
        Me.txt_opt12.MinDefInclude = False
        Me.txt_opt12.MustInput = False
        Me.txt_opt12.Name = "txt_opt12"
        Me.txt_opt12.Size = New System.Drawing.Size(40, 20)
        Me.txt_opt12.TabIndex = 78
        Me.txt_opt12.Tag = "RadioButton"
        Me.txt_opt12.Text = "txt_opt12"
        Me.txt_opt12.Visible = False
        '
        'opt12E
        '
        Me.opt12E.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt12E.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.opt12E.Location = New System.Drawing.Point(5, 120)
        Me.opt12E.Name = "opt12E"
        Me.opt12E.Size = New System.Drawing.Size(150, 25)
        Me.opt12E.TabIndex = 77
        Me.opt12E.Tag = "1"
        Me.opt12E.Text = "opt12E"
        Me.opt12E.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt12D
        '
        Me.opt12D.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt12D.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.opt12D.Location = New System.Drawing.Point(5, 95)
        Me.opt12D.Name = "opt12D"
        Me.opt12D.Size = New System.Drawing.Size(150, 25)
        Me.opt12D.TabIndex = 76
        Me.opt12D.Tag = "1"
        Me.opt12D.Text = "opt12D"
        Me.opt12D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt12C
        '
        Me.opt12C.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt12C.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.opt12C.Location = New System.Drawing.Point(5, 70)
        Me.opt12C.Name = "opt12C"
        Me.opt12C.Size = New System.Drawing.Size(150, 25)
        Me.opt12C.TabIndex = 75
        Me.opt12C.Tag = "1"
        Me.opt12C.Text = "opt12C"
        Me.opt12C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt12B
        '
        Me.opt12B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt12B.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.opt12B.Location = New System.Drawing.Point(5, 45)
        Me.opt12B.Name = "opt12B"
        Me.opt12B.Size = New System.Drawing.Size(150, 25)
        Me.opt12B.TabIndex = 74
        Me.opt12B.Tag = "1"
        Me.opt12B.Text = "opt12B"
        Me.opt12B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt12A
        '
        Me.opt12A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt12A.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.opt12A.Location = New System.Drawing.Point(5, 20)
        Me.opt12A.Name = "opt12A"
        Me.opt12A.Size = New System.Drawing.Size(150, 25)
        Me.opt12A.TabIndex = 73
        Me.opt12A.Tag = "1"
        Me.opt12A.Text = "opt12A"
        Me.opt12A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dd_Standort
        '
        Me.dd_Standort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dd_Standort.Location = New System.Drawing.Point(165, 145)
        Me.dd_Standort.Name = "dd_Standort"
        Me.dd_Standort.Size = New System.Drawing.Size(225, 21)
        Me.dd_Standort.TabIndex = 71
        '
        'txt_ddOrt
        '
        Me.txt_ddOrt.DefaultValue = Nothing
        Me.txt_ddOrt.DiplayText = Nothing
        Me.txt_ddOrt.ErrorNr = 0
        Me.txt_ddOrt.Format = Nothing
        Me.txt_ddOrt.GrpIndex = 0
        Me.txt_ddOrt.InputTyp = 0
        Me.txt_ddOrt.Linked = Nothing
        Me.txt_ddOrt.Location = New System.Drawing.Point(110, 145)
        Me.txt_ddOrt.MaxDef = 0
        Me.txt_ddOrt.MaxDefInclude = False
        Me.txt_ddOrt.MinDef = 0
        Me.txt_ddOrt.MinDefInclude = False
        Me.txt_ddOrt.MustInput = False
        Me.txt_ddOrt.Name = "txt_ddOrt"
        Me.txt_ddOrt.Size = New System.Drawing.Size(40, 20)
        Me.txt_ddOrt.TabIndex = 72
        Me.txt_ddOrt.Tag = "dd_Standort"
        Me.txt_ddOrt.Text = "txt_ddOrt"
        Me.txt_ddOrt.Visible = False
        '
        'lab_13h
        '
        Me.lab_13h.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_13h.Location = New System.Drawing.Point(5, 150)
        Me.lab_13h.Name = "lab_13h"
        Me.lab_13h.Size = New System.Drawing.Size(145, 16)
        Me.lab_13h.TabIndex = 79
        Me.lab_13h.Text = "lab_13h"
        Me.lab_13h.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grp_Schnee
        '
        Me.grp_Schnee.Controls.Add(Me.txt_treeSLZ)
        Me.grp_Schnee.Controls.Add(Me.tree_Schnee)
        Me.grp_Schnee.Controls.Add(Me.txt_opt11)
        Me.grp_Schnee.Controls.Add(Me.opt11F)
        Me.grp_Schnee.Controls.Add(Me.opt11E)
        Me.grp_Schnee.Controls.Add(Me.opt11D)
        Me.grp_Schnee.Controls.Add(Me.opt11C)
        Me.grp_Schnee.Controls.Add(Me.opt11B)
        Me.grp_Schnee.Controls.Add(Me.opt11A)
        Me.grp_Schnee.Controls.Add(Me.txt_sk)
        Me.grp_Schnee.Controls.Add(Me.lab_12i)
        Me.grp_Schnee.Controls.Add(Me.lab_12u)
        Me.grp_Schnee.Controls.Add(Me.lab_12s)
        Me.grp_Schnee.Controls.Add(Me.lab_12h)
        Me.grp_Schnee.Location = New System.Drawing.Point(5, 50)
        Me.grp_Schnee.Name = "grp_Schnee"
        Me.grp_Schnee.Size = New System.Drawing.Size(610, 175)
        Me.grp_Schnee.TabIndex = 40
        Me.grp_Schnee.TabStop = False
        Me.grp_Schnee.Text = "grp_Schnee"
        '
        'txt_treeSLZ
        '
        Me.txt_treeSLZ.DefaultValue = Nothing
        Me.txt_treeSLZ.DiplayText = Nothing
        Me.txt_treeSLZ.ErrorNr = 0
        Me.txt_treeSLZ.Format = Nothing
        Me.txt_treeSLZ.GrpIndex = 0
        Me.txt_treeSLZ.InputTyp = 0
        Me.txt_treeSLZ.Linked = Nothing
        Me.txt_treeSLZ.Location = New System.Drawing.Point(350, 70)
        Me.txt_treeSLZ.MaxDef = 0
        Me.txt_treeSLZ.MaxDefInclude = False
        Me.txt_treeSLZ.MinDef = 0
        Me.txt_treeSLZ.MinDefInclude = False
        Me.txt_treeSLZ.MustInput = False
        Me.txt_treeSLZ.Name = "txt_treeSLZ"
        Me.txt_treeSLZ.Size = New System.Drawing.Size(170, 20)
        Me.txt_treeSLZ.TabIndex = 63
        Me.txt_treeSLZ.Tag = "RadioButton"
        Me.txt_treeSLZ.Text = "txt_treeSLZ"
        Me.txt_treeSLZ.Visible = False
        '
        'tree_Schnee
        '
        Me.tree_Schnee.HideSelection = False
        Me.tree_Schnee.ImageIndex = -1
        Me.tree_Schnee.Location = New System.Drawing.Point(165, 20)
        Me.tree_Schnee.Name = "tree_Schnee"
        Me.tree_Schnee.SelectedImageIndex = -1
        Me.tree_Schnee.Size = New System.Drawing.Size(440, 125)
        Me.tree_Schnee.TabIndex = 62
        '
        'txt_opt11
        '
        Me.txt_opt11.DefaultValue = Nothing
        Me.txt_opt11.DiplayText = Nothing
        Me.txt_opt11.ErrorNr = 0
        Me.txt_opt11.Format = Nothing
        Me.txt_opt11.GrpIndex = 0
        Me.txt_opt11.InputTyp = 0
        Me.txt_opt11.Linked = Nothing
        Me.txt_opt11.Location = New System.Drawing.Point(115, 10)
        Me.txt_opt11.MaxDef = 0
        Me.txt_opt11.MaxDefInclude = False
        Me.txt_opt11.MinDef = 0
        Me.txt_opt11.MinDefInclude = False
        Me.txt_opt11.MustInput = False
        Me.txt_opt11.Name = "txt_opt11"
        Me.txt_opt11.Size = New System.Drawing.Size(40, 20)
        Me.txt_opt11.TabIndex = 61
        Me.txt_opt11.Tag = "RadioButton"
        Me.txt_opt11.Text = "txt_opt11"
        Me.txt_opt11.Visible = False
        '
        'opt11F
        '
        Me.opt11F.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt11F.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.opt11F.Location = New System.Drawing.Point(5, 145)
        Me.opt11F.Name = "opt11F"
        Me.opt11F.Size = New System.Drawing.Size(150, 25)
        Me.opt11F.TabIndex = 42
        Me.opt11F.Tag = "1"
        Me.opt11F.Text = "opt11F"
        Me.opt11F.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt11E
        '
        Me.opt11E.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt11E.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.opt11E.Location = New System.Drawing.Point(5, 120)
        Me.opt11E.Name = "opt11E"
        Me.opt11E.Size = New System.Drawing.Size(150, 25)
        Me.opt11E.TabIndex = 41
        Me.opt11E.Tag = "1"
        Me.opt11E.Text = "opt11E"
        Me.opt11E.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt11D
        '
        Me.opt11D.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt11D.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.opt11D.Location = New System.Drawing.Point(5, 95)
        Me.opt11D.Name = "opt11D"
        Me.opt11D.Size = New System.Drawing.Size(150, 25)
        Me.opt11D.TabIndex = 40
        Me.opt11D.Tag = "1"
        Me.opt11D.Text = "opt11D"
        Me.opt11D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt11C
        '
        Me.opt11C.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt11C.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.opt11C.Location = New System.Drawing.Point(5, 70)
        Me.opt11C.Name = "opt11C"
        Me.opt11C.Size = New System.Drawing.Size(150, 25)
        Me.opt11C.TabIndex = 39
        Me.opt11C.Tag = "1"
        Me.opt11C.Text = "opt11C"
        Me.opt11C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt11B
        '
        Me.opt11B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt11B.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.opt11B.Location = New System.Drawing.Point(5, 45)
        Me.opt11B.Name = "opt11B"
        Me.opt11B.Size = New System.Drawing.Size(150, 25)
        Me.opt11B.TabIndex = 38
        Me.opt11B.Tag = "1"
        Me.opt11B.Text = "opt11B"
        Me.opt11B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt11A
        '
        Me.opt11A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt11A.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.opt11A.Location = New System.Drawing.Point(5, 20)
        Me.opt11A.Name = "opt11A"
        Me.opt11A.Size = New System.Drawing.Size(150, 25)
        Me.opt11A.TabIndex = 37
        Me.opt11A.Tag = "1"
        Me.opt11A.Text = "opt11A"
        Me.opt11A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_sk
        '
        Me.txt_sk.DefaultValue = Nothing
        Me.txt_sk.DiplayText = Nothing
        Me.txt_sk.ErrorNr = 0
        Me.txt_sk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sk.Format = Nothing
        Me.txt_sk.GrpIndex = 0
        Me.txt_sk.InputTyp = 0
        Me.txt_sk.Linked = Nothing
        Me.txt_sk.Location = New System.Drawing.Point(495, 145)
        Me.txt_sk.MaxDef = 0
        Me.txt_sk.MaxDefInclude = False
        Me.txt_sk.MinDef = 0
        Me.txt_sk.MinDefInclude = False
        Me.txt_sk.MustInput = False
        Me.txt_sk.Name = "txt_sk"
        Me.txt_sk.Size = New System.Drawing.Size(42, 20)
        Me.txt_sk.TabIndex = 30
        Me.txt_sk.Text = "txt_sk"
        '
        'lab_12i
        '
        Me.lab_12i.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_12i.Location = New System.Drawing.Point(475, 160)
        Me.lab_12i.Name = "lab_12i"
        Me.lab_12i.Size = New System.Drawing.Size(16, 16)
        Me.lab_12i.TabIndex = 34
        Me.lab_12i.Text = "12"
        '
        'lab_12u
        '
        Me.lab_12u.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_12u.Location = New System.Drawing.Point(560, 150)
        Me.lab_12u.Name = "lab_12u"
        Me.lab_12u.Size = New System.Drawing.Size(45, 16)
        Me.lab_12u.TabIndex = 33
        Me.lab_12u.Text = "12"
        Me.lab_12u.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_12s
        '
        Me.lab_12s.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_12s.Location = New System.Drawing.Point(455, 150)
        Me.lab_12s.Name = "lab_12s"
        Me.lab_12s.Size = New System.Drawing.Size(20, 16)
        Me.lab_12s.TabIndex = 32
        Me.lab_12s.Text = "12"
        Me.lab_12s.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_12h
        '
        Me.lab_12h.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_12h.Location = New System.Drawing.Point(165, 150)
        Me.lab_12h.Name = "lab_12h"
        Me.lab_12h.Size = New System.Drawing.Size(290, 16)
        Me.lab_12h.TabIndex = 31
        Me.lab_12h.Text = "lab_12h"
        Me.lab_12h.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_HueNN
        '
        Me.txt_HueNN.DefaultValue = Nothing
        Me.txt_HueNN.DiplayText = Nothing
        Me.txt_HueNN.ErrorNr = 0
        Me.txt_HueNN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_HueNN.Format = Nothing
        Me.txt_HueNN.GrpIndex = 0
        Me.txt_HueNN.InputTyp = 0
        Me.txt_HueNN.Linked = Nothing
        Me.txt_HueNN.Location = New System.Drawing.Point(335, 20)
        Me.txt_HueNN.MaxDef = 0
        Me.txt_HueNN.MaxDefInclude = False
        Me.txt_HueNN.MinDef = 0
        Me.txt_HueNN.MinDefInclude = False
        Me.txt_HueNN.MustInput = False
        Me.txt_HueNN.Name = "txt_HueNN"
        Me.txt_HueNN.Size = New System.Drawing.Size(42, 20)
        Me.txt_HueNN.TabIndex = 35
        Me.txt_HueNN.Text = "txt_HueNN"
        '
        'lab_11i
        '
        Me.lab_11i.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_11i.Location = New System.Drawing.Point(315, 35)
        Me.lab_11i.Name = "lab_11i"
        Me.lab_11i.Size = New System.Drawing.Size(16, 16)
        Me.lab_11i.TabIndex = 39
        Me.lab_11i.Text = "11"
        '
        'lab_11u
        '
        Me.lab_11u.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_11u.Location = New System.Drawing.Point(400, 25)
        Me.lab_11u.Name = "lab_11u"
        Me.lab_11u.Size = New System.Drawing.Size(40, 16)
        Me.lab_11u.TabIndex = 38
        Me.lab_11u.Text = "11"
        Me.lab_11u.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lab_11s
        '
        Me.lab_11s.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_11s.Location = New System.Drawing.Point(275, 25)
        Me.lab_11s.Name = "lab_11s"
        Me.lab_11s.Size = New System.Drawing.Size(40, 16)
        Me.lab_11s.TabIndex = 37
        Me.lab_11s.Text = "11"
        Me.lab_11s.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_11h
        '
        Me.lab_11h.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_11h.Location = New System.Drawing.Point(5, 25)
        Me.lab_11h.Name = "lab_11h"
        Me.lab_11h.Size = New System.Drawing.Size(270, 16)
        Me.lab_11h.TabIndex = 36
        Me.lab_11h.Text = "lab_t11h"
        Me.lab_11h.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Pos
        '
        Me.txt_Pos.DefaultValue = Nothing
        Me.txt_Pos.DiplayText = Nothing
        Me.txt_Pos.ErrorNr = 0
        Me.txt_Pos.Format = Nothing
        Me.txt_Pos.GrpIndex = 0
        Me.txt_Pos.InputTyp = 0
        Me.txt_Pos.Linked = Nothing
        Me.txt_Pos.Location = New System.Drawing.Point(595, 0)
        Me.txt_Pos.MaxDef = 0
        Me.txt_Pos.MaxDefInclude = False
        Me.txt_Pos.MinDef = 0
        Me.txt_Pos.MinDefInclude = False
        Me.txt_Pos.MustInput = False
        Me.txt_Pos.Name = "txt_Pos"
        Me.txt_Pos.Size = New System.Drawing.Size(40, 20)
        Me.txt_Pos.TabIndex = 40
        Me.txt_Pos.Tag = "dd_Pos"
        Me.txt_Pos.Text = "txt_Pos"
        Me.txt_Pos.Visible = False
        '
        'dd_Pos
        '
        Me.dd_Pos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dd_Pos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dd_Pos.Location = New System.Drawing.Point(5, 35)
        Me.dd_Pos.Name = "dd_Pos"
        Me.dd_Pos.Size = New System.Drawing.Size(620, 21)
        Me.dd_Pos.TabIndex = 39
        '
        'btnMenu01
        '
        Me.btnMenu01.Location = New System.Drawing.Point(5, 0)
        Me.btnMenu01.Name = "btnMenu01"
        Me.btnMenu01.Size = New System.Drawing.Size(155, 30)
        Me.btnMenu01.TabIndex = 41
        Me.btnMenu01.Text = "btnMenu01"
        '
        'btnMenu02
        '
        Me.btnMenu02.Location = New System.Drawing.Point(160, 0)
        Me.btnMenu02.Name = "btnMenu02"
        Me.btnMenu02.Size = New System.Drawing.Size(155, 30)
        Me.btnMenu02.TabIndex = 42
        Me.btnMenu02.Text = "btnMenu02"
        '
        'btnMenu03
        '
        Me.btnMenu03.Location = New System.Drawing.Point(315, 0)
        Me.btnMenu03.Name = "btnMenu03"
        Me.btnMenu03.Size = New System.Drawing.Size(155, 30)
        Me.btnMenu03.TabIndex = 43
        Me.btnMenu03.Text = "btnMenu03"
        '
        'btnMenu04
        '
        Me.btnMenu04.Location = New System.Drawing.Point(470, 0)
        Me.btnMenu04.Name = "btnMenu04"
        Me.btnMenu04.Size = New System.Drawing.Size(155, 30)
        Me.btnMenu04.TabIndex = 44
        Me.btnMenu04.Text = "btnMenu04"
        '
        'btn12
        '
        Me.btn12.Location = New System.Drawing.Point(475, 515)
        Me.btn12.Name = "btn12"
        Me.btn12.Size = New System.Drawing.Size(150, 30)
        Me.btn12.TabIndex = 46
        Me.btn12.Text = "btn12"
        '
        'btn11
        '
        Me.btn11.Location = New System.Drawing.Point(325, 515)
        Me.btn11.Name = "btn11"
        Me.btn11.Size = New System.Drawing.Size(150, 30)
        Me.btn11.TabIndex = 45
        Me.btn11.Text = "btn11"
        '
        'btn31
        '
        Me.btn31.Image = CType(resources.GetObject("btn31.Image"), System.Drawing.Image)
        Me.btn31.Location = New System.Drawing.Point(265, 565)
        Me.btn31.Name = "btn31"
        Me.btn31.Size = New System.Drawing.Size(16, 20)
        Me.btn31.TabIndex = 49
        Me.btn31.Tag = "1"
        '
        'txt_LEW1
        '
        Me.txt_LEW1.DefaultValue = Nothing
        Me.txt_LEW1.DiplayText = Nothing
        Me.txt_LEW1.ErrorNr = 0
        Me.txt_LEW1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_LEW1.Format = Nothing
        Me.txt_LEW1.GrpIndex = 0
        Me.txt_LEW1.InputTyp = 0
        Me.txt_LEW1.Linked = Nothing
        Me.txt_LEW1.Location = New System.Drawing.Point(280, 565)
        Me.txt_LEW1.MaxDef = 0
        Me.txt_LEW1.MaxDefInclude = False
        Me.txt_LEW1.MinDef = 0
        Me.txt_LEW1.MinDefInclude = False
        Me.txt_LEW1.MustInput = False
        Me.txt_LEW1.Name = "txt_LEW1"
        Me.txt_LEW1.Size = New System.Drawing.Size(24, 20)
        Me.txt_LEW1.TabIndex = 48
        Me.txt_LEW1.Text = "txt_LEW1"
        Me.txt_LEW1.Visible = False
        '
        'lab_LEW1
        '
        Me.lab_LEW1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_LEW1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_LEW1.Location = New System.Drawing.Point(10, 565)
        Me.lab_LEW1.Name = "lab_LEW1"
        Me.lab_LEW1.Size = New System.Drawing.Size(256, 20)
        Me.lab_LEW1.TabIndex = 47
        Me.lab_LEW1.Text = "lab_LEW1"
        Me.lab_LEW1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_P01
        '
        Me.btn_P01.Appearance = System.Windows.Forms.Appearance.Button
        Me.btn_P01.BackColor = System.Drawing.SystemColors.Control
        Me.btn_P01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_P01.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_P01.Location = New System.Drawing.Point(685, 215)
        Me.btn_P01.Name = "btn_P01"
        Me.btn_P01.Size = New System.Drawing.Size(130, 45)
        Me.btn_P01.TabIndex = 57
        Me.btn_P01.Tag = "2"
        Me.btn_P01.Text = "btn_P01"
        Me.btn_P01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frm_DIN1055_WindUndSchnee
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(902, 602)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_P01)
        Me.Controls.Add(Me.btn31)
        Me.Controls.Add(Me.txt_LEW1)
        Me.Controls.Add(Me.lab_LEW1)
        Me.Controls.Add(Me.btn12)
        Me.Controls.Add(Me.btn11)
        Me.Controls.Add(Me.btnMenu04)
        Me.Controls.Add(Me.btnMenu03)
        Me.Controls.Add(Me.btnMenu02)
        Me.Controls.Add(Me.btnMenu01)
        Me.Controls.Add(Me.txt_Pos)
        Me.Controls.Add(Me.dd_Pos)
        Me.Controls.Add(Me.grp11)
        Me.Name = "frm_DIN1055_WindUndSchnee"
        Me.ShowInTaskbar = False
        Me.grp11.ResumeLayout(False)
        Me.grp_Wind.ResumeLayout(False)
        Me.grp_Schnee.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
