Imports Zuordnungstabelle
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports MyStringFunktions
Imports HelpFTP
Imports MyTX = TXTextControl
Imports TxtFormProperty
Imports System.Management
Imports MyMaterials
Imports CRSectionFeature_v1


Partial Public Class frm_Modul01
#Region "New"
    Inherits System.Windows.Forms.Form
#End Region

#Region " Windows Form Designer generated code "
#End Region
End Class
