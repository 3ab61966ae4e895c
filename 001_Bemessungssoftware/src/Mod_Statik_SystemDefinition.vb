''' <summary>
''' Keeps one public module-wide record, shared by all callers, holding the Knoten and Staebe
''' arrays, both Nothing until assigned.
''' </summary>
Module Mod_Statik_SystemDefinition
    Public StatischesSystem As StatikPropertiesStatischesSystem
    Public Structure StatikPropertiesStatischesSystem
        Dim Knoten() As StatikVVKnotenKoordinaten
        Dim Staebe() As StatikVVStabParameter
    End Structure
End Module
