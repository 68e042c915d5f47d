<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInputAzienda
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
        Me.rptcListaAziende = New Janus.Windows.GridEX.GridEX()
        Me.fraPiede = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmdEsci = New Janus.Windows.EditControls.UIButton()
        Me.cmdNuova = New Janus.Windows.EditControls.UIButton()
        Me.cmdApri = New Janus.Windows.EditControls.UIButton()
        CType(Me.rptcListaAziende, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraPiede, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPiede.SuspendLayout()
        Me.SuspendLayout()
        '
        'rptcListaAziende
        '
        Me.rptcListaAziende.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.rptcListaAziende.AlternatingColors = True
        Me.rptcListaAziende.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rptcListaAziende.BoundMode = Janus.Windows.GridEX.BoundMode.Unbound
        Me.rptcListaAziende.ColumnAutoResize = True
        Me.rptcListaAziende.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rptcListaAziende.GroupByBoxVisible = False
        Me.rptcListaAziende.Location = New System.Drawing.Point(2, 2)
        Me.rptcListaAziende.Name = "rptcListaAziende"
        Me.rptcListaAziende.Size = New System.Drawing.Size(580, 350)
        Me.rptcListaAziende.TabIndex = 0
        Me.rptcListaAziende.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        '
        'fraPiede
        '
        Me.fraPiede.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraPiede.Controls.Add(Me.cmdEsci)
        Me.fraPiede.Controls.Add(Me.cmdNuova)
        Me.fraPiede.Controls.Add(Me.cmdApri)
        Me.fraPiede.Location = New System.Drawing.Point(2, 355)
        Me.fraPiede.Name = "fraPiede"
        Me.fraPiede.Size = New System.Drawing.Size(580, 51)
        Me.fraPiede.TabIndex = 1
        Me.fraPiede.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'cmdEsci
        '
        Me.cmdEsci.Location = New System.Drawing.Point(234, 11)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(106, 31)
        Me.cmdEsci.TabIndex = 2
        Me.cmdEsci.Text = "&Esci"
        Me.cmdEsci.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'cmdNuova
        '
        Me.cmdNuova.Location = New System.Drawing.Point(122, 11)
        Me.cmdNuova.Name = "cmdNuova"
        Me.cmdNuova.Size = New System.Drawing.Size(106, 31)
        Me.cmdNuova.TabIndex = 1
        Me.cmdNuova.Text = "&Nuova azienda"
        Me.cmdNuova.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'cmdApri
        '
        Me.cmdApri.Location = New System.Drawing.Point(10, 11)
        Me.cmdApri.Name = "cmdApri"
        Me.cmdApri.Size = New System.Drawing.Size(106, 31)
        Me.cmdApri.TabIndex = 0
        Me.cmdApri.Text = "&Apri"
        Me.cmdApri.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'frmInputAzienda
        '
        Me.AcceptButton = Me.cmdApri
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdEsci
        Me.ClientSize = New System.Drawing.Size(584, 409)
        Me.Controls.Add(Me.fraPiede)
        Me.Controls.Add(Me.rptcListaAziende)
        Me.Name = "frmInputAzienda"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elenco Aziende"
        CType(Me.rptcListaAziende, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraPiede, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPiede.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rptcListaAziende As Janus.Windows.GridEX.GridEX
    Friend WithEvents fraPiede As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmdApri As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdNuova As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdEsci As Janus.Windows.EditControls.UIButton
End Class
