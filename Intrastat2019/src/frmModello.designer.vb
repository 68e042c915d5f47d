Partial Class frmModello
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModello))
        Me.grpModello = New Janus.Windows.EditControls.UIGroupBox()
        Me.tabModello = New Janus.Windows.UI.Tab.UITab()
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.UiGroupBox12 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblNRiferimento = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.UiGroupBox7 = New Janus.Windows.EditControls.UIGroupBox()
        Me.UiGroupBox10 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblTot3 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblRighe3 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.UiGroupBox11 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblTot4 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.lblRighe4 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.UiGroupBox9 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblTot2 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblRighe2 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.UiGroupBox8 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblTot1 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblRighe1 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.UiGroupBox6 = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblRagioneSocialeDelegato = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblPartitaIVADelegato = New System.Windows.Forms.Label()
        Me.UiGroupBox5 = New Janus.Windows.EditControls.UIGroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbTipoCompilazione = New System.Windows.Forms.ComboBox()
        Me.chkCessazione = New Janus.Windows.EditControls.UICheckBox()
        Me.chkBarrareSeNoPrecMod = New Janus.Windows.EditControls.UICheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblRagioneSociale = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblPartitaIVA = New System.Windows.Forms.Label()
        Me.UiGroupBox4 = New Janus.Windows.EditControls.UIGroupBox()
        Me.optPeriodo2 = New Janus.Windows.EditControls.UIRadioButton()
        Me.optPeriodo1 = New Janus.Windows.EditControls.UIRadioButton()
        Me.UiGroupBox3 = New Janus.Windows.EditControls.UIGroupBox()
        Me.optTrim3 = New Janus.Windows.EditControls.UIRadioButton()
        Me.optTrim2 = New Janus.Windows.EditControls.UIRadioButton()
        Me.optTrim1 = New Janus.Windows.EditControls.UIRadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblAnno2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.udTrimestre = New System.Windows.Forms.DomainUpDown()
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblAnno1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.udMese = New System.Windows.Forms.DomainUpDown()
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiGroupBox15 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblControlloPIVA1 = New System.Windows.Forms.Label()
        Me.lblBisAmmontare = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblBisNR = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.grpBis = New Janus.Windows.EditControls.UIGroupBox()
        Me.rptcListaBis = New Janus.Windows.GridEX.GridEX()
        Me.UiTabPage3 = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiGroupBox16 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblControlloPIVA2 = New System.Windows.Forms.Label()
        Me.lblTerAmmontare = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblTerNR = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.grpTer = New Janus.Windows.EditControls.UIGroupBox()
        Me.rptcListaTer = New Janus.Windows.GridEX.GridEX()
        Me.UiTabPage4 = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiGroupBox17 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblControlloPIVA3 = New System.Windows.Forms.Label()
        Me.lblQuaterAmmontare = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblQuaterNR = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.grpQuater = New Janus.Windows.EditControls.UIGroupBox()
        Me.rptcListaQuater = New Janus.Windows.GridEX.GridEX()
        Me.UiTabPage5 = New Janus.Windows.UI.Tab.UITabPage()
        Me.UiGroupBox18 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblControlloPIVA4 = New System.Windows.Forms.Label()
        Me.lblQuinquiesAmmontare = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblQuinquiesNR = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.grpQuinquies = New Janus.Windows.EditControls.UIGroupBox()
        Me.rptcListaQuinquies = New Janus.Windows.GridEX.GridEX()
        Me.smallImageListStandard = New System.Windows.Forms.ImageList(Me.components)
        Me.uiCommandManagerStandard = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.UiContextMenuRighi = New Janus.Windows.UI.CommandBars.UIContextMenu()
        Me.cmdInserisci3 = New Janus.Windows.UI.CommandBars.UICommand("cmdInserisci")
        Me.cmdModifica3 = New Janus.Windows.UI.CommandBars.UICommand("cmdModifica")
        Me.cmdElimina3 = New Janus.Windows.UI.CommandBars.UICommand("cmdElimina")
        Me.Separator9 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdInserisciFT1 = New Janus.Windows.UI.CommandBars.UICommand("cmdInserisciFT")
        Me.cmdInserisciFor1 = New Janus.Windows.UI.CommandBars.UICommand("cmdInserisciCliFor")
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.UiCommandBarMenu = New Janus.Windows.UI.CommandBars.UICommandBar()
        Me.File1 = New Janus.Windows.UI.CommandBars.UICommand("File")
        Me.Lista1 = New Janus.Windows.UI.CommandBars.UICommand("Lista")
        Me.Tabelle1 = New Janus.Windows.UI.CommandBars.UICommand("Tabelle")
        Me.MenuAbout1 = New Janus.Windows.UI.CommandBars.UICommand("MenuAbout")
        Me.UiCommandBarBottoni = New Janus.Windows.UI.CommandBars.UICommandBar()
        Me.cmdCambiaModello2 = New Janus.Windows.UI.CommandBars.UICommand("cmdCambiaModello")
        Me.Separator5 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdSalva2 = New Janus.Windows.UI.CommandBars.UICommand("cmdSalva")
        Me.cmdInviaFile1 = New Janus.Windows.UI.CommandBars.UICommand("cmdInviaFile")
        Me.cmdEliminaDichiarazioni1 = New Janus.Windows.UI.CommandBars.UICommand("cmdEliminaModello")
        Me.cmdStampa2 = New Janus.Windows.UI.CommandBars.UICommand("cmdStampa")
        Me.Separator1 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdInserisci1 = New Janus.Windows.UI.CommandBars.UICommand("cmdInserisci")
        Me.cmdModifica1 = New Janus.Windows.UI.CommandBars.UICommand("cmdModifica")
        Me.cmdElimina2 = New Janus.Windows.UI.CommandBars.UICommand("cmdElimina")
        Me.Separator2 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.UiCommand11 = New Janus.Windows.UI.CommandBars.UICommand("Controllo Codici IVA")
        Me.Separator7 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.UiCommand14 = New Janus.Windows.UI.CommandBars.UICommand("Verifica periodicità")
        Me.File = New Janus.Windows.UI.CommandBars.UICommand("File")
        Me.cmdCambiaModello1 = New Janus.Windows.UI.CommandBars.UICommand("cmdCambiaModello")
        Me.Separator4 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdSalva1 = New Janus.Windows.UI.CommandBars.UICommand("cmdSalva")
        Me.cmdInviaFile2 = New Janus.Windows.UI.CommandBars.UICommand("cmdInviaFile")
        Me.cmdEliminaDichiarazioni2 = New Janus.Windows.UI.CommandBars.UICommand("cmdEliminaModello")
        Me.cmdStampa1 = New Janus.Windows.UI.CommandBars.UICommand("cmdStampa")
        Me.Separator8 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.UiCommand15 = New Janus.Windows.UI.CommandBars.UICommand("Verifica periodicità")
        Me.Lista = New Janus.Windows.UI.CommandBars.UICommand("Lista")
        Me.cmdInserisci2 = New Janus.Windows.UI.CommandBars.UICommand("cmdInserisci")
        Me.cmdModifica2 = New Janus.Windows.UI.CommandBars.UICommand("cmdModifica")
        Me.cmdElimina1 = New Janus.Windows.UI.CommandBars.UICommand("cmdElimina")
        Me.Separator3 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.cmdEliminaQuadro1 = New Janus.Windows.UI.CommandBars.UICommand("cmdEliminaQuadro")
        Me.Separator6 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.UiCommand12 = New Janus.Windows.UI.CommandBars.UICommand("Controllo Codici IVA")
        Me.UiCommand9 = New Janus.Windows.UI.CommandBars.UICommand("Importa Elenchi da File CSV")
        Me.Tabelle = New Janus.Windows.UI.CommandBars.UICommand("Tabelle")
        Me.STATO1 = New Janus.Windows.UI.CommandBars.UICommand("STATO")
        Me.NATURA_TRANS1 = New Janus.Windows.UI.CommandBars.UICommand("NATURA_TRANS")
        Me.COND_CONS1 = New Janus.Windows.UI.CommandBars.UICommand("COND_CONS")
        Me.MODO_TRASP1 = New Janus.Windows.UI.CommandBars.UICommand("MODO_TRASP")
        Me.CODICE_SERVIZIO1 = New Janus.Windows.UI.CommandBars.UICommand("CODICE_SERVIZIO")
        Me.UiCommand2 = New Janus.Windows.UI.CommandBars.UICommand("SEZIONI_DOGANALI")
        Me.PROVINCE1 = New Janus.Windows.UI.CommandBars.UICommand("PROVINCE")
        Me.ANA_CLI_FOR1 = New Janus.Windows.UI.CommandBars.UICommand("ANA_CLI_FOR")
        Me.UiCommand7 = New Janus.Windows.UI.CommandBars.UICommand("Paesi internazionali")
        Me.cmdNOMENCLATURA_COMBINATA1 = New Janus.Windows.UI.CommandBars.UICommand("cmdNOMENCLATURA_COMBINATA")
        Me.cmdSalva = New Janus.Windows.UI.CommandBars.UICommand("cmdSalva")
        Me.cmdAnnulla = New Janus.Windows.UI.CommandBars.UICommand("cmdAnnulla")
        Me.cmdElimina = New Janus.Windows.UI.CommandBars.UICommand("cmdElimina")
        Me.cmdStampa = New Janus.Windows.UI.CommandBars.UICommand("cmdStampa")
        Me.cmdInserisci = New Janus.Windows.UI.CommandBars.UICommand("cmdInserisci")
        Me.cmdModifica = New Janus.Windows.UI.CommandBars.UICommand("cmdModifica")
        Me.STATO = New Janus.Windows.UI.CommandBars.UICommand("STATO")
        Me.NATURA_TRANS = New Janus.Windows.UI.CommandBars.UICommand("NATURA_TRANS")
        Me.COND_CONS = New Janus.Windows.UI.CommandBars.UICommand("COND_CONS")
        Me.MODO_TRASP = New Janus.Windows.UI.CommandBars.UICommand("MODO_TRASP")
        Me.CODICE_SERVIZIO = New Janus.Windows.UI.CommandBars.UICommand("CODICE_SERVIZIO")
        Me.cmdCambiaModello = New Janus.Windows.UI.CommandBars.UICommand("cmdCambiaModello")
        Me.SEZIONI_DOGANALI = New Janus.Windows.UI.CommandBars.UICommand("SEZIONI_DOGANALI")
        Me.cmdEliminaModello = New Janus.Windows.UI.CommandBars.UICommand("cmdEliminaModello")
        Me.PROVINCE = New Janus.Windows.UI.CommandBars.UICommand("PROVINCE")
        Me.UiCommand1 = New Janus.Windows.UI.CommandBars.UICommand("Informazioni Su...")
        Me.UiCommand4 = New Janus.Windows.UI.CommandBars.UICommand("Controlla Aggiornamenti")
        Me.MenuAbout = New Janus.Windows.UI.CommandBars.UICommand("MenuAbout")
        Me.UiCommand3 = New Janus.Windows.UI.CommandBars.UICommand("Informazioni Su...")
        Me.UiCommand5 = New Janus.Windows.UI.CommandBars.UICommand("Controlla Aggiornamenti")
        Me.cmdInviaFile = New Janus.Windows.UI.CommandBars.UICommand("cmdInviaFile")
        Me.ANA_CLI_FOR = New Janus.Windows.UI.CommandBars.UICommand("ANA_CLI_FOR")
        Me.UiCommand6 = New Janus.Windows.UI.CommandBars.UICommand("Paesi internazionali")
        Me.UiCommand8 = New Janus.Windows.UI.CommandBars.UICommand("Importa Elenchi da File CSV")
        Me.UiCommand10 = New Janus.Windows.UI.CommandBars.UICommand("Controllo Codici IVA")
        Me.UiCommand13 = New Janus.Windows.UI.CommandBars.UICommand("Verifica periodicità")
        Me.cmdInserisciFT = New Janus.Windows.UI.CommandBars.UICommand("cmdInserisciFT")
        Me.cmdInserisciCliFor = New Janus.Windows.UI.CommandBars.UICommand("cmdInserisciCliFor")
        Me.cmdEliminaQuadro = New Janus.Windows.UI.CommandBars.UICommand("cmdEliminaQuadro")
        Me.cmdNOMENCLATURA_COMBINATA = New Janus.Windows.UI.CommandBars.UICommand("cmdNOMENCLATURA_COMBINATA")
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.printDocument = New Janus.Windows.GridEX.GridEXPrintDocument()
        Me.ttGriglie = New System.Windows.Forms.ToolTip(Me.components)
        Me.stbModello = New Janus.Windows.Ribbon.RibbonStatusBar()
        Me.stbPanelLeft = New Janus.Windows.Ribbon.LabelCommand()
        Me.stbPanelLeftAna = New Janus.Windows.Ribbon.LabelCommand()
        Me.stbPanelLeftTempo = New Janus.Windows.Ribbon.ContainerControlCommand()
        Me.pgbTempo = New System.Windows.Forms.ProgressBar()
        Me.stbPanelRight = New Janus.Windows.Ribbon.LabelCommand()
        Me.File2 = New Janus.Windows.UI.CommandBars.UICommand("File")
        CType(Me.grpModello, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpModello.SuspendLayout()
        CType(Me.tabModello, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabModello.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.UiGroupBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox12.SuspendLayout()
        CType(Me.UiGroupBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox7.SuspendLayout()
        CType(Me.UiGroupBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox10.SuspendLayout()
        CType(Me.UiGroupBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox11.SuspendLayout()
        CType(Me.UiGroupBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox9.SuspendLayout()
        CType(Me.UiGroupBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox8.SuspendLayout()
        CType(Me.UiGroupBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox6.SuspendLayout()
        CType(Me.UiGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox5.SuspendLayout()
        CType(Me.UiGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox4.SuspendLayout()
        CType(Me.UiGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox3.SuspendLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        Me.UiTabPage2.SuspendLayout()
        CType(Me.UiGroupBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox15.SuspendLayout()
        CType(Me.grpBis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBis.SuspendLayout()
        CType(Me.rptcListaBis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage3.SuspendLayout()
        CType(Me.UiGroupBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox16.SuspendLayout()
        CType(Me.grpTer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTer.SuspendLayout()
        CType(Me.rptcListaTer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage4.SuspendLayout()
        CType(Me.UiGroupBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox17.SuspendLayout()
        CType(Me.grpQuater, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpQuater.SuspendLayout()
        CType(Me.rptcListaQuater, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage5.SuspendLayout()
        CType(Me.UiGroupBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox18.SuspendLayout()
        CType(Me.grpQuinquies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpQuinquies.SuspendLayout()
        CType(Me.rptcListaQuinquies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiCommandManagerStandard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiContextMenuRighi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandBarMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandBarBottoni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopRebar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpModello
        '
        Me.grpModello.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpModello.Controls.Add(Me.tabModello)
        Me.grpModello.Location = New System.Drawing.Point(0, 52)
        Me.grpModello.Name = "grpModello"
        Me.grpModello.Size = New System.Drawing.Size(942, 536)
        Me.grpModello.TabIndex = 0
        Me.grpModello.Text = "Modello"
        Me.grpModello.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'tabModello
        '
        Me.tabModello.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabModello.Location = New System.Drawing.Point(3, 16)
        Me.tabModello.Name = "tabModello"
        Me.tabModello.Size = New System.Drawing.Size(936, 517)
        Me.tabModello.TabIndex = 0
        Me.tabModello.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.UiTabPage2, Me.UiTabPage3, Me.UiTabPage4, Me.UiTabPage5})
        Me.tabModello.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2003
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.UiGroupBox1)
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(934, 495)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Frontespizio"
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.UiGroupBox12)
        Me.UiGroupBox1.Controls.Add(Me.UiGroupBox7)
        Me.UiGroupBox1.Controls.Add(Me.UiGroupBox6)
        Me.UiGroupBox1.Controls.Add(Me.UiGroupBox5)
        Me.UiGroupBox1.Controls.Add(Me.UiGroupBox4)
        Me.UiGroupBox1.Controls.Add(Me.UiGroupBox3)
        Me.UiGroupBox1.Controls.Add(Me.UiGroupBox2)
        Me.UiGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UiGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.Size = New System.Drawing.Size(934, 495)
        Me.UiGroupBox1.TabIndex = 0
        Me.UiGroupBox1.Text = "PERIODICITA' ELENCO"
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'UiGroupBox12
        '
        Me.UiGroupBox12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox12.Controls.Add(Me.lblNRiferimento)
        Me.UiGroupBox12.Controls.Add(Me.lblID)
        Me.UiGroupBox12.Location = New System.Drawing.Point(828, 19)
        Me.UiGroupBox12.Name = "UiGroupBox12"
        Me.UiGroupBox12.Size = New System.Drawing.Size(103, 130)
        Me.UiGroupBox12.TabIndex = 8
        Me.UiGroupBox12.Text = "N. riferimento"
        Me.UiGroupBox12.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblNRiferimento
        '
        Me.lblNRiferimento.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNRiferimento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNRiferimento.Location = New System.Drawing.Point(30, 64)
        Me.lblNRiferimento.Name = "lblNRiferimento"
        Me.lblNRiferimento.Size = New System.Drawing.Size(43, 20)
        Me.lblNRiferimento.TabIndex = 8
        Me.lblNRiferimento.Text = "0"
        Me.lblNRiferimento.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblID.Location = New System.Drawing.Point(18, 15)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(67, 18)
        Me.lblID.TabIndex = 5
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblID.Visible = False
        '
        'UiGroupBox7
        '
        Me.UiGroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox7.Controls.Add(Me.UiGroupBox10)
        Me.UiGroupBox7.Controls.Add(Me.UiGroupBox11)
        Me.UiGroupBox7.Controls.Add(Me.UiGroupBox9)
        Me.UiGroupBox7.Controls.Add(Me.UiGroupBox8)
        Me.UiGroupBox7.Location = New System.Drawing.Point(6, 374)
        Me.UiGroupBox7.Name = "UiGroupBox7"
        Me.UiGroupBox7.Size = New System.Drawing.Size(922, 118)
        Me.UiGroupBox7.TabIndex = 7
        Me.UiGroupBox7.Text = "DATI RIASSUNTIVI DELL'ELENCO"
        Me.UiGroupBox7.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'UiGroupBox10
        '
        Me.UiGroupBox10.Controls.Add(Me.lblTot3)
        Me.UiGroupBox10.Controls.Add(Me.Label25)
        Me.UiGroupBox10.Controls.Add(Me.lblRighe3)
        Me.UiGroupBox10.Controls.Add(Me.Label27)
        Me.UiGroupBox10.Location = New System.Drawing.Point(9, 73)
        Me.UiGroupBox10.Name = "UiGroupBox10"
        Me.UiGroupBox10.Size = New System.Drawing.Size(437, 41)
        Me.UiGroupBox10.TabIndex = 10
        Me.UiGroupBox10.Text = "Servizi - Sezione 3"
        Me.UiGroupBox10.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblTot3
        '
        Me.lblTot3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTot3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTot3.Location = New System.Drawing.Point(344, 13)
        Me.lblTot3.Name = "lblTot3"
        Me.lblTot3.Size = New System.Drawing.Size(87, 20)
        Me.lblTot3.TabIndex = 11
        Me.lblTot3.Text = "0"
        Me.lblTot3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(182, 17)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(156, 13)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "Ammontare complessivo in euro"
        '
        'lblRighe3
        '
        Me.lblRighe3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRighe3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRighe3.Location = New System.Drawing.Point(117, 16)
        Me.lblRighe3.Name = "lblRighe3"
        Me.lblRighe3.Size = New System.Drawing.Size(62, 20)
        Me.lblRighe3.TabIndex = 9
        Me.lblRighe3.Text = "0"
        Me.lblRighe3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(5, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(106, 13)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "Totale righe dettaglio"
        '
        'UiGroupBox11
        '
        Me.UiGroupBox11.Controls.Add(Me.lblTot4)
        Me.UiGroupBox11.Controls.Add(Me.Label29)
        Me.UiGroupBox11.Controls.Add(Me.lblRighe4)
        Me.UiGroupBox11.Controls.Add(Me.Label31)
        Me.UiGroupBox11.Location = New System.Drawing.Point(479, 74)
        Me.UiGroupBox11.Name = "UiGroupBox11"
        Me.UiGroupBox11.Size = New System.Drawing.Size(437, 41)
        Me.UiGroupBox11.TabIndex = 11
        Me.UiGroupBox11.Text = "Servizi - Sezione 4"
        Me.UiGroupBox11.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblTot4
        '
        Me.lblTot4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTot4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTot4.Location = New System.Drawing.Point(346, 16)
        Me.lblTot4.Name = "lblTot4"
        Me.lblTot4.Size = New System.Drawing.Size(87, 20)
        Me.lblTot4.TabIndex = 11
        Me.lblTot4.Text = "0"
        Me.lblTot4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(184, 19)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(156, 13)
        Me.Label29.TabIndex = 10
        Me.Label29.Text = "Ammontare complessivo in euro"
        '
        'lblRighe4
        '
        Me.lblRighe4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRighe4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRighe4.Location = New System.Drawing.Point(118, 16)
        Me.lblRighe4.Name = "lblRighe4"
        Me.lblRighe4.Size = New System.Drawing.Size(60, 20)
        Me.lblRighe4.TabIndex = 9
        Me.lblRighe4.Text = "0"
        Me.lblRighe4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(6, 20)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(106, 13)
        Me.Label31.TabIndex = 8
        Me.Label31.Text = "Totale righe dettaglio"
        '
        'UiGroupBox9
        '
        Me.UiGroupBox9.Controls.Add(Me.lblTot2)
        Me.UiGroupBox9.Controls.Add(Me.Label21)
        Me.UiGroupBox9.Controls.Add(Me.lblRighe2)
        Me.UiGroupBox9.Controls.Add(Me.Label23)
        Me.UiGroupBox9.Location = New System.Drawing.Point(479, 31)
        Me.UiGroupBox9.Name = "UiGroupBox9"
        Me.UiGroupBox9.Size = New System.Drawing.Size(437, 41)
        Me.UiGroupBox9.TabIndex = 9
        Me.UiGroupBox9.Text = "Beni - Sezione 2"
        Me.UiGroupBox9.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblTot2
        '
        Me.lblTot2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTot2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTot2.Location = New System.Drawing.Point(346, 12)
        Me.lblTot2.Name = "lblTot2"
        Me.lblTot2.Size = New System.Drawing.Size(87, 20)
        Me.lblTot2.TabIndex = 11
        Me.lblTot2.Text = "0"
        Me.lblTot2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(184, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(156, 13)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Ammontare complessivo in euro"
        '
        'lblRighe2
        '
        Me.lblRighe2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRighe2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRighe2.Location = New System.Drawing.Point(118, 12)
        Me.lblRighe2.Name = "lblRighe2"
        Me.lblRighe2.Size = New System.Drawing.Size(60, 20)
        Me.lblRighe2.TabIndex = 9
        Me.lblRighe2.Text = "0"
        Me.lblRighe2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(106, 13)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "Totale righe dettaglio"
        '
        'UiGroupBox8
        '
        Me.UiGroupBox8.Controls.Add(Me.lblTot1)
        Me.UiGroupBox8.Controls.Add(Me.Label19)
        Me.UiGroupBox8.Controls.Add(Me.lblRighe1)
        Me.UiGroupBox8.Controls.Add(Me.Label17)
        Me.UiGroupBox8.Location = New System.Drawing.Point(9, 31)
        Me.UiGroupBox8.Name = "UiGroupBox8"
        Me.UiGroupBox8.Size = New System.Drawing.Size(437, 41)
        Me.UiGroupBox8.TabIndex = 8
        Me.UiGroupBox8.Text = "Beni - Sezione 1"
        Me.UiGroupBox8.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblTot1
        '
        Me.lblTot1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTot1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTot1.Location = New System.Drawing.Point(344, 12)
        Me.lblTot1.Name = "lblTot1"
        Me.lblTot1.Size = New System.Drawing.Size(87, 20)
        Me.lblTot1.TabIndex = 7
        Me.lblTot1.Text = "0"
        Me.lblTot1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(185, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(156, 13)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Ammontare complessivo in euro"
        '
        'lblRighe1
        '
        Me.lblRighe1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRighe1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRighe1.Location = New System.Drawing.Point(119, 12)
        Me.lblRighe1.Name = "lblRighe1"
        Me.lblRighe1.Size = New System.Drawing.Size(60, 20)
        Me.lblRighe1.TabIndex = 5
        Me.lblRighe1.Text = "0"
        Me.lblRighe1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(7, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(106, 13)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Totale righe dettaglio"
        '
        'UiGroupBox6
        '
        Me.UiGroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox6.Controls.Add(Me.Label12)
        Me.UiGroupBox6.Controls.Add(Me.lblRagioneSocialeDelegato)
        Me.UiGroupBox6.Controls.Add(Me.Label14)
        Me.UiGroupBox6.Controls.Add(Me.lblPartitaIVADelegato)
        Me.UiGroupBox6.Location = New System.Drawing.Point(6, 285)
        Me.UiGroupBox6.Name = "UiGroupBox6"
        Me.UiGroupBox6.Size = New System.Drawing.Size(925, 83)
        Me.UiGroupBox6.TabIndex = 6
        Me.UiGroupBox6.Text = "SOGGETTO DELEGATO"
        Me.UiGroupBox6.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(261, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Cognome e Nome o Denominazione/Ragione sociale:"
        '
        'lblRagioneSocialeDelegato
        '
        Me.lblRagioneSocialeDelegato.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRagioneSocialeDelegato.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRagioneSocialeDelegato.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRagioneSocialeDelegato.Location = New System.Drawing.Point(9, 51)
        Me.lblRagioneSocialeDelegato.Name = "lblRagioneSocialeDelegato"
        Me.lblRagioneSocialeDelegato.Size = New System.Drawing.Size(910, 20)
        Me.lblRagioneSocialeDelegato.TabIndex = 10
        Me.lblRagioneSocialeDelegato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 18)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Partita iva:"
        '
        'lblPartitaIVADelegato
        '
        Me.lblPartitaIVADelegato.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPartitaIVADelegato.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPartitaIVADelegato.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPartitaIVADelegato.Location = New System.Drawing.Point(86, 14)
        Me.lblPartitaIVADelegato.Name = "lblPartitaIVADelegato"
        Me.lblPartitaIVADelegato.Size = New System.Drawing.Size(833, 20)
        Me.lblPartitaIVADelegato.TabIndex = 8
        Me.lblPartitaIVADelegato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UiGroupBox5
        '
        Me.UiGroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox5.Controls.Add(Me.Label3)
        Me.UiGroupBox5.Controls.Add(Me.cmbTipoCompilazione)
        Me.UiGroupBox5.Controls.Add(Me.chkCessazione)
        Me.UiGroupBox5.Controls.Add(Me.chkBarrareSeNoPrecMod)
        Me.UiGroupBox5.Controls.Add(Me.Label10)
        Me.UiGroupBox5.Controls.Add(Me.lblRagioneSociale)
        Me.UiGroupBox5.Controls.Add(Me.Label9)
        Me.UiGroupBox5.Controls.Add(Me.lblPartitaIVA)
        Me.UiGroupBox5.Location = New System.Drawing.Point(6, 156)
        Me.UiGroupBox5.Name = "UiGroupBox5"
        Me.UiGroupBox5.Size = New System.Drawing.Size(925, 123)
        Me.UiGroupBox5.TabIndex = 5
        Me.UiGroupBox5.Text = "SOGGETTO OBBLIGATO"
        Me.UiGroupBox5.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(511, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(131, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Tipo compilazione modello"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTipoCompilazione
        '
        Me.cmbTipoCompilazione.FormattingEnabled = True
        Me.cmbTipoCompilazione.Location = New System.Drawing.Point(514, 93)
        Me.cmbTipoCompilazione.Name = "cmbTipoCompilazione"
        Me.cmbTipoCompilazione.Size = New System.Drawing.Size(402, 21)
        Me.cmbTipoCompilazione.TabIndex = 21
        '
        'chkCessazione
        '
        Me.chkCessazione.Location = New System.Drawing.Point(247, 76)
        Me.chkCessazione.Name = "chkCessazione"
        Me.chkCessazione.Size = New System.Drawing.Size(232, 41)
        Me.chkCessazione.TabIndex = 9
        Me.chkCessazione.Text = "Barrare la casella in caso di cessazione di attività ovvero di variazione della pa" &
    "rtita IVA"
        Me.chkCessazione.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'chkBarrareSeNoPrecMod
        '
        Me.chkBarrareSeNoPrecMod.Location = New System.Drawing.Point(14, 76)
        Me.chkBarrareSeNoPrecMod.Name = "chkBarrareSeNoPrecMod"
        Me.chkBarrareSeNoPrecMod.Size = New System.Drawing.Size(253, 41)
        Me.chkBarrareSeNoPrecMod.TabIndex = 8
        Me.chkBarrareSeNoPrecMod.Text = "Barrare la casella nel caso non siano stati presentati in precedenza elenchi riep" &
    "ilogativi (Modd. INTRA-1 od INTRA-2)"
        Me.chkBarrareSeNoPrecMod.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(261, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Cognome e Nome o Denominazione/Ragione sociale:"
        '
        'lblRagioneSociale
        '
        Me.lblRagioneSociale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRagioneSociale.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblRagioneSociale.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRagioneSociale.Location = New System.Drawing.Point(9, 53)
        Me.lblRagioneSociale.Name = "lblRagioneSociale"
        Me.lblRagioneSociale.Size = New System.Drawing.Size(910, 20)
        Me.lblRagioneSociale.TabIndex = 6
        Me.lblRagioneSociale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Partita iva:"
        '
        'lblPartitaIVA
        '
        Me.lblPartitaIVA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPartitaIVA.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPartitaIVA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPartitaIVA.Location = New System.Drawing.Point(86, 16)
        Me.lblPartitaIVA.Name = "lblPartitaIVA"
        Me.lblPartitaIVA.Size = New System.Drawing.Size(833, 20)
        Me.lblPartitaIVA.TabIndex = 4
        Me.lblPartitaIVA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UiGroupBox4
        '
        Me.UiGroupBox4.Controls.Add(Me.optPeriodo2)
        Me.UiGroupBox4.Controls.Add(Me.optPeriodo1)
        Me.UiGroupBox4.Location = New System.Drawing.Point(6, 19)
        Me.UiGroupBox4.Name = "UiGroupBox4"
        Me.UiGroupBox4.Size = New System.Drawing.Size(82, 131)
        Me.UiGroupBox4.TabIndex = 4
        Me.UiGroupBox4.Text = "Periodo"
        Me.UiGroupBox4.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'optPeriodo2
        '
        Me.optPeriodo2.Location = New System.Drawing.Point(4, 71)
        Me.optPeriodo2.Name = "optPeriodo2"
        Me.optPeriodo2.Size = New System.Drawing.Size(72, 20)
        Me.optPeriodo2.TabIndex = 3
        Me.optPeriodo2.Text = "Trimestrale"
        Me.optPeriodo2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'optPeriodo1
        '
        Me.optPeriodo1.Checked = True
        Me.optPeriodo1.Location = New System.Drawing.Point(9, 19)
        Me.optPeriodo1.Name = "optPeriodo1"
        Me.optPeriodo1.Size = New System.Drawing.Size(67, 16)
        Me.optPeriodo1.TabIndex = 2
        Me.optPeriodo1.TabStop = True
        Me.optPeriodo1.Text = "Mensile"
        Me.optPeriodo1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'UiGroupBox3
        '
        Me.UiGroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox3.Controls.Add(Me.optTrim3)
        Me.UiGroupBox3.Controls.Add(Me.optTrim2)
        Me.UiGroupBox3.Controls.Add(Me.optTrim1)
        Me.UiGroupBox3.Controls.Add(Me.Label7)
        Me.UiGroupBox3.Controls.Add(Me.lblAnno2)
        Me.UiGroupBox3.Controls.Add(Me.Label5)
        Me.UiGroupBox3.Controls.Add(Me.Label6)
        Me.UiGroupBox3.Controls.Add(Me.udTrimestre)
        Me.UiGroupBox3.Location = New System.Drawing.Point(93, 63)
        Me.UiGroupBox3.Name = "UiGroupBox3"
        Me.UiGroupBox3.Size = New System.Drawing.Size(729, 87)
        Me.UiGroupBox3.TabIndex = 3
        Me.UiGroupBox3.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'optTrim3
        '
        Me.optTrim3.Checked = True
        Me.optTrim3.Location = New System.Drawing.Point(306, 66)
        Me.optTrim3.Name = "optTrim3"
        Me.optTrim3.Size = New System.Drawing.Size(135, 18)
        Me.optTrim3.TabIndex = 14
        Me.optTrim3.TabStop = True
        Me.optTrim3.Text = "Trimestre completo"
        Me.optTrim3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'optTrim2
        '
        Me.optTrim2.Location = New System.Drawing.Point(160, 66)
        Me.optTrim2.Name = "optTrim2"
        Me.optTrim2.Size = New System.Drawing.Size(140, 18)
        Me.optTrim2.TabIndex = 13
        Me.optTrim2.Text = "1° e 2° mese del trimestre"
        Me.optTrim2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'optTrim1
        '
        Me.optTrim1.Location = New System.Drawing.Point(14, 66)
        Me.optTrim1.Name = "optTrim1"
        Me.optTrim1.Size = New System.Drawing.Size(140, 18)
        Me.optTrim1.TabIndex = 12
        Me.optTrim1.Text = "Solo 1° mese del trimestre"
        Me.optTrim1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(347, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Le informazioni delle sezioni 1 e/o 3 sono da riferirsi a (Barrare la casella)"
        '
        'lblAnno2
        '
        Me.lblAnno2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblAnno2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAnno2.Location = New System.Drawing.Point(160, 23)
        Me.lblAnno2.Name = "lblAnno2"
        Me.lblAnno2.Size = New System.Drawing.Size(43, 20)
        Me.lblAnno2.TabIndex = 7
        Me.lblAnno2.Text = "2019"
        Me.lblAnno2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(119, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Anno:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Trimestre:"
        '
        'udTrimestre
        '
        Me.udTrimestre.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.udTrimestre.Enabled = False
        Me.udTrimestre.Items.Add("1")
        Me.udTrimestre.Items.Add("2")
        Me.udTrimestre.Items.Add("3")
        Me.udTrimestre.Items.Add("4")
        Me.udTrimestre.Location = New System.Drawing.Point(61, 25)
        Me.udTrimestre.Name = "udTrimestre"
        Me.udTrimestre.ReadOnly = True
        Me.udTrimestre.Size = New System.Drawing.Size(43, 20)
        Me.udTrimestre.TabIndex = 4
        Me.udTrimestre.Text = "1"
        Me.udTrimestre.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox2.Controls.Add(Me.lblAnno1)
        Me.UiGroupBox2.Controls.Add(Me.Label2)
        Me.UiGroupBox2.Controls.Add(Me.Label1)
        Me.UiGroupBox2.Controls.Add(Me.udMese)
        Me.UiGroupBox2.Location = New System.Drawing.Point(93, 19)
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.Size = New System.Drawing.Size(729, 44)
        Me.UiGroupBox2.TabIndex = 2
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblAnno1
        '
        Me.lblAnno1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblAnno1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAnno1.Location = New System.Drawing.Point(160, 16)
        Me.lblAnno1.Name = "lblAnno1"
        Me.lblAnno1.Size = New System.Drawing.Size(43, 20)
        Me.lblAnno1.TabIndex = 3
        Me.lblAnno1.Text = "2019"
        Me.lblAnno1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(119, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Anno:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Mese:"
        '
        'udMese
        '
        Me.udMese.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.udMese.Items.Add("01")
        Me.udMese.Items.Add("02")
        Me.udMese.Items.Add("03")
        Me.udMese.Items.Add("04")
        Me.udMese.Items.Add("05")
        Me.udMese.Items.Add("06")
        Me.udMese.Items.Add("07")
        Me.udMese.Items.Add("08")
        Me.udMese.Items.Add("09")
        Me.udMese.Items.Add("10")
        Me.udMese.Items.Add("11")
        Me.udMese.Items.Add("12")
        Me.udMese.Location = New System.Drawing.Point(61, 18)
        Me.udMese.Name = "udMese"
        Me.udMese.ReadOnly = True
        Me.udMese.Size = New System.Drawing.Size(43, 20)
        Me.udMese.TabIndex = 0
        Me.udMese.Text = "01"
        Me.udMese.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.UiGroupBox15)
        Me.UiTabPage2.Controls.Add(Me.grpBis)
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(934, 496)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = "Bis"
        '
        'UiGroupBox15
        '
        Me.UiGroupBox15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox15.Controls.Add(Me.lblControlloPIVA1)
        Me.UiGroupBox15.Controls.Add(Me.lblBisAmmontare)
        Me.UiGroupBox15.Controls.Add(Me.Label4)
        Me.UiGroupBox15.Controls.Add(Me.lblBisNR)
        Me.UiGroupBox15.Controls.Add(Me.Label11)
        Me.UiGroupBox15.Location = New System.Drawing.Point(3, 452)
        Me.UiGroupBox15.Name = "UiGroupBox15"
        Me.UiGroupBox15.Size = New System.Drawing.Size(927, 41)
        Me.UiGroupBox15.TabIndex = 17
        Me.UiGroupBox15.Text = "Beni - Sezione 1"
        Me.UiGroupBox15.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblControlloPIVA1
        '
        Me.lblControlloPIVA1.AutoSize = True
        Me.lblControlloPIVA1.Location = New System.Drawing.Point(559, 12)
        Me.lblControlloPIVA1.Name = "lblControlloPIVA1"
        Me.lblControlloPIVA1.Size = New System.Drawing.Size(0, 13)
        Me.lblControlloPIVA1.TabIndex = 8
        '
        'lblBisAmmontare
        '
        Me.lblBisAmmontare.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBisAmmontare.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBisAmmontare.Location = New System.Drawing.Point(446, 12)
        Me.lblBisAmmontare.Name = "lblBisAmmontare"
        Me.lblBisAmmontare.Size = New System.Drawing.Size(107, 20)
        Me.lblBisAmmontare.TabIndex = 7
        Me.lblBisAmmontare.Text = "0"
        Me.lblBisAmmontare.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(286, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(156, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Ammontare complessivo in euro"
        '
        'lblBisNR
        '
        Me.lblBisNR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblBisNR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBisNR.Location = New System.Drawing.Point(167, 12)
        Me.lblBisNR.Name = "lblBisNR"
        Me.lblBisNR.Size = New System.Drawing.Size(107, 20)
        Me.lblBisNR.TabIndex = 5
        Me.lblBisNR.Text = "0"
        Me.lblBisNR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(106, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Totale righe dettaglio"
        '
        'grpBis
        '
        Me.grpBis.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBis.Controls.Add(Me.rptcListaBis)
        Me.grpBis.Location = New System.Drawing.Point(3, 3)
        Me.grpBis.Name = "grpBis"
        Me.grpBis.Size = New System.Drawing.Size(927, 443)
        Me.grpBis.TabIndex = 16
        Me.grpBis.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'rptcListaBis
        '
        Me.rptcListaBis.AllowColumnDrag = False
        Me.rptcListaBis.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.rptcListaBis.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.rptcListaBis.AlternatingColors = True
        Me.rptcListaBis.BuiltInTextsData = "<LocalizableData ID=""LocalizableStrings"" Collection=""true""><EmptyGridInfo>Tasto " &
    "destro del mouse per iniziare</EmptyGridInfo></LocalizableData>"
        Me.rptcListaBis.CenterSingleCard = False
        Me.rptcListaBis.ColumnAutoResize = True
        Me.uiCommandManagerStandard.SetContextMenu(Me.rptcListaBis, Me.UiContextMenuRighi)
        GridEXLayout1.LayoutString = resources.GetString("rptcListaBis_DesignTimeLayout.LayoutString")
        Me.rptcListaBis.DesignTimeLayout = GridEXLayout1
        Me.rptcListaBis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rptcListaBis.DynamicFiltering = True
        Me.rptcListaBis.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Me.rptcListaBis.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.rptcListaBis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rptcListaBis.GroupByBoxVisible = False
        Me.rptcListaBis.Location = New System.Drawing.Point(3, 8)
        Me.rptcListaBis.Name = "rptcListaBis"
        Me.rptcListaBis.RecordNavigator = True
        Me.rptcListaBis.SettingsKey = "rptcListaBis"
        Me.rptcListaBis.Size = New System.Drawing.Size(921, 432)
        Me.rptcListaBis.TabIndex = 16
        Me.ttGriglie.SetToolTip(Me.rptcListaBis, "Doppio click per modificare un rigo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ins  - Nuovo rigo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+Ins  - Modifica rigo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Del -" &
        " Elimina rigo ")
        Me.rptcListaBis.UseCompatibleTextRendering = True
        Me.rptcListaBis.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'UiTabPage3
        '
        Me.UiTabPage3.Controls.Add(Me.UiGroupBox16)
        Me.UiTabPage3.Controls.Add(Me.grpTer)
        Me.UiTabPage3.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage3.Name = "UiTabPage3"
        Me.UiTabPage3.Size = New System.Drawing.Size(934, 496)
        Me.UiTabPage3.TabStop = True
        Me.UiTabPage3.Text = "Ter"
        '
        'UiGroupBox16
        '
        Me.UiGroupBox16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox16.Controls.Add(Me.lblControlloPIVA2)
        Me.UiGroupBox16.Controls.Add(Me.lblTerAmmontare)
        Me.UiGroupBox16.Controls.Add(Me.Label15)
        Me.UiGroupBox16.Controls.Add(Me.lblTerNR)
        Me.UiGroupBox16.Controls.Add(Me.Label18)
        Me.UiGroupBox16.Location = New System.Drawing.Point(3, 452)
        Me.UiGroupBox16.Name = "UiGroupBox16"
        Me.UiGroupBox16.Size = New System.Drawing.Size(927, 41)
        Me.UiGroupBox16.TabIndex = 18
        Me.UiGroupBox16.Text = "Beni - Sezione 2"
        Me.UiGroupBox16.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblControlloPIVA2
        '
        Me.lblControlloPIVA2.AutoSize = True
        Me.lblControlloPIVA2.Location = New System.Drawing.Point(559, 12)
        Me.lblControlloPIVA2.Name = "lblControlloPIVA2"
        Me.lblControlloPIVA2.Size = New System.Drawing.Size(0, 13)
        Me.lblControlloPIVA2.TabIndex = 9
        '
        'lblTerAmmontare
        '
        Me.lblTerAmmontare.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTerAmmontare.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTerAmmontare.Location = New System.Drawing.Point(446, 12)
        Me.lblTerAmmontare.Name = "lblTerAmmontare"
        Me.lblTerAmmontare.Size = New System.Drawing.Size(107, 20)
        Me.lblTerAmmontare.TabIndex = 7
        Me.lblTerAmmontare.Text = "0"
        Me.lblTerAmmontare.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(286, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(156, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Ammontare complessivo in euro"
        '
        'lblTerNR
        '
        Me.lblTerNR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTerNR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTerNR.Location = New System.Drawing.Point(167, 12)
        Me.lblTerNR.Name = "lblTerNR"
        Me.lblTerNR.Size = New System.Drawing.Size(107, 20)
        Me.lblTerNR.TabIndex = 5
        Me.lblTerNR.Text = "0"
        Me.lblTerNR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(7, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(106, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Totale righe dettaglio"
        '
        'grpTer
        '
        Me.grpTer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTer.Controls.Add(Me.rptcListaTer)
        Me.grpTer.Location = New System.Drawing.Point(3, 3)
        Me.grpTer.Name = "grpTer"
        Me.grpTer.Size = New System.Drawing.Size(927, 443)
        Me.grpTer.TabIndex = 17
        Me.grpTer.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'rptcListaTer
        '
        Me.rptcListaTer.AllowColumnDrag = False
        Me.rptcListaTer.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.rptcListaTer.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.rptcListaTer.AlternatingColors = True
        Me.rptcListaTer.BuiltInTextsData = "<LocalizableData ID=""LocalizableStrings"" Collection=""true""><EmptyGridInfo>Tasto " &
    "destro del mouse per iniziare</EmptyGridInfo></LocalizableData>"
        Me.rptcListaTer.CenterSingleCard = False
        Me.rptcListaTer.ColumnAutoResize = True
        Me.uiCommandManagerStandard.SetContextMenu(Me.rptcListaTer, Me.UiContextMenuRighi)
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.rptcListaTer.DesignTimeLayout = GridEXLayout2
        Me.rptcListaTer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rptcListaTer.DynamicFiltering = True
        Me.rptcListaTer.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Me.rptcListaTer.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.rptcListaTer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rptcListaTer.GroupByBoxVisible = False
        Me.rptcListaTer.Location = New System.Drawing.Point(3, 8)
        Me.rptcListaTer.Name = "rptcListaTer"
        Me.rptcListaTer.RecordNavigator = True
        Me.rptcListaTer.SettingsKey = "rptcListaTer"
        Me.rptcListaTer.Size = New System.Drawing.Size(921, 432)
        Me.rptcListaTer.TabIndex = 16
        Me.ttGriglie.SetToolTip(Me.rptcListaTer, "Doppio click per modificare un rigo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ins  - Nuovo rigo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+Ins  - Modifica rigo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Del -" &
        " Elimina rigo ")
        Me.rptcListaTer.UseCompatibleTextRendering = True
        Me.rptcListaTer.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'UiTabPage4
        '
        Me.UiTabPage4.Controls.Add(Me.UiGroupBox17)
        Me.UiTabPage4.Controls.Add(Me.grpQuater)
        Me.UiTabPage4.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage4.Name = "UiTabPage4"
        Me.UiTabPage4.Size = New System.Drawing.Size(934, 496)
        Me.UiTabPage4.TabStop = True
        Me.UiTabPage4.Text = "Quater"
        '
        'UiGroupBox17
        '
        Me.UiGroupBox17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox17.Controls.Add(Me.lblControlloPIVA3)
        Me.UiGroupBox17.Controls.Add(Me.lblQuaterAmmontare)
        Me.UiGroupBox17.Controls.Add(Me.Label22)
        Me.UiGroupBox17.Controls.Add(Me.lblQuaterNR)
        Me.UiGroupBox17.Controls.Add(Me.Label26)
        Me.UiGroupBox17.Location = New System.Drawing.Point(3, 452)
        Me.UiGroupBox17.Name = "UiGroupBox17"
        Me.UiGroupBox17.Size = New System.Drawing.Size(927, 41)
        Me.UiGroupBox17.TabIndex = 19
        Me.UiGroupBox17.Text = "Servizi - Sezione 3"
        Me.UiGroupBox17.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblControlloPIVA3
        '
        Me.lblControlloPIVA3.AutoSize = True
        Me.lblControlloPIVA3.Location = New System.Drawing.Point(577, 12)
        Me.lblControlloPIVA3.Name = "lblControlloPIVA3"
        Me.lblControlloPIVA3.Size = New System.Drawing.Size(0, 13)
        Me.lblControlloPIVA3.TabIndex = 10
        '
        'lblQuaterAmmontare
        '
        Me.lblQuaterAmmontare.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblQuaterAmmontare.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblQuaterAmmontare.Location = New System.Drawing.Point(446, 12)
        Me.lblQuaterAmmontare.Name = "lblQuaterAmmontare"
        Me.lblQuaterAmmontare.Size = New System.Drawing.Size(107, 20)
        Me.lblQuaterAmmontare.TabIndex = 7
        Me.lblQuaterAmmontare.Text = "0"
        Me.lblQuaterAmmontare.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(286, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(156, 13)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "Ammontare complessivo in euro"
        '
        'lblQuaterNR
        '
        Me.lblQuaterNR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblQuaterNR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblQuaterNR.Location = New System.Drawing.Point(167, 12)
        Me.lblQuaterNR.Name = "lblQuaterNR"
        Me.lblQuaterNR.Size = New System.Drawing.Size(107, 20)
        Me.lblQuaterNR.TabIndex = 5
        Me.lblQuaterNR.Text = "0"
        Me.lblQuaterNR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(7, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(106, 13)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "Totale righe dettaglio"
        '
        'grpQuater
        '
        Me.grpQuater.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpQuater.Controls.Add(Me.rptcListaQuater)
        Me.grpQuater.Location = New System.Drawing.Point(3, 3)
        Me.grpQuater.Name = "grpQuater"
        Me.grpQuater.Size = New System.Drawing.Size(927, 443)
        Me.grpQuater.TabIndex = 17
        Me.grpQuater.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'rptcListaQuater
        '
        Me.rptcListaQuater.AllowColumnDrag = False
        Me.rptcListaQuater.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.rptcListaQuater.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.rptcListaQuater.AlternatingColors = True
        Me.rptcListaQuater.BuiltInTextsData = "<LocalizableData ID=""LocalizableStrings"" Collection=""true""><EmptyGridInfo>Tasto " &
    "destro del mouse per iniziare</EmptyGridInfo></LocalizableData>"
        Me.rptcListaQuater.CenterSingleCard = False
        Me.rptcListaQuater.ColumnAutoResize = True
        Me.uiCommandManagerStandard.SetContextMenu(Me.rptcListaQuater, Me.UiContextMenuRighi)
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.rptcListaQuater.DesignTimeLayout = GridEXLayout3
        Me.rptcListaQuater.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rptcListaQuater.DynamicFiltering = True
        Me.rptcListaQuater.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Me.rptcListaQuater.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.rptcListaQuater.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rptcListaQuater.GroupByBoxVisible = False
        Me.rptcListaQuater.Location = New System.Drawing.Point(3, 8)
        Me.rptcListaQuater.Name = "rptcListaQuater"
        Me.rptcListaQuater.RecordNavigator = True
        Me.rptcListaQuater.SettingsKey = "rptcListaQuater"
        Me.rptcListaQuater.Size = New System.Drawing.Size(921, 432)
        Me.rptcListaQuater.TabIndex = 16
        Me.ttGriglie.SetToolTip(Me.rptcListaQuater, "Doppio click per modificare un rigo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ins  - Nuovo rigo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+Ins  - Modifica rigo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Del -" &
        " Elimina rigo ")
        Me.rptcListaQuater.UseCompatibleTextRendering = True
        Me.rptcListaQuater.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'UiTabPage5
        '
        Me.UiTabPage5.Controls.Add(Me.UiGroupBox18)
        Me.UiTabPage5.Controls.Add(Me.grpQuinquies)
        Me.UiTabPage5.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage5.Name = "UiTabPage5"
        Me.UiTabPage5.Size = New System.Drawing.Size(934, 496)
        Me.UiTabPage5.TabStop = True
        Me.UiTabPage5.Text = "Quinquies"
        '
        'UiGroupBox18
        '
        Me.UiGroupBox18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UiGroupBox18.Controls.Add(Me.lblControlloPIVA4)
        Me.UiGroupBox18.Controls.Add(Me.lblQuinquiesAmmontare)
        Me.UiGroupBox18.Controls.Add(Me.Label30)
        Me.UiGroupBox18.Controls.Add(Me.lblQuinquiesNR)
        Me.UiGroupBox18.Controls.Add(Me.Label33)
        Me.UiGroupBox18.Location = New System.Drawing.Point(3, 452)
        Me.UiGroupBox18.Name = "UiGroupBox18"
        Me.UiGroupBox18.Size = New System.Drawing.Size(927, 41)
        Me.UiGroupBox18.TabIndex = 19
        Me.UiGroupBox18.Text = "Servizi - Sezione 4"
        Me.UiGroupBox18.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'lblControlloPIVA4
        '
        Me.lblControlloPIVA4.AutoSize = True
        Me.lblControlloPIVA4.Location = New System.Drawing.Point(577, 12)
        Me.lblControlloPIVA4.Name = "lblControlloPIVA4"
        Me.lblControlloPIVA4.Size = New System.Drawing.Size(0, 13)
        Me.lblControlloPIVA4.TabIndex = 10
        '
        'lblQuinquiesAmmontare
        '
        Me.lblQuinquiesAmmontare.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblQuinquiesAmmontare.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblQuinquiesAmmontare.Location = New System.Drawing.Point(446, 12)
        Me.lblQuinquiesAmmontare.Name = "lblQuinquiesAmmontare"
        Me.lblQuinquiesAmmontare.Size = New System.Drawing.Size(107, 20)
        Me.lblQuinquiesAmmontare.TabIndex = 7
        Me.lblQuinquiesAmmontare.Text = "0"
        Me.lblQuinquiesAmmontare.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(286, 16)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(156, 13)
        Me.Label30.TabIndex = 6
        Me.Label30.Text = "Ammontare complessivo in euro"
        '
        'lblQuinquiesNR
        '
        Me.lblQuinquiesNR.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblQuinquiesNR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblQuinquiesNR.Location = New System.Drawing.Point(167, 12)
        Me.lblQuinquiesNR.Name = "lblQuinquiesNR"
        Me.lblQuinquiesNR.Size = New System.Drawing.Size(107, 20)
        Me.lblQuinquiesNR.TabIndex = 5
        Me.lblQuinquiesNR.Text = "0"
        Me.lblQuinquiesNR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(7, 16)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(106, 13)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "Totale righe dettaglio"
        '
        'grpQuinquies
        '
        Me.grpQuinquies.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpQuinquies.Controls.Add(Me.rptcListaQuinquies)
        Me.grpQuinquies.Location = New System.Drawing.Point(3, 3)
        Me.grpQuinquies.Name = "grpQuinquies"
        Me.grpQuinquies.Size = New System.Drawing.Size(927, 443)
        Me.grpQuinquies.TabIndex = 17
        Me.grpQuinquies.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        '
        'rptcListaQuinquies
        '
        Me.rptcListaQuinquies.AllowColumnDrag = False
        Me.rptcListaQuinquies.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.rptcListaQuinquies.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.rptcListaQuinquies.AlternatingColors = True
        Me.rptcListaQuinquies.BuiltInTextsData = "<LocalizableData ID=""LocalizableStrings"" Collection=""true""><EmptyGridInfo>Tasto " &
    "destro del mouse per iniziare</EmptyGridInfo></LocalizableData>"
        Me.rptcListaQuinquies.CenterSingleCard = False
        Me.rptcListaQuinquies.ColumnAutoResize = True
        Me.uiCommandManagerStandard.SetContextMenu(Me.rptcListaQuinquies, Me.UiContextMenuRighi)
        GridEXLayout4.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition /></RootTable></GridEXLayoutData>"
        Me.rptcListaQuinquies.DesignTimeLayout = GridEXLayout4
        Me.rptcListaQuinquies.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rptcListaQuinquies.DynamicFiltering = True
        Me.rptcListaQuinquies.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        Me.rptcListaQuinquies.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        Me.rptcListaQuinquies.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rptcListaQuinquies.GroupByBoxVisible = False
        Me.rptcListaQuinquies.Location = New System.Drawing.Point(3, 8)
        Me.rptcListaQuinquies.Name = "rptcListaQuinquies"
        Me.rptcListaQuinquies.RecordNavigator = True
        Me.rptcListaQuinquies.SettingsKey = "rptcListaQuinquies"
        Me.rptcListaQuinquies.Size = New System.Drawing.Size(921, 432)
        Me.rptcListaQuinquies.TabIndex = 16
        Me.ttGriglie.SetToolTip(Me.rptcListaQuinquies, "Doppio click per modificare un rigo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ins  - Nuovo rigo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ctrl+Ins  - Modifica rigo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Del" &
        " - Elimina rigo ")
        Me.rptcListaQuinquies.UseCompatibleTextRendering = True
        Me.rptcListaQuinquies.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'smallImageListStandard
        '
        Me.smallImageListStandard.ImageStream = CType(resources.GetObject("smallImageListStandard.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.smallImageListStandard.TransparentColor = System.Drawing.Color.Transparent
        Me.smallImageListStandard.Images.SetKeyName(0, "save.ico")
        Me.smallImageListStandard.Images.SetKeyName(1, "undo.ico")
        Me.smallImageListStandard.Images.SetKeyName(2, "delete.ico")
        Me.smallImageListStandard.Images.SetKeyName(3, "print.ico")
        Me.smallImageListStandard.Images.SetKeyName(4, "exit.ico")
        Me.smallImageListStandard.Images.SetKeyName(5, "filter.ico")
        Me.smallImageListStandard.Images.SetKeyName(6, "grid row insert.ico")
        Me.smallImageListStandard.Images.SetKeyName(7, "edit.ico")
        Me.smallImageListStandard.Images.SetKeyName(8, "eu1.jpg")
        Me.smallImageListStandard.Images.SetKeyName(9, "cambia_Modello.jpg")
        Me.smallImageListStandard.Images.SetKeyName(10, "grid row delete-2.ico")
        Me.smallImageListStandard.Images.SetKeyName(11, "db previous.ico")
        Me.smallImageListStandard.Images.SetKeyName(12, "invio.jpg")
        Me.smallImageListStandard.Images.SetKeyName(13, "zoom-2.ico")
        Me.smallImageListStandard.Images.SetKeyName(14, "clear.ico")
        '
        'uiCommandManagerStandard
        '
        Me.uiCommandManagerStandard.BottomRebar = Me.BottomRebar1
        Me.uiCommandManagerStandard.BuiltInTextsData = "<LocalizableData ID=""LocalizableStrings"" Collection=""true""><AddRemoveButtons>Agg" &
    "iungi Rimuovi bottoni</AddRemoveButtons></LocalizableData>"
        Me.uiCommandManagerStandard.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UiCommandBarMenu, Me.UiCommandBarBottoni})
        Me.uiCommandManagerStandard.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.File, Me.Lista, Me.Tabelle, Me.cmdSalva, Me.cmdAnnulla, Me.cmdElimina, Me.cmdStampa, Me.cmdInserisci, Me.cmdModifica, Me.STATO, Me.NATURA_TRANS, Me.COND_CONS, Me.MODO_TRASP, Me.CODICE_SERVIZIO, Me.cmdCambiaModello, Me.SEZIONI_DOGANALI, Me.cmdEliminaModello, Me.PROVINCE, Me.UiCommand1, Me.UiCommand4, Me.MenuAbout, Me.cmdInviaFile, Me.ANA_CLI_FOR, Me.UiCommand6, Me.UiCommand8, Me.UiCommand10, Me.UiCommand13, Me.cmdInserisciFT, Me.cmdInserisciCliFor, Me.cmdEliminaQuadro, Me.cmdNOMENCLATURA_COMBINATA})
        Me.uiCommandManagerStandard.ContainerControl = Me
        Me.uiCommandManagerStandard.ContextMenus.AddRange(New Janus.Windows.UI.CommandBars.UIContextMenu() {Me.UiContextMenuRighi})
        Me.uiCommandManagerStandard.EditContextMenu.Key = ""
        Me.uiCommandManagerStandard.Id = New System.Guid("a954a9b9-f7a5-4b1d-b682-7a2f90c2b978")
        Me.uiCommandManagerStandard.ImageList = Me.smallImageListStandard
        Me.uiCommandManagerStandard.LeftRebar = Me.LeftRebar1
        Me.uiCommandManagerStandard.RightRebar = Me.RightRebar1
        Me.uiCommandManagerStandard.TopRebar = Me.TopRebar1
        Me.uiCommandManagerStandard.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'UiContextMenuRighi
        '
        Me.UiContextMenuRighi.CommandManager = Me.uiCommandManagerStandard
        Me.UiContextMenuRighi.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdInserisci3, Me.cmdModifica3, Me.cmdElimina3, Me.Separator9, Me.cmdInserisciFT1, Me.cmdInserisciFor1})
        Me.UiContextMenuRighi.Key = "ContextMenuRighi"
        Me.UiContextMenuRighi.View = Janus.Windows.UI.CommandBars.View.Document
        Me.UiContextMenuRighi.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdInserisci3
        '
        Me.cmdInserisci3.Key = "cmdInserisci"
        Me.cmdInserisci3.Name = "cmdInserisci3"
        '
        'cmdModifica3
        '
        Me.cmdModifica3.Key = "cmdModifica"
        Me.cmdModifica3.Name = "cmdModifica3"
        '
        'cmdElimina3
        '
        Me.cmdElimina3.Key = "cmdElimina"
        Me.cmdElimina3.Name = "cmdElimina3"
        '
        'Separator9
        '
        Me.Separator9.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator9.Key = "Separator"
        Me.Separator9.Name = "Separator9"
        '
        'cmdInserisciFT1
        '
        Me.cmdInserisciFT1.Key = "cmdInserisciFT"
        Me.cmdInserisciFT1.Name = "cmdInserisciFT1"
        '
        'cmdInserisciFor1
        '
        Me.cmdInserisciFor1.Key = "cmdInserisciCliFor"
        Me.cmdInserisciFor1.Name = "cmdInserisciFor1"
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.uiCommandManagerStandard
        Me.BottomRebar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomRebar1.Location = New System.Drawing.Point(0, 0)
        Me.BottomRebar1.Name = "BottomRebar1"
        Me.BottomRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'UiCommandBarMenu
        '
        Me.UiCommandBarMenu.CommandBarType = Janus.Windows.UI.CommandBars.CommandBarType.Menu
        Me.UiCommandBarMenu.CommandManager = Me.uiCommandManagerStandard
        Me.UiCommandBarMenu.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.File1, Me.Lista1, Me.Tabelle1, Me.MenuAbout1})
        Me.UiCommandBarMenu.FullRow = True
        Me.UiCommandBarMenu.Key = "Menu"
        Me.UiCommandBarMenu.Location = New System.Drawing.Point(0, 0)
        Me.UiCommandBarMenu.LockCommandBar = Janus.Windows.UI.InheritableBoolean.True
        Me.UiCommandBarMenu.Name = "UiCommandBarMenu"
        Me.UiCommandBarMenu.RowIndex = 0
        Me.UiCommandBarMenu.ShowAddRemoveButton = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandBarMenu.ShowCustomizeButton = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandBarMenu.ShowToolTips = Janus.Windows.UI.InheritableBoolean.True
        Me.UiCommandBarMenu.Size = New System.Drawing.Size(942, 22)
        Me.UiCommandBarMenu.Text = "Menù"
        '
        'File1
        '
        Me.File1.Key = "File"
        Me.File1.Name = "File1"
        '
        'Lista1
        '
        Me.Lista1.Key = "Lista"
        Me.Lista1.Name = "Lista1"
        Me.Lista1.Text = "&Quadro"
        '
        'Tabelle1
        '
        Me.Tabelle1.Key = "Tabelle"
        Me.Tabelle1.Name = "Tabelle1"
        '
        'MenuAbout1
        '
        Me.MenuAbout1.Key = "MenuAbout"
        Me.MenuAbout1.Name = "MenuAbout1"
        '
        'UiCommandBarBottoni
        '
        Me.UiCommandBarBottoni.AllowClose = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandBarBottoni.Animation = Janus.Windows.UI.DropDownAnimation.System
        Me.UiCommandBarBottoni.CommandManager = Me.uiCommandManagerStandard
        Me.UiCommandBarBottoni.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdCambiaModello2, Me.Separator5, Me.cmdSalva2, Me.cmdInviaFile1, Me.cmdEliminaDichiarazioni1, Me.cmdStampa2, Me.Separator1, Me.cmdInserisci1, Me.cmdModifica1, Me.cmdElimina2, Me.Separator2, Me.UiCommand11, Me.Separator7, Me.UiCommand14})
        Me.UiCommandBarBottoni.CommandsStyle = Janus.Windows.UI.CommandBars.CommandStyle.Image
        Me.UiCommandBarBottoni.Key = "Bottoni"
        Me.UiCommandBarBottoni.Location = New System.Drawing.Point(0, 22)
        Me.UiCommandBarBottoni.Name = "UiCommandBarBottoni"
        Me.UiCommandBarBottoni.RowIndex = 1
        Me.UiCommandBarBottoni.Size = New System.Drawing.Size(277, 28)
        Me.UiCommandBarBottoni.Text = "Bottoni"
        Me.UiCommandBarBottoni.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'cmdCambiaModello2
        '
        Me.cmdCambiaModello2.Key = "cmdCambiaModello"
        Me.cmdCambiaModello2.Name = "cmdCambiaModello2"
        Me.cmdCambiaModello2.ToolTipText = "Cambia modello"
        '
        'Separator5
        '
        Me.Separator5.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator5.Key = "Separator"
        Me.Separator5.Name = "Separator5"
        '
        'cmdSalva2
        '
        Me.cmdSalva2.Key = "cmdSalva"
        Me.cmdSalva2.Name = "cmdSalva2"
        Me.cmdSalva2.ToolTipText = "Salva Modello"
        '
        'cmdInviaFile1
        '
        Me.cmdInviaFile1.Key = "cmdInviaFile"
        Me.cmdInviaFile1.Name = "cmdInviaFile1"
        Me.cmdInviaFile1.ToolTipText = "Crea telematico"
        '
        'cmdEliminaDichiarazioni1
        '
        Me.cmdEliminaDichiarazioni1.Key = "cmdEliminaModello"
        Me.cmdEliminaDichiarazioni1.Name = "cmdEliminaDichiarazioni1"
        Me.cmdEliminaDichiarazioni1.ToolTipText = "Elimina modello"
        '
        'cmdStampa2
        '
        Me.cmdStampa2.Key = "cmdStampa"
        Me.cmdStampa2.Name = "cmdStampa2"
        Me.cmdStampa2.ToolTipText = "Stampa Modello"
        '
        'Separator1
        '
        Me.Separator1.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator1.Key = "Separator"
        Me.Separator1.Name = "Separator1"
        '
        'cmdInserisci1
        '
        Me.cmdInserisci1.Key = "cmdInserisci"
        Me.cmdInserisci1.Name = "cmdInserisci1"
        Me.cmdInserisci1.Shortcut = System.Windows.Forms.Shortcut.Ins
        Me.cmdInserisci1.ToolTipText = "Inserisci rigo (Ins)"
        '
        'cmdModifica1
        '
        Me.cmdModifica1.Key = "cmdModifica"
        Me.cmdModifica1.Name = "cmdModifica1"
        Me.cmdModifica1.Shortcut = System.Windows.Forms.Shortcut.CtrlIns
        Me.cmdModifica1.ToolTipText = "Modifica Rigo (Ctrl+Ins)"
        '
        'cmdElimina2
        '
        Me.cmdElimina2.Key = "cmdElimina"
        Me.cmdElimina2.Name = "cmdElimina2"
        Me.cmdElimina2.ToolTipText = "Elimina rigo (Canc)"
        '
        'Separator2
        '
        Me.Separator2.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator2.Key = "Separator"
        Me.Separator2.Name = "Separator2"
        '
        'UiCommand11
        '
        Me.UiCommand11.Key = "Controllo Codici IVA"
        Me.UiCommand11.Name = "UiCommand11"
        '
        'Separator7
        '
        Me.Separator7.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator7.Key = "Separator"
        Me.Separator7.Name = "Separator7"
        '
        'UiCommand14
        '
        Me.UiCommand14.Key = "Verifica periodicità"
        Me.UiCommand14.Name = "UiCommand14"
        '
        'File
        '
        Me.File.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdCambiaModello1, Me.Separator4, Me.cmdSalva1, Me.cmdInviaFile2, Me.cmdEliminaDichiarazioni2, Me.cmdStampa1, Me.Separator8, Me.UiCommand15})
        Me.File.Key = "File"
        Me.File.Name = "File"
        Me.File.Text = "&File"
        '
        'cmdCambiaModello1
        '
        Me.cmdCambiaModello1.Key = "cmdCambiaModello"
        Me.cmdCambiaModello1.Name = "cmdCambiaModello1"
        '
        'Separator4
        '
        Me.Separator4.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator4.Key = "Separator"
        Me.Separator4.Name = "Separator4"
        '
        'cmdSalva1
        '
        Me.cmdSalva1.Key = "cmdSalva"
        Me.cmdSalva1.Name = "cmdSalva1"
        '
        'cmdInviaFile2
        '
        Me.cmdInviaFile2.Key = "cmdInviaFile"
        Me.cmdInviaFile2.Name = "cmdInviaFile2"
        '
        'cmdEliminaDichiarazioni2
        '
        Me.cmdEliminaDichiarazioni2.Key = "cmdEliminaModello"
        Me.cmdEliminaDichiarazioni2.Name = "cmdEliminaDichiarazioni2"
        '
        'cmdStampa1
        '
        Me.cmdStampa1.Key = "cmdStampa"
        Me.cmdStampa1.Name = "cmdStampa1"
        '
        'Separator8
        '
        Me.Separator8.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator8.Key = "Separator"
        Me.Separator8.Name = "Separator8"
        '
        'UiCommand15
        '
        Me.UiCommand15.Key = "Verifica periodicità"
        Me.UiCommand15.Name = "UiCommand15"
        '
        'Lista
        '
        Me.Lista.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.cmdInserisci2, Me.cmdModifica2, Me.cmdElimina1, Me.Separator3, Me.cmdEliminaQuadro1, Me.Separator6, Me.UiCommand12, Me.UiCommand9})
        Me.Lista.Key = "Lista"
        Me.Lista.Name = "Lista"
        Me.Lista.Text = "&Lista"
        '
        'cmdInserisci2
        '
        Me.cmdInserisci2.Key = "cmdInserisci"
        Me.cmdInserisci2.Name = "cmdInserisci2"
        '
        'cmdModifica2
        '
        Me.cmdModifica2.Key = "cmdModifica"
        Me.cmdModifica2.Name = "cmdModifica2"
        '
        'cmdElimina1
        '
        Me.cmdElimina1.Key = "cmdElimina"
        Me.cmdElimina1.Name = "cmdElimina1"
        '
        'Separator3
        '
        Me.Separator3.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator3.Key = "Separator"
        Me.Separator3.Name = "Separator3"
        '
        'cmdEliminaQuadro1
        '
        Me.cmdEliminaQuadro1.Key = "cmdEliminaQuadro"
        Me.cmdEliminaQuadro1.Name = "cmdEliminaQuadro1"
        '
        'Separator6
        '
        Me.Separator6.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator6.Key = "Separator"
        Me.Separator6.Name = "Separator6"
        '
        'UiCommand12
        '
        Me.UiCommand12.Key = "Controllo Codici IVA"
        Me.UiCommand12.Name = "UiCommand12"
        '
        'UiCommand9
        '
        Me.UiCommand9.Key = "Importa Elenchi da File CSV"
        Me.UiCommand9.Name = "UiCommand9"
        '
        'Tabelle
        '
        Me.Tabelle.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.STATO1, Me.NATURA_TRANS1, Me.COND_CONS1, Me.MODO_TRASP1, Me.CODICE_SERVIZIO1, Me.UiCommand2, Me.PROVINCE1, Me.ANA_CLI_FOR1, Me.UiCommand7, Me.cmdNOMENCLATURA_COMBINATA1})
        Me.Tabelle.Key = "Tabelle"
        Me.Tabelle.Name = "Tabelle"
        Me.Tabelle.Text = "&Tabelle"
        '
        'STATO1
        '
        Me.STATO1.Key = "STATO"
        Me.STATO1.Name = "STATO1"
        '
        'NATURA_TRANS1
        '
        Me.NATURA_TRANS1.Key = "NATURA_TRANS"
        Me.NATURA_TRANS1.Name = "NATURA_TRANS1"
        '
        'COND_CONS1
        '
        Me.COND_CONS1.Key = "COND_CONS"
        Me.COND_CONS1.Name = "COND_CONS1"
        '
        'MODO_TRASP1
        '
        Me.MODO_TRASP1.Key = "MODO_TRASP"
        Me.MODO_TRASP1.Name = "MODO_TRASP1"
        '
        'CODICE_SERVIZIO1
        '
        Me.CODICE_SERVIZIO1.Key = "CODICE_SERVIZIO"
        Me.CODICE_SERVIZIO1.Name = "CODICE_SERVIZIO1"
        '
        'UiCommand2
        '
        Me.UiCommand2.Key = "SEZIONI_DOGANALI"
        Me.UiCommand2.Name = "UiCommand2"
        '
        'PROVINCE1
        '
        Me.PROVINCE1.Key = "PROVINCE"
        Me.PROVINCE1.Name = "PROVINCE1"
        '
        'ANA_CLI_FOR1
        '
        Me.ANA_CLI_FOR1.Key = "ANA_CLI_FOR"
        Me.ANA_CLI_FOR1.Name = "ANA_CLI_FOR1"
        '
        'UiCommand7
        '
        Me.UiCommand7.Key = "Paesi internazionali"
        Me.UiCommand7.Name = "UiCommand7"
        '
        'cmdNOMENCLATURA_COMBINATA1
        '
        Me.cmdNOMENCLATURA_COMBINATA1.Key = "cmdNOMENCLATURA_COMBINATA"
        Me.cmdNOMENCLATURA_COMBINATA1.Name = "cmdNOMENCLATURA_COMBINATA1"
        '
        'cmdSalva
        '
        Me.cmdSalva.ImageIndex = 0
        Me.cmdSalva.Key = "cmdSalva"
        Me.cmdSalva.Name = "cmdSalva"
        Me.cmdSalva.Text = "&Salva"
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.ImageIndex = 1
        Me.cmdAnnulla.Key = "cmdAnnulla"
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.Text = "&Annulla"
        '
        'cmdElimina
        '
        Me.cmdElimina.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.cmdElimina.ImageIndex = 10
        Me.cmdElimina.Key = "cmdElimina"
        Me.cmdElimina.Name = "cmdElimina"
        Me.cmdElimina.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.cmdElimina.Text = "&Elimina Rigo"
        '
        'cmdStampa
        '
        Me.cmdStampa.ImageIndex = 3
        Me.cmdStampa.Key = "cmdStampa"
        Me.cmdStampa.Name = "cmdStampa"
        Me.cmdStampa.Text = "&Stampa"
        '
        'cmdInserisci
        '
        Me.cmdInserisci.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.cmdInserisci.ImageIndex = 6
        Me.cmdInserisci.Key = "cmdInserisci"
        Me.cmdInserisci.Name = "cmdInserisci"
        Me.cmdInserisci.Shortcut = System.Windows.Forms.Shortcut.Ins
        Me.cmdInserisci.Text = "&Nuovo Rigo"
        '
        'cmdModifica
        '
        Me.cmdModifica.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.cmdModifica.ImageIndex = 7
        Me.cmdModifica.Key = "cmdModifica"
        Me.cmdModifica.Name = "cmdModifica"
        Me.cmdModifica.Shortcut = System.Windows.Forms.Shortcut.CtrlIns
        Me.cmdModifica.Text = "&Modifica Rigo"
        '
        'STATO
        '
        Me.STATO.Key = "STATO"
        Me.STATO.Name = "STATO"
        Me.STATO.Text = "&Stato"
        '
        'NATURA_TRANS
        '
        Me.NATURA_TRANS.Key = "NATURA_TRANS"
        Me.NATURA_TRANS.Name = "NATURA_TRANS"
        Me.NATURA_TRANS.Text = "Natura delle transazioni"
        '
        'COND_CONS
        '
        Me.COND_CONS.Key = "COND_CONS"
        Me.COND_CONS.Name = "COND_CONS"
        Me.COND_CONS.Text = "Condizioni di consegna"
        '
        'MODO_TRASP
        '
        Me.MODO_TRASP.Key = "MODO_TRASP"
        Me.MODO_TRASP.Name = "MODO_TRASP"
        Me.MODO_TRASP.Text = "Modo di trasporto"
        '
        'CODICE_SERVIZIO
        '
        Me.CODICE_SERVIZIO.Key = "CODICE_SERVIZIO"
        Me.CODICE_SERVIZIO.Name = "CODICE_SERVIZIO"
        Me.CODICE_SERVIZIO.Text = "Codice Servizio"
        '
        'cmdCambiaModello
        '
        Me.cmdCambiaModello.ImageIndex = 11
        Me.cmdCambiaModello.Key = "cmdCambiaModello"
        Me.cmdCambiaModello.Name = "cmdCambiaModello"
        Me.cmdCambiaModello.Text = "Torna alla scelta modelli."
        '
        'SEZIONI_DOGANALI
        '
        Me.SEZIONI_DOGANALI.Key = "SEZIONI_DOGANALI"
        Me.SEZIONI_DOGANALI.Name = "SEZIONI_DOGANALI"
        Me.SEZIONI_DOGANALI.Text = "Sezione Doganale"
        '
        'cmdEliminaModello
        '
        Me.cmdEliminaModello.ImageIndex = 2
        Me.cmdEliminaModello.Key = "cmdEliminaModello"
        Me.cmdEliminaModello.Name = "cmdEliminaModello"
        Me.cmdEliminaModello.Text = "&Elimina modello"
        '
        'PROVINCE
        '
        Me.PROVINCE.Key = "PROVINCE"
        Me.PROVINCE.Name = "PROVINCE"
        Me.PROVINCE.Text = "Province italiane"
        '
        'UiCommand1
        '
        Me.UiCommand1.Key = "Informazioni Su..."
        Me.UiCommand1.Name = "UiCommand1"
        Me.UiCommand1.Text = "Informazioni Su..."
        '
        'UiCommand4
        '
        Me.UiCommand4.Key = "Controlla Aggiornamenti"
        Me.UiCommand4.Name = "UiCommand4"
        Me.UiCommand4.Text = "Controlla Aggiornamenti"
        '
        'MenuAbout
        '
        Me.MenuAbout.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.UiCommand3, Me.UiCommand5})
        Me.MenuAbout.Key = "MenuAbout"
        Me.MenuAbout.Name = "MenuAbout"
        Me.MenuAbout.Text = "&?"
        '
        'UiCommand3
        '
        Me.UiCommand3.Key = "Informazioni Su..."
        Me.UiCommand3.Name = "UiCommand3"
        '
        'UiCommand5
        '
        Me.UiCommand5.Key = "Controlla Aggiornamenti"
        Me.UiCommand5.Name = "UiCommand5"
        '
        'cmdInviaFile
        '
        Me.cmdInviaFile.ImageIndex = 12
        Me.cmdInviaFile.Key = "cmdInviaFile"
        Me.cmdInviaFile.Name = "cmdInviaFile"
        Me.cmdInviaFile.Text = "Invia file"
        '
        'ANA_CLI_FOR
        '
        Me.ANA_CLI_FOR.Key = "ANA_CLI_FOR"
        Me.ANA_CLI_FOR.Name = "ANA_CLI_FOR"
        Me.ANA_CLI_FOR.Text = "Anagrafiche"
        '
        'UiCommand6
        '
        Me.UiCommand6.Key = "Paesi internazionali"
        Me.UiCommand6.Name = "UiCommand6"
        Me.UiCommand6.Text = "Paesi internazionali"
        '
        'UiCommand8
        '
        Me.UiCommand8.Key = "Importa Elenchi da File CSV"
        Me.UiCommand8.Name = "UiCommand8"
        Me.UiCommand8.Text = "Importa Elenchi da File CSV"
        '
        'UiCommand10
        '
        Me.UiCommand10.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommand10.ImageIndex = 8
        Me.UiCommand10.Key = "Controllo Codici IVA"
        Me.UiCommand10.Name = "UiCommand10"
        Me.UiCommand10.Text = "Controllo Codici IVA"
        '
        'UiCommand13
        '
        Me.UiCommand13.ImageIndex = 13
        Me.UiCommand13.Key = "Verifica periodicità"
        Me.UiCommand13.Name = "UiCommand13"
        Me.UiCommand13.Text = "Verifica periodicità"
        '
        'cmdInserisciFT
        '
        Me.cmdInserisciFT.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.cmdInserisciFT.ImageIndex = 6
        Me.cmdInserisciFT.Key = "cmdInserisciFT"
        Me.cmdInserisciFT.Name = "cmdInserisciFT"
        Me.cmdInserisciFT.Shortcut = System.Windows.Forms.Shortcut.CtrlF
        Me.cmdInserisciFT.Text = "Nuovo Rigo &Fattura"
        '
        'cmdInserisciCliFor
        '
        Me.cmdInserisciCliFor.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.cmdInserisciCliFor.ImageIndex = 6
        Me.cmdInserisciCliFor.Key = "cmdInserisciCliFor"
        Me.cmdInserisciCliFor.Name = "cmdInserisciCliFor"
        Me.cmdInserisciCliFor.Shortcut = System.Windows.Forms.Shortcut.CtrlA
        Me.cmdInserisciCliFor.Text = "Nuovo Rigo &Cli/For"
        '
        'cmdEliminaQuadro
        '
        Me.cmdEliminaQuadro.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.cmdEliminaQuadro.ImageKey = "clear.ico"
        Me.cmdEliminaQuadro.Key = "cmdEliminaQuadro"
        Me.cmdEliminaQuadro.Name = "cmdEliminaQuadro"
        Me.cmdEliminaQuadro.Text = "Cancella Quadro"
        '
        'cmdNOMENCLATURA_COMBINATA
        '
        Me.cmdNOMENCLATURA_COMBINATA.Key = "cmdNOMENCLATURA_COMBINATA"
        Me.cmdNOMENCLATURA_COMBINATA.Name = "cmdNOMENCLATURA_COMBINATA"
        Me.cmdNOMENCLATURA_COMBINATA.Text = "Nomenclature combinate"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.uiCommandManagerStandard
        Me.LeftRebar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LeftRebar1.Location = New System.Drawing.Point(0, 0)
        Me.LeftRebar1.Name = "LeftRebar1"
        Me.LeftRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.uiCommandManagerStandard
        Me.RightRebar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightRebar1.Location = New System.Drawing.Point(0, 0)
        Me.RightRebar1.Name = "RightRebar1"
        Me.RightRebar1.Size = New System.Drawing.Size(0, 0)
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandBars.AddRange(New Janus.Windows.UI.CommandBars.UICommandBar() {Me.UiCommandBarMenu, Me.UiCommandBarBottoni})
        Me.TopRebar1.CommandManager = Me.uiCommandManagerStandard
        Me.TopRebar1.Controls.Add(Me.UiCommandBarMenu)
        Me.TopRebar1.Controls.Add(Me.UiCommandBarBottoni)
        Me.TopRebar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TopRebar1.Location = New System.Drawing.Point(0, 0)
        Me.TopRebar1.Name = "TopRebar1"
        Me.TopRebar1.Size = New System.Drawing.Size(942, 50)
        Me.TopRebar1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'printDocument
        '
        Me.printDocument.PrintCellBackground = False
        '
        'ttGriglie
        '
        Me.ttGriglie.ShowAlways = True
        Me.ttGriglie.ToolTipTitle = "Gestione sezioni"
        '
        'stbModello
        '
        Me.stbModello.ImageList = Me.smallImageListStandard
        Me.stbModello.LeftPanelCommands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.stbPanelLeft, Me.stbPanelLeftAna, Me.stbPanelLeftTempo})
        Me.stbModello.Location = New System.Drawing.Point(0, 598)
        Me.stbModello.Name = "stbModello"
        Me.stbModello.RightPanelCommands.AddRange(New Janus.Windows.Ribbon.CommandBase() {Me.stbPanelRight})
        Me.stbModello.ShowToolTips = False
        Me.stbModello.Size = New System.Drawing.Size(942, 22)
        Me.stbModello.SuperTipComponent.AutoPopDelay = 2000
        Me.stbModello.SuperTipComponent.ImageList = Nothing
        Me.stbModello.TabIndex = 1
        Me.stbModello.UseCompatibleTextRendering = False
        '
        'stbPanelLeft
        '
        Me.stbPanelLeft.ImageKey = "cambia_Modello.jpg"
        Me.stbPanelLeft.Key = "stbPanelLeft"
        Me.stbPanelLeft.Name = "stbPanelLeft"
        '
        'stbPanelLeftAna
        '
        Me.stbPanelLeftAna.ImageKey = "eu1.jpg"
        Me.stbPanelLeftAna.Key = "stbPanelLeftAna"
        Me.stbPanelLeftAna.Name = "stbPanelLeftAna"
        '
        'stbPanelLeftTempo
        '
        Me.stbPanelLeftTempo.Control = Me.pgbTempo
        Me.stbPanelLeftTempo.ControlWidth = 300
        Me.stbPanelLeftTempo.Key = "ContainerControlCommand1"
        Me.stbPanelLeftTempo.Name = "stbPanelLeftTempo"
        Me.stbPanelLeftTempo.Visible = False
        '
        'pgbTempo
        '
        Me.pgbTempo.Location = New System.Drawing.Point(48, 5)
        Me.pgbTempo.Name = "pgbTempo"
        Me.pgbTempo.Size = New System.Drawing.Size(300, 14)
        Me.pgbTempo.TabIndex = 4
        Me.pgbTempo.Visible = False
        '
        'stbPanelRight
        '
        Me.stbPanelRight.Key = "stbPanelRight"
        Me.stbPanelRight.Name = "stbPanelRight"
        '
        'File2
        '
        Me.File2.Key = "File"
        Me.File2.Name = "File2"
        '
        'frmModello
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(942, 620)
        Me.Controls.Add(Me.stbModello)
        Me.Controls.Add(Me.grpModello)
        Me.Controls.Add(Me.TopRebar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmModello"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modello 2019"
        CType(Me.grpModello, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpModello.ResumeLayout(False)
        CType(Me.tabModello, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabModello.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        CType(Me.UiGroupBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox12.ResumeLayout(False)
        CType(Me.UiGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox7.ResumeLayout(False)
        CType(Me.UiGroupBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox10.ResumeLayout(False)
        Me.UiGroupBox10.PerformLayout()
        CType(Me.UiGroupBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox11.ResumeLayout(False)
        Me.UiGroupBox11.PerformLayout()
        CType(Me.UiGroupBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox9.ResumeLayout(False)
        Me.UiGroupBox9.PerformLayout()
        CType(Me.UiGroupBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox8.ResumeLayout(False)
        Me.UiGroupBox8.PerformLayout()
        CType(Me.UiGroupBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox6.ResumeLayout(False)
        Me.UiGroupBox6.PerformLayout()
        CType(Me.UiGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox5.ResumeLayout(False)
        Me.UiGroupBox5.PerformLayout()
        CType(Me.UiGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox4.ResumeLayout(False)
        CType(Me.UiGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox3.ResumeLayout(False)
        Me.UiGroupBox3.PerformLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        Me.UiGroupBox2.PerformLayout()
        Me.UiTabPage2.ResumeLayout(False)
        CType(Me.UiGroupBox15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox15.ResumeLayout(False)
        Me.UiGroupBox15.PerformLayout()
        CType(Me.grpBis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBis.ResumeLayout(False)
        CType(Me.rptcListaBis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage3.ResumeLayout(False)
        CType(Me.UiGroupBox16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox16.ResumeLayout(False)
        Me.UiGroupBox16.PerformLayout()
        CType(Me.grpTer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTer.ResumeLayout(False)
        CType(Me.rptcListaTer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage4.ResumeLayout(False)
        CType(Me.UiGroupBox17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox17.ResumeLayout(False)
        Me.UiGroupBox17.PerformLayout()
        CType(Me.grpQuater, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpQuater.ResumeLayout(False)
        CType(Me.rptcListaQuater, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage5.ResumeLayout(False)
        CType(Me.UiGroupBox18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox18.ResumeLayout(False)
        Me.UiGroupBox18.PerformLayout()
        CType(Me.grpQuinquies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpQuinquies.ResumeLayout(False)
        CType(Me.rptcListaQuinquies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiCommandManagerStandard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiContextMenuRighi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandBarMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandBarBottoni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopRebar1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
