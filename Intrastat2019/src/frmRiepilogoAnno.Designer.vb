<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRiepilogoAnno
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
        Dim rptcListaTabella_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRiepilogoAnno))
        Me.rptcListaTabella = New Janus.Windows.GridEX.GridEX()
        Me.cmdStampa = New Janus.Windows.EditControls.UIButton()
        Me.cmdRiepilogoTrimetri = New Janus.Windows.EditControls.UIButton()
        Me.printDocument = New Janus.Windows.GridEX.GridEXPrintDocument()
        Me.chkAnnoPrec = New Janus.Windows.EditControls.UICheckBox()
        CType(Me.rptcListaTabella, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rptcListaTabella
        '
        Me.rptcListaTabella.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.rptcListaTabella.AlternatingColors = True
        Me.rptcListaTabella.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rptcListaTabella.BoundMode = Janus.Windows.GridEX.BoundMode.Unbound
        Me.rptcListaTabella.ColumnAutoResize = True
        rptcListaTabella_DesignTimeLayout.LayoutString = resources.GetString("rptcListaTabella_DesignTimeLayout.LayoutString")
        Me.rptcListaTabella.DesignTimeLayout = rptcListaTabella_DesignTimeLayout
        Me.rptcListaTabella.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Me.rptcListaTabella.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rptcListaTabella.GroupByBoxVisible = False
        Me.rptcListaTabella.Location = New System.Drawing.Point(-1, 52)
        Me.rptcListaTabella.Name = "rptcListaTabella"
        Me.rptcListaTabella.SettingsKey = "rptcListaTabella"
        Me.rptcListaTabella.Size = New System.Drawing.Size(801, 338)
        Me.rptcListaTabella.TabIndex = 5
        Me.rptcListaTabella.UseCompatibleTextRendering = True
        Me.rptcListaTabella.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'cmdStampa
        '
        Me.cmdStampa.Image = CType(resources.GetObject("cmdStampa.Image"), System.Drawing.Image)
        Me.cmdStampa.Location = New System.Drawing.Point(149, 12)
        Me.cmdStampa.Name = "cmdStampa"
        Me.cmdStampa.Size = New System.Drawing.Size(131, 34)
        Me.cmdStampa.TabIndex = 11
        Me.cmdStampa.Text = "Stampa"
        Me.cmdStampa.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdRiepilogoTrimetri
        '
        Me.cmdRiepilogoTrimetri.Image = CType(resources.GetObject("cmdRiepilogoTrimetri.Image"), System.Drawing.Image)
        Me.cmdRiepilogoTrimetri.Location = New System.Drawing.Point(12, 12)
        Me.cmdRiepilogoTrimetri.Name = "cmdRiepilogoTrimetri"
        Me.cmdRiepilogoTrimetri.Size = New System.Drawing.Size(131, 34)
        Me.cmdRiepilogoTrimetri.TabIndex = 10
        Me.cmdRiepilogoTrimetri.Text = "Aggiorna"
        Me.cmdRiepilogoTrimetri.ToolTipText = "Calcota trimestri precedenti"
        Me.cmdRiepilogoTrimetri.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'printDocument
        '
        Me.printDocument.GridEX = Me.rptcListaTabella
        Me.printDocument.PrintCellBackground = False
        '
        'chkAnnoPrec
        '
        Me.chkAnnoPrec.Location = New System.Drawing.Point(305, 25)
        Me.chkAnnoPrec.Name = "chkAnnoPrec"
        Me.chkAnnoPrec.Size = New System.Drawing.Size(120, 17)
        Me.chkAnnoPrec.TabIndex = 12
        Me.chkAnnoPrec.Text = "Anno precedente"
        Me.chkAnnoPrec.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'frmRiepilogoAnno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(799, 392)
        Me.Controls.Add(Me.chkAnnoPrec)
        Me.Controls.Add(Me.cmdStampa)
        Me.Controls.Add(Me.cmdRiepilogoTrimetri)
        Me.Controls.Add(Me.rptcListaTabella)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmRiepilogoAnno"
        Me.Text = "Riepilogo anno 2019: "
        CType(Me.rptcListaTabella, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rptcListaTabella As Janus.Windows.GridEX.GridEX
    Friend WithEvents cmdStampa As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdRiepilogoTrimetri As Janus.Windows.EditControls.UIButton
    Protected WithEvents printDocument As Janus.Windows.GridEX.GridEXPrintDocument
    Friend WithEvents chkAnnoPrec As Janus.Windows.EditControls.UICheckBox
End Class
