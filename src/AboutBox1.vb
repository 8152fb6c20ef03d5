''' <summary>
''' Fills the about dialog's caption and labels when the form loads, and closes the dialog when OK
''' is clicked.
''' </summary>
Public Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Title, version and description come from the assembly information.
        Me.Text = "About " & My.Application.Info.Title
        Me.lblTitle.Text = My.Application.Info.Title
        ' Version.ToString lists every part the version defines, giving text such as Version
        ' 1.2.0.0.
        Me.lblVersion.Text = "Version " & My.Application.Info.Version.ToString
        Me.lblDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
