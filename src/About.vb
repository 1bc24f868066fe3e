''' <summary>
''' Form that shows the program's title and version.
''' </summary>
Public Class About
    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbTitle.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString
    End Sub
End Class
