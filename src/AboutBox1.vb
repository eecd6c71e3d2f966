Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The title, version and description are the assembly's attributes, set in the project file.
        LabelProductName.Text = My.Application.Info.Title
        LabelVersion.Text = "Version " + My.Application.Info.Version.ToString
        TextBoxDescription.Text = My.Application.Info.Description

    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click

        Close()

    End Sub

End Class
