Public Class AboutBox

    ''' <summary>
    ''' Shows the assembly's title, version, copyright, company and description.
    ''' </summary>
    Private Sub AboutBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        With My.Application.Info
            Text = "About " & .Title
            LblTitle.Text = .Title
            LblVersion.Text = "Version " & .Version.ToString
            LblCopyright.Text = .Copyright
            LblCompany.Text = .CompanyName
            LblDescription.Text = .Description
        End With

    End Sub

End Class
