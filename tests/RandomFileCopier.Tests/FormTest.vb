<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: a shown Form1, driven as a user drives it, with its folders under a new
''' temporary root.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Protected ReadOnly Form As New Form1

    Protected Sub New()
        Directory.CreateDirectory(Root)
        Form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>Makes the folder Root/name holding the given files (relative paths), 1 MiB each.</summary>
    Protected Function Folder(name As String, ParamArray files() As String) As String
        Dim dir As String = Path.Combine(Root, name)
        Directory.CreateDirectory(dir)
        For Each file In files
            Dim filePath As String = Path.Combine(dir, file)
            Directory.CreateDirectory(Path.GetDirectoryName(filePath))
            IO.File.WriteAllBytes(filePath, New Byte(1048575) {})
        Next
        Return dir
    End Function

    ''' <summary>Fills the form for .mp3 files and clicks Start.</summary>
    Protected Sub Start(size As String, target As String, ParamArray sources() As String)
        Form.lstSources.Items.AddRange(sources)
        Form.txtTypes.Text = ".mp3"
        Form.txtTotalSize.Text = size
        Form.txtTarget.Text = target
        Form.Button3.PerformClick()
    End Sub

    Protected Function Results() As String()
        Return Form.ResultListBox.Items.Cast(Of String).ToArray()
    End Function

    ''' <summary>
    ''' Clicks the button and accepts the modal dialog that it opens; returns the dialog's message
    ''' (a message box's), or "" for another dialog, or Nothing when none opened.
    ''' </summary>
    Protected Function ClickAndAccept(button As Button) As String
        Dim shown As String = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f IsNot Form)
                If dialog Is Nothing Then Return
                timer.Stop()
                Dim text = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                shown = If(text Is Nothing, "", text.GetValue(dialog))
                dialog.AcceptButton.PerformClick()
            End Sub
        timer.Start()
        button.PerformClick()
        timer.Dispose()
        Return shown
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        Directory.Delete(Root, True)
    End Sub

End Class
