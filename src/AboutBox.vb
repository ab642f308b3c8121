''' <summary>
''' The About form: title, version, copyright and description of My.Application.Info.
''' </summary>
Public Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title
        LabelTitle.Text = My.Application.Info.Title
        LabelVersion.Text = My.Application.Info.Version.ToString
        LabelCopyright.Text = My.Application.Info.Copyright
        TextBoxDescription.Text = My.Application.Info.Description
    End Sub

End Class
