''' <summary>
''' Bundles a properties record, a load array that stays Nothing until assigned, and two parameter
''' records into one value type.
''' </summary>
Module Mod_StatikSt01_Berechnung
    Public Structure StatikParaSt01
        Dim BeamProperties As StatikBeamPropertiesDlt
        Dim BeamLoads() As StructurenDefinieren.SructurenDefInterface.PrivateStatikStablast
        Dim WindPara As StatikParameterWindParameter
        Dim SchneePara As StatikParameterDIN1055T5_2005
    End Structure
End Module
