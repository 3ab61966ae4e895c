<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_LastZusammenstellung
    Inherits System.Windows.Forms.Form

    'Die Form überschreibt den Löschvorgang der Basisklasse, um Komponenten zu bereinigen.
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

    Friend WithEvents P01 As System.Windows.Forms.Panel
    Friend WithEvents lab_101h As System.Windows.Forms.Label
    Friend WithEvents lab_102h As System.Windows.Forms.Label
    Friend WithEvents lab_103h As System.Windows.Forms.Label
    Friend WithEvents lab_104h As System.Windows.Forms.Label
    Friend WithEvents lab_105h As System.Windows.Forms.Label
    Friend WithEvents lab_106h As System.Windows.Forms.Label
    Friend WithEvents lab_107h As System.Windows.Forms.Label
    Friend WithEvents lab_108h As System.Windows.Forms.Label
    Friend WithEvents lab_109h As System.Windows.Forms.Label
    Friend WithEvents lab_110h As System.Windows.Forms.Label
    Friend WithEvents lab_100s As System.Windows.Forms.Label
    Friend WithEvents lab_100h As System.Windows.Forms.Label
    Friend WithEvents lab_100u As System.Windows.Forms.Label
    Friend WithEvents Cell_10102 As TabCell.TabCell
    Friend WithEvents Cell_10101 As TabCell.TabCell
    Friend WithEvents Cell_10202 As TabCell.TabCell
    Friend WithEvents Cell_10201 As TabCell.TabCell
    Friend WithEvents Cell_10402 As TabCell.TabCell
    Friend WithEvents Cell_10401 As TabCell.TabCell
    Friend WithEvents Cell_10302 As TabCell.TabCell
    Friend WithEvents Cell_10301 As TabCell.TabCell
    Friend WithEvents Cell_10602 As TabCell.TabCell
    Friend WithEvents Cell_10601 As TabCell.TabCell
    Friend WithEvents Cell_10502 As TabCell.TabCell
    Friend WithEvents Cell_10501 As TabCell.TabCell
    Friend WithEvents Cell_10802 As TabCell.TabCell
    Friend WithEvents Cell_10801 As TabCell.TabCell
    Friend WithEvents Cell_10702 As TabCell.TabCell
    Friend WithEvents Cell_10701 As TabCell.TabCell
    Friend WithEvents Cell_11002 As TabCell.TabCell
    Friend WithEvents Cell_11001 As TabCell.TabCell
    Friend WithEvents Cell_10902 As TabCell.TabCell
    Friend WithEvents Cell_10901 As TabCell.TabCell
    Friend WithEvents lab_111h As System.Windows.Forms.Label
    Friend WithEvents lab_111s As System.Windows.Forms.Label
    Friend WithEvents lab_111u As System.Windows.Forms.Label
    Friend WithEvents txt_Summe As MyControls.MyTextBox
    Friend WithEvents Tree_LagerStruktur As System.Windows.Forms.TreeView
    Friend WithEvents txt_Inhalt As MyControls.MyTextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.P01 = New System.Windows.Forms.Panel
        Me.txt_Inhalt = New MyControls.MyTextBox
        Me.Tree_LagerStruktur = New System.Windows.Forms.TreeView
        Me.txt_Summe = New MyControls.MyTextBox
        Me.lab_111u = New System.Windows.Forms.Label
        Me.lab_111s = New System.Windows.Forms.Label
        Me.lab_111h = New System.Windows.Forms.Label
        Me.Cell_11002 = New TabCell.TabCell
        Me.Cell_11001 = New TabCell.TabCell
        Me.Cell_10902 = New TabCell.TabCell
        Me.Cell_10901 = New TabCell.TabCell
        Me.Cell_10802 = New TabCell.TabCell
        Me.Cell_10801 = New TabCell.TabCell
        Me.Cell_10702 = New TabCell.TabCell
        Me.Cell_10701 = New TabCell.TabCell
        Me.Cell_10602 = New TabCell.TabCell
        Me.Cell_10601 = New TabCell.TabCell
        Me.Cell_10502 = New TabCell.TabCell
        Me.Cell_10501 = New TabCell.TabCell
        Me.Cell_10402 = New TabCell.TabCell
        Me.Cell_10401 = New TabCell.TabCell
        Me.Cell_10302 = New TabCell.TabCell
        Me.Cell_10301 = New TabCell.TabCell
        Me.Cell_10202 = New TabCell.TabCell
        Me.Cell_10201 = New TabCell.TabCell
        Me.lab_100u = New System.Windows.Forms.Label
        Me.lab_100h = New System.Windows.Forms.Label
        Me.lab_100s = New System.Windows.Forms.Label
        Me.lab_110h = New System.Windows.Forms.Label
        Me.lab_109h = New System.Windows.Forms.Label
        Me.lab_108h = New System.Windows.Forms.Label
        Me.lab_107h = New System.Windows.Forms.Label
        Me.lab_106h = New System.Windows.Forms.Label
        Me.lab_105h = New System.Windows.Forms.Label
        Me.lab_104h = New System.Windows.Forms.Label
        Me.lab_103h = New System.Windows.Forms.Label
        Me.lab_102h = New System.Windows.Forms.Label
        Me.Cell_10102 = New TabCell.TabCell
        Me.Cell_10101 = New TabCell.TabCell
        Me.lab_101h = New System.Windows.Forms.Label
        Me.P01.SuspendLayout()
        Me.SuspendLayout()
        '
        'P01
        '
        Me.P01.Controls.Add(Me.txt_Inhalt)
        Me.P01.Controls.Add(Me.Tree_LagerStruktur)
        Me.P01.Controls.Add(Me.txt_Summe)
        Me.P01.Controls.Add(Me.lab_111u)
        Me.P01.Controls.Add(Me.lab_111s)
        Me.P01.Controls.Add(Me.lab_111h)
        Me.P01.Controls.Add(Me.Cell_11002)
        Me.P01.Controls.Add(Me.Cell_11001)
        Me.P01.Controls.Add(Me.Cell_10902)
        Me.P01.Controls.Add(Me.Cell_10901)
        Me.P01.Controls.Add(Me.Cell_10802)
        Me.P01.Controls.Add(Me.Cell_10801)
        Me.P01.Controls.Add(Me.Cell_10702)
        Me.P01.Controls.Add(Me.Cell_10701)
        Me.P01.Controls.Add(Me.Cell_10602)
        Me.P01.Controls.Add(Me.Cell_10601)
        Me.P01.Controls.Add(Me.Cell_10502)
        Me.P01.Controls.Add(Me.Cell_10501)
        Me.P01.Controls.Add(Me.Cell_10402)
        Me.P01.Controls.Add(Me.Cell_10401)
        Me.P01.Controls.Add(Me.Cell_10302)
        Me.P01.Controls.Add(Me.Cell_10301)
        Me.P01.Controls.Add(Me.Cell_10202)
        Me.P01.Controls.Add(Me.Cell_10201)
        Me.P01.Controls.Add(Me.lab_100u)
        Me.P01.Controls.Add(Me.lab_100h)
        Me.P01.Controls.Add(Me.lab_100s)
        Me.P01.Controls.Add(Me.lab_110h)
        Me.P01.Controls.Add(Me.lab_109h)
        Me.P01.Controls.Add(Me.lab_108h)
        Me.P01.Controls.Add(Me.lab_107h)
        Me.P01.Controls.Add(Me.lab_106h)
        Me.P01.Controls.Add(Me.lab_105h)
        Me.P01.Controls.Add(Me.lab_104h)
        Me.P01.Controls.Add(Me.lab_103h)
        Me.P01.Controls.Add(Me.lab_102h)
        Me.P01.Controls.Add(Me.Cell_10102)
        Me.P01.Controls.Add(Me.Cell_10101)
        Me.P01.Controls.Add(Me.lab_101h)
        Me.P01.Location = New System.Drawing.Point(0, 0)
        Me.P01.Name = "P01"
        Me.P01.Size = New System.Drawing.Size(640, 270)
        Me.P01.TabIndex = 2
        '
        'txt_Inhalt
        '
        Me.txt_Inhalt.BackColor = System.Drawing.Color.White
        Me.txt_Inhalt.DefaultValue = Nothing
        Me.txt_Inhalt.DiplayText = Nothing
        Me.txt_Inhalt.ErrorNr = 0
        Me.txt_Inhalt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Inhalt.ForeColor = System.Drawing.Color.Black
        Me.txt_Inhalt.Format = Nothing
        Me.txt_Inhalt.GrpIndex = 0
        Me.txt_Inhalt.InputTyp = 0
        Me.txt_Inhalt.Linked = Nothing
        Me.txt_Inhalt.Location = New System.Drawing.Point(270, 245)
        Me.txt_Inhalt.MaxDef = 0
        Me.txt_Inhalt.MaxDefInclude = False
        Me.txt_Inhalt.MinDef = 0
        Me.txt_Inhalt.MinDefInclude = False
        Me.txt_Inhalt.MustInput = False
        Me.txt_Inhalt.Name = "txt_Inhalt"
        Me.txt_Inhalt.Size = New System.Drawing.Size(72, 20)
        Me.txt_Inhalt.TabIndex = 84
        Me.txt_Inhalt.Text = "txt_Inhalt"
        Me.txt_Inhalt.Visible = False
        '
        'Tree_LagerStruktur
        '
        Me.Tree_LagerStruktur.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tree_LagerStruktur.ImageIndex = -1
        Me.Tree_LagerStruktur.Location = New System.Drawing.Point(5, 5)
        Me.Tree_LagerStruktur.Name = "Tree_LagerStruktur"
        Me.Tree_LagerStruktur.SelectedImageIndex = -1
        Me.Tree_LagerStruktur.Size = New System.Drawing.Size(200, 260)
        Me.Tree_LagerStruktur.TabIndex = 83
        '
        'txt_Summe
        '
        Me.txt_Summe.BackColor = System.Drawing.Color.White
        Me.txt_Summe.DefaultValue = Nothing
        Me.txt_Summe.DiplayText = Nothing
        Me.txt_Summe.ErrorNr = 0
        Me.txt_Summe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Summe.ForeColor = System.Drawing.Color.Black
        Me.txt_Summe.Format = "0.00"
        Me.txt_Summe.GrpIndex = 0
        Me.txt_Summe.InputTyp = 0
        Me.txt_Summe.Linked = Nothing
        Me.txt_Summe.Location = New System.Drawing.Point(180, 250)
        Me.txt_Summe.MaxDef = 0
        Me.txt_Summe.MaxDefInclude = False
        Me.txt_Summe.MinDef = 0
        Me.txt_Summe.MinDefInclude = False
        Me.txt_Summe.MustInput = False
        Me.txt_Summe.Name = "txt_Summe"
        Me.txt_Summe.Size = New System.Drawing.Size(72, 20)
        Me.txt_Summe.TabIndex = 82
        Me.txt_Summe.Text = "txt_Summe"
        Me.txt_Summe.Visible = False
        '
        'lab_111u
        '
        Me.lab_111u.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lab_111u.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_111u.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_111u.Location = New System.Drawing.Point(575, 235)
        Me.lab_111u.Name = "lab_111u"
        Me.lab_111u.Size = New System.Drawing.Size(60, 20)
        Me.lab_111u.TabIndex = 81
        Me.lab_111u.Text = "0.00"
        Me.lab_111u.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_111s
        '
        Me.lab_111s.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lab_111s.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_111s.Location = New System.Drawing.Point(210, 235)
        Me.lab_111s.Name = "lab_111s"
        Me.lab_111s.Size = New System.Drawing.Size(25, 20)
        Me.lab_111s.TabIndex = 80
        Me.lab_111s.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_111h
        '
        Me.lab_111h.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lab_111h.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_111h.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_111h.Location = New System.Drawing.Point(235, 235)
        Me.lab_111h.Name = "lab_111h"
        Me.lab_111h.Size = New System.Drawing.Size(340, 20)
        Me.lab_111h.TabIndex = 79
        Me.lab_111h.Text = "Summe"
        Me.lab_111h.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cell_11002
        '
        Me.Cell_11002.FocusEnabled = True
        Me.Cell_11002.Highlight = False
        Me.Cell_11002.Location = New System.Drawing.Point(575, 215)
        Me.Cell_11002.MyIndex = 19
        Me.Cell_11002.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_11002.MySize = New System.Drawing.Size(60, 20)
        Me.Cell_11002.MyText = Nothing
        Me.Cell_11002.Name = "Cell_11002"
        Me.Cell_11002.Size = New System.Drawing.Size(60, 20)
        Me.Cell_11002.TabIndex = 78
        '
        'Cell_11001
        '
        Me.Cell_11001.FocusEnabled = True
        Me.Cell_11001.Highlight = False
        Me.Cell_11001.Location = New System.Drawing.Point(235, 215)
        Me.Cell_11001.MyIndex = 18
        Me.Cell_11001.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_11001.MySize = New System.Drawing.Size(340, 20)
        Me.Cell_11001.MyText = Nothing
        Me.Cell_11001.Name = "Cell_11001"
        Me.Cell_11001.Size = New System.Drawing.Size(340, 20)
        Me.Cell_11001.TabIndex = 77
        '
        'Cell_10902
        '
        Me.Cell_10902.FocusEnabled = True
        Me.Cell_10902.Highlight = True
        Me.Cell_10902.Location = New System.Drawing.Point(575, 195)
        Me.Cell_10902.MyIndex = 17
        Me.Cell_10902.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10902.MySize = New System.Drawing.Size(60, 20)
        Me.Cell_10902.MyText = Nothing
        Me.Cell_10902.Name = "Cell_10902"
        Me.Cell_10902.Size = New System.Drawing.Size(60, 20)
        Me.Cell_10902.TabIndex = 76
        '
        'Cell_10901
        '
        Me.Cell_10901.FocusEnabled = True
        Me.Cell_10901.Highlight = True
        Me.Cell_10901.Location = New System.Drawing.Point(235, 195)
        Me.Cell_10901.MyIndex = 16
        Me.Cell_10901.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10901.MySize = New System.Drawing.Size(340, 20)
        Me.Cell_10901.MyText = Nothing
        Me.Cell_10901.Name = "Cell_10901"
        Me.Cell_10901.Size = New System.Drawing.Size(340, 20)
        Me.Cell_10901.TabIndex = 75
        '
        'Cell_10802
        '
        Me.Cell_10802.FocusEnabled = True
        Me.Cell_10802.Highlight = False
        Me.Cell_10802.Location = New System.Drawing.Point(575, 175)
        Me.Cell_10802.MyIndex = 15
        Me.Cell_10802.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10802.MySize = New System.Drawing.Size(60, 20)
        Me.Cell_10802.MyText = Nothing
        Me.Cell_10802.Name = "Cell_10802"
        Me.Cell_10802.Size = New System.Drawing.Size(60, 20)
        Me.Cell_10802.TabIndex = 74
        '
        'Cell_10801
        '
        Me.Cell_10801.FocusEnabled = True
        Me.Cell_10801.Highlight = False
        Me.Cell_10801.Location = New System.Drawing.Point(235, 175)
        Me.Cell_10801.MyIndex = 14
        Me.Cell_10801.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10801.MySize = New System.Drawing.Size(340, 20)
        Me.Cell_10801.MyText = Nothing
        Me.Cell_10801.Name = "Cell_10801"
        Me.Cell_10801.Size = New System.Drawing.Size(340, 20)
        Me.Cell_10801.TabIndex = 73
        '
        'Cell_10702
        '
        Me.Cell_10702.FocusEnabled = True
        Me.Cell_10702.Highlight = True
        Me.Cell_10702.Location = New System.Drawing.Point(575, 155)
        Me.Cell_10702.MyIndex = 13
        Me.Cell_10702.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10702.MySize = New System.Drawing.Size(60, 20)
        Me.Cell_10702.MyText = Nothing
        Me.Cell_10702.Name = "Cell_10702"
        Me.Cell_10702.Size = New System.Drawing.Size(60, 20)
        Me.Cell_10702.TabIndex = 72
        '
        'Cell_10701
        '
        Me.Cell_10701.FocusEnabled = True
        Me.Cell_10701.Highlight = True
        Me.Cell_10701.Location = New System.Drawing.Point(235, 155)
        Me.Cell_10701.MyIndex = 12
        Me.Cell_10701.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10701.MySize = New System.Drawing.Size(340, 20)
        Me.Cell_10701.MyText = Nothing
        Me.Cell_10701.Name = "Cell_10701"
        Me.Cell_10701.Size = New System.Drawing.Size(340, 20)
        Me.Cell_10701.TabIndex = 71
        '
        'Cell_10602
        '
        Me.Cell_10602.FocusEnabled = True
        Me.Cell_10602.Highlight = False
        Me.Cell_10602.Location = New System.Drawing.Point(575, 135)
        Me.Cell_10602.MyIndex = 11
        Me.Cell_10602.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10602.MySize = New System.Drawing.Size(60, 20)
        Me.Cell_10602.MyText = Nothing
        Me.Cell_10602.Name = "Cell_10602"
        Me.Cell_10602.Size = New System.Drawing.Size(60, 20)
        Me.Cell_10602.TabIndex = 70
        '
        'Cell_10601
        '
        Me.Cell_10601.FocusEnabled = True
        Me.Cell_10601.Highlight = False
        Me.Cell_10601.Location = New System.Drawing.Point(235, 135)
        Me.Cell_10601.MyIndex = 10
        Me.Cell_10601.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10601.MySize = New System.Drawing.Size(340, 20)
        Me.Cell_10601.MyText = Nothing
        Me.Cell_10601.Name = "Cell_10601"
        Me.Cell_10601.Size = New System.Drawing.Size(340, 20)
        Me.Cell_10601.TabIndex = 69
        '
        'Cell_10502
        '
        Me.Cell_10502.FocusEnabled = True
        Me.Cell_10502.Highlight = True
        Me.Cell_10502.Location = New System.Drawing.Point(575, 115)
        Me.Cell_10502.MyIndex = 9
        Me.Cell_10502.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10502.MySize = New System.Drawing.Size(60, 20)
        Me.Cell_10502.MyText = Nothing
        Me.Cell_10502.Name = "Cell_10502"
        Me.Cell_10502.Size = New System.Drawing.Size(60, 20)
        Me.Cell_10502.TabIndex = 68
        '
        'Cell_10501
        '
        Me.Cell_10501.FocusEnabled = True
        Me.Cell_10501.Highlight = True
        Me.Cell_10501.Location = New System.Drawing.Point(235, 115)
        Me.Cell_10501.MyIndex = 8
        Me.Cell_10501.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10501.MySize = New System.Drawing.Size(340, 20)
        Me.Cell_10501.MyText = Nothing
        Me.Cell_10501.Name = "Cell_10501"
        Me.Cell_10501.Size = New System.Drawing.Size(340, 20)
        Me.Cell_10501.TabIndex = 67
        '
        'Cell_10402
        '
        Me.Cell_10402.FocusEnabled = True
        Me.Cell_10402.Highlight = False
        Me.Cell_10402.Location = New System.Drawing.Point(575, 95)
        Me.Cell_10402.MyIndex = 7
        Me.Cell_10402.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10402.MySize = New System.Drawing.Size(60, 20)
        Me.Cell_10402.MyText = Nothing
        Me.Cell_10402.Name = "Cell_10402"
        Me.Cell_10402.Size = New System.Drawing.Size(60, 20)
        Me.Cell_10402.TabIndex = 66
        '
        'Cell_10401
        '
        Me.Cell_10401.FocusEnabled = True
        Me.Cell_10401.Highlight = False
        Me.Cell_10401.Location = New System.Drawing.Point(235, 95)
        Me.Cell_10401.MyIndex = 6
        Me.Cell_10401.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10401.MySize = New System.Drawing.Size(340, 20)
        Me.Cell_10401.MyText = Nothing
        Me.Cell_10401.Name = "Cell_10401"
        Me.Cell_10401.Size = New System.Drawing.Size(340, 20)
        Me.Cell_10401.TabIndex = 65
        '
        'Cell_10302
        '
        Me.Cell_10302.FocusEnabled = True
        Me.Cell_10302.Highlight = True
        Me.Cell_10302.Location = New System.Drawing.Point(575, 75)
        Me.Cell_10302.MyIndex = 5
        Me.Cell_10302.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10302.MySize = New System.Drawing.Size(60, 20)
        Me.Cell_10302.MyText = Nothing
        Me.Cell_10302.Name = "Cell_10302"
        Me.Cell_10302.Size = New System.Drawing.Size(60, 20)
        Me.Cell_10302.TabIndex = 64
        '
        'Cell_10301
        '
        Me.Cell_10301.FocusEnabled = True
        Me.Cell_10301.Highlight = True
        Me.Cell_10301.Location = New System.Drawing.Point(235, 75)
        Me.Cell_10301.MyIndex = 4
        Me.Cell_10301.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10301.MySize = New System.Drawing.Size(340, 20)
        Me.Cell_10301.MyText = Nothing
        Me.Cell_10301.Name = "Cell_10301"
        Me.Cell_10301.Size = New System.Drawing.Size(340, 20)
        Me.Cell_10301.TabIndex = 63
        '
        'Cell_10202
        '
        Me.Cell_10202.FocusEnabled = True
        Me.Cell_10202.Highlight = False
        Me.Cell_10202.Location = New System.Drawing.Point(575, 55)
        Me.Cell_10202.MyIndex = 3
        Me.Cell_10202.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10202.MySize = New System.Drawing.Size(60, 20)
        Me.Cell_10202.MyText = Nothing
        Me.Cell_10202.Name = "Cell_10202"
        Me.Cell_10202.Size = New System.Drawing.Size(60, 20)
        Me.Cell_10202.TabIndex = 62
        '
        'Cell_10201
        '
        Me.Cell_10201.FocusEnabled = True
        Me.Cell_10201.Highlight = False
        Me.Cell_10201.Location = New System.Drawing.Point(235, 55)
        Me.Cell_10201.MyIndex = 2
        Me.Cell_10201.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10201.MySize = New System.Drawing.Size(340, 20)
        Me.Cell_10201.MyText = Nothing
        Me.Cell_10201.Name = "Cell_10201"
        Me.Cell_10201.Size = New System.Drawing.Size(340, 20)
        Me.Cell_10201.TabIndex = 61
        '
        'lab_100u
        '
        Me.lab_100u.BackColor = System.Drawing.Color.Silver
        Me.lab_100u.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_100u.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_100u.Location = New System.Drawing.Point(575, 10)
        Me.lab_100u.Name = "lab_100u"
        Me.lab_100u.Size = New System.Drawing.Size(60, 25)
        Me.lab_100u.TabIndex = 60
        Me.lab_100u.Text = "kN/m²"
        Me.lab_100u.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_100h
        '
        Me.lab_100h.BackColor = System.Drawing.Color.Silver
        Me.lab_100h.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_100h.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_100h.Location = New System.Drawing.Point(235, 10)
        Me.lab_100h.Name = "lab_100h"
        Me.lab_100h.Size = New System.Drawing.Size(340, 25)
        Me.lab_100h.TabIndex = 59
        Me.lab_100h.Text = "Bezeichnung"
        Me.lab_100h.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_100s
        '
        Me.lab_100s.BackColor = System.Drawing.Color.Silver
        Me.lab_100s.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_100s.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lab_100s.Location = New System.Drawing.Point(210, 10)
        Me.lab_100s.Name = "lab_100s"
        Me.lab_100s.Size = New System.Drawing.Size(25, 25)
        Me.lab_100s.TabIndex = 58
        Me.lab_100s.Text = "Nr."
        Me.lab_100s.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_110h
        '
        Me.lab_110h.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_110h.Location = New System.Drawing.Point(210, 215)
        Me.lab_110h.Name = "lab_110h"
        Me.lab_110h.Size = New System.Drawing.Size(25, 20)
        Me.lab_110h.TabIndex = 57
        Me.lab_110h.Text = "10"
        Me.lab_110h.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_109h
        '
        Me.lab_109h.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lab_109h.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_109h.Location = New System.Drawing.Point(210, 195)
        Me.lab_109h.Name = "lab_109h"
        Me.lab_109h.Size = New System.Drawing.Size(25, 20)
        Me.lab_109h.TabIndex = 56
        Me.lab_109h.Text = "9"
        Me.lab_109h.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_108h
        '
        Me.lab_108h.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_108h.Location = New System.Drawing.Point(210, 175)
        Me.lab_108h.Name = "lab_108h"
        Me.lab_108h.Size = New System.Drawing.Size(25, 20)
        Me.lab_108h.TabIndex = 55
        Me.lab_108h.Text = "8"
        Me.lab_108h.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_107h
        '
        Me.lab_107h.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lab_107h.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_107h.Location = New System.Drawing.Point(210, 155)
        Me.lab_107h.Name = "lab_107h"
        Me.lab_107h.Size = New System.Drawing.Size(25, 20)
        Me.lab_107h.TabIndex = 54
        Me.lab_107h.Text = "7"
        Me.lab_107h.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_106h
        '
        Me.lab_106h.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_106h.Location = New System.Drawing.Point(210, 135)
        Me.lab_106h.Name = "lab_106h"
        Me.lab_106h.Size = New System.Drawing.Size(25, 20)
        Me.lab_106h.TabIndex = 53
        Me.lab_106h.Text = "6"
        Me.lab_106h.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_105h
        '
        Me.lab_105h.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lab_105h.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_105h.Location = New System.Drawing.Point(210, 115)
        Me.lab_105h.Name = "lab_105h"
        Me.lab_105h.Size = New System.Drawing.Size(25, 20)
        Me.lab_105h.TabIndex = 52
        Me.lab_105h.Text = "5"
        Me.lab_105h.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_104h
        '
        Me.lab_104h.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_104h.Location = New System.Drawing.Point(210, 95)
        Me.lab_104h.Name = "lab_104h"
        Me.lab_104h.Size = New System.Drawing.Size(25, 20)
        Me.lab_104h.TabIndex = 51
        Me.lab_104h.Text = "4"
        Me.lab_104h.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_103h
        '
        Me.lab_103h.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lab_103h.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_103h.Location = New System.Drawing.Point(210, 75)
        Me.lab_103h.Name = "lab_103h"
        Me.lab_103h.Size = New System.Drawing.Size(25, 20)
        Me.lab_103h.TabIndex = 50
        Me.lab_103h.Text = "3"
        Me.lab_103h.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lab_102h
        '
        Me.lab_102h.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_102h.Location = New System.Drawing.Point(210, 55)
        Me.lab_102h.Name = "lab_102h"
        Me.lab_102h.Size = New System.Drawing.Size(25, 20)
        Me.lab_102h.TabIndex = 49
        Me.lab_102h.Text = "2"
        Me.lab_102h.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cell_10102
        '
        Me.Cell_10102.FocusEnabled = True
        Me.Cell_10102.Highlight = True
        Me.Cell_10102.Location = New System.Drawing.Point(575, 35)
        Me.Cell_10102.MyIndex = 1
        Me.Cell_10102.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10102.MySize = New System.Drawing.Size(60, 20)
        Me.Cell_10102.MyText = Nothing
        Me.Cell_10102.Name = "Cell_10102"
        Me.Cell_10102.Size = New System.Drawing.Size(60, 20)
        Me.Cell_10102.TabIndex = 48
        '
        'Cell_10101
        '
        Me.Cell_10101.FocusEnabled = True
        Me.Cell_10101.Highlight = True
        Me.Cell_10101.Location = New System.Drawing.Point(235, 35)
        Me.Cell_10101.MyIndex = 0
        Me.Cell_10101.MyLocation = New System.Drawing.Point(0, 0)
        Me.Cell_10101.MySize = New System.Drawing.Size(340, 20)
        Me.Cell_10101.MyText = Nothing
        Me.Cell_10101.Name = "Cell_10101"
        Me.Cell_10101.Size = New System.Drawing.Size(340, 20)
        Me.Cell_10101.TabIndex = 47
        '
        'lab_101h
        '
        Me.lab_101h.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lab_101h.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lab_101h.Location = New System.Drawing.Point(210, 35)
        Me.lab_101h.Name = "lab_101h"
        Me.lab_101h.Size = New System.Drawing.Size(25, 20)
        Me.lab_101h.TabIndex = 46
        Me.lab_101h.Text = "1"
        Me.lab_101h.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frm_LastZusammenstellung
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(737, 596)
        Me.Controls.Add(Me.P01)
        Me.Name = "frm_LastZusammenstellung"
        Me.Text = "frm_LastZusammenstellung"
        Me.P01.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
