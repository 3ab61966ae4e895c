' Holds the drawing routine for the M15 record, which receives a Graphics surface, the StatikM15
' record by value, the active text box name and flags for selection, printing and geometry source.
Imports Bemessungssoftware.MatrixVektorAlgebra
Module Mod_StatikM15_Grafik


    Public Sub PaintGraphikM15(ByVal Display As Graphics, _
                                    ByVal M15 As StatikM15, _
                                    ByVal NameOfCurTBox As String, _
                                    ByVal SelSr As Boolean, _
                                    ByVal PrintSrBem As Boolean, _
                                    ByVal SrIndex As Integer, _
                                    ByVal GeoFromInput As Boolean)

  
    End Sub
End Module
