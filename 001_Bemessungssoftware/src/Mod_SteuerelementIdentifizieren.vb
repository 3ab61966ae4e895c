' Finds a control by its Name anywhere on a form, including inside nested containers, and returns
' Nothing when no control has that name. The search is depth-first in Controls order: a control is
' tested, then its descendants, then the next sibling. If names repeat, the first one met in that
' order is returned.
Imports System.Windows.Forms

Module Mod_SteuerelementIdentifizieren

#Region "Steuerelement über Name auslesen"
    Function Get_Control(ByVal CurForm As Form, ByVal ControlName As String) As Control
        Dim CurControl As Control

        For Each CurControl In CurForm.Controls
            If CurControl.Name = ControlName Then
                Get_Control = CurControl
                Exit Function
            Else
                If CurControl.Controls.Count <> 0 Then
                    Get_Control = Get_ControlInControl(CurControl, ControlName)
                    ' A miss inside a container leaves Get_Control at Nothing, so the loop goes on
                    ' with the next sibling.
                    If Get_Control IsNot Nothing Then Exit Function
                End If
            End If
        Next

    End Function

    ''' <summary>
    ''' This is the same search as Get_Control, started from a container; it is called recursively
    ''' for each level of nesting.
    ''' </summary>
    Function Get_ControlInControl(ByVal ContainerControl As Control, ByVal ControlName As String) As Control
        Dim CurControl As Control

        For Each CurControl In ContainerControl.Controls
            If CurControl.Name = ControlName Then
                Get_ControlInControl = CurControl
                Exit Function
            Else
                If CurControl.Controls.Count <> 0 Then
                    Dim NewControl As Control = Get_ControlInControl(CurControl, ControlName)
                    If NewControl IsNot Nothing Then
                        Get_ControlInControl = NewControl
                        Exit Function
                    End If
                End If
            End If
        Next

    End Function


#End Region

End Module
