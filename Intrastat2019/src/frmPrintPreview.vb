Imports System.Drawing.Printing

''' <summary>
''' Anteprima di un documento di stampa in una finestra non modale di proprietà del chiamante, con
''' il pulsante per stamparlo.
''' </summary>
Public Class frmPrintPreview

    Public Overloads Sub Show(ByVal Documento As PrintDocument, ByVal Proprietario As IWin32Window, ByVal Titolo As String)
        Me.Text = Titolo
        ' Il gestore di stampa lasciato sul documento da un'anteprima precedente disegnerebbe in quella, già chiusa.
        Documento.PrintController = New StandardPrintController
        ppcAnteprima.Document = Documento
        MyBase.Show(Proprietario)
        ' Mono non chiude le finestre di proprietà con il loro proprietario.
        AddHandler Owner.FormClosed, Sub() Me.Close()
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

    ''' <summary>
    ''' Disegnato il documento, l'anteprima di Mono lascia aperta la sua finestra nascosta "Printing",
    ''' che terrebbe in vita il programma dopo la chiusura dell'ultima finestra: la chiude con sé.
    ''' </summary>
    Private Sub frmPrintPreview_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Name = "PrintingDialog").ToList
            f.Close()
        Next
    End Sub

End Class
