' Hands one source folder and up to eight drive-root destinations to rapid.sync, each on its own
' thread. The source path comes from a folder picker into TextBox1. TextBox2 to TextBox9 each take
' a typed drive letter, which their TextChanged handlers expand with check_drive and then keep
' only if get_drives finds a drive of that name. Button1 then starts one thread per filled
' destination, each with its own rapid object carrying the source, the destination and the
' clear-destination checkbox state. reset_boxes runs at load to make the destination boxes
' editable and empty all nine boxes.
Imports System.IO
Imports System.Threading

Public Class Form1
    ''' <summary>
    ''' Checks the box's text against the names of all drives reported by DriveInfo.GetDrives and
    ''' empties the box when no name matches, so a destination box holds either a real drive root or
    ''' nothing.
    ''' </summary>
    Private Sub get_drives(ByVal dr As TextBox)
        Dim drcheck As Boolean = False
        Dim allDrives() As DriveInfo = DriveInfo.GetDrives()
        Dim d As DriveInfo
        ' Stops at the first drive whose Name equals the text; for example "E:\" matches a drive
        ' named "E:\", while a letter with no mounted drive matches nothing.
        For Each d In allDrives
            If d.Name = dr.Text Then
                If drcheck = False Then
                    drcheck = True
                    Exit For
                End If

            End If
        Next d
        If drcheck = False Then
            ' Clearing fires TextChanged again with empty text, which the handlers ignore because
            ' they act only on length 1.
            dr.ResetText()
        End If
    End Sub


    ''' <summary>
    ''' Starts one independent thread per non-empty destination box and returns at once without
    ''' waiting for any of them; nothing happens for any box while TextBox1 is empty.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' start up this thing
        If TextBox1.Text <> "" Then
            If TextBox2.Text <> "" Then
                Dim a As rapid
                Dim at As System.Threading.Thread
                a = New rapid
                ' The thread is bound to this rapid instance's sync, and src, dst and clean are
                ' set before Start, so the new thread sees all three when it begins.
                at = New System.Threading.Thread(AddressOf a.sync)
                a.src = TextBox1.Text
                a.dst = TextBox2.Text
                ' Read once per destination at click time, so each thread keeps the checkbox state
                ' it was started with even if the box is toggled later.
                a.clean = clear_dest()
                at.Start()
            End If
        End If
        If TextBox1.Text <> "" Then
            If TextBox3.Text <> "" Then
                Dim b As rapid
                Dim bt As System.Threading.Thread
                b = New rapid
                bt = New System.Threading.Thread(AddressOf b.sync)
                b.src = TextBox1.Text
                b.dst = TextBox3.Text
                b.clean = clear_dest()
                bt.Start()
            End If
        End If
        If TextBox1.Text <> "" Then
            If TextBox4.Text <> "" Then
                Dim a As rapid
                Dim at As System.Threading.Thread
                a = New rapid
                at = New System.Threading.Thread(AddressOf a.sync)
                a.src = TextBox1.Text
                a.dst = TextBox4.Text
                a.clean = clear_dest()
                at.Start()
            End If
        End If
        If TextBox1.Text <> "" Then
            If TextBox5.Text <> "" Then
                Dim a As rapid
                Dim at As System.Threading.Thread
                a = New rapid
                at = New System.Threading.Thread(AddressOf a.sync)
                a.src = TextBox1.Text
                a.dst = TextBox5.Text
                a.clean = clear_dest()
                at.Start()
            End If
        End If
        If TextBox1.Text <> "" Then
            If TextBox6.Text <> "" Then
                Dim a As rapid
                Dim at As System.Threading.Thread
                a = New rapid
                at = New System.Threading.Thread(AddressOf a.sync)
                a.src = TextBox1.Text
                a.dst = TextBox6.Text
                a.clean = clear_dest()
                at.Start()
            End If
        End If
        If TextBox1.Text <> "" Then
            If TextBox7.Text <> "" Then
                Dim a As rapid
                Dim at As System.Threading.Thread
                a = New rapid
                at = New System.Threading.Thread(AddressOf a.sync)
                a.src = TextBox1.Text
                a.dst = TextBox7.Text
                a.clean = clear_dest()
                at.Start()
            End If
        End If
        If TextBox1.Text <> "" Then
            If TextBox8.Text <> "" Then
                Dim a As rapid
                Dim at As System.Threading.Thread
                a = New rapid
                at = New System.Threading.Thread(AddressOf a.sync)
                a.src = TextBox1.Text
                a.dst = TextBox8.Text
                a.clean = clear_dest()
                at.Start()
            End If
        End If
        If TextBox1.Text <> "" Then
            If TextBox9.Text <> "" Then
                Dim a As rapid
                Dim at As System.Threading.Thread
                a = New rapid
                at = New System.Threading.Thread(AddressOf a.sync)
                a.src = TextBox1.Text
                a.dst = TextBox9.Text
                a.clean = clear_dest()
                at.Start()
            End If
        End If
    End Sub



    ''' <summary>
    ''' Lets the user pick the source folder and writes its full path into TextBox1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim selectedFolder As String = Nothing
        ' The source box is emptied before the dialog opens, so cancelling leaves no source and
        ' Button1 then starts nothing.
        TextBox1.ResetText()
        Try
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                selectedFolder = FolderBrowserDialog1.SelectedPath
                TextBox1.ResetText()
                TextBox1.Text = selectedFolder
            End If
        Catch
        End Try


    End Sub


    ''' <summary>
    ''' Returns whether the "Clear destination" checkbox is ticked.
    ''' </summary>
    Public Function clear_dest() As Boolean
        If CheckBox1.Checked = True Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Rewrites the box as the first character followed by ":\", for example "d" becomes "d:\",
    ''' producing the root form that get_drives compares with drive names.
    ''' </summary>
    Private Sub check_drive(ByVal tx As TextBox)
        Dim chkr As Char

        ' Empty text has no first character to take, so the method returns without changing the
        ' box.
        If tx.Text.Length < 1 Then
            Return
        End If

        chkr = Mid(tx.Text, 1, 1)
        tx.Text = chkr & ":\"
    End Sub

    ''' <summary>
    ''' Acts only when exactly one character is present; check_drive then sets the text to three
    ''' characters, and the TextChanged this raises fails the length test, so the handler does not
    ''' loop.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If TextBox2.Text.Length = 1 Then
            check_drive(TextBox2)
            get_drives(TextBox2)
        End If
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If TextBox3.Text.Length = 1 Then
            check_drive(TextBox3)
            get_drives(TextBox3)

        End If


    End Sub


    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If TextBox4.Text.Length = 1 Then
            check_drive(TextBox4)
            get_drives(TextBox4)
        End If
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        If TextBox5.Text.Length = 1 Then
            check_drive(TextBox5)
            get_drives(TextBox5)

        End If

    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        If TextBox6.Text.Length = 1 Then
            check_drive(TextBox6)
            get_drives(TextBox6)

        End If

    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        If TextBox7.Text.Length = 1 Then
            check_drive(TextBox7)
            get_drives(TextBox7)

        End If

    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        If TextBox8.Text.Length = 1 Then
            check_drive(TextBox8)
            get_drives(TextBox8)

        End If
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        If TextBox9.Text.Length = 1 Then
            check_drive(TextBox9)
            get_drives(TextBox9)

        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        reset_boxes()
    End Sub

    ''' <summary>
    ''' Makes destination boxes 2 to 9 editable and empties all nine boxes, including the source.
    ''' </summary>
    Private Sub reset_boxes()
        TextBox2.ReadOnly = False
        TextBox3.ReadOnly = False
        TextBox4.ReadOnly = False
        TextBox5.ReadOnly = False
        TextBox6.ReadOnly = False
        TextBox7.ReadOnly = False
        TextBox8.ReadOnly = False
        TextBox9.ReadOnly = False
        ' Each ResetText raises TextChanged with empty text, which the destination handlers skip,
        ' so no drive check runs here.
        TextBox1.ResetText()
        TextBox2.ResetText()
        TextBox3.ResetText()
        TextBox4.ResetText()
        TextBox5.ResetText()
        TextBox6.ResetText()
        TextBox7.ResetText()
        TextBox8.ResetText()
        TextBox9.ResetText()

    End Sub

End Class
