''' <summary>
''' Drives the main form purely through its named controls, setting text boxes or clicking a button
''' and then checking the results. The copy test first builds a temporary source and destination
''' tree. It then starts the copy and waits for the message box that the copy thread shows before it
''' inspects the disk. Each test calls Show before acting, since Load only runs then.
''' </summary>
Public Class Form1Tests

    Private Shared Function Box(ByVal form As Form, ByVal name As String) As TextBox
        Return CType(form.Controls(name), TextBox)
    End Function

    ''' <summary>
    ''' Waits for the message box that a copy thread shows, closes it and returns its caption.
    ''' </summary>
    Private Shared Function CloseMessageBox() As String
        ' Polls for about ten seconds (100 tries, 100 ms apart). If no box appears it returns
        ' Nothing, so the caller's assertion fails.
        For tries As Integer = 1 To 100
            For i As Integer = 0 To Application.OpenForms.Count - 1
                Dim shown As Form = Application.OpenForms(i)
                ' Any open form other than the main form is taken to be the message box.
                If TypeOf shown IsNot RapidCook.Form1 Then
                    Dim caption As String = shown.Text
                    ' The box belongs to the copy thread, so Close is marshalled through Invoke
                    ' instead of being called directly.
                    shown.Invoke(New MethodInvoker(AddressOf shown.Close))
                    Return caption
                End If
            Next
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub MainFormOpensWithTitleAndIconAndLoadEmptiesEveryBox()
        Using form As New RapidCook.Form1()
            ' Boxes 2 to 9 are made read-only with stale text, so only the Load handler can
            ' explain their later empty, editable state.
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
            ' The letter "e" is expected to name no mounted drive, so the form rejects it.
            destination.Text = "e"
            Assert.Equal("", destination.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CopyClearsTheDestinationAndCopiesTheWholeSourceIntoIt()
        Dim root As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Dim source As String = IO.Path.Combine(root, "source")
        Dim destination As String = IO.Path.Combine(root, "destination")
        Dim looseFiles() As String = {"a.txt", "b.txt", "c.txt", "x.txt", "y.txt", "z.txt"}
        IO.Directory.CreateDirectory(IO.Path.Combine(source, "sub", "deeper"))
        ' The stale file and folder must disappear, proving the destination is emptied before
        ' copying.
        IO.Directory.CreateDirectory(IO.Path.Combine(destination, "old"))
        For Each name As String In looseFiles
            IO.File.WriteAllText(IO.Path.Combine(source, name), name)
        Next
        IO.File.WriteAllText(IO.Path.Combine(source, "sub", "deeper", "d.txt"), "d")
        IO.File.WriteAllText(IO.Path.Combine(destination, "old.txt"), "old")
        IO.File.WriteAllText(IO.Path.Combine(destination, "old", "o.txt"), "old")
        Using form As New RapidCook.Form1()
            form.Show()
            Box(form, "TextBox1").Text = source
            Box(form, "TextBox2").Text = destination
            CType(form.Controls("Button1"), Button).PerformClick()
            ' Blocks until the copy thread reports success.
            Assert.Equal("Done", CloseMessageBox())
        End Using
        Assert.False(IO.File.Exists(IO.Path.Combine(destination, "old.txt")))
        Assert.False(IO.Directory.Exists(IO.Path.Combine(destination, "old")))
        For Each name As String In looseFiles
            ' The copy joins the file name with "\", which Linux keeps as part of the name.
            Assert.True(IO.File.Exists(IO.Path.Combine(destination, "source") & "\" & name), name)
        Next
        ' Unlike the loose files, nested folders are checked under the destination root.
        Assert.True(IO.File.Exists(IO.Path.Combine(destination, "sub", "deeper", "d.txt")))
        IO.Directory.Delete(root, True)
    End Sub

End Class
