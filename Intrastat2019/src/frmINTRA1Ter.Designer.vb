<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmINTRA1Ter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmINTRA1Ter))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDato2 = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDato3 = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbDato4 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDato5 = New System.Windows.Forms.TextBox()
        Me.cmdHelp5 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDato6 = New System.Windows.Forms.TextBox()
        Me.cmdHelp6 = New System.Windows.Forms.Button()
        Me.cmdControlloVAT = New Janus.Windows.EditControls.UIButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDenominazione = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbDato7 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDato8 = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDato9 = New System.Windows.Forms.TextBox()
        Me.cmdHelp9 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDato10 = New System.Windows.Forms.TextBox()
        Me.cmdHelp10 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtDato11 = New Janus.Windows.GridEX.EditControls.NumericEditBox()
        Me.cmdOK = New Janus.Windows.EditControls.UIButton()
        Me.cmdCancel = New Janus.Windows.EditControls.UIButton()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Periodo di riferimento - Mese"
        '
        'txtDato2
        '
        Me.txtDato2.DecimalDigits = 0
        Me.txtDato2.Location = New System.Drawing.Point(232, 12)
        Me.txtDato2.MaxLength = 2
        Me.txtDato2.Name = "txtDato2"
        Me.txtDato2.Size = New System.Drawing.Size(33, 20)
        Me.txtDato2.TabIndex = 1
        Me.txtDato2.Text = "0"
        Me.txtDato2.Value = 0
        Me.txtDato2.ValueType = CType(9, Janus.Windows.GridEX.NumericEditValueType)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Periodo di riferimento - Trimestre"
        '
        'txtDato3
        '
        Me.txtDato3.DecimalDigits = 0
        Me.txtDato3.Location = New System.Drawing.Point(232, 38)
        Me.txtDato3.MaxLength = 1
        Me.txtDato3.Name = "txtDato3"
        Me.txtDato3.Size = New System.Drawing.Size(33, 20)
        Me.txtDato3.TabIndex = 3
        Me.txtDato3.Text = "0"
        Me.txtDato3.Value = 0
        Me.txtDato3.ValueType = CType(9, Janus.Windows.GridEX.NumericEditValueType)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Periodo di riferimento - Anno"
        '
        'cmbDato4
        '
        Me.cmbDato4.FormattingEnabled = True
        Me.cmbDato4.Items.AddRange(New Object() {"09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19"})
        Me.cmbDato4.Location = New System.Drawing.Point(232, 64)
        Me.cmbDato4.Name = "cmbDato4"
        Me.cmbDato4.Size = New System.Drawing.Size(50, 21)
        Me.cmbDato4.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Acquirente - Stato"
        '
        'txtDato5
        '
        Me.txtDato5.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDato5.Location = New System.Drawing.Point(232, 90)
        Me.txtDato5.MaxLength = 2
        Me.txtDato5.Name = "txtDato5"
        Me.txtDato5.Size = New System.Drawing.Size(33, 20)
        Me.txtDato5.TabIndex = 7
        Me.txtDato5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdHelp5
        '
        Me.cmdHelp5.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp5.Image = CType(resources.GetObject("cmdHelp5.Image"), System.Drawing.Image)
        Me.cmdHelp5.Location = New System.Drawing.Point(271, 90)
        Me.cmdHelp5.Name = "cmdHelp5"
        Me.cmdHelp5.Size = New System.Drawing.Size(20, 20)
        Me.cmdHelp5.TabIndex = 8
        Me.cmdHelp5.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Acquirente - Codice IVA"
        '
        'txtDato6
        '
        Me.txtDato6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDato6.Location = New System.Drawing.Point(232, 116)
        Me.txtDato6.MaxLength = 12
        Me.txtDato6.Name = "txtDato6"
        Me.txtDato6.Size = New System.Drawing.Size(92, 20)
        Me.txtDato6.TabIndex = 10
        Me.txtDato6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdHelp6
        '
        Me.cmdHelp6.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp6.Image = CType(resources.GetObject("cmdHelp6.Image"), System.Drawing.Image)
        Me.cmdHelp6.Location = New System.Drawing.Point(330, 116)
        Me.cmdHelp6.Name = "cmdHelp6"
        Me.cmdHelp6.Size = New System.Drawing.Size(20, 20)
        Me.cmdHelp6.TabIndex = 11
        Me.cmdHelp6.UseVisualStyleBackColor = False
        '
        'cmdControlloVAT
        '
        Me.cmdControlloVAT.Image = CType(resources.GetObject("cmdControlloVAT.Image"), System.Drawing.Image)
        Me.cmdControlloVAT.Location = New System.Drawing.Point(378, 116)
        Me.cmdControlloVAT.Name = "cmdControlloVAT"
        Me.cmdControlloVAT.Size = New System.Drawing.Size(135, 20)
        Me.cmdControlloVAT.TabIndex = 12
        Me.cmdControlloVAT.Text = "&Controllo Codice IVA"
        Me.cmdControlloVAT.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Denominazione (opzionale)"
        '
        'txtDenominazione
        '
        Me.txtDenominazione.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDenominazione.Location = New System.Drawing.Point(232, 142)
        Me.txtDenominazione.MaxLength = 50
        Me.txtDenominazione.Name = "txtDenominazione"
        Me.txtDenominazione.Size = New System.Drawing.Size(275, 20)
        Me.txtDenominazione.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 171)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Segno"
        '
        'cmbDato7
        '
        Me.cmbDato7.FormattingEnabled = True
        Me.cmbDato7.Items.AddRange(New Object() {"+", "-"})
        Me.cmbDato7.Location = New System.Drawing.Point(232, 168)
        Me.cmbDato7.Name = "cmbDato7"
        Me.cmbDato7.Size = New System.Drawing.Size(50, 21)
        Me.cmbDato7.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 197)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Ammontare delle operazioni in euro"
        '
        'txtDato8
        '
        Me.txtDato8.DecimalDigits = 0
        Me.txtDato8.Location = New System.Drawing.Point(232, 194)
        Me.txtDato8.MaxLength = 13
        Me.txtDato8.Name = "txtDato8"
        Me.txtDato8.Size = New System.Drawing.Size(98, 20)
        Me.txtDato8.TabIndex = 18
        Me.txtDato8.Text = "0"
        Me.txtDato8.Value = 0
        Me.txtDato8.ValueType = CType(9, Janus.Windows.GridEX.NumericEditValueType)
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 223)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Natura della transazione"
        '
        'txtDato9
        '
        Me.txtDato9.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDato9.Location = New System.Drawing.Point(232, 220)
        Me.txtDato9.MaxLength = 1
        Me.txtDato9.Name = "txtDato9"
        Me.txtDato9.Size = New System.Drawing.Size(33, 20)
        Me.txtDato9.TabIndex = 20
        Me.txtDato9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdHelp9
        '
        Me.cmdHelp9.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp9.Image = CType(resources.GetObject("cmdHelp9.Image"), System.Drawing.Image)
        Me.cmdHelp9.Location = New System.Drawing.Point(271, 220)
        Me.cmdHelp9.Name = "cmdHelp9"
        Me.cmdHelp9.Size = New System.Drawing.Size(20, 20)
        Me.cmdHelp9.TabIndex = 21
        Me.cmdHelp9.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 249)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "Nomenclatura combinata"
        '
        'txtDato10
        '
        Me.txtDato10.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDato10.Location = New System.Drawing.Point(232, 246)
        Me.txtDato10.MaxLength = 8
        Me.txtDato10.Name = "txtDato10"
        Me.txtDato10.Size = New System.Drawing.Size(70, 20)
        Me.txtDato10.TabIndex = 23
        Me.txtDato10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdHelp10
        '
        Me.cmdHelp10.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp10.Image = CType(resources.GetObject("cmdHelp10.Image"), System.Drawing.Image)
        Me.cmdHelp10.Location = New System.Drawing.Point(308, 246)
        Me.cmdHelp10.Name = "cmdHelp10"
        Me.cmdHelp10.Size = New System.Drawing.Size(20, 20)
        Me.cmdHelp10.TabIndex = 24
        Me.cmdHelp10.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 275)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Valore statistico in euro"
        '
        'txtDato11
        '
        Me.txtDato11.DecimalDigits = 0
        Me.txtDato11.Location = New System.Drawing.Point(232, 272)
        Me.txtDato11.MaxLength = 13
        Me.txtDato11.Name = "txtDato11"
        Me.txtDato11.Size = New System.Drawing.Size(98, 20)
        Me.txtDato11.TabIndex = 26
        Me.txtDato11.Text = "0"
        Me.txtDato11.Value = 0
        Me.txtDato11.ValueType = CType(9, Janus.Windows.GridEX.NumericEditValueType)
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(12, 306)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(91, 21)
        Me.cmdOK.TabIndex = 27
        Me.cmdOK.Text = "&Ok"
        Me.cmdOK.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(109, 306)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(91, 21)
        Me.cmdCancel.TabIndex = 28
        Me.cmdCancel.Text = "&Annulla"
        Me.cmdCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'frmINTRA1Ter
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(530, 356)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtDato11)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmdHelp10)
        Me.Controls.Add(Me.txtDato10)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmdHelp9)
        Me.Controls.Add(Me.txtDato9)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtDato8)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbDato7)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtDenominazione)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmdControlloVAT)
        Me.Controls.Add(Me.cmdHelp6)
        Me.Controls.Add(Me.txtDato6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdHelp5)
        Me.Controls.Add(Me.txtDato5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbDato4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDato3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDato2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmINTRA1Ter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Mod. INTRA-1 Ter"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDato2 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDato3 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbDato4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDato5 As System.Windows.Forms.TextBox
    Friend WithEvents cmdHelp5 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDato6 As System.Windows.Forms.TextBox
    Friend WithEvents cmdHelp6 As System.Windows.Forms.Button
    Friend WithEvents cmdControlloVAT As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDenominazione As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbDato7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDato8 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDato9 As System.Windows.Forms.TextBox
    Friend WithEvents cmdHelp9 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDato10 As System.Windows.Forms.TextBox
    Friend WithEvents cmdHelp10 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtDato11 As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents cmdOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdCancel As Janus.Windows.EditControls.UIButton
End Class
