''' <summary>
''' Checks that copying a directory tree reports each copied file and rebuilds the tree. NewTree
''' makes a fresh temporary folder holding two top-level files and one file in a subfolder. The
''' first test collects every progress report through the handler. The second calls CopyTo with no
''' handler and compares the relative paths found under a new destination.
''' </summary>
Public Class CopyToTests
    Private Function NewTree() As DirectoryInfo
        Dim Source As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(Path.Combine(Source, "sub"))
        File.WriteAllText(Path.Combine(Source, "a.txt"), "a")
        File.WriteAllText(Path.Combine(Source, "b.txt"), "b")
        File.WriteAllText(Path.Combine(Source, "sub", "c.txt"), "c")
        Return New DirectoryInfo(Source)
    End Function

    <Fact>
    Sub CopyToReportsEachFileWithItsProgress()
        Dim Destination As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
        Dim Reports As New List(Of DirectoryCopyToEventArgs)

        NewTree().CopyTo(Destination, Sub(sender, e) Reports.Add(e))

        Assert.Equal({1, 2, 3}, Reports.Select(Function(e) e.Count))
        Assert.All(Reports, Sub(e) Assert.Equal(3, e.Total))
        ' With three files, progress is Count over Total: 1/3 after the first file and 3/3 = 1.0
        ' after the last, compared to six decimal places.
        Assert.Equal(1 / 3, Reports(0).Progress, 6)
        Assert.Equal(1.0, Reports(2).Progress, 6)
        Assert.Equal("3 of 3 files copied.", Reports(2).Description)
        Assert.Equal("c", File.ReadAllText(Path.Combine(Destination, "sub", "c.txt")))
    End Sub

    <Fact>
    Sub CopyToWithoutHandlerCopiesTheTree()
        Dim Destination As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())

        NewTree().CopyTo(Destination)

        ' Sorting makes the check independent of the order GetFiles returns. The Substring strips
        ' the destination folder and its separator.
        Assert.Equal({"a.txt", "b.txt", Path.Combine("sub", "c.txt")},
                     Directory.GetFiles(Destination, "*", SearchOption.AllDirectories).Select(Function(f) f.Substring(Destination.Length + 1)).OrderBy(Function(f) f))
    End Sub
End Class
