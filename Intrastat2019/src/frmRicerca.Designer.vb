<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRicerca
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim rptcListaCerca_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRicerca))
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox()
        Me.txtFiltro = New System.Windows.Forms.TextBox()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.rptcListaCerca = New Janus.Windows.GridEX.GridEX()
        Me.fraPiede = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmdNuovo = New Janus.Windows.EditControls.UIButton()
        Me.cmdCancel = New Janus.Windows.EditControls.UIButton()
        Me.cmdOk = New Janus.Windows.EditControls.UIButton()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.rptcListaCerca, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraPiede, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPiede.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox2.BackColor = System.Drawing.Color.White
        Me.UiGroupBox2.Controls.Add(Me.txtFiltro)
        Me.UiGroupBox2.Location = New System.Drawing.Point(2, 2)
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Size = New System.Drawing.Size(756, 52)
        Me.UiGroupBox2.TabIndex = 1
        Me.UiGroupBox2.Text = "Cerca..."
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'txtFiltro
        '
        Me.txtFiltro.Location = New System.Drawing.Point(6, 16)
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(198, 20)
        Me.txtFiltro.TabIndex = 0
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox1.Controls.Add(Me.rptcListaCerca)
        Me.UiGroupBox1.Location = New System.Drawing.Point(2, 52)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(756, 350)
        Me.UiGroupBox1.TabIndex = 0
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'rptcListaCerca
        '
        Me.rptcListaCerca.AccessibleRole = System.Windows.Forms.AccessibleRole.Document
        Me.rptcListaCerca.AllowColumnDrag = False
        Me.rptcListaCerca.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.rptcListaCerca.AlternatingColors = True
        Me.rptcListaCerca.BoundMode = Janus.Windows.GridEX.BoundMode.Unbound
        Me.rptcListaCerca.ColumnAutoResize = True
        rptcListaCerca_DesignTimeLayout.LayoutString = resources.GetString("rptcListaCerca_DesignTimeLayout.LayoutString")
        Me.rptcListaCerca.DesignTimeLayout = rptcListaCerca_DesignTimeLayout
        Me.rptcListaCerca.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rptcListaCerca.DynamicFiltering = True
        Me.rptcListaCerca.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.[Next]
        Me.rptcListaCerca.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Me.rptcListaCerca.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhileTyping
        Me.rptcListaCerca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rptcListaCerca.GroupByBoxVisible = False
        Me.rptcListaCerca.Location = New System.Drawing.Point(3, 8)
        Me.rptcListaCerca.Name = "rptcListaCerca"
        Me.rptcListaCerca.RecordNavigator = True
        Me.rptcListaCerca.SettingsKey = "rptcListaCerca"
        Me.rptcListaCerca.Size = New System.Drawing.Size(750, 339)
        Me.rptcListaCerca.TabIndex = 0
        Me.rptcListaCerca.UseCompatibleTextRendering = True
        Me.rptcListaCerca.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        '
        'fraPiede
        '
        Me.fraPiede.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraPiede.Controls.Add(Me.cmdNuovo)
        Me.fraPiede.Controls.Add(Me.cmdCancel)
        Me.fraPiede.Controls.Add(Me.cmdOk)
        Me.fraPiede.Location = New System.Drawing.Point(2, 405)
        Me.fraPiede.Name = "fraPiede"
        Me.fraPiede.Size = New System.Drawing.Size(756, 51)
        Me.fraPiede.TabIndex = 2
        Me.fraPiede.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'cmdNuovo
        '
        Me.cmdNuovo.Location = New System.Drawing.Point(234, 11)
        Me.cmdNuovo.Name = "cmdNuovo"
        Me.cmdNuovo.Size = New System.Drawing.Size(106, 31)
        Me.cmdNuovo.TabIndex = 2
        Me.cmdNuovo.Text = "&Inserisci Nuovo"
        Me.cmdNuovo.Visible = False
        Me.cmdNuovo.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(122, 11)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(106, 31)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "&Annulla"
        Me.cmdCancel.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(10, 11)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(106, 31)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'frmRicerca
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(759, 462)
        Me.Controls.Add(Me.UiGroupBox2)
        Me.Controls.Add(Me.fraPiede)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRicerca"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ricerca"
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        Me.UiGroupBox2.PerformLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        CType(Me.rptcListaCerca, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraPiede, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPiede.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents txtFiltro As System.Windows.Forms.TextBox
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents fraPiede As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmdCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdOk As Janus.Windows.EditControls.UIButton
    Friend WithEvents rptcListaCerca As Janus.Windows.GridEX.GridEX
    Friend WithEvents cmdNuovo As Janus.Windows.EditControls.UIButton

End Class
