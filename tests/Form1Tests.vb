' Each test sets the process's current directory, where the fixed folder name is looked up, so they stay in one class.
Public Class Form1Tests

    Const Folder As String = "C:\Program Files\Windows Media Player"

    ' Makes a new temp folder, holding the fixed folder when it is asked for, and makes it the current directory.
    Private Function NewTree(ByVal withFolder As Boolean) As String
        Dim temp As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(temp)
        Environment.CurrentDirectory = temp
        Dim root As String = Path.Combine(Environment.CurrentDirectory, Folder)
        If withFolder Then
            Directory.CreateDirectory(Path.Combine(root, "a", "b"))
            Directory.CreateDirectory(Path.Combine(root, "c"))
        End If
        Return root
    End Function

    Private Function Click(ByVal form As Form1, ByVal button As String) As String
        CType(form.Controls(button), Button).PerformClick()
        Return form.Controls("RichTextBox1").Text.Replace(vbCr, "")
    End Function

    ' Clicks the button on a tree of nested folders: it lists the root first, then every folder of the tree, and ends with Done.
    Private Sub AssertListsTree(ByVal button As String)
        Dim root As String = NewTree(True)
        Using form As New Form1()
            form.Show()
            Dim lines As String() = Click(form, button).Split(CChar(vbLf))
            Assert.Equal(root, lines(0))
            Assert.Equal({root, Path.Combine(root, "a"), Path.Combine(root, "a", "b"), Path.Combine(root, "c"), "", "Done"},
                         lines.Take(lines.Length - 2).OrderBy(Function(p) p).Concat(lines.Skip(lines.Length - 2)))
        End Using
    End Sub

    <Fact>
    Public Sub StartOpensForm1()
        Dim opened As Form = Nothing
        Dim closeIt As EventHandler = Sub(s, e)
                                          If opened Is Nothing AndAlso Application.OpenForms.Count > 0 Then
                                              opened = Application.OpenForms(0)
                                              opened.Close()
                                          End If
                                      End Sub
        AddHandler Application.Idle, closeIt
        Try
            GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        Finally
            RemoveHandler Application.Idle, closeIt
        End Try
        Assert.IsType(Of Form1)(opened)
    End Sub

    <Fact>
    Public Sub SubFoldersListsEveryFolder()
        AssertListsTree("Button1")
    End Sub

    <Fact>
    Public Sub SubFoldersRecursiveListsEveryFolder()
        AssertListsTree("Button2")
    End Sub

    <Fact>
    Public Sub MissingFolder()
        Dim root As String = NewTree(False)
        Dim message As String = Assert.Throws(Of DirectoryNotFoundException)(Function() New DirectoryInfo(root).GetDirectories()).Message
        Using form As New Form1()
            form.Show()
            ' SubFolders catches nothing: the error leaves the click.
            Assert.Throws(Of DirectoryNotFoundException)(Sub() Click(form, "Button1"))
            ' SubFolders Recursive writes the error right below the folder that failed.
            Assert.Equal(root & vbLf & message & vbLf & vbLf & "Done", Click(form, "Button2"))
        End Using
    End Sub

End Class
