''' <summary>
''' Titolo, versione, copyright e descrizione del programma, presi dalle informazioni dell'assembly.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Informazioni su " & My.Application.Info.Title
        lblTitolo.Text = My.Application.Info.Title
        lblVersione.Text = "Versione " & My.Application.Info.Version.ToString
        lblCopyright.Text = My.Application.Info.Copyright
        txtDescrizione.Text = My.Application.Info.Description
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

End Class
