<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm_Modul12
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

    Friend WithEvents PicSystemImage As System.Windows.Forms.PictureBox
    Friend WithEvents MainPanelM12 As System.Windows.Forms.Panel

    Friend WithEvents P01 As System.Windows.Forms.Panel
    Friend WithEvents grp11 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_hT As MyControls.MyTextBox
    Friend WithEvents lab_t12index As System.Windows.Forms.Label
    Friend WithEvents lab_t12unit As System.Windows.Forms.Label
    Friend WithEvents lab_t12symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t12head As System.Windows.Forms.Label
    Friend WithEvents txt_bT As MyControls.MyTextBox
    Friend WithEvents lab_t11index As System.Windows.Forms.Label
    Friend WithEvents lab_t11unit As System.Windows.Forms.Label
    Friend WithEvents lab_t11symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t11head As System.Windows.Forms.Label
    Friend WithEvents txt_FKLBauteil1 As MyControls.MyTextBox
    Friend WithEvents txt_MatBauteil1 As MyControls.MyTextBox
    Friend WithEvents lab_FKLBauteil1 As System.Windows.Forms.Label
    Friend WithEvents dd_FKLBauteil1 As System.Windows.Forms.ComboBox
    Friend WithEvents lab_MatBauteil1 As System.Windows.Forms.Label
    Friend WithEvents dd_MatBauteil1 As System.Windows.Forms.ComboBox
    Friend WithEvents P02 As System.Windows.Forms.Panel
    Friend WithEvents grp22 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_l1 As MyControls.MyTextBox
    Friend WithEvents lab_t24index As System.Windows.Forms.Label
    Friend WithEvents lab_t24unit As System.Windows.Forms.Label
    Friend WithEvents lab_t24symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t24head As System.Windows.Forms.Label
    Friend WithEvents grp21 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_dl_Lager As MyControls.MyTextBox
    Friend WithEvents lab_t23index As System.Windows.Forms.Label
    Friend WithEvents lab_t23unit As System.Windows.Forms.Label
    Friend WithEvents lab_t23symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t23head As System.Windows.Forms.Label
    Friend WithEvents opt21B As System.Windows.Forms.RadioButton
    Friend WithEvents opt21A As System.Windows.Forms.RadioButton
    Friend WithEvents txt_LagerTyp As MyControls.MyTextBox
    Friend WithEvents txt_lLager As MyControls.MyTextBox
    Friend WithEvents lab_t22index As System.Windows.Forms.Label
    Friend WithEvents lab_t22unit As System.Windows.Forms.Label
    Friend WithEvents lab_t22symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t22head As System.Windows.Forms.Label
    Friend WithEvents txt_bLager As MyControls.MyTextBox
    Friend WithEvents lab_t21index As System.Windows.Forms.Label
    Friend WithEvents lab_t21unit As System.Windows.Forms.Label
    Friend WithEvents lab_t21symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t21head As System.Windows.Forms.Label
    Friend WithEvents P03 As System.Windows.Forms.Panel
    Friend WithEvents grp_Belastung As System.Windows.Forms.GroupBox
    Friend WithEvents txt_V_d As MyControls.MyTextBox
    Friend WithEvents lab_t31index As System.Windows.Forms.Label
    Friend WithEvents lab_t31unit As System.Windows.Forms.Label
    Friend WithEvents lab_t31symbol As System.Windows.Forms.Label
    Friend WithEvents lab_t31head As System.Windows.Forms.Label
    Friend WithEvents grp_LED As System.Windows.Forms.GroupBox
    Friend WithEvents txt_LED As MyControls.MyTextBox
    Friend WithEvents opt_LED5 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_LED4 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_LED3 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_LED2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_LED1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_NKL As System.Windows.Forms.GroupBox
    Friend WithEvents txt_NKL As MyControls.MyTextBox
    Friend WithEvents opt_NKL3 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_NKL2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt_NKL1 As System.Windows.Forms.RadioButton
    Friend WithEvents P04 As System.Windows.Forms.Panel
    Friend WithEvents txt_lSr As MyControls.MyTextBox
    Friend WithEvents txt_dSr As MyControls.MyTextBox
    Friend WithEvents txt_Kopfform As MyControls.MyTextBox
    Friend WithEvents txt_SrTyp As MyControls.MyTextBox
    Friend WithEvents lab_t44head As System.Windows.Forms.Label
    Friend WithEvents lab_t43head As System.Windows.Forms.Label
    Friend WithEvents lab_t42head As System.Windows.Forms.Label
    Friend WithEvents lab_t41head As System.Windows.Forms.Label
    Friend WithEvents Tree_VM As System.Windows.Forms.TreeView
    Friend WithEvents P05 As System.Windows.Forms.Panel
    Friend WithEvents PicErgebnis As System.Windows.Forms.PictureBox

    Friend WithEvents btn_P06 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P05 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P04 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P02 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P03 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_P01 As System.Windows.Forms.RadioButton

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.PicSystemImage = New System.Windows.Forms.PictureBox
        Me.MainPanelM12 = New System.Windows.Forms.Panel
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
        Me.grp_NKL = New System.Windows.Forms.GroupBox
        Me.txt_NKL = New MyControls.MyTextBox
        Me.opt_NKL3 = New System.Windows.Forms.RadioButton
        Me.opt_NKL2 = New System.Windows.Forms.RadioButton
        Me.opt_NKL1 = New System.Windows.Forms.RadioButton
        Me.grp_Belastung = New System.Windows.Forms.GroupBox
        Me.txt_V_d = New MyControls.MyTextBox
        Me.lab_t31index = New System.Windows.Forms.Label
        Me.lab_t31unit = New System.Windows.Forms.Label
        Me.lab_t31symbol = New System.Windows.Forms.Label
        Me.lab_t31head = New System.Windows.Forms.Label
        Me.P02 = New System.Windows.Forms.Panel
        Me.grp22 = New System.Windows.Forms.GroupBox
        Me.txt_l1 = New MyControls.MyTextBox
        Me.lab_t24index = New System.Windows.Forms.Label
        Me.lab_t24unit = New System.Windows.Forms.Label
        Me.lab_t24symbol = New System.Windows.Forms.Label
        Me.lab_t24head = New System.Windows.Forms.Label
        Me.grp21 = New System.Windows.Forms.GroupBox
        Me.txt_dl_Lager = New MyControls.MyTextBox
        Me.lab_t23index = New System.Windows.Forms.Label
        Me.lab_t23unit = New System.Windows.Forms.Label
        Me.lab_t23symbol = New System.Windows.Forms.Label
        Me.lab_t23head = New System.Windows.Forms.Label
        Me.opt21B = New System.Windows.Forms.RadioButton
        Me.opt21A = New System.Windows.Forms.RadioButton
        Me.txt_LagerTyp = New MyControls.MyTextBox
        Me.txt_lLager = New MyControls.MyTextBox
        Me.lab_t22index = New System.Windows.Forms.Label
        Me.lab_t22unit = New System.Windows.Forms.Label
        Me.lab_t22symbol = New System.Windows.Forms.Label
        Me.lab_t22head = New System.Windows.Forms.Label
        Me.txt_bLager = New MyControls.MyTextBox
        Me.lab_t21index = New System.Windows.Forms.Label
        Me.lab_t21unit = New System.Windows.Forms.Label
        Me.lab_t21symbol = New System.Windows.Forms.Label
        Me.lab_t21head = New System.Windows.Forms.Label
        Me.P01 = New System.Windows.Forms.Panel
        Me.grp11 = New System.Windows.Forms.GroupBox
        Me.txt_hT = New MyControls.MyTextBox
        Me.lab_t12index = New System.Windows.Forms.Label
        Me.lab_t12unit = New System.Windows.Forms.Label
        Me.lab_t12symbol = New System.Windows.Forms.Label
        Me.lab_t12head = New System.Windows.Forms.Label
        Me.txt_bT = New MyControls.MyTextBox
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
        Me.MainPanelM12.SuspendLayout()
        Me.P05.SuspendLayout()
        Me.P04.SuspendLayout()
        Me.P03.SuspendLayout()
        Me.grp_LED.SuspendLayout()
        Me.grp_NKL.SuspendLayout()
        Me.grp_Belastung.SuspendLayout()
        Me.P02.SuspendLayout()
        Me.grp22.SuspendLayout()
        Me.grp21.SuspendLayout()
        Me.P01.SuspendLayout()
        Me.grp11.SuspendLayout()
        Me.SuspendLayout()
        '
        'PicSystemImage
        '
        Me.PicSystemImage.BackColor = System.Drawing.SystemColors.Control
        Me.PicSystemImage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicSystemImage.Location = New System.Drawing.Point(950, 16)
        Me.PicSystemImage.Name = "PicSystemImage"
        Me.PicSystemImage.Size = New System.Drawing.Size(655, 304)
        Me.PicSystemImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSystemImage.TabIndex = 30
        Me.PicSystemImage.TabStop = False
        '
        'MainPanelM12
        '
        Me.MainPanelM12.Controls.Add(Me.btn_P06)
        Me.MainPanelM12.Controls.Add(Me.btn_P05)
        Me.MainPanelM12.Controls.Add(Me.btn_P04)
        Me.MainPanelM12.Controls.Add(Me.btn_P02)
        Me.MainPanelM12.Controls.Add(Me.btn_P03)
        Me.MainPanelM12.Controls.Add(Me.btn_P01)
        Me.MainPanelM12.Controls.Add(Me.P05)
        Me.MainPanelM12.Controls.Add(Me.P04)
        Me.MainPanelM12.Controls.Add(Me.P03)
        Me.MainPanelM12.Controls.Add(Me.P02)
        Me.MainPanelM12.Controls.Add(Me.P01)
        Me.MainPanelM12.Location = New System.Drawing.Point(0, 0)
        Me.MainPanelM12.Name = "MainPanelM12"
        Me.MainPanelM12.Size = New System.Drawing.Size(935, 436)
        Me.MainPanelM12.TabIndex = 31
        '
        'btn_P06
        '
        Me.btn_P06.Appearance = System.Windows.Forms.Appearance.Button
        Me.btn_P06.BackColor = System.Drawing.SystemColors.Control
        Me.btn_P06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_P06.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_P06.Location = New System.Drawing.Point(800, 230)
        Me.btn_P06.Name = "btn_P06"
        Me.btn_P06.Size = New System.Drawing.Size(130, 45)
        Me.btn_P06.TabIndex = 61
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
        Me.btn_P05.Location = New System.Drawing.Point(800, 185)
        Me.btn_P05.Name = "btn_P05"
        Me.btn_P05.Size = New System.Drawing.Size(130, 45)
        Me.btn_P05.TabIndex = 60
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
        Me.btn_P04.Location = New System.Drawing.Point(800, 140)
        Me.btn_P04.Name = "btn_P04"
        Me.btn_P04.Size = New System.Drawing.Size(130, 45)
        Me.btn_P04.TabIndex = 59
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
        Me.btn_P02.Location = New System.Drawing.Point(800, 50)
        Me.btn_P02.Name = "btn_P02"
        Me.btn_P02.Size = New System.Drawing.Size(130, 45)
        Me.btn_P02.TabIndex = 58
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
        Me.btn_P03.Location = New System.Drawing.Point(800, 95)
        Me.btn_P03.Name = "btn_P03"
        Me.btn_P03.Size = New System.Drawing.Size(130, 45)
        Me.btn_P03.TabIndex = 57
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
        Me.btn_P01.Location = New System.Drawing.Point(800, 5)
        Me.btn_P01.Name = "btn_P01"
        Me.btn_P01.Size = New System.Drawing.Size(130, 45)
        Me.btn_P01.TabIndex = 56
        Me.btn_P01.Tag = "2"
        Me.btn_P01.Text = "btn_P01"
        Me.btn_P01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'P05
        '
        Me.P05.Controls.Add(Me.PicErgebnis)
        Me.P05.Location = New System.Drawing.Point(190, 120)
        Me.P05.Name = "P05"
        Me.P05.Size = New System.Drawing.Size(640, 270)
        Me.P05.TabIndex = 9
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
        Me.P04.Location = New System.Drawing.Point(140, 83)
        Me.P04.Name = "P04"
        Me.P04.Size = New System.Drawing.Size(640, 270)
        Me.P04.TabIndex = 8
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
        Me.txt_lSr.MaxDef = 0
        Me.txt_lSr.MaxDefInclude = False
        Me.txt_lSr.MinDef = 0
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
        Me.txt_dSr.MaxDef = 0
        Me.txt_dSr.MaxDefInclude = False
        Me.txt_dSr.MinDef = 0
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
        Me.txt_Kopfform.MaxDef = 0
        Me.txt_Kopfform.MaxDefInclude = False
        Me.txt_Kopfform.MinDef = 0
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
        Me.txt_SrTyp.MaxDef = 0
        Me.txt_SrTyp.MaxDefInclude = False
        Me.txt_SrTyp.MinDef = 0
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
        Me.P03.Controls.Add(Me.grp_NKL)
        Me.P03.Controls.Add(Me.grp_Belastung)
        Me.P03.Location = New System.Drawing.Point(90, 55)
        Me.P03.Name = "P03"
        Me.P03.Size = New System.Drawing.Size(640, 270)
        Me.P03.TabIndex = 7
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
        Me.grp_LED.TabIndex = 23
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
        Me.txt_LED.MaxDef = 0
        Me.txt_LED.MaxDefInclude = False
        Me.txt_LED.MinDef = 0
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
        Me.grp_NKL.TabIndex = 22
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
        Me.txt_NKL.MaxDef = 0
        Me.txt_NKL.MaxDefInclude = False
        Me.txt_NKL.MinDef = 0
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
        'grp_Belastung
        '
        Me.grp_Belastung.Controls.Add(Me.txt_V_d)
        Me.grp_Belastung.Controls.Add(Me.lab_t31index)
        Me.grp_Belastung.Controls.Add(Me.lab_t31unit)
        Me.grp_Belastung.Controls.Add(Me.lab_t31symbol)
        Me.grp_Belastung.Controls.Add(Me.lab_t31head)
        Me.grp_Belastung.Location = New System.Drawing.Point(5, 170)
        Me.grp_Belastung.Name = "grp_Belastung"
        Me.grp_Belastung.Size = New System.Drawing.Size(630, 66)
        Me.grp_Belastung.TabIndex = 21
        Me.grp_Belastung.TabStop = False
        Me.grp_Belastung.Text = "grp_Belastung"
        '
        'txt_V_d
        '
        Me.txt_V_d.DefaultValue = Nothing
        Me.txt_V_d.DiplayText = Nothing
        Me.txt_V_d.ErrorNr = 0
        Me.txt_V_d.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_V_d.Format = Nothing
        Me.txt_V_d.GrpIndex = 0
        Me.txt_V_d.InputTyp = 0
        Me.txt_V_d.Linked = Nothing
        Me.txt_V_d.Location = New System.Drawing.Point(216, 28)
        Me.txt_V_d.MaxDef = 0
        Me.txt_V_d.MaxDefInclude = False
        Me.txt_V_d.MinDef = 0
        Me.txt_V_d.MinDefInclude = False
        Me.txt_V_d.MustInput = False
        Me.txt_V_d.Name = "txt_V_d"
        Me.txt_V_d.Size = New System.Drawing.Size(42, 20)
        Me.txt_V_d.TabIndex = 0
        Me.txt_V_d.Text = "txt_V_d"
        '
        'lab_t31index
        '
        Me.lab_t31index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t31index.Location = New System.Drawing.Point(192, 40)
        Me.lab_t31index.Name = "lab_t31index"
        Me.lab_t31index.Size = New System.Drawing.Size(23, 16)
        Me.lab_t31index.TabIndex = 17
        Me.lab_t31index.Text = "31"
        '
        'lab_t31unit
        '
        Me.lab_t31unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t31unit.Location = New System.Drawing.Point(280, 32)
        Me.lab_t31unit.Name = "lab_t31unit"
        Me.lab_t31unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t31unit.TabIndex = 16
        Me.lab_t31unit.Text = "31"
        '
        'lab_t31symbol
        '
        Me.lab_t31symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t31symbol.Location = New System.Drawing.Point(170, 32)
        Me.lab_t31symbol.Name = "lab_t31symbol"
        Me.lab_t31symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t31symbol.TabIndex = 15
        Me.lab_t31symbol.Text = "31"
        Me.lab_t31symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t31head
        '
        Me.lab_t31head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t31head.Location = New System.Drawing.Point(8, 32)
        Me.lab_t31head.Name = "lab_t31head"
        Me.lab_t31head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t31head.TabIndex = 14
        Me.lab_t31head.Text = "lab_t31head"
        '
        'P02
        '
        Me.P02.Controls.Add(Me.grp22)
        Me.P02.Controls.Add(Me.grp21)
        Me.P02.Location = New System.Drawing.Point(40, 35)
        Me.P02.Name = "P02"
        Me.P02.Size = New System.Drawing.Size(640, 270)
        Me.P02.TabIndex = 6
        '
        'grp22
        '
        Me.grp22.Controls.Add(Me.txt_l1)
        Me.grp22.Controls.Add(Me.lab_t24index)
        Me.grp22.Controls.Add(Me.lab_t24unit)
        Me.grp22.Controls.Add(Me.lab_t24symbol)
        Me.grp22.Controls.Add(Me.lab_t24head)
        Me.grp22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp22.Location = New System.Drawing.Point(325, 5)
        Me.grp22.Name = "grp22"
        Me.grp22.Size = New System.Drawing.Size(310, 176)
        Me.grp22.TabIndex = 24
        Me.grp22.TabStop = False
        Me.grp22.Text = "grp22"
        '
        'txt_l1
        '
        Me.txt_l1.DefaultValue = Nothing
        Me.txt_l1.DiplayText = Nothing
        Me.txt_l1.ErrorNr = 0
        Me.txt_l1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_l1.Format = Nothing
        Me.txt_l1.GrpIndex = 0
        Me.txt_l1.InputTyp = 0
        Me.txt_l1.Linked = Nothing
        Me.txt_l1.Location = New System.Drawing.Point(220, 24)
        Me.txt_l1.MaxDef = 0
        Me.txt_l1.MaxDefInclude = False
        Me.txt_l1.MinDef = 0
        Me.txt_l1.MinDefInclude = False
        Me.txt_l1.MustInput = False
        Me.txt_l1.Name = "txt_l1"
        Me.txt_l1.Size = New System.Drawing.Size(42, 20)
        Me.txt_l1.TabIndex = 0
        Me.txt_l1.Text = "txt_l1"
        '
        'lab_t24index
        '
        Me.lab_t24index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t24index.Location = New System.Drawing.Point(192, 36)
        Me.lab_t24index.Name = "lab_t24index"
        Me.lab_t24index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t24index.TabIndex = 33
        Me.lab_t24index.Text = "24"
        '
        'lab_t24unit
        '
        Me.lab_t24unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t24unit.Location = New System.Drawing.Point(280, 28)
        Me.lab_t24unit.Name = "lab_t24unit"
        Me.lab_t24unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t24unit.TabIndex = 32
        Me.lab_t24unit.Text = "24"
        '
        'lab_t24symbol
        '
        Me.lab_t24symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t24symbol.Location = New System.Drawing.Point(172, 28)
        Me.lab_t24symbol.Name = "lab_t24symbol"
        Me.lab_t24symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t24symbol.TabIndex = 31
        Me.lab_t24symbol.Text = "24"
        Me.lab_t24symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t24head
        '
        Me.lab_t24head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t24head.Location = New System.Drawing.Point(8, 28)
        Me.lab_t24head.Name = "lab_t24head"
        Me.lab_t24head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t24head.TabIndex = 30
        Me.lab_t24head.Text = "lab_t241head"
        '
        'grp21
        '
        Me.grp21.Controls.Add(Me.txt_dl_Lager)
        Me.grp21.Controls.Add(Me.lab_t23index)
        Me.grp21.Controls.Add(Me.lab_t23unit)
        Me.grp21.Controls.Add(Me.lab_t23symbol)
        Me.grp21.Controls.Add(Me.lab_t23head)
        Me.grp21.Controls.Add(Me.opt21B)
        Me.grp21.Controls.Add(Me.opt21A)
        Me.grp21.Controls.Add(Me.txt_LagerTyp)
        Me.grp21.Controls.Add(Me.txt_lLager)
        Me.grp21.Controls.Add(Me.lab_t22index)
        Me.grp21.Controls.Add(Me.lab_t22unit)
        Me.grp21.Controls.Add(Me.lab_t22symbol)
        Me.grp21.Controls.Add(Me.lab_t22head)
        Me.grp21.Controls.Add(Me.txt_bLager)
        Me.grp21.Controls.Add(Me.lab_t21index)
        Me.grp21.Controls.Add(Me.lab_t21unit)
        Me.grp21.Controls.Add(Me.lab_t21symbol)
        Me.grp21.Controls.Add(Me.lab_t21head)
        Me.grp21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp21.Location = New System.Drawing.Point(5, 5)
        Me.grp21.Name = "grp21"
        Me.grp21.Size = New System.Drawing.Size(310, 176)
        Me.grp21.TabIndex = 23
        Me.grp21.TabStop = False
        Me.grp21.Text = "grp21"
        '
        'txt_dl_Lager
        '
        Me.txt_dl_Lager.DefaultValue = Nothing
        Me.txt_dl_Lager.DiplayText = Nothing
        Me.txt_dl_Lager.ErrorNr = 0
        Me.txt_dl_Lager.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dl_Lager.Format = Nothing
        Me.txt_dl_Lager.GrpIndex = 0
        Me.txt_dl_Lager.InputTyp = 0
        Me.txt_dl_Lager.Linked = Nothing
        Me.txt_dl_Lager.Location = New System.Drawing.Point(220, 132)
        Me.txt_dl_Lager.MaxDef = 0
        Me.txt_dl_Lager.MaxDefInclude = False
        Me.txt_dl_Lager.MinDef = 0
        Me.txt_dl_Lager.MinDefInclude = False
        Me.txt_dl_Lager.MustInput = False
        Me.txt_dl_Lager.Name = "txt_dl_Lager"
        Me.txt_dl_Lager.Size = New System.Drawing.Size(42, 20)
        Me.txt_dl_Lager.TabIndex = 49
        Me.txt_dl_Lager.Text = "txt_dl_Lager"
        '
        'lab_t23index
        '
        Me.lab_t23index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t23index.Location = New System.Drawing.Point(192, 144)
        Me.lab_t23index.Name = "lab_t23index"
        Me.lab_t23index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t23index.TabIndex = 53
        Me.lab_t23index.Text = "23"
        '
        'lab_t23unit
        '
        Me.lab_t23unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t23unit.Location = New System.Drawing.Point(280, 136)
        Me.lab_t23unit.Name = "lab_t23unit"
        Me.lab_t23unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t23unit.TabIndex = 52
        Me.lab_t23unit.Text = "23"
        '
        'lab_t23symbol
        '
        Me.lab_t23symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t23symbol.Location = New System.Drawing.Point(172, 136)
        Me.lab_t23symbol.Name = "lab_t23symbol"
        Me.lab_t23symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t23symbol.TabIndex = 51
        Me.lab_t23symbol.Text = "23"
        Me.lab_t23symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t23head
        '
        Me.lab_t23head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t23head.Location = New System.Drawing.Point(8, 136)
        Me.lab_t23head.Name = "lab_t23head"
        Me.lab_t23head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t23head.TabIndex = 50
        Me.lab_t23head.Text = "lab_t23head"
        '
        'opt21B
        '
        Me.opt21B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt21B.Location = New System.Drawing.Point(155, 95)
        Me.opt21B.Name = "opt21B"
        Me.opt21B.Size = New System.Drawing.Size(150, 30)
        Me.opt21B.TabIndex = 48
        Me.opt21B.Text = "opt21B"
        Me.opt21B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt21A
        '
        Me.opt21A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt21A.Location = New System.Drawing.Point(5, 95)
        Me.opt21A.Name = "opt21A"
        Me.opt21A.Size = New System.Drawing.Size(150, 30)
        Me.opt21A.TabIndex = 47
        Me.opt21A.Text = "opt21A"
        Me.opt21A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_LagerTyp
        '
        Me.txt_LagerTyp.DefaultValue = Nothing
        Me.txt_LagerTyp.DiplayText = Nothing
        Me.txt_LagerTyp.ErrorNr = 0
        Me.txt_LagerTyp.Format = Nothing
        Me.txt_LagerTyp.GrpIndex = 0
        Me.txt_LagerTyp.InputTyp = 0
        Me.txt_LagerTyp.Linked = Nothing
        Me.txt_LagerTyp.Location = New System.Drawing.Point(272, 76)
        Me.txt_LagerTyp.MaxDef = 0
        Me.txt_LagerTyp.MaxDefInclude = False
        Me.txt_LagerTyp.MinDef = 0
        Me.txt_LagerTyp.MinDefInclude = False
        Me.txt_LagerTyp.MustInput = False
        Me.txt_LagerTyp.Name = "txt_LagerTyp"
        Me.txt_LagerTyp.Size = New System.Drawing.Size(40, 21)
        Me.txt_LagerTyp.TabIndex = 42
        Me.txt_LagerTyp.Tag = "RadioButton"
        Me.txt_LagerTyp.Text = "txt_LagerTyp"
        Me.txt_LagerTyp.Visible = False
        '
        'txt_lLager
        '
        Me.txt_lLager.DefaultValue = Nothing
        Me.txt_lLager.DiplayText = Nothing
        Me.txt_lLager.ErrorNr = 0
        Me.txt_lLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_lLager.Format = Nothing
        Me.txt_lLager.GrpIndex = 0
        Me.txt_lLager.InputTyp = 0
        Me.txt_lLager.Linked = Nothing
        Me.txt_lLager.Location = New System.Drawing.Point(220, 56)
        Me.txt_lLager.MaxDef = 0
        Me.txt_lLager.MaxDefInclude = False
        Me.txt_lLager.MinDef = 0
        Me.txt_lLager.MinDefInclude = False
        Me.txt_lLager.MustInput = False
        Me.txt_lLager.Name = "txt_lLager"
        Me.txt_lLager.Size = New System.Drawing.Size(42, 20)
        Me.txt_lLager.TabIndex = 1
        Me.txt_lLager.Text = "txt_lLager"
        '
        'lab_t22index
        '
        Me.lab_t22index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t22index.Location = New System.Drawing.Point(192, 68)
        Me.lab_t22index.Name = "lab_t22index"
        Me.lab_t22index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t22index.TabIndex = 38
        Me.lab_t22index.Text = "22"
        '
        'lab_t22unit
        '
        Me.lab_t22unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t22unit.Location = New System.Drawing.Point(280, 60)
        Me.lab_t22unit.Name = "lab_t22unit"
        Me.lab_t22unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t22unit.TabIndex = 37
        Me.lab_t22unit.Text = "22"
        '
        'lab_t22symbol
        '
        Me.lab_t22symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t22symbol.Location = New System.Drawing.Point(172, 60)
        Me.lab_t22symbol.Name = "lab_t22symbol"
        Me.lab_t22symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t22symbol.TabIndex = 36
        Me.lab_t22symbol.Text = "22"
        Me.lab_t22symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t22head
        '
        Me.lab_t22head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t22head.Location = New System.Drawing.Point(8, 60)
        Me.lab_t22head.Name = "lab_t22head"
        Me.lab_t22head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t22head.TabIndex = 35
        Me.lab_t22head.Text = "lab_t22head"
        '
        'txt_bLager
        '
        Me.txt_bLager.DefaultValue = Nothing
        Me.txt_bLager.DiplayText = Nothing
        Me.txt_bLager.ErrorNr = 0
        Me.txt_bLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_bLager.Format = Nothing
        Me.txt_bLager.GrpIndex = 0
        Me.txt_bLager.InputTyp = 0
        Me.txt_bLager.Linked = Nothing
        Me.txt_bLager.Location = New System.Drawing.Point(220, 24)
        Me.txt_bLager.MaxDef = 0
        Me.txt_bLager.MaxDefInclude = False
        Me.txt_bLager.MinDef = 0
        Me.txt_bLager.MinDefInclude = False
        Me.txt_bLager.MustInput = False
        Me.txt_bLager.Name = "txt_bLager"
        Me.txt_bLager.Size = New System.Drawing.Size(42, 20)
        Me.txt_bLager.TabIndex = 0
        Me.txt_bLager.Text = "txt_bLager"
        '
        'lab_t21index
        '
        Me.lab_t21index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t21index.Location = New System.Drawing.Point(192, 36)
        Me.lab_t21index.Name = "lab_t21index"
        Me.lab_t21index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t21index.TabIndex = 33
        Me.lab_t21index.Text = "21"
        '
        'lab_t21unit
        '
        Me.lab_t21unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t21unit.Location = New System.Drawing.Point(280, 28)
        Me.lab_t21unit.Name = "lab_t21unit"
        Me.lab_t21unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t21unit.TabIndex = 32
        Me.lab_t21unit.Text = "21"
        '
        'lab_t21symbol
        '
        Me.lab_t21symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t21symbol.Location = New System.Drawing.Point(172, 28)
        Me.lab_t21symbol.Name = "lab_t21symbol"
        Me.lab_t21symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t21symbol.TabIndex = 31
        Me.lab_t21symbol.Text = "21"
        Me.lab_t21symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t21head
        '
        Me.lab_t21head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t21head.Location = New System.Drawing.Point(8, 28)
        Me.lab_t21head.Name = "lab_t21head"
        Me.lab_t21head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t21head.TabIndex = 30
        Me.lab_t21head.Text = "lab_t21head"
        '
        'P01
        '
        Me.P01.Controls.Add(Me.grp11)
        Me.P01.Location = New System.Drawing.Point(5, 5)
        Me.P01.Name = "P01"
        Me.P01.Size = New System.Drawing.Size(640, 270)
        Me.P01.TabIndex = 2
        '
        'grp11
        '
        Me.grp11.Controls.Add(Me.txt_hT)
        Me.grp11.Controls.Add(Me.lab_t12index)
        Me.grp11.Controls.Add(Me.lab_t12unit)
        Me.grp11.Controls.Add(Me.lab_t12symbol)
        Me.grp11.Controls.Add(Me.lab_t12head)
        Me.grp11.Controls.Add(Me.txt_bT)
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
        Me.grp11.Size = New System.Drawing.Size(310, 240)
        Me.grp11.TabIndex = 25
        Me.grp11.TabStop = False
        Me.grp11.Text = "grp11"
        '
        'txt_hT
        '
        Me.txt_hT.DefaultValue = Nothing
        Me.txt_hT.DiplayText = Nothing
        Me.txt_hT.ErrorNr = 0
        Me.txt_hT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_hT.Format = Nothing
        Me.txt_hT.GrpIndex = 0
        Me.txt_hT.InputTyp = 0
        Me.txt_hT.Linked = Nothing
        Me.txt_hT.Location = New System.Drawing.Point(217, 180)
        Me.txt_hT.MaxDef = 0
        Me.txt_hT.MaxDefInclude = False
        Me.txt_hT.MinDef = 0
        Me.txt_hT.MinDefInclude = False
        Me.txt_hT.MustInput = False
        Me.txt_hT.Name = "txt_hT"
        Me.txt_hT.Size = New System.Drawing.Size(42, 20)
        Me.txt_hT.TabIndex = 3
        Me.txt_hT.Text = "txt_hT"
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
        'txt_bT
        '
        Me.txt_bT.DefaultValue = Nothing
        Me.txt_bT.DiplayText = Nothing
        Me.txt_bT.ErrorNr = 0
        Me.txt_bT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_bT.Format = Nothing
        Me.txt_bT.GrpIndex = 0
        Me.txt_bT.InputTyp = 0
        Me.txt_bT.Linked = Nothing
        Me.txt_bT.Location = New System.Drawing.Point(217, 148)
        Me.txt_bT.MaxDef = 0
        Me.txt_bT.MaxDefInclude = False
        Me.txt_bT.MinDef = 0
        Me.txt_bT.MinDefInclude = False
        Me.txt_bT.MustInput = False
        Me.txt_bT.Name = "txt_bT"
        Me.txt_bT.Size = New System.Drawing.Size(42, 20)
        Me.txt_bT.TabIndex = 2
        Me.txt_bT.Text = "txt_bT"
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
        Me.txt_FKLBauteil1.MaxDef = 0
        Me.txt_FKLBauteil1.MaxDefInclude = False
        Me.txt_FKLBauteil1.MinDef = 0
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
        Me.txt_MatBauteil1.MaxDef = 0
        Me.txt_MatBauteil1.MaxDefInclude = False
        Me.txt_MatBauteil1.MinDef = 0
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
        Me.dd_FKLBauteil1.Location = New System.Drawing.Point(8, 104)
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
        'frm_Modul12
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(1080, 870)
        Me.ControlBox = False
        Me.Controls.Add(Me.MainPanelM12)
        Me.Controls.Add(Me.PicSystemImage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Modul12"
        Me.MainPanelM12.ResumeLayout(False)
        Me.P05.ResumeLayout(False)
        Me.P04.ResumeLayout(False)
        Me.P03.ResumeLayout(False)
        Me.grp_LED.ResumeLayout(False)
        Me.grp_NKL.ResumeLayout(False)
        Me.grp_Belastung.ResumeLayout(False)
        Me.P02.ResumeLayout(False)
        Me.grp22.ResumeLayout(False)
        Me.grp21.ResumeLayout(False)
        Me.P01.ResumeLayout(False)
        Me.grp11.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
