Imports System.Data.OleDb

Partial Public Class frmModello
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form

    Dim TipoModello As String = ""
    Dim CodiceUAModello As String = ""

    ' variabile che serve per controllare la chiusura del frmModello
    Dim ControllaUscita As Boolean = True
    Dim InviaFile As Boolean = False
    Dim daBis As New OleDbDataAdapter
    Dim dsBis As New DataSet
    Dim daTer As New OleDbDataAdapter
    Dim dsTer As New DataSet
    Dim daQuater As New OleDbDataAdapter
    Dim dsQuater As New DataSet
    Dim daQuinquies As New OleDbDataAdapter
    Dim dsQuinquies As New DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose, and only if the
            ' designer created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is disposed even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
