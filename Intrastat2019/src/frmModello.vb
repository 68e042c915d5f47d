Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmModello
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets a Handles clause in this form bind to these objects, and any code in
    ''' the same assembly can reach them; assigning a new object to a field moves those handlers
    ''' from the old object to the new one.
    ''' </summary>
    Friend WithEvents stbModello As Janus.Windows.Ribbon.RibbonStatusBar
    Friend WithEvents stbPanelLeft As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents stbPanelRight As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents stbPanelLeftAna As Janus.Windows.Ribbon.LabelCommand
    Friend WithEvents UiGroupBox12 As Janus.Windows.EditControls.UIGroupBox
    ''' <summary>
    ''' lblID is a plain Windows Forms Label among the Janus controls, so whatever it shows is set
    ''' through its Text property.
    ''' </summary>
    Friend WithEvents lblID As System.Windows.Forms.Label
    Friend WithEvents UiCommand2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents SEZIONI_DOGANALI As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' cmdEliminaDichiarazioni1 and cmdEliminaDichiarazioni2 are two separate UICommand objects, so
    ''' a handler written with Handles for one of them does not run when the other raises the event.
    ''' </summary>
    Friend WithEvents cmdEliminaDichiarazioni1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdEliminaDichiarazioni2 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' cmdEliminaModello has no numbered twin, unlike most commands here, so its handlers are the
    ''' only ones bound to that object.
    ''' </summary>
    Friend WithEvents cmdEliminaModello As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' With the default DropDown style a ComboBox accepts free text, so Text can differ from every
    ''' item and SelectedIndex can be -1.
    ''' </summary>
    Friend WithEvents cmbTipoCompilazione As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' PROVINCE1 and PROVINCE are distinct objects; changing the enabled or visible state of one
    ''' does not carry over to the other.
    ''' </summary>
    Friend WithEvents PROVINCE1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents PROVINCE As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MenuAbout1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MenuAbout As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand5 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' Three fields share the cmdInviaFile base name and are three objects, so a change meant for
    ''' all of them has to be made on each.
    ''' </summary>
    Friend WithEvents cmdInviaFile1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdInviaFile2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdInviaFile As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ANA_CLI_FOR1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ANA_CLI_FOR As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand7 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand6 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents File2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents lblNRiferimento As System.Windows.Forms.Label
    ''' <summary>
    ''' Separators are declared as UICommand like the working commands, so they sit in the same
    ''' collections and can be told apart only by their own settings.
    ''' </summary>
    Friend WithEvents Separator6 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand9 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand8 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand11 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand10 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand12 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' The four lblControlloPIVA labels are declared out of numeric order; declaration order has no
    ''' effect on their position or tab order, which come from each label's own properties.
    ''' </summary>
    Friend WithEvents lblControlloPIVA3 As System.Windows.Forms.Label
    Friend WithEvents lblControlloPIVA1 As System.Windows.Forms.Label
    Friend WithEvents lblControlloPIVA2 As System.Windows.Forms.Label
    Friend WithEvents lblControlloPIVA4 As System.Windows.Forms.Label
    Friend WithEvents UiCommand13 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator7 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand14 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator8 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents UiCommand15 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdInserisciFT As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdInserisciCliFor As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator9 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' cmdInserisciFT1 and cmdInserisciFor1 do not share a base name with every command above, so
    ''' check which object each handler is bound to.
    ''' </summary>
    Friend WithEvents cmdInserisciFT1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdInserisciFor1 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' The progress bar appears in the status bar through stbPanelLeftTempo, which hosts a Windows
    ''' Forms control inside the ribbon status bar.
    ''' </summary>
    Friend WithEvents pgbTempo As System.Windows.Forms.ProgressBar
    Friend WithEvents stbPanelLeftTempo As Janus.Windows.Ribbon.ContainerControlCommand
    Friend WithEvents cmdEliminaQuadro1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdEliminaQuadro As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' cmdNOMENCLATURA_COMBINATA1 and cmdNOMENCLATURA_COMBINATA are two objects, and each needs its
    ''' own handler binding.
    ''' </summary>
    Friend WithEvents cmdNOMENCLATURA_COMBINATA1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents cmdNOMENCLATURA_COMBINATA As Janus.Windows.UI.CommandBars.UICommand

End Class
