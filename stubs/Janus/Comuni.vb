' Stand-in for the commercial WinForms control suite used by the forms (namespaces Janus.Windows.UI,
' .UI.Dock, .EditControls, .Common): buttons, check boxes, radio buttons and group boxes on the
' standard WinForms controls. Purely visual properties only keep their value.
Imports System.ComponentModel

Namespace Janus.Windows.UI
    ' The code also assigns the Integers 1 and 2.
    Public Enum InheritableBoolean
        [Default] = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum VisualStyle
        Standard = 0
        OfficeXP = 1
        Office2003 = 2
        VS2005 = 3
        Office2007 = 4
        Office2010 = 5
    End Enum

    Public Enum DropDownAnimation
        System = 0
        None = 1
    End Enum
End Namespace

Namespace Janus.Windows.UI.Dock
    Public Enum PanelVisualStyle
        Standard = 0
        Office2003 = 1
        Office2007 = 2
        Office2010 = 3
    End Enum
End Namespace

Namespace Janus.Windows.EditControls
    Public Class UIButton
        Inherits Button
        Private suggerimento As ToolTip
        Public Property VisualStyle As Janus.Windows.UI.VisualStyle

        Public Property ToolTipText As String
            Get
                Return If(suggerimento Is Nothing, "", suggerimento.GetToolTip(Me))
            End Get
            Set(value As String)
                If suggerimento Is Nothing Then suggerimento = New ToolTip()
                suggerimento.SetToolTip(Me, value)
            End Set
        End Property

        ' Mono non scrive il testo di un pulsante alto meno di 22 pixel: lo scrive qui.
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Height < 22 Then TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoClipping Or TextFormatFlags.SingleLine)
        End Sub
    End Class

    Public Class UICheckBox
        Inherits CheckBox
        Public Property VisualStyle As Janus.Windows.UI.VisualStyle
    End Class

    Public Class UIRadioButton
        Inherits RadioButton
        Public Property VisualStyle As Janus.Windows.UI.VisualStyle
    End Class

    Public Class UIGroupBox
        Inherits GroupBox
        Implements ISupportInitialize
        Public Property VisualStyle As Janus.Windows.UI.Dock.PanelVisualStyle
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace Janus.Windows.Common
    Public Class JanusSuperTip
        Inherits Component
        Public Property AutoPopDelay As Integer
        Public Property ImageList As ImageList
        Public Sub New()
        End Sub
        Public Sub New(contenitore As IContainer)
            contenitore.Add(Me)
        End Sub
    End Class
End Namespace
