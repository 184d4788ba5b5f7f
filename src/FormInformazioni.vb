''' <summary>
''' The about window: the program's name and version, and OK to close it.
''' </summary>
Public Class FormInformazioni
    Private Sub FormInformazioni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelNome.Text = My.Application.Info.ProductName
        LabelVersione.Text = "Versione " & My.Application.Info.Version.ToString()
    End Sub
End Class
