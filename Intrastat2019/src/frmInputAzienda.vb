Imports Janus.Windows.GridEX

''' <summary>
''' Elenco Aziende: apre l'azienda scelta o una nuova in frmGestioneModello e si chiude; la
''' chiusura di frmGestioneModello la riapre. Chiusa senza altre finestre aperte, termina il programma.
''' </summary>
Public Class frmInputAzienda

    Private Sub frmInputAzienda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rs As New ADODB.Recordset
        Dim Denominazione As String

        rptcListaAziende.RootTable.Columns.Clear()
        rptcListaAziende.RootTable.Columns.Add("Codice")
        rptcListaAziende.RootTable.Columns("Codice").Visible = False
        rptcListaAziende.RootTable.Columns.Add("Partita IVA")
        rptcListaAziende.RootTable.Columns(1).Width = 30
        rptcListaAziende.RootTable.Columns.Add("Denominazione")
        rptcListaAziende.ClearItems()

        rs.Open("SELECT CodiceAna, RagioneSociale, Nome, PartitaIVA FROM Anagrafiche ORDER BY RagioneSociale, Nome", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
        Do Until rs.EOF
            ' Per una persona fisica RagioneSociale è il cognome, seguito dal nome.
            Denominazione = Trim(rs("RagioneSociale").Value & " " & rs("Nome").Value)
            rptcListaAziende.AddItem(New Object() {rs("CodiceAna").Value & "", rs("PartitaIVA").Value & "", Denominazione})
            rs.MoveNext()
        Loop
        rs.Close()
        If rptcListaAziende.RowCount > 0 Then rptcListaAziende.Row = 0
    End Sub

    Private Sub cmdApri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApri.Click
        If rptcListaAziende.RowCount = 0 Then Exit Sub
        ApriAzienda(rptcListaAziende.SelectedItems(0).GetRow.Cells(0).Value)
    End Sub

    Private Sub rptcListaAziende_RowDoubleClick(ByVal sender As Object, ByVal e As RowActionEventArgs) Handles rptcListaAziende.RowDoubleClick
        ApriAzienda(e.Row.Cells(0).Value)
    End Sub

    Private Sub cmdNuova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuova.Click
        ApriAzienda("")
    End Sub

    Private Sub cmdEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEsci.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' frmGestioneModello si apre prima della chiusura di questa finestra, così il programma resta aperto.
    ''' </summary>
    Private Sub ApriAzienda(ByVal Codice As String)
        CodAnaAzienda = Codice
        frmGestioneModello.Show()
        Me.Close()
    End Sub

End Class
