Module Mod_ShowMessage
    ''' <summary>
    ''' The whole parameter array goes on unchanged, in order, to MBox.get_DiaResult.
    ''' </summary>
    Function ShowMyMessage(ByVal ParamArray MsgParaList() As Object) As DialogResult
        'Beinhaltet alle MsgBox-Funktionen
        'MsgParaList:   0: MSGIndex
        '               1: Param1
        '               2: Param2
        '               3 usw.: Param3
        Return MBox.get_DiaResult(MsgParaList)
    End Function
End Module
