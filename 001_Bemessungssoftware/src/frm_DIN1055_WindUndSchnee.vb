''' <summary>
''' Form whose constructor builds its designer-defined controls through InitializeComponent, and
''' which holds one private field.
''' </summary>
Public Class frm_DIN1055_WindUndSchnee

    Private ControlKombiLEW As Mod_Statik_DIN1052_Abs7_1_2_Tab4.PrivateControlKombi_Einwirkungen

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
