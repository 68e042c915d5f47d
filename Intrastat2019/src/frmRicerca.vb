' Shows a searchable grid of codes from one database table, or the company's saved INTRA models,
' and passes the user's choice out through the RisultatoRicerca variables. The caller first calls
' CostruisciRicerca with a table key and then shows the form. That call records the key in
' TabellaRicerca, resets the Nuovo state, and rebuilds the grid's columns and rows from the
' connection Base. Typing in txtFiltro narrows the rows using a hidden fulltext column that every
' branch builds. Each exit (OK, double-click, Cancel or Nuovo) disposes the form, so callers must
' read the result variables rather than the grid.
Imports ADODB
Imports Janus.Windows.GridEX

''' <summary>
''' Lookup dialog. CostruisciRicerca fills the grid for one table key. OK or a double-click writes
''' the chosen row's cells to RisultatoRicerca (and, for some tables, RisultatoRicerca1 to 3), then
''' closes and disposes the form.
''' </summary>
Public Class frmRicerca

    ''' <summary>
    ''' Set by CostruisciRicerca and read again on OK and double-click to decide which cells are
    ''' returned. It must hold the same string as the Case key that built the grid.
    ''' </summary>
    Dim TabellaRicerca As String

    ''' <summary>
    ''' Runs on every keystroke and assigns a new root-table filter, replacing the previous one
    ''' rather than adding to it, so only the latest text in the box applies.
    ''' </summary>
    Private Sub txtFiltro_TextChanged(sender As Object, e As System.EventArgs) Handles txtFiltro.TextChanged

        Dim filterCondition As Janus.Windows.GridEX.GridEXFilterCondition
        ' Every branch of CostruisciRicerca adds a hidden column keyed "fulltext". Filtering on it
        ' matches the typed text anywhere in the joined code and description, not in one column
        ' only.
        Dim column As GridEXColumn = rptcListaCerca.RootTable.Columns("fulltext")
        Dim condition As ConditionOperator = ConditionOperator.Contains
        filterCondition = New GridEXFilterCondition(column, condition, txtFiltro.Text)
        ' With Contains, typing "ab" keeps any row whose fulltext holds "ab" anywhere, so a code
        ' fragment or a word from the description both match.
        rptcListaCerca.RootTable.FilterCondition = filterCondition


    End Sub


    ''' <summary>
    ''' The caller must call this before showing the form. A key that matches no Case still sets
    ''' TabellaRicerca but leaves the grid untouched, and OK then returns cell 0 of whatever rows
    ''' are present. Only the Modelli branch uses cParametro, as the TIPO filter.
    ''' </summary>
    Public Sub CostruisciRicerca(ByVal cTabellaRicerca As String, Optional cParametro As String = "")
        Dim rs As New ADODB.Recordset
        ' Dim oCampi(5) gives indexes 0 to 5, six slots, which is what the Modelli branch fills.
        ' Each field is overwritten on every row, so no value carries over from the previous
        ' record.
        Dim oCampi(5) As String

        TabellaRicerca = cTabellaRicerca
        ' These are reset on every call, so the Nuovo button and InserisciNuovo stay off unless
        ' the Modelli branch shows the button again and the user presses it.
        cmdNuovo.Visible = False
        InserisciNuovo = False
        Select Case TabellaRicerca
            Case "NOMENCLATURA_COMBINATA"
                Dim da2 As New System.Data.OleDb.OleDbDataAdapter
                Dim ds2 As New DataSet
                Me.Text = "Tabella Nomenclature combinate"
                rptcListaCerca.RootTable.Columns.Clear()
                ' This is the only bound branch. Its rows come from a DataSet instead of AddItem,
                ' so the grid shows the query's rows in ID order.
                rptcListaCerca.BoundMode = BoundMode.Bound
                rptcListaCerca.RootTable.HeaderLines = 1
                rptcListaCerca.RootTable.Columns.Add("Codice")
                rptcListaCerca.RootTable.Columns(0).Width = 30
                ' An ascending indicator with AllowSort False shows an arrow in the header, but
                ' clicking it does not reorder the rows, so the ORDER BY ID from the query stays
                ' in force.
                rptcListaCerca.RootTable.Columns(0).SortIndicator = SortIndicator.Ascending
                rptcListaCerca.RootTable.Columns(0).AllowSort = False
                rptcListaCerca.RootTable.Columns.Add("Descrizione")
                rptcListaCerca.RootTable.Columns(1).SortIndicator = SortIndicator.Ascending
                rptcListaCerca.RootTable.Columns(1).AllowSort = False

                rptcListaCerca.RootTable.Columns.Add("fulltext")
                rptcListaCerca.RootTable.Columns("fulltext").Visible = False
                Cursor.Current = Cursors.WaitCursor
                ' Here the table provides its own FULLTEXT field, so the filter searches whatever
                ' is stored there instead of a join built in code as the other branches do.
                rs.Open("SELECT CODICE, DESCRIZIONE, FULLTEXT FROM NOMENCLATURA_COMBINATA ORDER BY ID", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
                ' OleDbDataAdapter.Fill accepts an ADODB Recordset and copies its rows into a
                ' DataTable. The table name given here must match the data member passed to
                ' SetDataBinding on the next line.
                da2.Fill(ds2, rs, "NOMENCLATURA_COMBINATA")
                rptcListaCerca.SetDataBinding(ds2, "NOMENCLATURA_COMBINATA")


                ' The rows have already been copied, so any error from Close is swallowed and does
                ' not stop the loaded grid from being shown.
                Try

                    rs.Close()

                Catch ex As Exception

                End Try
                rs = Nothing

                ' Selecting the first row lets OK work without a click, since cmdOk_Click reads
                ' SelectedItems(0). An empty table leaves no row selected, and OK then just
                ' returns.
                If rptcListaCerca.RowCount > 0 Then rptcListaCerca.Row = 0
                Cursor.Current = Cursors.Default
                Me.Enabled = True
            ' The STATO, PROVINCE, SEZIONI_DOGANALI, MODO_TRASP, NATURA_TRANS and CODICE_SERVIZIO
            ' branches all repeat this pattern: an unbound grid, CODICE and DESCRIZIONE read from
            ' the table, NULLs turned into empty strings, and a hidden third cell that joins the
            ' two with a space.
            Case "PAESI_INTERNAZIONALI"
                Me.Text = "Tabella Stati"
                rptcListaCerca.BoundMode = BoundMode.Unbound
                rptcListaCerca.RootTable.Columns.Clear()
                rptcListaCerca.RootTable.HeaderLines = 1
                rptcListaCerca.RootTable.Columns.Add("Codice")
                rptcListaCerca.RootTable.Columns(0).Width = 30
                rptcListaCerca.RootTable.Columns.Add("Descrizione")
                rptcListaCerca.RootTable.Columns.Add("fulltext")
                rptcListaCerca.RootTable.Columns("fulltext").Visible = False
                ' ClearItems removes rows added in unbound mode, so a second call to
                ' CostruisciRicerca on the same form does not mix rows from two tables.
                rptcListaCerca.ClearItems()
                ' A forward-only, read-only cursor is enough because the rows are read once, in
                ' order, and copied into the grid. SELECT * only needs CODICE and DESCRIZIONE to
                ' exist.
                rs.Open("SELECT * FROM [PAESI_INTERNAZIONALI] ORDER BY CODICE", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
                Do While rs.EOF = False
                    ' A NULL field becomes an empty string, so neither the string slot nor the
                    ' fulltext join ever receives DBNull.
                    If Not IsDBNull(rs("CODICE").Value) Then
                        oCampi(0) = rs("CODICE").Value
                    Else
                        oCampi(0) = ""
                    End If

                    If Not IsDBNull(rs("DESCRIZIONE").Value) Then
                        oCampi(1) = rs("DESCRIZIONE").Value
                    Else
                        oCampi(1) = ""
                    End If

                    ' Cell order must match the column order added above: code, description,
                    ' fulltext. The OK handlers read Cells(0) as the code, so code "AB" with
                    ' description "XY" returns "AB" and is found by filtering on "AB XY".
                    rptcListaCerca.AddItem(New Object() {oCampi(0), oCampi(1), oCampi(0) & " " & oCampi(1)})
                    rs.MoveNext()
                Loop
                rs.Close()
                If rptcListaCerca.RowCount > 0 Then rptcListaCerca.Row = 0
                Cursor.Current = Cursors.Default
                Me.Enabled = True
            ' This uses the same layout and null handling as PAESI_INTERNAZIONALI, but reads from
            ' the STATO table and shows a different window title.
            Case "STATO"
                Me.Text = "Tabella Stati UE"
                rptcListaCerca.BoundMode = BoundMode.Unbound
                rptcListaCerca.RootTable.Columns.Clear()
                rptcListaCerca.RootTable.HeaderLines = 1
                rptcListaCerca.RootTable.Columns.Add("Codice")
                rptcListaCerca.RootTable.Columns(0).Width = 30
                rptcListaCerca.RootTable.Columns.Add("Descrizione")
                rptcListaCerca.RootTable.Columns.Add("fulltext")
                rptcListaCerca.RootTable.Columns("fulltext").Visible = False
                rptcListaCerca.ClearItems()
                rs.Open("SELECT * FROM [STATO] ORDER BY CODICE", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
                Do While rs.EOF = False
                    If Not IsDBNull(rs("CODICE").Value) Then
                        oCampi(0) = rs("CODICE").Value
                    Else
                        oCampi(0) = ""
                    End If

                    If Not IsDBNull(rs("DESCRIZIONE").Value) Then
                        oCampi(1) = rs("DESCRIZIONE").Value
                    Else
                        oCampi(1) = ""
                    End If

                    rptcListaCerca.AddItem(New Object() {oCampi(0), oCampi(1), oCampi(0) & " " & oCampi(1)})
                    rs.MoveNext()
                Loop
                rs.Close()
                If rptcListaCerca.RowCount > 0 Then rptcListaCerca.Row = 0
                Cursor.Current = Cursors.Default
                Me.Enabled = True

            ' This uses the same two-column layout, filled from PROVINCE and ordered by CODICE.
            Case "PROVINCE"
                Me.Text = "Tabella Province Italiane"
                rptcListaCerca.BoundMode = BoundMode.Unbound
                rptcListaCerca.RootTable.Columns.Clear()
                rptcListaCerca.RootTable.HeaderLines = 1
                rptcListaCerca.RootTable.Columns.Add("Codice")
                rptcListaCerca.RootTable.Columns(0).Width = 30
                rptcListaCerca.RootTable.Columns.Add("Descrizione")
                rptcListaCerca.RootTable.Columns.Add("fulltext")
                rptcListaCerca.RootTable.Columns("fulltext").Visible = False
                rptcListaCerca.ClearItems()
                rs.Open("SELECT * FROM [PROVINCE] ORDER BY CODICE", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
                Do While rs.EOF = False
                    If Not IsDBNull(rs("CODICE").Value) Then
                        oCampi(0) = rs("CODICE").Value
                    Else
                        oCampi(0) = ""
                    End If

                    If Not IsDBNull(rs("DESCRIZIONE").Value) Then
                        oCampi(1) = rs("DESCRIZIONE").Value
                    Else
                        oCampi(1) = ""
                    End If

                    rptcListaCerca.AddItem(New Object() {oCampi(0), oCampi(1), oCampi(0) & " " & oCampi(1)})
                    rs.MoveNext()
                Loop
                rs.Close()
                If rptcListaCerca.RowCount > 0 Then rptcListaCerca.Row = 0
                Cursor.Current = Cursors.Default
                Me.Enabled = True


            ' This uses the same two-column layout, filled from SEZIONI_DOGANALI.
            Case "SEZIONI_DOGANALI"
                Me.Text = "Sezioni doganali"
                rptcListaCerca.BoundMode = BoundMode.Unbound
                rptcListaCerca.RootTable.Columns.Clear()
                rptcListaCerca.RootTable.HeaderLines = 1
                rptcListaCerca.RootTable.Columns.Add("Codice")
                rptcListaCerca.RootTable.Columns(0).Width = 30
                rptcListaCerca.RootTable.Columns.Add("Descrizione")
                rptcListaCerca.RootTable.Columns.Add("fulltext")
                rptcListaCerca.RootTable.Columns("fulltext").Visible = False
                rptcListaCerca.ClearItems()
                rs.Open("SELECT * FROM [SEZIONI_DOGANALI] ORDER BY CODICE", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
                Do While rs.EOF = False
                    If Not IsDBNull(rs("CODICE").Value) Then
                        oCampi(0) = rs("CODICE").Value
                    Else
                        oCampi(0) = ""
                    End If

                    If Not IsDBNull(rs("DESCRIZIONE").Value) Then
                        oCampi(1) = rs("DESCRIZIONE").Value
                    Else
                        oCampi(1) = ""
                    End If

                    rptcListaCerca.AddItem(New Object() {oCampi(0), oCampi(1), oCampi(0) & " " & oCampi(1)})
                    rs.MoveNext()
                Loop
                rs.Close()
                If rptcListaCerca.RowCount > 0 Then rptcListaCerca.Row = 0
                Cursor.Current = Cursors.Default
                Me.Enabled = True

            ' This uses the same two-column layout, filled from MODO_TRASP.
            Case "MODO_TRASP"
                Me.Text = "Tabella Modo di trasporto"
                rptcListaCerca.BoundMode = BoundMode.Unbound
                rptcListaCerca.RootTable.Columns.Clear()
                rptcListaCerca.RootTable.HeaderLines = 1
                rptcListaCerca.RootTable.Columns.Add("Codice")
                rptcListaCerca.RootTable.Columns(0).Width = 30
                rptcListaCerca.RootTable.Columns.Add("Descrizione")
                rptcListaCerca.RootTable.Columns.Add("fulltext")
                rptcListaCerca.RootTable.Columns("fulltext").Visible = False
                rptcListaCerca.ClearItems()
                rs.Open("SELECT * FROM [MODO_TRASP] ORDER BY CODICE", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
                Do While rs.EOF = False
                    If Not IsDBNull(rs("CODICE").Value) Then
                        oCampi(0) = rs("CODICE").Value
                    Else
                        oCampi(0) = ""
                    End If

                    If Not IsDBNull(rs("DESCRIZIONE").Value) Then
                        oCampi(1) = rs("DESCRIZIONE").Value
                    Else
                        oCampi(1) = ""
                    End If

                    rptcListaCerca.AddItem(New Object() {oCampi(0), oCampi(1), oCampi(0) & " " & oCampi(1)})
                    rs.MoveNext()
                Loop
                rs.Close()
                If rptcListaCerca.RowCount > 0 Then rptcListaCerca.Row = 0
                Cursor.Current = Cursors.Default
                Me.Enabled = True


            ' Three columns are visible here. CODICEA is shown first and is what OK returns as
            ' Cells(0); CODICE is shown third but drives the ORDER BY. The list is therefore
            ' sorted by a column other than the one returned.
            Case "COND_CONS"
                Me.Text = "Tabella Condizioni di consegna"
                rptcListaCerca.BoundMode = BoundMode.Unbound
                rptcListaCerca.RootTable.Columns.Clear()
                rptcListaCerca.RootTable.HeaderLines = 1
                rptcListaCerca.RootTable.Columns.Add("Codice (A)")
                rptcListaCerca.RootTable.Columns(0).Width = 30
                rptcListaCerca.RootTable.Columns.Add("Descrizione")
                rptcListaCerca.RootTable.Columns.Add("Codide")
                ' The width applies only to the third column, which holds CODICE; the description
                ' column keeps the grid's default width.
                rptcListaCerca.RootTable.Columns(2).Width = 15
                rptcListaCerca.RootTable.Columns.Add("fulltext")
                rptcListaCerca.RootTable.Columns("fulltext").Visible = False
                rptcListaCerca.ClearItems()
                rs.Open("SELECT * FROM [COND_CONS] ORDER BY CODICE", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
                Do While rs.EOF = False
                    If Not IsDBNull(rs("CODICEA").Value) Then
                        oCampi(0) = rs("CODICEA").Value
                    Else
                        oCampi(0) = ""
                    End If

                    If Not IsDBNull(rs("DESCRIZIONE").Value) Then
                        oCampi(1) = rs("DESCRIZIONE").Value
                    Else
                        oCampi(1) = ""
                    End If

                    If Not IsDBNull(rs("CODICE").Value) Then
                        oCampi(2) = rs("CODICE").Value
                    Else
                        oCampi(2) = ""
                    End If


                    ' Fulltext joins all three values with spaces, so the filter matches either
                    ' code or the description.
                    rptcListaCerca.AddItem(New Object() {oCampi(0), oCampi(1), oCampi(2), oCampi(0) & " " & oCampi(1) & " " & oCampi(2)})
                    rs.MoveNext()
                Loop
                rs.Close()
                rs = Nothing
                If rptcListaCerca.RowCount > 0 Then rptcListaCerca.Row = 0
                Cursor.Current = Cursors.Default
                Me.Enabled = True

            ' This uses the same two-column layout, filled from NATURA_TRANS.
            Case "NATURA_TRANS"
                Me.Text = "Tabella Natura della tranzazione"
                rptcListaCerca.BoundMode = BoundMode.Unbound
                rptcListaCerca.RootTable.Columns.Clear()
                rptcListaCerca.RootTable.HeaderLines = 1
                rptcListaCerca.RootTable.Columns.Add("Codice")
                rptcListaCerca.RootTable.Columns(0).Width = 30
                rptcListaCerca.RootTable.Columns.Add("Descrizione")
                rptcListaCerca.RootTable.Columns.Add("fulltext")
                rptcListaCerca.RootTable.Columns("fulltext").Visible = False
                rptcListaCerca.ClearItems()
                rs.Open("SELECT * FROM [NATURA_TRANS] ORDER BY CODICE", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
                Do While rs.EOF = False
                    If Not IsDBNull(rs("CODICE").Value) Then
                        oCampi(0) = rs("CODICE").Value
                    Else
                        oCampi(0) = ""
                    End If

                    If Not IsDBNull(rs("DESCRIZIONE").Value) Then
                        oCampi(1) = rs("DESCRIZIONE").Value
                    Else
                        oCampi(1) = ""
                    End If


                    rptcListaCerca.AddItem(New Object() {oCampi(0), oCampi(1), oCampi(0) & " " & oCampi(1)})
                    rs.MoveNext()
                Loop
                rs.Close()
                rs = Nothing
                If rptcListaCerca.RowCount > 0 Then rptcListaCerca.Row = 0
                Cursor.Current = Cursors.Default
                Me.Enabled = True


            ' This uses the same two-column layout, filled from CODICE_SERVIZIO.
            Case "CODICE_SERVIZIO"
                Me.Text = "Tabella Codici servizio"
                rptcListaCerca.BoundMode = BoundMode.Unbound
                rptcListaCerca.RootTable.Columns.Clear()
                rptcListaCerca.RootTable.HeaderLines = 1
                rptcListaCerca.RootTable.Columns.Add("Codice")
                rptcListaCerca.RootTable.Columns(0).Width = 30
                rptcListaCerca.RootTable.Columns.Add("Descrizione")
                rptcListaCerca.RootTable.Columns.Add("fulltext")
                rptcListaCerca.RootTable.Columns("fulltext").Visible = False
                rptcListaCerca.ClearItems()
                rs.Open("SELECT * FROM [CODICE_SERVIZIO] ORDER BY CODICE", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
                Do While rs.EOF = False
                    If Not IsDBNull(rs("CODICE").Value) Then
                        oCampi(0) = rs("CODICE").Value
                    Else
                        oCampi(0) = ""
                    End If

                    If Not IsDBNull(rs("DESCRIZIONE").Value) Then
                        oCampi(1) = rs("DESCRIZIONE").Value
                    Else
                        oCampi(1) = ""
                    End If


                    rptcListaCerca.AddItem(New Object() {oCampi(0), oCampi(1), oCampi(0) & " " & oCampi(1)})
                    rs.MoveNext()
                Loop
                rs.Close()
                rs = Nothing
                If rptcListaCerca.RowCount > 0 Then rptcListaCerca.Row = 0
                Cursor.Current = Cursors.Default
                Me.Enabled = True

            ' Rows are ordered by DENOMINAZIONE, which is shown third. OK returns CODICESTATO in
            ' RisultatoRicerca and CODICEIVA in RisultatoRicerca1, so the caller gets the two
            ' codes and not the name.
            Case "ANA_CLI_FOR"
                Me.Text = "Anagrafiche"
                rptcListaCerca.BoundMode = BoundMode.Unbound
                rptcListaCerca.RootTable.Columns.Clear()
                rptcListaCerca.RootTable.HeaderLines = 1
                rptcListaCerca.RootTable.Columns.Add("Codice Stato")
                rptcListaCerca.RootTable.Columns(0).Width = 30
                rptcListaCerca.RootTable.Columns.Add("Codice IVA")
                rptcListaCerca.RootTable.Columns.Add("Denominazione")
                rptcListaCerca.RootTable.Columns.Add("fulltext")
                rptcListaCerca.RootTable.Columns("fulltext").Visible = False
                rptcListaCerca.ClearItems()
                rs.Open("SELECT * FROM [ANA_CLI_FOR] ORDER BY DENOMINAZIONE", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
                Do While rs.EOF = False
                    If Not IsDBNull(rs("CODICESTATO").Value) Then
                        oCampi(0) = rs("CODICESTATO").Value
                    Else
                        oCampi(0) = ""
                    End If

                    If Not IsDBNull(rs("CODICEIVA").Value) Then
                        oCampi(1) = rs("CODICEIVA").Value
                    Else
                        oCampi(1) = ""
                    End If

                    If Not IsDBNull(rs("DENOMINAZIONE").Value) Then
                        oCampi(2) = rs("DENOMINAZIONE").Value
                    Else
                        oCampi(2) = ""
                    End If

                    rptcListaCerca.AddItem(New Object() {oCampi(0), oCampi(1), oCampi(2), oCampi(0) & " " & oCampi(1) & " " & oCampi(2)})
                    rs.MoveNext()
                Loop
                rs.Close()
                rs = Nothing
                If rptcListaCerca.RowCount > 0 Then rptcListaCerca.Row = 0
                Cursor.Current = Cursors.Default
                Me.Enabled = True

            Case "Delegato"
                Me.Text = "Delegato"
                rptcListaCerca.BoundMode = BoundMode.Unbound
                rptcListaCerca.RootTable.Columns.Clear()
                rptcListaCerca.RootTable.HeaderLines = 1
                rptcListaCerca.RootTable.Columns.Add("P.IVA Delegato")
                rptcListaCerca.RootTable.Columns(0).Width = 30
                rptcListaCerca.RootTable.Columns.Add("Denominazione")
                rptcListaCerca.RootTable.Columns.Add("fulltext")
                rptcListaCerca.RootTable.Columns("fulltext").Visible = False
                rptcListaCerca.ClearItems()
                ' GROUP BY on both fields yields each distinct pair of VAT number and name once,
                ' so one DelegatoPartitaIVA stored with two different names appears as two rows.
                ' Rows whose DelegatoPartitaIVA is empty or NULL are left out, because <>'' is not
                ' true for either.
                rs.Open("SELECT DelegatoPartitaIVA, DelegatoRagioneSociale FROM [Anagrafiche] WHERE DelegatoPartitaIVA<>'' GROUP BY DelegatoPartitaIVA, DelegatoRagioneSociale", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
                Do While rs.EOF = False
                    If Not IsDBNull(rs("DelegatoPartitaIVA").Value) Then
                        oCampi(0) = rs("DelegatoPartitaIVA").Value
                    Else
                        oCampi(0) = ""
                    End If

                    If Not IsDBNull(rs("DelegatoRagioneSociale").Value) Then
                        oCampi(1) = rs("DelegatoRagioneSociale").Value
                    Else
                        oCampi(1) = ""
                    End If

                    rptcListaCerca.AddItem(New Object() {oCampi(0), oCampi(1), oCampi(0) & " " & oCampi(1)})
                    rs.MoveNext()
                Loop
                rs.Close()
                rs = Nothing
                If rptcListaCerca.RowCount > 0 Then rptcListaCerca.Row = 0
                Cursor.Current = Cursors.Default
                Me.Enabled = True

            Case "Modelli"
                ' This is the only branch that shows cmdNuovo, so only this list can end with
                ' InserisciNuovo set to True.
                cmdNuovo.Visible = True
                Me.Text = "Modelli esistenti per l'azienda"
                rptcListaCerca.BoundMode = BoundMode.Unbound
                rptcListaCerca.RootTable.Columns.Clear()
                rptcListaCerca.RootTable.HeaderLines = 1
                ' ID and TM are hidden but stay at cells 0 and 1, because the OK handlers return
                ' them as RisultatoRicerca and RisultatoRicerca1.
                rptcListaCerca.RootTable.Columns.Add("ID")
                rptcListaCerca.RootTable.Columns("ID").Visible = False
                rptcListaCerca.RootTable.Columns.Add("TM")
                rptcListaCerca.RootTable.Columns("TM").Visible = False
                rptcListaCerca.RootTable.Columns.Add("Tipo Modello")
                rptcListaCerca.RootTable.Columns.Add("Anno")
                rptcListaCerca.RootTable.Columns.Add("Periodicità")
                rptcListaCerca.RootTable.Columns.Add("Periodo")
                rptcListaCerca.RootTable.Columns.Add("fulltext")
                rptcListaCerca.RootTable.Columns("fulltext").Visible = False
                rptcListaCerca.ClearItems()
                Cursor.Current = Cursors.WaitCursor
                ' The query lists only rows for CodAnaAzienda and for the TIPO passed in
                ' cParametro, newest ANNO first and then newest PERIODO. Single quotes in both
                ' values are doubled, so O'X becomes O''X and the SQL literal stays intact.
                rs.Open("SELECT * FROM [M_INTRA_FRONTESPIZIO] WHERE CodiceAna='" & Replace(CodAnaAzienda, "'", "''") & "' AND TIPO='" & Replace(cParametro, "'", "''") & "' ORDER BY TIPO, ANNO DESC, PERIODO DESC, PERIODICITA", Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
                Do While rs.EOF = False

                    ' A NULL ID becomes "0" rather than an empty string, so the first returned
                    ' cell is always a number-like string.
                    If Not IsDBNull(rs("ID").Value) Then
                        oCampi(0) = rs("ID").Value
                    Else
                        oCampi(0) = "0"
                    End If

                    If Not IsDBNull(rs("TIPO").Value) Then
                        oCampi(1) = rs("TIPO").Value
                    Else
                        oCampi(1) = ""
                    End If

                    ' Only C and A get a label. Any other TIPO leaves the Tipo Modello column
                    ' blank, and RisultatoRicerca2 is then returned empty.
                    If oCampi(1) = "C" Then
                        oCampi(2) = "Mod. INTRA 1"
                    ElseIf oCampi(1) = "A" Then
                        oCampi(2) = "Mod. INTRA 2"
                    Else
                        oCampi(2) = ""
                    End If

                    ' The year is built by prefixing "20", so an ANNO of 19 shows as "2019". A
                    ' NULL ANNO also falls back to "2019".
                    If Not IsDBNull(rs("ANNO").Value) Then
                        oCampi(3) = "20" & rs("ANNO").Value
                    Else
                        oCampi(3) = "2019"
                    End If

                    ' A NULL PERIODICITA defaults to M, which then maps to Mensile.
                    If Not IsDBNull(rs("PERIODICITA").Value) Then
                        oCampi(4) = rs("PERIODICITA").Value
                    Else
                        oCampi(4) = "M"
                    End If

                    ' Only M maps to Mensile; every other stored value, whatever it is, is shown
                    ' as Trimestrale.
                    If oCampi(4) = "M" Then
                        oCampi(4) = "Mensile"
                    Else
                        oCampi(4) = "Trimestrale"
                    End If

                    If Not IsDBNull(rs("PERIODO").Value) Then
                        oCampi(5) = rs("PERIODO").Value
                    Else
                        oCampi(5) = ""
                    End If

                    ' Fulltext is built only from the visible cells 2 to 5, for example "Mod.
                    ' INTRA 1 2019 Mensile 3", so the hidden ID and TIPO cannot be searched.
                    rptcListaCerca.AddItem(New Object() {oCampi(0), oCampi(1), oCampi(2), oCampi(3), oCampi(4), oCampi(5), oCampi(2) & " " & oCampi(3) & " " & oCampi(4) & " " & oCampi(5)})
                    rs.MoveNext()
                Loop
                rs.Close()
                rs = Nothing
                If rptcListaCerca.RowCount > 0 Then rptcListaCerca.Row = 0
                Cursor.Current = Cursors.Default
                Me.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' This follows the same per-table rules as cmdOk_Click, but takes the row from the event
    ''' instead of the selection. Since either handler can end the dialog, a change to one must be
    ''' made to both.
    ''' </summary>
    Private Sub rptcLista_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles rptcListaCerca.RowDoubleClick
        With rptcListaCerca
            If .RowCount = 0 Then Exit Sub

            ' For ANA_CLI_FOR the handler returns the state code and the VAT code. For Modelli it
            ' returns ID, TIPO, the type label and the four-digit year, in cell order.
            If TabellaRicerca = "ANA_CLI_FOR" Then
                RisultatoRicerca = e.Row.Cells(0).Value
                RisultatoRicerca1 = e.Row.Cells(1).Value

            ElseIf TabellaRicerca = "Modelli" Then
                RisultatoRicerca = e.Row.Cells(0).Value
                RisultatoRicerca1 = e.Row.Cells(1).Value
                RisultatoRicerca2 = e.Row.Cells(2).Value
                RisultatoRicerca3 = e.Row.Cells(3).Value
            ElseIf TabellaRicerca = "NOMENCLATURA_COMBINATA" Then
                ' The code is accepted only if its first 8 characters, after trimming, are 8 long.
                ' "12345678" passes, while "123456" or a NULL cell exits without closing, so the
                ' user stays in the dialog until a full-length code is picked.
                If Not IsDBNull(e.Row.Cells(0).Value) Then
                    If Len(Trim(Strings.Left(e.Row.Cells(0).Value, 8))) = 8 Then
                        RisultatoRicerca = Trim(Strings.Left(e.Row.Cells(0).Value, 8))
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If

            Else
                ' Every other table returns only the first cell, which is its code column.
                RisultatoRicerca = e.Row.Cells(0).Value
            End If
            ' Dispose follows Close, so this instance cannot be shown again. A later search needs
            ' a new form and a new CostruisciRicerca call.
            Close()
            Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Load runs when the form is first shown, after CostruisciRicerca. Only RisultatoRicerca and
    ''' RisultatoRicerca1 are cleared here; RisultatoRicerca2 and RisultatoRicerca3 keep their
    ''' earlier values until a Modelli selection overwrites them.
    ''' </summary>
    Private Sub frmRicerca_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RisultatoRicerca = ""
        RisultatoRicerca1 = ""
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        With rptcListaCerca
            Dim r As GridEXRow

            If .RowCount = 0 Then Exit Sub
            ' SelectedItems(0) can fail when nothing is selected. With errors ignored, r then
            ' stays Nothing and the check below returns without closing the form.
            On Error Resume Next

            r = .SelectedItems(0).GetRow

            If r Is Nothing Then Exit Sub

            ' Normal error handling is restored here, so errors while copying cells below are
            ' raised instead of skipped.
            On Error GoTo 0

            ' The same per-table rules as the double-click handler are applied here to the
            ' selected row.
            If TabellaRicerca = "ANA_CLI_FOR" Then
                RisultatoRicerca = r.Cells(0).Value
                RisultatoRicerca1 = r.Cells(1).Value
            ElseIf TabellaRicerca = "Modelli" Then
                RisultatoRicerca = r.Cells(0).Value
                RisultatoRicerca1 = r.Cells(1).Value
                RisultatoRicerca2 = r.Cells(2).Value
                RisultatoRicerca3 = r.Cells(3).Value
            ElseIf TabellaRicerca = "NOMENCLATURA_COMBINATA" Then
                If Not IsDBNull(r.Cells(0).Value) Then
                    If Len(Trim(Strings.Left(r.Cells(0).Value, 8))) = 8 Then
                        RisultatoRicerca = Trim(Strings.Left(r.Cells(0).Value, 8))
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            Else
                RisultatoRicerca = r.Cells(0).Value
            End If
            Close()
            Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Only RisultatoRicerca is reset, so an empty RisultatoRicerca is how a caller can tell that
    ''' nothing was chosen. The other result variables keep their values.
    ''' </summary>
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        RisultatoRicerca = ""
        Close()
        Dispose()
    End Sub

    ''' <summary>
    ''' Cancel and Nuovo both leave RisultatoRicerca empty. A caller can tell this exit apart only
    ''' by InserisciNuovo, which CostruisciRicerca resets to False on each call.
    ''' </summary>
    Private Sub cmdNuovo_Click(sender As Object, e As EventArgs) Handles cmdNuovo.Click
        InserisciNuovo = True
        RisultatoRicerca = ""
        Close()
        Dispose()
    End Sub


End Class
