Partial Class frm_MainMDI
    Inherits System.Windows.Forms.Form

#Region " Erzeuge Controls"
    Friend WithEvents MainMDI_Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ProjektNeu As System.Windows.Forms.ToolBarButton
    Friend WithEvents imgList_MainToolBar As System.Windows.Forms.ImageList 'Bildlist des Hauptmenues
    Friend WithEvents Drucken As System.Windows.Forms.ToolBarButton
    Friend WithEvents LEER1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents DIN As System.Windows.Forms.ToolBarButton
    Friend WithEvents EC As System.Windows.Forms.ToolBarButton
    Friend WithEvents LEER2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents LanguageD As System.Windows.Forms.ToolBarButton
    Friend WithEvents LanguageGB As System.Windows.Forms.ToolBarButton
    Friend WithEvents LanguageF As System.Windows.Forms.ToolBarButton
    Friend WithEvents LanguageESP As System.Windows.Forms.ToolBarButton
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MenuItem_0100 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0200 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0101 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0102 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0103 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0104 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0105 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0106 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0300 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0201 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0202 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0203 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0204 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0205 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0206 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0400 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0500 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0600 As System.Windows.Forms.MenuItem
    Friend WithEvents MDIMenu As System.Windows.Forms.MainMenu
    Friend WithEvents MainErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents MainToolBar As System.Windows.Forms.ToolBar
    Friend WithEvents MenuItem_0207 As System.Windows.Forms.MenuItem
    Friend WithEvents imgList_TreeViewVM As System.Windows.Forms.ImageList
    Friend WithEvents PrintDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents MenuItem_0401 As System.Windows.Forms.MenuItem
    Friend WithEvents OleDbConnection1 As OleDb.OleDbConnection
    Friend WithEvents MenuItem_0301 As System.Windows.Forms.MenuItem
    Friend WithEvents ProjektSpeichern As System.Windows.Forms.ToolBarButton
    Friend WithEvents ProjektOeffnen As System.Windows.Forms.ToolBarButton
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ContextMenuEinwirkungen As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem0301 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem0302 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem0303 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem0304 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem0305 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem0306 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem0307 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem0308 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem0309 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem0310 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem0311 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem0312 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem0501 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem0601 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem0602 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem0401 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem0201 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0501 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_050101 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_050102 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0502 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_050201 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_050202 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_050203 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_05020301 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_05020302 As System.Windows.Forms.MenuItem
    Friend WithEvents PrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents ContextMenuLastGrp As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem00 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem01 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem02 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem03 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem04 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem05 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem06 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem07 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem08 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem09 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_05010101 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_05010102 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_05010201 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_05010202 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_05010103 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_05010104 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_05010203 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_05010204 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents TabCon_Main01 As System.Windows.Forms.TabControl
    Friend WithEvents Tab11 As System.Windows.Forms.TabPage
    Friend WithEvents Tab12 As System.Windows.Forms.TabPage
    Friend WithEvents Panel_Tab11 As System.Windows.Forms.Panel
    Friend WithEvents Panel_Tab12 As System.Windows.Forms.Panel
    Friend WithEvents MainMDI_Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btn_MainMenu0102 As System.Windows.Forms.Button
    Friend WithEvents btn_MainMenu0101 As System.Windows.Forms.Button
    Friend WithEvents btn_MainMenu0207 As System.Windows.Forms.Button
    Friend WithEvents btn_MainMenu0205 As System.Windows.Forms.Button
    Friend WithEvents btn_MainMenu0204 As System.Windows.Forms.Button
    Friend WithEvents btn_MainMenu0203 As System.Windows.Forms.Button
    Friend WithEvents btn_MainMenu0202 As System.Windows.Forms.Button
    Friend WithEvents btn_MainMenu0201 As System.Windows.Forms.Button
    Friend WithEvents btn_MainMenu0106 As System.Windows.Forms.Button
    Friend WithEvents btn_MainMenu0104 As System.Windows.Forms.Button
    Friend WithEvents MainMDI_Panel3 As System.Windows.Forms.Panel
    Friend WithEvents MenuItem_0100_A As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem_0200_A As System.Windows.Forms.MenuItem
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btn_MainMenu9901 As System.Windows.Forms.Button
    Friend WithEvents lab_MELLENIA_Logo As System.Windows.Forms.Label
    Friend WithEvents lab_MELLENIA_foot2 As System.Windows.Forms.Label
    Friend WithEvents lab_MELLENIA_foot1 As System.Windows.Forms.Label
    Friend WithEvents imgList_ButtonsMELLENIA As System.Windows.Forms.ImageList
    Friend WithEvents imgList_TreeViewVM_MELLENIA As System.Windows.Forms.ImageList
    Friend WithEvents MenuItem_0402 As System.Windows.Forms.MenuItem
    Friend WithEvents Country_00 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Country_01 As System.Windows.Forms.ToolBarButton
    Friend WithEvents Country_02 As System.Windows.Forms.ToolBarButton
    Friend WithEvents imgList_Buttons As System.Windows.Forms.ImageList

#End Region

#Region " Windows Form-Designer generierter Code "
    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_MainMDI))
        Me.MainMDI_Panel1 = New System.Windows.Forms.Panel
        Me.MDIMenu = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem_0100 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0101 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0102 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0103 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0104 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0105 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0106 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0100_A = New System.Windows.Forms.MenuItem
        Me.MenuItem_0200 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0201 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0202 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0203 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0204 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0205 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0206 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0207 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0200_A = New System.Windows.Forms.MenuItem
        Me.MenuItem_0300 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0301 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0400 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0401 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0402 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0500 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0501 = New System.Windows.Forms.MenuItem
        Me.MenuItem_050101 = New System.Windows.Forms.MenuItem
        Me.MenuItem_05010101 = New System.Windows.Forms.MenuItem
        Me.MenuItem_05010102 = New System.Windows.Forms.MenuItem
        Me.MenuItem_05010103 = New System.Windows.Forms.MenuItem
        Me.MenuItem_05010104 = New System.Windows.Forms.MenuItem
        Me.MenuItem_050102 = New System.Windows.Forms.MenuItem
        Me.MenuItem_05010201 = New System.Windows.Forms.MenuItem
        Me.MenuItem_05010202 = New System.Windows.Forms.MenuItem
        Me.MenuItem_05010203 = New System.Windows.Forms.MenuItem
        Me.MenuItem_05010204 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0502 = New System.Windows.Forms.MenuItem
        Me.MenuItem_050201 = New System.Windows.Forms.MenuItem
        Me.MenuItem_050202 = New System.Windows.Forms.MenuItem
        Me.MenuItem_050203 = New System.Windows.Forms.MenuItem
        Me.MenuItem_05020301 = New System.Windows.Forms.MenuItem
        Me.MenuItem_05020302 = New System.Windows.Forms.MenuItem
        Me.MenuItem_0600 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MainToolBar = New System.Windows.Forms.ToolBar
        Me.ProjektNeu = New System.Windows.Forms.ToolBarButton
        Me.ProjektSpeichern = New System.Windows.Forms.ToolBarButton
        Me.ProjektOeffnen = New System.Windows.Forms.ToolBarButton
        Me.Drucken = New System.Windows.Forms.ToolBarButton
        Me.LEER1 = New System.Windows.Forms.ToolBarButton
        Me.DIN = New System.Windows.Forms.ToolBarButton
        Me.EC = New System.Windows.Forms.ToolBarButton
        Me.LEER2 = New System.Windows.Forms.ToolBarButton
        Me.LanguageD = New System.Windows.Forms.ToolBarButton
        Me.LanguageGB = New System.Windows.Forms.ToolBarButton
        Me.LanguageF = New System.Windows.Forms.ToolBarButton
        Me.LanguageESP = New System.Windows.Forms.ToolBarButton
        Me.Country_00 = New System.Windows.Forms.ToolBarButton
        Me.Country_01 = New System.Windows.Forms.ToolBarButton
        Me.Country_02 = New System.Windows.Forms.ToolBarButton
        Me.imgList_MainToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.MainErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgList_TreeViewVM = New System.Windows.Forms.ImageList(Me.components)
        Me.PrintDoc = New System.Drawing.Printing.PrintDocument
        Me.OleDbConnection1 = New OleDb.OleDbConnection
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.ContextMenuEinwirkungen = New System.Windows.Forms.ContextMenu
        Me.MenuItem0201 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem0301 = New System.Windows.Forms.MenuItem
        Me.MenuItem0302 = New System.Windows.Forms.MenuItem
        Me.MenuItem0303 = New System.Windows.Forms.MenuItem
        Me.MenuItem0304 = New System.Windows.Forms.MenuItem
        Me.MenuItem0305 = New System.Windows.Forms.MenuItem
        Me.MenuItem0306 = New System.Windows.Forms.MenuItem
        Me.MenuItem0307 = New System.Windows.Forms.MenuItem
        Me.MenuItem0308 = New System.Windows.Forms.MenuItem
        Me.MenuItem0309 = New System.Windows.Forms.MenuItem
        Me.MenuItem0310 = New System.Windows.Forms.MenuItem
        Me.MenuItem0311 = New System.Windows.Forms.MenuItem
        Me.MenuItem0312 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem0401 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem0501 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem0601 = New System.Windows.Forms.MenuItem
        Me.MenuItem0602 = New System.Windows.Forms.MenuItem
        Me.PrintDialog = New System.Windows.Forms.PrintDialog
        Me.ContextMenuLastGrp = New System.Windows.Forms.ContextMenu
        Me.MenuItem00 = New System.Windows.Forms.MenuItem
        Me.MenuItem01 = New System.Windows.Forms.MenuItem
        Me.MenuItem02 = New System.Windows.Forms.MenuItem
        Me.MenuItem03 = New System.Windows.Forms.MenuItem
        Me.MenuItem04 = New System.Windows.Forms.MenuItem
        Me.MenuItem05 = New System.Windows.Forms.MenuItem
        Me.MenuItem06 = New System.Windows.Forms.MenuItem
        Me.MenuItem07 = New System.Windows.Forms.MenuItem
        Me.MenuItem08 = New System.Windows.Forms.MenuItem
        Me.MenuItem09 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.TabCon_Main01 = New System.Windows.Forms.TabControl
        Me.Tab11 = New System.Windows.Forms.TabPage
        Me.Panel_Tab11 = New System.Windows.Forms.Panel
        Me.Tab12 = New System.Windows.Forms.TabPage
        Me.Panel_Tab12 = New System.Windows.Forms.Panel
        Me.MainMDI_Panel2 = New System.Windows.Forms.Panel
        Me.btn_MainMenu9901 = New System.Windows.Forms.Button
        Me.PicLogo = New System.Windows.Forms.PictureBox
        Me.btn_MainMenu0207 = New System.Windows.Forms.Button
        Me.btn_MainMenu0205 = New System.Windows.Forms.Button
        Me.btn_MainMenu0204 = New System.Windows.Forms.Button
        Me.btn_MainMenu0203 = New System.Windows.Forms.Button
        Me.btn_MainMenu0202 = New System.Windows.Forms.Button
        Me.btn_MainMenu0201 = New System.Windows.Forms.Button
        Me.btn_MainMenu0106 = New System.Windows.Forms.Button
        Me.btn_MainMenu0104 = New System.Windows.Forms.Button
        Me.btn_MainMenu0102 = New System.Windows.Forms.Button
        Me.btn_MainMenu0101 = New System.Windows.Forms.Button
        Me.MainMDI_Panel3 = New System.Windows.Forms.Panel
        Me.lab_MELLENIA_Logo = New System.Windows.Forms.Label
        Me.lab_MELLENIA_foot2 = New System.Windows.Forms.Label
        Me.lab_MELLENIA_foot1 = New System.Windows.Forms.Label
        Me.imgList_ButtonsMELLENIA = New System.Windows.Forms.ImageList(Me.components)
        Me.imgList_TreeViewVM_MELLENIA = New System.Windows.Forms.ImageList(Me.components)
        Me.imgList_Buttons = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.MainErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCon_Main01.SuspendLayout()
        Me.Tab11.SuspendLayout()
        Me.Tab12.SuspendLayout()
        Me.MainMDI_Panel2.SuspendLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMDI_Panel1
        '
        Me.MainMDI_Panel1.Location = New System.Drawing.Point(115, 30)
        Me.MainMDI_Panel1.Name = "MainMDI_Panel1"
        Me.MainMDI_Panel1.Size = New System.Drawing.Size(416, 240)
        Me.MainMDI_Panel1.TabIndex = 1
        '
        'MDIMenu
        '
        Me.MDIMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem_0100, Me.MenuItem_0100_A, Me.MenuItem_0200, Me.MenuItem_0200_A, Me.MenuItem_0300, Me.MenuItem_0400, Me.MenuItem_0500, Me.MenuItem_0600})
        '
        'MenuItem_0100
        '
        Me.MenuItem_0100.Index = 0
        Me.MenuItem_0100.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem_0101, Me.MenuItem_0102, Me.MenuItem_0103, Me.MenuItem_0104, Me.MenuItem_0105, Me.MenuItem_0106})
        Me.MenuItem_0100.Text = "MenuItem_0100"
        '
        'MenuItem_0101
        '
        Me.MenuItem_0101.Index = 0
        Me.MenuItem_0101.Text = "MenuItem_0101"
        '
        'MenuItem_0102
        '
        Me.MenuItem_0102.Index = 1
        Me.MenuItem_0102.Text = "MenuItem_0102"
        '
        'MenuItem_0103
        '
        Me.MenuItem_0103.Index = 2
        Me.MenuItem_0103.Text = "MenuItem_0103"
        '
        'MenuItem_0104
        '
        Me.MenuItem_0104.Index = 3
        Me.MenuItem_0104.Text = "MenuItem_0104"
        '
        'MenuItem_0105
        '
        Me.MenuItem_0105.Index = 4
        Me.MenuItem_0105.Text = "MenuItem_0105"
        '
        'MenuItem_0106
        '
        Me.MenuItem_0106.Index = 5
        Me.MenuItem_0106.Text = "MenuItem_0106"
        '
        'MenuItem_0100_A
        '
        Me.MenuItem_0100_A.Index = 1
        Me.MenuItem_0100_A.Text = "MenuItem_0100_A"
        '
        'MenuItem_0200
        '
        Me.MenuItem_0200.Index = 2
        Me.MenuItem_0200.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem_0201, Me.MenuItem_0202, Me.MenuItem_0203, Me.MenuItem_0204, Me.MenuItem_0205, Me.MenuItem_0206, Me.MenuItem_0207})
        Me.MenuItem_0200.Text = "MenuItem_0200"
        '
        'MenuItem_0201
        '
        Me.MenuItem_0201.Index = 0
        Me.MenuItem_0201.Text = "MenuItem_0201"
        '
        'MenuItem_0202
        '
        Me.MenuItem_0202.Index = 1
        Me.MenuItem_0202.Text = "MenuItem_0202"
        '
        'MenuItem_0203
        '
        Me.MenuItem_0203.Index = 2
        Me.MenuItem_0203.Text = "MenuItem_0203"
        '
        'MenuItem_0204
        '
        Me.MenuItem_0204.Index = 3
        Me.MenuItem_0204.Text = "MenuItem_0204"
        '
        'MenuItem_0205
        '
        Me.MenuItem_0205.Index = 4
        Me.MenuItem_0205.Text = "MenuItem_0205"
        '
        'MenuItem_0206
        '
        Me.MenuItem_0206.Index = 5
        Me.MenuItem_0206.Text = "MenuItem_0206"
        '
        'MenuItem_0207
        '
        Me.MenuItem_0207.Index = 6
        Me.MenuItem_0207.Text = "MenuItem_0207"
        '
        'MenuItem_0200_A
        '
        Me.MenuItem_0200_A.Index = 3
        Me.MenuItem_0200_A.Text = "MenuItem_0200_A"
        '
        'MenuItem_0300
        '
        Me.MenuItem_0300.Index = 4
        Me.MenuItem_0300.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem_0301})
        Me.MenuItem_0300.Text = "MenuItem_0300"
        '
        'MenuItem_0301
        '
        Me.MenuItem_0301.Index = 0
        Me.MenuItem_0301.Text = "MenuItem_0301"
        '
        'MenuItem_0400
        '
        Me.MenuItem_0400.Index = 5
        Me.MenuItem_0400.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem_0401, Me.MenuItem_0402})
        Me.MenuItem_0400.Text = "MenuItem_0400"
        '
        'MenuItem_0401
        '
        Me.MenuItem_0401.Index = 0
        Me.MenuItem_0401.Text = "MenuItem_0401"
        '
        'MenuItem_0402
        '
        Me.MenuItem_0402.Index = 1
        Me.MenuItem_0402.Text = "MenuItem_0402"
        '
        'MenuItem_0500
        '
        Me.MenuItem_0500.Index = 6
        Me.MenuItem_0500.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem_0501, Me.MenuItem_0502})
        Me.MenuItem_0500.Text = "MenuItem_0500"
        '
        'MenuItem_0501
        '
        Me.MenuItem_0501.Index = 0
        Me.MenuItem_0501.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem_050101, Me.MenuItem_050102})
        Me.MenuItem_0501.Text = "MenuItem_0501"
        '
        'MenuItem_050101
        '
        Me.MenuItem_050101.Index = 0
        Me.MenuItem_050101.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem_05010101, Me.MenuItem_05010102, Me.MenuItem_05010103, Me.MenuItem_05010104})
        Me.MenuItem_050101.Text = "MenuItem_050101"
        '
        'MenuItem_05010101
        '
        Me.MenuItem_05010101.Index = 0
        Me.MenuItem_05010101.Text = "MenuItem_05010101"
        '
        'MenuItem_05010102
        '
        Me.MenuItem_05010102.Index = 1
        Me.MenuItem_05010102.Text = "MenuItem_05010102"
        '
        'MenuItem_05010103
        '
        Me.MenuItem_05010103.Index = 2
        Me.MenuItem_05010103.Text = "MenuItem_05010103"
        '
        'MenuItem_05010104
        '
        Me.MenuItem_05010104.Index = 3
        Me.MenuItem_05010104.Text = "MenuItem_05010104"
        '
        'MenuItem_050102
        '
        Me.MenuItem_050102.Index = 1
        Me.MenuItem_050102.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem_05010201, Me.MenuItem_05010202, Me.MenuItem_05010203, Me.MenuItem_05010204})
        Me.MenuItem_050102.Text = "MenuItem_050102"
        '
        'MenuItem_05010201
        '
        Me.MenuItem_05010201.Index = 0
        Me.MenuItem_05010201.Text = "MenuItem_05010201"
        '
        'MenuItem_05010202
        '
        Me.MenuItem_05010202.Index = 1
        Me.MenuItem_05010202.Text = "MenuItem_05010202"
        '
        'MenuItem_05010203
        '
        Me.MenuItem_05010203.Index = 2
        Me.MenuItem_05010203.Text = "MenuItem_05010203"
        '
        'MenuItem_05010204
        '
        Me.MenuItem_05010204.Index = 3
        Me.MenuItem_05010204.Text = "MenuItem_05010204"
        '
        'MenuItem_0502
        '
        Me.MenuItem_0502.Index = 1
        Me.MenuItem_0502.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem_050201, Me.MenuItem_050202, Me.MenuItem_050203})
        Me.MenuItem_0502.Text = "MenuItem_0502"
        '
        'MenuItem_050201
        '
        Me.MenuItem_050201.Index = 0
        Me.MenuItem_050201.Text = "MenuItem_050201"
        '
        'MenuItem_050202
        '
        Me.MenuItem_050202.Index = 1
        Me.MenuItem_050202.Text = "MenuItem_050202"
        '
        'MenuItem_050203
        '
        Me.MenuItem_050203.Index = 2
        Me.MenuItem_050203.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem_05020301, Me.MenuItem_05020302})
        Me.MenuItem_050203.Text = "MenuItem_050203"
        '
        'MenuItem_05020301
        '
        Me.MenuItem_05020301.Index = 0
        Me.MenuItem_05020301.Text = "MenuItem_05020301"
        '
        'MenuItem_05020302
        '
        Me.MenuItem_05020302.Index = 1
        Me.MenuItem_05020302.Text = "MenuItem_05020302"
        '
        'MenuItem_0600
        '
        Me.MenuItem_0600.Index = 7
        Me.MenuItem_0600.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        Me.MenuItem_0600.Text = "MenuItem_0600"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "MenuItem_0601"
        '
        'MainToolBar
        '
        Me.MainToolBar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ProjektNeu, Me.ProjektSpeichern, Me.ProjektOeffnen, Me.Drucken, Me.LEER1, Me.DIN, Me.EC, Me.LEER2, Me.LanguageD, Me.LanguageGB, Me.LanguageF, Me.LanguageESP, Me.Country_00, Me.Country_01, Me.Country_02})
        Me.MainToolBar.DropDownArrows = True
        Me.MainToolBar.ImageList = Me.imgList_MainToolBar
        Me.MainToolBar.Location = New System.Drawing.Point(0, 0)
        Me.MainToolBar.Name = "MainToolBar"
        Me.MainToolBar.ShowToolTips = True
        Me.MainToolBar.Size = New System.Drawing.Size(1016, 28)
        Me.MainToolBar.TabIndex = 3
        Me.MainToolBar.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'ProjektNeu
        '
        Me.ProjektNeu.ImageIndex = 0
        Me.ProjektNeu.Name = "ProjektNeu"
        '
        'ProjektSpeichern
        '
        Me.ProjektSpeichern.ImageIndex = 1
        Me.ProjektSpeichern.Name = "ProjektSpeichern"
        '
        'ProjektOeffnen
        '
        Me.ProjektOeffnen.ImageIndex = 2
        Me.ProjektOeffnen.Name = "ProjektOeffnen"
        '
        'Drucken
        '
        Me.Drucken.ImageIndex = 3
        Me.Drucken.Name = "Drucken"
        Me.Drucken.Visible = False
        '
        'LEER1
        '
        Me.LEER1.Name = "LEER1"
        Me.LEER1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'DIN
        '
        Me.DIN.ImageIndex = 4
        Me.DIN.Name = "DIN"
        Me.DIN.Pushed = True
        Me.DIN.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.DIN.Visible = False
        '
        'EC
        '
        Me.EC.ImageIndex = 5
        Me.EC.Name = "EC"
        Me.EC.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.EC.Visible = False
        '
        'LEER2
        '
        Me.LEER2.Name = "LEER2"
        Me.LEER2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'LanguageD
        '
        Me.LanguageD.ImageIndex = 6
        Me.LanguageD.Name = "LanguageD"
        Me.LanguageD.Pushed = True
        Me.LanguageD.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.LanguageD.Visible = False
        '
        'LanguageGB
        '
        Me.LanguageGB.ImageIndex = 7
        Me.LanguageGB.Name = "LanguageGB"
        Me.LanguageGB.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.LanguageGB.Visible = False
        '
        'LanguageF
        '
        Me.LanguageF.ImageIndex = 8
        Me.LanguageF.Name = "LanguageF"
        Me.LanguageF.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.LanguageF.Visible = False
        '
        'LanguageESP
        '
        Me.LanguageESP.ImageIndex = 9
        Me.LanguageESP.Name = "LanguageESP"
        Me.LanguageESP.Visible = False
        '
        'Country_00
        '
        Me.Country_00.ImageIndex = 10
        Me.Country_00.Name = "Country_00"
        Me.Country_00.Pushed = True
        Me.Country_00.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        '
        'Country_01
        '
        Me.Country_01.ImageIndex = 11
        Me.Country_01.Name = "Country_01"
        Me.Country_01.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        '
        'Country_02
        '
        Me.Country_02.ImageIndex = 12
        Me.Country_02.Name = "Country_02"
        Me.Country_02.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        '
        'imgList_MainToolBar
        '
        Me.imgList_MainToolBar.ImageStream = CType(resources.GetObject("imgList_MainToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList_MainToolBar.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList_MainToolBar.Images.SetKeyName(0, "")
        Me.imgList_MainToolBar.Images.SetKeyName(1, "")
        Me.imgList_MainToolBar.Images.SetKeyName(2, "")
        Me.imgList_MainToolBar.Images.SetKeyName(3, "")
        Me.imgList_MainToolBar.Images.SetKeyName(4, "")
        Me.imgList_MainToolBar.Images.SetKeyName(5, "")
        Me.imgList_MainToolBar.Images.SetKeyName(6, "")
        Me.imgList_MainToolBar.Images.SetKeyName(7, "")
        Me.imgList_MainToolBar.Images.SetKeyName(8, "")
        Me.imgList_MainToolBar.Images.SetKeyName(9, "")
        Me.imgList_MainToolBar.Images.SetKeyName(10, "EU.ico")
        Me.imgList_MainToolBar.Images.SetKeyName(11, "DE.ico")
        Me.imgList_MainToolBar.Images.SetKeyName(12, "IT.ico")
        '
        'MainErrProv
        '
        Me.MainErrProv.ContainerControl = Me
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 20000
        Me.ToolTip.InitialDelay = 250
        Me.ToolTip.ReshowDelay = 100
        Me.ToolTip.ShowAlways = True
        '
        'imgList_TreeViewVM
        '
        Me.imgList_TreeViewVM.ImageStream = CType(resources.GetObject("imgList_TreeViewVM.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList_TreeViewVM.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList_TreeViewVM.Images.SetKeyName(0, "")
        Me.imgList_TreeViewVM.Images.SetKeyName(1, "")
        Me.imgList_TreeViewVM.Images.SetKeyName(2, "")
        Me.imgList_TreeViewVM.Images.SetKeyName(3, "")
        Me.imgList_TreeViewVM.Images.SetKeyName(4, "")
        '
        'ContextMenuEinwirkungen
        '
        Me.ContextMenuEinwirkungen.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem0201, Me.MenuItem5, Me.MenuItem0301, Me.MenuItem0302, Me.MenuItem0303, Me.MenuItem0304, Me.MenuItem0305, Me.MenuItem0306, Me.MenuItem0307, Me.MenuItem0308, Me.MenuItem0309, Me.MenuItem0310, Me.MenuItem0311, Me.MenuItem0312, Me.MenuItem4, Me.MenuItem0401, Me.MenuItem2, Me.MenuItem0501, Me.MenuItem3, Me.MenuItem0601, Me.MenuItem0602})
        '
        'MenuItem0201
        '
        Me.MenuItem0201.Index = 0
        Me.MenuItem0201.Text = "MenuItem0201"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "-"
        '
        'MenuItem0301
        '
        Me.MenuItem0301.Index = 2
        Me.MenuItem0301.Text = "MenuItem0301"
        '
        'MenuItem0302
        '
        Me.MenuItem0302.Index = 3
        Me.MenuItem0302.Text = "MenuItem0302"
        '
        'MenuItem0303
        '
        Me.MenuItem0303.Index = 4
        Me.MenuItem0303.Text = "MenuItem0303"
        '
        'MenuItem0304
        '
        Me.MenuItem0304.Index = 5
        Me.MenuItem0304.Text = "MenuItem0304"
        '
        'MenuItem0305
        '
        Me.MenuItem0305.Index = 6
        Me.MenuItem0305.Text = "MenuItem0305"
        '
        'MenuItem0306
        '
        Me.MenuItem0306.Index = 7
        Me.MenuItem0306.Text = "MenuItem0306"
        '
        'MenuItem0307
        '
        Me.MenuItem0307.Index = 8
        Me.MenuItem0307.Text = "MenuItem0307"
        '
        'MenuItem0308
        '
        Me.MenuItem0308.Index = 9
        Me.MenuItem0308.Text = "MenuItem0308"
        '
        'MenuItem0309
        '
        Me.MenuItem0309.Index = 10
        Me.MenuItem0309.Text = "MenuItem0309"
        '
        'MenuItem0310
        '
        Me.MenuItem0310.Index = 11
        Me.MenuItem0310.Text = "MenuItem0310"
        '
        'MenuItem0311
        '
        Me.MenuItem0311.Index = 12
        Me.MenuItem0311.Text = "MenuItem0311"
        '
        'MenuItem0312
        '
        Me.MenuItem0312.Index = 13
        Me.MenuItem0312.Text = "MenuItem0312"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 14
        Me.MenuItem4.Text = "-"
        '
        'MenuItem0401
        '
        Me.MenuItem0401.Index = 15
        Me.MenuItem0401.Text = "MenuItem0401"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 16
        Me.MenuItem2.Text = "-"
        '
        'MenuItem0501
        '
        Me.MenuItem0501.Index = 17
        Me.MenuItem0501.Text = "MenuItem0501"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 18
        Me.MenuItem3.Text = "-"
        '
        'MenuItem0601
        '
        Me.MenuItem0601.Index = 19
        Me.MenuItem0601.Text = "MenuItem0601"
        '
        'MenuItem0602
        '
        Me.MenuItem0602.Index = 20
        Me.MenuItem0602.Text = "MenuItem0602"
        '
        'PrintDialog
        '
        Me.PrintDialog.Document = Me.PrintDoc
        '
        'ContextMenuLastGrp
        '
        Me.ContextMenuLastGrp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem00, Me.MenuItem01, Me.MenuItem02, Me.MenuItem03, Me.MenuItem04, Me.MenuItem05, Me.MenuItem06, Me.MenuItem07, Me.MenuItem08, Me.MenuItem09, Me.MenuItem10, Me.MenuItem11, Me.MenuItem12, Me.MenuItem13, Me.MenuItem14, Me.MenuItem15})
        '
        'MenuItem00
        '
        Me.MenuItem00.Index = 0
        Me.MenuItem00.Text = "MenuItem00"
        '
        'MenuItem01
        '
        Me.MenuItem01.Index = 1
        Me.MenuItem01.Text = "MenuItem01"
        '
        'MenuItem02
        '
        Me.MenuItem02.Index = 2
        Me.MenuItem02.Text = "MenuItem02"
        '
        'MenuItem03
        '
        Me.MenuItem03.Index = 3
        Me.MenuItem03.Text = "MenuItem03"
        '
        'MenuItem04
        '
        Me.MenuItem04.Index = 4
        Me.MenuItem04.Text = "MenuItem04"
        '
        'MenuItem05
        '
        Me.MenuItem05.Index = 5
        Me.MenuItem05.Text = "MenuItem05"
        '
        'MenuItem06
        '
        Me.MenuItem06.Index = 6
        Me.MenuItem06.Text = "MenuItem06"
        '
        'MenuItem07
        '
        Me.MenuItem07.Index = 7
        Me.MenuItem07.Text = "MenuItem07"
        '
        'MenuItem08
        '
        Me.MenuItem08.Index = 8
        Me.MenuItem08.Text = "MenuItem08"
        '
        'MenuItem09
        '
        Me.MenuItem09.Index = 9
        Me.MenuItem09.Text = "MenuItem09"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 10
        Me.MenuItem10.Text = "MenuItem10"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 11
        Me.MenuItem11.Text = "MenuItem11"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 12
        Me.MenuItem12.Text = "MenuItem12"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 13
        Me.MenuItem13.Text = "MenuItem13"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 14
        Me.MenuItem14.Text = "MenuItem14"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 15
        Me.MenuItem15.Text = "MenuItem15"
        '
        'TabCon_Main01
        '
        Me.TabCon_Main01.Controls.Add(Me.Tab11)
        Me.TabCon_Main01.Controls.Add(Me.Tab12)
        Me.TabCon_Main01.Cursor = System.Windows.Forms.Cursors.Default
        Me.TabCon_Main01.ItemSize = New System.Drawing.Size(98, 25)
        Me.TabCon_Main01.Location = New System.Drawing.Point(465, 185)
        Me.TabCon_Main01.Name = "TabCon_Main01"
        Me.TabCon_Main01.SelectedIndex = 0
        Me.TabCon_Main01.Size = New System.Drawing.Size(200, 192)
        Me.TabCon_Main01.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabCon_Main01.TabIndex = 11
        '
        'Tab11
        '
        Me.Tab11.Controls.Add(Me.Panel_Tab11)
        Me.Tab11.Location = New System.Drawing.Point(4, 29)
        Me.Tab11.Name = "Tab11"
        Me.Tab11.Size = New System.Drawing.Size(192, 159)
        Me.Tab11.TabIndex = 0
        Me.Tab11.Text = "Tab11"
        '
        'Panel_Tab11
        '
        Me.Panel_Tab11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Tab11.Location = New System.Drawing.Point(5, 5)
        Me.Panel_Tab11.Name = "Panel_Tab11"
        Me.Panel_Tab11.Size = New System.Drawing.Size(180, 150)
        Me.Panel_Tab11.TabIndex = 0
        '
        'Tab12
        '
        Me.Tab12.Controls.Add(Me.Panel_Tab12)
        Me.Tab12.Location = New System.Drawing.Point(4, 29)
        Me.Tab12.Name = "Tab12"
        Me.Tab12.Size = New System.Drawing.Size(192, 159)
        Me.Tab12.TabIndex = 1
        Me.Tab12.Text = "Tab12"
        Me.Tab12.Visible = False
        '
        'Panel_Tab12
        '
        Me.Panel_Tab12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Tab12.Location = New System.Drawing.Point(5, 5)
        Me.Panel_Tab12.Name = "Panel_Tab12"
        Me.Panel_Tab12.Size = New System.Drawing.Size(180, 150)
        Me.Panel_Tab12.TabIndex = 1
        '
        'MainMDI_Panel2
        '
        Me.MainMDI_Panel2.AutoScroll = True
        Me.MainMDI_Panel2.Controls.Add(Me.btn_MainMenu9901)
        Me.MainMDI_Panel2.Controls.Add(Me.PicLogo)
        Me.MainMDI_Panel2.Controls.Add(Me.btn_MainMenu0207)
        Me.MainMDI_Panel2.Controls.Add(Me.btn_MainMenu0205)
        Me.MainMDI_Panel2.Controls.Add(Me.btn_MainMenu0204)
        Me.MainMDI_Panel2.Controls.Add(Me.btn_MainMenu0203)
        Me.MainMDI_Panel2.Controls.Add(Me.btn_MainMenu0202)
        Me.MainMDI_Panel2.Controls.Add(Me.btn_MainMenu0201)
        Me.MainMDI_Panel2.Controls.Add(Me.btn_MainMenu0106)
        Me.MainMDI_Panel2.Controls.Add(Me.btn_MainMenu0104)
        Me.MainMDI_Panel2.Controls.Add(Me.btn_MainMenu0102)
        Me.MainMDI_Panel2.Controls.Add(Me.btn_MainMenu0101)
        Me.MainMDI_Panel2.Location = New System.Drawing.Point(55, 160)
        Me.MainMDI_Panel2.Name = "MainMDI_Panel2"
        Me.MainMDI_Panel2.Size = New System.Drawing.Size(320, 485)
        Me.MainMDI_Panel2.TabIndex = 13
        '
        'btn_MainMenu9901
        '
        Me.btn_MainMenu9901.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_MainMenu9901.Location = New System.Drawing.Point(5, 425)
        Me.btn_MainMenu9901.Name = "btn_MainMenu9901"
        Me.btn_MainMenu9901.Size = New System.Drawing.Size(310, 30)
        Me.btn_MainMenu9901.TabIndex = 20
        Me.btn_MainMenu9901.Text = "Schrauben-Datenbank"
        '
        'PicLogo
        '
        Me.PicLogo.Location = New System.Drawing.Point(5, 5)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(310, 70)
        Me.PicLogo.TabIndex = 19
        Me.PicLogo.TabStop = False
        Me.PicLogo.Visible = False
        '
        'btn_MainMenu0207
        '
        Me.btn_MainMenu0207.Enabled = False
        Me.btn_MainMenu0207.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_MainMenu0207.Location = New System.Drawing.Point(5, 375)
        Me.btn_MainMenu0207.Name = "btn_MainMenu0207"
        Me.btn_MainMenu0207.Size = New System.Drawing.Size(310, 30)
        Me.btn_MainMenu0207.TabIndex = 9
        Me.btn_MainMenu0207.Text = "btn_MainMenu0207"
        '
        'btn_MainMenu0205
        '
        Me.btn_MainMenu0205.Enabled = False
        Me.btn_MainMenu0205.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_MainMenu0205.Location = New System.Drawing.Point(5, 345)
        Me.btn_MainMenu0205.Name = "btn_MainMenu0205"
        Me.btn_MainMenu0205.Size = New System.Drawing.Size(310, 30)
        Me.btn_MainMenu0205.TabIndex = 8
        Me.btn_MainMenu0205.Text = "btn_MainMenu0205"
        '
        'btn_MainMenu0204
        '
        Me.btn_MainMenu0204.Enabled = False
        Me.btn_MainMenu0204.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_MainMenu0204.Location = New System.Drawing.Point(5, 315)
        Me.btn_MainMenu0204.Name = "btn_MainMenu0204"
        Me.btn_MainMenu0204.Size = New System.Drawing.Size(310, 30)
        Me.btn_MainMenu0204.TabIndex = 7
        Me.btn_MainMenu0204.Text = "btn_MainMenu0204"
        '
        'btn_MainMenu0203
        '
        Me.btn_MainMenu0203.Enabled = False
        Me.btn_MainMenu0203.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_MainMenu0203.Location = New System.Drawing.Point(5, 285)
        Me.btn_MainMenu0203.Name = "btn_MainMenu0203"
        Me.btn_MainMenu0203.Size = New System.Drawing.Size(310, 30)
        Me.btn_MainMenu0203.TabIndex = 6
        Me.btn_MainMenu0203.Text = "btn_MainMenu0203"
        '
        'btn_MainMenu0202
        '
        Me.btn_MainMenu0202.Enabled = False
        Me.btn_MainMenu0202.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_MainMenu0202.Location = New System.Drawing.Point(5, 255)
        Me.btn_MainMenu0202.Name = "btn_MainMenu0202"
        Me.btn_MainMenu0202.Size = New System.Drawing.Size(310, 30)
        Me.btn_MainMenu0202.TabIndex = 5
        Me.btn_MainMenu0202.Text = "btn_MainMenu0202"
        '
        'btn_MainMenu0201
        '
        Me.btn_MainMenu0201.Enabled = False
        Me.btn_MainMenu0201.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_MainMenu0201.Location = New System.Drawing.Point(5, 225)
        Me.btn_MainMenu0201.Name = "btn_MainMenu0201"
        Me.btn_MainMenu0201.Size = New System.Drawing.Size(310, 30)
        Me.btn_MainMenu0201.TabIndex = 4
        Me.btn_MainMenu0201.Text = "btn_MainMenu0201"
        '
        'btn_MainMenu0106
        '
        Me.btn_MainMenu0106.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_MainMenu0106.Location = New System.Drawing.Point(5, 170)
        Me.btn_MainMenu0106.Name = "btn_MainMenu0106"
        Me.btn_MainMenu0106.Size = New System.Drawing.Size(310, 30)
        Me.btn_MainMenu0106.TabIndex = 3
        Me.btn_MainMenu0106.Text = "btn_MainMenu0106"
        '
        'btn_MainMenu0104
        '
        Me.btn_MainMenu0104.Enabled = False
        Me.btn_MainMenu0104.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_MainMenu0104.Location = New System.Drawing.Point(5, 140)
        Me.btn_MainMenu0104.Name = "btn_MainMenu0104"
        Me.btn_MainMenu0104.Size = New System.Drawing.Size(310, 30)
        Me.btn_MainMenu0104.TabIndex = 2
        Me.btn_MainMenu0104.Text = "btn_MainMenu0104"
        '
        'btn_MainMenu0102
        '
        Me.btn_MainMenu0102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_MainMenu0102.Location = New System.Drawing.Point(5, 110)
        Me.btn_MainMenu0102.Name = "btn_MainMenu0102"
        Me.btn_MainMenu0102.Size = New System.Drawing.Size(310, 30)
        Me.btn_MainMenu0102.TabIndex = 1
        Me.btn_MainMenu0102.Text = "btn_MainMenu0102"
        '
        'btn_MainMenu0101
        '
        Me.btn_MainMenu0101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_MainMenu0101.Location = New System.Drawing.Point(5, 80)
        Me.btn_MainMenu0101.Name = "btn_MainMenu0101"
        Me.btn_MainMenu0101.Size = New System.Drawing.Size(310, 30)
        Me.btn_MainMenu0101.TabIndex = 0
        Me.btn_MainMenu0101.Text = "btn_MainMenu0101"
        '
        'MainMDI_Panel3
        '
        Me.MainMDI_Panel3.Location = New System.Drawing.Point(560, 420)
        Me.MainMDI_Panel3.Name = "MainMDI_Panel3"
        Me.MainMDI_Panel3.Size = New System.Drawing.Size(210, 150)
        Me.MainMDI_Panel3.TabIndex = 15
        '
        'lab_MELLENIA_Logo
        '
        Me.lab_MELLENIA_Logo.BackColor = System.Drawing.Color.Black
        Me.lab_MELLENIA_Logo.Image = CType(resources.GetObject("lab_MELLENIA_Logo.Image"), System.Drawing.Image)
        Me.lab_MELLENIA_Logo.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lab_MELLENIA_Logo.Location = New System.Drawing.Point(0, 30)
        Me.lab_MELLENIA_Logo.Name = "lab_MELLENIA_Logo"
        Me.lab_MELLENIA_Logo.Size = New System.Drawing.Size(1015, 55)
        Me.lab_MELLENIA_Logo.TabIndex = 19
        Me.lab_MELLENIA_Logo.Visible = False
        '
        'lab_MELLENIA_foot2
        '
        Me.lab_MELLENIA_foot2.ForeColor = System.Drawing.Color.White
        Me.lab_MELLENIA_foot2.Location = New System.Drawing.Point(665, 85)
        Me.lab_MELLENIA_foot2.Name = "lab_MELLENIA_foot2"
        Me.lab_MELLENIA_foot2.Size = New System.Drawing.Size(350, 30)
        Me.lab_MELLENIA_foot2.TabIndex = 20
        Me.lab_MELLENIA_foot2.Text = "  ©2008 – Musterfirma Verbindungssysteme AG – Deutschland – www.musterfirma.example"
        Me.lab_MELLENIA_foot2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lab_MELLENIA_foot2.Visible = False
        '
        'lab_MELLENIA_foot1
        '
        Me.lab_MELLENIA_foot1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_MELLENIA_foot1.ForeColor = System.Drawing.Color.White
        Me.lab_MELLENIA_foot1.Location = New System.Drawing.Point(0, 85)
        Me.lab_MELLENIA_foot1.Name = "lab_MELLENIA_foot1"
        Me.lab_MELLENIA_foot1.Size = New System.Drawing.Size(665, 30)
        Me.lab_MELLENIA_foot1.TabIndex = 21
        Me.lab_MELLENIA_foot1.Text = "Copyright"
        Me.lab_MELLENIA_foot1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lab_MELLENIA_foot1.Visible = False
        '
        'imgList_ButtonsMELLENIA
        '
        Me.imgList_ButtonsMELLENIA.ImageStream = CType(resources.GetObject("imgList_ButtonsMELLENIA.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList_ButtonsMELLENIA.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList_ButtonsMELLENIA.Images.SetKeyName(0, "")
        Me.imgList_ButtonsMELLENIA.Images.SetKeyName(1, "")
        Me.imgList_ButtonsMELLENIA.Images.SetKeyName(2, "")
        Me.imgList_ButtonsMELLENIA.Images.SetKeyName(3, "")
        '
        'imgList_TreeViewVM_MELLENIA
        '
        Me.imgList_TreeViewVM_MELLENIA.ImageStream = CType(resources.GetObject("imgList_TreeViewVM_MELLENIA.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList_TreeViewVM_MELLENIA.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList_TreeViewVM_MELLENIA.Images.SetKeyName(0, "")
        Me.imgList_TreeViewVM_MELLENIA.Images.SetKeyName(1, "")
        '
        'imgList_Buttons
        '
        Me.imgList_Buttons.ImageStream = CType(resources.GetObject("imgList_Buttons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList_Buttons.TransparentColor = System.Drawing.Color.Transparent
        Me.imgList_Buttons.Images.SetKeyName(0, "")
        Me.imgList_Buttons.Images.SetKeyName(1, "")
        Me.imgList_Buttons.Images.SetKeyName(2, "")
        Me.imgList_Buttons.Images.SetKeyName(3, "")
        '
        'frm_MainMDI
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1016, 714)
        Me.Controls.Add(Me.lab_MELLENIA_foot1)
        Me.Controls.Add(Me.lab_MELLENIA_foot2)
        Me.Controls.Add(Me.lab_MELLENIA_Logo)
        Me.Controls.Add(Me.MainMDI_Panel3)
        Me.Controls.Add(Me.MainMDI_Panel2)
        Me.Controls.Add(Me.TabCon_Main01)
        Me.Controls.Add(Me.MainMDI_Panel1)
        Me.Controls.Add(Me.MainToolBar)
        Me.IsMdiContainer = True
        Me.Menu = Me.MDIMenu
        Me.Name = "frm_MainMDI"
        Me.Text = "PROGRAMMNAME ? ""BSP Aufdopplung"""
        CType(Me.MainErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCon_Main01.ResumeLayout(False)
        Me.Tab11.ResumeLayout(False)
        Me.Tab12.ResumeLayout(False)
        Me.MainMDI_Panel2.ResumeLayout(False)
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
