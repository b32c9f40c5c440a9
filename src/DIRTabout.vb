''' <summary>
''' Fills the About window's title and labels from the assembly information when the form loads, and
''' closes the window on OK.
''' </summary>
Public Class DIRTabout

    ' Shows the product name, version, company and copyright of this build.
    Private Sub DIRTabout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Every value comes from My.Application.Info, so the text follows the assembly's
        ' attributes rather than anything stored in the form.
        Me.Text = "About " & My.Application.Info.ProductName
        labelProductName.Text = My.Application.Info.ProductName & " - Driver's Informative Reaction Timer"
        labelVersion.Text = "Version " & My.Application.Info.Version.ToString
        labelCompanyName.Text = My.Application.Info.CompanyName
        labelCopyright.Text = My.Application.Info.Copyright

    End Sub

    Private Sub buttonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonOK.Click

        Me.Close()

    End Sub

End Class
