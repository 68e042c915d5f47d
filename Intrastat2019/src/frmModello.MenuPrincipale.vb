Imports DllModelli2019
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.CommandBars
Imports ADODB

Partial Public Class frmModello
    Inherits System.Windows.Forms.Form

#Region " --- Menu Principale --- "
    ''' <summary>
    ''' One handler serves the main menu, the button bar and the row context menu, so a command key
    ''' does the same thing wherever it is clicked.
    ''' </summary>
    Private Sub uiCommandManagerStandard_CommandClick(ByVal sender As Object, ByVal e As CommandEventArgs) Handles UiCommandBarMenu.CommandClick, UiCommandBarBottoni.CommandClick, UiContextMenuRighi.CommandClick
        Select Case e.Command.Key
#Region " -- Eseguo Operazioni di chiusura --"
            Case "cmdCambiaModello"
                ' The flag is set before Close because Close raises the form's closing events
                ' immediately, before the next statement runs.
                ControllaUscita = True
                Me.Close()
            Case "cmdInviaFile"
                InviaFile = True
                Me.Close()
#End Region
#Region " --- Eseguo Operazioni Di Salvataggio ---"
            Case "cmdSalva"
                Salva()
#End Region
#Region " --- Eseguo Operazioni Di Stampa ---"
            Case "cmdStampa"
                ' Printing works from the ID and the database connection, not from the grids, so
                ' the save runs first to make the stored rows match the screen. In the demo
                ' version the save still happens and only the printing is skipped.
                Salva()
                If Not VersioneDemo() Then
                    ' The form stays disabled while printing runs, so no other command can start
                    ' until it is re-enabled at the end of this block.
                    Me.Enabled = False
                    Cursor.Current = Cursors.WaitCursor
                    ' definizione della stringa di percorso modelli
                    Dim CartellaModelli As String = System.IO.Path.GetDirectoryName(basModulo.PercorsoDtb) + "\Modelli"
                    ' Inizializzazione stampa passando IdModello e nomeutente
                    Dim cModell As New clsCreaModelli
                    Cursor.Current = Cursors.WaitCursor
                    ' A False result is treated as templates not found in that folder; nothing is
                    ' printed and the form is re-enabled below.
                    If cModell.IniziaStampa(CartellaModelli, lblID.Text, basModulo.ConnessioneVista) Then
                        Me.Refresh()
                        Cursor.Current = Cursors.WaitCursor
                        ' Stampa del modello
                        cModell.StampaDefinitivamente("")
                        Me.Refresh()
                    Else
                        MsgBox("Modelli non trovati", MsgBoxStyle.Critical, "Controllo:")
                    End If
                    Cursor.Current = Cursors.Default
                    Me.Enabled = True
                End If
#End Region
#Region " --- Eseguo Operazioni Di Eliminazione Modello ---"
                ' Elimino il modello
            Case "cmdEliminaModello"
                ' An empty ID means the declaration was never saved, so there are no rows to
                ' delete; the user only confirms and the form closes.
                If lblID.Text <> "" Then
                    If MsgBox("Confermi eliminazione modello corrente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                        ' controllo di essermi inviato il file altrimenti avverto e non permetto l'eliminazione
                        Dim RsInviato As New Recordset
                        ' A non-null DataFile marks a declaration already sent, which needs a
                        ' second confirmation. Answering No closes the recordset and leaves the
                        ' declaration untouched.
                        RsInviato.Open("SELECT * FROM [M_INTRA_FRONTESPIZIO] WHERE ID=" & CLng(lblID.Text) & "", basModulo.Base, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)
                        If Not RsInviato.EOF Then
                            If Not IsDBNull(RsInviato.Fields("DataFile").Value) Then
                                If MsgBox("Attenzione! Il modello risulta già inviato, confermi eliminazione modello corrente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.No Then
                                    RsInviato.Close()
                                    Exit Sub
                                End If
                            End If
                        End If
                        RsInviato.Close()
                        ' Elimino
                        basModulo.Base.Execute("DELETE * FROM M_INTRA_1_QUINQUIES WHERE ID=" & CLng(lblID.Text) & "")
                        basModulo.Base.Execute("DELETE * FROM M_INTRA_1_QUATER WHERE ID=" & CLng(lblID.Text) & "")
                        basModulo.Base.Execute("DELETE * FROM M_INTRA_1_TER WHERE ID=" & CLng(lblID.Text) & "")
                        basModulo.Base.Execute("DELETE * FROM M_INTRA_1_BIS WHERE ID=" & CLng(lblID.Text) & "")

                        basModulo.Base.Execute("DELETE * FROM M_INTRA_2_QUINQUIES WHERE ID=" & CLng(lblID.Text) & "")
                        basModulo.Base.Execute("DELETE * FROM M_INTRA_2_QUATER WHERE ID=" & CLng(lblID.Text) & "")
                        basModulo.Base.Execute("DELETE * FROM M_INTRA_2_TER WHERE ID=" & CLng(lblID.Text) & "")
                        basModulo.Base.Execute("DELETE * FROM M_INTRA_2_BIS WHERE ID=" & CLng(lblID.Text) & "")

                        basModulo.Base.Execute("DELETE * FROM M_INTRA_FRONTESPIZIO WHERE ID=" & CLng(lblID.Text) & "")

                        ' Cleared before closing, unlike the change-declaration command, so this
                        ' close after a delete is not handled as that exit.
                        ControllaUscita = False
                        frmGestioneModello.Show()
                        Me.Close()
                        Me.Dispose()
                    End If
                Else
                    If MsgBox("Confermi eliminazione modello corrente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                        frmGestioneModello.Show()
                        ControllaUscita = False
                        Me.Close()
                        Me.Dispose()
                    End If
                End If
#End Region
#Region " --- Inserimento Righi ----"
            Case "cmdInserisci"
                ' Indico quale griglia dovrà essere utilizzata alla fine dell'inserimento
                Dim qualeRptc As Janus.Windows.GridEX.GridEX = rptcListaBis
                ' This runs before any dialog opens. On a tab outside 1 to 4 no dialog is shown
                ' and qualeRptc stays on the BIS grid, so the Dato(1) test below is the only thing
                ' that decides whether a row is written.
                Call SvuotaDati()
                Select Case tabModello.SelectedIndex
                    Case 1
                        ' BIS
                        qualeRptc = rptcListaBis
                        ' richiamo la form che inserirà le righe nella griglia
                        If TipoModello = "C" Then
                            ' ----    INTRATSTAT 1 BIS    ----
                            ' Carico le info inizializzando il nuovo inserimento
                            frmINTRA1Bis.Rigo(False, False, False)
                            ' Visualizzo la form corretta che verrà richiamato tramite il tasto destro del mouse
                            frmINTRA1Bis.ShowDialog()
                        Else
                            ' ----    INTRASTAT2 BIS   ----
                            ' Carico le info inizializzando il nuovo inserimento
                            frmINTRA2Bis.Rigo(False, False, False)
                            ' Visualizzo la form corretta che verrà richiamato tramite il tasto destro del mouse
                            frmINTRA2Bis.ShowDialog()
                        End If
                    Case 2
                        ' TER
                        qualeRptc = rptcListaTer
                        ' richiamo la form che inserirà le righe nella griglia
                        If TipoModello = "C" Then
                            ' ----    INTRASTAT 1 TER    ----
                            ' Carico le info inizializzando il nuovo inserimento
                            frmINTRA1Ter.Rigo(False, False, False)
                            ' Visualizzo la form corretta che verrà richiamato tramite il tasto destro del mouse
                            frmINTRA1Ter.ShowDialog()
                        Else
                            ' ----    INTRASTAT2 TER   ----
                            ' Carico le info inizializzando il nuovo inserimento
                            frmINTRA2Ter.Rigo(False, False, False)
                            ' Visualizzo la form corretta che verrà richiamato tramite il tasto destro del mouse
                            frmINTRA2Ter.ShowDialog()
                        End If
                    Case 3
                        ' QUATER
                        qualeRptc = rptcListaQuater
                        ' richiamo la form che inserirà le righe nella griglia
                        If TipoModello = "C" Then
                            ' ----    INTRASTAT 1 QUATER    ----
                            ' Carico le info inizializzando il nuovo inserimento
                            frmINTRA1Quater.Rigo(False, False, False)
                            ' Visualizzo la form corretta che verrà richiamato tramite il tasto destro del mouse
                            frmINTRA1Quater.ShowDialog()
                        Else
                            ' ----    INTRASTAT 2 QUATER   ----
                            ' Carico le info inizializzando il nuovo inserimento
                            frmINTRA2Quater.Rigo(False, False, False)
                            ' Visualizzo la form corretta che verrà richiamato tramite il tasto destro del mouse
                            frmINTRA2Quater.ShowDialog()
                        End If
                    Case 4
                        ' QUINQUIES
                        qualeRptc = rptcListaQuinquies
                        ' richiamo la form che inserirà le righe nella griglia
                        If TipoModello = "C" Then
                            ' ----    INTRASTAT 1 QUINQUIES    ----
                            ' Carico le info inizializzando il nuovo inserimento
                            frmINTRA1Quinquies.Rigo(False, False, False)
                            ' Visualizzo la form corretta che verrà richiamato tramite il tasto destro del mouse
                            frmINTRA1Quinquies.ShowDialog()
                        Else
                            ' ----    INTRASTAT 2 QUINQUIES   ----
                            ' Carico le info inizializzando il nuovo inserimento
                            frmINTRA2Quinquies.Rigo(False, False, False)
                            ' Visualizzo la form corretta che verrà richiamato tramite il tasto destro del mouse
                            frmINTRA2Quinquies.ShowDialog()
                        End If
                End Select
                ' A row is added only when the dialog has left "1" in Dato(1); Dato(2) to Dato(15)
                ' carry the 14 field values in the order AggiungiRiga takes them. The dialog
                ' result is not checked here, unlike on the edit path, where Cancel exits before
                ' any row is written.
                If Dato(1) = "1" Then
                    AggiungiRiga(qualeRptc, False, Dato(2), Dato(3), Dato(4), Dato(5), Dato(6), Dato(7), Dato(8), Dato(9), Dato(10), Dato(11), Dato(12), Dato(13), Dato(14), Dato(15))
                End If
            Case "cmdModifica", "cmdInserisciCliFor", "cmdInserisciFT"
                ' Indico quale griglia dovrà essere utilizzata alla fine dell'inserimento
                Dim qualeRptc As Janus.Windows.GridEX.GridEX = rptcListaBis
                Dim inserisciCliFor As Boolean = False
                Dim inserisciFTNote As Boolean = False
                Dim inserisciModifica As Boolean = True
                ' The three commands share this path and differ only in these flags: cmdModifica
                ' replaces the selected row (True, False, False); cmdInserisciCliFor adds a new
                ' row prefilled from the selected one (False, True, False); cmdInserisciFT does
                ' the same with the FT flag too (False, True, True). FT therefore always implies
                ' CliFor.
                If e.Command.Key = "cmdInserisciCliFor" Then
                    inserisciModifica = False
                    inserisciCliFor = True
                End If
                If e.Command.Key = "cmdInserisciFT" Then
                    inserisciModifica = False
                    inserisciCliFor = True
                    inserisciFTNote = True
                End If
                Select Case tabModello.SelectedIndex
                    Case 1
                        ' BIS
                        qualeRptc = rptcListaBis
                        ' On an empty grid nothing happens: no dialog opens and Dato is not
                        ' filled.
                        If Not qualeRptc.RowCount = 0 Then
                            ' On Error Resume Next covers only the row lookup: with no selected
                            ' row, SelectedItems(0) fails, curRow1 stays Nothing and the handler
                            ' exits without changing the grid. On Error GoTo 0 then lets a later
                            ' error in RiempiDati, the dialog or AggiungiRiga be raised.
                            On Error Resume Next
                            Dim curRow1 As Janus.Windows.GridEX.GridEXRow = qualeRptc.SelectedItems(0).GetRow
                            If curRow1 Is Nothing Then Exit Sub
                            On Error GoTo 0
                            ' recupero le informazioni nella tabella (N.B. I dati da caricare in base al tipo modello (IN=INTRA1BIS/OUT=INTRA2BIS)
                            Call RiempiDati(qualeRptc)
                            ' richiamo la form che inserirà le righe nella griglia
                            If TipoModello = "C" Then
                                ' ----    INTRATSTAT 1 BIS    ----
                                ' Carico le info inizializzando il nuovo inserimento
                                frmINTRA1Bis.Rigo(True, inserisciCliFor, inserisciFTNote)
                                ' Visualizzo la form corretta che verrà richiamato tramite il tasto destro del mouse
                                If frmINTRA1Bis.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
                            Else
                                ' ----    INTRASTAT2 BIS   ----
                                ' Carico le info inizializzando il nuovo inserimento
                                frmINTRA2Bis.Rigo(True, inserisciCliFor, inserisciFTNote)
                                ' Visualizzo la form corretta che verrà richiamato tramite il tasto destro del mouse
                                If frmINTRA2Bis.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
                            End If
                            AggiungiRiga(qualeRptc, inserisciModifica, Dato(2), Dato(3), Dato(4), Dato(5), Dato(6), Dato(7), Dato(8), Dato(9), Dato(10), Dato(11), Dato(12), Dato(13), Dato(14), Dato(15))
                        End If
                    Case 2
                        ' TER
                        qualeRptc = rptcListaTer
                        If Not qualeRptc.RowCount = 0 Then
                            On Error Resume Next
                            Dim curRow1 As Janus.Windows.GridEX.GridEXRow = qualeRptc.SelectedItems(0).GetRow
                            If curRow1 Is Nothing Then Exit Sub
                            On Error GoTo 0
                            ' recupero le informazioni nella tabella (N.B. I dati da caricare in base al tipo modello (IN=INTRA1Ter/OUT=INTRA2Ter)
                            Call RiempiDati(qualeRptc)
                            ' richiamo la form che inserirà le righe nella griglia
                            If TipoModello = "C" Then
                                ' ----    INTRASTAT 1 TER    ----
                                ' Carico le info inizializzando il nuovo inserimento
                                frmINTRA1Ter.Rigo(True, inserisciCliFor, inserisciFTNote)
                                ' Visualizzo la form corretta che verrà richiamato tramite il tasto destro del mouse
                                If frmINTRA1Ter.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
                            Else
                                ' ----    INTRASTAT2 TER   ----
                                ' Carico le info inizializzando il nuovo inserimento
                                frmINTRA2Ter.Rigo(True, inserisciCliFor, inserisciFTNote)
                                ' Visualizzo la form corretta che verrà richiamato tramite il tasto destro del mouse
                                If frmINTRA2Ter.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
                            End If
                            AggiungiRiga(qualeRptc, inserisciModifica, Dato(2), Dato(3), Dato(4), Dato(5), Dato(6), Dato(7), Dato(8), Dato(9), Dato(10), Dato(11), Dato(12), Dato(13), Dato(14), Dato(15))
                        End If
                    Case 3
                        ' QUATER
                        qualeRptc = rptcListaQuater
                        If Not qualeRptc.RowCount = 0 Then
                            On Error Resume Next
                            Dim curRow1 As Janus.Windows.GridEX.GridEXRow = qualeRptc.SelectedItems(0).GetRow
                            If curRow1 Is Nothing Then Exit Sub
                            On Error GoTo 0
                            ' recupero le informazioni nella tabella (N.B. I dati da caricare in base al tipo modello (IN=INTRA1Quater/OUT=INTRA2Quater)
                            Call RiempiDati(qualeRptc)
                            ' richiamo la form che inserirà le righe nella griglia
                            If TipoModello = "C" Then
                                ' ----    INTRASTAT 1 QUATER    ----
                                ' Carico le info inizializzando il nuovo inserimento
                                frmINTRA1Quater.Rigo(True, inserisciCliFor, inserisciFTNote)
                                ' Visualizzo la form corretta che verrà richiamato tramite il tasto destro del mouse
                                If frmINTRA1Quater.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
                            Else
                                ' ----    INTRASTAT 2 QUATER   ----
                                ' Carico le info inizializzando il nuovo inserimento
                                frmINTRA2Quater.Rigo(True, inserisciCliFor, inserisciFTNote)
                                ' Visualizzo la form corretta che verrà richiamato tramite il tasto destro del mouse
                                If frmINTRA2Quater.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
                            End If
                            AggiungiRiga(qualeRptc, inserisciModifica, Dato(2), Dato(3), Dato(4), Dato(5), Dato(6), Dato(7), Dato(8), Dato(9), Dato(10), Dato(11), Dato(12), Dato(13), Dato(14), Dato(15))
                        End If
                    Case 4
                        ' QUINQUIES
                        qualeRptc = rptcListaQuinquies
                        ' Same rule as the other tabs written another way: an empty grid leaves
                        ' the Select without opening the dialog.
                        If Not qualeRptc.RowCount = 0 Then
                            On Error Resume Next
                            Dim curRow1 As Janus.Windows.GridEX.GridEXRow = qualeRptc.SelectedItems(0).GetRow
                            If curRow1 Is Nothing Then Exit Sub
                            On Error GoTo 0
                        Else
                            Exit Select
                        End If
                        ' recupero le informazioni nella tabella (N.B. I dati da caricare in base al tipo modello (IN=INTRA1Quinquies/OUT=INTRA2Quinquies)
                        Call RiempiDati(qualeRptc)
                        ' richiamo la form che inserirà le righe nella griglia
                        If TipoModello = "C" Then
                            ' ----    INTRASTAT 1 QUINQUIES    ----
                            ' Carico le info inizializzando il nuovo inserimento
                            frmINTRA1Quinquies.Rigo(True, inserisciCliFor, inserisciFTNote)
                            ' Visualizzo la form corretta che verrà richiamato tramite il tasto destro del mouse
                            If frmINTRA1Quinquies.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
                        Else
                            ' ----    INTRASTAT 2 QUINQUIES   ----
                            ' Carico le info inizializzando il nuovo inserimento
                            frmINTRA2Quinquies.Rigo(True, inserisciCliFor, inserisciFTNote)
                            ' Visualizzo la form corretta che verrà richiamato tramite il tasto destro del mouse
                            If frmINTRA2Quinquies.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
                        End If
                        AggiungiRiga(qualeRptc, inserisciModifica, Dato(2), Dato(3), Dato(4), Dato(5), Dato(6), Dato(7), Dato(8), Dato(9), Dato(10), Dato(11), Dato(12), Dato(13), Dato(14), Dato(15))
                End Select
#End Region
#Region " --- Eliminazione Righi ----"
            ' A tab index outside 1 to 4 leaves the BIS grid as the target.
            Case "cmdElimina"
                ' Determino in quale griglia operare
                Dim qualeRptc As Janus.Windows.GridEX.GridEX = rptcListaBis
                Select Case tabModello.SelectedIndex
                    Case 1 : qualeRptc = rptcListaBis
                    Case 2 : qualeRptc = rptcListaTer
                    Case 3 : qualeRptc = rptcListaQuater
                    Case 4 : qualeRptc = rptcListaQuinquies
                End Select
                ' Deleting from an empty grid is skipped instead of being passed to EliminaRiga.
                If Not qualeRptc.RowCount = 0 Then
                    EliminaRiga(qualeRptc)
                End If

            Case "cmdEliminaQuadro"
                ' Determino in quale griglia operare
                Dim Msgquadro As String = "BIS"
                Dim qualeRptc As Janus.Windows.GridEX.GridEX = rptcListaBis
                Select Case tabModello.SelectedIndex
                    Case 1 : qualeRptc = rptcListaBis : Msgquadro = "BIS"
                    Case 2 : qualeRptc = rptcListaTer : Msgquadro = "TER"
                    Case 3 : qualeRptc = rptcListaQuater : Msgquadro = "QUATER"
                    Case 4 : qualeRptc = rptcListaQuinquies : Msgquadro = "QUINQUIES"
                End Select
                ' The whole-section delete asks for confirmation only when the grid has rows; the
                ' message names the section shown on the current tab.
                If Not qualeRptc.RowCount = 0 Then
                    If MsgBox("Verranno cancellati tutti i righi del quadro " & Msgquadro & ". Continuare?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Eliminazione quadro") = vbYes Then
                        EliminaQuadro(qualeRptc)
                    End If
                End If
#End Region
#Region " ---- Richiamo Importa Elenchi da File CSV ----"
            ' This key and the table keys below must match the command keys defined on the command
            ' bars exactly, spaces and dots included, or the click does nothing.
            Case "Importa Elenchi da File CSV"
                frmImportaCSV.ShowDialog()
#End Region
#Region " ----    Richiamo Tabelle    ----"
                ' NOMENCLATURA_COMBINATA
            Case "cmdNOMENCLATURA_COMBINATA"
                ' 1° parametro nome tabella
                ' 2° Colonna di ricerca data entry
                ' 3° Colonna da visualizzare
                Call frmTabelle.RichiamaTabelle("NOMENCLATURA_COMBINATA", 2, 2)
                frmTabelle.Text = "Tabella Nomenclature combinate"
                frmTabelle.Show()
                ' STATO
            Case "STATO"
                ' 1° parametro nome tabella
                ' 2° Colonna di ricerca data entry
                ' 3° Colonna da visualizzare
                Call frmTabelle.RichiamaTabelle("STATO", 2, 2)
                frmTabelle.Text = "Tabella Stati UE"
                frmTabelle.Show()
                ' Paesi internazionali
            Case "Paesi internazionali"
                ' 1° parametro nome tabella
                ' 2° Colonna di ricerca data entry
                ' 3° Colonna da visualizzare
                Call frmTabelle.RichiamaTabelle("PAESI_INTERNAZIONALI", 2, 2)
                frmTabelle.Text = "Tabella Paesi internazionali"
                frmTabelle.Show()
            Case "COND_CONS"
                ' 1° parametro nome tabella
                ' 2° Colonna di ricerca data entry
                ' 3° Colonna da visualizzare
                Call frmTabelle.RichiamaTabelle("COND_CONS", 3, 3)
                frmTabelle.Text = "Tabella Condizioni di consegna"
                frmTabelle.Show()
            Case "MODO_TRASP"
                ' 1° parametro nome tabella
                ' 2° Colonna di ricerca data entry
                ' 3° Colonna da visualizzare
                Call frmTabelle.RichiamaTabelle("MODO_TRASP", 2, 2)
                frmTabelle.Text = "Tabella Modo di trasporto"
                frmTabelle.Show()
            Case "NATURA_TRANS"
                ' 1° parametro nome tabella
                ' 2° Colonna di ricerca data entry
                ' 3° Colonna da visualizzare
                Call frmTabelle.RichiamaTabelle("NATURA_TRANS", 2, 1)
                ' Here the display column differs from the search column, unlike most tables,
                ' which use the same column for both.
                frmTabelle.Text = "Tabella Natura della tranzazione"
                frmTabelle.Show()
            Case "CODICE_SERVIZIO"
                ' 1° parametro nome tabella
                ' 2° Colonna di ricerca data entry
                ' 3° Colonna da visualizzare
                Call frmTabelle.RichiamaTabelle("CODICE_SERVIZIO", 2, 6)
                frmTabelle.Text = "Tabella Codice Servizio"
                frmTabelle.Show()
            Case "SEZIONI_DOGANALI"
                ' 1° parametro nome tabella
                ' 2° Colonna di ricerca data entry
                ' 3° Colonna da visualizzare
                Call frmTabelle.RichiamaTabelle("SEZIONI_DOGANALI", 2, 6)
                frmTabelle.Text = "Tabella Sezioni Doganali"
                frmTabelle.Show()
            Case "PROVINCE"
                Call frmTabelle.RichiamaTabelle("PROVINCE", 2, 2)
                frmTabelle.Text = "Tabella province italiane"
                frmTabelle.Show()
            Case "ANA_CLI_FOR"
                ' 1° parametro nome tabella
                ' 2° Colonna di ricerca data entry
                ' 3° Colonna da visualizzare
                Call frmTabelle.RichiamaTabelle("ANA_CLI_FOR", 2, 2)
                frmTabelle.Text = "Tabella Anagrafiche"
                frmTabelle.Show()
#End Region
#Region " ---- MENU INFORMAZIONI ----"
            ' Informazioni su...
            Case "Informazioni Su..."
                ' A new instance is made each time, shown without blocking and owned by this form.
                Dim f As New frmAbout
                f.Show(Me)
                ' Controlla Aggiornamenti
            Case "Controlla Aggiornamenti"
                Call ControlloAggiornamentoSito(False)
#End Region
#Region " --- EseguoControlli di Coerenza ---"
                ' INTRA 1 
            Case "Controllo Codici IVA"
                ' The VAT check runs only on the section tabs 1 to 4. Mese carries the periodicity
                ' label and Trimestre the period number, for monthly as well as quarterly filing;
                ' optPeriodo1 selects the monthly case.
                Select Case tabModello.SelectedIndex
                    Case 1, 2, 3, 4
                        Dim Mese As String = ""
                        Dim Trimestre As String = ""
                        If optPeriodo1.Checked Then
                            Mese = "Mensile"
                            Trimestre = udMese.Text
                        Else
                            Mese = "Trimestrale"
                            Trimestre = udTrimestre.Text
                        End If
                        frmVerificaVAT.ControlloVAT(tabModello.SelectedIndex, Me.Text, Mese, Trimestre, lblRagioneSociale.Text, TipoModello)
                        frmVerificaVAT.ShowDialog()
                    Case Else
                        ' non effettuo nessun controllo
                End Select

            Case "Verifica periodicità"
                Dim fr As New frmRiepilogoAnno
                ' The company code is set before Show because the form loads during Show and may
                ' need it then. A new instance is made on each call, owned by this form.
                fr.CodAnaAziendaDaCercare = CodAnaAzienda
                fr.Show(Me)
#End Region
        End Select
    End Sub
#End Region

End Class
