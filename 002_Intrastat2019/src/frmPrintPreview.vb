Imports System.Drawing.Printing

''' <summary>
''' Anteprima di un documento di stampa in una finestra non modale di proprietà del chiamante, con
''' il pulsante per stamparlo.
''' </summary>
Public Class frmPrintPreview

    Public Overloads Sub Show(ByVal Documento As PrintDocument, ByVal Proprietario As IWin32Window, ByVal Titolo As String)
        Me.Text = Titolo
        ppcAnteprima.Document = Documento
        MyBase.Show(Proprietario)
    End Sub

    Private Sub cmdStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStampa.Click
        Using dlgStampa As New PrintDialog
            dlgStampa.Document = ppcAnteprima.Document
            If dlgStampa.ShowDialog(Me) = DialogResult.OK Then
                ppcAnteprima.Document.PrintController = New StandardPrintController
                ppcAnteprima.Document.Print()
            End If
        End Using
    End Sub

    Private Sub cmdChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChiudi.Click
        Me.Close()
    End Sub

End Class
