''' <summary>
''' Copies the contents of the folder in src into the folder in dst, with both paths and the clean
''' flag set on the public fields before sync is called. sync first checks that the destination's
''' drive is ready. If clean is set, it empties the destination's top level. It then copies each
''' first-level source subfolder to a same-named folder under dst, and places the source's own root
''' files in a subfolder named after the source folder. Copy errors are shown in message boxes and
''' do not stop the loop.
''' </summary>
Public Class rapid
    Public src As String
    Public dst As String
    Public clean As Boolean

    Public Sub sync()
        Dim dir_src As New IO.DirectoryInfo(src)
        Dim dir_dst As New IO.DirectoryInfo(dst)
        Dim fsi_inside As IO.FileSystemInfo()
        Dim fsi_inside_src As IO.FileSystemInfo()
        Dim fsi_inside_dst As IO.FileSystemInfo()
        Dim fsi_inside_dst_sub As IO.FileSystemInfo()
        Dim driveLetterStr As String = Nothing

        Dim dir_dst_comp_name As String = dir_dst.FullName

        ' Any failure in this block, including a destination folder that does not exist when its
        ' contents are listed, shows "Error 100" and ends the whole sync before anything is
        ' copied.
        Try
            'setting up the complete path
            driveLetterStr = Mid(dir_dst.FullName, 1, 2)

            ' The first two characters of the full path name the drive, e.g. "E:" from
            ' "E:\backup".
            Dim di As IO.DriveInfo = New IO.DriveInfo(driveLetterStr)

            'check if drive is ready
            If Not di.IsReady Then
                ' Returns without any message, so the caller gets no sign that nothing was copied.
                Exit Sub
            End If

            'check what else is inside the directory of destination
            fsi_inside_dst = dir_dst.GetFileSystemInfos

            'if clean is checked
            If clean = True Then
                ' Only the destination's direct children are visited. Files are deleted one by
                ' one, and each subdirectory is then removed as a whole, nested levels included.
                For Each fsi_And_dst In fsi_inside_dst
                    'if its a file
                    If TypeOf fsi_And_dst Is IO.FileInfo Then
                        If (fsi_And_dst.Attributes And IO.FileAttributes.ReadOnly) <> 0 Then
                            fsi_And_dst.Attributes = fsi_And_dst.Attributes And IO.FileAttributes.Normal
                        End If
                        IO.File.Delete(fsi_And_dst.FullName)
                    End If
                    'if its a directory
                    If TypeOf fsi_And_dst Is IO.DirectoryInfo Then
                        dir_dst = fsi_And_dst
                        fsi_inside_dst_sub = dir_dst.GetFileSystemInfos
                        For Each fsi_And_dst_sub In fsi_inside_dst_sub
                            If TypeOf fsi_And_dst_sub Is IO.FileInfo Then
                                If (fsi_And_dst_sub.Attributes And IO.FileAttributes.ReadOnly) <> 0 Then
                                    fsi_And_dst_sub.Attributes = fsi_And_dst_sub.Attributes And IO.FileAttributes.Normal
                                End If
                                IO.File.Delete(fsi_And_dst_sub.FullName)
                            End If
                        Next

                        ' The recursive delete removes whatever the file loop above left behind,
                        ' including deeper folders and their files.
                        IO.Directory.Delete(fsi_And_dst.FullName, recursive:=True)
                    End If
                Next

            End If

            If Not dir_dst.Exists Then
                dir_dst.Create()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error 100", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' Runs outside any Try, so an error listing the source is not caught here and passes to
        ' the caller.
        fsi_inside = dir_src.GetFileSystemInfos

        'writing the file/directory to the specified destination finally
        For Each fsi_And In fsi_inside
            ' Each first-level subfolder gets its files copied one by one and its own subfolders
            ' copied whole.
            If TypeOf fsi_And Is IO.DirectoryInfo Then
                'its a directory
                dir_dst = New IO.DirectoryInfo(IO.Path.Combine(dst, fsi_And.Name))
                ' A source subfolder "docs" is mirrored as dst\docs, directly under the
                ' destination root.
                If Not dir_dst.Exists Then
                    dir_dst.Create()
                End If

                dir_dst_comp_name = dir_dst.FullName
                dir_src = fsi_And

                fsi_inside_src = dir_src.GetFileSystemInfos
                For Each fsi_And_src In fsi_inside_src
                    If TypeOf fsi_And_src Is IO.FileInfo Then
                        Try
                            ' Copies with overwrite set to True. A failed file is reported and the
                            ' loop moves on to the next entry.
                            CType(fsi_And_src, IO.FileInfo).CopyTo(dir_dst_comp_name & "\" & fsi_And_src.Name, True)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, "error 101", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    Else
                        Try
                            ' CopyDirectory with overwrite True copies the whole nested tree and
                            ' replaces existing files.
                            My.Computer.FileSystem.CopyDirectory(fsi_And_src.FullName, IO.Path.Combine(dir_dst_comp_name, fsi_And_src.Name), True)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, "error 101", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End If

                Next


            Else
                'its a file
                dir_dst = New IO.DirectoryInfo(IO.Path.Combine(dst, New IO.DirectoryInfo(src).Name))
                ' Root files do not land directly in dst. With src "C:\data" and dst "E:\backup",
                ' "C:\data\a.txt" goes to "E:\backup\data\a.txt", while "C:\data\docs" goes to
                ' "E:\backup\docs".
                If Not dir_dst.Exists Then
                    dir_dst.Create()
                End If

                dir_dst_comp_name = dir_dst.FullName

                If TypeOf fsi_And Is IO.FileInfo Then
                    Try
                        CType(fsi_And, IO.FileInfo).CopyTo(dir_dst_comp_name & "\" & fsi_And.Name, True)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "error 102", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                End If
            End If
        Next
        ' Appears once the loop ends, even if some copies were reported as errors.
        MessageBox.Show("Copy completed.", "Done", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
