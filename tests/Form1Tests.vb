Public Class Form1Tests

    Private Shared Function Box(ByVal form As Form, ByVal name As String) As TextBox
        Return CType(form.Controls(name), TextBox)
    End Function

    <Fact>
    Public Sub MainFormOpensWithTitleAndIconAndLoadEmptiesEveryBox()
        Using form As New RapidCook.Form1()
            For i As Integer = 1 To 9
                Box(form, "TextBox" & i).Text = "old"
                Box(form, "TextBox" & i).ReadOnly = i > 1
            Next
            form.Show()
            Assert.Equal("Rapid Cook!", form.Text)
            Assert.NotNull(form.Icon)
            For i As Integer = 1 To 9
                Assert.Equal("", Box(form, "TextBox" & i).Text)
                Assert.False(Box(form, "TextBox" & i).ReadOnly)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub LetterOfMissingDriveIsCleared()
        Using form As New RapidCook.Form1()
            form.Show()
            Dim destination As TextBox = Box(form, "TextBox2")
            destination.Text = "e"
            Assert.Equal("", destination.Text)
        End Using
    End Sub

End Class
