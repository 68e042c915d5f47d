' Stand-in for the commercial data grid (namespace Janus.Windows.GridEX): GridEX is a read-only
' DataGridView in virtual mode over the rows of a DataTable: the one given to SetDataBinding (bound),
' or an internal one with one column per grid column (unbound). Columns are bound by DataMember, or
' by Key when DataMember is empty (case ignored). Cells(i) counts hidden columns.
' LayoutString (GridEXLayout, kept in the form's .resx) is plain text: one column per line,
'   Key|Caption|DataMember|Width|Visible|FormatString|TextAlignment
' Only Key is needed: Caption defaults to Key, Width 0 = automatic (otherwise relative weight),
' Visible True/False (default True), FormatString as for String.Format ("{0:#,###}"), TextAlignment
' Near/Center/Far. Empty lines and lines starting with "<" are skipped. Example of two lines:
'   Progressivo|Prog.||30|False
'   Importo|Importo in euro|||True|{0:#,###}|Far
Imports System.ComponentModel

Namespace Janus.Windows.GridEX
    Public Enum InheritableBoolean
        [Default] = 0
        [True] = 1
        [False] = 2
    End Enum

    Public Enum BoundMode
        Bound = 0
        Unbound = 1
    End Enum

    Public Enum TextAlignment
        Empty = 0
        Near = 1
        Center = 2
        Far = 3
    End Enum

    Public Enum FormatMode
        UseIFormattable = 0
        UseStringFormat = 1
    End Enum

    Public Enum FilterRowButtonStyle
        None = 0
        ConditionOperatorDropDown = 1
    End Enum

    Public Enum FilterRowUpdateMode
        WhenValueChanges = 0
        WhileTyping = 1
    End Enum

    Public Enum EnterKeyBehavior
        None = 0
        [Next] = 1
    End Enum

    Public Enum VisualStyle
        Standard = 0
        Office2007 = 1
        Office2010 = 2
    End Enum

    Public Enum ConditionOperator
        Equal = 0
        Contains = 1
    End Enum

    Public Enum SortIndicator
        None = 0
        Ascending = 1
        Descending = 2
    End Enum

    Public Enum NumericEditValueType
        [Integer] = 0
        Int32 = 1
        [Decimal] = 9
    End Enum

    Public Class GridEXLayout
        Public Property LayoutString As String
    End Class

    Public Class GridEXFormatStyle
        Public Property TextAlignment As TextAlignment
        Public Property BackColor As Color
    End Class

    Public Class GridEXFilterCondition
        Public ReadOnly Property Column As GridEXColumn
        Public ReadOnly Property ConditionOperator As ConditionOperator
        Public ReadOnly Property Value1 As Object
        Public Sub New(colonna As GridEXColumn, operatore As ConditionOperator, valore As Object)
            Column = colonna
            ConditionOperator = operatore
            Value1 = valore
        End Sub
    End Class

    Public Class RowActionEventArgs
        Inherits EventArgs
        Public ReadOnly Property Row As GridEXRow
        Public Sub New(riga As GridEXRow)
            Row = riga
        End Sub
    End Class

    Public Class GridEXColumn
        Friend ReadOnly colonna As New DataGridViewTextBoxColumn With {.SortMode = DataGridViewColumnSortMode.NotSortable}
        Private ReadOnly griglia As GridEX
        Private _dati As String = ""
        Private _larghezza As Integer
        Private _allineamento As TextAlignment

        Public Property Key As String
        Public Property FormatString As String = ""
        Public Property FormatMode As FormatMode
        Public Property SortIndicator As SortIndicator
        Public Property AllowSort As Boolean

        Friend Sub New(g As GridEX, chiave As String)
            griglia = g
            Key = chiave
            Caption = chiave
        End Sub

        Public Property Caption As String
            Get
                Return colonna.HeaderText
            End Get
            Set(value As String)
                colonna.HeaderText = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return colonna.Visible
            End Get
            Set(value As Boolean)
                colonna.Visible = value
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return _dati
            End Get
            Set(value As String)
                _dati = If(value, "")
                griglia.Invalidate()
            End Set
        End Property

        ' With ColumnAutoResize the width is a weight against the other columns (default 100).
        Public Property Width As Integer
            Get
                Return _larghezza
            End Get
            Set(value As Integer)
                _larghezza = value
                If value <= 0 Then Return
                colonna.FillWeight = value
                colonna.Width = value
            End Set
        End Property

        Public Property TextAlignment As TextAlignment
            Get
                Return _allineamento
            End Get
            Set(value As TextAlignment)
                _allineamento = value
                colonna.DefaultCellStyle.Alignment = If(value = TextAlignment.Far, DataGridViewContentAlignment.MiddleRight,
                    If(value = TextAlignment.Center, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleLeft))
            End Set
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return colonna.Index
            End Get
        End Property
    End Class

    Public Class GridEXColumnCollection
        Implements IEnumerable
        Private ReadOnly griglia As GridEX
        Private ReadOnly lista As New List(Of GridEXColumn)

        Friend Sub New(g As GridEX)
            griglia = g
        End Sub

        Default Public ReadOnly Property Item(indice As Integer) As GridEXColumn
            Get
                Return lista(indice)
            End Get
        End Property

        Default Public ReadOnly Property Item(chiave As String) As GridEXColumn
            Get
                Return lista.Find(Function(c) String.Compare(c.Key, chiave, True) = 0)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return lista.Count
            End Get
        End Property

        Public Function Add(chiave As String) As GridEXColumn
            Dim c As New GridEXColumn(griglia, chiave)
            lista.Add(c)
            griglia.Columns.Add(c.colonna)
            griglia.Ricarica()
            Return c
        End Function

        Public Sub Clear()
            lista.Clear()
            griglia.AzzeraColonne()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return lista.GetEnumerator()
        End Function
    End Class

    Public Class GridEXTable
        Private ReadOnly griglia As GridEX
        Private _filtro As GridEXFilterCondition
        Public ReadOnly Property Columns As GridEXColumnCollection
        Public ReadOnly Property HeaderFormatStyle As New GridEXFormatStyle
        Public Property HeaderLines As Integer = 1

        Friend Sub New(g As GridEX)
            griglia = g
            Columns = New GridEXColumnCollection(g)
        End Sub

        Public Property FilterCondition As GridEXFilterCondition
            Get
                Return _filtro
            End Get
            Set(value As GridEXFilterCondition)
                _filtro = value
                griglia.Ricarica()
            End Set
        End Property
    End Class

    Public Class GridEXCell
        Private ReadOnly riga As GridEXRow
        Private ReadOnly indice As Integer
        Public ReadOnly Property FormatStyle As New GridEXFormatStyle

        Friend Sub New(r As GridEXRow, i As Integer)
            riga = r
            indice = i
        End Sub

        Public Property Value As Object
            Get
                Return riga.Griglia.Valore(riga.DataRow, indice)
            End Get
            Set(v As Object)
                riga.Griglia.Imposta(riga.DataRow, indice, v)
            End Set
        End Property
    End Class

    Public Class GridEXRow
        Friend ReadOnly Griglia As GridEX
        ' The row of the bound (or internal) DataTable.
        Public ReadOnly Property DataRow As DataRow

        Friend Sub New(g As GridEX, r As DataRow)
            Griglia = g
            DataRow = r
        End Sub

        Public ReadOnly Property Cells(indice As Integer) As GridEXCell
            Get
                Return New GridEXCell(Me, indice)
            End Get
        End Property

        ''' <summary>
        ''' BeginEdit and EndEdit do nothing in this stub, because a value set through Cells is
        ''' written to the DataRow at once. In the library, BeginEdit starts an edit of the row and
        ''' EndEdit commits it.
        ''' </summary>
        Public Sub BeginEdit()
        End Sub

        Public Sub EndEdit()
        End Sub
    End Class

    Public Class GridEXSelectedItem
        Private ReadOnly riga As GridEXRow
        Friend Sub New(r As GridEXRow)
            riga = r
        End Sub
        Public Function GetRow() As GridEXRow
            Return riga
        End Function
    End Class

    Public Class GridEX
        Inherits DataGridView
        Implements ISupportInitialize

        Public Event RowDoubleClick(sender As Object, e As RowActionEventArgs)
        Public ReadOnly Property RootTable As GridEXTable
        Private tabella As DataTable
        Private vista As DataView
        Private interna As Boolean
        Private ReadOnly righe As New List(Of DataRow)
        Private _riga As Integer = -1
        Private aggiornando As Boolean
        Private _modo As BoundMode
        Private _layout As GridEXLayout

        Public Property AllowColumnDrag As Boolean
        Public Property AllowDelete As InheritableBoolean
        Public Property AllowEdit As InheritableBoolean
        Public Property AlternatingColors As Boolean
        Public Property BuiltInTextsData As String
        Public Property CenterSingleCard As Boolean
        Public Property DynamicFiltering As Boolean
        Public Property FilterRowButtonStyle As FilterRowButtonStyle
        Public Property FilterRowUpdateMode As FilterRowUpdateMode
        Public Property EnterKeyBehavior As EnterKeyBehavior
        Public Property GroupByBoxVisible As Boolean
        Public Property RecordNavigator As Boolean
        Public Property SettingsKey As String
        Public Property UseCompatibleTextRendering As Boolean
        Public Property VisualStyle As VisualStyle

        Public Sub New()
            VirtualMode = True
            [ReadOnly] = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            AllowUserToResizeRows = False
            RowHeadersWidth = 24
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            MultiSelect = False
            AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.True
            ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            RootTable = New GridEXTable(Me)
            NuovaInterna()
        End Sub

        Public Property ColumnAutoResize As Boolean
            Get
                Return AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End Get
            Set(value As Boolean)
                AutoSizeColumnsMode = If(value, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property

        ' Unbound drops any binding: rows go to a new internal table.
        Public Property BoundMode As BoundMode
            Get
                Return _modo
            End Get
            Set(value As BoundMode)
                _modo = value
                If value = BoundMode.Unbound Then NuovaInterna()
            End Set
        End Property

        ' The layout gives the grid its columns (format in the comment at the top of this file).
        Public Property DesignTimeLayout As GridEXLayout
            Get
                Return _layout
            End Get
            Set(value As GridEXLayout)
                _layout = value
                If value Is Nothing OrElse String.IsNullOrEmpty(value.LayoutString) Then Return
                For Each riga As String In value.LayoutString.Split(ControlChars.Cr, ControlChars.Lf)
                    riga = riga.Trim()
                    If riga = "" OrElse riga.StartsWith("<") Then Continue For
                    Dim p() As String = (riga & "||||||").Split("|"c)
                    Dim c As GridEXColumn = RootTable.Columns.Add(p(0))
                    If p(1) <> "" Then c.Caption = p(1)
                    c.DataMember = p(2)
                    If p(3) <> "" Then c.Width = CInt(p(3))
                    c.Visible = (p(4) = "" OrElse CBool(p(4)))
                    c.FormatString = p(5)
                    If p(6) <> "" Then c.TextAlignment = CType([Enum].Parse(GetType(TextAlignment), p(6), True), TextAlignment)
                Next
            End Set
        End Property

        Public Shadows ReadOnly Property RowCount As Integer
            Get
                Return righe.Count
            End Get
        End Property

        ' The current row (position in the shown rows); setting it also selects it.
        Public Property Row As Integer
            Get
                Return _riga
            End Get
            Set(value As Integer)
                _riga = value
                aggiornando = True
                SelezionaRiga()
                aggiornando = False
            End Set
        End Property

        Public ReadOnly Property SelectedItems As List(Of GridEXSelectedItem)
            Get
                Dim l As New List(Of GridEXSelectedItem)
                If _riga >= 0 AndAlso _riga < righe.Count Then l.Add(New GridEXSelectedItem(New GridEXRow(Me, righe(_riga))))
                Return l
            End Get
        End Property

        Public Function GetRow() As GridEXRow
            Return If(_riga >= 0 AndAlso _riga < righe.Count, New GridEXRow(Me, righe(_riga)), Nothing)
        End Function

        ' Binds a DataSet table (or a DataTable).
        Public Sub SetDataBinding(fonte As Object, membro As String)
            tabella = If(TypeOf fonte Is DataSet, CType(fonte, DataSet).Tables(membro), CType(fonte, DataTable))
            interna = False
            _modo = BoundMode.Bound
            NuovaVista()
        End Sub

        ' Adds a row with the values given by column position (also in bound mode).
        Public Function AddItem(ParamArray valori() As Object) As GridEXRow
            Dim r As DataRow = tabella.NewRow()
            If valori IsNot Nothing AndAlso Not (valori.Length = 1 AndAlso TypeOf valori(0) Is GridEXTable) Then
                For i As Integer = 0 To valori.Length - 1
                    Imposta(r, i, valori(i))
                Next
            End If
            tabella.Rows.Add(r)
            Return New GridEXRow(Me, r)
        End Function

        Public Sub ClearItems()
            If interna Then tabella.Rows.Clear()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Friend Function ColonnaDati(i As Integer) As DataColumn
            If interna Then
                Do While tabella.Columns.Count <= i
                    tabella.Columns.Add("c" & tabella.Columns.Count, GetType(Object))
                Loop
                Return tabella.Columns(i)
            End If
            If i >= RootTable.Columns.Count Then Return Nothing
            Dim c As GridEXColumn = RootTable.Columns(i)
            Return tabella.Columns(If(c.DataMember = "", c.Key, c.DataMember))
        End Function

        Friend Function Valore(r As DataRow, i As Integer) As Object
            Dim dc As DataColumn = ColonnaDati(i)
            Return If(dc Is Nothing, Nothing, r(dc))
        End Function

        Friend Sub Imposta(r As DataRow, i As Integer, v As Object)
            Dim dc As DataColumn = ColonnaDati(i)
            If dc Is Nothing Then Return
            Try
                r(dc) = If(v, DBNull.Value)
            Catch ex As ArgumentException
                r(dc) = DBNull.Value
            End Try
        End Sub

        ' The text shown (and printed) for a cell of the shown rows.
        Friend Function Testo(riga As Integer, i As Integer) As String
            Dim v As Object = Valore(righe(riga), i)
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Dim f As String = RootTable.Columns(i).FormatString
            If f = "" Then Return v.ToString()
            If TypeOf v Is String AndAlso IsNumeric(v) Then v = CDec(v)
            Return String.Format(f, v)
        End Function

        Private Sub NuovaInterna()
            tabella = New DataTable()
            interna = True
            NuovaVista()
        End Sub

        Private Sub NuovaVista()
            If vista IsNot Nothing Then RemoveHandler vista.ListChanged, AddressOf VistaCambiata
            vista = New DataView(tabella)
            AddHandler vista.ListChanged, AddressOf VistaCambiata
            _riga = -1
            Ricarica()
        End Sub

        Friend Sub AzzeraColonne()
            RootTable.FilterCondition = Nothing
            Columns.Clear()
            If interna Then NuovaInterna() Else Ricarica()
        End Sub

        Private Sub VistaCambiata(sender As Object, e As ListChangedEventArgs)
            If e.ListChangedType = ListChangedType.ItemChanged Then
                Invalidate()
            ElseIf e.ListChangedType = ListChangedType.ItemAdded AndAlso e.NewIndex = vista.Count - 1 Then
                If Passa(vista(e.NewIndex).Row) Then righe.Add(vista(e.NewIndex).Row)
                Mostra(False)
            Else
                Ricarica()
            End If
        End Sub

        ' Rebuilds the shown rows: the rows of the view that pass the filter.
        Friend Sub Ricarica()
            righe.Clear()
            For Each v As DataRowView In vista
                If Passa(v.Row) Then righe.Add(v.Row)
            Next
            Mostra(True)
        End Sub

        Private Function Passa(r As DataRow) As Boolean
            Dim f As GridEXFilterCondition = RootTable.FilterCondition
            If f Is Nothing OrElse f.Column Is Nothing Then Return True
            Dim testo As String = Convert.ToString(f.Value1)
            Dim v As String = Convert.ToString(Valore(r, f.Column.Index))
            If f.ConditionOperator = ConditionOperator.Contains Then Return v.IndexOf(testo, StringComparison.CurrentCultureIgnoreCase) >= 0
            Return String.Compare(v, testo, True) = 0
        End Function

        Private Sub Mostra(daCapo As Boolean)
            aggiornando = True
            If daCapo Then MyBase.Rows.Clear()
            If ColumnCount > 0 AndAlso righe.Count > MyBase.Rows.Count Then MyBase.RowCount = righe.Count
            If _riga >= righe.Count Then _riga = righe.Count - 1
            If _riga < 0 AndAlso righe.Count > 0 Then _riga = 0
            SelezionaRiga()
            aggiornando = False
            Invalidate()
        End Sub

        Private Sub SelezionaRiga()
            If _riga < 0 OrElse _riga >= MyBase.Rows.Count Then Return
            Dim c As DataGridViewColumn = Columns.Cast(Of DataGridViewColumn).FirstOrDefault(Function(x) x.Visible)
            If c IsNot Nothing Then CurrentCell = MyBase.Rows(_riga).Cells(c.Index)
        End Sub

        Protected Overrides Sub OnCellValueNeeded(e As DataGridViewCellValueEventArgs)
            If e.RowIndex < righe.Count Then e.Value = Testo(e.RowIndex, e.ColumnIndex)
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If Not aggiornando AndAlso CurrentCellAddress.Y >= 0 Then _riga = CurrentCellAddress.Y
        End Sub

        ' A right click selects the row under the mouse before the context menu opens.
        Protected Overrides Sub OnCellMouseDown(e As DataGridViewCellMouseEventArgs)
            If e.Button = MouseButtons.Right AndAlso e.RowIndex >= 0 Then Row = e.RowIndex
            MyBase.OnCellMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            Dim h As HitTestInfo = HitTest(e.X, e.Y)
            If h.Type = DataGridViewHitTestType.Cell AndAlso h.RowIndex < righe.Count Then RaiseEvent RowDoubleClick(Me, New RowActionEventArgs(New GridEXRow(Me, righe(h.RowIndex))))
        End Sub
    End Class
End Namespace
