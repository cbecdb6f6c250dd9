<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Tests run one at a time, as the assembly attribute above sets, because they all write and delete
''' the same machine-wide registry keys.
''' </summary>
Public Class FindInstallationsTests
    Inherits WizardTest

    <Fact>
    Public Sub ListsRegisteredInstallationsAndFollowsTheSelection()
        Dim acad = NewFolder("acad.exe")
        Dim zwcad = NewFolder("zwcad.exe")
        ' Only this registered folder holds acad.exe; the R17.0 entry points at an empty folder,
        ' and the expected list leaves it out.
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Autodesk\AutoCAD\R18.0\ACAD-8001:409").SetValue("AcadLocation", acad)
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Autodesk\AutoCAD\R17.0\ACAD-7001:409").SetValue("AcadLocation", NewFolder())
        ' A release key left with no subkeys, e.g. after an uninstall, is skipped.
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Autodesk\AutoCAD\R19.0")
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Chinaweal Longteng\ZWCAD 2010").SetValue("Location", zwcad)
        Dim form = ShowWizard()
        Dim zozver = CType(Find(form, "zozver"), ListBox)

        ' The acad.exe entry is expected before the zwcad.exe entry, and the empty folder's entry
        ' is absent.
        Assert.Equal(New Object() {acad, zwcad}, zozver.Items.Cast(Of Object)().ToArray())
        ' The last listed entry starts selected, and cesta then follows whatever selection zozver
        ' holds.
        Assert.Equal(1, zozver.SelectedIndex)
        Assert.Equal(zwcad, Find(form, "cesta").Text)
        zozver.SelectedIndex = 0
        Assert.Equal(acad, Find(form, "cesta").Text)
        Assert.False(Find(form, "ziadny").Visible)
    End Sub

    <Fact>
    Public Sub ShowsTheNoteWhenNothingIsRegistered()
        ' WizardTest's Dispose deletes the registry keys after every test, so nothing registered
        ' earlier is left here.
        Dim form = ShowWizard()

        Assert.Equal(0, CType(Find(form, "zozver"), ListBox).Items.Count)
        Assert.True(Find(form, "ziadny").Visible)
    End Sub
End Class
