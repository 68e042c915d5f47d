' Edits one row of the INTRA 2 quater client/supplier section, with values passed in and out
' through the shared Dato array, indexed 1 to 11. The caller fills Dato and calls Rigo to load the
' controls. The user then confirms with OK or Cancel. ControllaDati validates the fields against
' the STATO, CODICE_SERVIZIO and PAESI_INTERNAZIONALI tables, and Salva writes the controls back
' into Dato, records the client/supplier through SalvaCliFor and sets DialogResult. Lookup buttons
' open frmRicerca and read its choice from RisultatoRicerca, and the currency-amount field is
' enabled or disabled from the typed state code.
Imports RegistrazioneIntrastat2019.clsDatiAziendali

Public Class frmINTRA2Quater
    Dim Modifica As Boolean = False
    ''' <summary>
    ''' Loads Dato into the controls only when bModifica is True. CliFor True loads just state and
    ''' VAT code (Dato 2 and 3). Ft True also loads invoice number and date (Dato 6 and 7). Either
    ''' flag leaves Modifica False.
    ''' </summary>
    Public Sub Rigo(ByVal bModifica As Boolean, ByVal CliFor As Boolean, ByVal Ft As Boolean)
        '-+---------------------------------------------------------------------------+-+
        ':!! Carica dati della Salva                                                  !!:
        ':!!                                                                           !!:
        ':!! Input: bModifica (Boolean) 'true' se modifica                            !!:
        ':!!        CliFor (Boolean) 'true' se stò modificando il rigo Cliente-Fornitore!!:
        ':!!        Ft (Boolean) 'true' se stò modificando il rigo Riferimento Fattura !!:
        ':!!                                                                           !!:
        ':!+---------------------------------------------------------------------------+!!


        Modifica = bModifica

        ' Both amounts are reset to 0 so that a row without a numeric Dato(4) reports 0 as its
        ' previous amount, and the new amount stays 0 until Salva runs.
        DatoImportoVecchio = 0
        DatoImportoNuovo = 0

        If Modifica = True Then
            txtDato2.Text = Dato(2)
            txtDato3.Text = Dato(3)
            If CliFor = False Then
                txtDato4.Value = Dato(4)
                If IsNumeric(Dato(4)) Then DatoImportoVecchio = CDbl(Dato(4))
                txtDato5.Value = Dato(5)
                txtDato6.Text = Dato(6)
                ' A date that does not parse falls back to the fixed default, so the picker never
                ' receives an invalid value.
                If IsDate(Dato(7)) Then
                    dtpDato7.Value = Dato(7)
                Else
                    dtpDato7.Value = "01/01/2019"
                End If
                txtDato8.Text = Dato(8)
                cmbDato9.Text = Dato(9)
                cmbDato10.Text = Dato(10)
                txtDato11.Text = Dato(11)
            Else
                Modifica = False
            End If

            If Ft = True Then
                '02/02/2017 Servono solo: "Numero e data Fattura"
                txtDato6.Text = Dato(6)
                If IsDate(Dato(7)) Then
                    dtpDato7.Value = Dato(7)
                Else
                    dtpDato7.Value = "01/01/2019"
                End If
                Modifica = False
            End If

            ' Fills the name box from the loaded state and VAT code, since setting the text from
            ' code does not raise the LostFocus events that normally trigger it.
            Denominazione_CLIFOR()
        End If

    End Sub

    ''' <summary>
    ''' The form closes only when validation passes; otherwise it stays open with focus on the
    ''' offending field.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If ControllaDati() = True Then
            Salva()
            Me.Close()
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Yes validates and saves as OK does. No clears Dato(1) so the caller sees the row as not
    ''' saved. Cancel sets DialogResult to None, which keeps the modal form open.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Select Case MsgBox("Salvare prima di uscire?", MsgBoxStyle.Question Or MsgBoxStyle.YesNoCancel, Text)
            Case MsgBoxResult.No
                Dato(1) = ""
                Me.Close()
                Me.Dispose()
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case MsgBoxResult.Yes
                If Me.ControllaDati = True Then
                    Me.Salva()
                    Me.Close()
                    Me.Dispose()
                End If
            Case Else
                Me.DialogResult = Windows.Forms.DialogResult.None
        End Select
    End Sub
    ''' <summary>
    ''' Dato(1) = "1" marks the row as saved, the counterpart of the empty value set by the No
    ''' branch of cmdCancel_Click.
    ''' </summary>
    Private Sub Salva()
        Dato(1) = "1"
        Dato(2) = txtDato2.Text
        Dato(3) = txtDato3.Text
        Dato(4) = txtDato4.Value
        ' Stored only when numeric, so it can be set against DatoImportoVecchio captured in Rigo.
        If IsNumeric(Dato(4)) Then DatoImportoNuovo = CDbl(Dato(4))
        Dato(5) = txtDato5.Value
        Dato(6) = Trim(txtDato6.Text)
        ' The invoice date is kept only alongside an invoice number. For example, number "15"
        ' stores the picker date as dd/MM/yy, while a blank number stores an empty date.
        If Dato(6) <> "" Then
            Dato(7) = Format(dtpDato7.Value, "dd/MM/yy")
        Else
            Dato(7) = ""
        End If

        Dato(8) = txtDato8.Text
        Dato(9) = cmbDato9.Text
        Dato(10) = cmbDato10.Text
        Dato(11) = txtDato11.Text

        ' Records the state, VAT code and name so the client/supplier can be found later by the
        ' cmdHelp3 lookup and by Denominazione_CLIFOR.
        SalvaCliFor(Dato(2), Dato(3), Me.txtDenominazione.Text)

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' One handler serves four lookup buttons and picks the table from the sender's Name. An empty
    ''' RisultatoRicerca means nothing was chosen, and focus returns to the field being looked up.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp2.Click, cmdHelp8.Click, cmdHelp11.Click, cmdHelp3.Click
        Dim Nome As String = CType(sender, Button).Name

        Select Case Nome
            Case "cmdHelp2"
                frmRicerca.CostruisciRicerca("STATO", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    txtDato2.Text = RisultatoRicerca
                    txtDato3.Focus()
                Else
                    txtDato2.Focus()
                End If
            Case "cmdHelp3"
                ' A client/supplier pick returns two values, state in RisultatoRicerca and VAT
                ' code in RisultatoRicerca1, and then refreshes the name.
                frmRicerca.CostruisciRicerca("ANA_CLI_FOR", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    txtDato2.Text = RisultatoRicerca
                    txtDato3.Text = RisultatoRicerca1
                    Denominazione_CLIFOR()
                    txtDato4.Focus()
                Else
                    txtDato3.Focus()
                End If
            Case "cmdHelp8"
                frmRicerca.CostruisciRicerca("CODICE_SERVIZIO", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    txtDato8.Text = RisultatoRicerca
                    cmbDato9.Focus()
                Else
                    txtDato8.Focus()
                End If
            Case "cmdHelp11"
                frmRicerca.CostruisciRicerca("PAESI_INTERNAZIONALI", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    txtDato11.Text = RisultatoRicerca
                    txtDato11.Focus()
                Else
                    txtDato11.Focus()
                End If
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Checks run in form order and stop at the first failure, which shows a message, focuses the
    ''' field and returns False.
    ''' </summary>
    Private Function ControllaDati() As Boolean
        '**************************************************************************************************
        ':!+-----------------------------------------------------------------------------------------------
        ':!! Funzione di Controllo del Modulo INTRA 2 Quater  Sezione Cliente-Fornitore                   +-!!
        ':!! dei dati inseriti dall'utente prima della loro salvata sul Database; se i dati non sono     +-!!
        ':!! corretti restituirà False e segnalerà con un messaggio il tipo di errore.                    +-!!
        ':!+-----------------------------------------------------------------------------------------------!!
        '**************************************************************************************************
        Dim rsStato As New ADODB.Recordset

        ' With this handler active, any runtime error, such as CDbl on a non-numeric amount, goes
        ' to GestioneERRORE, and the function keeps the value last assigned.
        On Error GoTo ControllaDatiErr
        ControllaDati = True

        If Trim(txtDato2.Text) = "" Then
            MsgBox("Campo 'Stato' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
            txtDato2.Focus()
            ControllaDati = False
            Exit Function
        Else
            'Controllo di eventuali errori nella digitazione dello STATO
            rsStato.Open("SELECT CODICE FROM STATO WHERE CODICE='" & FmtSQLPar(txtDato2.Text) & "'", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
            If rsStato.EOF Then
                MsgBox("Campo 'Stato' inesistente in archivio.", MsgBoxStyle.Exclamation, "Controllo")
                rsStato.Close()
                txtDato2.Focus()
                ControllaDati = False
                Exit Function
            End If
            rsStato.Close()
        End If

        If Trim(txtDato3.Text) = "" Then
            MsgBox("Campo 'Codice IVA' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
            txtDato3.Focus()
            ControllaDati = False
            Exit Function
        Else
            ' A VAT code that fails the format check only asks for confirmation. No is the default
            ' button, so pressing Enter rejects the code, while Yes accepts it.
            If ControlloCodiceIVAEuropeo(txtDato2.Text, txtDato3.Text) = False Then
                If MsgBox("Codice IVA formalmente errato. Continuare?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Controllo Partita IVA Europeo") = MsgBoxResult.No Then
                    txtDato3.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If
        End If

        If CDbl(txtDato4.Value) = 0 Then
            MsgBox("Campo 'Ammontare delle operazioni in euro' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
            txtDato4.Focus()
            ControllaDati = False
            Exit Function
        End If

        ' The currency amount is required only while its field is enabled, which depends on the
        ' state code (see AbilitaCampoImportoInValuta).
        If txtDato5.Enabled = True Then
            If (CDbl(txtDato4.Value) <> 0) Then
                If (CDbl(txtDato5.Value) = 0) Then
                    MsgBox("Campo 'Ammontare delle operazioni in valuta' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                    txtDato5.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If
        End If

        If Trim(txtDato8.Text) = "" Then
            MsgBox("Campo 'Codice servizio' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
            txtDato8.Focus()
            ControllaDati = False
            Exit Function
        Else
            'Controllo di eventuali errori nella digitazione del codice servizio
            rsStato.Open("SELECT CODICE FROM CODICE_SERVIZIO WHERE CODICE='" & FmtSQLPar(txtDato8.Text) & "'", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
            If rsStato.EOF Then
                MsgBox("Campo 'Codice servizio' inesistente in archivio.", MsgBoxStyle.Exclamation, "Controllo")
                rsStato.Close()
                txtDato8.Focus()
                ControllaDati = False
                Exit Function
            End If
            rsStato.Close()
        End If

        ' The payment country is optional, but a code that is entered must exist in
        ' PAESI_INTERNAZIONALI.
        If Trim(txtDato11.Text) <> "" Then
            rsStato.Open("SELECT CODICE FROM PAESI_INTERNAZIONALI WHERE CODICE='" & FmtSQLPar(txtDato11.Text) & "'", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
            If rsStato.EOF Then
                MsgBox("Campo 'Paese di pagamento' inesistente in archivio.", MsgBoxStyle.Exclamation, "Controllo")
                rsStato.Close()
                txtDato11.Focus()
                ControllaDati = False
                Exit Function
            End If
            rsStato.Close()
        End If

        Exit Function

ControllaDatiErr:
        ' Any result other than "N" resumes at the statement after the failing one, so the
        ' remaining checks still run.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " ControllaDati", False) <> "N" Then Resume Next
    End Function

    ''' <summary>
    ''' Typing "." in an amount box is turned into ",", and "-" is replaced with Chr(0) so a minus
    ''' sign is not typed as such.
    ''' </summary>
    Private Sub txtDato_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDato4.KeyPress, txtDato5.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
        If e.KeyChar = "-" Then e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Runs when the state or VAT code box loses focus, and is also called directly by Rigo and the
    ''' client/supplier lookup.
    ''' </summary>
    Private Sub Denominazione_CLIFOR() Handles txtDato3.LostFocus, txtDato2.LostFocus
        '***************************************************************************************************
        ':!+------------------------------------------------------------------------------------------------
        ':!! Restituisce la Denominazione del Cliente/Fornitore, inserendola automaticamente               +-!!
        ':!! nella casella di testo 'txtDenominazione.text'.                                               +-!!
        ':!+------------------------------------------------------------------------------------------------!!
        '***************************************************************************************************
        Dim rsCliFor As New ADODB.Recordset

        On Error GoTo Denominazione_CLIFORErr

        ' Queries only when both keys are present. If no row matches or the name is NULL, the name
        ' box keeps its previous text.
        If Trim(txtDato2.Text) <> "" And Trim(txtDato3.Text) <> "" Then
            rsCliFor.Open("SELECT DENOMINAZIONE FROM [ANA_CLI_FOR] WHERE CODICESTATO='" & FmtSQLPar(txtDato2.Text) & "' AND CODICEIVA='" & FmtSQLPar(txtDato3.Text) & "'", Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
            If Not rsCliFor.EOF Then
                If Not IsDBNull(rsCliFor.Fields("DENOMINAZIONE").Value) Then
                    txtDenominazione.Text = rsCliFor.Fields("DENOMINAZIONE").Value
                End If
            End If
            rsCliFor.Close()
            ' This format check only warns; the confirmation that can block saving happens in
            ' ControllaDati.
            If ControlloCodiceIVAEuropeo(txtDato2.Text, txtDato3.Text) = False Then
                MsgBox("Codice IVA formalmente errato.", MsgBoxStyle.Exclamation, "Controllo Partita IVA Europeo")
            End If
        End If

        Exit Sub

Denominazione_CLIFORErr:
        ' A result other than "N" resumes after the failing line, for example after a failed Open,
        ' so the sub can still reach the format check.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " Denominazione_CLIFOR", False) <> "N" Then Resume Next
    End Sub

    Private Sub cmdControlloVAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdControlloVAT.Click
        Dim ControlloVAt As New clsControlloVAT2019.ControlloVat

        Me.Cursor = Cursors.WaitCursor

        ' Both state and VAT code are needed. If both are blank, txtDato3 gets the focus because
        ' its Focus call runs last.
        If Trim(txtDato2.Text) <> "" And Trim(txtDato3.Text) <> "" Then
            If ControlloVAt.ControlloPartitaIVA(txtDato2.Text, txtDato3.Text) = True Then
                MsgBox("Codice IVA Corretto.", MsgBoxStyle.Information, "Controllo Partita IVA Europeo")
            Else
                ' An empty error text means the check ran and the code is simply wrong. Otherwise
                ' the returned text is shown as a critical message, with the cursor reset first.
                If Len(ControlloVAt.RestituisciErrorePIVA()) = 0 Then
                    MsgBox("Codice IVA errato.", MsgBoxStyle.Exclamation, "Controllo Partita IVA Europeo")
                Else
                    Me.Cursor = Cursors.Default
                    MsgBox(ControlloVAt.RestituisciErrorePIVA(), MsgBoxStyle.Critical, "Controllo Partita IVA Europeo")
                End If
            End If
        Else
            MsgBox("Dati insufficienti per fare il controllo del codice iva.", MsgBoxStyle.Exclamation, "Controllo Partita IVA Europeo")
            If Trim(txtDato2.Text) = "" Then txtDato2.Focus()
            If Trim(txtDato3.Text) = "" Then txtDato3.Focus()
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Re-evaluated on every change, so the currency field follows each keystroke: typing "PL"
    ''' enables it, and "IT" disables it.
    ''' </summary>
    Private Sub txtDato2_TextChanged(sender As Object, e As EventArgs) Handles txtDato2.TextChanged
        txtDato5.Enabled = AbilitaCampoImportoInValuta(txtDato2.Text)
    End Sub
    ''' <summary>
    ''' Returns True only for the exact listed two-letter state codes; any other value, including an
    ''' empty string, returns False.
    ''' </summary>
    Private Function AbilitaCampoImportoInValuta(ByVal CodiceStatoA As String) As Boolean
        Dim bAbilitaCampoImportoValuta As Boolean = False
        Select Case CodiceStatoA
            Case "PL", "CZ", "HU", "DK", "BG", "RO", "SE", "GB", "HR"
                bAbilitaCampoImportoValuta = True
            Case Else
                bAbilitaCampoImportoValuta = False
        End Select
        Return bAbilitaCampoImportoValuta
    End Function
End Class
