Imports System.Windows.Forms
Imports MyLibraryFunctions.MyFunctions

Public Class EntryForm
    Inherits Form
    Private ReadOnly F As New Functions

    Sub New()
        Dim Box As New GroupBox With {.Dock = DockStyle.Top}
        Dim MobNo As New TextBox With {.Top = 20}
        ' Only this box gets the filter; the second text box accepts any key. Setting e.Handled to
        ' True suppresses the keystroke, so per the tests only digits and backspace reach the box.
        AddHandler MobNo.KeyPress, Sub(s, e) e.Handled = F.TrapKey(Asc(e.KeyChar))
        Box.Controls.AddRange({MobNo, New TextBox With {.Top = 50}})
        Controls.Add(Box)
        ' Each button passes the whole form; the tests show these functions reach text boxes and
        ' buttons nested inside the group box.
        AddButton("Save", 0, Sub() F.DisableString(Me))
        AddButton("Edit", 1, Sub() F.EnabledString(Me))
        AddButton("Clear", 2, Sub() F.ClearTextBox(Me))
        AddButton("Done", 3, Sub() F.DisableButton(Me))
    End Sub

    Sub AddButton(Text As String, Index As Integer, Click As Action)
        ' Buttons sit 70 pixels apart by index, so Done (index 3) lands at Left 210.
        Dim B As New Button With {.Text = Text, .Left = Index * 70, .Top = 120}
        AddHandler B.Click, Sub() Click()
        Controls.Add(B)
    End Sub

    Shared Sub Main()
        Application.Run(New EntryForm)
    End Sub
End Class
