Imports MyControls

Partial Public Class frm_Modul03_PRIROTO

    Inherits System.Windows.Forms.Form

    '''<summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Modul03_PRIROTO))
        Me.MainPanelM03 = New System.Windows.Forms.Panel()
        Me.P07 = New System.Windows.Forms.Panel()
        Me.btn71 = New System.Windows.Forms.Button()
        Me.grp71 = New System.Windows.Forms.GroupBox()
        Me.txt_b = New MyControls.MyTextBox()
        Me.lab78i = New System.Windows.Forms.Label()
        Me.lab78u = New System.Windows.Forms.Label()
        Me.lab78s = New System.Windows.Forms.Label()
        Me.lab78h = New System.Windows.Forms.Label()
        Me.txt_VMGeo = New MyControls.MyTextBox()
        Me.opt71B = New System.Windows.Forms.RadioButton()
        Me.opt71A = New System.Windows.Forms.RadioButton()
        Me.lab77h = New System.Windows.Forms.Label()
        Me.txt_TFKKopf = New MyControls.MyTextBox()
        Me.dd_TFKKopf = New System.Windows.Forms.ComboBox()
        Me.lab76h = New System.Windows.Forms.Label()
        Me.txt_TFKSchaft = New MyControls.MyTextBox()
        Me.dd_TFKSchaft = New System.Windows.Forms.ComboBox()
        Me.txt_fuk = New MyControls.MyTextBox()
        Me.lab75i = New System.Windows.Forms.Label()
        Me.lab75u = New System.Windows.Forms.Label()
        Me.lab75s = New System.Windows.Forms.Label()
        Me.lab75h = New System.Windows.Forms.Label()
        Me.txt_ls = New MyControls.MyTextBox()
        Me.lab74i = New System.Windows.Forms.Label()
        Me.lab74u = New System.Windows.Forms.Label()
        Me.lab74s = New System.Windows.Forms.Label()
        Me.lab74h = New System.Windows.Forms.Label()
        Me.txt_dk = New MyControls.MyTextBox()
        Me.lab73i = New System.Windows.Forms.Label()
        Me.lab73u = New System.Windows.Forms.Label()
        Me.lab73s = New System.Windows.Forms.Label()
        Me.lab73h = New System.Windows.Forms.Label()
        Me.txt_d1 = New MyControls.MyTextBox()
        Me.lab72i = New System.Windows.Forms.Label()
        Me.lab72u = New System.Windows.Forms.Label()
        Me.lab72s = New System.Windows.Forms.Label()
        Me.lab72h = New System.Windows.Forms.Label()
        Me.txt_Bez = New MyControls.MyTextBox()
        Me.lab71i = New System.Windows.Forms.Label()
        Me.lab71u = New System.Windows.Forms.Label()
        Me.lab71s = New System.Windows.Forms.Label()
        Me.lab71h = New System.Windows.Forms.Label()
        Me.btn_P06 = New System.Windows.Forms.RadioButton()
        Me.btn_P05 = New System.Windows.Forms.RadioButton()
        Me.btn_P04 = New System.Windows.Forms.RadioButton()
        Me.btn_P02 = New System.Windows.Forms.RadioButton()
        Me.btn_P03 = New System.Windows.Forms.RadioButton()
        Me.btn_P01 = New System.Windows.Forms.RadioButton()
        Me.P06 = New System.Windows.Forms.Panel()
        Me.PicErgebnis = New System.Windows.Forms.PictureBox()
        Me.P05 = New System.Windows.Forms.Panel()
        Me.txt_lSr = New MyControls.MyTextBox()
        Me.txt_dSr = New MyControls.MyTextBox()
        Me.txt_Kopfform = New MyControls.MyTextBox()
        Me.txt_SrTyp = New MyControls.MyTextBox()
        Me.lab_t54head = New System.Windows.Forms.Label()
        Me.lab_t53head = New System.Windows.Forms.Label()
        Me.lab_t52head = New System.Windows.Forms.Label()
        Me.lab_t51head = New System.Windows.Forms.Label()
        Me.Tree_VM = New System.Windows.Forms.TreeView()
        Me.P04 = New System.Windows.Forms.Panel()
        Me.grp_Belastung = New System.Windows.Forms.GroupBox()
        Me.txt_N_d = New MyControls.MyTextBox()
        Me.lab_t43index = New System.Windows.Forms.Label()
        Me.lab_t43unit = New System.Windows.Forms.Label()
        Me.lab_t43symbol = New System.Windows.Forms.Label()
        Me.lab_t43head = New System.Windows.Forms.Label()
        Me.txt_ALFA_XY = New MyControls.MyTextBox()
        Me.lab_t42index = New System.Windows.Forms.Label()
        Me.lab_t42unit = New System.Windows.Forms.Label()
        Me.lab_t42symbol = New System.Windows.Forms.Label()
        Me.lab_t42head = New System.Windows.Forms.Label()
        Me.txt_V_d = New MyControls.MyTextBox()
        Me.lab_t41index = New System.Windows.Forms.Label()
        Me.lab_t41unit = New System.Windows.Forms.Label()
        Me.lab_t41symbol = New System.Windows.Forms.Label()
        Me.lab_t41head = New System.Windows.Forms.Label()
        Me.grp_LED = New System.Windows.Forms.GroupBox()
        Me.txt_LED = New MyControls.MyTextBox()
        Me.opt_LED5 = New System.Windows.Forms.RadioButton()
        Me.opt_LED4 = New System.Windows.Forms.RadioButton()
        Me.opt_LED3 = New System.Windows.Forms.RadioButton()
        Me.opt_LED2 = New System.Windows.Forms.RadioButton()
        Me.opt_LED1 = New System.Windows.Forms.RadioButton()
        Me.grp_NKL = New System.Windows.Forms.GroupBox()
        Me.txt_NKL = New MyControls.MyTextBox()
        Me.opt_NKL3 = New System.Windows.Forms.RadioButton()
        Me.opt_NKL2 = New System.Windows.Forms.RadioButton()
        Me.opt_NKL1 = New System.Windows.Forms.RadioButton()
        Me.P03 = New System.Windows.Forms.Panel()
        Me.lab_t35head = New System.Windows.Forms.Label()
        Me.lab_t34head = New System.Windows.Forms.Label()
        Me.lab_t33head = New System.Windows.Forms.Label()
        Me.lab_t32head = New System.Windows.Forms.Label()
        Me.grp31 = New System.Windows.Forms.GroupBox()
        Me.txt_starr = New MyControls.MyTextBox()
        Me.opt31B = New System.Windows.Forms.RadioButton()
        Me.opt31A = New System.Windows.Forms.RadioButton()
        Me.txt_t3 = New MyControls.MyTextBox()
        Me.lab_t31index = New System.Windows.Forms.Label()
        Me.lab_t31unit = New System.Windows.Forms.Label()
        Me.lab_t31symbol = New System.Windows.Forms.Label()
        Me.lab_t31head = New System.Windows.Forms.Label()
        Me.txt_FKLBauteil3 = New MyControls.MyTextBox()
        Me.txt_MatBauteil3 = New MyControls.MyTextBox()
        Me.lab_FKLBauteil3 = New System.Windows.Forms.Label()
        Me.dd_FKLBauteil3 = New System.Windows.Forms.ComboBox()
        Me.lab_MatBauteil3 = New System.Windows.Forms.Label()
        Me.dd_MatBauteil3 = New System.Windows.Forms.ComboBox()
        Me.P02 = New System.Windows.Forms.Panel()
        Me.grp25 = New System.Windows.Forms.GroupBox()
        Me.txt_chk21 = New MyControls.MyTextBox()
        Me.chk_21 = New System.Windows.Forms.CheckBox()
        Me.grp24 = New System.Windows.Forms.GroupBox()
        Me.txt_ALFA1 = New MyControls.MyTextBox()
        Me.lab_t24index = New System.Windows.Forms.Label()
        Me.lab_t24unit = New System.Windows.Forms.Label()
        Me.lab_t24symbol = New System.Windows.Forms.Label()
        Me.lab_t24head = New System.Windows.Forms.Label()
        Me.grp23 = New System.Windows.Forms.GroupBox()
        Me.lab_t28head = New System.Windows.Forms.Label()
        Me.lab_t27head = New System.Windows.Forms.Label()
        Me.opt22 = New System.Windows.Forms.RadioButton()
        Me.opt21 = New System.Windows.Forms.RadioButton()
        Me.txt_tSt = New MyControls.MyTextBox()
        Me.lab_t23index = New System.Windows.Forms.Label()
        Me.lab_t23unit = New System.Windows.Forms.Label()
        Me.lab_t23symbol = New System.Windows.Forms.Label()
        Me.lab_t23head = New System.Windows.Forms.Label()
        Me.txt_Stahlguete = New MyControls.MyTextBox()
        Me.grp22 = New System.Windows.Forms.GroupBox()
        Me.lab_t26head = New System.Windows.Forms.Label()
        Me.lab_t25head = New System.Windows.Forms.Label()
        Me.txt_t2 = New MyControls.MyTextBox()
        Me.lab_t22index = New System.Windows.Forms.Label()
        Me.lab_t22unit = New System.Windows.Forms.Label()
        Me.lab_t22symbol = New System.Windows.Forms.Label()
        Me.lab_t22head = New System.Windows.Forms.Label()
        Me.txt_FKLBauteil2 = New MyControls.MyTextBox()
        Me.txt_MatBauteil2 = New MyControls.MyTextBox()
        Me.lab_FKLBauteil2 = New System.Windows.Forms.Label()
        Me.dd_FKLBauteil2 = New System.Windows.Forms.ComboBox()
        Me.lab_MatBauteil2 = New System.Windows.Forms.Label()
        Me.dd_MatBauteil2 = New System.Windows.Forms.ComboBox()
        Me.grp21 = New System.Windows.Forms.GroupBox()
        Me.lab_t210head = New System.Windows.Forms.Label()
        Me.lab_t29head = New System.Windows.Forms.Label()
        Me.txt_t1 = New MyControls.MyTextBox()
        Me.lab_t21index = New System.Windows.Forms.Label()
        Me.lab_t21unit = New System.Windows.Forms.Label()
        Me.lab_t21symbol = New System.Windows.Forms.Label()
        Me.lab_t21head = New System.Windows.Forms.Label()
        Me.txt_FKLBauteil1 = New MyControls.MyTextBox()
        Me.txt_MatBauteil1 = New MyControls.MyTextBox()
        Me.lab_FKLBauteil1 = New System.Windows.Forms.Label()
        Me.dd_FKLBauteil1 = New System.Windows.Forms.ComboBox()
        Me.lab_MatBauteil1 = New System.Windows.Forms.Label()
        Me.dd_MatBauteil1 = New System.Windows.Forms.ComboBox()
        Me.P01 = New System.Windows.Forms.Panel()
        Me.grp16 = New System.Windows.Forms.GroupBox()
        Me.txt_Klammer = New MyControls.MyTextBox()
        Me.opt18B = New System.Windows.Forms.RadioButton()
        Me.opt18A = New System.Windows.Forms.RadioButton()
        Me.grp15 = New System.Windows.Forms.GroupBox()
        Me.opt17C = New System.Windows.Forms.RadioButton()
        Me.opt17B = New System.Windows.Forms.RadioButton()
        Me.txt_ZS = New MyControls.MyTextBox()
        Me.opt17A = New System.Windows.Forms.RadioButton()
        Me.grp14 = New System.Windows.Forms.GroupBox()
        Me.txt_Scherfugen = New MyControls.MyTextBox()
        Me.opt12B = New System.Windows.Forms.RadioButton()
        Me.opt12A = New System.Windows.Forms.RadioButton()
        Me.grp13 = New System.Windows.Forms.GroupBox()
        Me.txt_BetaSr = New MyControls.MyTextBox()
        Me.lab_t16index = New System.Windows.Forms.Label()
        Me.lab_t16unit = New System.Windows.Forms.Label()
        Me.lab_t16symbol = New System.Windows.Forms.Label()
        Me.lab_t16head = New System.Windows.Forms.Label()
        Me.txt_sVM = New MyControls.MyTextBox()
        Me.lab_t15index = New System.Windows.Forms.Label()
        Me.lab_t15unit = New System.Windows.Forms.Label()
        Me.lab_t15symbol = New System.Windows.Forms.Label()
        Me.lab_t15head = New System.Windows.Forms.Label()
        Me.txt_Vorgebohrt = New MyControls.MyTextBox()
        Me.opt16B = New System.Windows.Forms.RadioButton()
        Me.opt16A = New System.Windows.Forms.RadioButton()
        Me.lab_t14head = New System.Windows.Forms.Label()
        Me.lab_t13head = New System.Windows.Forms.Label()
        Me.lab_t12head = New System.Windows.Forms.Label()
        Me.lab_t11head = New System.Windows.Forms.Label()
        Me.grp12 = New System.Windows.Forms.GroupBox()
        Me.txt_Schichtfolge = New MyControls.MyTextBox()
        Me.opt15 = New System.Windows.Forms.RadioButton()
        Me.opt14 = New System.Windows.Forms.RadioButton()
        Me.opt13 = New System.Windows.Forms.RadioButton()
        Me.grp11 = New System.Windows.Forms.GroupBox()
        Me.txt_Schnittigkeit = New MyControls.MyTextBox()
        Me.opt11B = New System.Windows.Forms.RadioButton()
        Me.opt11A = New System.Windows.Forms.RadioButton()
        Me.pic_M03_1 = New System.Windows.Forms.PictureBox()
        Me.PicSystemImage = New System.Windows.Forms.PictureBox()
        Me.ContextMenuVM = New System.Windows.Forms.ContextMenu()
        Me.AddVM = New System.Windows.Forms.MenuItem()
        Me.pic_M03_2 = New System.Windows.Forms.PictureBox()
        Me.pic_M03_3 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MainPanelM03.SuspendLayout()
        Me.P07.SuspendLayout()
        Me.grp71.SuspendLayout()
        Me.P06.SuspendLayout()
        CType(Me.PicErgebnis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.P05.SuspendLayout()
        Me.P04.SuspendLayout()
        Me.grp_Belastung.SuspendLayout()
        Me.grp_LED.SuspendLayout()
        Me.grp_NKL.SuspendLayout()
        Me.P03.SuspendLayout()
        Me.grp31.SuspendLayout()
        Me.P02.SuspendLayout()
        Me.grp25.SuspendLayout()
        Me.grp24.SuspendLayout()
        Me.grp23.SuspendLayout()
        Me.grp22.SuspendLayout()
        Me.grp21.SuspendLayout()
        Me.P01.SuspendLayout()
        Me.grp16.SuspendLayout()
        Me.grp15.SuspendLayout()
        Me.grp14.SuspendLayout()
        Me.grp13.SuspendLayout()
        Me.grp12.SuspendLayout()
        Me.grp11.SuspendLayout()
        CType(Me.pic_M03_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSystemImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_M03_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_M03_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPanelM03
        '
        Me.MainPanelM03.Controls.Add(Me.P07)
        Me.MainPanelM03.Controls.Add(Me.btn_P06)
        Me.MainPanelM03.Controls.Add(Me.btn_P05)
        Me.MainPanelM03.Controls.Add(Me.btn_P04)
        Me.MainPanelM03.Controls.Add(Me.btn_P02)
        Me.MainPanelM03.Controls.Add(Me.btn_P03)
        Me.MainPanelM03.Controls.Add(Me.btn_P01)
        Me.MainPanelM03.Controls.Add(Me.P06)
        Me.MainPanelM03.Controls.Add(Me.P05)
        Me.MainPanelM03.Controls.Add(Me.P04)
        Me.MainPanelM03.Controls.Add(Me.P03)
        Me.MainPanelM03.Controls.Add(Me.P02)
        Me.MainPanelM03.Controls.Add(Me.P01)
        Me.MainPanelM03.Location = New System.Drawing.Point(5, 5)
        Me.MainPanelM03.Name = "MainPanelM03"
        Me.MainPanelM03.Size = New System.Drawing.Size(1970, 890)
        Me.MainPanelM03.TabIndex = 1
        '
        'P07
        '
        Me.P07.Controls.Add(Me.btn71)
        Me.P07.Controls.Add(Me.grp71)
        Me.P07.Location = New System.Drawing.Point(675, 280)
        Me.P07.Name = "P07"
        Me.P07.Size = New System.Drawing.Size(640, 270)
        Me.P07.TabIndex = 57
        '
        'btn71
        '
        Me.btn71.Location = New System.Drawing.Point(10, 235)
        Me.btn71.Name = "btn71"
        Me.btn71.Size = New System.Drawing.Size(625, 25)
        Me.btn71.TabIndex = 72
        Me.btn71.Text = "btn71"
        '
        'grp71
        '
        Me.grp71.Controls.Add(Me.txt_b)
        Me.grp71.Controls.Add(Me.lab78i)
        Me.grp71.Controls.Add(Me.lab78u)
        Me.grp71.Controls.Add(Me.lab78s)
        Me.grp71.Controls.Add(Me.lab78h)
        Me.grp71.Controls.Add(Me.txt_VMGeo)
        Me.grp71.Controls.Add(Me.opt71B)
        Me.grp71.Controls.Add(Me.opt71A)
        Me.grp71.Controls.Add(Me.lab77h)
        Me.grp71.Controls.Add(Me.txt_TFKKopf)
        Me.grp71.Controls.Add(Me.dd_TFKKopf)
        Me.grp71.Controls.Add(Me.lab76h)
        Me.grp71.Controls.Add(Me.txt_TFKSchaft)
        Me.grp71.Controls.Add(Me.dd_TFKSchaft)
        Me.grp71.Controls.Add(Me.txt_fuk)
        Me.grp71.Controls.Add(Me.lab75i)
        Me.grp71.Controls.Add(Me.lab75u)
        Me.grp71.Controls.Add(Me.lab75s)
        Me.grp71.Controls.Add(Me.lab75h)
        Me.grp71.Controls.Add(Me.txt_ls)
        Me.grp71.Controls.Add(Me.lab74i)
        Me.grp71.Controls.Add(Me.lab74u)
        Me.grp71.Controls.Add(Me.lab74s)
        Me.grp71.Controls.Add(Me.lab74h)
        Me.grp71.Controls.Add(Me.txt_dk)
        Me.grp71.Controls.Add(Me.lab73i)
        Me.grp71.Controls.Add(Me.lab73u)
        Me.grp71.Controls.Add(Me.lab73s)
        Me.grp71.Controls.Add(Me.lab73h)
        Me.grp71.Controls.Add(Me.txt_d1)
        Me.grp71.Controls.Add(Me.lab72i)
        Me.grp71.Controls.Add(Me.lab72u)
        Me.grp71.Controls.Add(Me.lab72s)
        Me.grp71.Controls.Add(Me.lab72h)
        Me.grp71.Controls.Add(Me.txt_Bez)
        Me.grp71.Controls.Add(Me.lab71i)
        Me.grp71.Controls.Add(Me.lab71u)
        Me.grp71.Controls.Add(Me.lab71s)
        Me.grp71.Controls.Add(Me.lab71h)
        Me.grp71.Location = New System.Drawing.Point(10, 10)
        Me.grp71.Name = "grp71"
        Me.grp71.Size = New System.Drawing.Size(625, 215)
        Me.grp71.TabIndex = 71
        Me.grp71.TabStop = False
        Me.grp71.Text = "grp71"
        '
        'txt_b
        '
        Me.txt_b.DefaultValue = Nothing
        Me.txt_b.DiplayText = Nothing
        Me.txt_b.ErrorNr = 0
        Me.txt_b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_b.Format = Nothing
        Me.txt_b.GrpIndex = 7
        Me.txt_b.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_b.Linked = Nothing
        Me.txt_b.Location = New System.Drawing.Point(205, 145)
        Me.txt_b.MaxDef = 9999.9R
        Me.txt_b.MaxDefInclude = False
        Me.txt_b.MinDef = 0R
        Me.txt_b.MinDefInclude = True
        Me.txt_b.MustInput = False
        Me.txt_b.Name = "txt_b"
        Me.txt_b.Size = New System.Drawing.Size(42, 20)
        Me.txt_b.TabIndex = 105
        Me.txt_b.Text = "txt_b"
        '
        'lab78i
        '
        Me.lab78i.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab78i.Location = New System.Drawing.Point(175, 155)
        Me.lab78i.Name = "lab78i"
        Me.lab78i.Size = New System.Drawing.Size(28, 16)
        Me.lab78i.TabIndex = 109
        Me.lab78i.Text = "78"
        '
        'lab78u
        '
        Me.lab78u.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab78u.Location = New System.Drawing.Point(260, 145)
        Me.lab78u.Name = "lab78u"
        Me.lab78u.Size = New System.Drawing.Size(40, 16)
        Me.lab78u.TabIndex = 108
        Me.lab78u.Text = "78"
        '
        'lab78s
        '
        Me.lab78s.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab78s.Location = New System.Drawing.Point(155, 145)
        Me.lab78s.Name = "lab78s"
        Me.lab78s.Size = New System.Drawing.Size(20, 16)
        Me.lab78s.TabIndex = 107
        Me.lab78s.Text = "78"
        Me.lab78s.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab78h
        '
        Me.lab78h.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab78h.Location = New System.Drawing.Point(10, 145)
        Me.lab78h.Name = "lab78h"
        Me.lab78h.Size = New System.Drawing.Size(175, 16)
        Me.lab78h.TabIndex = 106
        Me.lab78h.Text = "lab78h"
        '
        'txt_VMGeo
        '
        Me.txt_VMGeo.DefaultValue = Nothing
        Me.txt_VMGeo.DiplayText = Nothing
        Me.txt_VMGeo.ErrorNr = 0
        Me.txt_VMGeo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_VMGeo.Format = Nothing
        Me.txt_VMGeo.GrpIndex = 7
        Me.txt_VMGeo.InputTyp = MyControls.MyTextBox.InputTypen.Manuell
        Me.txt_VMGeo.Linked = Nothing
        Me.txt_VMGeo.Location = New System.Drawing.Point(320, 185)
        Me.txt_VMGeo.MaxDef = 0R
        Me.txt_VMGeo.MaxDefInclude = False
        Me.txt_VMGeo.MinDef = 0R
        Me.txt_VMGeo.MinDefInclude = False
        Me.txt_VMGeo.MustInput = False
        Me.txt_VMGeo.Name = "txt_VMGeo"
        Me.txt_VMGeo.Size = New System.Drawing.Size(42, 20)
        Me.txt_VMGeo.TabIndex = 104
        Me.txt_VMGeo.Tag = "RadioButton"
        Me.txt_VMGeo.Visible = False
        '
        'opt71B
        '
        Me.opt71B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt71B.Location = New System.Drawing.Point(160, 180)
        Me.opt71B.Name = "opt71B"
        Me.opt71B.Size = New System.Drawing.Size(150, 25)
        Me.opt71B.TabIndex = 103
        Me.opt71B.Tag = "1"
        Me.opt71B.Text = "opt71B"
        Me.opt71B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt71A
        '
        Me.opt71A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt71A.Location = New System.Drawing.Point(10, 180)
        Me.opt71A.Name = "opt71A"
        Me.opt71A.Size = New System.Drawing.Size(150, 25)
        Me.opt71A.TabIndex = 102
        Me.opt71A.Tag = "1"
        Me.opt71A.Text = "opt71A"
        Me.opt71A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab77h
        '
        Me.lab77h.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab77h.Location = New System.Drawing.Point(330, 115)
        Me.lab77h.Name = "lab77h"
        Me.lab77h.Size = New System.Drawing.Size(175, 16)
        Me.lab77h.TabIndex = 101
        Me.lab77h.Text = "lab77h"
        '
        'txt_TFKKopf
        '
        Me.txt_TFKKopf.DefaultValue = "0"
        Me.txt_TFKKopf.DiplayText = Nothing
        Me.txt_TFKKopf.ErrorNr = 0
        Me.txt_TFKKopf.Format = "0"
        Me.txt_TFKKopf.GrpIndex = 7
        Me.txt_TFKKopf.InputTyp = MyControls.MyTextBox.InputTypen.Manuell
        Me.txt_TFKKopf.Linked = Nothing
        Me.txt_TFKKopf.Location = New System.Drawing.Point(590, 110)
        Me.txt_TFKKopf.MaxDef = 3.0R
        Me.txt_TFKKopf.MaxDefInclude = True
        Me.txt_TFKKopf.MinDef = 0R
        Me.txt_TFKKopf.MinDefInclude = True
        Me.txt_TFKKopf.MustInput = True
        Me.txt_TFKKopf.Name = "txt_TFKKopf"
        Me.txt_TFKKopf.Size = New System.Drawing.Size(40, 20)
        Me.txt_TFKKopf.TabIndex = 100
        Me.txt_TFKKopf.Tag = "dd_TFKKopf"
        Me.txt_TFKKopf.Text = "txt_TFKKopf"
        Me.txt_TFKKopf.Visible = False
        '
        'dd_TFKKopf
        '
        Me.dd_TFKKopf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dd_TFKKopf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dd_TFKKopf.Items.AddRange(New Object() {"0", "A", "B", "C"})
        Me.dd_TFKKopf.Location = New System.Drawing.Point(525, 110)
        Me.dd_TFKKopf.Name = "dd_TFKKopf"
        Me.dd_TFKKopf.Size = New System.Drawing.Size(60, 21)
        Me.dd_TFKKopf.TabIndex = 99
        '
        'lab76h
        '
        Me.lab76h.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab76h.Location = New System.Drawing.Point(330, 85)
        Me.lab76h.Name = "lab76h"
        Me.lab76h.Size = New System.Drawing.Size(175, 16)
        Me.lab76h.TabIndex = 98
        Me.lab76h.Text = "lab76h"
        '
        'txt_TFKSchaft
        '
        Me.txt_TFKSchaft.DefaultValue = "0"
        Me.txt_TFKSchaft.DiplayText = Nothing
        Me.txt_TFKSchaft.ErrorNr = 0
        Me.txt_TFKSchaft.Format = "0"
        Me.txt_TFKSchaft.GrpIndex = 7
        Me.txt_TFKSchaft.InputTyp = MyControls.MyTextBox.InputTypen.Manuell
        Me.txt_TFKSchaft.Linked = Nothing
        Me.txt_TFKSchaft.Location = New System.Drawing.Point(590, 80)
        Me.txt_TFKSchaft.MaxDef = 3.0R
        Me.txt_TFKSchaft.MaxDefInclude = True
        Me.txt_TFKSchaft.MinDef = 0R
        Me.txt_TFKSchaft.MinDefInclude = True
        Me.txt_TFKSchaft.MustInput = True
        Me.txt_TFKSchaft.Name = "txt_TFKSchaft"
        Me.txt_TFKSchaft.Size = New System.Drawing.Size(40, 20)
        Me.txt_TFKSchaft.TabIndex = 97
        Me.txt_TFKSchaft.Tag = "dd_TFKSchaft"
        Me.txt_TFKSchaft.Text = "txt_TFKSchaft"
        Me.txt_TFKSchaft.Visible = False
        '
        'dd_TFKSchaft
        '
        Me.dd_TFKSchaft.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dd_TFKSchaft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dd_TFKSchaft.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.dd_TFKSchaft.Location = New System.Drawing.Point(525, 80)
        Me.dd_TFKSchaft.Name = "dd_TFKSchaft"
        Me.dd_TFKSchaft.Size = New System.Drawing.Size(60, 21)
        Me.dd_TFKSchaft.TabIndex = 96
        '
        'txt_fuk
        '
        Me.txt_fuk.DefaultValue = "600"
        Me.txt_fuk.DiplayText = Nothing
        Me.txt_fuk.ErrorNr = 0
        Me.txt_fuk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_fuk.Format = "0"
        Me.txt_fuk.GrpIndex = 7
        Me.txt_fuk.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_fuk.Linked = Nothing
        Me.txt_fuk.Location = New System.Drawing.Point(525, 55)
        Me.txt_fuk.MaxDef = 99999.0R
        Me.txt_fuk.MaxDefInclude = True
        Me.txt_fuk.MinDef = 100.0R
        Me.txt_fuk.MinDefInclude = True
        Me.txt_fuk.MustInput = True
        Me.txt_fuk.Name = "txt_fuk"
        Me.txt_fuk.Size = New System.Drawing.Size(42, 20)
        Me.txt_fuk.TabIndex = 91
        Me.txt_fuk.Text = "txt_fuk"
        '
        'lab75i
        '
        Me.lab75i.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab75i.Location = New System.Drawing.Point(495, 65)
        Me.lab75i.Name = "lab75i"
        Me.lab75i.Size = New System.Drawing.Size(28, 16)
        Me.lab75i.TabIndex = 95
        Me.lab75i.Text = "75"
        '
        'lab75u
        '
        Me.lab75u.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab75u.Location = New System.Drawing.Point(580, 55)
        Me.lab75u.Name = "lab75u"
        Me.lab75u.Size = New System.Drawing.Size(40, 16)
        Me.lab75u.TabIndex = 94
        Me.lab75u.Text = "75"
        '
        'lab75s
        '
        Me.lab75s.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab75s.Location = New System.Drawing.Point(475, 55)
        Me.lab75s.Name = "lab75s"
        Me.lab75s.Size = New System.Drawing.Size(20, 16)
        Me.lab75s.TabIndex = 93
        Me.lab75s.Text = "75"
        Me.lab75s.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab75h
        '
        Me.lab75h.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab75h.Location = New System.Drawing.Point(330, 55)
        Me.lab75h.Name = "lab75h"
        Me.lab75h.Size = New System.Drawing.Size(175, 16)
        Me.lab75h.TabIndex = 92
        Me.lab75h.Text = "lab75h"
        '
        'txt_ls
        '
        Me.txt_ls.DefaultValue = "40"
        Me.txt_ls.DiplayText = Nothing
        Me.txt_ls.ErrorNr = 0
        Me.txt_ls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ls.Format = "0.0"
        Me.txt_ls.GrpIndex = 7
        Me.txt_ls.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_ls.Linked = Nothing
        Me.txt_ls.Location = New System.Drawing.Point(205, 115)
        Me.txt_ls.MaxDef = 9999.9R
        Me.txt_ls.MaxDefInclude = False
        Me.txt_ls.MinDef = 10.0R
        Me.txt_ls.MinDefInclude = False
        Me.txt_ls.MustInput = True
        Me.txt_ls.Name = "txt_ls"
        Me.txt_ls.Size = New System.Drawing.Size(42, 20)
        Me.txt_ls.TabIndex = 86
        Me.txt_ls.Text = "txt_ls"
        '
        'lab74i
        '
        Me.lab74i.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab74i.Location = New System.Drawing.Point(175, 125)
        Me.lab74i.Name = "lab74i"
        Me.lab74i.Size = New System.Drawing.Size(28, 16)
        Me.lab74i.TabIndex = 90
        Me.lab74i.Text = "74"
        '
        'lab74u
        '
        Me.lab74u.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab74u.Location = New System.Drawing.Point(260, 115)
        Me.lab74u.Name = "lab74u"
        Me.lab74u.Size = New System.Drawing.Size(40, 16)
        Me.lab74u.TabIndex = 89
        Me.lab74u.Text = "74"
        '
        'lab74s
        '
        Me.lab74s.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab74s.Location = New System.Drawing.Point(155, 115)
        Me.lab74s.Name = "lab74s"
        Me.lab74s.Size = New System.Drawing.Size(20, 16)
        Me.lab74s.TabIndex = 88
        Me.lab74s.Text = "74"
        Me.lab74s.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab74h
        '
        Me.lab74h.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab74h.Location = New System.Drawing.Point(10, 115)
        Me.lab74h.Name = "lab74h"
        Me.lab74h.Size = New System.Drawing.Size(175, 16)
        Me.lab74h.TabIndex = 87
        Me.lab74h.Text = "lab74h"
        '
        'txt_dk
        '
        Me.txt_dk.DefaultValue = "8.0"
        Me.txt_dk.DiplayText = Nothing
        Me.txt_dk.ErrorNr = 0
        Me.txt_dk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dk.Format = "0.0"
        Me.txt_dk.GrpIndex = 7
        Me.txt_dk.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_dk.Linked = Nothing
        Me.txt_dk.Location = New System.Drawing.Point(205, 85)
        Me.txt_dk.MaxDef = 999.9R
        Me.txt_dk.MaxDefInclude = False
        Me.txt_dk.MinDef = 0.7R
        Me.txt_dk.MinDefInclude = True
        Me.txt_dk.MustInput = True
        Me.txt_dk.Name = "txt_dk"
        Me.txt_dk.Size = New System.Drawing.Size(42, 20)
        Me.txt_dk.TabIndex = 81
        Me.txt_dk.Text = "txt_dk"
        '
        'lab73i
        '
        Me.lab73i.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab73i.Location = New System.Drawing.Point(175, 95)
        Me.lab73i.Name = "lab73i"
        Me.lab73i.Size = New System.Drawing.Size(28, 16)
        Me.lab73i.TabIndex = 85
        Me.lab73i.Text = "73"
        '
        'lab73u
        '
        Me.lab73u.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab73u.Location = New System.Drawing.Point(260, 85)
        Me.lab73u.Name = "lab73u"
        Me.lab73u.Size = New System.Drawing.Size(40, 16)
        Me.lab73u.TabIndex = 84
        Me.lab73u.Text = "73"
        '
        'lab73s
        '
        Me.lab73s.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab73s.Location = New System.Drawing.Point(155, 85)
        Me.lab73s.Name = "lab73s"
        Me.lab73s.Size = New System.Drawing.Size(20, 16)
        Me.lab73s.TabIndex = 83
        Me.lab73s.Text = "73"
        Me.lab73s.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab73h
        '
        Me.lab73h.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab73h.Location = New System.Drawing.Point(10, 85)
        Me.lab73h.Name = "lab73h"
        Me.lab73h.Size = New System.Drawing.Size(175, 16)
        Me.lab73h.TabIndex = 82
        Me.lab73h.Text = "lab73h"
        '
        'txt_d1
        '
        Me.txt_d1.DefaultValue = "4.0"
        Me.txt_d1.DiplayText = Nothing
        Me.txt_d1.ErrorNr = 0
        Me.txt_d1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_d1.Format = "0.0"
        Me.txt_d1.GrpIndex = 7
        Me.txt_d1.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_d1.Linked = Nothing
        Me.txt_d1.Location = New System.Drawing.Point(205, 55)
        Me.txt_d1.MaxDef = 8.0R
        Me.txt_d1.MaxDefInclude = True
        Me.txt_d1.MinDef = 0.7R
        Me.txt_d1.MinDefInclude = True
        Me.txt_d1.MustInput = True
        Me.txt_d1.Name = "txt_d1"
        Me.txt_d1.Size = New System.Drawing.Size(42, 20)
        Me.txt_d1.TabIndex = 76
        Me.txt_d1.Text = "txt_d1"
        '
        'lab72i
        '
        Me.lab72i.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab72i.Location = New System.Drawing.Point(175, 65)
        Me.lab72i.Name = "lab72i"
        Me.lab72i.Size = New System.Drawing.Size(28, 16)
        Me.lab72i.TabIndex = 80
        Me.lab72i.Text = "72"
        '
        'lab72u
        '
        Me.lab72u.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab72u.Location = New System.Drawing.Point(260, 55)
        Me.lab72u.Name = "lab72u"
        Me.lab72u.Size = New System.Drawing.Size(40, 16)
        Me.lab72u.TabIndex = 79
        Me.lab72u.Text = "72"
        '
        'lab72s
        '
        Me.lab72s.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab72s.Location = New System.Drawing.Point(155, 55)
        Me.lab72s.Name = "lab72s"
        Me.lab72s.Size = New System.Drawing.Size(20, 16)
        Me.lab72s.TabIndex = 78
        Me.lab72s.Text = "72"
        Me.lab72s.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab72h
        '
        Me.lab72h.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab72h.Location = New System.Drawing.Point(10, 55)
        Me.lab72h.Name = "lab72h"
        Me.lab72h.Size = New System.Drawing.Size(175, 16)
        Me.lab72h.TabIndex = 77
        Me.lab72h.Text = "lab72h"
        '
        'txt_Bez
        '
        Me.txt_Bez.DefaultValue = Nothing
        Me.txt_Bez.DiplayText = Nothing
        Me.txt_Bez.ErrorNr = 0
        Me.txt_Bez.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Bez.Format = "0"
        Me.txt_Bez.GrpIndex = 7
        Me.txt_Bez.InputTyp = MyControls.MyTextBox.InputTypen.LogikStufe
        Me.txt_Bez.Linked = Nothing
        Me.txt_Bez.Location = New System.Drawing.Point(205, 25)
        Me.txt_Bez.MaxDef = 0R
        Me.txt_Bez.MaxDefInclude = True
        Me.txt_Bez.MinDef = 0R
        Me.txt_Bez.MinDefInclude = True
        Me.txt_Bez.MustInput = True
        Me.txt_Bez.Name = "txt_Bez"
        Me.txt_Bez.Size = New System.Drawing.Size(42, 20)
        Me.txt_Bez.TabIndex = 71
        Me.txt_Bez.Text = "txt_Bez"
        '
        'lab71i
        '
        Me.lab71i.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab71i.Location = New System.Drawing.Point(175, 35)
        Me.lab71i.Name = "lab71i"
        Me.lab71i.Size = New System.Drawing.Size(28, 16)
        Me.lab71i.TabIndex = 75
        Me.lab71i.Text = "lab71i"
        '
        'lab71u
        '
        Me.lab71u.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab71u.Location = New System.Drawing.Point(260, 25)
        Me.lab71u.Name = "lab71u"
        Me.lab71u.Size = New System.Drawing.Size(40, 16)
        Me.lab71u.TabIndex = 74
        Me.lab71u.Text = "lab71u"
        '
        'lab71s
        '
        Me.lab71s.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab71s.Location = New System.Drawing.Point(155, 25)
        Me.lab71s.Name = "lab71s"
        Me.lab71s.Size = New System.Drawing.Size(20, 16)
        Me.lab71s.TabIndex = 73
        Me.lab71s.Text = "lab71s"
        Me.lab71s.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab71h
        '
        Me.lab71h.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab71h.Location = New System.Drawing.Point(10, 25)
        Me.lab71h.Name = "lab71h"
        Me.lab71h.Size = New System.Drawing.Size(175, 16)
        Me.lab71h.TabIndex = 72
        Me.lab71h.Text = "lab71h"
        '
        'btn_P06
        '
        Me.btn_P06.Appearance = System.Windows.Forms.Appearance.Button
        Me.btn_P06.BackColor = System.Drawing.SystemColors.Control
        Me.btn_P06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_P06.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_P06.Location = New System.Drawing.Point(1330, 520)
        Me.btn_P06.Name = "btn_P06"
        Me.btn_P06.Size = New System.Drawing.Size(130, 45)
        Me.btn_P06.TabIndex = 55
        Me.btn_P06.Tag = "2"
        Me.btn_P06.Text = "btn_P06"
        Me.btn_P06.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_P06.UseVisualStyleBackColor = False
        '
        'btn_P05
        '
        Me.btn_P05.Appearance = System.Windows.Forms.Appearance.Button
        Me.btn_P05.BackColor = System.Drawing.SystemColors.Control
        Me.btn_P05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_P05.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_P05.Location = New System.Drawing.Point(1330, 475)
        Me.btn_P05.Name = "btn_P05"
        Me.btn_P05.Size = New System.Drawing.Size(130, 45)
        Me.btn_P05.TabIndex = 8
        Me.btn_P05.Tag = "2"
        Me.btn_P05.Text = "btn_P05"
        Me.btn_P05.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_P05.UseVisualStyleBackColor = False
        '
        'btn_P04
        '
        Me.btn_P04.Appearance = System.Windows.Forms.Appearance.Button
        Me.btn_P04.BackColor = System.Drawing.SystemColors.Control
        Me.btn_P04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_P04.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_P04.Location = New System.Drawing.Point(1330, 430)
        Me.btn_P04.Name = "btn_P04"
        Me.btn_P04.Size = New System.Drawing.Size(130, 45)
        Me.btn_P04.TabIndex = 6
        Me.btn_P04.Tag = "2"
        Me.btn_P04.Text = "btn_P04"
        Me.btn_P04.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_P04.UseVisualStyleBackColor = False
        '
        'btn_P02
        '
        Me.btn_P02.Appearance = System.Windows.Forms.Appearance.Button
        Me.btn_P02.BackColor = System.Drawing.SystemColors.Control
        Me.btn_P02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_P02.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_P02.Location = New System.Drawing.Point(1330, 340)
        Me.btn_P02.Name = "btn_P02"
        Me.btn_P02.Size = New System.Drawing.Size(130, 45)
        Me.btn_P02.TabIndex = 2
        Me.btn_P02.Tag = "2"
        Me.btn_P02.Text = "btn_P02"
        Me.btn_P02.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_P02.UseVisualStyleBackColor = False
        '
        'btn_P03
        '
        Me.btn_P03.Appearance = System.Windows.Forms.Appearance.Button
        Me.btn_P03.BackColor = System.Drawing.SystemColors.Control
        Me.btn_P03.Checked = True
        Me.btn_P03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_P03.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_P03.Location = New System.Drawing.Point(1330, 385)
        Me.btn_P03.Name = "btn_P03"
        Me.btn_P03.Size = New System.Drawing.Size(130, 45)
        Me.btn_P03.TabIndex = 4
        Me.btn_P03.TabStop = True
        Me.btn_P03.Tag = "2"
        Me.btn_P03.Text = "btn_P03"
        Me.btn_P03.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_P03.UseVisualStyleBackColor = False
        '
        'btn_P01
        '
        Me.btn_P01.Appearance = System.Windows.Forms.Appearance.Button
        Me.btn_P01.BackColor = System.Drawing.SystemColors.Control
        Me.btn_P01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_P01.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn_P01.Location = New System.Drawing.Point(1330, 295)
        Me.btn_P01.Name = "btn_P01"
        Me.btn_P01.Size = New System.Drawing.Size(130, 45)
        Me.btn_P01.TabIndex = 0
        Me.btn_P01.Tag = "2"
        Me.btn_P01.Text = "btn_P01"
        Me.btn_P01.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_P01.UseVisualStyleBackColor = False
        '
        'P06
        '
        Me.P06.Controls.Add(Me.GroupBox1)
        Me.P06.Controls.Add(Me.PicErgebnis)
        Me.P06.Location = New System.Drawing.Point(1325, 5)
        Me.P06.Name = "P06"
        Me.P06.Size = New System.Drawing.Size(640, 270)
        Me.P06.TabIndex = 9
        '
        'PicErgebnis
        '
        Me.PicErgebnis.Location = New System.Drawing.Point(15, 5)
        Me.PicErgebnis.Name = "PicErgebnis"
        Me.PicErgebnis.Size = New System.Drawing.Size(311, 265)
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
        Me.P05.Location = New System.Drawing.Point(675, 560)
        Me.P05.Name = "P05"
        Me.P05.Size = New System.Drawing.Size(640, 270)
        Me.P05.TabIndex = 7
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
        Me.txt_lSr.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_lSr.Linked = Nothing
        Me.txt_lSr.Location = New System.Drawing.Point(385, 195)
        Me.txt_lSr.MaxDef = 0R
        Me.txt_lSr.MaxDefInclude = False
        Me.txt_lSr.MinDef = 0R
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
        Me.txt_dSr.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_dSr.Linked = Nothing
        Me.txt_dSr.Location = New System.Drawing.Point(385, 140)
        Me.txt_dSr.MaxDef = 0R
        Me.txt_dSr.MaxDefInclude = False
        Me.txt_dSr.MinDef = 0R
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
        Me.txt_Kopfform.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_Kopfform.Linked = Nothing
        Me.txt_Kopfform.Location = New System.Drawing.Point(385, 85)
        Me.txt_Kopfform.MaxDef = 0R
        Me.txt_Kopfform.MaxDefInclude = False
        Me.txt_Kopfform.MinDef = 0R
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
        Me.txt_SrTyp.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_SrTyp.Linked = Nothing
        Me.txt_SrTyp.Location = New System.Drawing.Point(385, 30)
        Me.txt_SrTyp.MaxDef = 0R
        Me.txt_SrTyp.MaxDefInclude = False
        Me.txt_SrTyp.MinDef = 0R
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
        Me.Tree_VM.Location = New System.Drawing.Point(5, 5)
        Me.Tree_VM.Name = "Tree_VM"
        Me.Tree_VM.Size = New System.Drawing.Size(368, 260)
        Me.Tree_VM.Sorted = True
        Me.Tree_VM.TabIndex = 23
        '
        'P04
        '
        Me.P04.Controls.Add(Me.grp_Belastung)
        Me.P04.Controls.Add(Me.grp_LED)
        Me.P04.Controls.Add(Me.grp_NKL)
        Me.P04.Location = New System.Drawing.Point(675, 5)
        Me.P04.Name = "P04"
        Me.P04.Size = New System.Drawing.Size(640, 270)
        Me.P04.TabIndex = 5
        '
        'grp_Belastung
        '
        Me.grp_Belastung.Controls.Add(Me.txt_N_d)
        Me.grp_Belastung.Controls.Add(Me.lab_t43index)
        Me.grp_Belastung.Controls.Add(Me.lab_t43unit)
        Me.grp_Belastung.Controls.Add(Me.lab_t43symbol)
        Me.grp_Belastung.Controls.Add(Me.lab_t43head)
        Me.grp_Belastung.Controls.Add(Me.txt_ALFA_XY)
        Me.grp_Belastung.Controls.Add(Me.lab_t42index)
        Me.grp_Belastung.Controls.Add(Me.lab_t42unit)
        Me.grp_Belastung.Controls.Add(Me.lab_t42symbol)
        Me.grp_Belastung.Controls.Add(Me.lab_t42head)
        Me.grp_Belastung.Controls.Add(Me.txt_V_d)
        Me.grp_Belastung.Controls.Add(Me.lab_t41index)
        Me.grp_Belastung.Controls.Add(Me.lab_t41unit)
        Me.grp_Belastung.Controls.Add(Me.lab_t41symbol)
        Me.grp_Belastung.Controls.Add(Me.lab_t41head)
        Me.grp_Belastung.Location = New System.Drawing.Point(5, 165)
        Me.grp_Belastung.Name = "grp_Belastung"
        Me.grp_Belastung.Size = New System.Drawing.Size(630, 90)
        Me.grp_Belastung.TabIndex = 2
        Me.grp_Belastung.TabStop = False
        Me.grp_Belastung.Text = "grp_Belastung"
        '
        'txt_N_d
        '
        Me.txt_N_d.DefaultValue = Nothing
        Me.txt_N_d.DiplayText = Nothing
        Me.txt_N_d.ErrorNr = 0
        Me.txt_N_d.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_N_d.Format = Nothing
        Me.txt_N_d.GrpIndex = 0
        Me.txt_N_d.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_N_d.Linked = Nothing
        Me.txt_N_d.Location = New System.Drawing.Point(540, 28)
        Me.txt_N_d.MaxDef = 0R
        Me.txt_N_d.MaxDefInclude = False
        Me.txt_N_d.MinDef = 0R
        Me.txt_N_d.MinDefInclude = False
        Me.txt_N_d.MustInput = False
        Me.txt_N_d.Name = "txt_N_d"
        Me.txt_N_d.Size = New System.Drawing.Size(42, 20)
        Me.txt_N_d.TabIndex = 2
        Me.txt_N_d.Text = "txt_N_d"
        '
        'lab_t43index
        '
        Me.lab_t43index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t43index.Location = New System.Drawing.Point(515, 40)
        Me.lab_t43index.Name = "lab_t43index"
        Me.lab_t43index.Size = New System.Drawing.Size(25, 16)
        Me.lab_t43index.TabIndex = 39
        Me.lab_t43index.Text = "43"
        '
        'lab_t43unit
        '
        Me.lab_t43unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t43unit.Location = New System.Drawing.Point(600, 32)
        Me.lab_t43unit.Name = "lab_t43unit"
        Me.lab_t43unit.Size = New System.Drawing.Size(20, 16)
        Me.lab_t43unit.TabIndex = 38
        Me.lab_t43unit.Text = "43"
        '
        'lab_t43symbol
        '
        Me.lab_t43symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t43symbol.Location = New System.Drawing.Point(495, 32)
        Me.lab_t43symbol.Name = "lab_t43symbol"
        Me.lab_t43symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t43symbol.TabIndex = 37
        Me.lab_t43symbol.Text = "43"
        Me.lab_t43symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t43head
        '
        Me.lab_t43head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t43head.Location = New System.Drawing.Point(335, 32)
        Me.lab_t43head.Name = "lab_t43head"
        Me.lab_t43head.Size = New System.Drawing.Size(165, 16)
        Me.lab_t43head.TabIndex = 36
        Me.lab_t43head.Text = "lab_t43head"
        '
        'txt_ALFA_XY
        '
        Me.txt_ALFA_XY.DefaultValue = Nothing
        Me.txt_ALFA_XY.DiplayText = Nothing
        Me.txt_ALFA_XY.ErrorNr = 0
        Me.txt_ALFA_XY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ALFA_XY.Format = Nothing
        Me.txt_ALFA_XY.GrpIndex = 0
        Me.txt_ALFA_XY.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_ALFA_XY.Linked = Nothing
        Me.txt_ALFA_XY.Location = New System.Drawing.Point(215, 55)
        Me.txt_ALFA_XY.MaxDef = 0R
        Me.txt_ALFA_XY.MaxDefInclude = False
        Me.txt_ALFA_XY.MinDef = 0R
        Me.txt_ALFA_XY.MinDefInclude = False
        Me.txt_ALFA_XY.MustInput = False
        Me.txt_ALFA_XY.Name = "txt_ALFA_XY"
        Me.txt_ALFA_XY.Size = New System.Drawing.Size(42, 20)
        Me.txt_ALFA_XY.TabIndex = 1
        Me.txt_ALFA_XY.Text = "txt_ALFA_XY"
        '
        'lab_t42index
        '
        Me.lab_t42index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t42index.Location = New System.Drawing.Point(192, 70)
        Me.lab_t42index.Name = "lab_t42index"
        Me.lab_t42index.Size = New System.Drawing.Size(23, 16)
        Me.lab_t42index.TabIndex = 34
        Me.lab_t42index.Text = "42"
        '
        'lab_t42unit
        '
        Me.lab_t42unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t42unit.Location = New System.Drawing.Point(280, 60)
        Me.lab_t42unit.Name = "lab_t42unit"
        Me.lab_t42unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t42unit.TabIndex = 33
        Me.lab_t42unit.Text = "42"
        '
        'lab_t42symbol
        '
        Me.lab_t42symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t42symbol.Location = New System.Drawing.Point(170, 60)
        Me.lab_t42symbol.Name = "lab_t42symbol"
        Me.lab_t42symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t42symbol.TabIndex = 32
        Me.lab_t42symbol.Text = "42"
        Me.lab_t42symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t42head
        '
        Me.lab_t42head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t42head.Location = New System.Drawing.Point(10, 60)
        Me.lab_t42head.Name = "lab_t42head"
        Me.lab_t42head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t42head.TabIndex = 31
        Me.lab_t42head.Text = "lab_t42head"
        '
        'txt_V_d
        '
        Me.txt_V_d.DefaultValue = Nothing
        Me.txt_V_d.DiplayText = Nothing
        Me.txt_V_d.ErrorNr = 0
        Me.txt_V_d.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_V_d.Format = Nothing
        Me.txt_V_d.GrpIndex = 0
        Me.txt_V_d.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_V_d.Linked = Nothing
        Me.txt_V_d.Location = New System.Drawing.Point(216, 28)
        Me.txt_V_d.MaxDef = 0R
        Me.txt_V_d.MaxDefInclude = False
        Me.txt_V_d.MinDef = 0R
        Me.txt_V_d.MinDefInclude = False
        Me.txt_V_d.MustInput = False
        Me.txt_V_d.Name = "txt_V_d"
        Me.txt_V_d.Size = New System.Drawing.Size(42, 20)
        Me.txt_V_d.TabIndex = 0
        Me.txt_V_d.Text = "txt_V_d"
        '
        'lab_t41index
        '
        Me.lab_t41index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t41index.Location = New System.Drawing.Point(192, 40)
        Me.lab_t41index.Name = "lab_t41index"
        Me.lab_t41index.Size = New System.Drawing.Size(23, 16)
        Me.lab_t41index.TabIndex = 17
        Me.lab_t41index.Text = "lab_t41index"
        '
        'lab_t41unit
        '
        Me.lab_t41unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t41unit.Location = New System.Drawing.Point(280, 32)
        Me.lab_t41unit.Name = "lab_t41unit"
        Me.lab_t41unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t41unit.TabIndex = 16
        Me.lab_t41unit.Text = "lab_t41unit"
        '
        'lab_t41symbol
        '
        Me.lab_t41symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t41symbol.Location = New System.Drawing.Point(170, 32)
        Me.lab_t41symbol.Name = "lab_t41symbol"
        Me.lab_t41symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t41symbol.TabIndex = 15
        Me.lab_t41symbol.Text = "lab_t41symbol"
        Me.lab_t41symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t41head
        '
        Me.lab_t41head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t41head.Location = New System.Drawing.Point(8, 32)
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
        Me.txt_LED.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_LED.Linked = Nothing
        Me.txt_LED.Location = New System.Drawing.Point(232, 128)
        Me.txt_LED.MaxDef = 0R
        Me.txt_LED.MaxDefInclude = False
        Me.txt_LED.MinDef = 0R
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
        Me.txt_NKL.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_NKL.Linked = Nothing
        Me.txt_NKL.Location = New System.Drawing.Point(240, 128)
        Me.txt_NKL.MaxDef = 0R
        Me.txt_NKL.MaxDefInclude = False
        Me.txt_NKL.MinDef = 0R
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
        Me.P03.Controls.Add(Me.lab_t35head)
        Me.P03.Controls.Add(Me.lab_t34head)
        Me.P03.Controls.Add(Me.lab_t33head)
        Me.P03.Controls.Add(Me.lab_t32head)
        Me.P03.Controls.Add(Me.grp31)
        Me.P03.Location = New System.Drawing.Point(20, 560)
        Me.P03.Name = "P03"
        Me.P03.Size = New System.Drawing.Size(640, 270)
        Me.P03.TabIndex = 56
        '
        'lab_t35head
        '
        Me.lab_t35head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t35head.Location = New System.Drawing.Point(400, 95)
        Me.lab_t35head.Name = "lab_t35head"
        Me.lab_t35head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t35head.TabIndex = 45
        Me.lab_t35head.Text = "lab_t35head"
        Me.lab_t35head.Visible = False
        '
        'lab_t34head
        '
        Me.lab_t34head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t34head.Location = New System.Drawing.Point(400, 70)
        Me.lab_t34head.Name = "lab_t34head"
        Me.lab_t34head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t34head.TabIndex = 44
        Me.lab_t34head.Text = "lab_t34head"
        Me.lab_t34head.Visible = False
        '
        'lab_t33head
        '
        Me.lab_t33head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t33head.Location = New System.Drawing.Point(400, 45)
        Me.lab_t33head.Name = "lab_t33head"
        Me.lab_t33head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t33head.TabIndex = 43
        Me.lab_t33head.Text = "lab_t33head"
        Me.lab_t33head.Visible = False
        '
        'lab_t32head
        '
        Me.lab_t32head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t32head.Location = New System.Drawing.Point(400, 20)
        Me.lab_t32head.Name = "lab_t32head"
        Me.lab_t32head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t32head.TabIndex = 42
        Me.lab_t32head.Text = "lab_t32head"
        Me.lab_t32head.Visible = False
        '
        'grp31
        '
        Me.grp31.Controls.Add(Me.txt_starr)
        Me.grp31.Controls.Add(Me.opt31B)
        Me.grp31.Controls.Add(Me.opt31A)
        Me.grp31.Controls.Add(Me.txt_t3)
        Me.grp31.Controls.Add(Me.lab_t31index)
        Me.grp31.Controls.Add(Me.lab_t31unit)
        Me.grp31.Controls.Add(Me.lab_t31symbol)
        Me.grp31.Controls.Add(Me.lab_t31head)
        Me.grp31.Controls.Add(Me.txt_FKLBauteil3)
        Me.grp31.Controls.Add(Me.txt_MatBauteil3)
        Me.grp31.Controls.Add(Me.lab_FKLBauteil3)
        Me.grp31.Controls.Add(Me.dd_FKLBauteil3)
        Me.grp31.Controls.Add(Me.lab_MatBauteil3)
        Me.grp31.Controls.Add(Me.dd_MatBauteil3)
        Me.grp31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp31.Location = New System.Drawing.Point(5, 5)
        Me.grp31.Name = "grp31"
        Me.grp31.Size = New System.Drawing.Size(310, 260)
        Me.grp31.TabIndex = 41
        Me.grp31.TabStop = False
        Me.grp31.Text = "grp31"
        '
        'txt_starr
        '
        Me.txt_starr.DefaultValue = Nothing
        Me.txt_starr.DiplayText = Nothing
        Me.txt_starr.ErrorNr = 0
        Me.txt_starr.Format = Nothing
        Me.txt_starr.GrpIndex = 0
        Me.txt_starr.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_starr.Linked = Nothing
        Me.txt_starr.Location = New System.Drawing.Point(5, 165)
        Me.txt_starr.MaxDef = 0R
        Me.txt_starr.MaxDefInclude = False
        Me.txt_starr.MinDef = 0R
        Me.txt_starr.MinDefInclude = False
        Me.txt_starr.MustInput = False
        Me.txt_starr.Name = "txt_starr"
        Me.txt_starr.Size = New System.Drawing.Size(40, 21)
        Me.txt_starr.TabIndex = 35
        Me.txt_starr.Tag = "RadioButton"
        Me.txt_starr.Text = "txt_starr"
        Me.txt_starr.Visible = False
        '
        'opt31B
        '
        Me.opt31B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt31B.Location = New System.Drawing.Point(155, 190)
        Me.opt31B.Name = "opt31B"
        Me.opt31B.Size = New System.Drawing.Size(150, 50)
        Me.opt31B.TabIndex = 34
        Me.opt31B.Text = "opt31B"
        Me.opt31B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt31A
        '
        Me.opt31A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt31A.Location = New System.Drawing.Point(5, 190)
        Me.opt31A.Name = "opt31A"
        Me.opt31A.Size = New System.Drawing.Size(150, 50)
        Me.opt31A.TabIndex = 33
        Me.opt31A.Text = "opt31A"
        Me.opt31A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_t3
        '
        Me.txt_t3.DefaultValue = Nothing
        Me.txt_t3.DiplayText = Nothing
        Me.txt_t3.ErrorNr = 0
        Me.txt_t3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_t3.Format = Nothing
        Me.txt_t3.GrpIndex = 0
        Me.txt_t3.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_t3.Linked = Nothing
        Me.txt_t3.Location = New System.Drawing.Point(216, 140)
        Me.txt_t3.MaxDef = 0R
        Me.txt_t3.MaxDefInclude = False
        Me.txt_t3.MinDef = 0R
        Me.txt_t3.MinDefInclude = False
        Me.txt_t3.MustInput = False
        Me.txt_t3.Name = "txt_t3"
        Me.txt_t3.Size = New System.Drawing.Size(42, 20)
        Me.txt_t3.TabIndex = 28
        Me.txt_t3.Text = "txt_t3"
        '
        'lab_t31index
        '
        Me.lab_t31index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t31index.Location = New System.Drawing.Point(192, 152)
        Me.lab_t31index.Name = "lab_t31index"
        Me.lab_t31index.Size = New System.Drawing.Size(23, 16)
        Me.lab_t31index.TabIndex = 32
        Me.lab_t31index.Text = "lab_t31index"
        '
        'lab_t31unit
        '
        Me.lab_t31unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t31unit.Location = New System.Drawing.Point(280, 144)
        Me.lab_t31unit.Name = "lab_t31unit"
        Me.lab_t31unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t31unit.TabIndex = 31
        Me.lab_t31unit.Text = "lab_t31unit"
        '
        'lab_t31symbol
        '
        Me.lab_t31symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t31symbol.Location = New System.Drawing.Point(172, 144)
        Me.lab_t31symbol.Name = "lab_t31symbol"
        Me.lab_t31symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t31symbol.TabIndex = 30
        Me.lab_t31symbol.Text = "lab_t31symbol"
        Me.lab_t31symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t31head
        '
        Me.lab_t31head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t31head.Location = New System.Drawing.Point(8, 144)
        Me.lab_t31head.Name = "lab_t31head"
        Me.lab_t31head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t31head.TabIndex = 29
        Me.lab_t31head.Text = "lab_t31head"
        '
        'txt_FKLBauteil3
        '
        Me.txt_FKLBauteil3.DefaultValue = Nothing
        Me.txt_FKLBauteil3.DiplayText = Nothing
        Me.txt_FKLBauteil3.ErrorNr = 0
        Me.txt_FKLBauteil3.Format = Nothing
        Me.txt_FKLBauteil3.GrpIndex = 0
        Me.txt_FKLBauteil3.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_FKLBauteil3.Linked = Nothing
        Me.txt_FKLBauteil3.Location = New System.Drawing.Point(268, 80)
        Me.txt_FKLBauteil3.MaxDef = 0R
        Me.txt_FKLBauteil3.MaxDefInclude = False
        Me.txt_FKLBauteil3.MinDef = 0R
        Me.txt_FKLBauteil3.MinDefInclude = False
        Me.txt_FKLBauteil3.MustInput = False
        Me.txt_FKLBauteil3.Name = "txt_FKLBauteil3"
        Me.txt_FKLBauteil3.Size = New System.Drawing.Size(40, 21)
        Me.txt_FKLBauteil3.TabIndex = 27
        Me.txt_FKLBauteil3.Tag = "dd_FKLBauteil3"
        Me.txt_FKLBauteil3.Visible = False
        '
        'txt_MatBauteil3
        '
        Me.txt_MatBauteil3.DefaultValue = Nothing
        Me.txt_MatBauteil3.DiplayText = Nothing
        Me.txt_MatBauteil3.ErrorNr = 0
        Me.txt_MatBauteil3.Format = Nothing
        Me.txt_MatBauteil3.GrpIndex = 0
        Me.txt_MatBauteil3.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_MatBauteil3.Linked = Nothing
        Me.txt_MatBauteil3.Location = New System.Drawing.Point(268, 24)
        Me.txt_MatBauteil3.MaxDef = 0R
        Me.txt_MatBauteil3.MaxDefInclude = False
        Me.txt_MatBauteil3.MinDef = 0R
        Me.txt_MatBauteil3.MinDefInclude = False
        Me.txt_MatBauteil3.MustInput = False
        Me.txt_MatBauteil3.Name = "txt_MatBauteil3"
        Me.txt_MatBauteil3.Size = New System.Drawing.Size(40, 21)
        Me.txt_MatBauteil3.TabIndex = 26
        Me.txt_MatBauteil3.Tag = "dd_MatBauteil3"
        Me.txt_MatBauteil3.Visible = False
        '
        'lab_FKLBauteil3
        '
        Me.lab_FKLBauteil3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_FKLBauteil3.Location = New System.Drawing.Point(8, 84)
        Me.lab_FKLBauteil3.Name = "lab_FKLBauteil3"
        Me.lab_FKLBauteil3.Size = New System.Drawing.Size(272, 16)
        Me.lab_FKLBauteil3.TabIndex = 3
        Me.lab_FKLBauteil3.Text = "Festigkeitsklasse :"
        '
        'dd_FKLBauteil3
        '
        Me.dd_FKLBauteil3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dd_FKLBauteil3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dd_FKLBauteil3.Location = New System.Drawing.Point(8, 104)
        Me.dd_FKLBauteil3.Name = "dd_FKLBauteil3"
        Me.dd_FKLBauteil3.Size = New System.Drawing.Size(276, 21)
        Me.dd_FKLBauteil3.TabIndex = 1
        '
        'lab_MatBauteil3
        '
        Me.lab_MatBauteil3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_MatBauteil3.Location = New System.Drawing.Point(8, 28)
        Me.lab_MatBauteil3.Name = "lab_MatBauteil3"
        Me.lab_MatBauteil3.Size = New System.Drawing.Size(272, 16)
        Me.lab_MatBauteil3.TabIndex = 1
        Me.lab_MatBauteil3.Text = "Material :"
        '
        'dd_MatBauteil3
        '
        Me.dd_MatBauteil3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dd_MatBauteil3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dd_MatBauteil3.Location = New System.Drawing.Point(8, 48)
        Me.dd_MatBauteil3.Name = "dd_MatBauteil3"
        Me.dd_MatBauteil3.Size = New System.Drawing.Size(276, 21)
        Me.dd_MatBauteil3.TabIndex = 0
        '
        'P02
        '
        Me.P02.Controls.Add(Me.grp25)
        Me.P02.Controls.Add(Me.grp24)
        Me.P02.Controls.Add(Me.grp23)
        Me.P02.Controls.Add(Me.grp22)
        Me.P02.Controls.Add(Me.grp21)
        Me.P02.Location = New System.Drawing.Point(20, 280)
        Me.P02.Name = "P02"
        Me.P02.Size = New System.Drawing.Size(640, 270)
        Me.P02.TabIndex = 3
        '
        'grp25
        '
        Me.grp25.Controls.Add(Me.txt_chk21)
        Me.grp25.Controls.Add(Me.chk_21)
        Me.grp25.Location = New System.Drawing.Point(325, 200)
        Me.grp25.Name = "grp25"
        Me.grp25.Size = New System.Drawing.Size(310, 48)
        Me.grp25.TabIndex = 4
        Me.grp25.TabStop = False
        Me.grp25.Text = "grp25"
        '
        'txt_chk21
        '
        Me.txt_chk21.DefaultValue = Nothing
        Me.txt_chk21.DiplayText = Nothing
        Me.txt_chk21.ErrorNr = 0
        Me.txt_chk21.Format = Nothing
        Me.txt_chk21.GrpIndex = 0
        Me.txt_chk21.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_chk21.Linked = Nothing
        Me.txt_chk21.Location = New System.Drawing.Point(245, 8)
        Me.txt_chk21.MaxDef = 0R
        Me.txt_chk21.MaxDefInclude = False
        Me.txt_chk21.MinDef = 0R
        Me.txt_chk21.MinDefInclude = False
        Me.txt_chk21.MustInput = False
        Me.txt_chk21.Name = "txt_chk21"
        Me.txt_chk21.Size = New System.Drawing.Size(55, 20)
        Me.txt_chk21.TabIndex = 79
        Me.txt_chk21.Tag = "chk_21"
        Me.txt_chk21.Text = "txt_chk21"
        Me.txt_chk21.Visible = False
        '
        'chk_21
        '
        Me.chk_21.Location = New System.Drawing.Point(8, 16)
        Me.chk_21.Name = "chk_21"
        Me.chk_21.Size = New System.Drawing.Size(288, 29)
        Me.chk_21.TabIndex = 78
        Me.chk_21.Text = "chk_21"
        '
        'grp24
        '
        Me.grp24.Controls.Add(Me.txt_ALFA1)
        Me.grp24.Controls.Add(Me.lab_t24index)
        Me.grp24.Controls.Add(Me.lab_t24unit)
        Me.grp24.Controls.Add(Me.lab_t24symbol)
        Me.grp24.Controls.Add(Me.lab_t24head)
        Me.grp24.Location = New System.Drawing.Point(5, 200)
        Me.grp24.Name = "grp24"
        Me.grp24.Size = New System.Drawing.Size(310, 48)
        Me.grp24.TabIndex = 3
        Me.grp24.TabStop = False
        Me.grp24.Text = "grp24"
        '
        'txt_ALFA1
        '
        Me.txt_ALFA1.DefaultValue = Nothing
        Me.txt_ALFA1.DiplayText = Nothing
        Me.txt_ALFA1.ErrorNr = 0
        Me.txt_ALFA1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ALFA1.Format = Nothing
        Me.txt_ALFA1.GrpIndex = 0
        Me.txt_ALFA1.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_ALFA1.Linked = Nothing
        Me.txt_ALFA1.Location = New System.Drawing.Point(220, 16)
        Me.txt_ALFA1.MaxDef = 0R
        Me.txt_ALFA1.MaxDefInclude = False
        Me.txt_ALFA1.MinDef = 0R
        Me.txt_ALFA1.MinDefInclude = False
        Me.txt_ALFA1.MustInput = False
        Me.txt_ALFA1.Name = "txt_ALFA1"
        Me.txt_ALFA1.Size = New System.Drawing.Size(42, 20)
        Me.txt_ALFA1.TabIndex = 0
        Me.txt_ALFA1.Text = "txt_ALFA1"
        '
        'lab_t24index
        '
        Me.lab_t24index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t24index.Location = New System.Drawing.Point(195, 28)
        Me.lab_t24index.Name = "lab_t24index"
        Me.lab_t24index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t24index.TabIndex = 38
        Me.lab_t24index.Text = "24"
        '
        'lab_t24unit
        '
        Me.lab_t24unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t24unit.Location = New System.Drawing.Point(280, 20)
        Me.lab_t24unit.Name = "lab_t24unit"
        Me.lab_t24unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t24unit.TabIndex = 37
        Me.lab_t24unit.Text = "24"
        '
        'lab_t24symbol
        '
        Me.lab_t24symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t24symbol.Location = New System.Drawing.Point(175, 20)
        Me.lab_t24symbol.Name = "lab_t24symbol"
        Me.lab_t24symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t24symbol.TabIndex = 36
        Me.lab_t24symbol.Text = "24"
        Me.lab_t24symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t24head
        '
        Me.lab_t24head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t24head.Location = New System.Drawing.Point(10, 20)
        Me.lab_t24head.Name = "lab_t24head"
        Me.lab_t24head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t24head.TabIndex = 35
        Me.lab_t24head.Text = "lab_t24head"
        '
        'grp23
        '
        Me.grp23.Controls.Add(Me.lab_t28head)
        Me.grp23.Controls.Add(Me.lab_t27head)
        Me.grp23.Controls.Add(Me.opt22)
        Me.grp23.Controls.Add(Me.opt21)
        Me.grp23.Controls.Add(Me.txt_tSt)
        Me.grp23.Controls.Add(Me.lab_t23index)
        Me.grp23.Controls.Add(Me.lab_t23unit)
        Me.grp23.Controls.Add(Me.lab_t23symbol)
        Me.grp23.Controls.Add(Me.lab_t23head)
        Me.grp23.Controls.Add(Me.txt_Stahlguete)
        Me.grp23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp23.Location = New System.Drawing.Point(16, 248)
        Me.grp23.Name = "grp23"
        Me.grp23.Size = New System.Drawing.Size(310, 180)
        Me.grp23.TabIndex = 2
        Me.grp23.TabStop = False
        Me.grp23.Text = "grp23"
        '
        'lab_t28head
        '
        Me.lab_t28head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t28head.Location = New System.Drawing.Point(15, 145)
        Me.lab_t28head.Name = "lab_t28head"
        Me.lab_t28head.Size = New System.Drawing.Size(80, 16)
        Me.lab_t28head.TabIndex = 38
        Me.lab_t28head.Text = "lab_t28head"
        Me.lab_t28head.Visible = False
        '
        'lab_t27head
        '
        Me.lab_t27head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t27head.Location = New System.Drawing.Point(15, 125)
        Me.lab_t27head.Name = "lab_t27head"
        Me.lab_t27head.Size = New System.Drawing.Size(80, 16)
        Me.lab_t27head.TabIndex = 37
        Me.lab_t27head.Text = "lab_t27head"
        Me.lab_t27head.Visible = False
        '
        'opt22
        '
        Me.opt22.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt22.Location = New System.Drawing.Point(5, 45)
        Me.opt22.Name = "opt22"
        Me.opt22.Size = New System.Drawing.Size(300, 25)
        Me.opt22.TabIndex = 1
        Me.opt22.Tag = "360"
        Me.opt22.Text = "opt22"
        '
        'opt21
        '
        Me.opt21.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt21.Location = New System.Drawing.Point(5, 20)
        Me.opt21.Name = "opt21"
        Me.opt21.Size = New System.Drawing.Size(300, 25)
        Me.opt21.TabIndex = 0
        Me.opt21.Tag = "240"
        Me.opt21.Text = "opt21"
        '
        'txt_tSt
        '
        Me.txt_tSt.DefaultValue = Nothing
        Me.txt_tSt.DiplayText = Nothing
        Me.txt_tSt.ErrorNr = 0
        Me.txt_tSt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_tSt.Format = Nothing
        Me.txt_tSt.GrpIndex = 0
        Me.txt_tSt.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_tSt.Linked = Nothing
        Me.txt_tSt.Location = New System.Drawing.Point(220, 90)
        Me.txt_tSt.MaxDef = 0R
        Me.txt_tSt.MaxDefInclude = False
        Me.txt_tSt.MinDef = 0R
        Me.txt_tSt.MinDefInclude = False
        Me.txt_tSt.MustInput = False
        Me.txt_tSt.Name = "txt_tSt"
        Me.txt_tSt.Size = New System.Drawing.Size(42, 20)
        Me.txt_tSt.TabIndex = 2
        Me.txt_tSt.Text = "txt_tSt"
        '
        'lab_t23index
        '
        Me.lab_t23index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t23index.Location = New System.Drawing.Point(200, 105)
        Me.lab_t23index.Name = "lab_t23index"
        Me.lab_t23index.Size = New System.Drawing.Size(16, 16)
        Me.lab_t23index.TabIndex = 33
        Me.lab_t23index.Text = "23"
        '
        'lab_t23unit
        '
        Me.lab_t23unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t23unit.Location = New System.Drawing.Point(275, 95)
        Me.lab_t23unit.Name = "lab_t23unit"
        Me.lab_t23unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t23unit.TabIndex = 32
        Me.lab_t23unit.Text = "23"
        '
        'lab_t23symbol
        '
        Me.lab_t23symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t23symbol.Location = New System.Drawing.Point(190, 95)
        Me.lab_t23symbol.Name = "lab_t23symbol"
        Me.lab_t23symbol.Size = New System.Drawing.Size(16, 16)
        Me.lab_t23symbol.TabIndex = 31
        Me.lab_t23symbol.Text = "23"
        '
        'lab_t23head
        '
        Me.lab_t23head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t23head.Location = New System.Drawing.Point(15, 95)
        Me.lab_t23head.Name = "lab_t23head"
        Me.lab_t23head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t23head.TabIndex = 30
        Me.lab_t23head.Text = "lab_t23head"
        '
        'txt_Stahlguete
        '
        Me.txt_Stahlguete.DefaultValue = Nothing
        Me.txt_Stahlguete.DiplayText = Nothing
        Me.txt_Stahlguete.ErrorNr = 0
        Me.txt_Stahlguete.Format = Nothing
        Me.txt_Stahlguete.GrpIndex = 0
        Me.txt_Stahlguete.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_Stahlguete.Linked = Nothing
        Me.txt_Stahlguete.Location = New System.Drawing.Point(260, 130)
        Me.txt_Stahlguete.MaxDef = 0R
        Me.txt_Stahlguete.MaxDefInclude = False
        Me.txt_Stahlguete.MinDef = 0R
        Me.txt_Stahlguete.MinDefInclude = False
        Me.txt_Stahlguete.MustInput = False
        Me.txt_Stahlguete.Name = "txt_Stahlguete"
        Me.txt_Stahlguete.Size = New System.Drawing.Size(40, 21)
        Me.txt_Stahlguete.TabIndex = 26
        Me.txt_Stahlguete.Tag = "RadioButton"
        Me.txt_Stahlguete.Text = "txt_Stahlguete"
        Me.txt_Stahlguete.Visible = False
        '
        'grp22
        '
        Me.grp22.Controls.Add(Me.lab_t26head)
        Me.grp22.Controls.Add(Me.lab_t25head)
        Me.grp22.Controls.Add(Me.txt_t2)
        Me.grp22.Controls.Add(Me.lab_t22index)
        Me.grp22.Controls.Add(Me.lab_t22unit)
        Me.grp22.Controls.Add(Me.lab_t22symbol)
        Me.grp22.Controls.Add(Me.lab_t22head)
        Me.grp22.Controls.Add(Me.txt_FKLBauteil2)
        Me.grp22.Controls.Add(Me.txt_MatBauteil2)
        Me.grp22.Controls.Add(Me.lab_FKLBauteil2)
        Me.grp22.Controls.Add(Me.dd_FKLBauteil2)
        Me.grp22.Controls.Add(Me.lab_MatBauteil2)
        Me.grp22.Controls.Add(Me.dd_MatBauteil2)
        Me.grp22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp22.Location = New System.Drawing.Point(325, 5)
        Me.grp22.Name = "grp22"
        Me.grp22.Size = New System.Drawing.Size(310, 180)
        Me.grp22.TabIndex = 1
        Me.grp22.TabStop = False
        Me.grp22.Text = "grp22"
        '
        'lab_t26head
        '
        Me.lab_t26head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t26head.Location = New System.Drawing.Point(160, 12)
        Me.lab_t26head.Name = "lab_t26head"
        Me.lab_t26head.Size = New System.Drawing.Size(64, 16)
        Me.lab_t26head.TabIndex = 36
        Me.lab_t26head.Text = "lab_t26head"
        Me.lab_t26head.Visible = False
        '
        'lab_t25head
        '
        Me.lab_t25head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t25head.Location = New System.Drawing.Point(88, 12)
        Me.lab_t25head.Name = "lab_t25head"
        Me.lab_t25head.Size = New System.Drawing.Size(64, 16)
        Me.lab_t25head.TabIndex = 35
        Me.lab_t25head.Text = "lab_t25head"
        Me.lab_t25head.Visible = False
        '
        'txt_t2
        '
        Me.txt_t2.DefaultValue = Nothing
        Me.txt_t2.DiplayText = Nothing
        Me.txt_t2.ErrorNr = 0
        Me.txt_t2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_t2.Format = Nothing
        Me.txt_t2.GrpIndex = 0
        Me.txt_t2.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_t2.Linked = Nothing
        Me.txt_t2.Location = New System.Drawing.Point(217, 148)
        Me.txt_t2.MaxDef = 0R
        Me.txt_t2.MaxDefInclude = False
        Me.txt_t2.MinDef = 0R
        Me.txt_t2.MinDefInclude = False
        Me.txt_t2.MustInput = False
        Me.txt_t2.Name = "txt_t2"
        Me.txt_t2.Size = New System.Drawing.Size(42, 20)
        Me.txt_t2.TabIndex = 2
        Me.txt_t2.Text = "txt_t2"
        '
        'lab_t22index
        '
        Me.lab_t22index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t22index.Location = New System.Drawing.Point(192, 160)
        Me.lab_t22index.Name = "lab_t22index"
        Me.lab_t22index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t22index.TabIndex = 33
        Me.lab_t22index.Text = "22"
        '
        'lab_t22unit
        '
        Me.lab_t22unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t22unit.Location = New System.Drawing.Point(277, 152)
        Me.lab_t22unit.Name = "lab_t22unit"
        Me.lab_t22unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t22unit.TabIndex = 32
        Me.lab_t22unit.Text = "22"
        '
        'lab_t22symbol
        '
        Me.lab_t22symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t22symbol.Location = New System.Drawing.Point(172, 152)
        Me.lab_t22symbol.Name = "lab_t22symbol"
        Me.lab_t22symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t22symbol.TabIndex = 31
        Me.lab_t22symbol.Text = "22"
        Me.lab_t22symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t22head
        '
        Me.lab_t22head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t22head.Location = New System.Drawing.Point(7, 152)
        Me.lab_t22head.Name = "lab_t22head"
        Me.lab_t22head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t22head.TabIndex = 30
        Me.lab_t22head.Text = "lab_t22head"
        '
        'txt_FKLBauteil2
        '
        Me.txt_FKLBauteil2.DefaultValue = Nothing
        Me.txt_FKLBauteil2.DiplayText = Nothing
        Me.txt_FKLBauteil2.ErrorNr = 0
        Me.txt_FKLBauteil2.Format = Nothing
        Me.txt_FKLBauteil2.GrpIndex = 0
        Me.txt_FKLBauteil2.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_FKLBauteil2.Linked = Nothing
        Me.txt_FKLBauteil2.Location = New System.Drawing.Point(268, 80)
        Me.txt_FKLBauteil2.MaxDef = 0R
        Me.txt_FKLBauteil2.MaxDefInclude = False
        Me.txt_FKLBauteil2.MinDef = 0R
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
        Me.txt_MatBauteil2.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_MatBauteil2.Linked = Nothing
        Me.txt_MatBauteil2.Location = New System.Drawing.Point(268, 24)
        Me.txt_MatBauteil2.MaxDef = 0R
        Me.txt_MatBauteil2.MaxDefInclude = False
        Me.txt_MatBauteil2.MinDef = 0R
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
        Me.lab_FKLBauteil2.Location = New System.Drawing.Point(8, 84)
        Me.lab_FKLBauteil2.Name = "lab_FKLBauteil2"
        Me.lab_FKLBauteil2.Size = New System.Drawing.Size(272, 16)
        Me.lab_FKLBauteil2.TabIndex = 3
        Me.lab_FKLBauteil2.Text = "lab_FKLBauteil2"
        '
        'dd_FKLBauteil2
        '
        Me.dd_FKLBauteil2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dd_FKLBauteil2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dd_FKLBauteil2.Location = New System.Drawing.Point(8, 104)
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
        'grp21
        '
        Me.grp21.Controls.Add(Me.lab_t210head)
        Me.grp21.Controls.Add(Me.lab_t29head)
        Me.grp21.Controls.Add(Me.txt_t1)
        Me.grp21.Controls.Add(Me.lab_t21index)
        Me.grp21.Controls.Add(Me.lab_t21unit)
        Me.grp21.Controls.Add(Me.lab_t21symbol)
        Me.grp21.Controls.Add(Me.lab_t21head)
        Me.grp21.Controls.Add(Me.txt_FKLBauteil1)
        Me.grp21.Controls.Add(Me.txt_MatBauteil1)
        Me.grp21.Controls.Add(Me.lab_FKLBauteil1)
        Me.grp21.Controls.Add(Me.dd_FKLBauteil1)
        Me.grp21.Controls.Add(Me.lab_MatBauteil1)
        Me.grp21.Controls.Add(Me.dd_MatBauteil1)
        Me.grp21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp21.Location = New System.Drawing.Point(5, 5)
        Me.grp21.Name = "grp21"
        Me.grp21.Size = New System.Drawing.Size(310, 180)
        Me.grp21.TabIndex = 0
        Me.grp21.TabStop = False
        Me.grp21.Text = "grp21"
        '
        'lab_t210head
        '
        Me.lab_t210head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t210head.Location = New System.Drawing.Point(168, 12)
        Me.lab_t210head.Name = "lab_t210head"
        Me.lab_t210head.Size = New System.Drawing.Size(64, 16)
        Me.lab_t210head.TabIndex = 38
        Me.lab_t210head.Text = "lab_t210head"
        Me.lab_t210head.Visible = False
        '
        'lab_t29head
        '
        Me.lab_t29head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t29head.Location = New System.Drawing.Point(96, 12)
        Me.lab_t29head.Name = "lab_t29head"
        Me.lab_t29head.Size = New System.Drawing.Size(64, 16)
        Me.lab_t29head.TabIndex = 37
        Me.lab_t29head.Text = "lab_t29head"
        Me.lab_t29head.Visible = False
        '
        'txt_t1
        '
        Me.txt_t1.DefaultValue = Nothing
        Me.txt_t1.DiplayText = Nothing
        Me.txt_t1.ErrorNr = 0
        Me.txt_t1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_t1.Format = Nothing
        Me.txt_t1.GrpIndex = 0
        Me.txt_t1.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_t1.Linked = Nothing
        Me.txt_t1.Location = New System.Drawing.Point(217, 148)
        Me.txt_t1.MaxDef = 0R
        Me.txt_t1.MaxDefInclude = False
        Me.txt_t1.MinDef = 0R
        Me.txt_t1.MinDefInclude = False
        Me.txt_t1.MustInput = False
        Me.txt_t1.Name = "txt_t1"
        Me.txt_t1.Size = New System.Drawing.Size(42, 20)
        Me.txt_t1.TabIndex = 2
        Me.txt_t1.Text = "txt_t1"
        '
        'lab_t21index
        '
        Me.lab_t21index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t21index.Location = New System.Drawing.Point(192, 160)
        Me.lab_t21index.Name = "lab_t21index"
        Me.lab_t21index.Size = New System.Drawing.Size(20, 16)
        Me.lab_t21index.TabIndex = 33
        Me.lab_t21index.Text = "21"
        '
        'lab_t21unit
        '
        Me.lab_t21unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t21unit.Location = New System.Drawing.Point(277, 152)
        Me.lab_t21unit.Name = "lab_t21unit"
        Me.lab_t21unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t21unit.TabIndex = 32
        Me.lab_t21unit.Text = "21"
        '
        'lab_t21symbol
        '
        Me.lab_t21symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t21symbol.Location = New System.Drawing.Point(172, 152)
        Me.lab_t21symbol.Name = "lab_t21symbol"
        Me.lab_t21symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t21symbol.TabIndex = 31
        Me.lab_t21symbol.Text = "21"
        Me.lab_t21symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t21head
        '
        Me.lab_t21head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t21head.Location = New System.Drawing.Point(7, 152)
        Me.lab_t21head.Name = "lab_t21head"
        Me.lab_t21head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t21head.TabIndex = 30
        Me.lab_t21head.Text = "lab_t21head"
        '
        'txt_FKLBauteil1
        '
        Me.txt_FKLBauteil1.DefaultValue = Nothing
        Me.txt_FKLBauteil1.DiplayText = Nothing
        Me.txt_FKLBauteil1.ErrorNr = 0
        Me.txt_FKLBauteil1.Format = Nothing
        Me.txt_FKLBauteil1.GrpIndex = 0
        Me.txt_FKLBauteil1.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_FKLBauteil1.Linked = Nothing
        Me.txt_FKLBauteil1.Location = New System.Drawing.Point(268, 80)
        Me.txt_FKLBauteil1.MaxDef = 0R
        Me.txt_FKLBauteil1.MaxDefInclude = False
        Me.txt_FKLBauteil1.MinDef = 0R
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
        Me.txt_MatBauteil1.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_MatBauteil1.Linked = Nothing
        Me.txt_MatBauteil1.Location = New System.Drawing.Point(268, 24)
        Me.txt_MatBauteil1.MaxDef = 0R
        Me.txt_MatBauteil1.MaxDefInclude = False
        Me.txt_MatBauteil1.MinDef = 0R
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
        'P01
        '
        Me.P01.Controls.Add(Me.grp16)
        Me.P01.Controls.Add(Me.grp15)
        Me.P01.Controls.Add(Me.grp14)
        Me.P01.Controls.Add(Me.grp13)
        Me.P01.Controls.Add(Me.lab_t14head)
        Me.P01.Controls.Add(Me.lab_t13head)
        Me.P01.Controls.Add(Me.lab_t12head)
        Me.P01.Controls.Add(Me.lab_t11head)
        Me.P01.Controls.Add(Me.grp12)
        Me.P01.Controls.Add(Me.grp11)
        Me.P01.Location = New System.Drawing.Point(20, 5)
        Me.P01.Name = "P01"
        Me.P01.Size = New System.Drawing.Size(640, 270)
        Me.P01.TabIndex = 1
        '
        'grp16
        '
        Me.grp16.Controls.Add(Me.txt_Klammer)
        Me.grp16.Controls.Add(Me.opt18B)
        Me.grp16.Controls.Add(Me.opt18A)
        Me.grp16.Location = New System.Drawing.Point(325, 85)
        Me.grp16.Name = "grp16"
        Me.grp16.Size = New System.Drawing.Size(310, 75)
        Me.grp16.TabIndex = 18
        Me.grp16.TabStop = False
        Me.grp16.Text = "grp16"
        '
        'txt_Klammer
        '
        Me.txt_Klammer.DefaultValue = Nothing
        Me.txt_Klammer.DiplayText = Nothing
        Me.txt_Klammer.ErrorNr = 0
        Me.txt_Klammer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Klammer.Format = Nothing
        Me.txt_Klammer.GrpIndex = 0
        Me.txt_Klammer.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_Klammer.Linked = Nothing
        Me.txt_Klammer.Location = New System.Drawing.Point(260, 5)
        Me.txt_Klammer.MaxDef = 0R
        Me.txt_Klammer.MaxDefInclude = False
        Me.txt_Klammer.MinDef = 0R
        Me.txt_Klammer.MinDefInclude = False
        Me.txt_Klammer.MustInput = False
        Me.txt_Klammer.Name = "txt_Klammer"
        Me.txt_Klammer.Size = New System.Drawing.Size(42, 20)
        Me.txt_Klammer.TabIndex = 34
        Me.txt_Klammer.Tag = "RadioButton"
        Me.txt_Klammer.Visible = False
        '
        'opt18B
        '
        Me.opt18B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt18B.Location = New System.Drawing.Point(5, 45)
        Me.opt18B.Name = "opt18B"
        Me.opt18B.Size = New System.Drawing.Size(300, 25)
        Me.opt18B.TabIndex = 33
        Me.opt18B.Tag = "2"
        Me.opt18B.Text = "opt18B"
        Me.opt18B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt18A
        '
        Me.opt18A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt18A.Location = New System.Drawing.Point(5, 20)
        Me.opt18A.Name = "opt18A"
        Me.opt18A.Size = New System.Drawing.Size(300, 25)
        Me.opt18A.TabIndex = 32
        Me.opt18A.Tag = "1"
        Me.opt18A.Text = "opt18A"
        Me.opt18A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp15
        '
        Me.grp15.Controls.Add(Me.opt17C)
        Me.grp15.Controls.Add(Me.opt17B)
        Me.grp15.Controls.Add(Me.txt_ZS)
        Me.grp15.Controls.Add(Me.opt17A)
        Me.grp15.Location = New System.Drawing.Point(325, 165)
        Me.grp15.Name = "grp15"
        Me.grp15.Size = New System.Drawing.Size(310, 100)
        Me.grp15.TabIndex = 17
        Me.grp15.TabStop = False
        Me.grp15.Text = "grp15"
        '
        'opt17C
        '
        Me.opt17C.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt17C.Location = New System.Drawing.Point(5, 70)
        Me.opt17C.Name = "opt17C"
        Me.opt17C.Size = New System.Drawing.Size(300, 25)
        Me.opt17C.TabIndex = 35
        Me.opt17C.Tag = "2"
        Me.opt17C.Text = "opt17C"
        Me.opt17C.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt17B
        '
        Me.opt17B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt17B.Location = New System.Drawing.Point(5, 45)
        Me.opt17B.Name = "opt17B"
        Me.opt17B.Size = New System.Drawing.Size(300, 25)
        Me.opt17B.TabIndex = 34
        Me.opt17B.Tag = "1"
        Me.opt17B.Text = "opt17B"
        Me.opt17B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt_ZS
        '
        Me.txt_ZS.DefaultValue = Nothing
        Me.txt_ZS.DiplayText = Nothing
        Me.txt_ZS.ErrorNr = 0
        Me.txt_ZS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ZS.Format = Nothing
        Me.txt_ZS.GrpIndex = 0
        Me.txt_ZS.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_ZS.Linked = Nothing
        Me.txt_ZS.Location = New System.Drawing.Point(260, 5)
        Me.txt_ZS.MaxDef = 0R
        Me.txt_ZS.MaxDefInclude = False
        Me.txt_ZS.MinDef = 0R
        Me.txt_ZS.MinDefInclude = False
        Me.txt_ZS.MustInput = False
        Me.txt_ZS.Name = "txt_ZS"
        Me.txt_ZS.Size = New System.Drawing.Size(42, 20)
        Me.txt_ZS.TabIndex = 33
        Me.txt_ZS.Tag = "RadioButton"
        Me.txt_ZS.Visible = False
        '
        'opt17A
        '
        Me.opt17A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt17A.Location = New System.Drawing.Point(5, 20)
        Me.opt17A.Name = "opt17A"
        Me.opt17A.Size = New System.Drawing.Size(300, 25)
        Me.opt17A.TabIndex = 32
        Me.opt17A.Tag = "0"
        Me.opt17A.Text = "opt17A"
        Me.opt17A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp14
        '
        Me.grp14.Controls.Add(Me.txt_Scherfugen)
        Me.grp14.Controls.Add(Me.opt12B)
        Me.grp14.Controls.Add(Me.opt12A)
        Me.grp14.Location = New System.Drawing.Point(10, 85)
        Me.grp14.Name = "grp14"
        Me.grp14.Size = New System.Drawing.Size(310, 75)
        Me.grp14.TabIndex = 1
        Me.grp14.TabStop = False
        Me.grp14.Text = "grp14"
        '
        'txt_Scherfugen
        '
        Me.txt_Scherfugen.DefaultValue = Nothing
        Me.txt_Scherfugen.DiplayText = Nothing
        Me.txt_Scherfugen.ErrorNr = 0
        Me.txt_Scherfugen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Scherfugen.Format = Nothing
        Me.txt_Scherfugen.GrpIndex = 0
        Me.txt_Scherfugen.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_Scherfugen.Linked = Nothing
        Me.txt_Scherfugen.Location = New System.Drawing.Point(260, 5)
        Me.txt_Scherfugen.MaxDef = 0R
        Me.txt_Scherfugen.MaxDefInclude = False
        Me.txt_Scherfugen.MinDef = 0R
        Me.txt_Scherfugen.MinDefInclude = False
        Me.txt_Scherfugen.MustInput = False
        Me.txt_Scherfugen.Name = "txt_Scherfugen"
        Me.txt_Scherfugen.Size = New System.Drawing.Size(42, 20)
        Me.txt_Scherfugen.TabIndex = 31
        Me.txt_Scherfugen.Tag = "RadioButton"
        Me.txt_Scherfugen.Visible = False
        '
        'opt12B
        '
        Me.opt12B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt12B.Location = New System.Drawing.Point(5, 45)
        Me.opt12B.Name = "opt12B"
        Me.opt12B.Size = New System.Drawing.Size(300, 25)
        Me.opt12B.TabIndex = 1
        Me.opt12B.Tag = "2"
        Me.opt12B.Text = "opt12B"
        Me.opt12B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt12A
        '
        Me.opt12A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt12A.Location = New System.Drawing.Point(5, 20)
        Me.opt12A.Name = "opt12A"
        Me.opt12A.Size = New System.Drawing.Size(300, 25)
        Me.opt12A.TabIndex = 0
        Me.opt12A.Tag = "1"
        Me.opt12A.Text = "opt12A"
        Me.opt12A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp13
        '
        Me.grp13.Controls.Add(Me.txt_BetaSr)
        Me.grp13.Controls.Add(Me.lab_t16index)
        Me.grp13.Controls.Add(Me.lab_t16unit)
        Me.grp13.Controls.Add(Me.lab_t16symbol)
        Me.grp13.Controls.Add(Me.lab_t16head)
        Me.grp13.Controls.Add(Me.txt_sVM)
        Me.grp13.Controls.Add(Me.lab_t15index)
        Me.grp13.Controls.Add(Me.lab_t15unit)
        Me.grp13.Controls.Add(Me.lab_t15symbol)
        Me.grp13.Controls.Add(Me.lab_t15head)
        Me.grp13.Controls.Add(Me.txt_Vorgebohrt)
        Me.grp13.Controls.Add(Me.opt16B)
        Me.grp13.Controls.Add(Me.opt16A)
        Me.grp13.Location = New System.Drawing.Point(325, 5)
        Me.grp13.Name = "grp13"
        Me.grp13.Size = New System.Drawing.Size(310, 75)
        Me.grp13.TabIndex = 3
        Me.grp13.TabStop = False
        Me.grp13.Text = "grp13"
        '
        'txt_BetaSr
        '
        Me.txt_BetaSr.DefaultValue = Nothing
        Me.txt_BetaSr.DiplayText = Nothing
        Me.txt_BetaSr.ErrorNr = 0
        Me.txt_BetaSr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_BetaSr.Format = Nothing
        Me.txt_BetaSr.GrpIndex = 0
        Me.txt_BetaSr.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_BetaSr.Linked = Nothing
        Me.txt_BetaSr.Location = New System.Drawing.Point(215, 110)
        Me.txt_BetaSr.MaxDef = 0R
        Me.txt_BetaSr.MaxDefInclude = False
        Me.txt_BetaSr.MinDef = 0R
        Me.txt_BetaSr.MinDefInclude = False
        Me.txt_BetaSr.MustInput = False
        Me.txt_BetaSr.Name = "txt_BetaSr"
        Me.txt_BetaSr.Size = New System.Drawing.Size(42, 20)
        Me.txt_BetaSr.TabIndex = 3
        Me.txt_BetaSr.Text = "txt_BetaSr"
        '
        'lab_t16index
        '
        Me.lab_t16index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t16index.Location = New System.Drawing.Point(195, 125)
        Me.lab_t16index.Name = "lab_t16index"
        Me.lab_t16index.Size = New System.Drawing.Size(23, 16)
        Me.lab_t16index.TabIndex = 44
        Me.lab_t16index.Text = "16"
        '
        'lab_t16unit
        '
        Me.lab_t16unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t16unit.Location = New System.Drawing.Point(280, 115)
        Me.lab_t16unit.Name = "lab_t16unit"
        Me.lab_t16unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t16unit.TabIndex = 43
        Me.lab_t16unit.Text = "16"
        '
        'lab_t16symbol
        '
        Me.lab_t16symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t16symbol.Location = New System.Drawing.Point(170, 115)
        Me.lab_t16symbol.Name = "lab_t16symbol"
        Me.lab_t16symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t16symbol.TabIndex = 42
        Me.lab_t16symbol.Text = "16"
        Me.lab_t16symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t16head
        '
        Me.lab_t16head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t16head.Location = New System.Drawing.Point(10, 115)
        Me.lab_t16head.Name = "lab_t16head"
        Me.lab_t16head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t16head.TabIndex = 41
        Me.lab_t16head.Text = "lab_t16head"
        '
        'txt_sVM
        '
        Me.txt_sVM.DefaultValue = Nothing
        Me.txt_sVM.DiplayText = Nothing
        Me.txt_sVM.ErrorNr = 0
        Me.txt_sVM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_sVM.Format = Nothing
        Me.txt_sVM.GrpIndex = 0
        Me.txt_sVM.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_sVM.Linked = Nothing
        Me.txt_sVM.Location = New System.Drawing.Point(215, 75)
        Me.txt_sVM.MaxDef = 0R
        Me.txt_sVM.MaxDefInclude = False
        Me.txt_sVM.MinDef = 0R
        Me.txt_sVM.MinDefInclude = False
        Me.txt_sVM.MustInput = False
        Me.txt_sVM.Name = "txt_sVM"
        Me.txt_sVM.Size = New System.Drawing.Size(42, 20)
        Me.txt_sVM.TabIndex = 2
        Me.txt_sVM.Text = "txt_sVM"
        '
        'lab_t15index
        '
        Me.lab_t15index.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t15index.Location = New System.Drawing.Point(195, 90)
        Me.lab_t15index.Name = "lab_t15index"
        Me.lab_t15index.Size = New System.Drawing.Size(23, 16)
        Me.lab_t15index.TabIndex = 39
        Me.lab_t15index.Text = "15"
        '
        'lab_t15unit
        '
        Me.lab_t15unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t15unit.Location = New System.Drawing.Point(280, 80)
        Me.lab_t15unit.Name = "lab_t15unit"
        Me.lab_t15unit.Size = New System.Drawing.Size(25, 16)
        Me.lab_t15unit.TabIndex = 38
        Me.lab_t15unit.Text = "15"
        '
        'lab_t15symbol
        '
        Me.lab_t15symbol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t15symbol.Location = New System.Drawing.Point(170, 80)
        Me.lab_t15symbol.Name = "lab_t15symbol"
        Me.lab_t15symbol.Size = New System.Drawing.Size(20, 16)
        Me.lab_t15symbol.TabIndex = 37
        Me.lab_t15symbol.Text = "15"
        Me.lab_t15symbol.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lab_t15head
        '
        Me.lab_t15head.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_t15head.Location = New System.Drawing.Point(10, 80)
        Me.lab_t15head.Name = "lab_t15head"
        Me.lab_t15head.Size = New System.Drawing.Size(175, 16)
        Me.lab_t15head.TabIndex = 36
        Me.lab_t15head.Text = "lab_t15head"
        '
        'txt_Vorgebohrt
        '
        Me.txt_Vorgebohrt.DefaultValue = Nothing
        Me.txt_Vorgebohrt.DiplayText = Nothing
        Me.txt_Vorgebohrt.ErrorNr = 0
        Me.txt_Vorgebohrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Vorgebohrt.Format = Nothing
        Me.txt_Vorgebohrt.GrpIndex = 0
        Me.txt_Vorgebohrt.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_Vorgebohrt.Linked = Nothing
        Me.txt_Vorgebohrt.Location = New System.Drawing.Point(260, 5)
        Me.txt_Vorgebohrt.MaxDef = 0R
        Me.txt_Vorgebohrt.MaxDefInclude = False
        Me.txt_Vorgebohrt.MinDef = 0R
        Me.txt_Vorgebohrt.MinDefInclude = False
        Me.txt_Vorgebohrt.MustInput = False
        Me.txt_Vorgebohrt.Name = "txt_Vorgebohrt"
        Me.txt_Vorgebohrt.Size = New System.Drawing.Size(42, 20)
        Me.txt_Vorgebohrt.TabIndex = 31
        Me.txt_Vorgebohrt.Tag = "RadioButton"
        Me.txt_Vorgebohrt.Visible = False
        '
        'opt16B
        '
        Me.opt16B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt16B.Location = New System.Drawing.Point(5, 45)
        Me.opt16B.Name = "opt16B"
        Me.opt16B.Size = New System.Drawing.Size(300, 25)
        Me.opt16B.TabIndex = 1
        Me.opt16B.Tag = "2"
        Me.opt16B.Text = "opt16B"
        Me.opt16B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt16A
        '
        Me.opt16A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt16A.Location = New System.Drawing.Point(5, 20)
        Me.opt16A.Name = "opt16A"
        Me.opt16A.Size = New System.Drawing.Size(300, 25)
        Me.opt16A.TabIndex = 0
        Me.opt16A.Tag = "1"
        Me.opt16A.Text = "opt16A"
        Me.opt16A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_t14head
        '
        Me.lab_t14head.Location = New System.Drawing.Point(560, 275)
        Me.lab_t14head.Name = "lab_t14head"
        Me.lab_t14head.Size = New System.Drawing.Size(55, 15)
        Me.lab_t14head.TabIndex = 16
        Me.lab_t14head.Text = "lab_t14head"
        Me.lab_t14head.Visible = False
        '
        'lab_t13head
        '
        Me.lab_t13head.Location = New System.Drawing.Point(495, 275)
        Me.lab_t13head.Name = "lab_t13head"
        Me.lab_t13head.Size = New System.Drawing.Size(55, 15)
        Me.lab_t13head.TabIndex = 15
        Me.lab_t13head.Text = "lab_t13head"
        Me.lab_t13head.Visible = False
        '
        'lab_t12head
        '
        Me.lab_t12head.Location = New System.Drawing.Point(420, 275)
        Me.lab_t12head.Name = "lab_t12head"
        Me.lab_t12head.Size = New System.Drawing.Size(65, 15)
        Me.lab_t12head.TabIndex = 14
        Me.lab_t12head.Text = "lab_t12head"
        Me.lab_t12head.Visible = False
        '
        'lab_t11head
        '
        Me.lab_t11head.Location = New System.Drawing.Point(345, 275)
        Me.lab_t11head.Name = "lab_t11head"
        Me.lab_t11head.Size = New System.Drawing.Size(65, 15)
        Me.lab_t11head.TabIndex = 13
        Me.lab_t11head.Text = "lab_t11head"
        Me.lab_t11head.Visible = False
        '
        'grp12
        '
        Me.grp12.Controls.Add(Me.txt_Schichtfolge)
        Me.grp12.Controls.Add(Me.opt15)
        Me.grp12.Controls.Add(Me.opt14)
        Me.grp12.Controls.Add(Me.opt13)
        Me.grp12.Location = New System.Drawing.Point(10, 165)
        Me.grp12.Name = "grp12"
        Me.grp12.Size = New System.Drawing.Size(310, 100)
        Me.grp12.TabIndex = 2
        Me.grp12.TabStop = False
        Me.grp12.Text = "grp12"
        '
        'txt_Schichtfolge
        '
        Me.txt_Schichtfolge.DefaultValue = Nothing
        Me.txt_Schichtfolge.DiplayText = Nothing
        Me.txt_Schichtfolge.ErrorNr = 0
        Me.txt_Schichtfolge.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Schichtfolge.Format = Nothing
        Me.txt_Schichtfolge.GrpIndex = 0
        Me.txt_Schichtfolge.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_Schichtfolge.Linked = Nothing
        Me.txt_Schichtfolge.Location = New System.Drawing.Point(255, 5)
        Me.txt_Schichtfolge.MaxDef = 0R
        Me.txt_Schichtfolge.MaxDefInclude = False
        Me.txt_Schichtfolge.MinDef = 0R
        Me.txt_Schichtfolge.MinDefInclude = False
        Me.txt_Schichtfolge.MustInput = False
        Me.txt_Schichtfolge.Name = "txt_Schichtfolge"
        Me.txt_Schichtfolge.Size = New System.Drawing.Size(42, 20)
        Me.txt_Schichtfolge.TabIndex = 32
        Me.txt_Schichtfolge.Tag = "RadioButton"
        Me.txt_Schichtfolge.Visible = False
        '
        'opt15
        '
        Me.opt15.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt15.Location = New System.Drawing.Point(5, 70)
        Me.opt15.Name = "opt15"
        Me.opt15.Size = New System.Drawing.Size(300, 25)
        Me.opt15.TabIndex = 2
        Me.opt15.Tag = "HS"
        Me.opt15.Text = "opt15"
        Me.opt15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt14
        '
        Me.opt14.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt14.Location = New System.Drawing.Point(5, 45)
        Me.opt14.Name = "opt14"
        Me.opt14.Size = New System.Drawing.Size(300, 25)
        Me.opt14.TabIndex = 1
        Me.opt14.Tag = "SH"
        Me.opt14.Text = "opt14"
        Me.opt14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt13
        '
        Me.opt13.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt13.Location = New System.Drawing.Point(5, 20)
        Me.opt13.Name = "opt13"
        Me.opt13.Size = New System.Drawing.Size(300, 25)
        Me.opt13.TabIndex = 0
        Me.opt13.Tag = "HH"
        Me.opt13.Text = "opt13"
        Me.opt13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grp11
        '
        Me.grp11.Controls.Add(Me.txt_Schnittigkeit)
        Me.grp11.Controls.Add(Me.opt11B)
        Me.grp11.Controls.Add(Me.opt11A)
        Me.grp11.Location = New System.Drawing.Point(10, 5)
        Me.grp11.Name = "grp11"
        Me.grp11.Size = New System.Drawing.Size(310, 75)
        Me.grp11.TabIndex = 0
        Me.grp11.TabStop = False
        Me.grp11.Text = "grp11"
        '
        'txt_Schnittigkeit
        '
        Me.txt_Schnittigkeit.DefaultValue = Nothing
        Me.txt_Schnittigkeit.DiplayText = Nothing
        Me.txt_Schnittigkeit.ErrorNr = 0
        Me.txt_Schnittigkeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Schnittigkeit.Format = Nothing
        Me.txt_Schnittigkeit.GrpIndex = 0
        Me.txt_Schnittigkeit.InputTyp = MyControls.MyTextBox.InputTypen.Zahleneingabe_nur_Positiv
        Me.txt_Schnittigkeit.Linked = Nothing
        Me.txt_Schnittigkeit.Location = New System.Drawing.Point(260, 5)
        Me.txt_Schnittigkeit.MaxDef = 0R
        Me.txt_Schnittigkeit.MaxDefInclude = False
        Me.txt_Schnittigkeit.MinDef = 0R
        Me.txt_Schnittigkeit.MinDefInclude = False
        Me.txt_Schnittigkeit.MustInput = False
        Me.txt_Schnittigkeit.Name = "txt_Schnittigkeit"
        Me.txt_Schnittigkeit.Size = New System.Drawing.Size(42, 20)
        Me.txt_Schnittigkeit.TabIndex = 31
        Me.txt_Schnittigkeit.Tag = "RadioButton"
        Me.txt_Schnittigkeit.Visible = False
        '
        'opt11B
        '
        Me.opt11B.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt11B.Location = New System.Drawing.Point(5, 45)
        Me.opt11B.Name = "opt11B"
        Me.opt11B.Size = New System.Drawing.Size(300, 25)
        Me.opt11B.TabIndex = 1
        Me.opt11B.Tag = "2"
        Me.opt11B.Text = "opt11B"
        Me.opt11B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'opt11A
        '
        Me.opt11A.Appearance = System.Windows.Forms.Appearance.Button
        Me.opt11A.Location = New System.Drawing.Point(5, 20)
        Me.opt11A.Name = "opt11A"
        Me.opt11A.Size = New System.Drawing.Size(300, 25)
        Me.opt11A.TabIndex = 0
        Me.opt11A.Tag = "1"
        Me.opt11A.Text = "opt11A"
        Me.opt11A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_M03_1
        '
        Me.pic_M03_1.Image = CType(resources.GetObject("pic_M03_1.Image"), System.Drawing.Image)
        Me.pic_M03_1.Location = New System.Drawing.Point(1990, 575)
        Me.pic_M03_1.Name = "pic_M03_1"
        Me.pic_M03_1.Size = New System.Drawing.Size(200, 210)
        Me.pic_M03_1.TabIndex = 52
        Me.pic_M03_1.TabStop = False
        Me.pic_M03_1.Visible = False
        '
        'PicSystemImage
        '
        Me.PicSystemImage.BackColor = System.Drawing.SystemColors.Control
        Me.PicSystemImage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicSystemImage.Location = New System.Drawing.Point(1995, 205)
        Me.PicSystemImage.Name = "PicSystemImage"
        Me.PicSystemImage.Size = New System.Drawing.Size(655, 304)
        Me.PicSystemImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSystemImage.TabIndex = 51
        Me.PicSystemImage.TabStop = False
        '
        'ContextMenuVM
        '
        Me.ContextMenuVM.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.AddVM})
        '
        'AddVM
        '
        Me.AddVM.Index = 0
        Me.AddVM.Text = "Benutzerdefiniert"
        '
        'pic_M03_2
        '
        Me.pic_M03_2.Image = CType(resources.GetObject("pic_M03_2.Image"), System.Drawing.Image)
        Me.pic_M03_2.Location = New System.Drawing.Point(2200, 575)
        Me.pic_M03_2.Name = "pic_M03_2"
        Me.pic_M03_2.Size = New System.Drawing.Size(175, 210)
        Me.pic_M03_2.TabIndex = 53
        Me.pic_M03_2.TabStop = False
        Me.pic_M03_2.Visible = False
        '
        'pic_M03_3
        '
        Me.pic_M03_3.Image = CType(resources.GetObject("pic_M03_3.Image"), System.Drawing.Image)
        Me.pic_M03_3.Location = New System.Drawing.Point(2385, 575)
        Me.pic_M03_3.Name = "pic_M03_3"
        Me.pic_M03_3.Size = New System.Drawing.Size(175, 210)
        Me.pic_M03_3.TabIndex = 54
        Me.pic_M03_3.TabStop = False
        Me.pic_M03_3.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(333, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 258)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(12, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(141, 232)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'frm_Modul03_PRIROTO
        '
        Me.ClientSize = New System.Drawing.Size(2572, 900)
        Me.ControlBox = False
        Me.Controls.Add(Me.pic_M03_3)
        Me.Controls.Add(Me.pic_M03_2)
        Me.Controls.Add(Me.pic_M03_1)
        Me.Controls.Add(Me.PicSystemImage)
        Me.Controls.Add(Me.MainPanelM03)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Modul03_PRIROTO"
        Me.MainPanelM03.ResumeLayout(False)
        Me.P07.ResumeLayout(False)
        Me.grp71.ResumeLayout(False)
        Me.grp71.PerformLayout()
        Me.P06.ResumeLayout(False)
        CType(Me.PicErgebnis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.P05.ResumeLayout(False)
        Me.P05.PerformLayout()
        Me.P04.ResumeLayout(False)
        Me.grp_Belastung.ResumeLayout(False)
        Me.grp_Belastung.PerformLayout()
        Me.grp_LED.ResumeLayout(False)
        Me.grp_LED.PerformLayout()
        Me.grp_NKL.ResumeLayout(False)
        Me.grp_NKL.PerformLayout()
        Me.P03.ResumeLayout(False)
        Me.grp31.ResumeLayout(False)
        Me.grp31.PerformLayout()
        Me.P02.ResumeLayout(False)
        Me.grp25.ResumeLayout(False)
        Me.grp25.PerformLayout()
        Me.grp24.ResumeLayout(False)
        Me.grp24.PerformLayout()
        Me.grp23.ResumeLayout(False)
        Me.grp23.PerformLayout()
        Me.grp22.ResumeLayout(False)
        Me.grp22.PerformLayout()
        Me.grp21.ResumeLayout(False)
        Me.grp21.PerformLayout()
        Me.P01.ResumeLayout(False)
        Me.grp16.ResumeLayout(False)
        Me.grp16.PerformLayout()
        Me.grp15.ResumeLayout(False)
        Me.grp15.PerformLayout()
        Me.grp14.ResumeLayout(False)
        Me.grp14.PerformLayout()
        Me.grp13.ResumeLayout(False)
        Me.grp13.PerformLayout()
        Me.grp12.ResumeLayout(False)
        Me.grp12.PerformLayout()
        Me.grp11.ResumeLayout(False)
        Me.grp11.PerformLayout()
        CType(Me.pic_M03_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicSystemImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_M03_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_M03_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


End Class
