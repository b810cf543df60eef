Public Class AboutBox

    ''' <summary>
    ''' Every label comes from the assembly's own attributes, so the box shows only what the build
    ''' carries.
    ''' </summary>
    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With My.Application.Info
            Me.Text = "About " & .Title
            lbltitle.Text = .Title
            lblversion.Text = "Version " & .Version.ToString
            lblcopyright.Text = .Copyright
            lblcompany.Text = .CompanyName
            lbldescription.Text = .Description
        End With
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

End Class
