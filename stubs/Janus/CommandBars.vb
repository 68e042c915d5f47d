' Stand-in for the commercial command bars (namespace Janus.Windows.UI.CommandBars): the command
' manager holds the master commands; bars (MenuStrip), the context menu (ContextMenuStrip) and the
' rebar (Panel) show entries that take text, image, state, shortcut and sub-commands from the master
' of the same key. Each activation (click or shortcut) raises CommandClick once.
Imports System.ComponentModel

Namespace Janus.Windows.UI.CommandBars
    Public Enum CommandType
        Command = 0
        Separator = 1
    End Enum

    Public Enum CommandBarType
        ToolBar = 0
        Menu = 1
    End Enum

    Public Enum CommandStyle
        TextImage = 0
        Image = 1
        Text = 2
    End Enum

    Public Enum View
        Standard = 0
        Document = 1
    End Enum

    Public Delegate Sub CommandEventHandler(sender As Object, e As CommandEventArgs)

    Public Class CommandEventArgs
        Inherits EventArgs
        Public ReadOnly Property Command As UICommand
        Public Sub New(comando As UICommand)
            Command = comando
        End Sub
    End Class

    Public Class UICommandCollection
        Inherits List(Of UICommand)
        Default Public Overloads ReadOnly Property Item(chiave As String) As UICommand
            Get
                Return Find(Function(c) c.Key = chiave)
            End Get
        End Property
    End Class

    Public Class UICommand
        Inherits Component
        Private _abilitato As InheritableBoolean
        Private _testo As String
        ' Entries built from this master, and the bar or menu that raises its shortcut.
        Friend ReadOnly elementi As New List(Of ToolStripItem)
        Friend origine As Action(Of UICommand)

        Public Property Key As String = ""
        Public Property Name As String
        Public Property ToolTipText As String
        Public Property ImageIndex As Integer = -1
        Public Property ImageKey As String
        Public Property Shortcut As Shortcut = Shortcut.None
        Public Property CommandType As CommandType
        Public ReadOnly Property Commands As New UICommandCollection

        Public Sub New()
        End Sub
        Public Sub New(chiave As String)
            Key = chiave
        End Sub

        Public Property Text As String
            Get
                Return _testo
            End Get
            Set(value As String)
                _testo = value
                For Each el As ToolStripItem In elementi
                    If CType(el.Tag, UICommand).Text Is Nothing Then el.Text = value
                Next
            End Set
        End Property

        Public Property Enabled As InheritableBoolean
            Get
                Return _abilitato
            End Get
            Set(value As InheritableBoolean)
                _abilitato = value
                For Each el As ToolStripItem In elementi
                    el.Enabled = Abilitato
                Next
            End Set
        End Property

        Friend ReadOnly Property Abilitato As Boolean
            Get
                Return _abilitato <> InheritableBoolean.False
            End Get
        End Property
    End Class

    Public Class UICommandManager
        Inherits Component
        Implements ISupportInitialize
        Private _contenitore As Global.System.Windows.Forms.ContainerControl

        Public ReadOnly Property Commands As New UICommandCollection
        Public ReadOnly Property CommandBars As New List(Of UICommandBar)
        Public ReadOnly Property ContextMenus As New List(Of UIContextMenu)
        Public ReadOnly Property EditContextMenu As New UICommand
        Public Property ImageList As ImageList
        Public Property TopRebar As UIRebar
        Public Property BottomRebar As UIRebar
        Public Property LeftRebar As UIRebar
        Public Property RightRebar As UIRebar
        Public Property BuiltInTextsData As String
        Public Property Id As Guid
        Public Property VisualStyle As VisualStyle

        Public Sub New()
        End Sub
        Public Sub New(contenitore As IContainer)
            contenitore.Add(Me)
        End Sub

        ' Shortcuts are listened for on the form (KeyPreview).
        Public Property ContainerControl As Global.System.Windows.Forms.ContainerControl
            Get
                Return _contenitore
            End Get
            Set(value As Global.System.Windows.Forms.ContainerControl)
                _contenitore = value
                Dim f As Form = TryCast(value, Form)
                If f Is Nothing Then Return
                f.KeyPreview = True
                AddHandler f.KeyDown, AddressOf TastoPremuto
            End Set
        End Property

        Public Sub SetContextMenu(controllo As Control, menu As UIContextMenu)
            controllo.ContextMenuStrip = menu.Strip
        End Sub

        Private Sub TastoPremuto(sender As Object, e As KeyEventArgs)
            If e.KeyData = Keys.None Then Return
            For Each m As UICommand In Commands
                If CInt(m.Shortcut) = CInt(e.KeyData) AndAlso m.Abilitato AndAlso m.origine IsNot Nothing Then
                    e.Handled = True
                    e.SuppressKeyPress = True
                    m.origine(m)
                    Return
                End If
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ' All collections are filled by now: build the entries of the bars and context menus.
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each b As UICommandBar In CommandBars
                Costruisci(b.Items, b.Commands, b.CommandBarType = CommandBarType.Menu, AddressOf b.Scatena)
            Next
            For Each m As UIContextMenu In ContextMenus
                Costruisci(m.Strip.Items, m.Commands, True, AddressOf m.Scatena)
            Next
        End Sub

        Private Sub Costruisci(voci As ToolStripItemCollection, comandi As UICommandCollection, menu As Boolean, scatena As Action(Of UICommand))
            voci.Clear()
            For Each c As UICommand In comandi
                If c.CommandType = CommandType.Separator Then
                    voci.Add(New ToolStripSeparator())
                    Continue For
                End If
                Dim m As UICommand = If(Commands(c.Key), c)
                Dim el As ToolStripItem = If(menu, New ToolStripMenuItem(), CType(New ToolStripButton(), ToolStripItem))
                el.Tag = c
                el.Text = If(c.Text, m.Text)
                el.ToolTipText = If(c.ToolTipText, m.Text)
                If ImageList IsNot Nothing Then
                    If m.ImageIndex >= 0 AndAlso m.ImageIndex < ImageList.Images.Count Then
                        el.Image = ImageList.Images(m.ImageIndex)
                    ElseIf m.ImageKey IsNot Nothing Then
                        el.Image = ImageList.Images(m.ImageKey)
                    End If
                End If
                If Not menu AndAlso el.Image IsNot Nothing Then el.DisplayStyle = ToolStripItemDisplayStyle.Image
                el.Enabled = m.Abilitato
                m.elementi.Add(el)
                If m.origine Is Nothing Then m.origine = scatena
                Dim figli As UICommandCollection = If(c.Commands.Count > 0, c.Commands, m.Commands)
                If menu AndAlso figli.Count > 0 Then
                    Costruisci(CType(el, ToolStripMenuItem).DropDownItems, figli, True, scatena)
                Else
                    If menu AndAlso m.Shortcut <> Shortcut.None Then
                        CType(el, ToolStripMenuItem).ShortcutKeyDisplayString = TypeDescriptor.GetConverter(GetType(Keys)).ConvertToString(CType(m.Shortcut, Keys))
                    End If
                    AddHandler el.Click, Sub() scatena(m)
                End If
                voci.Add(el)
            Next
        End Sub
    End Class

    Public Class UICommandBar
        Inherits MenuStrip
        Implements ISupportInitialize

        Public Event CommandClick As CommandEventHandler
        Public ReadOnly Property Commands As New UICommandCollection
        Public Property CommandManager As UICommandManager
        Public Property CommandBarType As CommandBarType
        Public Property CommandsStyle As CommandStyle
        Public Property Key As String
        Public Property RowIndex As Integer
        Public Property FullRow As Boolean
        Public Property LockCommandBar As InheritableBoolean
        Public Property ShowAddRemoveButton As InheritableBoolean
        Public Property ShowCustomizeButton As InheritableBoolean
        Public Property ShowToolTips As InheritableBoolean
        Public Property AllowClose As InheritableBoolean
        Public Property Animation As DropDownAnimation
        Public Property VisualStyle As VisualStyle

        Public Sub New()
            Dock = DockStyle.None
            ShowItemToolTips = True
        End Sub

        Friend Sub Scatena(comando As UICommand)
            If comando.Abilitato Then RaiseEvent CommandClick(Me, New CommandEventArgs(comando))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class UIContextMenu
        Inherits Component
        Implements ISupportInitialize

        Public Event CommandClick As CommandEventHandler
        Friend ReadOnly Strip As New ContextMenuStrip()
        Public ReadOnly Property Commands As New UICommandCollection
        Public Property CommandManager As UICommandManager
        Public Property Key As String
        Public Property View As View
        Public Property VisualStyle As VisualStyle

        Friend Sub Scatena(comando As UICommand)
            If comando.Abilitato Then RaiseEvent CommandClick(Me, New CommandEventArgs(comando))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' The rebar is a panel: the bars keep the places the designer gives them.
    Public Class UIRebar
        Inherits Panel
        Implements ISupportInitialize

        Public ReadOnly Property CommandBars As New List(Of UICommandBar)
        Public Property CommandManager As UICommandManager
        Public Property VisualStyle As VisualStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
