''' <summary>
''' Checks that a newly shown wizard is visible, has an icon and a logo image, and that zrus hides
''' it.
''' </summary>
Public Class StartTests
    Inherits WizardTest

    <Fact>
    Public Sub OpensWithIconAndLogoAndCancelClosesIt()
        Dim form = ShowWizard()

        Assert.True(form.Visible)
        Assert.NotNull(form.Icon)
        Assert.NotNull(Find(form, "PictureBox1").BackgroundImage)
        CType(Find(form, "zrus"), Button).PerformClick()
        Assert.False(form.Visible)
    End Sub
End Class
