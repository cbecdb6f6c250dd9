Imports System.Text.RegularExpressions

Public Class InstallTests
    Inherits WizardTest

    ''' <summary>
    ''' Types the folder into cesta, clicks pokracuj once, and returns the form in whatever state
    ''' the install left it.
    ''' </summary>
    Private Function Install(ByVal folder As String) As setup.Form1
        Dim form = ShowWizard()
        Find(form, "cesta").Text = folder
        CType(Find(form, "pokracuj"), Button).PerformClick()
        Return form
    End Function

    <Fact>
    Public Sub InstallsIntoAutoCadAndReplacesItsBlockOnReinstall()
        Dim cad = NewFolder("acad.exe", "support/acad2010doc.lsp")
        Dim doc = Path.Combine(cad, "support", "acad2010doc.lsp")
        File.WriteAllText(doc, "(princ ""own"")" & vbNewLine)
        ' The doc file's own text and then one block, its date aside, with the menu's full path.
        Dim block = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "calberixdoc.lsp"))
        ' Escaping makes the whole text literal, then datuminstalacie becomes .+ so any date
        ' matches; the anchors reject extra text, so a second block appended on reinstall fails.
        Dim expected = "^" & Regex.Escape(File.ReadAllText(doc) & block.Replace("CalberixCAD/calberix.mnu", cad & "/CalberixCAD/calberix.mnu")).Replace("datuminstalacie", ".+") & "$"
        Dim form = Install(cad)

        Assert.Equal("Gratulujeme", Find(form, "nadpis").Text)
        For Each name In {"calberix.mnu", "info.dcl", "wellcome.dcl", "readme.doc", "dwg/istic.dwg", "dwg/stykac.dwg", "acad2010doc.lsp.zal"}
            Assert.True(File.Exists(Path.Combine(cad, "CalberixCAD", name)), name)
        Next
        Assert.Matches(expected, File.ReadAllText(doc))
        ' A further click on pokracuj after success hides the form.
        CType(Find(form, "pokracuj"), Button).PerformClick()
        Assert.False(form.Visible)

        ' Installing again into the same folder must still match the same pattern, so exactly one
        ' block remains.
        Assert.Equal("Gratulujeme", Find(Install(cad), "nadpis").Text)
        Assert.Matches(expected, File.ReadAllText(doc))
    End Sub

    <Fact>
    Public Sub InstallsIntoZwcadAndListsItsStartUpFileOnce()
        Dim cad = NewFolder("zwcad.exe")
        Dim autoLoad = Path.Combine(cad, "AppAutoLoad.app")
        File.WriteAllText(autoLoad, "other.lsp")

        Assert.Equal("Gratulujeme", Find(Install(cad), "nadpis").Text)
        Assert.Equal("Gratulujeme", Find(Install(cad), "nadpis").Text)
        ' After two installs the start-up list holds the original line plus one forward-slash
        ' path, not two copies.
        Assert.Equal({"other.lsp", cad & "/CalberixCAD/calberixzwc.lsp"}, File.ReadAllLines(autoLoad))
        Assert.Contains(cad & "/CalberixCAD/calberix.mnu", File.ReadAllText(Path.Combine(cad, "CalberixCAD", "calberixzwc.lsp")))
    End Sub

    <Fact>
    Public Sub AutoCadWithoutDocFileEndsIncompleteWithTheGuideLink()
        ' This folder has acad.exe but no support/acad2010doc.lsp.
        Dim form = Install(NewFolder("acad.exe"))

        Assert.Equal("Neúplná inštalácia", Find(form, "nadpis").Text)
        Assert.True(Find(form, "navod").Visible)
    End Sub

    <Fact>
    Public Sub IsacadPrefersAcadThenAcltThenZwcad()
        Dim form = ShowWizard()

        ' Each later folder drops the file preferred before it, so the results show the order; a
        ' folder with none yields "0".
        Assert.Equal("acad", form.isacad(NewFolder("acad.exe", "aclt.exe", "zwcad.exe")))
        Assert.Equal("aclt", form.isacad(NewFolder("aclt.exe", "zwcad.exe")))
        Assert.Equal("zwcad", form.isacad(NewFolder("zwcad.exe")))
        Assert.Equal("0", form.isacad(NewFolder()))
    End Sub
End Class
