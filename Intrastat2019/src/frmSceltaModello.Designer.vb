<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSceltaModello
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpScelta = New Janus.Windows.EditControls.UIGroupBox()
        Me.optEsistente = New Janus.Windows.EditControls.UIRadioButton()
        Me.optNuovo = New Janus.Windows.EditControls.UIRadioButton()
        Me.cmdAnnulla = New Janus.Windows.EditControls.UIButton()
        Me.cmdOk = New Janus.Windows.EditControls.UIButton()
        CType(Me.grpScelta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpScelta.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpScelta
        '
        Me.grpScelta.Controls.Add(Me.optEsistente)
        Me.grpScelta.Controls.Add(Me.optNuovo)
        Me.grpScelta.Location = New System.Drawing.Point(12, 12)
        Me.grpScelta.Name = "grpScelta"
        Me.grpScelta.Size = New System.Drawing.Size(300, 80)
        Me.grpScelta.TabIndex = 0
        Me.grpScelta.Text = "Modello INTRA-1"
        Me.grpScelta.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'optNuovo
        '
        Me.optNuovo.Checked = True
        Me.optNuovo.Location = New System.Drawing.Point(16, 22)
        Me.optNuovo.Name = "optNuovo"
        Me.optNuovo.Size = New System.Drawing.Size(260, 20)
        Me.optNuovo.TabIndex = 0
        Me.optNuovo.TabStop = True
        Me.optNuovo.Text = "Nuovo modello"
        Me.optNuovo.VisualStyle = Janus.Windows.UI.VisualStyle.OFFICE2010
        '
        'optEsistente
        '
        Me.optEsistente.Location = New System.Drawing.Point(16, 48)
        Me.optEsistente.Name = "optEsistente"
        Me.optEsistente.Size = New System.Drawing.Size(260, 20)
        Me.optEsistente.TabIndex = 1
        Me.optEsistente.Text = "Modello esistente"
        Me.optEsistente.VisualStyle = Janus.Windows.UI.VisualStyle.OFFICE2010
        '
        'cmdOk
        '
        Me.cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOk.Location = New System.Drawing.Point(12, 102)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(106, 31)
        Me.cmdOk.TabIndex = 1
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnulla.Location = New System.Drawing.Point(124, 102)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.Size = New System.Drawing.Size(106, 31)
        Me.cmdAnnulla.TabIndex = 2
        Me.cmdAnnulla.Text = "&Annulla"
        Me.cmdAnnulla.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'frmSceltaModello
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdAnnulla
        Me.ClientSize = New System.Drawing.Size(324, 145)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.grpScelta)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSceltaModello"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Scelta modello"
        CType(Me.grpScelta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpScelta.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpScelta As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents optNuovo As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optEsistente As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents cmdOk As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdAnnulla As Janus.Windows.EditControls.UIButton
End Class
