Imports ADODB
Imports Janus.Windows.GridEX

''' <summary>
''' Consultazione di una tabella del menu "Tabelle": tutte le sue righe, la ricerca per quel che si
''' scrive nella colonna di ricerca e, in alto, la colonna da visualizzare del rigo corrente.
''' </summary>
Public Class frmTabelle

    Dim ColonnaCerca As Integer
    Dim ColonnaMostra As Integer

    ''' <summary>
    ''' Le colonne si contano da 1, nell'ordine della tabella; oltre l'ultima vale l'ultima.
    ''' </summary>
    Public Sub RichiamaTabelle(ByVal Tabella As String, ByVal ColonnaRicerca As Integer, ByVal ColonnaVisualizza As Integer)
        Dim rs As New ADODB.Recordset
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        Dim ds As New DataSet
        Cursor.Current = Cursors.WaitCursor
        rs.Open("SELECT * FROM [" & Tabella & "]", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
        da.Fill(ds, rs, Tabella)
        txtRicerca.Text = ""
        rptcListaTabelle.BoundMode = BoundMode.Unbound
        rptcListaTabelle.RootTable.Columns.Clear()
        For Each c As DataColumn In ds.Tables(Tabella).Columns
            rptcListaTabelle.RootTable.Columns.Add(c.ColumnName)
        Next
        rptcListaTabelle.SetDataBinding(ds, Tabella)
        ColonnaCerca = Math.Min(ColonnaRicerca, ds.Tables(Tabella).Columns.Count) - 1
        ColonnaMostra = Math.Min(ColonnaVisualizza, ds.Tables(Tabella).Columns.Count) - 1
        UiGroupBox2.Text = "Cerca per " & rptcListaTabelle.RootTable.Columns(ColonnaCerca).Caption & "..."
        If rptcListaTabelle.RowCount > 0 Then rptcListaTabelle.Row = 0
        MostraValore()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub txtRicerca_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRicerca.TextChanged
        If rptcListaTabelle.RootTable.Columns.Count = 0 Then Exit Sub
        rptcListaTabelle.RootTable.FilterCondition = New GridEXFilterCondition(rptcListaTabelle.RootTable.Columns(ColonnaCerca), ConditionOperator.Contains, txtRicerca.Text)
        If rptcListaTabelle.RowCount > 0 Then rptcListaTabelle.Row = 0
        MostraValore()
    End Sub

    ' Il rigo corrente si legge dopo che la griglia ha finito di spostarsi.
    Private Sub rptcListaTabelle_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rptcListaTabelle.SelectionChanged
        If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf MostraValore))
    End Sub

    Private Sub MostraValore()
        Dim Riga As GridEXRow = rptcListaTabelle.GetRow()
        lblValore.Text = If(Riga Is Nothing, "", Riga.Cells(ColonnaMostra).Value & "")
    End Sub

    Private Sub cmdChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChiudi.Click
        Me.Close()
    End Sub

End Class
