''' <summary>
''' Checks application startup: the main form the application creates, and the file extensions Form1
''' reads from the registry's classes root as completions for the type box.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub TheApplicationOpensForm1AsItsMainForm()
        Dim app As New My.MyApplication
        ' OnCreateMainForm is not public, so it is called through reflection.
        app.GetType().GetMethod("OnCreateMainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(app, Nothing)
        Assert.IsType(Of Form1)(app.ApplicationContext.MainForm)
        app.ApplicationContext.MainForm.Dispose()
    End Sub

    <Fact>
    Public Sub Form1OffersTheRegisteredExtensionsAsFileTypes()
        ' A random GUID keeps these keys from colliding with real ones. Only the key that starts
        ' with a dot should be offered.
        Dim extension As String = ".rfc" & Guid.NewGuid().ToString("N")
        Dim other As String = "rfc" & Guid.NewGuid().ToString("N")
        Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(extension).Close()
        Microsoft.Win32.Registry.ClassesRoot.CreateSubKey(other).Close()
        Try
            Using form As New Form1
                form.Show()
                Dim suggestions = form.txtTypes.AutoCompleteCustomSource.Cast(Of String)
                Assert.Contains(extension, suggestions)
                Assert.DoesNotContain(other, suggestions)
            End Using
        Finally
            ' The keys are deleted even when an assertion fails.
            Microsoft.Win32.Registry.ClassesRoot.DeleteSubKey(extension)
            Microsoft.Win32.Registry.ClassesRoot.DeleteSubKey(other)
        End Try
    End Sub

End Class
