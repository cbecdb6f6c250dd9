''' <summary>
''' Shows the real wizard and makes the folders it works on; clears the (scratch) registry keys
''' that the wizard reads after each test.
''' </summary>
Public MustInherit Class WizardTest
    Implements IDisposable

    Private ReadOnly forms As New List(Of Form)
    Private ReadOnly folders As New List(Of String)

    Protected Function ShowWizard() As setup.Form1
        Dim form As New setup.Form1()
        forms.Add(form)
        form.Show()
        Return form
    End Function

    Protected Shared Function Find(ByVal form As Form, ByVal name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

    ''' <summary>Makes a folder holding the named files, all of them empty.</summary>
    Protected Function NewFolder(ByVal ParamArray files As String()) As String
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        folders.Add(folder)
        For Each name In files
            Dim target = Path.Combine(folder, name)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.WriteAllText(target, "")
        Next
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form In forms
            form.Dispose()
        Next
        For Each folder In folders
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Next
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Autodesk", False)
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Chinaweal Longteng", False)
    End Sub
End Class
