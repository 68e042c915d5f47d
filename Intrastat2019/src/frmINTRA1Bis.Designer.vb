<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmINTRA1Bis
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmINTRA1Bis))
        Me.cmbTipoCompilazione = New System.Windows.Forms.ComboBox()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDato2 = New System.Windows.Forms.TextBox()
        Me.cmdHelp2 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDato3 = New System.Windows.Forms.TextBox()
        Me.cmdHelp3 = New System.Windows.Forms.Button()
        Me.cmdControlloVAT = New Janus.Windows.EditControls.UIButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDenominazione = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDato4 = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDato5 = New System.Windows.Forms.TextBox()
        Me.cmdHelp5 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDato6 = New System.Windows.Forms.TextBox()
        Me.cmdHelp6 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDato7 = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDato8 = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDato9 = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDato10 = New System.Windows.Forms.TextBox()
        Me.cmdHelp10 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDato11 = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.cmdHelp11 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDato12 = New System.Windows.Forms.TextBox()
        Me.cmdHelp12 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDato13 = New System.Windows.Forms.TextBox()
        Me.cmdHelp13 = New System.Windows.Forms.Button()
        Me.cmdOK = New Janus.Windows.EditControls.UIButton()
        Me.cmdCancel = New Janus.Windows.EditControls.UIButton()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbTipoCompilazione
        '
        Me.cmbTipoCompilazione.FormattingEnabled = True
        Me.cmbTipoCompilazione.Items.AddRange(New Object() {"Nessun controllo", "Trimestrale", "Mensile per opzione", "Mensile minore 20 milioni di euro", "Mensile maggiore 20 milioni di euro", "Mensile solo dati statistici minore 20 milioni di euro", "Mensile solo dati statistici maggiore 20 milioni di euro"})
        Me.cmbTipoCompilazione.Location = New System.Drawing.Point(6, 13)
        Me.cmbTipoCompilazione.Name = "cmbTipoCompilazione"
        Me.cmbTipoCompilazione.Size = New System.Drawing.Size(488, 21)
        Me.cmbTipoCompilazione.TabIndex = 0
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.cmbTipoCompilazione)
        Me.UiGroupBox1.Location = New System.Drawing.Point(15, 5)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(500, 41)
        Me.UiGroupBox1.TabIndex = 0
        Me.UiGroupBox1.Text = "Tipo compilazione modello"
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Acquirente - Stato"
        '
        'txtDato2
        '
        Me.txtDato2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDato2.Location = New System.Drawing.Point(232, 52)
        Me.txtDato2.MaxLength = 2
        Me.txtDato2.Name = "txtDato2"
        Me.txtDato2.Size = New System.Drawing.Size(33, 20)
        Me.txtDato2.TabIndex = 2
        Me.txtDato2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdHelp2
        '
        Me.cmdHelp2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp2.Image = CType(resources.GetObject("cmdHelp2.Image"), System.Drawing.Image)
        Me.cmdHelp2.Location = New System.Drawing.Point(271, 52)
        Me.cmdHelp2.Name = "cmdHelp2"
        Me.cmdHelp2.Size = New System.Drawing.Size(20, 20)
        Me.cmdHelp2.TabIndex = 3
        Me.cmdHelp2.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 81)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Acquirente - Codice IVA"
        '
        'txtDato3
        '
        Me.txtDato3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDato3.Location = New System.Drawing.Point(232, 78)
        Me.txtDato3.MaxLength = 12
        Me.txtDato3.Name = "txtDato3"
        Me.txtDato3.Size = New System.Drawing.Size(92, 20)
        Me.txtDato3.TabIndex = 5
        Me.txtDato3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdHelp3
        '
        Me.cmdHelp3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp3.Image = CType(resources.GetObject("cmdHelp3.Image"), System.Drawing.Image)
        Me.cmdHelp3.Location = New System.Drawing.Point(330, 78)
        Me.cmdHelp3.Name = "cmdHelp3"
        Me.cmdHelp3.Size = New System.Drawing.Size(20, 20)
        Me.cmdHelp3.TabIndex = 6
        Me.cmdHelp3.UseVisualStyleBackColor = False
        '
        'cmdControlloVAT
        '
        Me.cmdControlloVAT.Image = CType(resources.GetObject("cmdControlloVAT.Image"), System.Drawing.Image)
        Me.cmdControlloVAT.Location = New System.Drawing.Point(378, 78)
        Me.cmdControlloVAT.Name = "cmdControlloVAT"
        Me.cmdControlloVAT.Size = New System.Drawing.Size(135, 20)
        Me.cmdControlloVAT.TabIndex = 7
        Me.cmdControlloVAT.Text = "&Controllo Codice IVA"
        Me.cmdControlloVAT.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Denominazione (opzionale)"
        '
        'txtDenominazione
        '
        Me.txtDenominazione.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDenominazione.Location = New System.Drawing.Point(232, 104)
        Me.txtDenominazione.MaxLength = 50
        Me.txtDenominazione.Name = "txtDenominazione"
        Me.txtDenominazione.Size = New System.Drawing.Size(275, 20)
        Me.txtDenominazione.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Ammontare delle operazioni in euro"
        '
        'txtDato4
        '
        Me.txtDato4.DecimalDigits = 0
        Me.txtDato4.Location = New System.Drawing.Point(232, 130)
        Me.txtDato4.MaxLength = 13
        Me.txtDato4.Name = "txtDato4"
        Me.txtDato4.Size = New System.Drawing.Size(98, 20)
        Me.txtDato4.TabIndex = 11
        Me.txtDato4.Text = "0"
        Me.txtDato4.Value = 0
        Me.txtDato4.ValueType = CType(9, Janus.Windows.GridEX.NumericEditValueType)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 159)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Natura della transazione"
        '
        'txtDato5
        '
        Me.txtDato5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDato5.Location = New System.Drawing.Point(232, 156)
        Me.txtDato5.MaxLength = 1
        Me.txtDato5.Name = "txtDato5"
        Me.txtDato5.Size = New System.Drawing.Size(33, 20)
        Me.txtDato5.TabIndex = 13
        Me.txtDato5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdHelp5
        '
        Me.cmdHelp5.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp5.Image = CType(resources.GetObject("cmdHelp5.Image"), System.Drawing.Image)
        Me.cmdHelp5.Location = New System.Drawing.Point(271, 156)
        Me.cmdHelp5.Name = "cmdHelp5"
        Me.cmdHelp5.Size = New System.Drawing.Size(20, 20)
        Me.cmdHelp5.TabIndex = 14
        Me.cmdHelp5.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 185)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Nomenclatura combinata"
        '
        'txtDato6
        '
        Me.txtDato6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDato6.Location = New System.Drawing.Point(232, 182)
        Me.txtDato6.MaxLength = 8
        Me.txtDato6.Name = "txtDato6"
        Me.txtDato6.Size = New System.Drawing.Size(70, 20)
        Me.txtDato6.TabIndex = 16
        Me.txtDato6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdHelp6
        '
        Me.cmdHelp6.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp6.Image = CType(resources.GetObject("cmdHelp6.Image"), System.Drawing.Image)
        Me.cmdHelp6.Location = New System.Drawing.Point(308, 182)
        Me.cmdHelp6.Name = "cmdHelp6"
        Me.cmdHelp6.Size = New System.Drawing.Size(20, 20)
        Me.cmdHelp6.TabIndex = 17
        Me.cmdHelp6.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 211)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Massa netta"
        '
        'txtDato7
        '
        Me.txtDato7.DecimalDigits = 0
        Me.txtDato7.Location = New System.Drawing.Point(232, 208)
        Me.txtDato7.MaxLength = 10
        Me.txtDato7.Name = "txtDato7"
        Me.txtDato7.Size = New System.Drawing.Size(81, 20)
        Me.txtDato7.TabIndex = 19
        Me.txtDato7.Text = "0"
        Me.txtDato7.Value = 0
        Me.txtDato7.ValueType = CType(9, Janus.Windows.GridEX.NumericEditValueType)
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 237)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Unità supplementare"
        '
        'txtDato8
        '
        Me.txtDato8.DecimalDigits = 0
        Me.txtDato8.Location = New System.Drawing.Point(232, 234)
        Me.txtDato8.MaxLength = 10
        Me.txtDato8.Name = "txtDato8"
        Me.txtDato8.Size = New System.Drawing.Size(81, 20)
        Me.txtDato8.TabIndex = 21
        Me.txtDato8.Text = "0"
        Me.txtDato8.Value = 0
        Me.txtDato8.ValueType = CType(9, Janus.Windows.GridEX.NumericEditValueType)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 263)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Valore statistico in euro"
        '
        'txtDato9
        '
        Me.txtDato9.DecimalDigits = 0
        Me.txtDato9.Location = New System.Drawing.Point(232, 260)
        Me.txtDato9.MaxLength = 10
        Me.txtDato9.Name = "txtDato9"
        Me.txtDato9.Size = New System.Drawing.Size(81, 20)
        Me.txtDato9.TabIndex = 23
        Me.txtDato9.Text = "0"
        Me.txtDato9.Value = 0
        Me.txtDato9.ValueType = CType(9, Janus.Windows.GridEX.NumericEditValueType)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 289)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Condizioni di consegna"
        '
        'txtDato10
        '
        Me.txtDato10.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDato10.Location = New System.Drawing.Point(232, 286)
        Me.txtDato10.MaxLength = 1
        Me.txtDato10.Name = "txtDato10"
        Me.txtDato10.Size = New System.Drawing.Size(33, 20)
        Me.txtDato10.TabIndex = 25
        Me.txtDato10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdHelp10
        '
        Me.cmdHelp10.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp10.Image = CType(resources.GetObject("cmdHelp10.Image"), System.Drawing.Image)
        Me.cmdHelp10.Location = New System.Drawing.Point(271, 286)
        Me.cmdHelp10.Name = "cmdHelp10"
        Me.cmdHelp10.Size = New System.Drawing.Size(20, 20)
        Me.cmdHelp10.TabIndex = 26
        Me.cmdHelp10.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 315)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 27
        Me.Label11.Text = "Modo di trasporto"
        '
        'txtDato11
        '
        Me.txtDato11.DecimalDigits = 0
        Me.txtDato11.Location = New System.Drawing.Point(232, 312)
        Me.txtDato11.MaxLength = 1
        Me.txtDato11.Name = "txtDato11"
        Me.txtDato11.Size = New System.Drawing.Size(33, 20)
        Me.txtDato11.TabIndex = 28
        Me.txtDato11.Text = "0"
        Me.txtDato11.Value = 0
        Me.txtDato11.ValueType = CType(9, Janus.Windows.GridEX.NumericEditValueType)
        '
        'cmdHelp11
        '
        Me.cmdHelp11.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp11.Image = CType(resources.GetObject("cmdHelp11.Image"), System.Drawing.Image)
        Me.cmdHelp11.Location = New System.Drawing.Point(271, 312)
        Me.cmdHelp11.Name = "cmdHelp11"
        Me.cmdHelp11.Size = New System.Drawing.Size(20, 20)
        Me.cmdHelp11.TabIndex = 29
        Me.cmdHelp11.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 341)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "Paese di destinazione"
        '
        'txtDato12
        '
        Me.txtDato12.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDato12.Location = New System.Drawing.Point(232, 338)
        Me.txtDato12.MaxLength = 2
        Me.txtDato12.Name = "txtDato12"
        Me.txtDato12.Size = New System.Drawing.Size(33, 20)
        Me.txtDato12.TabIndex = 31
        Me.txtDato12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdHelp12
        '
        Me.cmdHelp12.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp12.Image = CType(resources.GetObject("cmdHelp12.Image"), System.Drawing.Image)
        Me.cmdHelp12.Location = New System.Drawing.Point(271, 338)
        Me.cmdHelp12.Name = "cmdHelp12"
        Me.cmdHelp12.Size = New System.Drawing.Size(20, 20)
        Me.cmdHelp12.TabIndex = 32
        Me.cmdHelp12.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 367)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "Provincia di origine della merce"
        '
        'txtDato13
        '
        Me.txtDato13.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDato13.Location = New System.Drawing.Point(232, 364)
        Me.txtDato13.MaxLength = 2
        Me.txtDato13.Name = "txtDato13"
        Me.txtDato13.Size = New System.Drawing.Size(33, 20)
        Me.txtDato13.TabIndex = 34
        Me.txtDato13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdHelp13
        '
        Me.cmdHelp13.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp13.Image = CType(resources.GetObject("cmdHelp13.Image"), System.Drawing.Image)
        Me.cmdHelp13.Location = New System.Drawing.Point(271, 364)
        Me.cmdHelp13.Name = "cmdHelp13"
        Me.cmdHelp13.Size = New System.Drawing.Size(20, 20)
        Me.cmdHelp13.TabIndex = 35
        Me.cmdHelp13.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(12, 398)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(91, 21)
        Me.cmdOK.TabIndex = 36
        Me.cmdOK.Text = "&Ok"
        Me.cmdOK.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(109, 398)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(91, 21)
        Me.cmdCancel.TabIndex = 37
        Me.cmdCancel.Text = "&Annulla"
        Me.cmdCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'frmINTRA1Bis
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(530, 448)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdHelp13)
        Me.Controls.Add(Me.txtDato13)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmdHelp12)
        Me.Controls.Add(Me.txtDato12)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmdHelp11)
        Me.Controls.Add(Me.txtDato11)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmdHelp10)
        Me.Controls.Add(Me.txtDato10)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtDato9)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtDato8)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtDato7)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmdHelp6)
        Me.Controls.Add(Me.txtDato6)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmdHelp5)
        Me.Controls.Add(Me.txtDato5)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDato4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtDenominazione)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdControlloVAT)
        Me.Controls.Add(Me.cmdHelp3)
        Me.Controls.Add(Me.txtDato3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdHelp2)
        Me.Controls.Add(Me.txtDato2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.UiGroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmINTRA1Bis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Mod. INTRA-1 Bis"
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbTipoCompilazione As System.Windows.Forms.ComboBox
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDato2 As System.Windows.Forms.TextBox
    Friend WithEvents cmdHelp2 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDato3 As System.Windows.Forms.TextBox
    Friend WithEvents cmdHelp3 As System.Windows.Forms.Button
    Friend WithEvents cmdControlloVAT As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDenominazione As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDato4 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDato5 As System.Windows.Forms.TextBox
    Friend WithEvents cmdHelp5 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDato6 As System.Windows.Forms.TextBox
    Friend WithEvents cmdHelp6 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDato7 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDato8 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDato9 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDato10 As System.Windows.Forms.TextBox
    Friend WithEvents cmdHelp10 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDato11 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents cmdHelp11 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDato12 As System.Windows.Forms.TextBox
    Friend WithEvents cmdHelp12 As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDato13 As System.Windows.Forms.TextBox
    Friend WithEvents cmdHelp13 As System.Windows.Forms.Button
    Friend WithEvents cmdOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdCancel As Janus.Windows.EditControls.UIButton
End Class
