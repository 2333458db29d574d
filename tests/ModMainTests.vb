''' <summary>
''' Checks that ClearTxtBox empties text boxes placed straight on a form and those nested inside a
''' group box on it.
''' </summary>
Public Class ModMainTests
    <Fact>
    Public Sub ClearTxtBoxClearsBoxesOnTheFormAndInItsGroups()
        Dim f As New Form, group As New GroupBox
        Dim onForm As New TextBox With {.Text = "a"}, inGroup As New TextBox With {.Text = "b"}
        group.Controls.Add(inGroup)
        f.Controls.AddRange({onForm, group})
        ClearTxtBox(f)
        Assert.Equal({"", ""}, {onForm.Text, inGroup.Text})
        f.Dispose()
    End Sub
End Class
