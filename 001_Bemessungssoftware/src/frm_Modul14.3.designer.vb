Partial Class frm_Modul14
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MainPanelM14 = New System.Windows.Forms.Panel
        Me.btn_P06 = New System.Windows.Forms.RadioButton
        Me.btn_P05 = New System.Windows.Forms.RadioButton
        Me.btn_P04 = New System.Windows.Forms.RadioButton
        Me.btn_P02 = New System.Windows.Forms.RadioButton
        Me.btn_P03 = New System.Windows.Forms.RadioButton
        Me.btn_P01 = New System.Windows.Forms.RadioButton
        Me.P06 = New System.Windows.Forms.Panel
        Me.PicErgebnis = New System.Windows.Forms.PictureBox
        Me.P05 = New System.Windows.Forms.Panel
        Me.txt_lSr = New MyControls.MyTextBox
        Me.txt_dSr = New MyControls.MyTextBox
        Me.txt_Kopfform = New MyControls.MyTextBox
        Me.txt_SrTyp = New MyControls.MyTextBox
        Me.lab_t54head = New System.Windows.Forms.Label
        Me.lab_t53head = New System.Windows.Forms.Label
        Me.lab_t52head = New System.Windows.Forms.Label
        Me.lab_t51head = New System.Windows.Forms.Label
        Me.Tree_VM = New System.Windows.Forms.TreeView
        Me.P04 = New System.Windows.Forms.Panel
        Me.grp_Belastung = New System.Windows.Forms.GroupBox
        Me.txt_gRest = New MyControls.MyTextBox
        Me.lab_t43index = New System.Windows.Forms.Label
        Me.lab_t43unit = New System.Windows.Forms.Label
        Me.lab_t43symbol = New System.Windows.Forms.Label
        Me.lab_t43head = New System.Windows.Forms.Label
        Me.txt_q = New MyControls.MyTextBox
        Me.lab_t42index = New System.Windows.Forms.Label
        Me.lab_t42unit = New System.Windows.Forms.Label
        Me.lab_t42symbol = New System.Windows.Forms.Label
        Me.lab_t42head = New System.Windows.Forms.Label
        Me.txt_g = New MyControls.MyTextBox
        Me.lab_t41index = New System.Windows.Forms.Label
        Me.lab_t41unit = New System.Windows.Forms.Label
        Me.lab_t41symbol = New System.Windows.Forms.Label
        Me.lab_t41head = New System.Windows.Forms.Label
        Me.grp_LED = New System.Windows.Forms.GroupBox
        Me.txt_LED = New MyControls.MyTextBox
        Me.opt_LED5 = New System.Windows.Forms.RadioButton
        Me.opt_LED4 = New System.Windows.Forms.RadioButton
        Me.opt_LED3 = New System.Windows.Forms.RadioButton
        Me.opt_LED2 = New System.Windows.Forms.RadioButton
        Me.opt_LED1 = New System.Windows.Forms.RadioButton
        Me.grp_NKL = New System.Windows.Forms.GroupBox
        Me.txt_NKL = New MyControls.MyTextBox
        Me.opt_NKL3 = New System.Windows.Forms.RadioButton
        Me.opt_NKL2 = New System.Windows.Forms.RadioButton
        Me.opt_NKL1 = New System.Windows.Forms.RadioButton
        Me.P03 = New System.Windows.Forms.Panel
        Me.grp34 = New System.Windows.Forms.GroupBox
        Me.txt_Richtung = New MyControls.MyTextBox
        Me.opt33B = New System.Windows.Forms.RadioButton
        Me.opt33A = New System.Windows.Forms.RadioButton
        Me.grp33 = New System.Windows.Forms.GroupBox
        Me.txt_aGrp1 = New MyControls.MyTextBox
        Me.lab_t31index = New System.Windows.Forms.Label
        Me.lab_t31unit = New System.Windows.Forms.Label
        Me.lab_t31symbol = New System.Windows.Forms.Label
        Me.lab_t31head = New System.Windows.Forms.Label
        Me.grp32 = New System.Windows.Forms.GroupBox
        Me.txt_vorgebohrt = New MyControls.MyTextBox
        Me.txt_sVM = New MyControls.MyTextBox
        Me.lab_t32index = New System.Windows.Forms.Label
        Me.lab_t32unit = New System.Windows.Forms.Label
        Me.lab_t32symbol = New System.Windows.Forms.Label
        Me.lab_t32head = New System.Windows.Forms.Label
        Me.cbox_31 = New System.Windows.Forms.CheckBox
        Me.txt_ALFA_Sr_GRAD = New MyControls.MyTextBox
        Me.txt_VMAnordnung = New MyControls.MyTextBox
        Me.opt32C = New System.Windows.Forms.RadioButton
        Me.opt32B = New System.Windows.Forms.RadioButton
        Me.opt32A = New System.Windows.Forms.RadioButton
        Me.grp31 = New System.Windows.Forms.GroupBox
        Me.opt31F = New System.Windows.Forms.RadioButton
        Me.opt31E = New System.Windows.Forms.RadioButton
        Me.opt31D = New System.Windows.Forms.RadioButton
        Me.opt31C = New System.Windows.Forms.RadioButton
        Me.txt_VM = New MyControls.MyTextBox
        Me.opt31B = New System.Windows.Forms.RadioButton
        Me.opt31A = New System.Windows.Forms.RadioButton
        Me.P02 = New System.Windows.Forms.Panel
        Me.grp25 = New System.Windows.Forms.GroupBox
        Me.txt_hStahl = New MyControls.MyTextBox
        Me.lab_t24index = New System.Windows.Forms.Label
        Me.lab_t24unit = New System.Windows.Forms.Label
        Me.lab_t24symbol = New System.Windows.Forms.Label
        Me.lab_t24head = New System.Windows.Forms.Label
        Me.txt_bStahl = New MyControls.MyTextBox
        Me.lab_t23index = New System.Windows.Forms.Label
        Me.lab_t23unit = New System.Windows.Forms.Label
        Me.lab_t23symbol = New System.Windows.Forms.Label
        Me.lab_t23head = New System.Windows.Forms.Label
        Me.txt_SelProfilStahl = New MyControls.MyTextBox
        Me.lab_t26head = New System.Windows.Forms.Label
        Me.dd_ProfilStahl = New System.Windows.Forms.ComboBox
        Me.txt_StahlGuete = New MyControls.MyTextBox
        Me.opt24B = New System.Windows.Forms.RadioButton
        Me.opt24A = New System.Windows.Forms.RadioButton
        Me.grp24 = New System.Windows.Forms.GroupBox
        Me.txt_FKLBauteil2 = New MyControls.MyTextBox
        Me.txt_MatBauteil2 = New MyControls.MyTextBox
        Me.lab_FKLBauteil2 = New System.Windows.Forms.Label
        Me.dd_FKLBauteil2 = New System.Windows.Forms.ComboBox
        Me.lab_MatBauteil2 = New System.Windows.Forms.Label
        Me.dd_MatBauteil2 = New System.Windows.Forms.ComboBox
        Me.txt_h2 = New MyControls.MyTextBox
        Me.lab_t22index = New System.Windows.Forms.Label
        Me.lab_t22unit = New System.Windows.Forms.Label
        Me.lab_t22symbol = New System.Windows.Forms.Label
        Me.lab_t22head = New System.Windows.Forms.Label
        Me.txt_b2 = New MyControls.MyTextBox
        Me.lab_t21index = New System.Windows.Forms.Label
        Me.lab_t21unit = New System.Windows.Forms.Label
        Me.lab_t21symbol = New System.Windows.Forms.Label
        Me.lab_t21head = New System.Windows.Forms.Label
        Me.grp23 = New System.Windows.Forms.GroupBox
        Me.txt_VarStahlQuerschnitt = New MyControls.MyTextBox
        Me.opt23B = New System.Windows.Forms.RadioButton
        Me.opt23A = New System.Windows.Forms.RadioButton
        Me.grp22 = New System.Windows.Forms.GroupBox
        Me.txt_MatVerstaerkung = New MyControls.MyTextBox
        Me.opt22B = New System.Windows.Forms.RadioButton
        Me.opt22A = New System.Windows.Forms.RadioButton
        Me.grp21 = New System.Windows.Forms.GroupBox
        Me.txt_nVerstaerkung = New MyControls.MyTextBox
        Me.opt21B = New System.Windows.Forms.RadioButton
        Me.opt21A = New System.Windows.Forms.RadioButton
        Me.P01 = New System.Windows.Forms.Panel
        Me.grp12 = New System.Windows.Forms.GroupBox
        Me.lab_t14index = New System.Windows.Forms.Label
        Me.lab_t14unit = New System.Windows.Forms.Label
        Me.lab_t14symbol = New System.Windows.Forms.Label
        Me.lab_t14head = New System.Windows.Forms.Label
        Me.txt_LSys = New MyControls.MyTextBox
        Me.lab_t13index = New System.Windows.Forms.Label
        Me.lab_t13unit = New System.Windows.Forms.Label
        Me.lab_t13symbol = New System.Windows.Forms.Label
        Me.lab_t13head = New System.Windows.Forms.Label
        Me.grp11 = New System.Windows.Forms.GroupBox
        Me.txt_h1 = New MyControls.MyTextBox
        Me.lab_t12index = New System.Windows.Forms.Label
        Me.lab_t12unit = New System.Windows.Forms.Label
        Me.lab_t12symbol = New System.Windows.Forms.Label
        Me.lab_t12head = New System.Windows.Forms.Label
        Me.txt_b1 = New MyControls.MyTextBox
        Me.lab_t11index = New System.Windows.Forms.Label
        Me.lab_t11unit = New System.Windows.Forms.Label
        Me.lab_t11symbol = New System.Windows.Forms.Label
        Me.lab_t11head = New System.Windows.Forms.Label
        Me.txt_FKLBauteil1 = New MyControls.MyTextBox
        Me.txt_MatBauteil1 = New MyControls.MyTextBox
        Me.lab_FKLBauteil1 = New System.Windows.Forms.Label
        Me.dd_FKLBauteil1 = New System.Windows.Forms.ComboBox
        Me.lab_MatBauteil1 = New System.Windows.Forms.Label
        Me.dd_MatBauteil1 = New System.Windows.Forms.ComboBox
        Me.PicSystemImage = New System.Windows.Forms.PictureBox
        Me.MainPanelM14.SuspendLayout()
        Me.P06.SuspendLayout()
        Me.P05.SuspendLayout()
        Me.P04.SuspendLayout()
        Me.grp_Belastung.SuspendLayout()
        Me.grp_LED.SuspendLayout()
        Me.grp_NKL.SuspendLayout()
        Me.P03.SuspendLayout()
        Me.grp34.SuspendLayout()
        Me.grp33.SuspendLayout()
        Me.grp32.SuspendLayout()
        Me.grp31.SuspendLayout()
        Me.P02.SuspendLayout()
        Me.grp25.SuspendLayout()
        Me.grp24.SuspendLayout()
        Me.grp23.SuspendLayout()
        Me.grp22.SuspendLayout()
        Me.grp21.SuspendLayout()
        Me.P01.SuspendLayout()
        Me.grp12.SuspendLayout()
        Me.grp11.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainPanelM14
        '
        Me.MainPanelM14.Controls.Add(Me.btn_P06)
        Me.MainPanelM14.Controls.Add(Me.btn_P05)
        Me.MainPanelM14.Controls.Add(Me.btn_P04)
        Me.MainPanelM14.Controls.Add(Me.btn_P02)
        Me.MainPanelM14.Controls.Add(Me.btn_P03)
        Me.MainPanelM14.Controls.Add(Me.btn_P01)
        Me.MainPanelM14.Controls.Add(Me.P06)
        Me.MainPanelM14.Controls.Add(Me.P05)
        Me.MainPanelM14.Controls.Add(Me.P04)
        Me.MainPanelM14.Controls.Add(Me.P03)
        Me.MainPanelM14.Controls.Add(Me.P02)
        Me.MainPanelM14.Controls.Add(Me.P01)
        Me.MainPanelM14.Location = New System.Drawing.Point(0, 5)
        Me.MainPanelM14.Name = "MainPanelM14"
        Me.MainPanelM14.Size = New System.Drawing.Size(1590, 920)
        Me.MainPanelM14.TabIndex = 0
        '
        'btn_P06
        '
        Me.btn_P06.Appearance = System.Windows.Forms.Appearance.Button
        Me.btn_P06.BackColor = System.Drawing.SystemColors.Control
        Me.btn_P06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_P06.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_P06.Location = New System.Drawing.Point(1455, 655)
        Me.btn_P06.Name = "btn_P06"
        Me.btn_P06.Size = New System.Drawing.Size(130, 45)
        Me.btn_P06.TabIndex = 48
        Me.btn_P06.Tag = "2"
        Me.btn_P06.Text = "btn_P06"
        Me.btn_P06.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btn_P05
        '
        Me.btn_P05.Appearance = System.Windows.Forms.Appearance.Button
        Me.btn_P05.BackColor = System.Drawing.SystemColors.Control
        Me.btn_P05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_P05.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_P05.Location = New System.Drawing.Point(1455, 610)
        Me.btn_P05.Name = "btn_P05"
        Me.btn_P05.Size = New System.Drawing.Size(130, 45)
        Me.btn_P05.TabIndex = 47
        Me.btn_P05.Tag = "2"
        Me.btn_P05.Text = "btn_P05"
        Me.btn_P05.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btn_P04
        '
        Me.btn_P04.Appearance = System.Windows.Forms.Appearance.Button
        Me.btn_P04.BackColor = System.Drawing.SystemColors.Control
        Me.btn_P04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_P04.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_P04.Location = New System.Drawing.Point(1455, 565)
        Me.btn_P04.Name = "btn_P04"
        Me.btn_P04.Size = New System.Drawing.Size(130, 45)
        Me.btn_P04.TabIndex = 46
        Me.btn_P04.Tag = "2"
        Me.btn_P04.Text = "btn_P04"
        Me.btn_P04.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btn_P02
        '
        Me.btn_P02.Appearance = System.Windows.Forms.Appearance.Button
        Me.btn_P02.BackColor = System.Drawing.SystemColors.Control
        Me.btn_P02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_P02.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_P02.Location = New System.Drawing.Point(1455, 475)
        Me.btn_P02.Name = "btn_P02"
        Me.btn_P02.Size = New System.Drawing.Size(130, 45)
        Me.btn_P02.TabIndex = 45
        Me.btn_P02.Tag = "2"
        Me.btn_P02.Text = "btn_P02"
        Me.btn_P02.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btn_P03
        '
        Me.btn_P03.Appearance = System.Windows.Forms.Appearance.Button
        Me.btn_P03.BackColor = System.Drawing.SystemColors.Control
        Me.btn_P03.Checked = True
        Me.btn_P03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_P03.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_P03.Location = New System.Drawing.Point(1455, 520)
        Me.btn_P03.Name = "btn_P03"
        Me.btn_P03.Size = New System.Drawing.Size(130, 45)
        Me.btn_P03.TabIndex = 44
        Me.btn_P03.TabStop = True
        Me.btn_P03.Tag = "2"
        Me.btn_P03.Text = "btn_P03"
        Me.btn_P03.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btn_P01
        '
        Me.btn_P01.Appearance = System.Windows.Forms.Appearance.Button
        Me.btn_P01.BackColor = System.Drawing.SystemColors.Control
        Me.btn_P01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_P01.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_P01.Location = New System.Drawing.Point(1455, 430)
        Me.btn_P01.Name = "btn_P01"
        Me.btn_P01.Size = New System.Drawing.Size(130, 45)
        Me.btn_P01.TabIndex = 43
        Me.btn_P01.Tag = "2"
        Me.btn_P01.Text = "btn_P01"
        Me.btn_P01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'P06
        '
        Me.P06.Controls.Add(Me.PicErgebnis)
        Me.P06.Location = New System.Drawing.Point(670, 575)
        Me.P06.Name = "P06"
        Me.P06.Size = New System.Drawing.Size(640, 270)
        Me.P06.TabIndex = 9
        '
        'PicErgebnis
        '
        Me.PicErgebnis.Location = New System.Drawing.Point(15, 5)
        Me.PicErgebnis.Name = "PicErgebnis"
        Me.PicErgebnis.Size = New System.Drawing.Size(620, 260)
        Me.PicErgebnis.TabIndex = 23
        Me.PicErgebnis.TabStop = False
        '
        'P05
        '
        Me.P05.Controls.Add(Me.txt_lSr)
        Me.P05.Controls.Add(Me.txt_dSr)
        Me.P05.Controls.Add(Me.txt_Kopfform)
        Me.P05.Controls.Add(Me.txt_SrTyp)
        Me.P05.Controls.Add(Me.lab_t54head)
        Me.P05.Controls.Add(Me.lab_t53head)
        Me.P05.Controls.Add(Me.lab_t52head)
        Me.P05.Controls.Add(Me.lab_t51head)
        Me.P05.Controls.Add(Me.Tree_VM)
        Me.P05.Location = New System.Drawing.Point(670, 295)
        Me.P05.Name = "P05"
        Me.P05.Size = New System.Drawing.Size(640, 270)
        Me.P05.TabIndex = 8
        '
        'txt_lSr
        '
        Me.txt_lSr.DefaultValue = Nothing
        Me.txt_lSr.DiplayText = Nothing
        Me.txt_lSr.Enabled = False
        Me.txt_lSr.ErrorNr = 0
        Me.txt_lSr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_lSr.Format = Nothing
        Me.txt_lSr.GrpIndex = 0
        Me.txt_lSr.InputTyp = 0
        Me.txt_lSr.Linked = Nothing
        Me.txt_lSr.Location = New System.Drawing.Point(385, 195)
        Me.txt_lSr.MaxDef = 0.0R
        Me.txt_lSr.MaxDefInclude = False
        Me.txt_lSr.MinDef = 0.0R
        Me.txt_lSr.MinDefInclude = False
        Me.txt_lSr.MustInput = False
        Me.txt_lSr.Name = "txt_lSr"
        Me.txt_lSr.Size = New System.Drawing.Size(225, 20)
        Me.txt_lSr.TabIndex = 32
        Me.txt_lSr.Text = "txt_lSr"
        '
        'txt_dSr
        '
        Me.txt_dSr.DefaultValue = Nothing
        Me.txt_dSr.DiplayText = Nothing
        Me.txt_dSr.Enabled = False
        Me.txt_dSr.ErrorNr = 0
        Me.txt_dSr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dSr.Format = Nothing
        Me.txt_dSr.GrpIndex = 0
        Me.txt_dSr.InputTyp = 0
        Me.txt_dSr.Linked = Nothing
        Me.txt_dSr.Location = New System.Drawing.Point(385, 140)
        Me.txt_dSr.MaxDef = 0.0R
        Me.txt_dSr.MaxDefInclude = False
        Me.txt_dSr.MinDef = 0.0R
        Me.txt_dSr.MinDefInclude = False
        Me.txt_dSr.MustInput = False
        Me.txt_dSr.Name = "txt_dSr"
        Me.txt_dSr.Size = New System.Drawing.Size(225, 20)
        Me.txt_dSr.TabIndex = 31
        Me.txt_dSr.Text = "txt_dSr"
        '
        'txt_Kopfform
        '
        Me.txt_Kopfform.DefaultValue = Nothing
        Me.txt_Kopfform.DiplayText = Nothing
        Me.txt_Kopfform.Enabled = False
        Me.txt_Kopfform.ErrorNr = 0
        Me.txt_Kopfform.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Kopfform.Format = Nothing
        Me.txt_Kopfform.GrpIndex = 0
        Me.txt_Kopfform.InputTyp = 0
        Me.txt_Kopfform.Linked = Nothing
        Me.txt_Kopfform.Location = New System.Drawing.Point(385, 85)
        Me.txt_Kopfform.MaxDef = 0.0R
        Me.txt_Kopfform.MaxDefInclude = False
        Me.txt_Kopfform.MinDef = 0.0R
        Me.txt_Kopfform.MinDefInclude = False
        Me.txt_Kopfform.MustInput = False
        Me.txt_Kopfform.Name = "txt_Kopfform"
        Me.txt_Kopfform.Size = New System.Drawing.Size(225, 20)
        Me.txt_Kopfform.TabIndex = 30
        Me.txt_Kopfform.Text = "txt_Kopfform"
        '
        'txt_SrTyp
        '
        Me.txt_SrTyp.DefaultValue = Nothing
        Me.txt_SrTyp.DiplayText = Nothing
        Me.txt_SrTyp.Enabled = False
        Me.txt_SrTyp.ErrorNr = 0
        Me.txt_SrTyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_SrTyp.Format = Nothing
        Me.txt_SrTyp.GrpIndex = 0
        Me.txt_SrTyp.InputTyp = 0
        Me.txt_SrTyp.Linked = Nothing
        Me.txt_SrTyp.Location = New System.Drawing.Point(385, 30)
        Me.txt_SrTyp.MaxDef = 0.0R
        Me.txt_SrTyp.MaxDefInclude = False
        Me.txt_SrTyp.MinDef = 0.0R
        Me.txt_SrTyp.MinDefInclude = False
        Me.txt_SrTyp.MustInput = False
        Me.txt_SrTyp.Name = "txt_SrTyp"
        Me.txt_SrTyp.Size = New System.Drawing.Size(225, 20)
        Me.txt_SrTyp.TabIndex = 29
        Me.txt_SrTyp.Text = "txt_SrTyp"
        '
        'lab_t54head
        '
        Me.lab_t54head.Location = New System.Drawing.Point(385, 175)
        Me.lab_t54head.Name = "lab_t54head"
        Me.lab_t54head.Size = New System.Drawing.Size(240, 15)
        Me.lab_t54head.TabIndex = 28
        Me.lab_t54head.Text = "lab_t54head"
        '
        'lab_t53head
        '
        Me.lab_t53head.Location = New System.Drawing.Point(385, 120)
        Me.lab_t53head.Name = "lab_t53head"
        Me.lab_t53head.Size = New System.Drawing.Size(240, 15)
        Me.lab_t53head.TabIndex = 27
        Me.lab_t53head.Text = "lab_t53head"
        '
        'lab_t52head
        '
        Me.lab_t52head.Location = New System.Drawing.Point(385, 65)
        Me.lab_t52head.Name = "lab_t52head"
        Me.lab_t52head.Size = New System.Drawing.Size(240, 15)
        Me.lab_t52head.TabIndex = 25
        Me.lab_t52head.Text = "lab_t52head"
        '
        'lab_t51head
        '
        Me.lab_t51head.Location = New System.Drawing.Point(385, 10)
        Me.lab_t51head.Name = "lab_t51head"
        Me.lab_t51head.Size = New System.Drawing.Size(240, 15)
        Me.lab_t51head.TabIndex = 24
        Me.lab_t51head.Text = "lab_t51head"
        '
        'Tree_VM
        '
        Me.Tree_VM.HideSelection = False
        Me.Tree_VM.ImageIndex = -1
        Me.Tree_VM.Location = New System.Drawing.Point(5, 5)
        Me.Tree_VM.Name = "Tree_VM"
        Me.Tree_VM.SelectedImageIndex = -1
        Me.Tree_VM.Size = New System.Drawing.Size(368, 260)
        Me.Tree_VM.TabIndex = 1
        '
        'P04
        '
        Me.P04.Controls.Add(Me.grp_Belastung)
        Me.P04.Controls.Add(Me.grp_LED)
        Me.P04.Controls.Add(Me.grp_NKL)
        Me.P04.Location = New System.Drawing.Point(670, 15)
        Me.P04.Name = "P04"
        Me.P04.Size = New System.Drawing.Size(640, 270)
        Me.P04.TabIndex = 6
        '
        'grp_Belastung
        '
        Me.grp_Belastung.Controls.Add(Me.txt_gRest)
        Me.grp_Belastung.Controls.Add(Me.lab_t43index)
        Me.grp_Belastung.Controls.Add(Me.lab_t43unit)
        Me.grp_Belastung.Controls.Add(Me.lab_t43symbol)
        Me.grp_Belastung.Controls.Add(Me.lab_t43head)
        Me.grp_Belastung.Controls.Add(Me.txt_q)
        Me.grp_Belastung.Controls.Add(Me.lab_t42index)
        Me.grp_Belastung.Controls.Add(Me.lab_t42unit)
        Me.grp_Belastung.Controls.Add(Me.lab_t42symbol)
        Me.grp_Belastung.Controls.Add(Me.lab_t42head)
        Me.grp_Belastung.Controls.Add(Me.txt_g)
        Me.grp_Belastung.Controls.Add(Me.lab_t41index)
        Me.grp_Belastung.Controls.Add(Me.lab_t41unit)
        Me.grp_Belastung.Controls.Add(Me.lab_t41symbol)
        Me.grp_Belastung.Controls.Add(Me.lab_t41head)
        Me.grp_Belastung.Location = New System.Drawing.Point(5, 165)
        Me.grp_Belastung.Name = "grp_Belastung"
        Me.grp_Belastung.Size = New System.Drawing.Size(630, 100)
        Me.grp_Belastung.TabIndex = 2
        Me.grp_Belastung.TabStop = False
        Me.grp_Belastung.Text = "grp_Belastung"
        '
        'txt_gRest
        '
        Me.txt_gRest.DefaultValue = Nothing
        Me.txt_gRest.DiplayText = Nothing
        Me.txt_gRest.ErrorNr = 0
        Me.txt_gRest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_gRest.Format = Nothing
        Me.txt_gRest.GrpIndex = 0
        Me.txt_gRest.InputTyp = 0
        Me.txt_gRest.Linked = Nothing
        Me.txt_gRest.Location = New System.Drawing.Point(215, 65)
        Me.txt_gRest.MaxDef = 0.0R
        Me.txt_gRest.MaxDefInclude = False
        Me.txt_gRest.MinDef = 0.0R
        Me.txt_gRest.MinDefInclude = False
        Me.txt_gRest.MustInput = False
        Me.txt_gRest.Name = "txt_gRest"
        Me.txt_gRest.Size = New System.Drawing.Size(42, 20)
        Me.txt_gRest.TabIndex = 35
        Me.txt_gRest.Text = "txt_gRest"
        '
        'lab_t43index
        '
        Me.lab_t43index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t43index.Location = New System.Drawing.Point(190, 80)
        Me.lab_t43index.Name = "lab_t43index"
        Me.lab_t43index.Size = New System.Drawing.Size(23, 16)
        Me.lab_t43index.TabIndex = 39
        Me.lab_t43index.Text = "43"
        '
        'lab_t43unit
        '
        Me.lab_t43unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t43unit.Location = New System.Drawing.Point(275, 70)
        Me.lab_t43unit.Name = "lab_t43unit"
        Me.lab_t43unit.Size = New System.Drawing.Size(35, 16)
        Me.lab_t43unit.TabIndex = 38
        Me.lab_t43unit.Text = "43"
        '
        'lab_t43symbol
        '
        Me.lab_t43symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t43symbol.Location = New System.Drawing.Point(170, 70)
        Me.lab_t43symbol.Name = "lab_t43symbol"
        Me.lab_t43symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t43symbol.TabIndex = 37
        Me.lab_t43symbol.Text = "43"
        Me.lab_t43symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t43head
        '
        Me.lab_t43head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t43head.Location = New System.Drawing.Point(5, 70)
        Me.lab_t43head.Name = "lab_t43head"
        Me.lab_t43head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t43head.TabIndex = 36
        Me.lab_t43head.Text = "lab_t43head"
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
        Me.txt_q.Location = New System.Drawing.Point(525, 30)
        Me.txt_q.MaxDef = 0.0R
        Me.txt_q.MaxDefInclude = False
        Me.txt_q.MinDef = 0.0R
        Me.txt_q.MinDefInclude = False
        Me.txt_q.MustInput = False
        Me.txt_q.Name = "txt_q"
        Me.txt_q.Size = New System.Drawing.Size(42, 20)
        Me.txt_q.TabIndex = 1
        Me.txt_q.Text = "txt_q"
        '
        'lab_t42index
        '
        Me.lab_t42index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t42index.Location = New System.Drawing.Point(505, 45)
        Me.lab_t42index.Name = "lab_t42index"
        Me.lab_t42index.Size = New System.Drawing.Size(23, 16)
        Me.lab_t42index.TabIndex = 34
        Me.lab_t42index.Text = "42"
        '
        'lab_t42unit
        '
        Me.lab_t42unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t42unit.Location = New System.Drawing.Point(585, 35)
        Me.lab_t42unit.Name = "lab_t42unit"
        Me.lab_t42unit.Size = New System.Drawing.Size(40, 16)
        Me.lab_t42unit.TabIndex = 33
        Me.lab_t42unit.Text = "42"
        '
        'lab_t42symbol
        '
        Me.lab_t42symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t42symbol.Location = New System.Drawing.Point(480, 35)
        Me.lab_t42symbol.Name = "lab_t42symbol"
        Me.lab_t42symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t42symbol.TabIndex = 32
        Me.lab_t42symbol.Text = "42"
        Me.lab_t42symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t42head
        '
        Me.lab_t42head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t42head.Location = New System.Drawing.Point(320, 35)
        Me.lab_t42head.Name = "lab_t42head"
        Me.lab_t42head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t42head.TabIndex = 31
        Me.lab_t42head.Text = "lab_t42head"
        '
        'txt_g
        '
        Me.txt_g.DefaultValue = Nothing
        Me.txt_g.DiplayText = Nothing
        Me.txt_g.ErrorNr = 0
        Me.txt_g.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_g.Format = Nothing
        Me.txt_g.GrpIndex = 0
        Me.txt_g.InputTyp = 0
        Me.txt_g.Linked = Nothing
        Me.txt_g.Location = New System.Drawing.Point(215, 30)
        Me.txt_g.MaxDef = 0.0R
        Me.txt_g.MaxDefInclude = False
        Me.txt_g.MinDef = 0.0R
        Me.txt_g.MinDefInclude = False
        Me.txt_g.MustInput = False
        Me.txt_g.Name = "txt_g"
        Me.txt_g.Size = New System.Drawing.Size(42, 20)
        Me.txt_g.TabIndex = 0
        Me.txt_g.Text = "txt_g"
        '
        'lab_t41index
        '
        Me.lab_t41index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t41index.Location = New System.Drawing.Point(190, 45)
        Me.lab_t41index.Name = "lab_t41index"
        Me.lab_t41index.Size = New System.Drawing.Size(23, 16)
        Me.lab_t41index.TabIndex = 17
        Me.lab_t41index.Text = "lab_t41index"
        '
        'lab_t41unit
        '
        Me.lab_t41unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t41unit.Location = New System.Drawing.Point(275, 35)
        Me.lab_t41unit.Name = "lab_t41unit"
        Me.lab_t41unit.Size = New System.Drawing.Size(35, 16)
        Me.lab_t41unit.TabIndex = 16
        Me.lab_t41unit.Text = "lab_t41unit"
        '
        'lab_t41symbol
        '
        Me.lab_t41symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t41symbol.Location = New System.Drawing.Point(170, 35)
        Me.lab_t41symbol.Name = "lab_t41symbol"
        Me.lab_t41symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t41symbol.TabIndex = 15
        Me.lab_t41symbol.Text = "lab_t41symbol"
        Me.lab_t41symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t41head
        '
        Me.lab_t41head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t41head.Location = New System.Drawing.Point(5, 35)
        Me.lab_t41head.Name = "lab_t41head"
        Me.lab_t41head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t41head.TabIndex = 14
        Me.lab_t41head.Text = "lab_t41head"
        '
        'grp_LED
        '
        Me.grp_LED.Controls.Add(Me.txt_LED)
        Me.grp_LED.Controls.Add(Me.opt_LED5)
        Me.grp_LED.Controls.Add(Me.opt_LED4)
        Me.grp_LED.Controls.Add(Me.opt_LED3)
        Me.grp_LED.Controls.Add(Me.opt_LED2)
        Me.grp_LED.Controls.Add(Me.opt_LED1)
        Me.grp_LED.Location = New System.Drawing.Point(325, 5)
        Me.grp_LED.Name = "grp_LED"
        Me.grp_LED.Size = New System.Drawing.Size(310, 152)
        Me.grp_LED.TabIndex = 1
        Me.grp_LED.TabStop = False
        Me.grp_LED.Text = "grp_LED"
        '
        'txt_LED
        '
        Me.txt_LED.DefaultValue = Nothing
        Me.txt_LED.DiplayText = Nothing
        Me.txt_LED.ErrorNr = 0
        Me.txt_LED.Format = Nothing
        Me.txt_LED.GrpIndex = 0
        Me.txt_LED.InputTyp = 0
        Me.txt_LED.Linked = Nothing
        Me.txt_LED.Location = New System.Drawing.Point(232, 128)
        Me.txt_LED.MaxDef = 0.0R
        Me.txt_LED.MaxDefInclude = False
        Me.txt_LED.MinDef = 0.0R
        Me.txt_LED.MinDefInclude = False
        Me.txt_LED.MustInput = False
        Me.txt_LED.Name = "txt_LED"
        Me.txt_LED.Size = New System.Drawing.Size(40, 20)
        Me.txt_LED.TabIndex = 5
        Me.txt_LED.Tag = "RadioButton"
        Me.txt_LED.Text = "txt_LED"
        Me.txt_LED.Visible = False
        '
        'opt_LED5
        '
        Me.opt_LED5.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt_LED5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_LED5.Location = New System.Drawing.Point(5, 120)
        Me.opt_LED5.Name = "opt_LED5"
        Me.opt_LED5.Size = New System.Drawing.Size(300, 25)
        Me.opt_LED5.TabIndex = 4
        Me.opt_LED5.Tag = "5"
        Me.opt_LED5.Text = "sehr kur&z"
        Me.opt_LED5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt_LED4
        '
        Me.opt_LED4.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt_LED4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_LED4.Location = New System.Drawing.Point(5, 95)
        Me.opt_LED4.Name = "opt_LED4"
        Me.opt_LED4.Size = New System.Drawing.Size(300, 25)
        Me.opt_LED4.TabIndex = 3
        Me.opt_LED4.Tag = "4"
        Me.opt_LED4.Text = "&kurz"
        Me.opt_LED4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt_LED3
        '
        Me.opt_LED3.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt_LED3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_LED3.Location = New System.Drawing.Point(5, 70)
        Me.opt_LED3.Name = "opt_LED3"
        Me.opt_LED3.Size = New System.Drawing.Size(300, 25)
        Me.opt_LED3.TabIndex = 2
        Me.opt_LED3.Tag = "3"
        Me.opt_LED3.Text = "&mittel"
        Me.opt_LED3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt_LED2
        '
        Me.opt_LED2.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt_LED2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_LED2.Location = New System.Drawing.Point(5, 45)
        Me.opt_LED2.Name = "opt_LED2"
        Me.opt_LED2.Size = New System.Drawing.Size(300, 25)
        Me.opt_LED2.TabIndex = 1
        Me.opt_LED2.Tag = "2"
        Me.opt_LED2.Text = "&lang"
        Me.opt_LED2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt_LED1
        '
        Me.opt_LED1.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt_LED1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_LED1.Location = New System.Drawing.Point(5, 20)
        Me.opt_LED1.Name = "opt_LED1"
        Me.opt_LED1.Size = New System.Drawing.Size(300, 25)
        Me.opt_LED1.TabIndex = 0
        Me.opt_LED1.Tag = "1"
        Me.opt_LED1.Text = "&ständig"
        Me.opt_LED1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp_NKL
        '
        Me.grp_NKL.Controls.Add(Me.txt_NKL)
        Me.grp_NKL.Controls.Add(Me.opt_NKL3)
        Me.grp_NKL.Controls.Add(Me.opt_NKL2)
        Me.grp_NKL.Controls.Add(Me.opt_NKL1)
        Me.grp_NKL.Location = New System.Drawing.Point(5, 5)
        Me.grp_NKL.Name = "grp_NKL"
        Me.grp_NKL.Size = New System.Drawing.Size(310, 152)
        Me.grp_NKL.TabIndex = 0
        Me.grp_NKL.TabStop = False
        Me.grp_NKL.Text = "grp_NKL"
        '
        'txt_NKL
        '
        Me.txt_NKL.DefaultValue = Nothing
        Me.txt_NKL.DiplayText = Nothing
        Me.txt_NKL.ErrorNr = 0
        Me.txt_NKL.Format = Nothing
        Me.txt_NKL.GrpIndex = 0
        Me.txt_NKL.InputTyp = 0
        Me.txt_NKL.Linked = Nothing
        Me.txt_NKL.Location = New System.Drawing.Point(240, 128)
        Me.txt_NKL.MaxDef = 0.0R
        Me.txt_NKL.MaxDefInclude = False
        Me.txt_NKL.MinDef = 0.0R
        Me.txt_NKL.MinDefInclude = False
        Me.txt_NKL.MustInput = False
        Me.txt_NKL.Name = "txt_NKL"
        Me.txt_NKL.Size = New System.Drawing.Size(40, 20)
        Me.txt_NKL.TabIndex = 3
        Me.txt_NKL.Tag = "RadioButton"
        Me.txt_NKL.Text = "txt_NKL"
        Me.txt_NKL.Visible = False
        '
        'opt_NKL3
        '
        Me.opt_NKL3.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt_NKL3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_NKL3.Location = New System.Drawing.Point(5, 70)
        Me.opt_NKL3.Name = "opt_NKL3"
        Me.opt_NKL3.Size = New System.Drawing.Size(300, 25)
        Me.opt_NKL3.TabIndex = 2
        Me.opt_NKL3.Tag = "3"
        Me.opt_NKL3.Text = "opt_NKL3"
        Me.opt_NKL3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt_NKL2
        '
        Me.opt_NKL2.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt_NKL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_NKL2.Location = New System.Drawing.Point(5, 45)
        Me.opt_NKL2.Name = "opt_NKL2"
        Me.opt_NKL2.Size = New System.Drawing.Size(300, 25)
        Me.opt_NKL2.TabIndex = 1
        Me.opt_NKL2.Tag = "2"
        Me.opt_NKL2.Text = "opt_NKL2"
        Me.opt_NKL2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt_NKL1
        '
        Me.opt_NKL1.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt_NKL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_NKL1.Location = New System.Drawing.Point(5, 20)
        Me.opt_NKL1.Name = "opt_NKL1"
        Me.opt_NKL1.Size = New System.Drawing.Size(300, 25)
        Me.opt_NKL1.TabIndex = 0
        Me.opt_NKL1.Tag = "1"
        Me.opt_NKL1.Text = "opt_NKL1"
        Me.opt_NKL1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'P03
        '
        Me.P03.Controls.Add(Me.grp34)
        Me.P03.Controls.Add(Me.grp33)
        Me.P03.Controls.Add(Me.grp32)
        Me.P03.Controls.Add(Me.grp31)
        Me.P03.Location = New System.Drawing.Point(5, 575)
        Me.P03.Name = "P03"
        Me.P03.Size = New System.Drawing.Size(640, 270)
        Me.P03.TabIndex = 7
        '
        'grp34
        '
        Me.grp34.Controls.Add(Me.txt_Richtung)
        Me.grp34.Controls.Add(Me.opt33B)
        Me.grp34.Controls.Add(Me.opt33A)
        Me.grp34.Location = New System.Drawing.Point(5, 5)
        Me.grp34.Name = "grp34"
        Me.grp34.Size = New System.Drawing.Size(310, 75)
        Me.grp34.TabIndex = 30
        Me.grp34.TabStop = False
        Me.grp34.Text = "grp34"
        '
        'txt_Richtung
        '
        Me.txt_Richtung.DefaultValue = Nothing
        Me.txt_Richtung.DiplayText = Nothing
        Me.txt_Richtung.ErrorNr = 0
        Me.txt_Richtung.Format = Nothing
        Me.txt_Richtung.GrpIndex = 0
        Me.txt_Richtung.InputTyp = 0
        Me.txt_Richtung.Linked = Nothing
        Me.txt_Richtung.Location = New System.Drawing.Point(265, 10)
        Me.txt_Richtung.MaxDef = 0.0R
        Me.txt_Richtung.MaxDefInclude = False
        Me.txt_Richtung.MinDef = 0.0R
        Me.txt_Richtung.MinDefInclude = False
        Me.txt_Richtung.MustInput = False
        Me.txt_Richtung.Name = "txt_Richtung"
        Me.txt_Richtung.Size = New System.Drawing.Size(40, 20)
        Me.txt_Richtung.TabIndex = 56
        Me.txt_Richtung.Tag = "RadioButton"
        Me.txt_Richtung.Text = "txt_Richtung"
        Me.txt_Richtung.Visible = False
        '
        'opt33B
        '
        Me.opt33B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt33B.Location = New System.Drawing.Point(5, 45)
        Me.opt33B.Name = "opt33B"
        Me.opt33B.Size = New System.Drawing.Size(300, 25)
        Me.opt33B.TabIndex = 53
        Me.opt33B.Tag = "1"
        Me.opt33B.Text = "opt33B"
        Me.opt33B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt33A
        '
        Me.opt33A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt33A.Location = New System.Drawing.Point(5, 20)
        Me.opt33A.Name = "opt33A"
        Me.opt33A.Size = New System.Drawing.Size(300, 25)
        Me.opt33A.TabIndex = 52
        Me.opt33A.Tag = "1"
        Me.opt33A.Text = "opt33A"
        Me.opt33A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp33
        '
        Me.grp33.Controls.Add(Me.txt_aGrp1)
        Me.grp33.Controls.Add(Me.lab_t31index)
        Me.grp33.Controls.Add(Me.lab_t31unit)
        Me.grp33.Controls.Add(Me.lab_t31symbol)
        Me.grp33.Controls.Add(Me.lab_t31head)
        Me.grp33.Location = New System.Drawing.Point(325, 210)
        Me.grp33.Name = "grp33"
        Me.grp33.Size = New System.Drawing.Size(310, 55)
        Me.grp33.TabIndex = 29
        Me.grp33.TabStop = False
        Me.grp33.Text = "grp33"
        '
        'txt_aGrp1
        '
        Me.txt_aGrp1.DefaultValue = Nothing
        Me.txt_aGrp1.DiplayText = Nothing
        Me.txt_aGrp1.ErrorNr = 0
        Me.txt_aGrp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_aGrp1.Format = Nothing
        Me.txt_aGrp1.GrpIndex = 0
        Me.txt_aGrp1.InputTyp = 0
        Me.txt_aGrp1.Linked = Nothing
        Me.txt_aGrp1.Location = New System.Drawing.Point(220, 20)
        Me.txt_aGrp1.MaxDef = 0.0R
        Me.txt_aGrp1.MaxDefInclude = False
        Me.txt_aGrp1.MinDef = 0.0R
        Me.txt_aGrp1.MinDefInclude = False
        Me.txt_aGrp1.MustInput = False
        Me.txt_aGrp1.Name = "txt_aGrp1"
        Me.txt_aGrp1.Size = New System.Drawing.Size(42, 20)
        Me.txt_aGrp1.TabIndex = 91
        Me.txt_aGrp1.Text = "txt_aGrp1"
        '
        'lab_t31index
        '
        Me.lab_t31index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t31index.Location = New System.Drawing.Point(195, 35)
        Me.lab_t31index.Name = "lab_t31index"
        Me.lab_t31index.Size = New System.Drawing.Size(28, 16)
        Me.lab_t31index.TabIndex = 90
        Me.lab_t31index.Text = "31"
        '
        'lab_t31unit
        '
        Me.lab_t31unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t31unit.Location = New System.Drawing.Point(275, 25)
        Me.lab_t31unit.Name = "lab_t31unit"
        Me.lab_t31unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t31unit.TabIndex = 89
        Me.lab_t31unit.Text = "31"
        '
        'lab_t31symbol
        '
        Me.lab_t31symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t31symbol.Location = New System.Drawing.Point(175, 25)
        Me.lab_t31symbol.Name = "lab_t31symbol"
        Me.lab_t31symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t31symbol.TabIndex = 88
        Me.lab_t31symbol.Text = "31"
        Me.lab_t31symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t31head
        '
        Me.lab_t31head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t31head.Location = New System.Drawing.Point(5, 25)
        Me.lab_t31head.Name = "lab_t31head"
        Me.lab_t31head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t31head.TabIndex = 87
        Me.lab_t31head.Text = "lab_t31head"
        '
        'grp32
        '
        Me.grp32.Controls.Add(Me.txt_vorgebohrt)
        Me.grp32.Controls.Add(Me.txt_sVM)
        Me.grp32.Controls.Add(Me.lab_t32index)
        Me.grp32.Controls.Add(Me.lab_t32unit)
        Me.grp32.Controls.Add(Me.lab_t32symbol)
        Me.grp32.Controls.Add(Me.lab_t32head)
        Me.grp32.Controls.Add(Me.cbox_31)
        Me.grp32.Controls.Add(Me.txt_ALFA_Sr_GRAD)
        Me.grp32.Controls.Add(Me.txt_VMAnordnung)
        Me.grp32.Controls.Add(Me.opt32C)
        Me.grp32.Controls.Add(Me.opt32B)
        Me.grp32.Controls.Add(Me.opt32A)
        Me.grp32.Location = New System.Drawing.Point(325, 5)
        Me.grp32.Name = "grp32"
        Me.grp32.Size = New System.Drawing.Size(310, 200)
        Me.grp32.TabIndex = 1
        Me.grp32.TabStop = False
        Me.grp32.Text = "grp32"
        '
        'txt_vorgebohrt
        '
        Me.txt_vorgebohrt.DefaultValue = Nothing
        Me.txt_vorgebohrt.DiplayText = Nothing
        Me.txt_vorgebohrt.ErrorNr = 0
        Me.txt_vorgebohrt.Format = Nothing
        Me.txt_vorgebohrt.GrpIndex = 0
        Me.txt_vorgebohrt.InputTyp = 0
        Me.txt_vorgebohrt.Linked = Nothing
        Me.txt_vorgebohrt.Location = New System.Drawing.Point(265, 120)
        Me.txt_vorgebohrt.MaxDef = 0.0R
        Me.txt_vorgebohrt.MaxDefInclude = False
        Me.txt_vorgebohrt.MinDef = 0.0R
        Me.txt_vorgebohrt.MinDefInclude = False
        Me.txt_vorgebohrt.MustInput = False
        Me.txt_vorgebohrt.Name = "txt_vorgebohrt"
        Me.txt_vorgebohrt.Size = New System.Drawing.Size(40, 20)
        Me.txt_vorgebohrt.TabIndex = 104
        Me.txt_vorgebohrt.Tag = "cbox_31"
        Me.txt_vorgebohrt.Text = "txt_vorgebohrt"
        Me.txt_vorgebohrt.Visible = False
        '
        'txt_sVM
        '
        Me.txt_sVM.DefaultValue = Nothing
        Me.txt_sVM.DiplayText = Nothing
        Me.txt_sVM.ErrorNr = 0
        Me.txt_sVM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sVM.Format = Nothing
        Me.txt_sVM.GrpIndex = 0
        Me.txt_sVM.InputTyp = 0
        Me.txt_sVM.Linked = Nothing
        Me.txt_sVM.Location = New System.Drawing.Point(220, 165)
        Me.txt_sVM.MaxDef = 0.0R
        Me.txt_sVM.MaxDefInclude = False
        Me.txt_sVM.MinDef = 0.0R
        Me.txt_sVM.MinDefInclude = False
        Me.txt_sVM.MustInput = False
        Me.txt_sVM.Name = "txt_sVM"
        Me.txt_sVM.Size = New System.Drawing.Size(42, 20)
        Me.txt_sVM.TabIndex = 103
        Me.txt_sVM.Text = "txt_sVM"
        '
        'lab_t32index
        '
        Me.lab_t32index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t32index.Location = New System.Drawing.Point(195, 180)
        Me.lab_t32index.Name = "lab_t32index"
        Me.lab_t32index.Size = New System.Drawing.Size(28, 16)
        Me.lab_t32index.TabIndex = 102
        Me.lab_t32index.Text = "32"
        '
        'lab_t32unit
        '
        Me.lab_t32unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t32unit.Location = New System.Drawing.Point(275, 170)
        Me.lab_t32unit.Name = "lab_t32unit"
        Me.lab_t32unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t32unit.TabIndex = 101
        Me.lab_t32unit.Text = "32"
        '
        'lab_t32symbol
        '
        Me.lab_t32symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t32symbol.Location = New System.Drawing.Point(175, 170)
        Me.lab_t32symbol.Name = "lab_t32symbol"
        Me.lab_t32symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t32symbol.TabIndex = 100
        Me.lab_t32symbol.Text = "32"
        Me.lab_t32symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t32head
        '
        Me.lab_t32head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t32head.Location = New System.Drawing.Point(5, 170)
        Me.lab_t32head.Name = "lab_t32head"
        Me.lab_t32head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t32head.TabIndex = 99
        Me.lab_t32head.Text = "lab_t32head"
        '
        'cbox_31
        '
        Me.cbox_31.Location = New System.Drawing.Point(5, 135)
        Me.cbox_31.Name = "cbox_31"
        Me.cbox_31.Size = New System.Drawing.Size(300, 25)
        Me.cbox_31.TabIndex = 98
        Me.cbox_31.Text = "cbox_31"
        '
        'txt_ALFA_Sr_GRAD
        '
        Me.txt_ALFA_Sr_GRAD.DefaultValue = Nothing
        Me.txt_ALFA_Sr_GRAD.DiplayText = Nothing
        Me.txt_ALFA_Sr_GRAD.ErrorNr = 0
        Me.txt_ALFA_Sr_GRAD.Format = Nothing
        Me.txt_ALFA_Sr_GRAD.GrpIndex = 0
        Me.txt_ALFA_Sr_GRAD.InputTyp = 0
        Me.txt_ALFA_Sr_GRAD.Linked = Nothing
        Me.txt_ALFA_Sr_GRAD.Location = New System.Drawing.Point(265, 85)
        Me.txt_ALFA_Sr_GRAD.MaxDef = 0.0R
        Me.txt_ALFA_Sr_GRAD.MaxDefInclude = False
        Me.txt_ALFA_Sr_GRAD.MinDef = 0.0R
        Me.txt_ALFA_Sr_GRAD.MinDefInclude = False
        Me.txt_ALFA_Sr_GRAD.MustInput = False
        Me.txt_ALFA_Sr_GRAD.Name = "txt_ALFA_Sr_GRAD"
        Me.txt_ALFA_Sr_GRAD.Size = New System.Drawing.Size(40, 20)
        Me.txt_ALFA_Sr_GRAD.TabIndex = 56
        Me.txt_ALFA_Sr_GRAD.Tag = "RadioButton"
        Me.txt_ALFA_Sr_GRAD.Text = "txt_ALFA_Sr_GRAD"
        Me.txt_ALFA_Sr_GRAD.Visible = False
        '
        'txt_VMAnordnung
        '
        Me.txt_VMAnordnung.DefaultValue = Nothing
        Me.txt_VMAnordnung.DiplayText = Nothing
        Me.txt_VMAnordnung.ErrorNr = 0
        Me.txt_VMAnordnung.Format = Nothing
        Me.txt_VMAnordnung.GrpIndex = 0
        Me.txt_VMAnordnung.InputTyp = 0
        Me.txt_VMAnordnung.Linked = Nothing
        Me.txt_VMAnordnung.Location = New System.Drawing.Point(265, 10)
        Me.txt_VMAnordnung.MaxDef = 0.0R
        Me.txt_VMAnordnung.MaxDefInclude = False
        Me.txt_VMAnordnung.MinDef = 0.0R
        Me.txt_VMAnordnung.MinDefInclude = False
        Me.txt_VMAnordnung.MustInput = False
        Me.txt_VMAnordnung.Name = "txt_VMAnordnung"
        Me.txt_VMAnordnung.Size = New System.Drawing.Size(40, 20)
        Me.txt_VMAnordnung.TabIndex = 55
        Me.txt_VMAnordnung.Tag = "RadioButton"
        Me.txt_VMAnordnung.Text = "txt_SchraubenAnordnung"
        Me.txt_VMAnordnung.Visible = False
        '
        'opt32C
        '
        Me.opt32C.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt32C.Location = New System.Drawing.Point(5, 70)
        Me.opt32C.Name = "opt32C"
        Me.opt32C.Size = New System.Drawing.Size(300, 25)
        Me.opt32C.TabIndex = 54
        Me.opt32C.Tag = "90.0"
        Me.opt32C.Text = "opt32C"
        Me.opt32C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt32B
        '
        Me.opt32B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt32B.Location = New System.Drawing.Point(5, 45)
        Me.opt32B.Name = "opt32B"
        Me.opt32B.Size = New System.Drawing.Size(300, 25)
        Me.opt32B.TabIndex = 53
        Me.opt32B.Tag = "45.0"
        Me.opt32B.Text = "opt32B"
        Me.opt32B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt32A
        '
        Me.opt32A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt32A.Location = New System.Drawing.Point(5, 20)
        Me.opt32A.Name = "opt32A"
        Me.opt32A.Size = New System.Drawing.Size(300, 25)
        Me.opt32A.TabIndex = 52
        Me.opt32A.Tag = "45.0"
        Me.opt32A.Text = "opt32A"
        Me.opt32A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp31
        '
        Me.grp31.Controls.Add(Me.opt31F)
        Me.grp31.Controls.Add(Me.opt31E)
        Me.grp31.Controls.Add(Me.opt31D)
        Me.grp31.Controls.Add(Me.opt31C)
        Me.grp31.Controls.Add(Me.txt_VM)
        Me.grp31.Controls.Add(Me.opt31B)
        Me.grp31.Controls.Add(Me.opt31A)
        Me.grp31.Location = New System.Drawing.Point(5, 90)
        Me.grp31.Name = "grp31"
        Me.grp31.Size = New System.Drawing.Size(310, 175)
        Me.grp31.TabIndex = 0
        Me.grp31.TabStop = False
        Me.grp31.Tag = ""
        Me.grp31.Text = "grp31"
        '
        'opt31F
        '
        Me.opt31F.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt31F.Location = New System.Drawing.Point(5, 145)
        Me.opt31F.Name = "opt31F"
        Me.opt31F.Size = New System.Drawing.Size(300, 25)
        Me.opt31F.TabIndex = 57
        Me.opt31F.Tag = "6"
        Me.opt31F.Text = "opt31F"
        Me.opt31F.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt31E
        '
        Me.opt31E.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt31E.Location = New System.Drawing.Point(5, 120)
        Me.opt31E.Name = "opt31E"
        Me.opt31E.Size = New System.Drawing.Size(300, 25)
        Me.opt31E.TabIndex = 56
        Me.opt31E.Tag = "5"
        Me.opt31E.Text = "opt31E"
        Me.opt31E.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt31D
        '
        Me.opt31D.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt31D.Location = New System.Drawing.Point(5, 95)
        Me.opt31D.Name = "opt31D"
        Me.opt31D.Size = New System.Drawing.Size(300, 25)
        Me.opt31D.TabIndex = 55
        Me.opt31D.Tag = "4"
        Me.opt31D.Text = "opt31D"
        Me.opt31D.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt31C
        '
        Me.opt31C.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt31C.Location = New System.Drawing.Point(5, 70)
        Me.opt31C.Name = "opt31C"
        Me.opt31C.Size = New System.Drawing.Size(300, 25)
        Me.opt31C.TabIndex = 54
        Me.opt31C.Tag = "3"
        Me.opt31C.Text = "opt31C"
        Me.opt31C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_VM
        '
        Me.txt_VM.DefaultValue = Nothing
        Me.txt_VM.DiplayText = Nothing
        Me.txt_VM.ErrorNr = 0
        Me.txt_VM.Format = Nothing
        Me.txt_VM.GrpIndex = 0
        Me.txt_VM.InputTyp = 0
        Me.txt_VM.Linked = Nothing
        Me.txt_VM.Location = New System.Drawing.Point(265, 5)
        Me.txt_VM.MaxDef = 0.0R
        Me.txt_VM.MaxDefInclude = False
        Me.txt_VM.MinDef = 0.0R
        Me.txt_VM.MinDefInclude = False
        Me.txt_VM.MustInput = False
        Me.txt_VM.Name = "txt_VM"
        Me.txt_VM.Size = New System.Drawing.Size(40, 20)
        Me.txt_VM.TabIndex = 53
        Me.txt_VM.Tag = "RadioButton"
        Me.txt_VM.Text = "txt_VM"
        Me.txt_VM.Visible = False
        '
        'opt31B
        '
        Me.opt31B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt31B.Location = New System.Drawing.Point(5, 45)
        Me.opt31B.Name = "opt31B"
        Me.opt31B.Size = New System.Drawing.Size(300, 25)
        Me.opt31B.TabIndex = 52
        Me.opt31B.Tag = "2"
        Me.opt31B.Text = "opt31B"
        Me.opt31B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt31A
        '
        Me.opt31A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt31A.Location = New System.Drawing.Point(5, 20)
        Me.opt31A.Name = "opt31A"
        Me.opt31A.Size = New System.Drawing.Size(300, 25)
        Me.opt31A.TabIndex = 51
        Me.opt31A.Tag = "1"
        Me.opt31A.Text = "opt31A"
        Me.opt31A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'P02
        '
        Me.P02.Controls.Add(Me.grp25)
        Me.P02.Controls.Add(Me.grp24)
        Me.P02.Controls.Add(Me.grp23)
        Me.P02.Controls.Add(Me.grp22)
        Me.P02.Controls.Add(Me.grp21)
        Me.P02.Location = New System.Drawing.Point(5, 295)
        Me.P02.Name = "P02"
        Me.P02.Size = New System.Drawing.Size(640, 270)
        Me.P02.TabIndex = 5
        '
        'grp25
        '
        Me.grp25.Controls.Add(Me.txt_hStahl)
        Me.grp25.Controls.Add(Me.lab_t24index)
        Me.grp25.Controls.Add(Me.lab_t24unit)
        Me.grp25.Controls.Add(Me.lab_t24symbol)
        Me.grp25.Controls.Add(Me.lab_t24head)
        Me.grp25.Controls.Add(Me.txt_bStahl)
        Me.grp25.Controls.Add(Me.lab_t23index)
        Me.grp25.Controls.Add(Me.lab_t23unit)
        Me.grp25.Controls.Add(Me.lab_t23symbol)
        Me.grp25.Controls.Add(Me.lab_t23head)
        Me.grp25.Controls.Add(Me.txt_SelProfilStahl)
        Me.grp25.Controls.Add(Me.lab_t26head)
        Me.grp25.Controls.Add(Me.dd_ProfilStahl)
        Me.grp25.Controls.Add(Me.txt_StahlGuete)
        Me.grp25.Controls.Add(Me.opt24B)
        Me.grp25.Controls.Add(Me.opt24A)
        Me.grp25.Location = New System.Drawing.Point(325, 135)
        Me.grp25.Name = "grp25"
        Me.grp25.Size = New System.Drawing.Size(310, 190)
        Me.grp25.TabIndex = 27
        Me.grp25.TabStop = False
        Me.grp25.Text = "grp25"
        '
        'txt_hStahl
        '
        Me.txt_hStahl.DefaultValue = Nothing
        Me.txt_hStahl.DiplayText = Nothing
        Me.txt_hStahl.ErrorNr = 0
        Me.txt_hStahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_hStahl.Format = Nothing
        Me.txt_hStahl.GrpIndex = 0
        Me.txt_hStahl.InputTyp = 0
        Me.txt_hStahl.Linked = Nothing
        Me.txt_hStahl.Location = New System.Drawing.Point(220, 140)
        Me.txt_hStahl.MaxDef = 0.0R
        Me.txt_hStahl.MaxDefInclude = False
        Me.txt_hStahl.MinDef = 0.0R
        Me.txt_hStahl.MinDefInclude = False
        Me.txt_hStahl.MustInput = False
        Me.txt_hStahl.Name = "txt_hStahl"
        Me.txt_hStahl.Size = New System.Drawing.Size(42, 20)
        Me.txt_hStahl.TabIndex = 86
        Me.txt_hStahl.Text = "txt_hStahl"
        '
        'lab_t24index
        '
        Me.lab_t24index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t24index.Location = New System.Drawing.Point(195, 155)
        Me.lab_t24index.Name = "lab_t24index"
        Me.lab_t24index.Size = New System.Drawing.Size(28, 16)
        Me.lab_t24index.TabIndex = 85
        Me.lab_t24index.Text = "24"
        '
        'lab_t24unit
        '
        Me.lab_t24unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t24unit.Location = New System.Drawing.Point(275, 145)
        Me.lab_t24unit.Name = "lab_t24unit"
        Me.lab_t24unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t24unit.TabIndex = 84
        Me.lab_t24unit.Text = "24"
        '
        'lab_t24symbol
        '
        Me.lab_t24symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t24symbol.Location = New System.Drawing.Point(175, 145)
        Me.lab_t24symbol.Name = "lab_t24symbol"
        Me.lab_t24symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t24symbol.TabIndex = 83
        Me.lab_t24symbol.Text = "24"
        Me.lab_t24symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t24head
        '
        Me.lab_t24head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t24head.Location = New System.Drawing.Point(5, 145)
        Me.lab_t24head.Name = "lab_t24head"
        Me.lab_t24head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t24head.TabIndex = 82
        Me.lab_t24head.Text = "lab_t24head"
        '
        'txt_bStahl
        '
        Me.txt_bStahl.DefaultValue = Nothing
        Me.txt_bStahl.DiplayText = Nothing
        Me.txt_bStahl.ErrorNr = 0
        Me.txt_bStahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_bStahl.Format = Nothing
        Me.txt_bStahl.GrpIndex = 0
        Me.txt_bStahl.InputTyp = 0
        Me.txt_bStahl.Linked = Nothing
        Me.txt_bStahl.Location = New System.Drawing.Point(220, 105)
        Me.txt_bStahl.MaxDef = 0.0R
        Me.txt_bStahl.MaxDefInclude = False
        Me.txt_bStahl.MinDef = 0.0R
        Me.txt_bStahl.MinDefInclude = False
        Me.txt_bStahl.MustInput = False
        Me.txt_bStahl.Name = "txt_bStahl"
        Me.txt_bStahl.Size = New System.Drawing.Size(42, 20)
        Me.txt_bStahl.TabIndex = 81
        Me.txt_bStahl.Text = "txt_bStahl"
        '
        'lab_t23index
        '
        Me.lab_t23index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t23index.Location = New System.Drawing.Point(195, 120)
        Me.lab_t23index.Name = "lab_t23index"
        Me.lab_t23index.Size = New System.Drawing.Size(28, 16)
        Me.lab_t23index.TabIndex = 80
        Me.lab_t23index.Text = "23"
        '
        'lab_t23unit
        '
        Me.lab_t23unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t23unit.Location = New System.Drawing.Point(275, 110)
        Me.lab_t23unit.Name = "lab_t23unit"
        Me.lab_t23unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t23unit.TabIndex = 79
        Me.lab_t23unit.Text = "23"
        '
        'lab_t23symbol
        '
        Me.lab_t23symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t23symbol.Location = New System.Drawing.Point(175, 110)
        Me.lab_t23symbol.Name = "lab_t23symbol"
        Me.lab_t23symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t23symbol.TabIndex = 78
        Me.lab_t23symbol.Text = "23"
        Me.lab_t23symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t23head
        '
        Me.lab_t23head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t23head.Location = New System.Drawing.Point(5, 110)
        Me.lab_t23head.Name = "lab_t23head"
        Me.lab_t23head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t23head.TabIndex = 77
        Me.lab_t23head.Text = "lab_t23head"
        '
        'txt_SelProfilStahl
        '
        Me.txt_SelProfilStahl.DefaultValue = Nothing
        Me.txt_SelProfilStahl.DiplayText = Nothing
        Me.txt_SelProfilStahl.ErrorNr = 0
        Me.txt_SelProfilStahl.Format = Nothing
        Me.txt_SelProfilStahl.GrpIndex = 0
        Me.txt_SelProfilStahl.InputTyp = 0
        Me.txt_SelProfilStahl.Linked = Nothing
        Me.txt_SelProfilStahl.Location = New System.Drawing.Point(270, 60)
        Me.txt_SelProfilStahl.MaxDef = 0.0R
        Me.txt_SelProfilStahl.MaxDefInclude = False
        Me.txt_SelProfilStahl.MinDef = 0.0R
        Me.txt_SelProfilStahl.MinDefInclude = False
        Me.txt_SelProfilStahl.MustInput = False
        Me.txt_SelProfilStahl.Name = "txt_SelProfilStahl"
        Me.txt_SelProfilStahl.Size = New System.Drawing.Size(40, 20)
        Me.txt_SelProfilStahl.TabIndex = 76
        Me.txt_SelProfilStahl.Tag = "dd_ProfilStahl"
        Me.txt_SelProfilStahl.Text = "txt_SelProfilStahl"
        Me.txt_SelProfilStahl.Visible = False
        '
        'lab_t26head
        '
        Me.lab_t26head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t26head.Location = New System.Drawing.Point(5, 55)
        Me.lab_t26head.Name = "lab_t26head"
        Me.lab_t26head.Size = New System.Drawing.Size(272, 16)
        Me.lab_t26head.TabIndex = 75
        Me.lab_t26head.Text = "lab_t26head"
        '
        'dd_ProfilStahl
        '
        Me.dd_ProfilStahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dd_ProfilStahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dd_ProfilStahl.Location = New System.Drawing.Point(5, 75)
        Me.dd_ProfilStahl.Name = "dd_ProfilStahl"
        Me.dd_ProfilStahl.Size = New System.Drawing.Size(300, 21)
        Me.dd_ProfilStahl.TabIndex = 74
        '
        'txt_StahlGuete
        '
        Me.txt_StahlGuete.DefaultValue = Nothing
        Me.txt_StahlGuete.DiplayText = Nothing
        Me.txt_StahlGuete.ErrorNr = 0
        Me.txt_StahlGuete.Format = Nothing
        Me.txt_StahlGuete.GrpIndex = 0
        Me.txt_StahlGuete.InputTyp = 0
        Me.txt_StahlGuete.Linked = Nothing
        Me.txt_StahlGuete.Location = New System.Drawing.Point(265, 5)
        Me.txt_StahlGuete.MaxDef = 0.0R
        Me.txt_StahlGuete.MaxDefInclude = False
        Me.txt_StahlGuete.MinDef = 0.0R
        Me.txt_StahlGuete.MinDefInclude = False
        Me.txt_StahlGuete.MustInput = False
        Me.txt_StahlGuete.Name = "txt_StahlGuete"
        Me.txt_StahlGuete.Size = New System.Drawing.Size(40, 20)
        Me.txt_StahlGuete.TabIndex = 53
        Me.txt_StahlGuete.Tag = "RadioButton"
        Me.txt_StahlGuete.Text = "txt_StahlGuete"
        Me.txt_StahlGuete.Visible = False
        '
        'opt24B
        '
        Me.opt24B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt24B.Location = New System.Drawing.Point(155, 20)
        Me.opt24B.Name = "opt24B"
        Me.opt24B.Size = New System.Drawing.Size(150, 25)
        Me.opt24B.TabIndex = 52
        Me.opt24B.Tag = "360"
        Me.opt24B.Text = "opt24B"
        Me.opt24B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt24A
        '
        Me.opt24A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt24A.Location = New System.Drawing.Point(5, 20)
        Me.opt24A.Name = "opt24A"
        Me.opt24A.Size = New System.Drawing.Size(150, 25)
        Me.opt24A.TabIndex = 51
        Me.opt24A.Tag = "240"
        Me.opt24A.Text = "opt24A"
        Me.opt24A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp24
        '
        Me.grp24.Controls.Add(Me.txt_FKLBauteil2)
        Me.grp24.Controls.Add(Me.txt_MatBauteil2)
        Me.grp24.Controls.Add(Me.lab_FKLBauteil2)
        Me.grp24.Controls.Add(Me.dd_FKLBauteil2)
        Me.grp24.Controls.Add(Me.lab_MatBauteil2)
        Me.grp24.Controls.Add(Me.dd_MatBauteil2)
        Me.grp24.Controls.Add(Me.txt_h2)
        Me.grp24.Controls.Add(Me.lab_t22index)
        Me.grp24.Controls.Add(Me.lab_t22unit)
        Me.grp24.Controls.Add(Me.lab_t22symbol)
        Me.grp24.Controls.Add(Me.lab_t22head)
        Me.grp24.Controls.Add(Me.txt_b2)
        Me.grp24.Controls.Add(Me.lab_t21index)
        Me.grp24.Controls.Add(Me.lab_t21unit)
        Me.grp24.Controls.Add(Me.lab_t21symbol)
        Me.grp24.Controls.Add(Me.lab_t21head)
        Me.grp24.Location = New System.Drawing.Point(325, 5)
        Me.grp24.Name = "grp24"
        Me.grp24.Size = New System.Drawing.Size(310, 190)
        Me.grp24.TabIndex = 26
        Me.grp24.TabStop = False
        Me.grp24.Text = "grp24"
        '
        'txt_FKLBauteil2
        '
        Me.txt_FKLBauteil2.DefaultValue = Nothing
        Me.txt_FKLBauteil2.DiplayText = Nothing
        Me.txt_FKLBauteil2.ErrorNr = 0
        Me.txt_FKLBauteil2.Format = Nothing
        Me.txt_FKLBauteil2.GrpIndex = 0
        Me.txt_FKLBauteil2.InputTyp = 0
        Me.txt_FKLBauteil2.Linked = Nothing
        Me.txt_FKLBauteil2.Location = New System.Drawing.Point(270, 80)
        Me.txt_FKLBauteil2.MaxDef = 0.0R
        Me.txt_FKLBauteil2.MaxDefInclude = False
        Me.txt_FKLBauteil2.MinDef = 0.0R
        Me.txt_FKLBauteil2.MinDefInclude = False
        Me.txt_FKLBauteil2.MustInput = False
        Me.txt_FKLBauteil2.Name = "txt_FKLBauteil2"
        Me.txt_FKLBauteil2.Size = New System.Drawing.Size(40, 20)
        Me.txt_FKLBauteil2.TabIndex = 74
        Me.txt_FKLBauteil2.Tag = "dd_FKLBauteil2"
        Me.txt_FKLBauteil2.Text = "txt_FKLBauteil2"
        Me.txt_FKLBauteil2.Visible = False
        '
        'txt_MatBauteil2
        '
        Me.txt_MatBauteil2.DefaultValue = Nothing
        Me.txt_MatBauteil2.DiplayText = Nothing
        Me.txt_MatBauteil2.ErrorNr = 0
        Me.txt_MatBauteil2.Format = Nothing
        Me.txt_MatBauteil2.GrpIndex = 0
        Me.txt_MatBauteil2.InputTyp = 0
        Me.txt_MatBauteil2.Linked = Nothing
        Me.txt_MatBauteil2.Location = New System.Drawing.Point(270, 25)
        Me.txt_MatBauteil2.MaxDef = 0.0R
        Me.txt_MatBauteil2.MaxDefInclude = False
        Me.txt_MatBauteil2.MinDef = 0.0R
        Me.txt_MatBauteil2.MinDefInclude = False
        Me.txt_MatBauteil2.MustInput = False
        Me.txt_MatBauteil2.Name = "txt_MatBauteil2"
        Me.txt_MatBauteil2.Size = New System.Drawing.Size(40, 20)
        Me.txt_MatBauteil2.TabIndex = 73
        Me.txt_MatBauteil2.Tag = "dd_MatBauteil2"
        Me.txt_MatBauteil2.Text = "txt_MatBauteil2"
        Me.txt_MatBauteil2.Visible = False
        '
        'lab_FKLBauteil2
        '
        Me.lab_FKLBauteil2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_FKLBauteil2.Location = New System.Drawing.Point(5, 70)
        Me.lab_FKLBauteil2.Name = "lab_FKLBauteil2"
        Me.lab_FKLBauteil2.Size = New System.Drawing.Size(272, 16)
        Me.lab_FKLBauteil2.TabIndex = 72
        Me.lab_FKLBauteil2.Text = "lab_FKLBauteil2"
        '
        'dd_FKLBauteil2
        '
        Me.dd_FKLBauteil2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dd_FKLBauteil2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dd_FKLBauteil2.Location = New System.Drawing.Point(5, 90)
        Me.dd_FKLBauteil2.Name = "dd_FKLBauteil2"
        Me.dd_FKLBauteil2.Size = New System.Drawing.Size(300, 21)
        Me.dd_FKLBauteil2.TabIndex = 70
        '
        'lab_MatBauteil2
        '
        Me.lab_MatBauteil2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_MatBauteil2.Location = New System.Drawing.Point(5, 20)
        Me.lab_MatBauteil2.Name = "lab_MatBauteil2"
        Me.lab_MatBauteil2.Size = New System.Drawing.Size(272, 16)
        Me.lab_MatBauteil2.TabIndex = 71
        Me.lab_MatBauteil2.Text = "lab_MatBauteil2"
        '
        'dd_MatBauteil2
        '
        Me.dd_MatBauteil2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dd_MatBauteil2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dd_MatBauteil2.Location = New System.Drawing.Point(5, 40)
        Me.dd_MatBauteil2.Name = "dd_MatBauteil2"
        Me.dd_MatBauteil2.Size = New System.Drawing.Size(300, 21)
        Me.dd_MatBauteil2.TabIndex = 69
        '
        'txt_h2
        '
        Me.txt_h2.DefaultValue = Nothing
        Me.txt_h2.DiplayText = Nothing
        Me.txt_h2.ErrorNr = 0
        Me.txt_h2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_h2.Format = Nothing
        Me.txt_h2.GrpIndex = 0
        Me.txt_h2.InputTyp = 0
        Me.txt_h2.Linked = Nothing
        Me.txt_h2.Location = New System.Drawing.Point(220, 155)
        Me.txt_h2.MaxDef = 0.0R
        Me.txt_h2.MaxDefInclude = False
        Me.txt_h2.MinDef = 0.0R
        Me.txt_h2.MinDefInclude = False
        Me.txt_h2.MustInput = False
        Me.txt_h2.Name = "txt_h2"
        Me.txt_h2.Size = New System.Drawing.Size(42, 20)
        Me.txt_h2.TabIndex = 64
        Me.txt_h2.Text = "txt_h2"
        '
        'lab_t22index
        '
        Me.lab_t22index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t22index.Location = New System.Drawing.Point(195, 165)
        Me.lab_t22index.Name = "lab_t22index"
        Me.lab_t22index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t22index.TabIndex = 68
        Me.lab_t22index.Text = "22"
        '
        'lab_t22unit
        '
        Me.lab_t22unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t22unit.Location = New System.Drawing.Point(280, 160)
        Me.lab_t22unit.Name = "lab_t22unit"
        Me.lab_t22unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t22unit.TabIndex = 67
        Me.lab_t22unit.Text = "22"
        '
        'lab_t22symbol
        '
        Me.lab_t22symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t22symbol.Location = New System.Drawing.Point(175, 160)
        Me.lab_t22symbol.Name = "lab_t22symbol"
        Me.lab_t22symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t22symbol.TabIndex = 66
        Me.lab_t22symbol.Text = "22"
        Me.lab_t22symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t22head
        '
        Me.lab_t22head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t22head.Location = New System.Drawing.Point(5, 160)
        Me.lab_t22head.Name = "lab_t22head"
        Me.lab_t22head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t22head.TabIndex = 65
        Me.lab_t22head.Text = "lab_t22head"
        '
        'txt_b2
        '
        Me.txt_b2.DefaultValue = Nothing
        Me.txt_b2.DiplayText = Nothing
        Me.txt_b2.ErrorNr = 0
        Me.txt_b2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_b2.Format = Nothing
        Me.txt_b2.GrpIndex = 0
        Me.txt_b2.InputTyp = 0
        Me.txt_b2.Linked = Nothing
        Me.txt_b2.Location = New System.Drawing.Point(220, 120)
        Me.txt_b2.MaxDef = 0.0R
        Me.txt_b2.MaxDefInclude = False
        Me.txt_b2.MinDef = 0.0R
        Me.txt_b2.MinDefInclude = False
        Me.txt_b2.MustInput = False
        Me.txt_b2.Name = "txt_b2"
        Me.txt_b2.Size = New System.Drawing.Size(42, 20)
        Me.txt_b2.TabIndex = 34
        Me.txt_b2.Tag = ""
        Me.txt_b2.Text = "txt_b2"
        '
        'lab_t21index
        '
        Me.lab_t21index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t21index.Location = New System.Drawing.Point(195, 130)
        Me.lab_t21index.Name = "lab_t21index"
        Me.lab_t21index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t21index.TabIndex = 38
        Me.lab_t21index.Text = "21"
        '
        'lab_t21unit
        '
        Me.lab_t21unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t21unit.Location = New System.Drawing.Point(280, 125)
        Me.lab_t21unit.Name = "lab_t21unit"
        Me.lab_t21unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t21unit.TabIndex = 37
        Me.lab_t21unit.Text = "21"
        '
        'lab_t21symbol
        '
        Me.lab_t21symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t21symbol.Location = New System.Drawing.Point(175, 125)
        Me.lab_t21symbol.Name = "lab_t21symbol"
        Me.lab_t21symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t21symbol.TabIndex = 36
        Me.lab_t21symbol.Text = "21"
        Me.lab_t21symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t21head
        '
        Me.lab_t21head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t21head.Location = New System.Drawing.Point(5, 125)
        Me.lab_t21head.Name = "lab_t21head"
        Me.lab_t21head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t21head.TabIndex = 35
        Me.lab_t21head.Text = "lab_t21head"
        '
        'grp23
        '
        Me.grp23.Controls.Add(Me.txt_VarStahlQuerschnitt)
        Me.grp23.Controls.Add(Me.opt23B)
        Me.grp23.Controls.Add(Me.opt23A)
        Me.grp23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp23.Location = New System.Drawing.Point(5, 185)
        Me.grp23.Name = "grp23"
        Me.grp23.Size = New System.Drawing.Size(310, 80)
        Me.grp23.TabIndex = 25
        Me.grp23.TabStop = False
        Me.grp23.Text = "grp23"
        '
        'txt_VarStahlQuerschnitt
        '
        Me.txt_VarStahlQuerschnitt.DefaultValue = Nothing
        Me.txt_VarStahlQuerschnitt.DiplayText = Nothing
        Me.txt_VarStahlQuerschnitt.ErrorNr = 0
        Me.txt_VarStahlQuerschnitt.Format = Nothing
        Me.txt_VarStahlQuerschnitt.GrpIndex = 0
        Me.txt_VarStahlQuerschnitt.InputTyp = 0
        Me.txt_VarStahlQuerschnitt.Linked = Nothing
        Me.txt_VarStahlQuerschnitt.Location = New System.Drawing.Point(165, 10)
        Me.txt_VarStahlQuerschnitt.MaxDef = 0.0R
        Me.txt_VarStahlQuerschnitt.MaxDefInclude = False
        Me.txt_VarStahlQuerschnitt.MinDef = 0.0R
        Me.txt_VarStahlQuerschnitt.MinDefInclude = False
        Me.txt_VarStahlQuerschnitt.MustInput = False
        Me.txt_VarStahlQuerschnitt.Name = "txt_VarStahlQuerschnitt"
        Me.txt_VarStahlQuerschnitt.Size = New System.Drawing.Size(145, 21)
        Me.txt_VarStahlQuerschnitt.TabIndex = 50
        Me.txt_VarStahlQuerschnitt.Tag = "RadioButton"
        Me.txt_VarStahlQuerschnitt.Text = "txt_VarStahlQuerschnitt"
        Me.txt_VarStahlQuerschnitt.Visible = False
        '
        'opt23B
        '
        Me.opt23B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt23B.Location = New System.Drawing.Point(5, 45)
        Me.opt23B.Name = "opt23B"
        Me.opt23B.Size = New System.Drawing.Size(300, 25)
        Me.opt23B.TabIndex = 48
        Me.opt23B.Tag = "1"
        Me.opt23B.Text = "opt23B"
        Me.opt23B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt23A
        '
        Me.opt23A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt23A.Location = New System.Drawing.Point(5, 20)
        Me.opt23A.Name = "opt23A"
        Me.opt23A.Size = New System.Drawing.Size(300, 25)
        Me.opt23A.TabIndex = 47
        Me.opt23A.Tag = "0"
        Me.opt23A.Text = "opt23A"
        Me.opt23A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp22
        '
        Me.grp22.Controls.Add(Me.txt_MatVerstaerkung)
        Me.grp22.Controls.Add(Me.opt22B)
        Me.grp22.Controls.Add(Me.opt22A)
        Me.grp22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp22.Location = New System.Drawing.Point(5, 95)
        Me.grp22.Name = "grp22"
        Me.grp22.Size = New System.Drawing.Size(310, 80)
        Me.grp22.TabIndex = 24
        Me.grp22.TabStop = False
        Me.grp22.Text = "grp22"
        '
        'txt_MatVerstaerkung
        '
        Me.txt_MatVerstaerkung.DefaultValue = Nothing
        Me.txt_MatVerstaerkung.DiplayText = Nothing
        Me.txt_MatVerstaerkung.ErrorNr = 0
        Me.txt_MatVerstaerkung.Format = Nothing
        Me.txt_MatVerstaerkung.GrpIndex = 0
        Me.txt_MatVerstaerkung.InputTyp = 0
        Me.txt_MatVerstaerkung.Linked = Nothing
        Me.txt_MatVerstaerkung.Location = New System.Drawing.Point(165, 5)
        Me.txt_MatVerstaerkung.MaxDef = 0.0R
        Me.txt_MatVerstaerkung.MaxDefInclude = False
        Me.txt_MatVerstaerkung.MinDef = 0.0R
        Me.txt_MatVerstaerkung.MinDefInclude = False
        Me.txt_MatVerstaerkung.MustInput = False
        Me.txt_MatVerstaerkung.Name = "txt_MatVerstaerkung"
        Me.txt_MatVerstaerkung.Size = New System.Drawing.Size(140, 21)
        Me.txt_MatVerstaerkung.TabIndex = 50
        Me.txt_MatVerstaerkung.Tag = "RadioButton"
        Me.txt_MatVerstaerkung.Text = "txt_MatVerstaerkung"
        Me.txt_MatVerstaerkung.Visible = False
        '
        'opt22B
        '
        Me.opt22B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt22B.Location = New System.Drawing.Point(5, 45)
        Me.opt22B.Name = "opt22B"
        Me.opt22B.Size = New System.Drawing.Size(300, 25)
        Me.opt22B.TabIndex = 48
        Me.opt22B.Tag = "90"
        Me.opt22B.Text = "opt22B"
        Me.opt22B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt22A
        '
        Me.opt22A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt22A.Location = New System.Drawing.Point(5, 20)
        Me.opt22A.Name = "opt22A"
        Me.opt22A.Size = New System.Drawing.Size(300, 25)
        Me.opt22A.TabIndex = 47
        Me.opt22A.Tag = "45"
        Me.opt22A.Text = "opt22A"
        Me.opt22A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp21
        '
        Me.grp21.Controls.Add(Me.txt_nVerstaerkung)
        Me.grp21.Controls.Add(Me.opt21B)
        Me.grp21.Controls.Add(Me.opt21A)
        Me.grp21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp21.Location = New System.Drawing.Point(5, 5)
        Me.grp21.Name = "grp21"
        Me.grp21.Size = New System.Drawing.Size(310, 80)
        Me.grp21.TabIndex = 23
        Me.grp21.TabStop = False
        Me.grp21.Text = "grp21"
        '
        'txt_nVerstaerkung
        '
        Me.txt_nVerstaerkung.DefaultValue = Nothing
        Me.txt_nVerstaerkung.DiplayText = Nothing
        Me.txt_nVerstaerkung.ErrorNr = 0
        Me.txt_nVerstaerkung.Format = Nothing
        Me.txt_nVerstaerkung.GrpIndex = 0
        Me.txt_nVerstaerkung.InputTyp = 0
        Me.txt_nVerstaerkung.Linked = Nothing
        Me.txt_nVerstaerkung.Location = New System.Drawing.Point(165, 5)
        Me.txt_nVerstaerkung.MaxDef = 0.0R
        Me.txt_nVerstaerkung.MaxDefInclude = False
        Me.txt_nVerstaerkung.MinDef = 0.0R
        Me.txt_nVerstaerkung.MinDefInclude = False
        Me.txt_nVerstaerkung.MustInput = False
        Me.txt_nVerstaerkung.Name = "txt_nVerstaerkung"
        Me.txt_nVerstaerkung.Size = New System.Drawing.Size(140, 21)
        Me.txt_nVerstaerkung.TabIndex = 50
        Me.txt_nVerstaerkung.Tag = "RadioButton"
        Me.txt_nVerstaerkung.Text = "txt_nVerstaerkung"
        Me.txt_nVerstaerkung.Visible = False
        '
        'opt21B
        '
        Me.opt21B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt21B.Location = New System.Drawing.Point(5, 45)
        Me.opt21B.Name = "opt21B"
        Me.opt21B.Size = New System.Drawing.Size(300, 25)
        Me.opt21B.TabIndex = 48
        Me.opt21B.Tag = "1"
        Me.opt21B.Text = "opt21B"
        Me.opt21B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt21A
        '
        Me.opt21A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt21A.Location = New System.Drawing.Point(5, 20)
        Me.opt21A.Name = "opt21A"
        Me.opt21A.Size = New System.Drawing.Size(300, 25)
        Me.opt21A.TabIndex = 47
        Me.opt21A.Tag = "0"
        Me.opt21A.Text = "opt21A"
        Me.opt21A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'P01
        '
        Me.P01.Controls.Add(Me.grp12)
        Me.P01.Controls.Add(Me.grp11)
        Me.P01.Location = New System.Drawing.Point(10, 15)
        Me.P01.Name = "P01"
        Me.P01.Size = New System.Drawing.Size(640, 270)
        Me.P01.TabIndex = 4
        '
        'grp12
        '
        Me.grp12.Controls.Add(Me.lab_t14index)
        Me.grp12.Controls.Add(Me.lab_t14unit)
        Me.grp12.Controls.Add(Me.lab_t14symbol)
        Me.grp12.Controls.Add(Me.lab_t14head)
        Me.grp12.Controls.Add(Me.txt_LSys)
        Me.grp12.Controls.Add(Me.lab_t13index)
        Me.grp12.Controls.Add(Me.lab_t13unit)
        Me.grp12.Controls.Add(Me.lab_t13symbol)
        Me.grp12.Controls.Add(Me.lab_t13head)
        Me.grp12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp12.Location = New System.Drawing.Point(325, 5)
        Me.grp12.Name = "grp12"
        Me.grp12.Size = New System.Drawing.Size(310, 260)
        Me.grp12.TabIndex = 26
        Me.grp12.TabStop = False
        Me.grp12.Text = "grp12"
        '
        'lab_t14index
        '
        Me.lab_t14index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t14index.Location = New System.Drawing.Point(188, 68)
        Me.lab_t14index.Name = "lab_t14index"
        Me.lab_t14index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t14index.TabIndex = 38
        Me.lab_t14index.Text = "14"
        '
        'lab_t14unit
        '
        Me.lab_t14unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t14unit.Location = New System.Drawing.Point(272, 60)
        Me.lab_t14unit.Name = "lab_t14unit"
        Me.lab_t14unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t14unit.TabIndex = 37
        Me.lab_t14unit.Text = "14"
        '
        'lab_t14symbol
        '
        Me.lab_t14symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t14symbol.Location = New System.Drawing.Point(168, 60)
        Me.lab_t14symbol.Name = "lab_t14symbol"
        Me.lab_t14symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t14symbol.TabIndex = 36
        Me.lab_t14symbol.Text = "14"
        Me.lab_t14symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t14head
        '
        Me.lab_t14head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t14head.Location = New System.Drawing.Point(4, 60)
        Me.lab_t14head.Name = "lab_t14head"
        Me.lab_t14head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t14head.TabIndex = 35
        Me.lab_t14head.Text = "lab_t14head"
        '
        'txt_LSys
        '
        Me.txt_LSys.DefaultValue = Nothing
        Me.txt_LSys.DiplayText = Nothing
        Me.txt_LSys.ErrorNr = 0
        Me.txt_LSys.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_LSys.Format = Nothing
        Me.txt_LSys.GrpIndex = 0
        Me.txt_LSys.InputTyp = 0
        Me.txt_LSys.Linked = Nothing
        Me.txt_LSys.Location = New System.Drawing.Point(216, 24)
        Me.txt_LSys.MaxDef = 0.0R
        Me.txt_LSys.MaxDefInclude = False
        Me.txt_LSys.MinDef = 0.0R
        Me.txt_LSys.MinDefInclude = False
        Me.txt_LSys.MustInput = False
        Me.txt_LSys.Name = "txt_LSys"
        Me.txt_LSys.Size = New System.Drawing.Size(42, 20)
        Me.txt_LSys.TabIndex = 2
        Me.txt_LSys.Text = "txt_bT2"
        '
        'lab_t13index
        '
        Me.lab_t13index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t13index.Location = New System.Drawing.Point(188, 36)
        Me.lab_t13index.Name = "lab_t13index"
        Me.lab_t13index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t13index.TabIndex = 33
        Me.lab_t13index.Text = "13"
        '
        'lab_t13unit
        '
        Me.lab_t13unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t13unit.Location = New System.Drawing.Point(276, 28)
        Me.lab_t13unit.Name = "lab_t13unit"
        Me.lab_t13unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t13unit.TabIndex = 32
        Me.lab_t13unit.Text = "13"
        '
        'lab_t13symbol
        '
        Me.lab_t13symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t13symbol.Location = New System.Drawing.Point(168, 28)
        Me.lab_t13symbol.Name = "lab_t13symbol"
        Me.lab_t13symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t13symbol.TabIndex = 31
        Me.lab_t13symbol.Text = "13"
        Me.lab_t13symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t13head
        '
        Me.lab_t13head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t13head.Location = New System.Drawing.Point(4, 28)
        Me.lab_t13head.Name = "lab_t13head"
        Me.lab_t13head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t13head.TabIndex = 30
        Me.lab_t13head.Text = "lab_t13head"
        '
        'grp11
        '
        Me.grp11.Controls.Add(Me.txt_h1)
        Me.grp11.Controls.Add(Me.lab_t12index)
        Me.grp11.Controls.Add(Me.lab_t12unit)
        Me.grp11.Controls.Add(Me.lab_t12symbol)
        Me.grp11.Controls.Add(Me.lab_t12head)
        Me.grp11.Controls.Add(Me.txt_b1)
        Me.grp11.Controls.Add(Me.lab_t11index)
        Me.grp11.Controls.Add(Me.lab_t11unit)
        Me.grp11.Controls.Add(Me.lab_t11symbol)
        Me.grp11.Controls.Add(Me.lab_t11head)
        Me.grp11.Controls.Add(Me.txt_FKLBauteil1)
        Me.grp11.Controls.Add(Me.txt_MatBauteil1)
        Me.grp11.Controls.Add(Me.lab_FKLBauteil1)
        Me.grp11.Controls.Add(Me.dd_FKLBauteil1)
        Me.grp11.Controls.Add(Me.lab_MatBauteil1)
        Me.grp11.Controls.Add(Me.dd_MatBauteil1)
        Me.grp11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp11.Location = New System.Drawing.Point(5, 5)
        Me.grp11.Name = "grp11"
        Me.grp11.Size = New System.Drawing.Size(310, 260)
        Me.grp11.TabIndex = 25
        Me.grp11.TabStop = False
        Me.grp11.Text = "grp11"
        '
        'txt_h1
        '
        Me.txt_h1.DefaultValue = Nothing
        Me.txt_h1.DiplayText = Nothing
        Me.txt_h1.ErrorNr = 0
        Me.txt_h1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_h1.Format = Nothing
        Me.txt_h1.GrpIndex = 0
        Me.txt_h1.InputTyp = 0
        Me.txt_h1.Linked = Nothing
        Me.txt_h1.Location = New System.Drawing.Point(217, 180)
        Me.txt_h1.MaxDef = 0.0R
        Me.txt_h1.MaxDefInclude = False
        Me.txt_h1.MinDef = 0.0R
        Me.txt_h1.MinDefInclude = False
        Me.txt_h1.MustInput = False
        Me.txt_h1.Name = "txt_h1"
        Me.txt_h1.Size = New System.Drawing.Size(42, 20)
        Me.txt_h1.TabIndex = 3
        Me.txt_h1.Text = "txt_h1"
        '
        'lab_t12index
        '
        Me.lab_t12index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t12index.Location = New System.Drawing.Point(192, 192)
        Me.lab_t12index.Name = "lab_t12index"
        Me.lab_t12index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t12index.TabIndex = 38
        Me.lab_t12index.Text = "12"
        '
        'lab_t12unit
        '
        Me.lab_t12unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t12unit.Location = New System.Drawing.Point(277, 184)
        Me.lab_t12unit.Name = "lab_t12unit"
        Me.lab_t12unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t12unit.TabIndex = 37
        Me.lab_t12unit.Text = "12"
        '
        'lab_t12symbol
        '
        Me.lab_t12symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t12symbol.Location = New System.Drawing.Point(172, 184)
        Me.lab_t12symbol.Name = "lab_t12symbol"
        Me.lab_t12symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t12symbol.TabIndex = 36
        Me.lab_t12symbol.Text = "12"
        Me.lab_t12symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t12head
        '
        Me.lab_t12head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t12head.Location = New System.Drawing.Point(7, 184)
        Me.lab_t12head.Name = "lab_t12head"
        Me.lab_t12head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t12head.TabIndex = 35
        Me.lab_t12head.Text = "lab_t12head"
        '
        'txt_b1
        '
        Me.txt_b1.DefaultValue = Nothing
        Me.txt_b1.DiplayText = Nothing
        Me.txt_b1.ErrorNr = 0
        Me.txt_b1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_b1.Format = Nothing
        Me.txt_b1.GrpIndex = 0
        Me.txt_b1.InputTyp = 0
        Me.txt_b1.Linked = Nothing
        Me.txt_b1.Location = New System.Drawing.Point(217, 148)
        Me.txt_b1.MaxDef = 0.0R
        Me.txt_b1.MaxDefInclude = False
        Me.txt_b1.MinDef = 0.0R
        Me.txt_b1.MinDefInclude = False
        Me.txt_b1.MustInput = False
        Me.txt_b1.Name = "txt_b1"
        Me.txt_b1.Size = New System.Drawing.Size(42, 20)
        Me.txt_b1.TabIndex = 2
        Me.txt_b1.Text = "txt_b1"
        '
        'lab_t11index
        '
        Me.lab_t11index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t11index.Location = New System.Drawing.Point(192, 160)
        Me.lab_t11index.Name = "lab_t11index"
        Me.lab_t11index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t11index.TabIndex = 33
        Me.lab_t11index.Text = "11"
        '
        'lab_t11unit
        '
        Me.lab_t11unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t11unit.Location = New System.Drawing.Point(277, 152)
        Me.lab_t11unit.Name = "lab_t11unit"
        Me.lab_t11unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t11unit.TabIndex = 32
        Me.lab_t11unit.Text = "11"
        '
        'lab_t11symbol
        '
        Me.lab_t11symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t11symbol.Location = New System.Drawing.Point(172, 152)
        Me.lab_t11symbol.Name = "lab_t11symbol"
        Me.lab_t11symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t11symbol.TabIndex = 31
        Me.lab_t11symbol.Text = "11"
        Me.lab_t11symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t11head
        '
        Me.lab_t11head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t11head.Location = New System.Drawing.Point(7, 152)
        Me.lab_t11head.Name = "lab_t11head"
        Me.lab_t11head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t11head.TabIndex = 30
        Me.lab_t11head.Text = "lab_t11head"
        '
        'txt_FKLBauteil1
        '
        Me.txt_FKLBauteil1.DefaultValue = Nothing
        Me.txt_FKLBauteil1.DiplayText = Nothing
        Me.txt_FKLBauteil1.ErrorNr = 0
        Me.txt_FKLBauteil1.Format = Nothing
        Me.txt_FKLBauteil1.GrpIndex = 0
        Me.txt_FKLBauteil1.InputTyp = 0
        Me.txt_FKLBauteil1.Linked = Nothing
        Me.txt_FKLBauteil1.Location = New System.Drawing.Point(268, 80)
        Me.txt_FKLBauteil1.MaxDef = 0.0R
        Me.txt_FKLBauteil1.MaxDefInclude = False
        Me.txt_FKLBauteil1.MinDef = 0.0R
        Me.txt_FKLBauteil1.MinDefInclude = False
        Me.txt_FKLBauteil1.MustInput = False
        Me.txt_FKLBauteil1.Name = "txt_FKLBauteil1"
        Me.txt_FKLBauteil1.Size = New System.Drawing.Size(40, 21)
        Me.txt_FKLBauteil1.TabIndex = 27
        Me.txt_FKLBauteil1.Tag = "dd_FKLBauteil1"
        Me.txt_FKLBauteil1.Text = "txt_FKLBauteil1"
        Me.txt_FKLBauteil1.Visible = False
        '
        'txt_MatBauteil1
        '
        Me.txt_MatBauteil1.DefaultValue = Nothing
        Me.txt_MatBauteil1.DiplayText = Nothing
        Me.txt_MatBauteil1.ErrorNr = 0
        Me.txt_MatBauteil1.Format = Nothing
        Me.txt_MatBauteil1.GrpIndex = 0
        Me.txt_MatBauteil1.InputTyp = 0
        Me.txt_MatBauteil1.Linked = Nothing
        Me.txt_MatBauteil1.Location = New System.Drawing.Point(268, 24)
        Me.txt_MatBauteil1.MaxDef = 0.0R
        Me.txt_MatBauteil1.MaxDefInclude = False
        Me.txt_MatBauteil1.MinDef = 0.0R
        Me.txt_MatBauteil1.MinDefInclude = False
        Me.txt_MatBauteil1.MustInput = False
        Me.txt_MatBauteil1.Name = "txt_MatBauteil1"
        Me.txt_MatBauteil1.Size = New System.Drawing.Size(40, 21)
        Me.txt_MatBauteil1.TabIndex = 26
        Me.txt_MatBauteil1.Tag = "dd_MatBauteil1"
        Me.txt_MatBauteil1.Text = "txt_MatBauteil1"
        Me.txt_MatBauteil1.Visible = False
        '
        'lab_FKLBauteil1
        '
        Me.lab_FKLBauteil1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_FKLBauteil1.Location = New System.Drawing.Point(8, 84)
        Me.lab_FKLBauteil1.Name = "lab_FKLBauteil1"
        Me.lab_FKLBauteil1.Size = New System.Drawing.Size(272, 16)
        Me.lab_FKLBauteil1.TabIndex = 3
        Me.lab_FKLBauteil1.Text = "Festigkeitsklasse :"
        '
        'dd_FKLBauteil1
        '
        Me.dd_FKLBauteil1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dd_FKLBauteil1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dd_FKLBauteil1.Location = New System.Drawing.Point(4, 104)
        Me.dd_FKLBauteil1.Name = "dd_FKLBauteil1"
        Me.dd_FKLBauteil1.Size = New System.Drawing.Size(300, 21)
        Me.dd_FKLBauteil1.TabIndex = 1
        '
        'lab_MatBauteil1
        '
        Me.lab_MatBauteil1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_MatBauteil1.Location = New System.Drawing.Point(8, 28)
        Me.lab_MatBauteil1.Name = "lab_MatBauteil1"
        Me.lab_MatBauteil1.Size = New System.Drawing.Size(272, 16)
        Me.lab_MatBauteil1.TabIndex = 1
        Me.lab_MatBauteil1.Text = "Material :"
        '
        'dd_MatBauteil1
        '
        Me.dd_MatBauteil1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dd_MatBauteil1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dd_MatBauteil1.Location = New System.Drawing.Point(4, 48)
        Me.dd_MatBauteil1.Name = "dd_MatBauteil1"
        Me.dd_MatBauteil1.Size = New System.Drawing.Size(300, 21)
        Me.dd_MatBauteil1.TabIndex = 0
        '
        'PicSystemImage
        '
        Me.PicSystemImage.BackColor = System.Drawing.SystemColors.Control
        Me.PicSystemImage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicSystemImage.Location = New System.Drawing.Point(1600, 5)
        Me.PicSystemImage.Name = "PicSystemImage"
        Me.PicSystemImage.Size = New System.Drawing.Size(765, 304)
        Me.PicSystemImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSystemImage.TabIndex = 31
        Me.PicSystemImage.TabStop = False
        '
        'frm_Modul14
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(2135, 920)
        Me.ControlBox = False
        Me.Controls.Add(Me.PicSystemImage)
        Me.Controls.Add(Me.MainPanelM14)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Modul14"
        Me.MainPanelM14.ResumeLayout(False)
        Me.P06.ResumeLayout(False)
        Me.P05.ResumeLayout(False)
        Me.P04.ResumeLayout(False)
        Me.grp_Belastung.ResumeLayout(False)
        Me.grp_LED.ResumeLayout(False)
        Me.grp_NKL.ResumeLayout(False)
        Me.P03.ResumeLayout(False)
        Me.grp34.ResumeLayout(False)
        Me.grp33.ResumeLayout(False)
        Me.grp32.ResumeLayout(False)
        Me.grp31.ResumeLayout(False)
        Me.P02.ResumeLayout(False)
        Me.grp25.ResumeLayout(False)
        Me.grp24.ResumeLayout(False)
        Me.grp23.ResumeLayout(False)
        Me.grp22.ResumeLayout(False)
        Me.grp21.ResumeLayout(False)
        Me.P01.ResumeLayout(False)
        Me.grp12.ResumeLayout(False)
        Me.grp11.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
