''' <summary>
''' Drives Form1 by clicking Start over folders of 1 MiB .mp3 files. Each test then checks the
''' copies on disk, the lines in the result list and the total in the status strip. Sizes are given
''' in MiB, so a size of 10 fits every file here and a size of 2 fits two of them.
''' </summary>
Public Class CopyTests
    Inherits FormTest

    <Fact>
    Public Sub StartCopiesEveryFileToItsPathRelativeToItsSourceWhenTheSizeAllows()
        Dim pop As String = Folder("pop", "a.mp3", "Live/b.mp3"), rock As String = Folder("rock", "c.mp3", "Old/d.mp3")
        Dim target As String = Folder("target")
        ' A source with a trailing separator, as a drive root comes from the folder dialog.
        Start("10", target, pop, rock & Path.DirectorySeparatorChar)
        ' Each pair is a source and a file path relative to it. The copy lands at that relative
        ' path under the target, without the source's own folder name.
        For Each copied In {({pop, "a.mp3"}), ({pop, "Live/b.mp3"}), ({rock, "c.mp3"}), ({rock, "Old/d.mp3"})}
            Assert.True(IO.File.Exists(Path.Combine(target, copied(1))), copied(1))
            Assert.Contains("File: " & Path.Combine(copied(0), copied(1)), Results)
        Next
        ' The count for pop includes b.mp3 in its Live subfolder, so nested files are counted.
        Assert.Contains("Filecount for " & pop & " is 2", Results)
        Assert.Contains("All available items prosessed!", Results)
        ' Four files of 1 MiB each give 4.0.
        Assert.Equal("Current total size copied: 4.0", Form.ToolStripStatusLabel1.Text)
    End Sub

    <Fact>
    Public Sub StartStopsOnceTheCopiedTotalReachesTheSize()
        Dim source As String = Folder("source", "a.mp3", "b.mp3", "Live/c.mp3", "Live/d.mp3")
        Dim target As String = Folder("target")
        ' Four MiB are available but the size is 2, so the run ends after two files and never
        ' prints the completion line.
        Start("2", target, source)
        Assert.Equal(2, Directory.GetFiles(target, "*", SearchOption.AllDirectories).Length)
        Assert.Equal(2, Results.Count(Function(line) line.StartsWith("File: ")))
        Assert.DoesNotContain("All available items prosessed!", Results)
        Assert.Equal("Current total size copied: 2.0", Form.ToolStripStatusLabel1.Text)
    End Sub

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
        ' Only b.mp3 was copied, so the total is 1.0.
        Assert.Equal("Current total size copied: 1.0", Form.ToolStripStatusLabel1.Text)

        Form.chkExist.Checked = False
        ' The source is still in the list, so this click runs the same copy again, and this time
        ' a.mp3 is overwritten.
        Form.Button3.PerformClick()
        Assert.Equal(1048576, New FileInfo(existing).Length)
        Assert.Equal("Current total size copied: 2.0", Form.ToolStripStatusLabel1.Text)
    End Sub

    <Fact>
    Public Sub StartListsAnErrorAndEndsTheRun()
        Dim source As String = Folder("source", "a.mp3")
        Dim target As String = Folder("target")
        ' A size that is not a number ends the run with an error as the last result line.
        Start("lots", target, source)
        Assert.StartsWith("Error with : ", Results.Last)
        Assert.Empty(Directory.GetFiles(target))
    End Sub

End Class
