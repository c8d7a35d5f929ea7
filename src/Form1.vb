Imports System.IO

Public Class Form1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Status As String
        Dim R As DirectoryInfo
        Status = ""
        R = New DirectoryInfo("C:\Program Files\Windows Media Player")
        SubFolders(R, Status)
        RichTextBox1.Text = Status & vbCrLf & "Done"

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim SearchLevelInfo As DirectoryInfo
        Dim Status As String

        Status = ""
        SearchLevelInfo = New DirectoryInfo("C:\Program Files\Windows Media Player")
        SubFoldersRecursive(SearchLevelInfo, Status)
        RichTextBox1.Text = Status & vbCrLf & "Done"

    End Sub

    ''' <summary>
    ''' Walks the tree depth-first, appending each folder's path before its subfolders, so a parent
    ''' always appears above its descendants in Status.
    ''' </summary>
    Sub SubFoldersRecursive(ByVal Root As DirectoryInfo, ByRef Status As String)


        Dim MyDir As DirectoryInfo

        Try
            Status = Status & Root.FullName & vbCrLf

            ' GetDirectories is queried here and again by the loop, so the folder is read twice.
            If Root.GetDirectories.Length <= 0 Then Exit Sub

            For Each MyDir In Root.GetDirectories
                SubFoldersRecursive(MyDir, Status)
            Next

        Catch ex As Exception
            Status = Status & ex.Message & vbCrLf
        End Try


    End Sub

    ''' <summary>
    ''' Root's path comes first, then every descendant from one AllDirectories query; with no Try,
    ''' one access error ends the whole listing.
    ''' </summary>
    Sub SubFolders(ByVal Root As DirectoryInfo, ByRef Status As String)

        Dim MyDir As DirectoryInfo

        Status = Status & Root.FullName & vbCrLf

        For Each MyDir In Root.GetDirectories("*", SearchOption.AllDirectories)
            Status = Status & MyDir.FullName & vbCrLf
        Next

    End Sub

End Class
