Option Explicit On
Imports MyTextBox
Imports TXTextControl
Imports TabCell

Partial Public Class frm_Modul15
    Inherits System.Windows.Forms.Form

#Region "Vom Windows Form Designer generierter Code"

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Sie kann mit dem Windows Form-Designer modifiziert werden.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frm_Modul15))
        Me.MainPanelM15 = New System.Windows.Forms.Panel
        Me.btn_P06 = New System.Windows.Forms.RadioButton
        Me.btn_P05 = New System.Windows.Forms.RadioButton
        Me.btn_P04 = New System.Windows.Forms.RadioButton
        Me.btn_P02 = New System.Windows.Forms.RadioButton
        Me.btn_P03 = New System.Windows.Forms.RadioButton
        Me.btn_P01 = New System.Windows.Forms.RadioButton
        Me.P05 = New System.Windows.Forms.Panel
        Me.PicErgebnis = New System.Windows.Forms.PictureBox
        Me.P04 = New System.Windows.Forms.Panel
        Me.txt_lSr = New MyControls.MyTextBox
        Me.txt_dSr = New MyControls.MyTextBox
        Me.txt_Kopfform = New MyControls.MyTextBox
        Me.txt_SrTyp = New MyControls.MyTextBox
        Me.lab_t44head = New System.Windows.Forms.Label
        Me.lab_t43head = New System.Windows.Forms.Label
        Me.lab_t42head = New System.Windows.Forms.Label
        Me.lab_t41head = New System.Windows.Forms.Label
        Me.Tree_VM = New System.Windows.Forms.TreeView
        Me.P03 = New System.Windows.Forms.Panel
        Me.grp_LED = New System.Windows.Forms.GroupBox
        Me.txt_LED = New MyControls.MyTextBox
        Me.opt_LED5 = New System.Windows.Forms.RadioButton
        Me.opt_LED4 = New System.Windows.Forms.RadioButton
        Me.opt_LED3 = New System.Windows.Forms.RadioButton
        Me.opt_LED2 = New System.Windows.Forms.RadioButton
        Me.opt_LED1 = New System.Windows.Forms.RadioButton
        Me.grp31 = New System.Windows.Forms.GroupBox
        Me.txt_BemVar = New MyControls.MyTextBox
        Me.opt31C = New System.Windows.Forms.RadioButton
        Me.opt31B = New System.Windows.Forms.RadioButton
        Me.opt31A = New System.Windows.Forms.RadioButton
        Me.panel31A = New System.Windows.Forms.Panel
        Me.txt_gRest = New MyControls.MyTextBox
        Me.lab_t38index = New System.Windows.Forms.Label
        Me.lab_t38unit = New System.Windows.Forms.Label
        Me.lab_t38symbol = New System.Windows.Forms.Label
        Me.lab_t38head = New System.Windows.Forms.Label
        Me.txt_LSys = New MyControls.MyTextBox
        Me.lab_t33index = New System.Windows.Forms.Label
        Me.lab_t33unit = New System.Windows.Forms.Label
        Me.lab_t33symbol = New System.Windows.Forms.Label
        Me.lab_t33head = New System.Windows.Forms.Label
        Me.txt_q = New MyControls.MyTextBox
        Me.lab_t32index = New System.Windows.Forms.Label
        Me.lab_t32unit = New System.Windows.Forms.Label
        Me.lab_t32symbol = New System.Windows.Forms.Label
        Me.lab_t32head = New System.Windows.Forms.Label
        Me.txt_g = New MyControls.MyTextBox
        Me.lab_t31index = New System.Windows.Forms.Label
        Me.lab_t31unit = New System.Windows.Forms.Label
        Me.lab_t31symbol = New System.Windows.Forms.Label
        Me.lab_t31head = New System.Windows.Forms.Label
        Me.panel31B = New System.Windows.Forms.Panel
        Me.txt_L_ef = New MyControls.MyTextBox
        Me.lab_t37index = New System.Windows.Forms.Label
        Me.lab_t37unit = New System.Windows.Forms.Label
        Me.lab_t37symbol = New System.Windows.Forms.Label
        Me.lab_t37head = New System.Windows.Forms.Label
        Me.txt_nd = New MyControls.MyTextBox
        Me.lab_t36index = New System.Windows.Forms.Label
        Me.lab_t36unit = New System.Windows.Forms.Label
        Me.lab_t36symbol = New System.Windows.Forms.Label
        Me.lab_t36head = New System.Windows.Forms.Label
        Me.txt_Md = New MyControls.MyTextBox
        Me.lab_t35index = New System.Windows.Forms.Label
        Me.lab_t35unit = New System.Windows.Forms.Label
        Me.lab_t35symbol = New System.Windows.Forms.Label
        Me.lab_t35head = New System.Windows.Forms.Label
        Me.txt_Vd = New MyControls.MyTextBox
        Me.lab_t34index = New System.Windows.Forms.Label
        Me.lab_t34unit = New System.Windows.Forms.Label
        Me.lab_t34symbol = New System.Windows.Forms.Label
        Me.lab_t34head = New System.Windows.Forms.Label
        Me.grp_NKL = New System.Windows.Forms.GroupBox
        Me.txt_NKL = New MyControls.MyTextBox
        Me.opt_NKL3 = New System.Windows.Forms.RadioButton
        Me.opt_NKL2 = New System.Windows.Forms.RadioButton
        Me.opt_NKL1 = New System.Windows.Forms.RadioButton
        Me.P02 = New System.Windows.Forms.Panel
        Me.grp22 = New System.Windows.Forms.GroupBox
        Me.txt_AlfaSr = New MyControls.MyTextBox
        Me.lab_t22index = New System.Windows.Forms.Label
        Me.lab_t22unit = New System.Windows.Forms.Label
        Me.lab_t22symbol = New System.Windows.Forms.Label
        Me.lab_t22head = New System.Windows.Forms.Label
        Me.txt_AlfaSrVar = New MyControls.MyTextBox
        Me.opt22C = New System.Windows.Forms.RadioButton
        Me.opt22B = New System.Windows.Forms.RadioButton
        Me.opt22A = New System.Windows.Forms.RadioButton
        Me.grp21 = New System.Windows.Forms.GroupBox
        Me.txt_sSrVar = New MyControls.MyTextBox
        Me.opt21C = New System.Windows.Forms.RadioButton
        Me.opt21B = New System.Windows.Forms.RadioButton
        Me.opt21A = New System.Windows.Forms.RadioButton
        Me.txt_sSr = New MyControls.MyTextBox
        Me.lab_t21index = New System.Windows.Forms.Label
        Me.lab_t21unit = New System.Windows.Forms.Label
        Me.lab_t21symbol = New System.Windows.Forms.Label
        Me.lab_t21head = New System.Windows.Forms.Label
        Me.P01 = New System.Windows.Forms.Panel
        Me.grp13 = New System.Windows.Forms.GroupBox
        Me.txt_hBeton = New MyControls.MyTextBox
        Me.lab_t15index = New System.Windows.Forms.Label
        Me.lab_t15unit = New System.Windows.Forms.Label
        Me.lab_t15symbol = New System.Windows.Forms.Label
        Me.lab_t15head = New System.Windows.Forms.Label
        Me.grp12 = New System.Windows.Forms.GroupBox
        Me.txt_hT2 = New MyControls.MyTextBox
        Me.lab_t14index = New System.Windows.Forms.Label
        Me.lab_t14unit = New System.Windows.Forms.Label
        Me.lab_t14symbol = New System.Windows.Forms.Label
        Me.lab_t14head = New System.Windows.Forms.Label
        Me.txt_FKLBauteil2 = New MyControls.MyTextBox
        Me.txt_MatBauteil2 = New MyControls.MyTextBox
        Me.lab_FKLBauteil2 = New System.Windows.Forms.Label
        Me.dd_FKLBauteil2 = New System.Windows.Forms.ComboBox
        Me.lab_MatBauteil2 = New System.Windows.Forms.Label
        Me.dd_MatBauteil2 = New System.Windows.Forms.ComboBox
        Me.grp11 = New System.Windows.Forms.GroupBox
        Me.txt_bT2 = New MyControls.MyTextBox
        Me.lab_t13index = New System.Windows.Forms.Label
        Me.lab_t13unit = New System.Windows.Forms.Label
        Me.lab_t13symbol = New System.Windows.Forms.Label
        Me.lab_t13head = New System.Windows.Forms.Label
        Me.txt_hT1 = New MyControls.MyTextBox
        Me.lab_t12index = New System.Windows.Forms.Label
        Me.lab_t12unit = New System.Windows.Forms.Label
        Me.lab_t12symbol = New System.Windows.Forms.Label
        Me.lab_t12head = New System.Windows.Forms.Label
        Me.txt_bT1 = New MyControls.MyTextBox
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
        Me.picbox_Skizze = New System.Windows.Forms.PictureBox
        Me.MainPanelM15.SuspendLayout()
        Me.P05.SuspendLayout()
        Me.P04.SuspendLayout()
        Me.P03.SuspendLayout()
        Me.grp_LED.SuspendLayout()
        Me.grp31.SuspendLayout()
        Me.panel31A.SuspendLayout()
        Me.panel31B.SuspendLayout()
        Me.grp_NKL.SuspendLayout()
        Me.P02.SuspendLayout()
        Me.grp22.SuspendLayout()
        Me.grp21.SuspendLayout()
        Me.P01.SuspendLayout()
        Me.grp13.SuspendLayout()
        Me.grp12.SuspendLayout()
        Me.grp11.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainPanelM15
        '
        Me.MainPanelM15.Controls.Add(Me.btn_P06)
        Me.MainPanelM15.Controls.Add(Me.btn_P05)
        Me.MainPanelM15.Controls.Add(Me.btn_P04)
        Me.MainPanelM15.Controls.Add(Me.btn_P02)
        Me.MainPanelM15.Controls.Add(Me.btn_P03)
        Me.MainPanelM15.Controls.Add(Me.btn_P01)
        Me.MainPanelM15.Controls.Add(Me.P05)
        Me.MainPanelM15.Controls.Add(Me.P04)
        Me.MainPanelM15.Controls.Add(Me.P03)
        Me.MainPanelM15.Controls.Add(Me.P02)
        Me.MainPanelM15.Controls.Add(Me.P01)
        Me.MainPanelM15.Location = New System.Drawing.Point(5, 5)
        Me.MainPanelM15.Name = "MainPanelM15"
        Me.MainPanelM15.Size = New System.Drawing.Size(1460, 855)
        Me.MainPanelM15.TabIndex = 0
        '
        'btn_P06
        '
        Me.btn_P06.Appearance = System.Windows.Forms.Appearance.Button
        Me.btn_P06.BackColor = System.Drawing.SystemColors.Control
        Me.btn_P06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_P06.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_P06.Location = New System.Drawing.Point(665, 795)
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
        Me.btn_P05.Location = New System.Drawing.Point(665, 750)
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
        Me.btn_P04.Location = New System.Drawing.Point(665, 705)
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
        Me.btn_P02.Location = New System.Drawing.Point(665, 615)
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
        Me.btn_P03.Location = New System.Drawing.Point(665, 660)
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
        Me.btn_P01.Location = New System.Drawing.Point(665, 570)
        Me.btn_P01.Name = "btn_P01"
        Me.btn_P01.Size = New System.Drawing.Size(130, 45)
        Me.btn_P01.TabIndex = 43
        Me.btn_P01.Tag = "2"
        Me.btn_P01.Text = "btn_P01"
        Me.btn_P01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'P05
        '
        Me.P05.Controls.Add(Me.PicErgebnis)
        Me.P05.Location = New System.Drawing.Point(665, 292)
        Me.P05.Name = "P05"
        Me.P05.Size = New System.Drawing.Size(640, 270)
        Me.P05.TabIndex = 8
        '
        'PicErgebnis
        '
        Me.PicErgebnis.Location = New System.Drawing.Point(15, 5)
        Me.PicErgebnis.Name = "PicErgebnis"
        Me.PicErgebnis.Size = New System.Drawing.Size(620, 260)
        Me.PicErgebnis.TabIndex = 23
        Me.PicErgebnis.TabStop = False
        '
        'P04
        '
        Me.P04.Controls.Add(Me.txt_lSr)
        Me.P04.Controls.Add(Me.txt_dSr)
        Me.P04.Controls.Add(Me.txt_Kopfform)
        Me.P04.Controls.Add(Me.txt_SrTyp)
        Me.P04.Controls.Add(Me.lab_t44head)
        Me.P04.Controls.Add(Me.lab_t43head)
        Me.P04.Controls.Add(Me.lab_t42head)
        Me.P04.Controls.Add(Me.lab_t41head)
        Me.P04.Controls.Add(Me.Tree_VM)
        Me.P04.Location = New System.Drawing.Point(665, 10)
        Me.P04.Name = "P04"
        Me.P04.Size = New System.Drawing.Size(640, 270)
        Me.P04.TabIndex = 7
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
        'lab_t44head
        '
        Me.lab_t44head.Location = New System.Drawing.Point(385, 175)
        Me.lab_t44head.Name = "lab_t44head"
        Me.lab_t44head.Size = New System.Drawing.Size(240, 15)
        Me.lab_t44head.TabIndex = 28
        Me.lab_t44head.Text = "lab_t44head"
        '
        'lab_t43head
        '
        Me.lab_t43head.Location = New System.Drawing.Point(385, 120)
        Me.lab_t43head.Name = "lab_t43head"
        Me.lab_t43head.Size = New System.Drawing.Size(240, 15)
        Me.lab_t43head.TabIndex = 27
        Me.lab_t43head.Text = "lab_t43head"
        '
        'lab_t42head
        '
        Me.lab_t42head.Location = New System.Drawing.Point(385, 65)
        Me.lab_t42head.Name = "lab_t42head"
        Me.lab_t42head.Size = New System.Drawing.Size(240, 15)
        Me.lab_t42head.TabIndex = 25
        Me.lab_t42head.Text = "lab_t42head"
        '
        'lab_t41head
        '
        Me.lab_t41head.Location = New System.Drawing.Point(385, 10)
        Me.lab_t41head.Name = "lab_t41head"
        Me.lab_t41head.Size = New System.Drawing.Size(240, 15)
        Me.lab_t41head.TabIndex = 24
        Me.lab_t41head.Text = "lab_t41head"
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
        'P03
        '
        Me.P03.Controls.Add(Me.grp_LED)
        Me.P03.Controls.Add(Me.grp31)
        Me.P03.Controls.Add(Me.grp_NKL)
        Me.P03.Location = New System.Drawing.Point(10, 570)
        Me.P03.Name = "P03"
        Me.P03.Size = New System.Drawing.Size(640, 270)
        Me.P03.TabIndex = 5
        '
        'grp_LED
        '
        Me.grp_LED.Controls.Add(Me.txt_LED)
        Me.grp_LED.Controls.Add(Me.opt_LED5)
        Me.grp_LED.Controls.Add(Me.opt_LED4)
        Me.grp_LED.Controls.Add(Me.opt_LED3)
        Me.grp_LED.Controls.Add(Me.opt_LED2)
        Me.grp_LED.Controls.Add(Me.opt_LED1)
        Me.grp_LED.Location = New System.Drawing.Point(5, 180)
        Me.grp_LED.Name = "grp_LED"
        Me.grp_LED.Size = New System.Drawing.Size(630, 55)
        Me.grp_LED.TabIndex = 22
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
        Me.txt_LED.Location = New System.Drawing.Point(585, 10)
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
        Me.opt_LED5.Location = New System.Drawing.Point(497, 20)
        Me.opt_LED5.Name = "opt_LED5"
        Me.opt_LED5.Size = New System.Drawing.Size(123, 25)
        Me.opt_LED5.TabIndex = 4
        Me.opt_LED5.Tag = "5"
        Me.opt_LED5.Text = "sehr kur&z"
        '
        'opt_LED4
        '
        Me.opt_LED4.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt_LED4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_LED4.Location = New System.Drawing.Point(374, 20)
        Me.opt_LED4.Name = "opt_LED4"
        Me.opt_LED4.Size = New System.Drawing.Size(123, 25)
        Me.opt_LED4.TabIndex = 3
        Me.opt_LED4.Tag = "4"
        Me.opt_LED4.Text = "&kurz"
        '
        'opt_LED3
        '
        Me.opt_LED3.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt_LED3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_LED3.Location = New System.Drawing.Point(251, 20)
        Me.opt_LED3.Name = "opt_LED3"
        Me.opt_LED3.Size = New System.Drawing.Size(123, 25)
        Me.opt_LED3.TabIndex = 2
        Me.opt_LED3.Tag = "3"
        Me.opt_LED3.Text = "&mittel"
        '
        'opt_LED2
        '
        Me.opt_LED2.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt_LED2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_LED2.Location = New System.Drawing.Point(128, 20)
        Me.opt_LED2.Name = "opt_LED2"
        Me.opt_LED2.Size = New System.Drawing.Size(123, 25)
        Me.opt_LED2.TabIndex = 1
        Me.opt_LED2.Tag = "2"
        Me.opt_LED2.Text = "&lang"
        '
        'opt_LED1
        '
        Me.opt_LED1.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt_LED1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_LED1.Location = New System.Drawing.Point(5, 20)
        Me.opt_LED1.Name = "opt_LED1"
        Me.opt_LED1.Size = New System.Drawing.Size(123, 25)
        Me.opt_LED1.TabIndex = 0
        Me.opt_LED1.Tag = "1"
        Me.opt_LED1.Text = "&ständig"
        '
        'grp31
        '
        Me.grp31.Controls.Add(Me.txt_BemVar)
        Me.grp31.Controls.Add(Me.opt31C)
        Me.grp31.Controls.Add(Me.opt31B)
        Me.grp31.Controls.Add(Me.opt31A)
        Me.grp31.Controls.Add(Me.panel31A)
        Me.grp31.Controls.Add(Me.panel31B)
        Me.grp31.Location = New System.Drawing.Point(5, 4)
        Me.grp31.Name = "grp31"
        Me.grp31.Size = New System.Drawing.Size(630, 101)
        Me.grp31.TabIndex = 21
        Me.grp31.TabStop = False
        Me.grp31.Text = "grp31"
        '
        'txt_BemVar
        '
        Me.txt_BemVar.DefaultValue = Nothing
        Me.txt_BemVar.DiplayText = Nothing
        Me.txt_BemVar.ErrorNr = 0
        Me.txt_BemVar.Format = Nothing
        Me.txt_BemVar.GrpIndex = 0
        Me.txt_BemVar.InputTyp = 0
        Me.txt_BemVar.Linked = Nothing
        Me.txt_BemVar.Location = New System.Drawing.Point(585, 105)
        Me.txt_BemVar.MaxDef = 0.0R
        Me.txt_BemVar.MaxDefInclude = False
        Me.txt_BemVar.MinDef = 0.0R
        Me.txt_BemVar.MinDefInclude = False
        Me.txt_BemVar.MustInput = False
        Me.txt_BemVar.Name = "txt_BemVar"
        Me.txt_BemVar.Size = New System.Drawing.Size(40, 20)
        Me.txt_BemVar.TabIndex = 43
        Me.txt_BemVar.Tag = "RadioButton"
        Me.txt_BemVar.Text = "txt_BemVar"
        Me.txt_BemVar.Visible = False
        '
        'opt31C
        '
        Me.opt31C.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt31C.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt31C.Location = New System.Drawing.Point(415, 105)
        Me.opt31C.Name = "opt31C"
        Me.opt31C.Size = New System.Drawing.Size(205, 25)
        Me.opt31C.TabIndex = 39
        Me.opt31C.Tag = "2"
        Me.opt31C.Text = "opt31C"
        '
        'opt31B
        '
        Me.opt31B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt31B.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt31B.Location = New System.Drawing.Point(210, 105)
        Me.opt31B.Name = "opt31B"
        Me.opt31B.Size = New System.Drawing.Size(205, 25)
        Me.opt31B.TabIndex = 38
        Me.opt31B.Tag = "1"
        Me.opt31B.Text = "opt31B"
        '
        'opt31A
        '
        Me.opt31A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt31A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt31A.Location = New System.Drawing.Point(5, 105)
        Me.opt31A.Name = "opt31A"
        Me.opt31A.Size = New System.Drawing.Size(205, 25)
        Me.opt31A.TabIndex = 37
        Me.opt31A.Tag = "0"
        Me.opt31A.Text = "opt31A"
        '
        'panel31A
        '
        Me.panel31A.Controls.Add(Me.txt_gRest)
        Me.panel31A.Controls.Add(Me.lab_t38index)
        Me.panel31A.Controls.Add(Me.lab_t38unit)
        Me.panel31A.Controls.Add(Me.lab_t38symbol)
        Me.panel31A.Controls.Add(Me.lab_t38head)
        Me.panel31A.Controls.Add(Me.txt_LSys)
        Me.panel31A.Controls.Add(Me.lab_t33index)
        Me.panel31A.Controls.Add(Me.lab_t33unit)
        Me.panel31A.Controls.Add(Me.lab_t33symbol)
        Me.panel31A.Controls.Add(Me.lab_t33head)
        Me.panel31A.Controls.Add(Me.txt_q)
        Me.panel31A.Controls.Add(Me.lab_t32index)
        Me.panel31A.Controls.Add(Me.lab_t32unit)
        Me.panel31A.Controls.Add(Me.lab_t32symbol)
        Me.panel31A.Controls.Add(Me.lab_t32head)
        Me.panel31A.Controls.Add(Me.txt_g)
        Me.panel31A.Controls.Add(Me.lab_t31index)
        Me.panel31A.Controls.Add(Me.lab_t31unit)
        Me.panel31A.Controls.Add(Me.lab_t31symbol)
        Me.panel31A.Controls.Add(Me.lab_t31head)
        Me.panel31A.Location = New System.Drawing.Point(5, 20)
        Me.panel31A.Name = "panel31A"
        Me.panel31A.Size = New System.Drawing.Size(620, 70)
        Me.panel31A.TabIndex = 40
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
        Me.txt_gRest.Location = New System.Drawing.Point(205, 35)
        Me.txt_gRest.MaxDef = 0.0R
        Me.txt_gRest.MaxDefInclude = False
        Me.txt_gRest.MinDef = 0.0R
        Me.txt_gRest.MinDefInclude = False
        Me.txt_gRest.MustInput = False
        Me.txt_gRest.Name = "txt_gRest"
        Me.txt_gRest.Size = New System.Drawing.Size(42, 20)
        Me.txt_gRest.TabIndex = 57
        Me.txt_gRest.Text = "txt_gRest"
        '
        'lab_t38index
        '
        Me.lab_t38index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t38index.Location = New System.Drawing.Point(180, 50)
        Me.lab_t38index.Name = "lab_t38index"
        Me.lab_t38index.Size = New System.Drawing.Size(23, 16)
        Me.lab_t38index.TabIndex = 61
        Me.lab_t38index.Text = "38"
        '
        'lab_t38unit
        '
        Me.lab_t38unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t38unit.Location = New System.Drawing.Point(265, 40)
        Me.lab_t38unit.Name = "lab_t38unit"
        Me.lab_t38unit.Size = New System.Drawing.Size(36, 16)
        Me.lab_t38unit.TabIndex = 60
        Me.lab_t38unit.Text = "38"
        '
        'lab_t38symbol
        '
        Me.lab_t38symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t38symbol.Location = New System.Drawing.Point(155, 40)
        Me.lab_t38symbol.Name = "lab_t38symbol"
        Me.lab_t38symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t38symbol.TabIndex = 59
        Me.lab_t38symbol.Text = "38"
        Me.lab_t38symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t38head
        '
        Me.lab_t38head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t38head.Location = New System.Drawing.Point(5, 40)
        Me.lab_t38head.Name = "lab_t38head"
        Me.lab_t38head.Size = New System.Drawing.Size(170, 16)
        Me.lab_t38head.TabIndex = 58
        Me.lab_t38head.Text = "lab_t38head"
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
        Me.txt_LSys.Location = New System.Drawing.Point(520, 36)
        Me.txt_LSys.MaxDef = 0.0R
        Me.txt_LSys.MaxDefInclude = False
        Me.txt_LSys.MinDef = 0.0R
        Me.txt_LSys.MinDefInclude = False
        Me.txt_LSys.MustInput = False
        Me.txt_LSys.Name = "txt_LSys"
        Me.txt_LSys.Size = New System.Drawing.Size(42, 20)
        Me.txt_LSys.TabIndex = 52
        Me.txt_LSys.Text = "txt_LSys"
        '
        'lab_t33index
        '
        Me.lab_t33index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t33index.Location = New System.Drawing.Point(495, 48)
        Me.lab_t33index.Name = "lab_t33index"
        Me.lab_t33index.Size = New System.Drawing.Size(23, 16)
        Me.lab_t33index.TabIndex = 56
        Me.lab_t33index.Text = "33"
        '
        'lab_t33unit
        '
        Me.lab_t33unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t33unit.Location = New System.Drawing.Point(580, 40)
        Me.lab_t33unit.Name = "lab_t33unit"
        Me.lab_t33unit.Size = New System.Drawing.Size(35, 16)
        Me.lab_t33unit.TabIndex = 55
        Me.lab_t33unit.Text = "33"
        '
        'lab_t33symbol
        '
        Me.lab_t33symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t33symbol.Location = New System.Drawing.Point(470, 40)
        Me.lab_t33symbol.Name = "lab_t33symbol"
        Me.lab_t33symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t33symbol.TabIndex = 54
        Me.lab_t33symbol.Text = "33"
        Me.lab_t33symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t33head
        '
        Me.lab_t33head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t33head.Location = New System.Drawing.Point(315, 40)
        Me.lab_t33head.Name = "lab_t33head"
        Me.lab_t33head.Size = New System.Drawing.Size(170, 16)
        Me.lab_t33head.TabIndex = 53
        Me.lab_t33head.Text = "lab_t33head"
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
        Me.txt_q.Location = New System.Drawing.Point(520, 10)
        Me.txt_q.MaxDef = 0.0R
        Me.txt_q.MaxDefInclude = False
        Me.txt_q.MinDef = 0.0R
        Me.txt_q.MinDefInclude = False
        Me.txt_q.MustInput = False
        Me.txt_q.Name = "txt_q"
        Me.txt_q.Size = New System.Drawing.Size(42, 20)
        Me.txt_q.TabIndex = 47
        Me.txt_q.Text = "txt_q"
        '
        'lab_t32index
        '
        Me.lab_t32index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t32index.Location = New System.Drawing.Point(495, 20)
        Me.lab_t32index.Name = "lab_t32index"
        Me.lab_t32index.Size = New System.Drawing.Size(23, 16)
        Me.lab_t32index.TabIndex = 51
        Me.lab_t32index.Text = "32"
        '
        'lab_t32unit
        '
        Me.lab_t32unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t32unit.Location = New System.Drawing.Point(580, 10)
        Me.lab_t32unit.Name = "lab_t32unit"
        Me.lab_t32unit.Size = New System.Drawing.Size(35, 16)
        Me.lab_t32unit.TabIndex = 50
        Me.lab_t32unit.Text = "32"
        '
        'lab_t32symbol
        '
        Me.lab_t32symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t32symbol.Location = New System.Drawing.Point(470, 10)
        Me.lab_t32symbol.Name = "lab_t32symbol"
        Me.lab_t32symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t32symbol.TabIndex = 49
        Me.lab_t32symbol.Text = "32"
        Me.lab_t32symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t32head
        '
        Me.lab_t32head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t32head.Location = New System.Drawing.Point(315, 10)
        Me.lab_t32head.Name = "lab_t32head"
        Me.lab_t32head.Size = New System.Drawing.Size(170, 16)
        Me.lab_t32head.TabIndex = 48
        Me.lab_t32head.Text = "lab_t32head"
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
        Me.txt_g.Location = New System.Drawing.Point(205, 6)
        Me.txt_g.MaxDef = 0.0R
        Me.txt_g.MaxDefInclude = False
        Me.txt_g.MinDef = 0.0R
        Me.txt_g.MinDefInclude = False
        Me.txt_g.MustInput = False
        Me.txt_g.Name = "txt_g"
        Me.txt_g.Size = New System.Drawing.Size(42, 20)
        Me.txt_g.TabIndex = 42
        Me.txt_g.Text = "txt_g"
        '
        'lab_t31index
        '
        Me.lab_t31index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t31index.Location = New System.Drawing.Point(180, 20)
        Me.lab_t31index.Name = "lab_t31index"
        Me.lab_t31index.Size = New System.Drawing.Size(23, 16)
        Me.lab_t31index.TabIndex = 46
        Me.lab_t31index.Text = "31"
        '
        'lab_t31unit
        '
        Me.lab_t31unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t31unit.Location = New System.Drawing.Point(265, 10)
        Me.lab_t31unit.Name = "lab_t31unit"
        Me.lab_t31unit.Size = New System.Drawing.Size(36, 16)
        Me.lab_t31unit.TabIndex = 45
        Me.lab_t31unit.Text = "31"
        '
        'lab_t31symbol
        '
        Me.lab_t31symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t31symbol.Location = New System.Drawing.Point(155, 10)
        Me.lab_t31symbol.Name = "lab_t31symbol"
        Me.lab_t31symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t31symbol.TabIndex = 44
        Me.lab_t31symbol.Text = "31"
        Me.lab_t31symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t31head
        '
        Me.lab_t31head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t31head.Location = New System.Drawing.Point(5, 10)
        Me.lab_t31head.Name = "lab_t31head"
        Me.lab_t31head.Size = New System.Drawing.Size(170, 16)
        Me.lab_t31head.TabIndex = 43
        Me.lab_t31head.Text = "lab_t31head"
        '
        'panel31B
        '
        Me.panel31B.Controls.Add(Me.txt_L_ef)
        Me.panel31B.Controls.Add(Me.lab_t37index)
        Me.panel31B.Controls.Add(Me.lab_t37unit)
        Me.panel31B.Controls.Add(Me.lab_t37symbol)
        Me.panel31B.Controls.Add(Me.lab_t37head)
        Me.panel31B.Controls.Add(Me.txt_nd)
        Me.panel31B.Controls.Add(Me.lab_t36index)
        Me.panel31B.Controls.Add(Me.lab_t36unit)
        Me.panel31B.Controls.Add(Me.lab_t36symbol)
        Me.panel31B.Controls.Add(Me.lab_t36head)
        Me.panel31B.Controls.Add(Me.txt_Md)
        Me.panel31B.Controls.Add(Me.lab_t35index)
        Me.panel31B.Controls.Add(Me.lab_t35unit)
        Me.panel31B.Controls.Add(Me.lab_t35symbol)
        Me.panel31B.Controls.Add(Me.lab_t35head)
        Me.panel31B.Controls.Add(Me.txt_Vd)
        Me.panel31B.Controls.Add(Me.lab_t34index)
        Me.panel31B.Controls.Add(Me.lab_t34unit)
        Me.panel31B.Controls.Add(Me.lab_t34symbol)
        Me.panel31B.Controls.Add(Me.lab_t34head)
        Me.panel31B.Location = New System.Drawing.Point(5, 20)
        Me.panel31B.Name = "panel31B"
        Me.panel31B.Size = New System.Drawing.Size(620, 65)
        Me.panel31B.TabIndex = 42
        '
        'txt_L_ef
        '
        Me.txt_L_ef.DefaultValue = Nothing
        Me.txt_L_ef.DiplayText = Nothing
        Me.txt_L_ef.ErrorNr = 0
        Me.txt_L_ef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_L_ef.Format = Nothing
        Me.txt_L_ef.GrpIndex = 0
        Me.txt_L_ef.InputTyp = 0
        Me.txt_L_ef.Linked = Nothing
        Me.txt_L_ef.Location = New System.Drawing.Point(525, 36)
        Me.txt_L_ef.MaxDef = 0.0R
        Me.txt_L_ef.MaxDefInclude = False
        Me.txt_L_ef.MinDef = 0.0R
        Me.txt_L_ef.MinDefInclude = False
        Me.txt_L_ef.MustInput = False
        Me.txt_L_ef.Name = "txt_L_ef"
        Me.txt_L_ef.Size = New System.Drawing.Size(42, 20)
        Me.txt_L_ef.TabIndex = 57
        Me.txt_L_ef.Text = "txt_L_ef"
        '
        'lab_t37index
        '
        Me.lab_t37index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t37index.Location = New System.Drawing.Point(500, 48)
        Me.lab_t37index.Name = "lab_t37index"
        Me.lab_t37index.Size = New System.Drawing.Size(23, 16)
        Me.lab_t37index.TabIndex = 61
        Me.lab_t37index.Text = "37"
        '
        'lab_t37unit
        '
        Me.lab_t37unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t37unit.Location = New System.Drawing.Point(585, 40)
        Me.lab_t37unit.Name = "lab_t37unit"
        Me.lab_t37unit.Size = New System.Drawing.Size(30, 16)
        Me.lab_t37unit.TabIndex = 60
        Me.lab_t37unit.Text = "37"
        '
        'lab_t37symbol
        '
        Me.lab_t37symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t37symbol.Location = New System.Drawing.Point(475, 40)
        Me.lab_t37symbol.Name = "lab_t37symbol"
        Me.lab_t37symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t37symbol.TabIndex = 59
        Me.lab_t37symbol.Text = "37"
        Me.lab_t37symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t37head
        '
        Me.lab_t37head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t37head.Location = New System.Drawing.Point(315, 40)
        Me.lab_t37head.Name = "lab_t37head"
        Me.lab_t37head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t37head.TabIndex = 58
        Me.lab_t37head.Text = "lab_t37head"
        '
        'txt_nd
        '
        Me.txt_nd.DefaultValue = Nothing
        Me.txt_nd.DiplayText = Nothing
        Me.txt_nd.ErrorNr = 0
        Me.txt_nd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_nd.Format = Nothing
        Me.txt_nd.GrpIndex = 0
        Me.txt_nd.InputTyp = 0
        Me.txt_nd.Linked = Nothing
        Me.txt_nd.Location = New System.Drawing.Point(525, 6)
        Me.txt_nd.MaxDef = 0.0R
        Me.txt_nd.MaxDefInclude = False
        Me.txt_nd.MinDef = 0.0R
        Me.txt_nd.MinDefInclude = False
        Me.txt_nd.MustInput = False
        Me.txt_nd.Name = "txt_nd"
        Me.txt_nd.Size = New System.Drawing.Size(42, 20)
        Me.txt_nd.TabIndex = 52
        Me.txt_nd.Text = "txt_nd"
        '
        'lab_t36index
        '
        Me.lab_t36index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t36index.Location = New System.Drawing.Point(500, 20)
        Me.lab_t36index.Name = "lab_t36index"
        Me.lab_t36index.Size = New System.Drawing.Size(23, 16)
        Me.lab_t36index.TabIndex = 56
        Me.lab_t36index.Text = "36"
        '
        'lab_t36unit
        '
        Me.lab_t36unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t36unit.Location = New System.Drawing.Point(585, 10)
        Me.lab_t36unit.Name = "lab_t36unit"
        Me.lab_t36unit.Size = New System.Drawing.Size(30, 16)
        Me.lab_t36unit.TabIndex = 55
        Me.lab_t36unit.Text = "36"
        '
        'lab_t36symbol
        '
        Me.lab_t36symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t36symbol.Location = New System.Drawing.Point(475, 10)
        Me.lab_t36symbol.Name = "lab_t36symbol"
        Me.lab_t36symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t36symbol.TabIndex = 54
        Me.lab_t36symbol.Text = "36"
        Me.lab_t36symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t36head
        '
        Me.lab_t36head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t36head.Location = New System.Drawing.Point(315, 10)
        Me.lab_t36head.Name = "lab_t36head"
        Me.lab_t36head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t36head.TabIndex = 53
        Me.lab_t36head.Text = "lab_t36head"
        '
        'txt_Md
        '
        Me.txt_Md.DefaultValue = Nothing
        Me.txt_Md.DiplayText = Nothing
        Me.txt_Md.ErrorNr = 0
        Me.txt_Md.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Md.Format = Nothing
        Me.txt_Md.GrpIndex = 0
        Me.txt_Md.InputTyp = 0
        Me.txt_Md.Linked = Nothing
        Me.txt_Md.Location = New System.Drawing.Point(210, 6)
        Me.txt_Md.MaxDef = 0.0R
        Me.txt_Md.MaxDefInclude = False
        Me.txt_Md.MinDef = 0.0R
        Me.txt_Md.MinDefInclude = False
        Me.txt_Md.MustInput = False
        Me.txt_Md.Name = "txt_Md"
        Me.txt_Md.Size = New System.Drawing.Size(42, 20)
        Me.txt_Md.TabIndex = 47
        Me.txt_Md.Text = "txt_Md"
        '
        'lab_t35index
        '
        Me.lab_t35index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t35index.Location = New System.Drawing.Point(185, 45)
        Me.lab_t35index.Name = "lab_t35index"
        Me.lab_t35index.Size = New System.Drawing.Size(23, 16)
        Me.lab_t35index.TabIndex = 51
        Me.lab_t35index.Text = "35"
        '
        'lab_t35unit
        '
        Me.lab_t35unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t35unit.Location = New System.Drawing.Point(270, 40)
        Me.lab_t35unit.Name = "lab_t35unit"
        Me.lab_t35unit.Size = New System.Drawing.Size(36, 16)
        Me.lab_t35unit.TabIndex = 50
        Me.lab_t35unit.Text = "35"
        '
        'lab_t35symbol
        '
        Me.lab_t35symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t35symbol.Location = New System.Drawing.Point(160, 40)
        Me.lab_t35symbol.Name = "lab_t35symbol"
        Me.lab_t35symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t35symbol.TabIndex = 49
        Me.lab_t35symbol.Text = "35"
        Me.lab_t35symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t35head
        '
        Me.lab_t35head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t35head.Location = New System.Drawing.Point(5, 40)
        Me.lab_t35head.Name = "lab_t35head"
        Me.lab_t35head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t35head.TabIndex = 48
        Me.lab_t35head.Text = "lab_t35head"
        '
        'txt_Vd
        '
        Me.txt_Vd.DefaultValue = Nothing
        Me.txt_Vd.DiplayText = Nothing
        Me.txt_Vd.ErrorNr = 0
        Me.txt_Vd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vd.Format = Nothing
        Me.txt_Vd.GrpIndex = 0
        Me.txt_Vd.InputTyp = 0
        Me.txt_Vd.Linked = Nothing
        Me.txt_Vd.Location = New System.Drawing.Point(210, 36)
        Me.txt_Vd.MaxDef = 0.0R
        Me.txt_Vd.MaxDefInclude = False
        Me.txt_Vd.MinDef = 0.0R
        Me.txt_Vd.MinDefInclude = False
        Me.txt_Vd.MustInput = False
        Me.txt_Vd.Name = "txt_Vd"
        Me.txt_Vd.Size = New System.Drawing.Size(42, 20)
        Me.txt_Vd.TabIndex = 42
        Me.txt_Vd.Text = "txt_Vd"
        '
        'lab_t34index
        '
        Me.lab_t34index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t34index.Location = New System.Drawing.Point(185, 20)
        Me.lab_t34index.Name = "lab_t34index"
        Me.lab_t34index.Size = New System.Drawing.Size(23, 16)
        Me.lab_t34index.TabIndex = 46
        Me.lab_t34index.Text = "34"
        '
        'lab_t34unit
        '
        Me.lab_t34unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t34unit.Location = New System.Drawing.Point(270, 10)
        Me.lab_t34unit.Name = "lab_t34unit"
        Me.lab_t34unit.Size = New System.Drawing.Size(36, 16)
        Me.lab_t34unit.TabIndex = 45
        Me.lab_t34unit.Text = "34"
        '
        'lab_t34symbol
        '
        Me.lab_t34symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t34symbol.Location = New System.Drawing.Point(160, 10)
        Me.lab_t34symbol.Name = "lab_t34symbol"
        Me.lab_t34symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t34symbol.TabIndex = 44
        Me.lab_t34symbol.Text = "34"
        Me.lab_t34symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t34head
        '
        Me.lab_t34head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t34head.Location = New System.Drawing.Point(5, 10)
        Me.lab_t34head.Name = "lab_t34head"
        Me.lab_t34head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t34head.TabIndex = 43
        Me.lab_t34head.Text = "lab_t34head"
        '
        'grp_NKL
        '
        Me.grp_NKL.Controls.Add(Me.txt_NKL)
        Me.grp_NKL.Controls.Add(Me.opt_NKL3)
        Me.grp_NKL.Controls.Add(Me.opt_NKL2)
        Me.grp_NKL.Controls.Add(Me.opt_NKL1)
        Me.grp_NKL.Location = New System.Drawing.Point(5, 115)
        Me.grp_NKL.Name = "grp_NKL"
        Me.grp_NKL.Size = New System.Drawing.Size(630, 55)
        Me.grp_NKL.TabIndex = 19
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
        Me.txt_NKL.Location = New System.Drawing.Point(585, 10)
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
        Me.opt_NKL3.Location = New System.Drawing.Point(415, 20)
        Me.opt_NKL3.Name = "opt_NKL3"
        Me.opt_NKL3.Size = New System.Drawing.Size(205, 25)
        Me.opt_NKL3.TabIndex = 2
        Me.opt_NKL3.Tag = "3"
        Me.opt_NKL3.Text = "opt_NKL3"
        '
        'opt_NKL2
        '
        Me.opt_NKL2.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt_NKL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_NKL2.Location = New System.Drawing.Point(210, 20)
        Me.opt_NKL2.Name = "opt_NKL2"
        Me.opt_NKL2.Size = New System.Drawing.Size(205, 25)
        Me.opt_NKL2.TabIndex = 1
        Me.opt_NKL2.Tag = "2"
        Me.opt_NKL2.Text = "opt_NKL2"
        '
        'opt_NKL1
        '
        Me.opt_NKL1.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt_NKL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt_NKL1.Location = New System.Drawing.Point(5, 20)
        Me.opt_NKL1.Name = "opt_NKL1"
        Me.opt_NKL1.Size = New System.Drawing.Size(205, 25)
        Me.opt_NKL1.TabIndex = 0
        Me.opt_NKL1.Tag = "1"
        Me.opt_NKL1.Text = "opt_NKL1"
        '
        'P02
        '
        Me.P02.Controls.Add(Me.grp22)
        Me.P02.Controls.Add(Me.grp21)
        Me.P02.Location = New System.Drawing.Point(10, 290)
        Me.P02.Name = "P02"
        Me.P02.Size = New System.Drawing.Size(640, 270)
        Me.P02.TabIndex = 4
        '
        'grp22
        '
        Me.grp22.Controls.Add(Me.txt_AlfaSr)
        Me.grp22.Controls.Add(Me.lab_t22index)
        Me.grp22.Controls.Add(Me.lab_t22unit)
        Me.grp22.Controls.Add(Me.lab_t22symbol)
        Me.grp22.Controls.Add(Me.lab_t22head)
        Me.grp22.Controls.Add(Me.txt_AlfaSrVar)
        Me.grp22.Controls.Add(Me.opt22C)
        Me.grp22.Controls.Add(Me.opt22B)
        Me.grp22.Controls.Add(Me.opt22A)
        Me.grp22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp22.Location = New System.Drawing.Point(5, 10)
        Me.grp22.Name = "grp22"
        Me.grp22.Size = New System.Drawing.Size(630, 80)
        Me.grp22.TabIndex = 24
        Me.grp22.TabStop = False
        Me.grp22.Text = "grp22"
        '
        'txt_AlfaSr
        '
        Me.txt_AlfaSr.DefaultValue = Nothing
        Me.txt_AlfaSr.DiplayText = Nothing
        Me.txt_AlfaSr.ErrorNr = 0
        Me.txt_AlfaSr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_AlfaSr.Format = Nothing
        Me.txt_AlfaSr.GrpIndex = 0
        Me.txt_AlfaSr.InputTyp = 0
        Me.txt_AlfaSr.Linked = Nothing
        Me.txt_AlfaSr.Location = New System.Drawing.Point(220, 51)
        Me.txt_AlfaSr.MaxDef = 0.0R
        Me.txt_AlfaSr.MaxDefInclude = False
        Me.txt_AlfaSr.MinDef = 0.0R
        Me.txt_AlfaSr.MinDefInclude = False
        Me.txt_AlfaSr.MustInput = False
        Me.txt_AlfaSr.Name = "txt_AlfaSr"
        Me.txt_AlfaSr.Size = New System.Drawing.Size(42, 20)
        Me.txt_AlfaSr.TabIndex = 59
        Me.txt_AlfaSr.Text = "txt_AlfaSr"
        '
        'lab_t22index
        '
        Me.lab_t22index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t22index.Location = New System.Drawing.Point(195, 60)
        Me.lab_t22index.Name = "lab_t22index"
        Me.lab_t22index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t22index.TabIndex = 63
        Me.lab_t22index.Text = "22"
        '
        'lab_t22unit
        '
        Me.lab_t22unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t22unit.Location = New System.Drawing.Point(280, 55)
        Me.lab_t22unit.Name = "lab_t22unit"
        Me.lab_t22unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t22unit.TabIndex = 62
        Me.lab_t22unit.Text = "22"
        '
        'lab_t22symbol
        '
        Me.lab_t22symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t22symbol.Location = New System.Drawing.Point(175, 55)
        Me.lab_t22symbol.Name = "lab_t22symbol"
        Me.lab_t22symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t22symbol.TabIndex = 61
        Me.lab_t22symbol.Text = "22"
        Me.lab_t22symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t22head
        '
        Me.lab_t22head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t22head.Location = New System.Drawing.Point(5, 55)
        Me.lab_t22head.Name = "lab_t22head"
        Me.lab_t22head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t22head.TabIndex = 60
        Me.lab_t22head.Text = "lab_t22head"
        '
        'txt_AlfaSrVar
        '
        Me.txt_AlfaSrVar.DefaultValue = Nothing
        Me.txt_AlfaSrVar.DiplayText = Nothing
        Me.txt_AlfaSrVar.ErrorNr = 0
        Me.txt_AlfaSrVar.Format = Nothing
        Me.txt_AlfaSrVar.GrpIndex = 0
        Me.txt_AlfaSrVar.InputTyp = 0
        Me.txt_AlfaSrVar.Linked = Nothing
        Me.txt_AlfaSrVar.Location = New System.Drawing.Point(590, 5)
        Me.txt_AlfaSrVar.MaxDef = 0.0R
        Me.txt_AlfaSrVar.MaxDefInclude = False
        Me.txt_AlfaSrVar.MinDef = 0.0R
        Me.txt_AlfaSrVar.MinDefInclude = False
        Me.txt_AlfaSrVar.MustInput = False
        Me.txt_AlfaSrVar.Name = "txt_AlfaSrVar"
        Me.txt_AlfaSrVar.Size = New System.Drawing.Size(40, 21)
        Me.txt_AlfaSrVar.TabIndex = 50
        Me.txt_AlfaSrVar.Tag = "RadioButton"
        Me.txt_AlfaSrVar.Text = "txt_AlfaSrVar"
        Me.txt_AlfaSrVar.Visible = False
        '
        'opt22C
        '
        Me.opt22C.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt22C.Location = New System.Drawing.Point(415, 50)
        Me.opt22C.Name = "opt22C"
        Me.opt22C.Size = New System.Drawing.Size(205, 25)
        Me.opt22C.TabIndex = 49
        Me.opt22C.Tag = "0"
        Me.opt22C.Text = "opt22C"
        Me.opt22C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt22B
        '
        Me.opt22B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt22B.Location = New System.Drawing.Point(315, 20)
        Me.opt22B.Name = "opt22B"
        Me.opt22B.Size = New System.Drawing.Size(310, 25)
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
        Me.opt22A.Size = New System.Drawing.Size(310, 25)
        Me.opt22A.TabIndex = 47
        Me.opt22A.Tag = "45"
        Me.opt22A.Text = "opt22A"
        Me.opt22A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp21
        '
        Me.grp21.Controls.Add(Me.txt_sSrVar)
        Me.grp21.Controls.Add(Me.opt21C)
        Me.grp21.Controls.Add(Me.opt21B)
        Me.grp21.Controls.Add(Me.opt21A)
        Me.grp21.Controls.Add(Me.txt_sSr)
        Me.grp21.Controls.Add(Me.lab_t21index)
        Me.grp21.Controls.Add(Me.lab_t21unit)
        Me.grp21.Controls.Add(Me.lab_t21symbol)
        Me.grp21.Controls.Add(Me.lab_t21head)
        Me.grp21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp21.Location = New System.Drawing.Point(5, 90)
        Me.grp21.Name = "grp21"
        Me.grp21.Size = New System.Drawing.Size(630, 80)
        Me.grp21.TabIndex = 23
        Me.grp21.TabStop = False
        Me.grp21.Text = "grp21"
        '
        'txt_sSrVar
        '
        Me.txt_sSrVar.DefaultValue = Nothing
        Me.txt_sSrVar.DiplayText = Nothing
        Me.txt_sSrVar.ErrorNr = 0
        Me.txt_sSrVar.Format = Nothing
        Me.txt_sSrVar.GrpIndex = 0
        Me.txt_sSrVar.InputTyp = 0
        Me.txt_sSrVar.Linked = Nothing
        Me.txt_sSrVar.Location = New System.Drawing.Point(590, 5)
        Me.txt_sSrVar.MaxDef = 0.0R
        Me.txt_sSrVar.MaxDefInclude = False
        Me.txt_sSrVar.MinDef = 0.0R
        Me.txt_sSrVar.MinDefInclude = False
        Me.txt_sSrVar.MustInput = False
        Me.txt_sSrVar.Name = "txt_sSrVar"
        Me.txt_sSrVar.Size = New System.Drawing.Size(40, 21)
        Me.txt_sSrVar.TabIndex = 50
        Me.txt_sSrVar.Tag = "RadioButton"
        Me.txt_sSrVar.Text = "txt_sSrVar"
        Me.txt_sSrVar.Visible = False
        '
        'opt21C
        '
        Me.opt21C.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt21C.Location = New System.Drawing.Point(415, 20)
        Me.opt21C.Name = "opt21C"
        Me.opt21C.Size = New System.Drawing.Size(205, 25)
        Me.opt21C.TabIndex = 49
        Me.opt21C.Tag = "2"
        Me.opt21C.Text = "opt21C"
        Me.opt21C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt21B
        '
        Me.opt21B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt21B.Location = New System.Drawing.Point(210, 20)
        Me.opt21B.Name = "opt21B"
        Me.opt21B.Size = New System.Drawing.Size(205, 25)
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
        Me.opt21A.Size = New System.Drawing.Size(205, 25)
        Me.opt21A.TabIndex = 47
        Me.opt21A.Tag = "0"
        Me.opt21A.Text = "opt21A"
        Me.opt21A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_sSr
        '
        Me.txt_sSr.DefaultValue = Nothing
        Me.txt_sSr.DiplayText = Nothing
        Me.txt_sSr.ErrorNr = 0
        Me.txt_sSr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sSr.Format = Nothing
        Me.txt_sSr.GrpIndex = 0
        Me.txt_sSr.InputTyp = 0
        Me.txt_sSr.Linked = Nothing
        Me.txt_sSr.Location = New System.Drawing.Point(220, 51)
        Me.txt_sSr.MaxDef = 0.0R
        Me.txt_sSr.MaxDefInclude = False
        Me.txt_sSr.MinDef = 0.0R
        Me.txt_sSr.MinDefInclude = False
        Me.txt_sSr.MustInput = False
        Me.txt_sSr.Name = "txt_sSr"
        Me.txt_sSr.Size = New System.Drawing.Size(42, 20)
        Me.txt_sSr.TabIndex = 0
        Me.txt_sSr.Text = "txt_sSr"
        '
        'lab_t21index
        '
        Me.lab_t21index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t21index.Location = New System.Drawing.Point(195, 60)
        Me.lab_t21index.Name = "lab_t21index"
        Me.lab_t21index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t21index.TabIndex = 33
        Me.lab_t21index.Text = "21"
        '
        'lab_t21unit
        '
        Me.lab_t21unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t21unit.Location = New System.Drawing.Point(280, 55)
        Me.lab_t21unit.Name = "lab_t21unit"
        Me.lab_t21unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t21unit.TabIndex = 32
        Me.lab_t21unit.Text = "21"
        '
        'lab_t21symbol
        '
        Me.lab_t21symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t21symbol.Location = New System.Drawing.Point(175, 55)
        Me.lab_t21symbol.Name = "lab_t21symbol"
        Me.lab_t21symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t21symbol.TabIndex = 31
        Me.lab_t21symbol.Text = "21"
        Me.lab_t21symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t21head
        '
        Me.lab_t21head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t21head.Location = New System.Drawing.Point(5, 55)
        Me.lab_t21head.Name = "lab_t21head"
        Me.lab_t21head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t21head.TabIndex = 30
        Me.lab_t21head.Text = "lab_t21head"
        '
        'P01
        '
        Me.P01.Controls.Add(Me.grp13)
        Me.P01.Controls.Add(Me.grp12)
        Me.P01.Controls.Add(Me.grp11)
        Me.P01.Location = New System.Drawing.Point(10, 10)
        Me.P01.Name = "P01"
        Me.P01.Size = New System.Drawing.Size(640, 270)
        Me.P01.TabIndex = 3
        '
        'grp13
        '
        Me.grp13.Controls.Add(Me.txt_hBeton)
        Me.grp13.Controls.Add(Me.lab_t15index)
        Me.grp13.Controls.Add(Me.lab_t15unit)
        Me.grp13.Controls.Add(Me.lab_t15symbol)
        Me.grp13.Controls.Add(Me.lab_t15head)
        Me.grp13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp13.Location = New System.Drawing.Point(325, 170)
        Me.grp13.Name = "grp13"
        Me.grp13.Size = New System.Drawing.Size(310, 95)
        Me.grp13.TabIndex = 27
        Me.grp13.TabStop = False
        Me.grp13.Text = "grp13"
        '
        'txt_hBeton
        '
        Me.txt_hBeton.DefaultValue = Nothing
        Me.txt_hBeton.DiplayText = Nothing
        Me.txt_hBeton.ErrorNr = 0
        Me.txt_hBeton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_hBeton.Format = Nothing
        Me.txt_hBeton.GrpIndex = 0
        Me.txt_hBeton.InputTyp = 0
        Me.txt_hBeton.Linked = Nothing
        Me.txt_hBeton.Location = New System.Drawing.Point(217, 25)
        Me.txt_hBeton.MaxDef = 0.0R
        Me.txt_hBeton.MaxDefInclude = False
        Me.txt_hBeton.MinDef = 0.0R
        Me.txt_hBeton.MinDefInclude = False
        Me.txt_hBeton.MustInput = False
        Me.txt_hBeton.Name = "txt_hBeton"
        Me.txt_hBeton.Size = New System.Drawing.Size(42, 20)
        Me.txt_hBeton.TabIndex = 39
        Me.txt_hBeton.Text = "txt_hBeton"
        '
        'lab_t15index
        '
        Me.lab_t15index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t15index.Location = New System.Drawing.Point(193, 35)
        Me.lab_t15index.Name = "lab_t15index"
        Me.lab_t15index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t15index.TabIndex = 43
        Me.lab_t15index.Text = "15"
        '
        'lab_t15unit
        '
        Me.lab_t15unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t15unit.Location = New System.Drawing.Point(277, 25)
        Me.lab_t15unit.Name = "lab_t15unit"
        Me.lab_t15unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t15unit.TabIndex = 42
        Me.lab_t15unit.Text = "15"
        '
        'lab_t15symbol
        '
        Me.lab_t15symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t15symbol.Location = New System.Drawing.Point(173, 25)
        Me.lab_t15symbol.Name = "lab_t15symbol"
        Me.lab_t15symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t15symbol.TabIndex = 41
        Me.lab_t15symbol.Text = "15"
        Me.lab_t15symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t15head
        '
        Me.lab_t15head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t15head.Location = New System.Drawing.Point(9, 25)
        Me.lab_t15head.Name = "lab_t15head"
        Me.lab_t15head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t15head.TabIndex = 40
        Me.lab_t15head.Text = "lab_t15head"
        '
        'grp12
        '
        Me.grp12.Controls.Add(Me.txt_hT2)
        Me.grp12.Controls.Add(Me.lab_t14index)
        Me.grp12.Controls.Add(Me.lab_t14unit)
        Me.grp12.Controls.Add(Me.lab_t14symbol)
        Me.grp12.Controls.Add(Me.lab_t14head)
        Me.grp12.Controls.Add(Me.txt_FKLBauteil2)
        Me.grp12.Controls.Add(Me.txt_MatBauteil2)
        Me.grp12.Controls.Add(Me.lab_FKLBauteil2)
        Me.grp12.Controls.Add(Me.dd_FKLBauteil2)
        Me.grp12.Controls.Add(Me.lab_MatBauteil2)
        Me.grp12.Controls.Add(Me.dd_MatBauteil2)
        Me.grp12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp12.Location = New System.Drawing.Point(325, 5)
        Me.grp12.Name = "grp12"
        Me.grp12.Size = New System.Drawing.Size(310, 160)
        Me.grp12.TabIndex = 26
        Me.grp12.TabStop = False
        Me.grp12.Text = "grp12"
        '
        'txt_hT2
        '
        Me.txt_hT2.DefaultValue = Nothing
        Me.txt_hT2.DiplayText = Nothing
        Me.txt_hT2.ErrorNr = 0
        Me.txt_hT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_hT2.Format = Nothing
        Me.txt_hT2.GrpIndex = 0
        Me.txt_hT2.InputTyp = 0
        Me.txt_hT2.Linked = Nothing
        Me.txt_hT2.Location = New System.Drawing.Point(216, 128)
        Me.txt_hT2.MaxDef = 0.0R
        Me.txt_hT2.MaxDefInclude = False
        Me.txt_hT2.MinDef = 0.0R
        Me.txt_hT2.MinDefInclude = False
        Me.txt_hT2.MustInput = False
        Me.txt_hT2.Name = "txt_hT2"
        Me.txt_hT2.Size = New System.Drawing.Size(42, 20)
        Me.txt_hT2.TabIndex = 3
        Me.txt_hT2.Text = "txt_hT2"
        '
        'lab_t14index
        '
        Me.lab_t14index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t14index.Location = New System.Drawing.Point(192, 140)
        Me.lab_t14index.Name = "lab_t14index"
        Me.lab_t14index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t14index.TabIndex = 38
        Me.lab_t14index.Text = "14"
        '
        'lab_t14unit
        '
        Me.lab_t14unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t14unit.Location = New System.Drawing.Point(276, 132)
        Me.lab_t14unit.Name = "lab_t14unit"
        Me.lab_t14unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t14unit.TabIndex = 37
        Me.lab_t14unit.Text = "14"
        '
        'lab_t14symbol
        '
        Me.lab_t14symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t14symbol.Location = New System.Drawing.Point(172, 132)
        Me.lab_t14symbol.Name = "lab_t14symbol"
        Me.lab_t14symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t14symbol.TabIndex = 36
        Me.lab_t14symbol.Text = "14"
        Me.lab_t14symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t14head
        '
        Me.lab_t14head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t14head.Location = New System.Drawing.Point(8, 132)
        Me.lab_t14head.Name = "lab_t14head"
        Me.lab_t14head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t14head.TabIndex = 35
        Me.lab_t14head.Text = "lab_t14head"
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
        Me.txt_FKLBauteil2.Location = New System.Drawing.Point(268, 76)
        Me.txt_FKLBauteil2.MaxDef = 0.0R
        Me.txt_FKLBauteil2.MaxDefInclude = False
        Me.txt_FKLBauteil2.MinDef = 0.0R
        Me.txt_FKLBauteil2.MinDefInclude = False
        Me.txt_FKLBauteil2.MustInput = False
        Me.txt_FKLBauteil2.Name = "txt_FKLBauteil2"
        Me.txt_FKLBauteil2.Size = New System.Drawing.Size(40, 21)
        Me.txt_FKLBauteil2.TabIndex = 27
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
        Me.txt_MatBauteil2.Location = New System.Drawing.Point(268, 24)
        Me.txt_MatBauteil2.MaxDef = 0.0R
        Me.txt_MatBauteil2.MaxDefInclude = False
        Me.txt_MatBauteil2.MinDef = 0.0R
        Me.txt_MatBauteil2.MinDefInclude = False
        Me.txt_MatBauteil2.MustInput = False
        Me.txt_MatBauteil2.Name = "txt_MatBauteil2"
        Me.txt_MatBauteil2.Size = New System.Drawing.Size(40, 21)
        Me.txt_MatBauteil2.TabIndex = 26
        Me.txt_MatBauteil2.Tag = "dd_MatBauteil2"
        Me.txt_MatBauteil2.Text = "txt_MatBauteil2"
        Me.txt_MatBauteil2.Visible = False
        '
        'lab_FKLBauteil2
        '
        Me.lab_FKLBauteil2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_FKLBauteil2.Location = New System.Drawing.Point(8, 80)
        Me.lab_FKLBauteil2.Name = "lab_FKLBauteil2"
        Me.lab_FKLBauteil2.Size = New System.Drawing.Size(272, 16)
        Me.lab_FKLBauteil2.TabIndex = 3
        Me.lab_FKLBauteil2.Text = "lab_FKLBauteil2"
        '
        'dd_FKLBauteil2
        '
        Me.dd_FKLBauteil2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dd_FKLBauteil2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dd_FKLBauteil2.Location = New System.Drawing.Point(8, 100)
        Me.dd_FKLBauteil2.Name = "dd_FKLBauteil2"
        Me.dd_FKLBauteil2.Size = New System.Drawing.Size(276, 21)
        Me.dd_FKLBauteil2.TabIndex = 1
        '
        'lab_MatBauteil2
        '
        Me.lab_MatBauteil2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_MatBauteil2.Location = New System.Drawing.Point(8, 28)
        Me.lab_MatBauteil2.Name = "lab_MatBauteil2"
        Me.lab_MatBauteil2.Size = New System.Drawing.Size(272, 16)
        Me.lab_MatBauteil2.TabIndex = 1
        Me.lab_MatBauteil2.Text = "lab_MatBauteil2"
        '
        'dd_MatBauteil2
        '
        Me.dd_MatBauteil2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dd_MatBauteil2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dd_MatBauteil2.Location = New System.Drawing.Point(8, 48)
        Me.dd_MatBauteil2.Name = "dd_MatBauteil2"
        Me.dd_MatBauteil2.Size = New System.Drawing.Size(276, 21)
        Me.dd_MatBauteil2.TabIndex = 0
        '
        'grp11
        '
        Me.grp11.Controls.Add(Me.txt_bT2)
        Me.grp11.Controls.Add(Me.lab_t13index)
        Me.grp11.Controls.Add(Me.lab_t13unit)
        Me.grp11.Controls.Add(Me.lab_t13symbol)
        Me.grp11.Controls.Add(Me.lab_t13head)
        Me.grp11.Controls.Add(Me.txt_hT1)
        Me.grp11.Controls.Add(Me.lab_t12index)
        Me.grp11.Controls.Add(Me.lab_t12unit)
        Me.grp11.Controls.Add(Me.lab_t12symbol)
        Me.grp11.Controls.Add(Me.lab_t12head)
        Me.grp11.Controls.Add(Me.txt_bT1)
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
        'txt_bT2
        '
        Me.txt_bT2.DefaultValue = Nothing
        Me.txt_bT2.DiplayText = Nothing
        Me.txt_bT2.ErrorNr = 0
        Me.txt_bT2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_bT2.Format = Nothing
        Me.txt_bT2.GrpIndex = 0
        Me.txt_bT2.InputTyp = 0
        Me.txt_bT2.Linked = Nothing
        Me.txt_bT2.Location = New System.Drawing.Point(218, 192)
        Me.txt_bT2.MaxDef = 0.0R
        Me.txt_bT2.MaxDefInclude = False
        Me.txt_bT2.MinDef = 0.0R
        Me.txt_bT2.MinDefInclude = False
        Me.txt_bT2.MustInput = False
        Me.txt_bT2.Name = "txt_bT2"
        Me.txt_bT2.Size = New System.Drawing.Size(42, 20)
        Me.txt_bT2.TabIndex = 39
        Me.txt_bT2.Text = "txt_bT2"
        '
        'lab_t13index
        '
        Me.lab_t13index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t13index.Location = New System.Drawing.Point(193, 204)
        Me.lab_t13index.Name = "lab_t13index"
        Me.lab_t13index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t13index.TabIndex = 43
        Me.lab_t13index.Text = "13"
        '
        'lab_t13unit
        '
        Me.lab_t13unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t13unit.Location = New System.Drawing.Point(278, 196)
        Me.lab_t13unit.Name = "lab_t13unit"
        Me.lab_t13unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t13unit.TabIndex = 42
        Me.lab_t13unit.Text = "13"
        '
        'lab_t13symbol
        '
        Me.lab_t13symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t13symbol.Location = New System.Drawing.Point(173, 196)
        Me.lab_t13symbol.Name = "lab_t13symbol"
        Me.lab_t13symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t13symbol.TabIndex = 41
        Me.lab_t13symbol.Text = "13"
        Me.lab_t13symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t13head
        '
        Me.lab_t13head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t13head.Location = New System.Drawing.Point(8, 196)
        Me.lab_t13head.Name = "lab_t13head"
        Me.lab_t13head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t13head.TabIndex = 40
        Me.lab_t13head.Text = "lab_t13head"
        '
        'txt_hT1
        '
        Me.txt_hT1.DefaultValue = Nothing
        Me.txt_hT1.DiplayText = Nothing
        Me.txt_hT1.ErrorNr = 0
        Me.txt_hT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_hT1.Format = Nothing
        Me.txt_hT1.GrpIndex = 0
        Me.txt_hT1.InputTyp = 0
        Me.txt_hT1.Linked = Nothing
        Me.txt_hT1.Location = New System.Drawing.Point(217, 160)
        Me.txt_hT1.MaxDef = 0.0R
        Me.txt_hT1.MaxDefInclude = False
        Me.txt_hT1.MinDef = 0.0R
        Me.txt_hT1.MinDefInclude = False
        Me.txt_hT1.MustInput = False
        Me.txt_hT1.Name = "txt_hT1"
        Me.txt_hT1.Size = New System.Drawing.Size(42, 20)
        Me.txt_hT1.TabIndex = 3
        Me.txt_hT1.Text = "txt_hT1"
        '
        'lab_t12index
        '
        Me.lab_t12index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t12index.Location = New System.Drawing.Point(192, 172)
        Me.lab_t12index.Name = "lab_t12index"
        Me.lab_t12index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t12index.TabIndex = 38
        Me.lab_t12index.Text = "12"
        '
        'lab_t12unit
        '
        Me.lab_t12unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t12unit.Location = New System.Drawing.Point(277, 164)
        Me.lab_t12unit.Name = "lab_t12unit"
        Me.lab_t12unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t12unit.TabIndex = 37
        Me.lab_t12unit.Text = "12"
        '
        'lab_t12symbol
        '
        Me.lab_t12symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t12symbol.Location = New System.Drawing.Point(172, 164)
        Me.lab_t12symbol.Name = "lab_t12symbol"
        Me.lab_t12symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t12symbol.TabIndex = 36
        Me.lab_t12symbol.Text = "12"
        Me.lab_t12symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t12head
        '
        Me.lab_t12head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t12head.Location = New System.Drawing.Point(7, 164)
        Me.lab_t12head.Name = "lab_t12head"
        Me.lab_t12head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t12head.TabIndex = 35
        Me.lab_t12head.Text = "lab_t12head"
        '
        'txt_bT1
        '
        Me.txt_bT1.DefaultValue = Nothing
        Me.txt_bT1.DiplayText = Nothing
        Me.txt_bT1.ErrorNr = 0
        Me.txt_bT1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_bT1.Format = Nothing
        Me.txt_bT1.GrpIndex = 0
        Me.txt_bT1.InputTyp = 0
        Me.txt_bT1.Linked = Nothing
        Me.txt_bT1.Location = New System.Drawing.Point(217, 128)
        Me.txt_bT1.MaxDef = 0.0R
        Me.txt_bT1.MaxDefInclude = False
        Me.txt_bT1.MinDef = 0.0R
        Me.txt_bT1.MinDefInclude = False
        Me.txt_bT1.MustInput = False
        Me.txt_bT1.Name = "txt_bT1"
        Me.txt_bT1.Size = New System.Drawing.Size(42, 20)
        Me.txt_bT1.TabIndex = 2
        Me.txt_bT1.Text = "txt_bT1"
        '
        'lab_t11index
        '
        Me.lab_t11index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t11index.Location = New System.Drawing.Point(192, 140)
        Me.lab_t11index.Name = "lab_t11index"
        Me.lab_t11index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t11index.TabIndex = 33
        Me.lab_t11index.Text = "11"
        '
        'lab_t11unit
        '
        Me.lab_t11unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t11unit.Location = New System.Drawing.Point(277, 132)
        Me.lab_t11unit.Name = "lab_t11unit"
        Me.lab_t11unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t11unit.TabIndex = 32
        Me.lab_t11unit.Text = "11"
        '
        'lab_t11symbol
        '
        Me.lab_t11symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t11symbol.Location = New System.Drawing.Point(172, 132)
        Me.lab_t11symbol.Name = "lab_t11symbol"
        Me.lab_t11symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t11symbol.TabIndex = 31
        Me.lab_t11symbol.Text = "11"
        Me.lab_t11symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t11head
        '
        Me.lab_t11head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t11head.Location = New System.Drawing.Point(7, 132)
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
        Me.txt_FKLBauteil1.Location = New System.Drawing.Point(268, 76)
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
        Me.lab_FKLBauteil1.Location = New System.Drawing.Point(8, 80)
        Me.lab_FKLBauteil1.Name = "lab_FKLBauteil1"
        Me.lab_FKLBauteil1.Size = New System.Drawing.Size(272, 16)
        Me.lab_FKLBauteil1.TabIndex = 3
        Me.lab_FKLBauteil1.Text = "Festigkeitsklasse :"
        '
        'dd_FKLBauteil1
        '
        Me.dd_FKLBauteil1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dd_FKLBauteil1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dd_FKLBauteil1.Location = New System.Drawing.Point(8, 100)
        Me.dd_FKLBauteil1.Name = "dd_FKLBauteil1"
        Me.dd_FKLBauteil1.Size = New System.Drawing.Size(276, 21)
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
        Me.dd_MatBauteil1.Location = New System.Drawing.Point(8, 48)
        Me.dd_MatBauteil1.Name = "dd_MatBauteil1"
        Me.dd_MatBauteil1.Size = New System.Drawing.Size(276, 21)
        Me.dd_MatBauteil1.TabIndex = 0
        '
        'PicSystemImage
        '
        Me.PicSystemImage.BackColor = System.Drawing.SystemColors.Control
        Me.PicSystemImage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicSystemImage.Location = New System.Drawing.Point(1475, 10)
        Me.PicSystemImage.Name = "PicSystemImage"
        Me.PicSystemImage.Size = New System.Drawing.Size(765, 304)
        Me.PicSystemImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSystemImage.TabIndex = 31
        Me.PicSystemImage.TabStop = False
        '
        'picbox_Skizze
        '
        Me.picbox_Skizze.Image = CType(resources.GetObject("picbox_Skizze.Image"), System.Drawing.Image)
        Me.picbox_Skizze.Location = New System.Drawing.Point(1525, 365)
        Me.picbox_Skizze.Name = "picbox_Skizze"
        Me.picbox_Skizze.Size = New System.Drawing.Size(790, 325)
        Me.picbox_Skizze.TabIndex = 32
        Me.picbox_Skizze.TabStop = False
        '
        'frm_Modul15
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(2430, 960)
        Me.ControlBox = False
        Me.Controls.Add(Me.picbox_Skizze)
        Me.Controls.Add(Me.PicSystemImage)
        Me.Controls.Add(Me.MainPanelM15)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Modul15"
        Me.Text = "frm_Modul15"
        Me.MainPanelM15.ResumeLayout(False)
        Me.P05.ResumeLayout(False)
        Me.P04.ResumeLayout(False)
        Me.P03.ResumeLayout(False)
        Me.grp_LED.ResumeLayout(False)
        Me.grp31.ResumeLayout(False)
        Me.panel31A.ResumeLayout(False)
        Me.panel31B.ResumeLayout(False)
        Me.grp_NKL.ResumeLayout(False)
        Me.P02.ResumeLayout(False)
        Me.grp22.ResumeLayout(False)
        Me.grp21.ResumeLayout(False)
        Me.P01.ResumeLayout(False)
        Me.grp13.ResumeLayout(False)
        Me.grp12.ResumeLayout(False)
        Me.grp11.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
