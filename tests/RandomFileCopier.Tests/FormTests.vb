''' <summary>
''' Checks the form's buttons apart from the copy itself. Sources and the target are chosen through
''' folder dialogs that are accepted unchanged, a source is removed, and Start's message is checked
''' for each missing input.
''' </summary>
Public Class FormTests
    Inherits FormTest

    <Fact>
    Public Sub ChooseAddsTheFolderPickedInADialogThatOpensAtTheLastSource()
        Dim first As String = Folder("first"), last As String = Folder("last")
        Form.lstSources.Items.AddRange({first, last})
        Assert.Equal("", ClickAndAccept(Form.Button1))
        ' The dialog opened at the last source and was accepted as is, so that folder is added a
        ' second time.
        Assert.Equal({first, last, last}, Form.lstSources.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub RemoveSelectedTakesTheSelectedSourceOffTheList()
        Form.lstSources.Items.AddRange({"a", "b", "c"})
        Form.lstSources.SelectedItem = "b"
        Form.Button4.PerformClick()
        Assert.Equal({"a", "c"}, Form.lstSources.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub ChooseTargetPutsThePickOfADialogThatOpensAtTheTypedTargetInTheBox()
        Dim target As String = Folder("target")
        Form.txtTarget.Text = target
        Assert.Equal("", ClickAndAccept(Form.Button2))
        Assert.Equal(target, Form.txtTarget.Text)
    End Sub

    <Fact>
    Public Sub StartNamesTheFirstMissingInputAndCopiesNothing()
        Dim target As String = Path.Combine(Root, "target")
        Form.txtTypes.Text = ""
        Form.txtTotalSize.Text = ""
        ' Each check expects Start to show a message box with that text and to list no results.
        Dim check = Sub(message As String)
                        Assert.Equal(message, ClickAndAccept(Form.Button3))
                        Assert.Empty(Results)
                    End Sub
        ' Inputs are filled in one by one, so each message names the first input still missing, in
        ' this order.
        check("Give some sources!")
        Form.lstSources.Items.Add(Folder("source", "a.mp3"))
        Form.txtTarget.Text = target
        check("Destination directory doesn't exists!")
        Directory.CreateDirectory(target)
        check("Type is mandatory!")
        Form.txtTypes.Text = ".mp3"
        check("Give wanted total size of files!")
        Assert.Empty(Directory.GetFileSystemEntries(target))
    End Sub

End Class
