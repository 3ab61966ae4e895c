' Groups five Single values with five Integer values in one structure; Option Strict On forces
' explicit conversions whenever values move between them.
Option Strict On
Module Mod_Statik_DIN1052_Abs9
    Public Structure StatikPropertiesVerformungen
        Dim w_charakt_1 As Single
        Dim w_charakt_2 As Single
        Dim w_quasi_staendig As Single
        Dim w_schwingen As Single
        Dim w_stahlbau As Single
        Dim LF_Kombi_10 As Integer
        Dim LF_Kombi_11 As Integer
        Dim LF_Kombi_12 As Integer
        Dim LF_Kombi_13 As Integer
        Dim LF_Kombi_14 As Integer
    End Structure
End Module
