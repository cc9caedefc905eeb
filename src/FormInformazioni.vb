''' <summary>
''' On load, fills this form's two labels with the application's title and version.
''' </summary>
Public Class FormInformazioni

    Private Sub FormInformazioni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelTitolo.Text = My.Application.Info.Title
        LabelVersione.Text = "Versione " & My.Application.Info.Version.ToString
    End Sub

End Class
