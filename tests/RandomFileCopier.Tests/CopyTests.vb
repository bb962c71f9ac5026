Public Class CopyTests
    Inherits FormTest

    <Fact>
    Public Sub StartWithoutDirectoryStructureCopiesEveryFileIntoTheTarget()
        Dim source As String = Folder("source", "a.mp3", "Rock/b.mp3")
        Dim target As String = Folder("target")
        Form.chkNoDirStructure.Checked = True
        Start("10", target, source)
        Assert.Equal({"a.mp3", "b.mp3"}, Directory.GetFiles(target).Select(Function(file) Path.GetFileName(file)).OrderBy(Function(name) name))
        Assert.Empty(Directory.GetDirectories(target))
    End Sub

    <Fact>
    Public Sub StartSkipsExistingFilesOnlyWhileCheckExistingFilesIsOn()
        Dim source As String = Folder("source", "a.mp3", "b.mp3")
        Dim target As String = Folder("target")
        Dim existing As String = Path.Combine(target, "a.mp3")
        IO.File.WriteAllText(existing, "mine")
        Start("10", target, source)
        Assert.Contains("File already exists: " & target & "\a.mp3", Results)
        Assert.Equal("mine", IO.File.ReadAllText(existing))
        Assert.Equal("Current total size copied: 1.0", Form.ToolStripStatusLabel1.Text)

        Form.chkExist.Checked = False
        Form.Button3.PerformClick()
        Assert.Equal(1048576, New FileInfo(existing).Length)
        Assert.Equal("Current total size copied: 2.0", Form.ToolStripStatusLabel1.Text)
    End Sub

    <Fact>
    Public Sub StartListsAnErrorAndEndsTheRun()
        Dim source As String = Folder("source", "a.mp3")
        Dim target As String = Folder("target")
        Start("lots", target, source)
        Assert.StartsWith("Error with : ", Results.Last)
        Assert.Empty(Directory.GetFiles(target))
    End Sub

End Class
