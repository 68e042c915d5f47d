' Implements a modal editing form for one row of data that is exchanged with the caller through
' the shared array Dato, indexed 1 to 16. The caller calls Rigo before showing the form, and the
' Load handler fills the compilation type list only when Rigo left Modifica False, so the list is
' filled exactly once. The chosen compilation type drives AbilitaCampi, which enables or disables
' each field, and ControllaDati then checks only what that layout requires before Salva copies the
' controls back into Dato. Lookup buttons fill fields from frmRicerca through RisultatoRicerca,
' and validation queries run against the ADODB connection Base.
Imports clsControlloVAT2019.ControlloVat
Public Class frmINTRA2Bis
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set by Rigo and read by the Load handler: True means Rigo has already filled
    ''' cmbTipoCompilazione, so Load must not add the items a second time.
    ''' </summary>
    Dim Modifica As Boolean = False

    ''' <summary>
    ''' Must run before the form is loaded, because the Load handler reads Modifica. With bModifica
    ''' False nothing is copied into the controls, and Load supplies the list and the default type.
    ''' With CliFor True only country and VAT code are copied from Dato(2) and Dato(3).
    ''' </summary>
    Public Sub Rigo(ByVal bModifica As Boolean, ByVal CliFor As Boolean, ByVal Ft As Boolean)
        Modifica = bModifica
        ' Both shared amounts start at zero for each call, so a row that is never saved, or has a
        ' non-numeric amount, leaves zero rather than a value from an earlier row.
        DatoImportoVecchio = 0
        DatoImportoNuovo = 0
        If Modifica Then
            txtDato2.Text = Dato(2)
            txtDato3.Text = Dato(3)
            If Not CliFor Then
                txtDato4.Value = Dato(4)
                ' The IsNumeric guard keeps CDbl from raising on an empty or non-numeric Dato(4);
                ' in that case DatoImportoVecchio stays 0.
                If IsNumeric(Dato(4)) Then DatoImportoVecchio = CDbl(Dato(4))
                txtDato5.Value = Dato(5)
                txtDato6.Text = Dato(6)
                txtDato7.Text = Dato(7)
                txtDato8.Value = Dato(8)
                txtDato9.Value = Dato(9)
                txtDato10.Value = Dato(10)
                txtDato11.Text = Dato(11)
                txtDato12.Value = Dato(12)
                txtDato13.Text = Dato(13)
                txtDato14.Text = Dato(14)
                txtDato15.Text = Dato(15)
                ' The items are added here only in edit mode, because Load skips its own AddRange
                ' when Modifica is True; adding them in both places would list each type twice.
                With cmbTipoCompilazione
                    .Items.AddRange(New Object() _
                    {"Nessun controllo", _
                     "Trimestrale", _
                     "Mensile per opzione", _
                     "Mensile minore 20 milioni di euro", _
                     "Mensile maggiore 20 milioni di euro", _
                     "Mensile solo dati statistici minore 20 milioni di euro", _
                     "Mensile solo dati statistici maggiore 20 milioni di euro"})
                    ' A row saved without a type falls back to the type currently shown on
                    ' frmModello, so an empty Dato(16) still gives a valid selection. Setting Text
                    ' to a listed item selects it, which raises SelectedIndexChanged and so runs
                    ' AbilitaCampi.
                    If Dato(16) <> "" Then
                        .Text = Dato(16)
                    Else
                        .Text = frmModello.cmbTipoCompilazione.Text
                    End If
                End With
            Else
                ' In the CliFor case the combo has not been filled, so Modifica is turned back to
                ' False to let the Load handler add the items and pick the default type.
                Modifica = False
            End If
            ' Fills txtDenominazione from the customer/supplier table once the country and VAT
            ' code are in place. It also warns if the pair fails the formal check.
            Denominazione_CLIFOR()
        End If
    End Sub

    ''' <summary>
    ''' Closes only when every check in ControllaDati passes; otherwise the form stays open with
    ''' focus on the failing field.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If ControllaDati() Then
            Salva()
            Me.Close()
            Me.Dispose()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Yes validates and saves like OK. No discards, and Cancel or closing the box keeps the
        ' form open.
        Select Case MsgBox("Salvare prima di uscire?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, Me.Text)
            Case MsgBoxResult.No
                ' Salva marks a saved row with Dato(1) = "1". Clearing it here tells the caller
                ' that nothing was saved.
                Dato(1) = ""
                Me.Close()
                Me.Dispose()
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case MsgBoxResult.Yes
                If ControllaDati() Then
                    Salva()
                    Me.Close()
                    Me.Dispose()
                End If
            Case Else
                ' DialogResult None keeps a modal form open after the question box is dismissed
                ' with Cancel.
                Me.DialogResult = Windows.Forms.DialogResult.None
        End Select
    End Sub

    ''' <summary>
    ''' Copies every control back into Dato at the same indices Rigo read from, so the two methods
    ''' must stay in step if a field is added or moved.
    ''' </summary>
    Private Sub Salva()
        ' Marker that the row was confirmed; cmdCancel_Click clears it on the No path.
        Dato(1) = "1"
        Dato(2) = txtDato2.Text
        Dato(3) = txtDato3.Text
        Dato(4) = txtDato4.Value
        ' Together with DatoImportoVecchio from Rigo, this leaves both the old and the new euro
        ' amount in shared variables. A non-numeric Dato(4) leaves DatoImportoNuovo at the 0 set
        ' by Rigo.
        If IsNumeric(Dato(4)) Then DatoImportoNuovo = CDbl(Dato(4))
        Dato(5) = txtDato5.Value
        Dato(6) = txtDato6.Text
        Dato(7) = txtDato7.Text
        Dato(8) = txtDato8.Value
        Dato(9) = txtDato9.Value
        Dato(10) = txtDato10.Value
        Dato(11) = txtDato11.Text
        Dato(12) = txtDato12.Value
        Dato(13) = txtDato13.Text
        Dato(14) = txtDato14.Text
        Dato(15) = txtDato15.Text
        ' Stores the type as its display text, which Rigo later restores by setting
        ' cmbTipoCompilazione.Text.
        Dato(16) = cmbTipoCompilazione.Text
        ' Passes the country, VAT code and denomination to SalvaCliFor after the row values are in
        ' Dato.
        SalvaCliFor(Dato(2), Dato(3), txtDenominazione.Text)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' One handler serves all lookup buttons and picks the table by the sender's Name. Each branch
    ''' prepares frmRicerca for a table, shows it modally and reads the choice from
    ''' RisultatoRicerca, where an empty string means no selection. Focus moves to the next field on
    ''' success and stays on the same field otherwise.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp14.Click, cmdHelp13.Click, cmdHelp3.Click, cmdHelp2.Click, cmdHelp15.Click, cmdHelp7.Click, cmdHelp6.Click, cmdHelp12.Click, cmdHelp11.Click
        Select Case CType(sender, Button).Name
            Case "cmdHelp2"
                frmRicerca.CostruisciRicerca("STATO", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    txtDato2.Text = RisultatoRicerca
                    txtDato3.Focus()
                Else
                    txtDato2.Focus()
                End If
            Case "cmdHelp14"
                frmRicerca.CostruisciRicerca("PAESI_INTERNAZIONALI", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    txtDato14.Text = RisultatoRicerca
                    ' Unlike the other branches, focus goes to txtDato15 whether or not a value
                    ' was chosen.
                    txtDato15.Focus()
                Else
                    txtDato15.Focus()
                End If
            Case "cmdHelp13"
                frmRicerca.CostruisciRicerca("STATO", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    txtDato13.Text = RisultatoRicerca
                    txtDato14.Focus()
                Else
                    txtDato13.Focus()
                End If
            Case "cmdHelp15"
                frmRicerca.CostruisciRicerca("PROVINCE", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    txtDato15.Text = RisultatoRicerca
                End If
                ' The province field is the last one, so focus stays on it in both outcomes.
                txtDato15.Focus()
            Case "cmdHelp3"
                frmRicerca.CostruisciRicerca("ANA_CLI_FOR", "")
                frmRicerca.ShowDialog()
                ' The customer/supplier lookup returns two values: the country code in
                ' RisultatoRicerca and the VAT code in RisultatoRicerca1. Both are written before
                ' Denominazione_CLIFOR runs, because that method needs both.
                If RisultatoRicerca <> "" Then
                    txtDato2.Text = RisultatoRicerca
                    txtDato3.Text = RisultatoRicerca1
                    Denominazione_CLIFOR()
                    txtDato4.Focus()
                Else
                    txtDato3.Focus()
                End If
            Case "cmdHelp6"
                frmRicerca.CostruisciRicerca("NATURA_TRANS", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    txtDato6.Text = RisultatoRicerca
                    txtDato7.Focus()
                Else
                    txtDato6.Focus()
                End If
            Case "cmdHelp7"
                frmRicerca.CostruisciRicerca("NOMENCLATURA_COMBINATA", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    txtDato7.Text = RisultatoRicerca
                    txtDato8.Focus()
                Else
                    txtDato7.Focus()
                End If
            Case "cmdHelp11"
                frmRicerca.CostruisciRicerca("COND_CONS", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    txtDato11.Text = RisultatoRicerca
                    txtDato12.Focus()
                Else
                    txtDato11.Focus()
                End If
            Case "cmdHelp12"
                frmRicerca.CostruisciRicerca("MODO_TRASP", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    ' txtDato12 is a value control, so the text result is assigned to Value rather
                    ' than Text.
                    txtDato12.Value = RisultatoRicerca
                    txtDato13.Focus()
                Else
                    txtDato12.Focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Runs the checks in field order and stops at the first failure, with a message and focus on
    ''' that field. Fields 2 to 12 are checked only while enabled, so the layout AbilitaCampi sets
    ''' for the current type decides which checks apply. For the last three fields, each has a rule
    ''' making it required for the two statistical-only types, and a non-empty entry must also exist
    ''' in its lookup table.
    ''' </summary>
    Private Function ControllaDati() As Boolean
        On Error GoTo Errore
        Dim rs As New ADODB.Recordset
        ' Starts as True, and every failing check sets it to False before leaving.
        ControllaDati = True
        ' A field disabled for the current compilation type is skipped entirely, neither required
        ' nor looked up.
        If txtDato2.Enabled = True Then
            If Trim(txtDato2.Text) = "" Then
                MsgBox("Campo 'Stato' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                txtDato2.Focus()
                ControllaDati = False
                Exit Function
            End If
            ' Doubling single quotes keeps a quote in the code from ending the SQL literal.
            rs.Open("SELECT CODICE FROM STATO WHERE CODICE='" & Replace(txtDato2.Text, "'", "''") & "'", Base, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If rs.EOF Then
                MsgBox("Campo 'Stato' inesistente in archivio.", MsgBoxStyle.Exclamation, "Controllo")
                rs.Close()
                txtDato2.Focus()
                ControllaDati = False
                Exit Function
            End If
            rs.Close()
        End If
        If txtDato3.Enabled = True Then
            If Trim(txtDato3.Text) = "" Then
                MsgBox("Campo 'Codice IVA' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                txtDato3.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If
        'Controllo codice iva
        If txtDato2.Enabled = True And txtDato3.Enabled = True Then
            ' A formally wrong code is only a warning. The default button is No, so pressing Enter
            ' rejects the row, while Yes accepts it anyway.
            If Not ControlloCodiceIVAEuropeo(txtDato2.Text, txtDato3.Text) Then
                If MsgBox("Codice IVA formalmente errato. Continuare?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Controllo Partita IVA Europeo") <> MsgBoxResult.Yes Then
                    txtDato3.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If
        End If
        If txtDato4.Enabled = True Then
            ' For value controls, zero counts as empty, so a zero amount is rejected whenever the
            ' field is enabled.
            If txtDato4.Value = 0 Then
                MsgBox("Campo 'Ammontare delle operazioni in euro' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                txtDato4.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If
        If txtDato5.Enabled = True Then
            'Importo in valuta obbligatorio SOLO SE importo in euro valorizzato
            If txtDato4.Value <> 0 Then
                ' txtDato5 is enabled only for the countries and types AbilitaCampoImportoInValuta
                ' accepts, so the currency amount is demanded only there.
                If txtDato5.Value = 0 Then
                    MsgBox("Campo 'Ammontare delle operazioni in valuta' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                    txtDato5.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If
        End If
        If txtDato6.Enabled = True Then
            ' Nature of transaction is required only for the two statistical-only types; the
            ' "minore" and "maggiore" variants are tested separately with the same message.
            If cmbTipoCompilazione.Text = "Mensile solo dati statistici minore 20 milioni di euro" Then
                If Trim(txtDato6.Text) = "" Then
                    MsgBox("Campo 'Natura Trans.' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                    txtDato6.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If
            If cmbTipoCompilazione.Text = "Mensile solo dati statistici maggiore 20 milioni di euro" Then
                If Trim(txtDato6.Text) = "" Then
                    MsgBox("Campo 'Natura Trans.' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                    txtDato6.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If
            ' Any non-empty code is looked up, even when it is optional for the current type.
            If Trim(txtDato6.Text) <> "" Then
                rs.Open("SELECT CODICE FROM NATURA_TRANS WHERE CODICE='" & Replace(txtDato6.Text, "'", "''") & "'", Base, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If rs.EOF Then
                    MsgBox("Campo 'Natura Trans.' inesistente in archivio.", MsgBoxStyle.Exclamation, "Controllo")
                    rs.Close()
                    txtDato6.Focus()
                    ControllaDati = False
                    Exit Function
                End If
                rs.Close()
            End If
        End If
        If txtDato7.Enabled = True Then
            If cmbTipoCompilazione.Text = "Mensile solo dati statistici minore 20 milioni di euro" Then
                If Trim(txtDato7.Text) = "" Then
                    MsgBox("Campo 'Nomenclatura combinata' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                    txtDato7.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If
            If cmbTipoCompilazione.Text = "Mensile solo dati statistici maggiore 20 milioni di euro" Then
                If Trim(txtDato7.Text) = "" Then
                    MsgBox("Campo 'Nomenclatura combinata' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                    txtDato7.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If
            If Trim(txtDato7.Text) <> "" Then
                rs.Open("SELECT CODICE FROM NOMENCLATURA_COMBINATA WHERE CODICE='" & Replace(txtDato7.Text, "'", "''") & "'", Base, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If rs.EOF Then
                    MsgBox("Campo 'Nomenclatura combinata' inesistente in archivio.", MsgBoxStyle.Exclamation, "Controllo")
                    rs.Close()
                    txtDato7.Focus()
                    ControllaDati = False
                    Exit Function
                End If
                rs.Close()
            End If
        End If
        If txtDato11.Enabled = True Then
            ' Delivery terms are required only for the "maggiore" statistical type, which matches
            ' AbilitaCampi enabling this field only for that type and "Nessun controllo".
            If cmbTipoCompilazione.Text = "Mensile solo dati statistici maggiore 20 milioni di euro" Then
                If Trim(txtDato11.Text) = "" Then
                    MsgBox("Campo 'Cond. Cons.' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                    txtDato11.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If
            If Trim(txtDato11.Text) <> "" Then
                ' This lookup matches the entered code against the CODICEA column of COND_CONS
                ' rather than CODICE.
                rs.Open("SELECT CODICE FROM COND_CONS WHERE CODICEA='" & Replace(txtDato11.Text, "'", "''") & "'", Base, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If rs.EOF Then
                    MsgBox("Campo 'Cond. Cons.' inesistente in archivio.", MsgBoxStyle.Exclamation, "Controllo")
                    rs.Close()
                    txtDato11.Focus()
                    ControllaDati = False
                    Exit Function
                End If
                rs.Close()
            End If
        End If
        If txtDato12.Enabled = True Then
            If cmbTipoCompilazione.Text = "Mensile solo dati statistici maggiore 20 milioni di euro" Then
                If txtDato12.Value = 0 Then
                    MsgBox("Campo 'Modo Trasp.' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                    txtDato12.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If
            ' Zero means no transport mode was entered, so nothing is looked up. Any other value
            ' is searched using the control's Text.
            If txtDato12.Value <> 0 Then
                rs.Open("SELECT CODICE FROM MODO_TRASP WHERE CODICE='" & Replace(txtDato12.Text, "'", "''") & "'", Base, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If rs.EOF Then
                    MsgBox("Campo 'Modo Trasp.' inesistente in archivio.", MsgBoxStyle.Exclamation, "Controllo")
                    rs.Close()
                    txtDato12.Focus()
                    ControllaDati = False
                    Exit Function
                End If
                rs.Close()
            End If
        End If
        ' From here on, fields 13 to 15 are checked without regard to Enabled. For types that
        ' disable them, a stale non-empty value loaded by Rigo is still looked up and can block
        ' saving.
        If cmbTipoCompilazione.Text = "Mensile solo dati statistici minore 20 milioni di euro" Then
            If Trim(txtDato13.Text) = "" Then
                MsgBox("Campo 'Paese di provenienza' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                txtDato13.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If

        If cmbTipoCompilazione.Text = "Mensile solo dati statistici maggiore 20 milioni di euro" Then
            If Trim(txtDato13.Text) = "" Then
                MsgBox("Campo 'Paese di provenienza' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                txtDato13.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If
        If Trim(txtDato13.Text) <> "" Then
            rs.Open("SELECT CODICE FROM STATO WHERE CODICE='" & Replace(txtDato13.Text, "'", "''") & "'", Base, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If rs.EOF Then
                MsgBox("Campo 'Paese di provenienza' inesistente in archivio.", MsgBoxStyle.Exclamation, "Controllo")
                rs.Close()
                txtDato13.Focus()
                ControllaDati = False
                Exit Function
            End If
            rs.Close()
        End If
        If cmbTipoCompilazione.Text = "Mensile solo dati statistici minore 20 milioni di euro" Then
            If Trim(txtDato14.Text) = "" Then
                MsgBox("Campo 'Paese di origine della merce' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                txtDato14.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If

        If cmbTipoCompilazione.Text = "Mensile solo dati statistici maggiore 20 milioni di euro" Then
            If Trim(txtDato14.Text) = "" Then
                MsgBox("Campo 'Paese di origine della merce' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                txtDato14.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If
        If Trim(txtDato14.Text) <> "" Then
            rs.Open("SELECT CODICE FROM PAESI_INTERNAZIONALI WHERE CODICE='" & Replace(txtDato14.Text, "'", "''") & "'", Base, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If rs.EOF Then
                MsgBox("Campo 'Paese di origine della merce' inesistente in archivio.", MsgBoxStyle.Exclamation, "Controllo")
                rs.Close()
                txtDato14.Focus()
                ControllaDati = False
                Exit Function
            End If
            rs.Close()
        End If

        If cmbTipoCompilazione.Text = "Mensile solo dati statistici minore 20 milioni di euro" Then
            If Trim(txtDato15.Text) = "" Then
                MsgBox("Campo 'Provincia di destinazione della merce' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                txtDato15.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If
        If cmbTipoCompilazione.Text = "Mensile solo dati statistici maggiore 20 milioni di euro" Then
            If Trim(txtDato15.Text) = "" Then
                MsgBox("Campo 'Provincia di destinazione della merce' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                txtDato15.Focus()
                ControllaDati = False
                Exit Function
            End If
        End If
        If Trim(txtDato15.Text) <> "" Then
            rs.Open("SELECT CODICE FROM PROVINCE WHERE CODICE='" & Replace(txtDato15.Text, "'", "''") & "'", Base, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If rs.EOF Then
                MsgBox("Campo 'Provincia di destinazione della merce' inesistente in archivio.", MsgBoxStyle.Exclamation, "Controllo")
                rs.Close()
                txtDato15.Focus()
                ControllaDati = False
                Exit Function
            End If
            rs.Close()
        End If
        ' Leaves before the label so the normal path never runs the error handler.
        Exit Function
Errore:
        ' Any runtime error, such as a failed query, goes to GestioneERRORE. Unless it returns
        ' "N", Resume Next continues with the statement after the one that failed. With "N" the
        ' function ends and returns the value ControllaDati holds at that point.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " ControllaDati", False) <> "N" Then
            Resume Next
        End If
    End Function

    ''' <summary>
    ''' For the amount fields 4, 5, 8, 9 and 10, a typed period is turned into a comma, and a minus
    ''' sign is replaced by a null character so that no minus sign is entered.
    ''' </summary>
    Private Sub txtDato_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDato4.KeyPress, txtDato5.KeyPress, txtDato8.KeyPress, txtDato9.KeyPress, txtDato10.KeyPress

        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If

        If e.KeyChar = "-" Then
            e.KeyChar = vbNullChar
        End If

    End Sub

    ''' <summary>
    ''' Also wired to LostFocus of the country and VAT code fields, so the name refreshes as the
    ''' user leaves either field. It needs both values, and it reads only the first matching row.
    ''' </summary>
    Private Sub Denominazione_CLIFOR() Handles txtDato2.LostFocus, txtDato3.LostFocus
        On Error GoTo Errore
        Dim rs As New ADODB.Recordset
        If Trim(txtDato2.Text) <> "" And Trim(txtDato3.Text) <> "" Then
            ' FmtSQLPar is applied to both user values before they are placed inside the quoted
            ' SQL literals.
            rs.Open("SELECT DENOMINAZIONE FROM [ANA_CLI_FOR] WHERE CODICESTATO='" & FmtSQLPar(txtDato2.Text) & "' AND CODICEIVA='" & FmtSQLPar(txtDato3.Text) & "'", Base, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            ' When no row matches, or DENOMINAZIONE is null, txtDenominazione keeps its current
            ' text, which may belong to a previous pair.
            If Not rs.EOF Then
                If Not IsDBNull(rs("DENOMINAZIONE").Value) Then
                    txtDenominazione.Text = rs("DENOMINAZIONE").Value
                End If
            End If
            rs.Close()
            ' Only informs the user; the blocking yes/no decision on a wrong code is made in
            ' ControllaDati.
            If Not ControlloCodiceIVAEuropeo(txtDato2.Text, txtDato3.Text) Then
                MsgBox("Codice IVA formalmente errato.", MsgBoxStyle.Exclamation, "Controllo Partita IVA Europeo")
            End If
        End If
        Exit Sub
Errore:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " Denominazione_CLIFOR", False) <> "N" Then
            Resume Next
        End If
    End Sub

    ''' <summary>
    ''' Runs the VAT check of ControlloVat on the current country and code. If the check returns
    ''' False with no error text, the code is reported as wrong; if there is error text, that text
    ''' is shown as a critical message. The wait cursor shows while the check runs and is restored
    ''' at the end on every path.
    ''' </summary>
    Private Sub cmdControlloVAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdControlloVAT.Click
        Dim clsVAT As New clsControlloVAT2019.ControlloVat
        Me.Cursor = Cursors.WaitCursor
        If Trim(txtDato2.Text) <> "" And Trim(txtDato3.Text) <> "" Then
            If clsVAT.ControlloPartitaIVA(txtDato2.Text, txtDato3.Text) Then
                MsgBox("Codice IVA Corretto.", MsgBoxStyle.Information, "Controllo Partita IVA Europeo")
            Else
                If Len(clsVAT.RestituisciErrorePIVA) = 0 Then
                    MsgBox("Codice IVA errato.", MsgBoxStyle.Exclamation, "Controllo Partita IVA Europeo")
                Else
                    ' The cursor is restored before the critical message so the dialog does not
                    ' appear under a wait cursor.
                    Me.Cursor = Cursors.Default
                    MsgBox(clsVAT.RestituisciErrorePIVA, MsgBoxStyle.Critical, "Controllo Partita IVA Europeo")
                End If
            End If
        Else
            MsgBox("Dati insufficienti per fare il controllo del codice iva.", MsgBoxStyle.Exclamation, "Controllo Partita IVA Europeo")
            ' When both fields are empty, the second Focus call wins and the caret ends in
            ' txtDato3.
            If Trim(txtDato2.Text) = "" Then
                txtDato2.Focus()
            End If
            If Trim(txtDato3.Text) = "" Then
                txtDato3.Focus()
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Fills the list and takes the default type from frmModello only for a new row, or for the
    ''' CliFor case where Rigo reset Modifica. In edit mode Rigo has already done both.
    ''' </summary>
    Private Sub frmINTRA2Bis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Modifica Then
            With cmbTipoCompilazione
                .Items.AddRange(New Object() _
                {"Nessun controllo", _
                 "Trimestrale", _
                 "Mensile per opzione", _
                 "Mensile minore 20 milioni di euro", _
                 "Mensile maggiore 20 milioni di euro", _
                 "Mensile solo dati statistici minore 20 milioni di euro", _
                 "Mensile solo dati statistici maggiore 20 milioni di euro"})
                ' Selecting the default type raises SelectedIndexChanged, which sets the initial
                ' enabled fields through AbilitaCampi.
                .Text = frmModello.cmbTipoCompilazione.Text
            End With
        End If

    End Sub


    ''' <summary>
    ''' Sets the enabled state of every field and lookup button from the compilation type. "Nessun
    ''' controllo" enables everything. The other non-statistical types enable fields 2 to 7 and
    ''' disable 8 to 15. The statistical-only types disable 2 to 5 and enable 6 to 10 and 13 to 15,
    ''' with 11 and 12 only for "maggiore". Text that matches no listed type leaves every control
    ''' unchanged.
    ''' </summary>
    Private Sub AbilitaCampi()
        Select Case cmbTipoCompilazione.Text
            Case "Nessun controllo"
                txtDato2.Enabled = True
                cmdHelp2.Enabled = True
                txtDato3.Enabled = True
                cmdHelp3.Enabled = True
                txtDenominazione.Enabled = True
                txtDato4.Enabled = True
                ' The currency amount is not simply on or off: it depends on both the country code
                ' in txtDato2 and the current type.
                txtDato5.Enabled = AbilitaCampoImportoInValuta(txtDato2.Text)
                txtDato6.Enabled = True
                cmdHelp6.Enabled = True
                txtDato7.Enabled = True
                cmdHelp7.Enabled = True
                txtDato8.Enabled = True
                txtDato9.Enabled = True
                txtDato10.Enabled = True
                txtDato11.Enabled = True
                cmdHelp11.Enabled = True
                txtDato12.Enabled = True
                cmdHelp12.Enabled = True
                txtDato13.Enabled = True
                cmdHelp13.Enabled = True
                txtDato14.Enabled = True
                cmdHelp14.Enabled = True
                txtDato15.Enabled = True
                cmdHelp15.Enabled = True
            Case "Trimestrale"
                txtDato2.Enabled = True
                cmdHelp2.Enabled = True
                txtDato3.Enabled = True
                cmdHelp3.Enabled = True
                txtDenominazione.Enabled = True
                txtDato4.Enabled = True
                txtDato5.Enabled = AbilitaCampoImportoInValuta(txtDato2.Text)
                txtDato6.Enabled = True
                cmdHelp6.Enabled = True
                txtDato7.Enabled = True
                cmdHelp7.Enabled = True
                txtDato8.Enabled = False
                txtDato9.Enabled = False
                txtDato10.Enabled = False
                txtDato11.Enabled = False
                cmdHelp11.Enabled = False
                txtDato12.Enabled = False
                cmdHelp12.Enabled = False
                txtDato13.Enabled = False
                cmdHelp13.Enabled = False
                txtDato14.Enabled = False
                cmdHelp14.Enabled = False
                txtDato15.Enabled = False
                cmdHelp15.Enabled = False
            Case "Mensile per opzione"
                txtDato2.Enabled = True
                cmdHelp2.Enabled = True
                txtDato3.Enabled = True
                cmdHelp3.Enabled = True
                txtDenominazione.Enabled = True
                txtDato4.Enabled = True
                txtDato5.Enabled = AbilitaCampoImportoInValuta(txtDato2.Text)
                txtDato6.Enabled = True
                cmdHelp6.Enabled = True
                txtDato7.Enabled = True
                cmdHelp7.Enabled = True
                txtDato8.Enabled = False
                txtDato9.Enabled = False
                txtDato10.Enabled = False
                txtDato11.Enabled = False
                cmdHelp11.Enabled = False
                txtDato12.Enabled = False
                cmdHelp12.Enabled = False
                txtDato13.Enabled = False
                cmdHelp13.Enabled = False
                txtDato14.Enabled = False
                cmdHelp14.Enabled = False
                txtDato15.Enabled = False
                cmdHelp15.Enabled = False
            Case "Mensile minore 20 milioni di euro"
                txtDato2.Enabled = True
                cmdHelp2.Enabled = True
                txtDato3.Enabled = True
                cmdHelp3.Enabled = True
                txtDenominazione.Enabled = True
                txtDato4.Enabled = True
                txtDato5.Enabled = AbilitaCampoImportoInValuta(txtDato2.Text)
                txtDato6.Enabled = True
                cmdHelp6.Enabled = True
                txtDato7.Enabled = True
                cmdHelp7.Enabled = True
                txtDato8.Enabled = False
                txtDato9.Enabled = False
                txtDato10.Enabled = False
                txtDato11.Enabled = False
                cmdHelp11.Enabled = False
                txtDato12.Enabled = False
                cmdHelp12.Enabled = False
                txtDato13.Enabled = False
                cmdHelp13.Enabled = False
                txtDato14.Enabled = False
                cmdHelp14.Enabled = False
                txtDato15.Enabled = False
                cmdHelp15.Enabled = False
            Case "Mensile maggiore 20 milioni di euro"
                txtDato2.Enabled = True
                cmdHelp2.Enabled = True
                txtDato3.Enabled = True
                cmdHelp3.Enabled = True
                txtDenominazione.Enabled = True
                txtDato4.Enabled = True
                txtDato5.Enabled = AbilitaCampoImportoInValuta(txtDato2.Text)
                txtDato6.Enabled = True
                cmdHelp6.Enabled = True
                txtDato7.Enabled = True
                cmdHelp7.Enabled = True
                txtDato8.Enabled = False
                txtDato9.Enabled = False
                txtDato10.Enabled = False
                txtDato11.Enabled = False
                cmdHelp11.Enabled = False
                txtDato12.Enabled = False
                cmdHelp12.Enabled = False
                txtDato13.Enabled = False
                cmdHelp13.Enabled = False
                txtDato14.Enabled = False
                cmdHelp14.Enabled = False
                txtDato15.Enabled = False
                cmdHelp15.Enabled = False
                'Solo dati statstici
            Case "Mensile solo dati statistici minore 20 milioni di euro"
                ' The statistical-only types disable the counterparty fields, and ControllaDati
                ' skips them while they are disabled.
                txtDato2.Enabled = False
                cmdHelp2.Enabled = False
                txtDato3.Enabled = False
                cmdHelp3.Enabled = False
                txtDenominazione.Enabled = False
                txtDato4.Enabled = False
                txtDato5.Enabled = False
                txtDato6.Enabled = True
                cmdHelp6.Enabled = True
                txtDato7.Enabled = True
                cmdHelp7.Enabled = True
                txtDato8.Enabled = True
                txtDato9.Enabled = True
                txtDato10.Enabled = True
                txtDato11.Enabled = False
                cmdHelp11.Enabled = False
                txtDato12.Enabled = False
                cmdHelp12.Enabled = False
                txtDato13.Enabled = True
                cmdHelp13.Enabled = True
                txtDato14.Enabled = True
                cmdHelp14.Enabled = True
                txtDato15.Enabled = True
                cmdHelp15.Enabled = True
            Case "Mensile solo dati statistici maggiore 20 milioni di euro"
                txtDato2.Enabled = False
                cmdHelp2.Enabled = False
                txtDato3.Enabled = False
                cmdHelp3.Enabled = False
                txtDenominazione.Enabled = False
                txtDato4.Enabled = False
                txtDato5.Enabled = False
                txtDato6.Enabled = True
                cmdHelp6.Enabled = True
                txtDato7.Enabled = True
                cmdHelp7.Enabled = True
                txtDato8.Enabled = True
                txtDato9.Enabled = True
                txtDato10.Enabled = True
                txtDato11.Enabled = True
                cmdHelp11.Enabled = True
                txtDato12.Enabled = True
                cmdHelp12.Enabled = True
                txtDato13.Enabled = True
                cmdHelp13.Enabled = True
                txtDato14.Enabled = True
                cmdHelp14.Enabled = True
                txtDato15.Enabled = True
                cmdHelp15.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' The only caller of AbilitaCampi, so the layout follows every change of selection, including
    ''' the one made when Rigo or Load sets the text.
    ''' </summary>
    Private Sub cmbTipoCompilazione_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTipoCompilazione.SelectedIndexChanged
        AbilitaCampi()
    End Sub

    ''' <summary>
    ''' Re-evaluates the currency amount on each keystroke in the country field. For example, typing
    ''' "P" then "L" leaves txtDato5 disabled after "P" and enables it after "PL" when the type is
    ''' non-statistical.
    ''' </summary>
    Private Sub txtDato2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDato2.TextChanged
        txtDato5.Enabled = AbilitaCampoImportoInValuta(txtDato2.Text)
    End Sub

    ''' <summary>
    ''' Returns True only when the country code is one of the nine listed and the type is one of the
    ''' five non-statistical ones. The comparison is exact, so "pl" or "PL " give False.
    ''' </summary>
    Private Function AbilitaCampoImportoInValuta(ByVal CodiceStatoA As String) As Boolean
        AbilitaCampoImportoInValuta = False
        Select Case CodiceStatoA
            ' For example, "PL" with "Trimestrale" gives True, and "PL" with "Mensile solo dati
            ' statistici minore 20 milioni di euro" gives False.
            Case "BG", "CZ", "DK", "PL", "GB", "HR", "RO", "HU", "SE"
                Select Case cmbTipoCompilazione.Text
                    Case "Nessun controllo"
                        AbilitaCampoImportoInValuta = True
                    Case "Trimestrale"
                        AbilitaCampoImportoInValuta = True
                    Case "Mensile per opzione"
                        AbilitaCampoImportoInValuta = True
                    Case "Mensile minore 20 milioni di euro"
                        AbilitaCampoImportoInValuta = True
                    Case "Mensile maggiore 20 milioni di euro"
                        AbilitaCampoImportoInValuta = True
                    Case "Mensile solo dati statistici minore 20 milioni di euro"
                        AbilitaCampoImportoInValuta = False
                    Case "Mensile solo dati statistici maggiore 20 milioni di euro"
                        AbilitaCampoImportoInValuta = False
                End Select
            Case Else
                ' Every code outside the list, including an empty country field, keeps the
                ' currency amount disabled.
                AbilitaCampoImportoInValuta = False
        End Select
    End Function

End Class
