''' <summary>Chiede la data di stampa scritta sul frontespizio e la mette in DataStampa.</summary>
Public Class frmData

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        DataStampa = Format(dtpData.Value, "dd/MM/yyyy")
    End Sub

End Class
