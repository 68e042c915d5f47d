<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLista
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lstvLista = New System.Windows.Forms.ListView()
        Me.colFile = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.colNumero = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SuspendLayout()
        '
        'lstvLista
        '
        Me.lstvLista.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFile, Me.colNumero})
        Me.lstvLista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstvLista.Name = "lstvLista"
        Me.lstvLista.TabIndex = 0
        Me.lstvLista.View = System.Windows.Forms.View.Details
        '
        'colFile
        '
        Me.colFile.Text = "File"
        Me.colFile.Width = 300
        '
        'colNumero
        '
        Me.colNumero.Text = "Numero"
        '
        'frmLista
        '
        Me.ClientSize = New System.Drawing.Size(400, 250)
        Me.Controls.Add(Me.lstvLista)
        Me.Name = "frmLista"
        Me.Text = "Pagine create"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstvLista As System.Windows.Forms.ListView
    Friend WithEvents colFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents colNumero As System.Windows.Forms.ColumnHeader
End Class
