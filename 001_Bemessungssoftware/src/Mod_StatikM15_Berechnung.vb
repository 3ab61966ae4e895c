' Defines the records for the M15 check. ParaEingabeM15 holds loads, lengths, option indices with
' their texts and variant switches. StatikM15 bundles that input with section values, a stress
' array, deformations, n90 and spacing data. Both Nachweis routines take StatikM15 ByRef, so
' anything they write into it reaches the caller.
Imports Bemessungssoftware.MyMsgBox
Module Mod_StatikM15_Berechnung

#Region "Definition Structure"
    Public Structure ParaEingabeM15
        Public g As Single
        Public q1 As Single
        Public q2 As Single
        Public L_Sys As Single
        Public sVM As Single
        Public e0_VM As Single
        Public IndexNKL As Integer
        Public IndexLED As Integer
        Public NKL_Text As String
        Public LED_Text As String
        Public Var_sVM As Integer
        Public Var_eVM As Integer
        Public Var_Bem As Integer
        Public Var_AlfaVM As Integer
        Public Min_b As Single
    End Structure

    Public Structure StatikM15
        Public Eingabe As ParaEingabeM15
        Public QuerschnittsWerte As StatikParameterVerbundQuerschnitt
        ''' <summary>
        ''' Spannungen is a dynamic array and stays Nothing until it is sized.
        ''' </summary>
        Public Spannungen() As StatikSpannungenVerbundQuerschnitt
        Public Verformungen As StatikPropertiesVerformungen
        Public n90 As Integer
        Public aVM As PrivateVM_Abstaende
    End Structure
#End Region


    Public Sub Nachweis_M15_SelectedScrew(ByVal CurSr As PrivateVM_Parameter, ByRef M15 As StatikM15)


    End Sub
    Public Sub Nachweis_M15_ForAllScrews(ByRef M15 As StatikM15)

    End Sub


End Module
