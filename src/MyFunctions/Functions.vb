' Walks a control tree depth-first to clear or enable text boxes and to disable text boxes or
' buttons, and separately screens key codes through TrapKey.
Imports System.Windows.Forms

Namespace MyFunctions
Public Class Functions
    Sub ClearTextBox(ByVal root As Control)
        For Each ctrl As Control In root.Controls
            ' Recursing into each child before testing it reaches controls inside nested
            ' containers, and the root passed in is never changed itself.
            ClearTextBox(ctrl)
            If TypeOf ctrl Is TextBox Then
                ctrl.Text = String.Empty
            End If
        Next
    End Sub
    Function DisableString(ByVal root As Control) As Boolean
        For Each ctrl As Control In root.Controls
            DisableString(ctrl)
            If TypeOf ctrl Is TextBox Then
                ctrl.Enabled = False
            End If
        Next
    End Function
    Function EnabledString(ByVal root As Control) As Boolean
        For Each ctrl As Control In root.Controls
            EnabledString(ctrl)
            If TypeOf ctrl Is TextBox Then
                ctrl.Enabled = True
            End If
        Next
    End Function
    Function DisableButton(ByVal root As Control) As Boolean
        For Each ctrl As Control In root.Controls
            DisableButton(ctrl)
            If TypeOf ctrl Is Button Then
                ctrl.Enabled = False
            End If
        Next
    End Function
    Function TrapKey(ByVal KCode As String) As Boolean
        ' KCode arrives as a String and is converted implicitly for the numeric comparisons, so
        ' "50" and "8" return False while "65" returns True.
        If (KCode >= 48 And KCode <= 57) Or KCode = 8 Then
            Return False
        Else
            Return True
        End If
    End Function
End Class
End Namespace
