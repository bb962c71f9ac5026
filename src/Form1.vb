Imports System.IO
Imports Microsoft.Win32

Public Class Form1

    Private TotalSize As Double = 0

    ''' <summary>
    ''' This pairs each file with the source root it was found under, which the relative target path
    ''' needs.
    ''' </summary>
    Structure FileData
        Dim _fileInfo As FileInfo
        Dim SearchPath As String
    End Structure

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Set initial dir,
        If Me.lstSources.Items.Count > 0 Then
            ' Opens the dialog at the most recently added source.
            Me.FolderBrowserDialog1.SelectedPath = lstSources.Items.Item(lstSources.Items.Count - 1)
        End If
        ' and add new entry.
        If Me.FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            lstSources.Items.Add(FolderBrowserDialog1.SelectedPath)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Get initial dir from combo,
        If txtTarget.Text > "" Then
            FolderBrowserDialog1.SelectedPath = txtTarget.Text
        Else
            FolderBrowserDialog1.SelectedPath = ""
        End If
        FolderBrowserDialog1.ShowDialog()
        ' and get target!
        txtTarget.Text = FolderBrowserDialog1.SelectedPath

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        lstSources.Items.Remove(lstSources.SelectedItem)

    End Sub

    Private Sub doTheCopy()

        ' I.e. Do the copy of wanted pieces.
        Dim listedFileData As FileData
        Dim _fileData As FileData
        Dim sourceDirectoryInfo As DirectoryInfo
        Dim _fileInfo As FileInfo
        Dim _fileInfos() As FileInfo
        Dim targetFilePath As String = ""
        Dim sourceFilePath As String = ""
        Dim targetDirectoryPath As String = ""
        Dim alreadyExist As Boolean = False
        Dim counter As Integer
        Dim previousRandom As Integer
        Dim randomIndex As Integer

        Dim fileDataCollection As New Collection

        ' Seeds Rnd from the timer so each run picks a different order.
        Randomize()
        TotalSize = 0
        ' Clear result box,
        ResultListBox.Items.Clear()
        ' and set the progress bar values.
        ToolStripProgressBar1.Minimum = 0

        Try

            ' Go through each source item,
            For counter = 0 To lstSources.Items.Count - 1

                ' create a directory instance,
                sourceDirectoryInfo = New DirectoryInfo(lstSources.Items(counter))
                ' get file list,
                _fileInfos = sourceDirectoryInfo.GetFiles("*" & txtTypes.Text, SearchOption.AllDirectories)
                ' store them all to collection,
                For Each _fileInfo In _fileInfos
                    listedFileData = New FileData
                    listedFileData._fileInfo = _fileInfo
                    ' The source without a trailing separator, which a drive root such as "C:\" has.
                    listedFileData.SearchPath = CStr(lstSources.Items(counter)).TrimEnd("\"c, "/"c)
                    fileDataCollection.Add(listedFileData)
                Next
                ' and tell user the total filecount.
                ResultListBox.Items.Add("Filecount for " & lstSources.Items(counter) & " is " & _fileInfos.Count)
                ResultListBox.TopIndex = ResultListBox.Items.Count - 1

            Next
            ' The text is converted to a number here; non-numeric text throws and is reported by
            ' the Catch.
            ToolStripProgressBar1.Maximum = txtTotalSize.Text
            ResultListBox.Items.Add("---")
            ResultListBox.TopIndex = ResultListBox.Items.Count - 1

            ' Get first random number,
            randomIndex = Int(fileDataCollection.Count * Rnd() + 1)
            ' Loop until total size is reached or all files from collection are processed.
            Do While TotalSize < txtTotalSize.Text And fileDataCollection.Count <> 0

                ' Get random number in range,
                randomIndex = Int(fileDataCollection.Count * Rnd() + 1)
                ' get the data item from there,
                _fileData = fileDataCollection.Item(randomIndex)
                ' store the name,
                sourceFilePath = _fileData._fileInfo.FullName

                ' and try to copy the file.
                ' Try to check, if the file is already exist.
                ' Get the target dir.
                If Mid(txtTarget.Text, txtTarget.Text.Length) <> "\" Then txtTarget.Text &= "\"
                ' Must be done in two phases,
                If chkNoDirStructure.Checked Then
                    ' With a flat target, same-named files from different sources map to the same
                    ' target path.
                    targetFilePath = txtTarget.Text & _fileData._fileInfo.Name
                Else
                    ' Mid is 1-based, so starting at SearchPath.Length + 2 skips the source folder
                    ' and its backslash. For example, "C:\Music" (8 chars) and
                    ' "C:\Music\Rock\a.mp3" give "Rock\a.mp3". SearchPath is stored with no
                    ' trailing separator. Mid stops at the end of the string, so an over-long
                    ' length is harmless.
                    targetFilePath = txtTarget.Text & Mid(_fileData._fileInfo.FullName, _fileData.SearchPath.Length + 2, _fileData._fileInfo.FullName.Length - _fileData.SearchPath.Length + 1)
                End If
                ' The folder that holds the target file, on either path separator.
                targetDirectoryPath = Path.GetDirectoryName(targetFilePath)
                If chkExist.Checked Then

                    If FileIO.FileSystem.FileExists(targetFilePath) = False Then
                        ' There, probably a bug. Not only checks, if file exist,
                        ' but also the file type!
                        ' Thus, the error is given.
                        If FileIO.FileSystem.DirectoryExists(targetDirectoryPath) = False Then
                            Directory.CreateDirectory(targetDirectoryPath)
                        End If
                        FileCopy(sourceFilePath, targetFilePath)
                        alreadyExist = False

                    Else
                        ResultListBox.Items.Add("File already exists: " & targetFilePath)
                        alreadyExist = True
                    End If
                Else
                    If FileIO.FileSystem.DirectoryExists(targetDirectoryPath) = False Then
                        Directory.CreateDirectory(targetDirectoryPath)
                    End If
                    FileCopy(sourceFilePath, targetFilePath)
                    alreadyExist = False
                End If

                ' Add result to listbox,
                If alreadyExist = False Then

                    ' Bytes to MB: 1048576 bytes adds 1.0. Skipped files never add to the total.
                    TotalSize += _fileData._fileInfo.Length / 1024 / 1024

                    ResultListBox.Items.Add("File: " & _fileData._fileInfo.FullName)
                    ResultListBox.Items.Add("  Size: " & (_fileData._fileInfo.Length / 1024 / 1024).ToString("0.0"))

                    ' Setting Value above Maximum throws, so the value is clamped once the target
                    ' size is reached.
                    If TotalSize < txtTotalSize.Text Then
                        ToolStripProgressBar1.Value = TotalSize
                    Else
                        ToolStripProgressBar1.Value = ToolStripProgressBar1.Maximum
                    End If

                    ToolStripStatusLabel1.Text = "Current total size copied: " & TotalSize.ToString("0.0")
                End If

                ' Remove used value from collection.
                fileDataCollection.Remove(randomIndex)

                ' Indicate that all items are gone,
                If fileDataCollection.Count = 0 Then
                    ResultListBox.Items.Add("All available items prosessed!")
                End If

                ResultListBox.Items.Add("---")
                ResultListBox.TopIndex = ResultListBox.Items.Count - 1
                ' This keeps the list and progress bar repainting during the loop. Clicks are
                ' processed too, so controls read by the loop can change between files.
                Application.DoEvents()

            Loop

        Catch ex As Exception
            ' Any error ends the whole run. Before the first pick, _fileInfo is Nothing, so errors
            ' during the scan report an empty path.
            Dim failedPath As String = ""
            If _fileData._fileInfo IsNot Nothing Then failedPath = _fileData._fileInfo.FullName
            ResultListBox.Items.Add("Error with " & failedPath & ": " & ex.Message)
        End Try

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        If checkValues() Then
            Me.Cursor = Cursors.WaitCursor
            ' The loop processes clicks, so Start is off until the run ends.
            Button3.Enabled = False
            doTheCopy()
            Button3.Enabled = True
            Me.Cursor = Cursors.Default
        End If

    End Sub

#Region "Methods"

    Private Function checkValues() As Boolean

        If lstSources.Items.Count = 0 Then
            MsgBox("Give some sources!")
            Return False
        End If
        If Directory.Exists(txtTarget.Text) = False Then
            MsgBox("Destination directory doesn't exists!")
            Return False
        End If
        If txtTypes.Text.Length <= 0 Then
            MsgBox("Type is mandatory!")
            Return False
        End If
        If txtTotalSize.Text.Length <= 0 Then
            MsgBox("Give wanted total size of files!")
            Return False
        End If
        Return True

    End Function

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim val As String = ""
        For Each key As String In Registry.ClassesRoot.GetSubKeyNames
            ' Key names look like "HKEY_CLASSES_ROOT\.mp3", so element 1 is the subkey itself.
            ' Only extension keys start with ".".
            Using subKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(key)
                val = subKey.Name.Split("\")(1)
            End Using
            If val.First = "." Then
                txtTypes.AutoCompleteCustomSource.Add(val)
            End If
        Next

    End Sub
#End Region 'Methods

End Class
