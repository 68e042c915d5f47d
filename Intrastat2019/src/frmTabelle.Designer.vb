<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmTabelle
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblValore = New System.Windows.Forms.Label()
        Me.txtRicerca = New System.Windows.Forms.TextBox()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.rptcListaTabelle = New Janus.Windows.GridEX.GridEX()
        Me.fraPiede = New Janus.Windows.EditControls.UIGroupBox()
        Me.cmdChiudi = New Janus.Windows.EditControls.UIButton()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.rptcListaTabelle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraPiede, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPiede.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox2.BackColor = System.Drawing.Color.White
        Me.UiGroupBox2.Controls.Add(Me.lblValore)
        Me.UiGroupBox2.Controls.Add(Me.txtRicerca)
        Me.UiGroupBox2.Location = New System.Drawing.Point(2, 2)
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Size = New System.Drawing.Size(756, 52)
        Me.UiGroupBox2.TabIndex = 0
        Me.UiGroupBox2.Text = "Cerca..."
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'txtRicerca
        '
        Me.txtRicerca.Location = New System.Drawing.Point(6, 20)
        Me.txtRicerca.Name = "txtRicerca"
        Me.txtRicerca.Size = New System.Drawing.Size(198, 20)
        Me.txtRicerca.TabIndex = 0
        '
        'lblValore
        '
        Me.lblValore.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblValore.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblValore.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblValore.Location = New System.Drawing.Point(214, 20)
        Me.lblValore.Name = "lblValore"
        Me.lblValore.Size = New System.Drawing.Size(532, 20)
        Me.lblValore.TabIndex = 1
        Me.lblValore.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox1.Controls.Add(Me.rptcListaTabelle)
        Me.UiGroupBox1.Location = New System.Drawing.Point(2, 52)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(756, 350)
        Me.UiGroupBox1.TabIndex = 1
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'rptcListaTabelle
        '
        Me.rptcListaTabelle.AllowColumnDrag = False
        Me.rptcListaTabelle.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.rptcListaTabelle.AlternatingColors = True
        Me.rptcListaTabelle.ColumnAutoResize = True
        Me.rptcListaTabelle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rptcListaTabelle.GroupByBoxVisible = False
        Me.rptcListaTabelle.Location = New System.Drawing.Point(3, 8)
        Me.rptcListaTabelle.Name = "rptcListaTabelle"
        Me.rptcListaTabelle.Size = New System.Drawing.Size(750, 339)
        Me.rptcListaTabelle.TabIndex = 0
        Me.rptcListaTabelle.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        '
        'fraPiede
        '
        Me.fraPiede.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraPiede.Controls.Add(Me.cmdChiudi)
        Me.fraPiede.Location = New System.Drawing.Point(2, 405)
        Me.fraPiede.Name = "fraPiede"
        Me.fraPiede.Size = New System.Drawing.Size(756, 51)
        Me.fraPiede.TabIndex = 2
        Me.fraPiede.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2003
        '
        'cmdChiudi
        '
        Me.cmdChiudi.Location = New System.Drawing.Point(10, 11)
        Me.cmdChiudi.Name = "cmdChiudi"
        Me.cmdChiudi.Size = New System.Drawing.Size(106, 31)
        Me.cmdChiudi.TabIndex = 0
        Me.cmdChiudi.Text = "&Chiudi"
        Me.cmdChiudi.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'frmTabelle
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.cmdChiudi
        Me.ClientSize = New System.Drawing.Size(759, 462)
        Me.Controls.Add(Me.UiGroupBox2)
        Me.Controls.Add(Me.fraPiede)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.Name = "frmTabelle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tabelle"
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        Me.UiGroupBox2.PerformLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        CType(Me.rptcListaTabelle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraPiede, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPiede.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents txtRicerca As System.Windows.Forms.TextBox
    Friend WithEvents lblValore As System.Windows.Forms.Label
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents rptcListaTabelle As Janus.Windows.GridEX.GridEX
    Friend WithEvents fraPiede As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmdChiudi As Janus.Windows.EditControls.UIButton

End Class
