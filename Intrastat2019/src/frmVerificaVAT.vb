' Checks the VAT codes in one of four grids on frmModello, chosen by a list code from "1" to "4",
' and lists the failing ones in this form's own grid. ControlloVAT must be called before the form
' is shown, because it stores the list code and model type that LanciaControlloVAT reads. The
' first Activated event runs the check once, and the recheck button clears the results and runs it
' again. Each code gets a format check and then an online check through
' clsControlloVAT2019.ControlloVat. Each failure goes through AggiungiRiga, and the totals are
' written back to a red or green label on frmModello.
Imports Janus.Windows.GridEX

Public Class frmVerificaVAT

    ''' <summary>
    ''' List code "1" to "4". It picks the source grid, the heading suffix and the summary label;
    ''' any other value falls back to the Bis grid and updates no label.
    ''' </summary>
    Private cLista As String
    ''' <summary>
    ''' Count of failing codes. It survives between runs and is reset only by the recheck button.
    ''' </summary>
    Private cPIVAErrate As Long = 0
    ''' <summary>
    ''' Set on the first activation so that later activations do not start the check again.
    ''' </summary>
    Dim FrmGiàAttiva As Boolean = False
    ''' <summary>
    ''' "C" makes the Bis check read the periodicity from column 13; any other value reads column
    ''' 15.
    ''' </summary>
    Private TipoModello As String

    ''' <summary>
    ''' Only builds the heading. For example, Lista "2", Periodicità "Mensile" and Periodo "03" give
    ''' "RSAzienda Modello Ter Mensile 03"; any other list code leaves the heading without a suffix.
    ''' </summary>
    Public Sub ControlloVAT(ByVal Lista As String, ByVal Modello As String, ByVal Periodicità As String, ByVal Periodo As String, _
                            ByVal RSAzienda As String, ByVal vTipoModello As String)
        cLista = Lista
        grpModello.Text = RSAzienda & " " & Modello
        TipoModello = vTipoModello
        Select Case cLista
            Case "1"
                grpModello.Text = grpModello.Text & " Bis " & Periodicità & " " & Periodo
            Case "2"
                grpModello.Text = grpModello.Text & " Ter " & Periodicità & " " & Periodo
            Case "3"
                grpModello.Text = grpModello.Text & " Quater " & Periodicità & " " & Periodo
            Case "4"
                grpModello.Text = grpModello.Text & " Quinquies " & Periodicità & " " & Periodo
        End Select

    End Sub

    Private Sub LanciaControlloVAT()
        Dim objControlloTotale As New clsControlloVAT2019.ControlloVat
        Dim rptcTmp As GridEX
        Dim i As Integer
        Dim cStato As String = ""
        Dim cCodiceIVA As String = ""
        Dim cMotivo As String = ""
        Dim myProgressivo As Long
        Dim cScrivere As Boolean = False
        Dim ServizioPIVAOFF As Boolean = False
        Dim myDrDettaglio As GridEXRow

        ' DoEvents inside the loop lets the form handle messages, so input is disabled to stop a
        ' click from starting a second run partway through.
        Me.Enabled = False
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Default grid, kept when cLista matches no case.
        rptcTmp = My.Forms.frmModello.rptcListaBis

        Select Case cLista
            Case "1"
                rptcTmp = My.Forms.frmModello.rptcListaBis
            Case "2"
                rptcTmp = My.Forms.frmModello.rptcListaTer
            Case "3"
                rptcTmp = My.Forms.frmModello.rptcListaQuater
            Case "4"
                rptcTmp = My.Forms.frmModello.rptcListaQuinquies
        End Select
        If rptcTmp.RowCount > 0 Then
            UiStatusBar1.Panels(0).Visible = True
            ' The maximum is one above the row count, and each row adds one, so with 10 rows the
            ' bar stops at 10 of 11 before it is hidden.
            UiStatusBar1.Panels(0).ProgressBarMaxValue = rptcTmp.RowCount + 1
            UiStatusBar1.Panels(0).ProgressBarMinValue = 0
            UiStatusBar1.Panels(0).ProgressBarValue = 0
            cScrivere = True
            For i = 0 To rptcTmp.RowCount - 1
                cScrivere = True
                myProgressivo = 0
                cStato = ""
                cCodiceIVA = ""
                cMotivo = ""
                ' Moving the current row also makes it the selected item, and the cells are then
                ' read through that selection.
                rptcTmp.Row = i
                myDrDettaglio = rptcTmp.SelectedItems(0).GetRow
                ' Column positions differ by grid: the state and code are in 1 and 2 for Bis and
                ' Quater, 4 and 5 for Ter, and 5 and 6 for Quinquies.
                Select Case rptcTmp.Name
                    Case "rptcListaBis"
                        myProgressivo = myDrDettaglio.Cells(0).Value
                        cStato = myDrDettaglio.Cells(1).Value
                        cCodiceIVA = myDrDettaglio.Cells(2).Value
                        cMotivo = ""

                        ' Bis rows whose periodicity is one of the two statistics-only monthly
                        ' values are skipped.
                        If TipoModello = "C" Then
                            If myDrDettaglio.Cells(13).Value = "Mensile solo dati statistici minore 20 milioni di euro" Then cScrivere = False
                            If myDrDettaglio.Cells(13).Value = "Mensile solo dati statistici maggiore 20 milioni di euro" Then cScrivere = False
                        Else
                            If myDrDettaglio.Cells(15).Value = "Mensile solo dati statistici minore 20 milioni di euro" Then cScrivere = False
                            If myDrDettaglio.Cells(15).Value = "Mensile solo dati statistici maggiore 20 milioni di euro" Then cScrivere = False

                        End If

                    Case "rptcListaQuater"
                        myProgressivo = myDrDettaglio.Cells(0).Value
                        cStato = myDrDettaglio.Cells(1).Value
                        cCodiceIVA = myDrDettaglio.Cells(2).Value
                        cMotivo = ""

                    Case "rptcListaTer"
                        myProgressivo = myDrDettaglio.Cells(0).Value
                        cStato = myDrDettaglio.Cells(4).Value
                        cCodiceIVA = myDrDettaglio.Cells(5).Value
                        cMotivo = ""

                    Case "rptcListaQuinquies"
                        myProgressivo = myDrDettaglio.Cells(0).Value
                        cStato = myDrDettaglio.Cells(5).Value
                        cCodiceIVA = myDrDettaglio.Cells(6).Value
                        cMotivo = ""
                        ' A Quinquies row is skipped only when both state and code are blank after
                        ' trimming.
                        If Trim(cStato & cCodiceIVA) = "" Then cScrivere = False

                End Select
                ' Skipped rows are not counted as wrong but are still part of RowCount, so they
                ' show up in the "Corretti" total.
                If cScrivere = True Then
                    ' If the format check fails, the online service is not called for that row.
                    If ControlloCodiceIVAEuropeo(cStato, cCodiceIVA) = False Then
                        cMotivo = "Codice IVA formalmente errato."
                        cPIVAErrate = cPIVAErrate + 1
                        AggiungiRiga(myProgressivo, cStato, cCodiceIVA, cMotivo)
                    Else
                        cMotivo = ""
                        If ServizioPIVAOFF = False Then
                            ' A false result counts the row as wrong, with the service's error
                            ' text as the reason, or a generic reason when that text is empty.
                            If objControlloTotale.ControlloPartitaIVA(cStato, cCodiceIVA) = False Then
                                If Len(objControlloTotale.RestituisciErrorePIVA) = 0 Then
                                    cMotivo = "Codice IVA errato."
                                Else
                                    cMotivo = objControlloTotale.RestituisciErrorePIVA
                                    ' Any of these three messages sets a local flag. From then on,
                                    ' every remaining row in this run skips the service and is
                                    ' recorded as wrong with the unavailable message.
                                    If cMotivo = "Servizio non disponibile, riprovare più tardi" Then ServizioPIVAOFF = True
                                    If cMotivo = "Timeout scaduto, riprovare più tardi" Then ServizioPIVAOFF = True
                                    If cMotivo = "Server occupato, riprovare più tardi" Then ServizioPIVAOFF = True

                                End If
                                cPIVAErrate = cPIVAErrate + 1
                                AggiungiRiga(myProgressivo, cStato, cCodiceIVA, cMotivo)
                            End If
                        Else
                            cMotivo = "Servizio non disponibile, riprovare più tardi"
                            cPIVAErrate = cPIVAErrate + 1
                            AggiungiRiga(myProgressivo, cStato, cCodiceIVA, cMotivo)
                        End If
                    End If
                End If

                UiStatusBar1.Panels(0).ProgressBarValue = UiStatusBar1.Panels(0).ProgressBarValue + 1
                System.Windows.Forms.Application.DoEvents()
            Next

            Select Case cLista
                Case "1"
                    ' The correct count is RowCount minus the errors, so 12 rows with 3 errors
                    ' gives "Errati: 3 Corretti: 9".
                    My.Forms.frmModello.lblControlloPIVA1.Text = "Codici iva controllati: " & rptcTmp.RowCount & " Errati: " & cPIVAErrate & " Corretti: " & rptcTmp.RowCount - cPIVAErrate
                    If cPIVAErrate > 0 Then
                        My.Forms.frmModello.lblControlloPIVA1.BackColor = Color.Red
                    Else
                        My.Forms.frmModello.lblControlloPIVA1.BackColor = Color.Green
                    End If
                Case "2"
                    My.Forms.frmModello.lblControlloPIVA2.Text = "Codici iva controllati: " & rptcTmp.RowCount & " Errati: " & cPIVAErrate & " Corretti: " & rptcTmp.RowCount - cPIVAErrate
                    If cPIVAErrate > 0 Then
                        My.Forms.frmModello.lblControlloPIVA2.BackColor = Color.Red
                    Else
                        My.Forms.frmModello.lblControlloPIVA2.BackColor = Color.Green
                    End If
                Case "3"
                    My.Forms.frmModello.lblControlloPIVA3.Text = "Codici iva controllati: " & rptcTmp.RowCount & " Errati: " & cPIVAErrate & " Corretti: " & rptcTmp.RowCount - cPIVAErrate
                    If cPIVAErrate > 0 Then
                        My.Forms.frmModello.lblControlloPIVA3.BackColor = Color.Red
                    Else
                        My.Forms.frmModello.lblControlloPIVA3.BackColor = Color.Green
                    End If
                Case "4"
                    My.Forms.frmModello.lblControlloPIVA4.Text = "Codici iva controllati: " & rptcTmp.RowCount & " Errati: " & cPIVAErrate & " Corretti: " & rptcTmp.RowCount - cPIVAErrate
                    If cPIVAErrate > 0 Then
                        My.Forms.frmModello.lblControlloPIVA4.BackColor = Color.Red
                    Else
                        My.Forms.frmModello.lblControlloPIVA4.BackColor = Color.Green
                    End If
            End Select
            ' Resets the bar so that a later run starts from zero.
            UiStatusBar1.Panels(0).ProgressBarValue = 0
            UiStatusBar1.Panels(0).Visible = False
        End If

        Me.Enabled = True
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Appends one result row in the column order progressivo, state, code, name, reason. It looks
    ''' up the name first so the row can show it.
    ''' </summary>
    Public Sub AggiungiRiga(ByVal ProgressivoErrato As Long, ByVal StatoErrato As String, ByVal CodiceIVAErrato As String, ByVal Motivazione As String)
        Dim rptrExtraRow As Janus.Windows.GridEX.GridEXRow
        Dim rstTemp As New ADODB.Recordset
        Dim Denominazione As String = ""

        ' Errors from the lookup or the grid are sent to the handler at the end.
        On Error GoTo ERR_AggiungiRiga

        ' The lookup runs only when both state and code are non-blank; otherwise the name column
        ' stays empty.
        If Trim(StatoErrato) <> "" And Trim(CodiceIVAErrato) <> "" Then
            ' Single quotes are doubled so that an apostrophe cannot end the SQL literal. Only the
            ' first matching record on the Base connection is used.
            rstTemp.Open("SELECT DENOMINAZIONE FROM [ANA_CLI_FOR] WHERE CODICESTATO='" & Replace(StatoErrato, "'", "''") & "' AND CODICEIVA='" & Replace(CodiceIVAErrato, "'", "''") & "'", Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            If rstTemp.EOF = False Then
                ' A null name keeps the empty default.
                If Not IsDBNull(rstTemp.Fields("DENOMINAZIONE").Value) Then
                    Denominazione = rstTemp.Fields("DENOMINAZIONE").Value
                End If
            End If
            rstTemp.Close()
        End If
        rptrExtraRow = rptcListaCodiciIVAErrati.AddItem(rptcListaCodiciIVAErrati.RootTable)
        rptrExtraRow.BeginEdit()
        rptrExtraRow.Cells(0).Value = ProgressivoErrato
        rptrExtraRow.Cells(1).Value = StatoErrato
        rptrExtraRow.Cells(2).Value = CodiceIVAErrato
        rptrExtraRow.Cells(3).Value = Denominazione
        rptrExtraRow.Cells(4).Value = Motivazione
        rptrExtraRow.EndEdit()
        Exit Sub

ERR_AggiungiRiga:
        ' When GestioneERRORE returns anything other than "N", execution resumes at the statement
        ' after the failing one, so a row can still be added with some cells unset. Otherwise the
        ' sub ends.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " AggiungiRiga", False) <> "N" Then Resume Next
    End Sub

    ''' <summary>
    ''' Activated fires each time the form regains focus, so the flag limits the automatic check to
    ''' the first time.
    ''' </summary>
    Private Sub frmVerificaVAT_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If FrmGiàAttiva = False Then
            FrmGiàAttiva = True
            LanciaControlloVAT()
        End If
    End Sub

    Private Sub cmdEsci_Click(sender As Object, e As EventArgs) Handles cmdEsci.Click
        Me.Close()
    End Sub

    Private Sub frmVerificaVAT_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Uses the form heading as the print document name and the page header, puts the short date in
    ''' the footer, sets landscape, and opens frmPrintPreview on it.
    ''' </summary>
    Private Sub cmdStampa_Click(sender As Object, e As EventArgs) Handles cmdStampa.Click
        Dim strTemp As String
        Dim frmTmp As frmPrintPreview

        strTemp = grpModello.Text

        printDocument.DocumentName = strTemp
        printDocument.PageHeaderCenter = strTemp
        printDocument.PageFooterCenter = FormatDateTime(Now, DateFormat.ShortDate)
        printDocument.DefaultPageSettings.Landscape = True
        frmTmp = New frmPrintPreview
        frmTmp.Show(printDocument, Me, Me.Text)

    End Sub

    Private Sub cmdRicontrolla_Click(sender As Object, e As EventArgs) Handles cmdRicontrolla.Click
        ' The grid and the counter are both cleared first; without this, a new run would add to
        ' the old rows and totals.
        rptcListaCodiciIVAErrati.ClearItems()
        cPIVAErrate = 0
        LanciaControlloVAT()
    End Sub

    Private Sub frmVerificaVAT_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
