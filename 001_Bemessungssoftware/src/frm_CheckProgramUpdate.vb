''' <summary>
''' Declares class frm_CheckProgramUpdate; this declaration adds no members of its own.
''' </summary>
Public Class frm_CheckProgramUpdate

End Class
