''' <summary>
''' Fills the dialog's caption, title label and version label from the application's assembly
''' information when it loads.
''' </summary>
Public Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "About " & My.Application.Info.Title
        lTitle.Text = My.Application.Info.Title
        lVersion.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

End Class
