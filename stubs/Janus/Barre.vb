' Stand-in for the commercial tab control, status bars and ribbon status bar (namespaces
' Janus.Windows.UI.Tab, .UI.StatusBar, .Ribbon): UITab on TabControl, UIStatusBar and RibbonStatusBar
' on StatusStrip (text labels, progress bars and hosted controls).
Imports System.ComponentModel

Namespace Janus.Windows.UI.Tab
    Public Enum TabVisualStyle
        Standard = 0
        Office2003 = 1
        Office2007 = 2
    End Enum

    Public Class TabEventArgs
        Inherits EventArgs
        Public ReadOnly Property Page As UITabPage
        Public Sub New(pagina As UITabPage)
            Page = pagina
        End Sub
    End Class

    Public Class UITabPage
        Inherits TabPage
    End Class

    ' SelectedTabChanged is not raised between BeginInit and EndInit (while the form initialises).
    Public Class UITab
        Inherits TabControl
        Implements ISupportInitialize
        Private iniziando As Boolean
        Public Event SelectedTabChanged(sender As Object, e As TabEventArgs)
        ''' <summary>
        ''' VisualStyle is only stored, so the tabs keep the standard TabControl look, unlike the
        ''' Janus control, which draws them in the chosen style.
        ''' </summary>
        Public Property VisualStyle As TabVisualStyle

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not iniziando Then RaiseEvent SelectedTabChanged(Me, New TabEventArgs(TryCast(SelectedTab, UITabPage)))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            iniziando = True
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            iniziando = False
        End Sub
    End Class
End Namespace

Namespace Janus.Windows.UI.StatusBar
    Public Enum StatusBarPanelType
        Text = 0
        ProgressBar = 1
    End Enum

    Public Class UIStatusBarPanel
        Private ReadOnly etichetta As New ToolStripStatusLabel With {.TextAlign = ContentAlignment.MiddleLeft}
        Private ReadOnly barra As New ToolStripProgressBar
        Private _visibile As Boolean = True
        Private _adatta As StatusBarPanelAutoSize
        Public Property PanelType As StatusBarPanelType
        Public Property Key As String
        Public Property BorderColor As Color

        Friend ReadOnly Property Elemento As ToolStripItem
            Get
                Return If(PanelType = StatusBarPanelType.ProgressBar, CType(barra, ToolStripItem), etichetta)
            End Get
        End Property

        Public Property Text As String
            Get
                Return etichetta.Text
            End Get
            Set(value As String)
                etichetta.Text = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visibile
            End Get
            Set(value As Boolean)
                _visibile = value
                etichetta.Visible = value
                barra.Visible = value
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return Elemento.Width
            End Get
            Set(value As Integer)
                ' Only the progress bar takes the width, so a text panel's label is never resized
                ' here, whereas the Janus panel applies Width to text panels as well.
                barra.Width = value
            End Set
        End Property

        Public Property AutoSize As StatusBarPanelAutoSize
            Get
                Return _adatta
            End Get
            Set(value As StatusBarPanelAutoSize)
                _adatta = value
                etichetta.Spring = (value = StatusBarPanelAutoSize.Spring)
                If etichetta.Spring Then barra.Width = 300
            End Set
        End Property

        ' The value is kept between the minimum and the maximum.
        Public Property ProgressBarValue As Integer
            Get
                Return barra.Value
            End Get
            Set(value As Integer)
                barra.Value = Math.Max(barra.Minimum, Math.Min(barra.Maximum, value))
            End Set
        End Property

        Public Property ProgressBarMinValue As Integer
            Get
                Return barra.Minimum
            End Get
            Set(value As Integer)
                barra.Minimum = Math.Max(0, value)
            End Set
        End Property

        Public Property ProgressBarMaxValue As Integer
            Get
                Return barra.Maximum
            End Get
            Set(value As Integer)
                barra.Maximum = Math.Max(0, value)
            End Set
        End Property
    End Class

    Public Class UIStatusBarPanelCollection
        Inherits List(Of UIStatusBarPanel)
        Private ReadOnly barra As UIStatusBar
        Friend Sub New(b As UIStatusBar)
            barra = b
        End Sub
        Public Shadows Sub AddRange(pannelli() As UIStatusBarPanel)
            For Each p As UIStatusBarPanel In pannelli
                Add(p)
                barra.Items.Add(p.Elemento)
            Next
        End Sub
    End Class

    Public Class UIStatusBar
        Inherits StatusStrip
        Public ReadOnly Property Panels As UIStatusBarPanelCollection
        Public Property VisualStyle As VisualStyle
        Public Sub New()
            Panels = New UIStatusBarPanelCollection(Me)
        End Sub
    End Class
End Namespace

Namespace Janus.Windows.Ribbon
    Public Enum VisualStyle
        Office2007 = 0
        Office2010 = 1
    End Enum

    Public MustInherit Class CommandBase
        Inherits Component
        Public Property Key As String
        Public Property Name As String
        Friend MustOverride ReadOnly Property Elemento As ToolStripItem
    End Class

    Public Class LabelCommand
        Inherits CommandBase
        Private ReadOnly etichetta As New ToolStripStatusLabel
        Friend Overrides ReadOnly Property Elemento As ToolStripItem
            Get
                Return etichetta
            End Get
        End Property
        Public Property Text As String
            Get
                Return etichetta.Text
            End Get
            Set(value As String)
                etichetta.Text = value
            End Set
        End Property
        Public Property ImageKey As String
            Get
                Return etichetta.ImageKey
            End Get
            Set(value As String)
                etichetta.ImageKey = value
            End Set
        End Property
    End Class

    ' Hosts its Control (set after the command is placed) in a panel of the status bar.
    Public Class ContainerControlCommand
        Inherits CommandBase
        Private ReadOnly pannello As New Panel With {.Height = 16}
        Private ReadOnly ospite As New ToolStripControlHost(pannello) With {.AutoSize = False, .Height = 16}
        Private _controllo As Control
        Friend Overrides ReadOnly Property Elemento As ToolStripItem
            Get
                Return ospite
            End Get
        End Property
        Public Property Control As Control
            Get
                Return _controllo
            End Get
            Set(value As Control)
                _controllo = value
                value.Dock = DockStyle.Fill
                pannello.Controls.Add(value)
            End Set
        End Property
        Public Property ControlWidth As Integer
            Get
                Return ospite.Width
            End Get
            Set(value As Integer)
                ospite.Width = value
                pannello.MinimumSize = New Size(value, 16)
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return ospite.Available
            End Get
            Set(value As Boolean)
                ospite.Available = value
            End Set
        End Property
    End Class

    Public Class RibbonCommandCollection
        Inherits List(Of CommandBase)
        Private ReadOnly barra As RibbonStatusBar
        Private ReadOnly allineamento As ToolStripItemAlignment
        Friend Sub New(b As RibbonStatusBar, a As ToolStripItemAlignment)
            barra = b
            allineamento = a
        End Sub
        Public Shadows Sub AddRange(comandi() As CommandBase)
            For Each c As CommandBase In comandi
                Add(c)
                c.Elemento.Alignment = allineamento
                barra.Items.Add(c.Elemento)
            Next
        End Sub
    End Class

    Public Class RibbonStatusBar
        Inherits StatusStrip
        Public ReadOnly Property LeftPanelCommands As RibbonCommandCollection
        Public ReadOnly Property RightPanelCommands As RibbonCommandCollection
        Public ReadOnly Property SuperTipComponent As New Janus.Windows.Common.JanusSuperTip
        Public Property ShowToolTips As Boolean
        Public Property UseCompatibleTextRendering As Boolean
        Public Sub New()
            LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow
            LeftPanelCommands = New RibbonCommandCollection(Me, ToolStripItemAlignment.Left)
            RightPanelCommands = New RibbonCommandCollection(Me, ToolStripItemAlignment.Right)
        End Sub
    End Class

    Public Class OfficeFormAdorner
        Inherits Component
        Implements ISupportInitialize
        Public Property Form As Form
        Public Property VisualStyle As VisualStyle
        Public Sub New()
        End Sub
        Public Sub New(contenitore As IContainer)
            contenitore.Add(Me)
        End Sub
        ''' <summary>
        ''' BeginInit and EndInit are empty, and Form and VisualStyle are only stored, so no form is
        ''' restyled, unlike the Janus adorner, which gives the form the Office look.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
