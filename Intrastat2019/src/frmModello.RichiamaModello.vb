' Loads a saved INTRA declaration into the form and checks the VAT numbers in its detail grids.
' RichiamaModelloEsistente reads one M_INTRA_FRONTESPIZIO row by ID into option buttons,
' checkboxes and labels. It then opens the four INTRA-1 or INTRA-2 detail tables for the same ID,
' writes their row counts and amount totals to per-tab labels, and fills the data sets bound to
' the four grids. The TextChanged handlers copy those per-tab counts and totals into the header
' labels. ControlloCodiciIVA later colours the VAT cells of the grid on the selected tab.
Imports System.ComponentModel

Partial Public Class frmModello
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tipo_c1_a2 = "C" loads the INTRA-1 detail tables, and any other value loads the INTRA-2
    ''' ones. Any runtime error jumps to errori, where GestioneERRORE decides whether loading
    ''' resumes or stops.
    ''' </summary>
    Public Sub RichiamaModelloEsistente(ByVal rmID As Long, ByVal Tipo_c1_a2 As String)
        On Error GoTo errori
        Dim Condizione As String
        ' rmID is a Long, so the clause is a plain numeric comparison, for example " WHERE ID=42".
        ' The same clause filters the header and all four detail tables, so detail rows are
        ' matched by their ID column.
        Condizione = " WHERE ID=" & rmID

        Dim rs As ADODB.Recordset
        Dim rsB As ADODB.Recordset
        Dim rsDasommare As ADODB.Recordset
        rs = New ADODB.Recordset
        rsB = New ADODB.Recordset
        rsDasommare = New ADODB.Recordset

        Cursor.Current = Cursors.WaitCursor
        Me.Visible = True

        rs.Open("SELECT * FROM M_INTRA_FRONTESPIZIO " & Condizione & "", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)

        ' With no header row, the header controls keep their previous values, but the detail
        ' tables are still queried below.
        If rs.EOF = False Then

            lblID.Text = rs("ID").Value

            ' Any PERIODICITA other than "M" is treated as quarterly. A monthly model always
            ' selects optTrim3, whatever CONTENUTOELENCHI holds.
            If rs("PERIODICITA").Value = "M" Then
                optPeriodo1.Checked = True
                optPeriodo2.Checked = False
                udMese.Text = rs("PERIODO").Value
                ' ANNO is stored without the century, so a value of 19 is shown as 2019.
                lblAnno1.Text = "20" & rs("ANNO").Value
                optTrim1.Checked = False
                optTrim2.Checked = False
                optTrim3.Checked = True
            Else
                optPeriodo2.Checked = True
                optPeriodo1.Checked = False
                ' Only the last character of PERIODO is used as the quarter number; for example, a
                ' value ending in 3 shows quarter 3.
                udTrimestre.Text = Strings.Right(rs("PERIODO").Value, 1)
                lblAnno2.Text = "20" & rs("ANNO").Value

                ' CONTENUTOELENCHI "8" selects optTrim1, "9" selects optTrim2, and any other value
                ' selects optTrim3. A NULL value leaves the three options as they were.
                If Not IsDBNull(rs("CONTENUTOELENCHI").Value) Then
                    If rs("CONTENUTOELENCHI").Value = "8" Then
                        optTrim1.Checked = True
                        optTrim2.Checked = False
                        optTrim3.Checked = False
                    Else
                        If rs("CONTENUTOELENCHI").Value = "9" Then
                            optTrim1.Checked = False
                            optTrim2.Checked = True
                            optTrim3.Checked = False
                        Else
                            optTrim1.Checked = False
                            optTrim2.Checked = False
                            optTrim3.Checked = True
                        End If
                    End If
                End If

            End If

            ' Both boxes are cleared first because CASIPARTICOLARI encodes the two flags together:
            ' "7" sets only the first, "8" only cessation, and "9" both. NULL or any other code
            ' leaves both cleared.
            chkBarrareSeNoPrecMod.Checked = False
            chkCessazione.Checked = False
            If Not IsDBNull(rs("CASIPARTICOLARI").Value) Then
                If rs("CASIPARTICOLARI").Value = "7" Then
                    chkBarrareSeNoPrecMod.Checked = True
                    chkCessazione.Checked = False
                Else
                    If rs("CASIPARTICOLARI").Value = "8" Then
                        chkBarrareSeNoPrecMod.Checked = False
                        chkCessazione.Checked = True
                    Else
                        If rs("CASIPARTICOLARI").Value = "9" Then
                            chkBarrareSeNoPrecMod.Checked = True
                            chkCessazione.Checked = True
                        End If
                    End If
                End If
            End If

            ' These header counts and totals are provisional. When a detail table has rows, the
            ' TextChanged handlers overwrite them with the figures computed from that table.
            If Not IsDBNull(rs("NRIGHE1").Value) Then
                lblRighe1.Text = rs("NRIGHE1").Value
            End If
            If Not IsDBNull(rs("AMMONTARERIGHE1").Value) Then
                lblTot1.Text = rs("AMMONTARERIGHE1").Value
            End If
            If Not IsDBNull(rs("NRIGHE2").Value) Then
                lblRighe2.Text = rs("NRIGHE2").Value
            End If
            If Not IsDBNull(rs("AMMONTARERIGHE2").Value) Then
                lblTot2.Text = rs("AMMONTARERIGHE2").Value
            End If
            If Not IsDBNull(rs("NRIGHE3").Value) Then
                lblRighe3.Text = rs("NRIGHE3").Value
            End If
            If Not IsDBNull(rs("AMMONTARERIGHE3").Value) Then
                lblTot3.Text = rs("AMMONTARERIGHE3").Value
            End If
            If Not IsDBNull(rs("NRIGHE4").Value) Then
                lblRighe4.Text = rs("NRIGHE4").Value
            End If
            If Not IsDBNull(rs("AMMONTARERIGHE4").Value) Then
                lblTot4.Text = rs("AMMONTARERIGHE4").Value
            End If

            ' A reference number of 0 is shown as an empty label rather than "0". A NULL value
            ' leaves the label unchanged.
            If Not IsDBNull(rs("NRiferimento").Value) Then
                If rs("NRiferimento").Value <> 0 Then
                    lblNRiferimento.Text = rs("NRiferimento").Value
                Else
                    lblNRiferimento.Text = ""
                End If
            End If

            If Not IsDBNull(rs("TipoCompilazione").Value) Then
                cmbTipoCompilazione.Text = rs("TipoCompilazione").Value
            End If

        End If
        rs.Close()

        ' Each block below follows the same pattern. It opens a static cursor, fills the count and
        ' total when rows exist, and then fills the grid's data set. Tab indexes 1 to 4 are Bis,
        ' Ter, Quater and Quinquies, the same mapping ControlloCodiciIVA uses.
        If Tipo_c1_a2 = "C" Then
            'modelli c1
            rsB.Open("SELECT * FROM M_INTRA_1_BIS" & Condizione & "", Base, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If rsB.EOF = False Then
                ' MoveLast followed by MoveFirst makes the static cursor reach every row, so
                ' RecordCount is complete, and then puts the cursor back at the start for Fill.
                rsB.MoveLast()
                rsB.MoveFirst()

                ' Setting lblBisNR raises its TextChanged handler, which copies the count into
                ' lblRighe1 on the header.
                lblBisNR.Text = rsB.RecordCount
                tabModello.TabPages(1).Text = "Mod. INTRA-1 Bis (" & rsB.RecordCount & ")"
                rsDasommare.Open("SELECT SUM(C04AMMONTAREEURO) FROM M_INTRA_1_BIS" & Condizione & "", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
                ' SUM returns NULL when every amount is NULL, and then the total label keeps its
                ' earlier text.
                If Not IsDBNull(rsDasommare(0).Value) Then
                    lblBisAmmontare.Text = ArrotondaImporto(rsDasommare(0).Value)
                End If
                rsDasommare.Close()
            End If
            'riempio la dataset per vedere le cose in modalita' provvisoria
            daBis.Fill(dsBis, rsB, "M_INTRA_1_BIS")
            rptcListaBis.SetDataBinding(dsBis, "M_INTRA_1_BIS")

            rsB.Open("SELECT * FROM M_INTRA_1_TER" & Condizione & "", Base, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If rsB.EOF = False Then
                rsB.MoveLast()
                rsB.MoveFirst()
                lblTerNR.Text = rsB.RecordCount
                tabModello.TabPages(2).Text = "Mod. INTRA-1 Ter (" & rsB.RecordCount & ")"
                ' The Ter total is the sum of the rows not signed '-' minus the sum of the rows
                ' signed '-'. For example, 1000 unsigned and 200 signed '-' give 800. A NULL
                ' C07SEGNO is named in the first condition, so such rows count as positive.
                rsDasommare.Open("SELECT SUM(C08AMMONTAREEURO) FROM M_INTRA_1_TER" & Condizione & " AND (C07SEGNO<>'-' OR C07SEGNO IS NULL)", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
                ' Starting from "0" when only '-' rows exist lets the subtraction below work. For
                ' example, with a single '-' row of 350 the result is 0 - 350 = -350.
                If Not IsDBNull(rsDasommare(0).Value) Then
                    lblTerAmmontare.Text = ArrotondaImporto(rsDasommare(0).Value)
                Else
                    '14/06/2019
                    lblTerAmmontare.Text = "0"
                End If
                rsDasommare.Close()
                '14/06/2019
                rsDasommare.Open("SELECT SUM(C08AMMONTAREEURO) FROM M_INTRA_1_TER" & Condizione & " AND C07SEGNO='-'", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
                If Not IsDBNull(rsDasommare(0).Value) Then
                    ' CDbl parses the text ArrotondaImporto just wrote, so that text must read
                    ' back as a number in the current culture.
                    lblTerAmmontare.Text = ArrotondaImporto(CDbl(lblTerAmmontare.Text) - rsDasommare(0).Value)
                End If
                rsDasommare.Close()

            End If
            daTer.Fill(dsTer, rsB, "M_INTRA_1_TER")
            rptcListaTer.SetDataBinding(dsTer, "M_INTRA_1_TER")

            rsB.Open("SELECT * FROM M_INTRA_1_QUATER" & Condizione & "", Base, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If rsB.EOF = False Then
                rsB.MoveLast()
                rsB.MoveFirst()
                lblQuaterNR.Text = rsB.RecordCount
                tabModello.TabPages(3).Text = "Mod. INTRA-1 Quater (" & rsB.RecordCount & ")"
                rsDasommare.Open("SELECT SUM(C04AMMONTAREEURO) FROM M_INTRA_1_QUATER" & Condizione & "", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
                If Not IsDBNull(rsDasommare(0).Value) Then
                    lblQuaterAmmontare.Text = ArrotondaImporto(rsDasommare(0).Value)
                End If
                rsDasommare.Close()
            End If
            daQuater.Fill(dsQuater, rsB, "M_INTRA_1_QUATER")
            rptcListaQuater.SetDataBinding(dsQuater, "M_INTRA_1_QUATER")

            rsB.Open("SELECT * FROM M_INTRA_1_QUINQUIES" & Condizione & "", Base, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If rsB.EOF = False Then
                rsB.MoveLast()
                rsB.MoveFirst()
                lblQuinquiesNR.Text = rsB.RecordCount
                tabModello.TabPages(4).Text = "Mod. INTRA-1 Quinquies (" & rsB.RecordCount & ")"
                ' Quinquies totals C08AMMONTAREEURO with no sign split, unlike Ter. Bis and Quater
                ' total C04AMMONTAREEURO.
                rsDasommare.Open("SELECT SUM(C08AMMONTAREEURO) FROM M_INTRA_1_QUINQUIES" & Condizione & "", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
                If Not IsDBNull(rsDasommare(0).Value) Then
                    lblQuinquiesAmmontare.Text = ArrotondaImporto(rsDasommare(0).Value)
                End If
                rsDasommare.Close()
            End If
            daQuinquies.Fill(dsQuinquies, rsB, "M_INTRA_1_QUINQUIES")
            rptcListaQuinquies.SetDataBinding(dsQuinquies, "M_INTRA_1_QUINQUIES")
        Else
            'modelli c2
            rsB.Open("SELECT * FROM M_INTRA_2_BIS" & Condizione & "", Base, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If rsB.EOF = False Then
                rsB.MoveLast()
                rsB.MoveFirst()
                lblBisNR.Text = rsB.RecordCount
                tabModello.TabPages(1).Text = "Mod. INTRA-2 Bis (" & rsB.RecordCount & ")"
                rsDasommare.Open("SELECT SUM(C04AMMONTAREEURO) FROM M_INTRA_2_BIS" & Condizione & "", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
                If Not IsDBNull(rsDasommare(0).Value) Then
                    lblBisAmmontare.Text = ArrotondaImporto(rsDasommare(0).Value)
                End If
                rsDasommare.Close()
            End If
            'riempio la dataset per vedere le cose in modalita' provvisoria
            daBis.Fill(dsBis, rsB, "M_INTRA_2_BIS")
            rptcListaBis.SetDataBinding(dsBis, "M_INTRA_2_BIS")

            rsB.Open("SELECT * FROM M_INTRA_2_TER" & Condizione & "", Base, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If rsB.EOF = False Then
                rsB.MoveLast()
                rsB.MoveFirst()
                lblTerNR.Text = rsB.RecordCount
                tabModello.TabPages(2).Text = "Mod. INTRA-2 Ter (" & rsB.RecordCount & ")"
                ' This is the same signed total as the INTRA-1 Ter block: rows not marked '-',
                ' NULL signs included, minus the rows marked '-'.
                rsDasommare.Open("SELECT SUM(C08AMMONTAREEURO) FROM M_INTRA_2_TER" & Condizione & " AND (C07SEGNO<>'-' OR C07SEGNO IS NULL)", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
                If Not IsDBNull(rsDasommare(0).Value) Then
                    lblTerAmmontare.Text = ArrotondaImporto(rsDasommare(0).Value)
                Else
                    '14/06/2019
                    lblTerAmmontare.Text = "0"
                End If
                rsDasommare.Close()
                '14/06/2019
                rsDasommare.Open("SELECT SUM(C08AMMONTAREEURO) FROM M_INTRA_2_TER" & Condizione & " AND C07SEGNO='-'", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
                If Not IsDBNull(rsDasommare(0).Value) Then
                    lblTerAmmontare.Text = ArrotondaImporto(CDbl(lblTerAmmontare.Text) - rsDasommare(0).Value)
                End If
                rsDasommare.Close()


            End If
            daTer.Fill(dsTer, rsB, "M_INTRA_2_TER")
            rptcListaTer.SetDataBinding(dsTer, "M_INTRA_2_TER")

            rsB.Open("SELECT * FROM M_INTRA_2_QUATER" & Condizione & "", Base, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If rsB.EOF = False Then
                rsB.MoveLast()
                rsB.MoveFirst()
                lblQuaterNR.Text = rsB.RecordCount
                tabModello.TabPages(3).Text = "Mod. INTRA-2 Quater (" & rsB.RecordCount & ")"
                rsDasommare.Open("SELECT SUM(C04AMMONTAREEURO) FROM M_INTRA_2_QUATER" & Condizione & "", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
                If Not IsDBNull(rsDasommare(0).Value) Then
                    lblQuaterAmmontare.Text = ArrotondaImporto(rsDasommare(0).Value)
                End If
                rsDasommare.Close()
            End If
            daQuater.Fill(dsQuater, rsB, "M_INTRA_2_QUATER")
            rptcListaQuater.SetDataBinding(dsQuater, "M_INTRA_2_QUATER")

            rsB.Open("SELECT * FROM M_INTRA_2_QUINQUIES" & Condizione & "", Base, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If rsB.EOF = False Then
                rsB.MoveLast()
                rsB.MoveFirst()
                lblQuinquiesNR.Text = rsB.RecordCount
                tabModello.TabPages(4).Text = "Mod. INTRA-2 Quinquies (" & rsB.RecordCount & ")"
                rsDasommare.Open("SELECT SUM(C08AMMONTAREEURO) FROM M_INTRA_2_QUINQUIES" & Condizione & "", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
                If Not IsDBNull(rsDasommare(0).Value) Then
                    lblQuinquiesAmmontare.Text = ArrotondaImporto(rsDasommare(0).Value)
                End If
                rsDasommare.Close()
            End If
            daQuinquies.Fill(dsQuinquies, rsB, "M_INTRA_2_QUINQUIES")
            rptcListaQuinquies.SetDataBinding(dsQuinquies, "M_INTRA_2_QUINQUIES")
        End If

        Cursor.Current = Cursors.Default

        ' Exit Sub keeps a successful load from falling through into the error handler.
        Exit Sub

errori:
        ' Any answer other than "N" resumes at the statement after the failing one, so loading
        ' continues with the remaining tables.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " RichiamaModelloEsistente", False) <> "N" Then
            Resume Next
        End If
        ' On "N" loading stops: the open recordsets are closed and the cursor restored.
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        If rsB.State = ADODB.ObjectStateEnum.adStateOpen Then rsB.Close()
        If rsDasommare.State = ADODB.ObjectStateEnum.adStateOpen Then rsDasommare.Close()
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' The VAT check has no parameters. It works on the grid shown on the current tab, with a
    ''' column pair for each tab: 1 and 2 for Bis and Quater, 4 and 5 for Ter, and 5 and 6 for
    ''' Quinquies.
    ''' </summary>
    Private Sub ControlloCodiciIVA()
        Dim g As Janus.Windows.GridEX.GridEX = rptcListaBis
        Dim currentRow As Janus.Windows.GridEX.GridEXRow
        Dim PrimaColonna As Integer
        Dim SecondaColonna As Integer
        Dim contatore As Integer
        Dim ControlloVat As New clsControlloVAT2019.ControlloVat
        Dim ErrorePartitaIva As String
        Me.Cursor = Cursors.WaitCursor

        ' The Case numbers match the tab indexes whose captions RichiamaModelloEsistente sets.
        Select Case tabModello.SelectedIndex
            Case 1
                g = rptcListaBis
                PrimaColonna = 1
                SecondaColonna = 2
            Case 2
                g = rptcListaTer
                PrimaColonna = 4
                SecondaColonna = 5
            Case 3
                g = rptcListaQuater
                PrimaColonna = 1
                SecondaColonna = 2
            Case 4
                g = rptcListaQuinquies
                PrimaColonna = 5
                SecondaColonna = 6
        End Select

        If g.RowCount > 0 Then
            For contatore = 0 To g.RowCount - 1
                ' Setting Row moves the selection, so SelectedItems(0) gives the row just reached.
                ' The loop therefore ends with the last row selected.
                g.Row = contatore
                currentRow = g.SelectedItems(0).GetRow

                'check della partita IVA
                If Trim(currentRow.Cells(PrimaColonna).Value) <> "" And Trim(currentRow.Cells(SecondaColonna).Value) <> "" Then
                    If ControlloVat.ControlloPartitaIVA(currentRow.Cells(PrimaColonna).Value, currentRow.Cells(SecondaColonna).Value) Then
                        currentRow.Cells(PrimaColonna).FormatStyle.BackColor = Color.Green
                        currentRow.Cells(SecondaColonna).FormatStyle.BackColor = Color.Green
                    Else
                        If Len(ControlloVat.RestituisciErrorePIVA()) = 0 Then
                            currentRow.Cells(PrimaColonna).FormatStyle.BackColor = Color.Red
                            currentRow.Cells(SecondaColonna).FormatStyle.BackColor = Color.Red
                        Else
                            currentRow.Cells(PrimaColonna).FormatStyle.BackColor = Color.Yellow
                            currentRow.Cells(SecondaColonna).FormatStyle.BackColor = Color.Yellow
                        End If
                    End If
                Else
                    ' When only one cell of the pair holds text, that cell alone turns red. When
                    ' both are blank, neither is coloured.
                    If Trim(currentRow.Cells(PrimaColonna).Value) <> "" Then currentRow.Cells(PrimaColonna).FormatStyle.BackColor = Color.Red
                    If Trim(currentRow.Cells(SecondaColonna).Value) <> "" Then currentRow.Cells(SecondaColonna).FormatStyle.BackColor = Color.Red
                End If
                ' EndEdit commits the row after its cell styles change, before the loop moves to
                ' the next row.
                currentRow.EndEdit()
            Next
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' These eight handlers mirror each tab's total and row count into the matching header labels.
    ''' For example, a Ter total of 800 written to lblTerAmmontare also appears in lblTot2.
    ''' </summary>
    Private Sub lblBisAmmontare_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBisAmmontare.TextChanged
        lblTot1.Text = lblBisAmmontare.Text
    End Sub
    Private Sub lblTerAmmontare_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTerAmmontare.TextChanged
        lblTot2.Text = lblTerAmmontare.Text
    End Sub
    Private Sub lblQuaterAmmontare_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblQuaterAmmontare.TextChanged
        lblTot3.Text = lblQuaterAmmontare.Text
    End Sub
    Private Sub lblQuinquiesAmmontare_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblQuinquiesAmmontare.TextChanged
        lblTot4.Text = lblQuinquiesAmmontare.Text
    End Sub
    Private Sub lblBisNR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBisNR.TextChanged
        lblRighe1.Text = lblBisNR.Text
    End Sub
    Private Sub lblTerNR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTerNR.TextChanged
        lblRighe2.Text = lblTerNR.Text
    End Sub
    Private Sub lblQuaterNR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblQuaterNR.TextChanged
        lblRighe3.Text = lblQuaterNR.Text
    End Sub
    Private Sub lblQuinquiesNR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblQuinquiesNR.TextChanged
        lblRighe4.Text = lblQuinquiesNR.Text
    End Sub

    ''' <summary>
    ''' The body is empty, so e.Cancel stays False and the form's default help handling still runs.
    ''' </summary>
    Private Sub frmModello_HelpButtonClicked(sender As Object, e As CancelEventArgs) Handles Me.HelpButtonClicked

    End Sub
End Class
