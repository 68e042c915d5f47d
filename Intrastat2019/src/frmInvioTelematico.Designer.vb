<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvioTelematico
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpModello = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblRiepilogo = New System.Windows.Forms.Label()
        Me.lblPeriodo = New System.Windows.Forms.Label()
        Me.lblModello = New System.Windows.Forms.Label()
        Me.lblAzienda = New System.Windows.Forms.Label()
        Me.grpFile = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblEsito = New System.Windows.Forms.Label()
        Me.cmdSfoglia = New Janus.Windows.EditControls.UIButton()
        Me.txtCartella = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdCreaFile = New Janus.Windows.EditControls.UIButton()
        Me.cmdEsci = New Janus.Windows.EditControls.UIButton()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.grpModello, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpModello.SuspendLayout()
        CType(Me.grpFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFile.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpModello
        '
        Me.grpModello.Controls.Add(Me.lblRiepilogo)
        Me.grpModello.Controls.Add(Me.lblPeriodo)
        Me.grpModello.Controls.Add(Me.lblModello)
        Me.grpModello.Controls.Add(Me.lblAzienda)
        Me.grpModello.Location = New System.Drawing.Point(12, 12)
        Me.grpModello.Name = "grpModello"
        Me.grpModello.Size = New System.Drawing.Size(520, 170)
        Me.grpModello.TabIndex = 0
        Me.grpModello.Text = "Dichiarazione"
        Me.grpModello.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2010
        '
        'lblAzienda
        '
        Me.lblAzienda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAzienda.Location = New System.Drawing.Point(10, 20)
        Me.lblAzienda.Name = "lblAzienda"
        Me.lblAzienda.Size = New System.Drawing.Size(500, 16)
        '
        'lblModello
        '
        Me.lblModello.Location = New System.Drawing.Point(10, 40)
        Me.lblModello.Name = "lblModello"
        Me.lblModello.Size = New System.Drawing.Size(500, 16)
        '
        'lblPeriodo
        '
        Me.lblPeriodo.Location = New System.Drawing.Point(10, 60)
        Me.lblPeriodo.Name = "lblPeriodo"
        Me.lblPeriodo.Size = New System.Drawing.Size(500, 16)
        '
        'lblRiepilogo
        '
        Me.lblRiepilogo.Location = New System.Drawing.Point(10, 84)
        Me.lblRiepilogo.Name = "lblRiepilogo"
        Me.lblRiepilogo.Size = New System.Drawing.Size(500, 78)
        '
        'grpFile
        '
        Me.grpFile.Controls.Add(Me.lblEsito)
        Me.grpFile.Controls.Add(Me.cmdSfoglia)
        Me.grpFile.Controls.Add(Me.txtCartella)
        Me.grpFile.Controls.Add(Me.Label1)
        Me.grpFile.Location = New System.Drawing.Point(12, 188)
        Me.grpFile.Name = "grpFile"
        Me.grpFile.Size = New System.Drawing.Size(520, 86)
        Me.grpFile.TabIndex = 1
        Me.grpFile.Text = "File telematico"
        Me.grpFile.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2010
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Cartella:"
        '
        'txtCartella
        '
        Me.txtCartella.Location = New System.Drawing.Point(62, 21)
        Me.txtCartella.Name = "txtCartella"
        Me.txtCartella.Size = New System.Drawing.Size(410, 20)
        Me.txtCartella.TabIndex = 0
        '
        'cmdSfoglia
        '
        Me.cmdSfoglia.Location = New System.Drawing.Point(478, 19)
        Me.cmdSfoglia.Name = "cmdSfoglia"
        Me.cmdSfoglia.Size = New System.Drawing.Size(32, 23)
        Me.cmdSfoglia.TabIndex = 1
        Me.cmdSfoglia.Text = "..."
        Me.cmdSfoglia.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'lblEsito
        '
        Me.lblEsito.Location = New System.Drawing.Point(10, 50)
        Me.lblEsito.Name = "lblEsito"
        Me.lblEsito.Size = New System.Drawing.Size(500, 30)
        '
        'cmdCreaFile
        '
        Me.cmdCreaFile.Location = New System.Drawing.Point(408, 282)
        Me.cmdCreaFile.Name = "cmdCreaFile"
        Me.cmdCreaFile.Size = New System.Drawing.Size(124, 28)
        Me.cmdCreaFile.TabIndex = 2
        Me.cmdCreaFile.Text = "Crea file"
        Me.cmdCreaFile.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'cmdEsci
        '
        Me.cmdEsci.Location = New System.Drawing.Point(12, 282)
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.Size = New System.Drawing.Size(124, 28)
        Me.cmdEsci.TabIndex = 3
        Me.cmdEsci.Text = "Chiudi"
        Me.cmdEsci.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'frmInvioTelematico
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(544, 320)
        Me.Controls.Add(Me.cmdEsci)
        Me.Controls.Add(Me.cmdCreaFile)
        Me.Controls.Add(Me.grpFile)
        Me.Controls.Add(Me.grpModello)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmInvioTelematico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invio telematico (2019)"
        CType(Me.grpModello, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpModello.ResumeLayout(False)
        CType(Me.grpFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFile.ResumeLayout(False)
        Me.grpFile.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpModello As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lblAzienda As System.Windows.Forms.Label
    Friend WithEvents lblModello As System.Windows.Forms.Label
    Friend WithEvents lblPeriodo As System.Windows.Forms.Label
    Friend WithEvents lblRiepilogo As System.Windows.Forms.Label
    Friend WithEvents grpFile As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCartella As System.Windows.Forms.TextBox
    Friend WithEvents cmdSfoglia As Janus.Windows.EditControls.UIButton
    Friend WithEvents lblEsito As System.Windows.Forms.Label
    Friend WithEvents cmdCreaFile As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdEsci As Janus.Windows.EditControls.UIButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
