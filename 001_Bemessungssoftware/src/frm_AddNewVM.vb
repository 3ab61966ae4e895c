''' <summary>
''' Declares class frm_AddNewVM; this declaration adds no members of its own.
''' </summary>
Public Class frm_AddNewVM

End Class
