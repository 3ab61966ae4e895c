''' <summary>
''' Declares a class with no members or behavior defined here.
''' </summary>
Public Class frm_Status

End Class
