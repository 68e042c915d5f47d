''' <summary>
''' Scelta, per il tipo di modello passato, tra un modello nuovo e uno esistente: la scelta torna in
''' ModelloNuovo con Ok; Annulla o la chiusura della finestra restituiscono Cancel.
''' </summary>
Public Class frmSceltaModello

    ''' <summary>
    ''' Tipo "C" INTRA-1 (cessioni), "A" INTRA-2 (acquisti). La scelta riparte da "Nuovo modello" e
    ''' senza l'esito precedente, che Mono non azzera a ogni ShowDialog.
    ''' </summary>
    Public Sub SceltaModelloPassaTipo(ByVal Tipo As String)
        If Tipo = "C" Then
            grpScelta.Text = "Modello INTRA-1 (cessioni)"
        Else
            grpScelta.Text = "Modello INTRA-2 (acquisti)"
        End If
        optNuovo.Checked = True
        Me.DialogResult = DialogResult.None
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ModelloNuovo = optNuovo.Checked
    End Sub

End Class
