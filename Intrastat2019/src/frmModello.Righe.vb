Imports Janus.Windows.GridEX

Partial Public Class frmModello
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scrive un rigo nella tabella legata alla griglia (quella che Salva legge): il valore k va nella
    ''' colonna k (la 0 è il "Prog." nascosto). Modifica False aggiunge un rigo, True sostituisce quello
    ''' selezionato. Le colonne senza valore restano vuote, tranne il tipo di compilazione del Bis
    ''' INTRA-2 che è in Dato(16). Totali e titolo della scheda seguono, fuori dall'importazione.
    ''' </summary>
    Public Sub AggiungiRiga(ByVal Griglia As GridEX, ByVal Modifica As Boolean, ByVal ParamArray Valori() As Object)
        Dim Tabella As DataTable = TabellaDi(Griglia)
        Dim Riga As DataRow = If(Modifica, Griglia.GetRow().DataRow, Tabella.NewRow())
        Dim Colonna As DataColumn
        Dim v As Object
        For k As Integer = 1 To Griglia.RootTable.Columns.Count - 1
            Colonna = Tabella.Columns(Griglia.RootTable.Columns(k).DataMember)
            If k <= Valori.Length Then
                v = Valori(k - 1)
            ElseIf Colonna.ColumnName = "TipoCompilazione" Then
                v = Dato(16)
            Else
                v = ""
            End If
            If Colonna.DataType Is GetType(String) Then
                Riga(Colonna) = v & ""
            ElseIf Colonna.DataType Is GetType(Date) Then
                Riga(Colonna) = If(IsDate(v), CDate(v), CObj(DBNull.Value))
            Else
                Riga(Colonna) = If(IsNumeric(v), Convert.ChangeType(CDbl(v), Colonna.DataType), DBNull.Value)
            End If
        Next
        If Not Modifica Then
            Riga(Griglia.RootTable.Columns(0).DataMember) = Griglia.RowCount + 1
            Tabella.Rows.Add(Riga)
            Griglia.Row = Griglia.RowCount - 1
        End If
        If Not InsRigoDaImportazione Then CalcolaTotali(Griglia, DatoImportoVecchio, DatoImportoNuovo)
    End Sub

    ''' <summary>
    ''' Copia il rigo selezionato in Dato(2)... (colonna k in Dato(k + 1)), come lo leggono le Rigo(True, ...)
    ''' delle finestre dei righi; il tipo di compilazione del Bis INTRA-2 finisce così in Dato(16).
    ''' </summary>
    Public Sub RiempiDati(ByVal Griglia As GridEX)
        Dim Riga As GridEXRow = Griglia.GetRow()
        SvuotaDati()
        For k As Integer = 1 To Griglia.RootTable.Columns.Count - 1
            Dato(k + 1) = Riga.Cells(k).Value & ""
        Next
    End Sub

    Public Sub SvuotaDati()
        For i As Integer = 0 To UBound(Dato)
            Dato(i) = ""
        Next
    End Sub

    Public Sub EliminaRiga(ByVal Griglia As GridEX)
        Dim Riga As GridEXRow = Griglia.GetRow()
        If Riga Is Nothing Then Exit Sub
        ' Importo del rigo: colonna 3 nel Bis e nel Quater, 7 nel Ter (negativo col segno "-") e nel Quinquies.
        Dim k As Integer = If(Griglia Is rptcListaBis Or Griglia Is rptcListaQuater, 3, 7)
        Dim Importo As Double = ImportoConSegno(Riga.Cells(k).Value & "", If(Griglia Is rptcListaTer, Riga.Cells(6).Value & "", ""))
        Riga.DataRow.Delete()
        CalcolaTotali(Griglia, Importo, 0)
    End Sub

    Public Sub EliminaQuadro(ByVal Griglia As GridEX)
        For Each Riga As DataRow In TabellaDi(Griglia).Select()
            Riga.Delete()
        Next
        CalcolaTotali(Griglia, 0, 0, True)
    End Sub

    ''' <summary>La tabella del DataSet di quella sezione, per il tipo di modello aperto.</summary>
    Private Function TabellaDi(ByVal Griglia As GridEX) As DataTable
        Dim ds As DataSet = dsBis
        Dim Quadro As String = "BIS"
        Select Case Griglia.Name
            Case "rptcListaTer" : ds = dsTer : Quadro = "TER"
            Case "rptcListaQuater" : ds = dsQuater : Quadro = "QUATER"
            Case "rptcListaQuinquies" : ds = dsQuinquies : Quadro = "QUINQUIES"
        End Select
        Return ds.Tables("M_INTRA_" & If(TipoModello = "C", "1", "2") & "_" & Quadro)
    End Function

    ''' <summary>Mensile: si sceglie il mese; trimestrale: il trimestre e il contenuto degli elenchi.</summary>
    Private Sub optPeriodo_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optPeriodo1.CheckedChanged, optPeriodo2.CheckedChanged
        udMese.Enabled = optPeriodo1.Checked
        udTrimestre.Enabled = optPeriodo2.Checked
        optTrim1.Enabled = optPeriodo2.Checked
        optTrim2.Enabled = optPeriodo2.Checked
        optTrim3.Enabled = optPeriodo2.Checked
    End Sub

    ' Il doppio clic su un rigo fa quel che fa il comando "Modifica Rigo".
    Private Sub rptcLista_RowDoubleClick(ByVal sender As Object, ByVal e As RowActionEventArgs) Handles rptcListaBis.RowDoubleClick, rptcListaTer.RowDoubleClick, rptcListaQuater.RowDoubleClick, rptcListaQuinquies.RowDoubleClick
        uiCommandManagerStandard_CommandClick(sender, New Janus.Windows.UI.CommandBars.CommandEventArgs(uiCommandManagerStandard.Commands("cmdModifica")))
    End Sub

End Class
