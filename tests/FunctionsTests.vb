Imports System.Windows.Forms
Imports MyLibraryFunctions.MyFunctions
Imports Xunit

Public Class FunctionsTests
    Private ReadOnly F As New Functions
    Private ReadOnly Root As New Form
    Private ReadOnly Text1 As New TextBox With {.Text = "x"}
    Private ReadOnly Button1 As New Button With {.Text = "b"}

    ''' <summary>
    ''' Nesting the controls one level inside a GroupBox checks that each function searches child
    ''' containers, not just the form's own controls. xUnit builds a fresh instance per test, so
    ''' each test starts with enabled controls and text "x".
    ''' </summary>
    Sub New()
        Dim Box As New GroupBox
        Box.Controls.AddRange({Text1, Button1})
        Root.Controls.Add(Box)
    End Sub

    <Fact>
    Sub ClearTextBoxEmptiesNestedTextBoxOnly()
        F.ClearTextBox(Root)
        Assert.Equal("", Text1.Text)
        ' An unchanged button caption shows ClearTextBox picks controls by TextBox type.
        Assert.Equal("b", Button1.Text)
    End Sub

    <Fact>
    Sub DisableStringAndEnabledStringToggleNestedTextBoxes()
        F.DisableString(Root)
        Assert.False(Text1.Enabled)
        Assert.True(Button1.Enabled)
        F.EnabledString(Root)
        Assert.True(Text1.Enabled)
    End Sub

    <Fact>
    Sub DisableButtonDisablesNestedButtonOnly()
        F.DisableButton(Root)
        Assert.False(Button1.Enabled)
        Assert.True(Text1.Enabled)
    End Sub

    <Fact>
    Sub TrapKeyLetsOnlyDigitsAndBackspaceThrough()
        ' 8 is backspace and 48 to 57 are ASCII '0' to '9'; False means the key is let through.
        For Each code In {8, 48, 53, 57}
            Assert.False(F.TrapKey(code))
        Next
        ' 47 and 58 sit just outside the digit range, and 7 sits just below backspace.
        For Each code In {7, 47, 58, 65}
            Assert.True(F.TrapKey(code))
        Next
    End Sub
End Class
