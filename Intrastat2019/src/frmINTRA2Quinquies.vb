' A dialog for editing one record that is held in the Dato array. Rigo fills the controls from
' Dato before the form is shown. The lookup buttons, the focus handlers and the date and state
' handlers keep the dependent fields in step. On OK, or on Yes when cancelling, ControllaDati
' checks the fields in order and Salva writes them back to Dato, with Dato(1) telling the caller
' whether the record was saved ("1") or abandoned (""). The form's Load handler reads Modifica, so
' Rigo must run before the form is first shown for edit mode to keep the loaded year.
Imports ADODB
Imports Janus.Windows.CalendarCombo

''' <summary>
''' The window's controls are numbered to match the Dato slots they read and write, so txtDato6
''' pairs with Dato(6) and so on.
''' </summary>
Public Class frmINTRA2Quinquies
    ''' <summary>
    ''' Stays True only when Rigo loaded a full record for editing. The Load handler reads it to
    ''' decide whether to put the default year into cmbDato3.
    ''' </summary>
    Dim Modifica As Boolean = False
    ''' <summary>
    ''' Resets both amount trackers, then copies Dato into the controls only in edit mode. CliFor
    ''' loads just the state and VAT code, and Ft also loads the number and date. Each of these
    ''' cases clears Modifica, so Load will still put the default year in cmbDato3.
    ''' DatoImportoVecchio keeps the amount from before the edit, and only when it is numeric, so it
    ''' can be compared with DatoImportoNuovo after Salva.
    ''' </summary>
    Public Sub Rigo(ByVal bModifica As Boolean, ByVal CliFor As Boolean, ByVal Ft As Boolean)
        Modifica = bModifica
        DatoImportoVecchio = 0
        DatoImportoNuovo = 0
        If Modifica Then
            'Sezione 3 da trasmettere
            txtDato6.Text = Dato(6)
            txtDato7.Text = Dato(7)
            If Not CliFor Then
                'Sezione 3 da rettificare
                txtDato2.Text = Dato(2)
                cmbDato3.Text = Dato(3)
                txtDato4.Text = Dato(4)
                txtDato5.Text = Dato(5)
                '
                txtDato8.Value = Dato(8)
                If IsNumeric(Dato(8)) Then DatoImportoVecchio = Dato(8)
                txtDato9.Value = Dato(9)
                txtDato10.Text = Dato(10)
                ' A text that is not a date leaves the picker on a fixed fallback value. Setting
                ' the picker also fires dtpDato11_ValueChanged, which picks the service code
                ' length.
                If IsDate(Dato(11)) Then dtpDato11.Value = CDate(Dato(11)) Else dtpDato11.Value = CDate("01/01/2019")
                txtDato12.Text = Dato(12)
                cmbDato13.Text = Dato(13)
                cmbDato14.Text = Dato(14)
                txtDato15.Text = Dato(15)
            Else
                Modifica = False
            End If
            If Ft Then
                'Riferimenti fattura
                txtDato10.Text = Dato(10)
                If IsDate(Dato(11)) Then dtpDato11.Value = CDate(Dato(11)) Else dtpDato11.Value = CDate("01/01/2019")
                Modifica = False
            End If
            'Riferimenti
            Denominazione_CLIFOR()
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' The form stays open with the failing field focused when validation fails.
        If ControllaDati() Then
            Salva()
            Me.Close()
            Me.Dispose()
        End If
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Yes saves only if validation passes, No leaves Dato(1) empty so the caller sees a
        ' cancel, and Cancel sets DialogResult to None so the form stays open.
        Select Case MsgBox("Salvare prima di uscire?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, Me.Text)
            Case MsgBoxResult.No
                Dato(1) = "" 'segnala il movimento di annullamento
                Me.Close()
                Me.Dispose()
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Case MsgBoxResult.Yes
                If ControllaDati() Then
                    Salva()
                    Me.Close()
                    Me.Dispose()
                End If
            Case Else
                Me.DialogResult = System.Windows.Forms.DialogResult.None
        End Select
    End Sub
    ''' <summary>
    ''' Dato(1) = "1" marks the record as saved, in contrast to the empty value set by cancelling.
    ''' DatoImportoNuovo is updated only when the amount is numeric, otherwise it keeps the 0 set by
    ''' Rigo.
    ''' </summary>
    Private Sub Salva()
        Dato(1) = "1"
        Dato(2) = txtDato2.Text
        Dato(3) = cmbDato3.Text
        Dato(4) = txtDato4.Text
        Dato(5) = txtDato5.Text
        Dato(6) = txtDato6.Text
        Dato(7) = txtDato7.Text
        Dato(8) = txtDato8.Value
        If IsNumeric(Dato(8)) Then DatoImportoNuovo = Dato(8)
        Dato(9) = txtDato9.Value
        Dato(10) = txtDato10.Text
        ' The date is stored, as a two-digit day/month/year text, only when both state and VAT
        ' code are filled. Without them, Dato(11) is blank.
        If Trim(Dato(6)) <> "" And Trim(Dato(7)) <> "" Then
            Dato(11) = Format(dtpDato11.Value, "dd/MM/yy")
        Else
            Dato(11) = ""
        End If
        Dato(12) = txtDato12.Text
        Dato(13) = cmbDato13.Text
        Dato(14) = cmbDato14.Text
        Dato(15) = txtDato15.Text
        ' Passes the state, VAT code and displayed name to SalvaCliFor along with the record.
        SalvaCliFor(Dato(6), Dato(7), txtDenominazione.Text)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' Each button opens frmRicerca on a different table. A non-empty RisultatoRicerca fills the
    ''' field and moves focus on to the next one, while an empty result returns focus to the field.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp7.Click, cmdHelp2.Click, cmdHelp15.Click, cmdHelp12.Click, cmdHelp6.Click   'Aiuto per la compilazione
        Select Case CType(sender, Button).Name
            Case "cmdHelp2"
                frmRicerca.CostruisciRicerca("SEZIONI_DOGANALI", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    txtDato2.Text = RisultatoRicerca
                    cmbDato3.Focus()
                Else
                    txtDato2.Focus()
                End If
            Case "cmdHelp6"
                frmRicerca.CostruisciRicerca("STATO", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    txtDato6.Text = RisultatoRicerca
                    txtDato7.Focus()
                Else
                    txtDato6.Focus()
                End If
            Case "cmdHelp7"
                frmRicerca.CostruisciRicerca("ANA_CLI_FOR", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    ' The customer/supplier lookup gives two values, the state in RisultatoRicerca
                    ' and the VAT code in RisultatoRicerca1, so the name is refreshed right after
                    ' both are set.
                    txtDato6.Text = RisultatoRicerca
                    txtDato7.Text = RisultatoRicerca1
                    Denominazione_CLIFOR()
                    txtDato8.Focus()
                Else
                    txtDato7.Focus()
                End If
            Case "cmdHelp12"
                frmRicerca.CostruisciRicerca("CODICE_SERVIZIO", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    txtDato12.Text = RisultatoRicerca
                    cmbDato13.Focus()
                Else
                    txtDato12.Focus()
                End If
            Case "cmdHelp15"
                frmRicerca.CostruisciRicerca("PAESI_INTERNAZIONALI", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    txtDato15.Text = RisultatoRicerca
                    ' Both branches focus the same field because it is the last one with a lookup.
                    txtDato15.Focus()
                Else
                    txtDato15.Focus()
                End If
        End Select
    End Sub
#Region " FUNZIONI DI SERVIZIO"
    ''' <summary>
    ''' Runs the checks in screen order and stops at the first failure: it shows a message, focuses
    ''' that field and returns False. Checks 6 to 20 run only when both state and VAT code are
    ''' filled, so a record without them passes once checks 1 to 5 succeed.
    ''' </summary>
    Private Function ControllaDati() As Boolean
        On Error GoTo ERR_ControllaDati
        Dim Rec As New Recordset
        Dim Valido As Boolean = False

        ControllaDati = True

        '1. Controllo Sezione doganale
        If Trim(txtDato2.Text) = "" Then
            MsgBox("Campo 'Sezione doganale' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
            txtDato2.Focus()
            ControllaDati = False
            Exit Function
        End If
        If Not IsNumeric(txtDato2.Text) Then
            MsgBox("Campo 'Sezione doganale' non valido.", MsgBoxStyle.Exclamation, "Controllo")
            txtDato2.Focus()
            ControllaDati = False
            Exit Function
        End If
        ' The section code is stored as six zero-padded digits, so a typed "123" becomes CDbl 123
        ' and is looked up as '000123'. The IsNumeric check above keeps CDbl from failing here.
        Rec.Open("SELECT CODICE FROM SEZIONI_DOGANALI WHERE CODICE='" & Format(CDbl(txtDato2.Text), "000000") & "'", Base)
        If Rec.EOF Then
            MsgBox("Campo 'Sezione doganale' inesistente in archivio.", MsgBoxStyle.Exclamation, "Controllo")
            Rec.Close()
            txtDato2.Focus()
            ControllaDati = False
            Exit Function
        End If
        Rec.Close()

        '3. Controllo Anno
        Valido = False
        ' Only the exact two-digit texts "09" to "19" are accepted, so "9" or " 19" fail.
        If cmbDato3.Text = "09" Then
            Valido = True
        End If
        If cmbDato3.Text = "10" Then
            Valido = True
        End If
        If cmbDato3.Text = "11" Then
            Valido = True
        End If
        If cmbDato3.Text = "12" Then
            Valido = True
        End If
        If cmbDato3.Text = "13" Then
            Valido = True
        End If
        If cmbDato3.Text = "14" Then
            Valido = True
        End If
        If cmbDato3.Text = "15" Then
            Valido = True
        End If
        If cmbDato3.Text = "16" Then
            Valido = True
        End If
        If cmbDato3.Text = "17" Then
            Valido = True
        End If
        If cmbDato3.Text = "18" Then
            Valido = True
        End If
        If cmbDato3.Text = "19" Then
            Valido = True
        End If
        If Not Valido Then
            MsgBox("Campo 'Anno' non valido.", MsgBoxStyle.Exclamation, "Controllo")
            cmbDato3.Focus()
            ControllaDati = False
            Exit Function
        End If

        '4. Controllo 'Protocollo dichiarazione
        If Trim(txtDato4.Text) = "" Then
            MsgBox("Campo 'Protocollo dichiarazione' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
            txtDato4.Focus()
            ControllaDati = False
            Exit Function
        End If

        '5. Controllo Prog. sez. 3
        If Trim(txtDato5.Text) = "" Then
            MsgBox("Campo 'Prog. sez. 3' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
            txtDato5.Focus()
            ControllaDati = False
            Exit Function
        End If

        '6. Controllo Fornitore - Stato e Fornitore - Codice IVA
        If Trim(txtDato6.Text) <> "" And Trim(txtDato7.Text) <> "" Then
            'Controllo IVA  
            If txtDato6.Enabled And txtDato7.Enabled Then
                If Not ControlloCodiceIVAEuropeo(txtDato6.Text, txtDato7.Text) Then
                    Select Case MsgBox("Codice IVA formalmente errato. Continuare?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Controllo Partita IVA Europeo")
                        Case MsgBoxResult.No
                            txtDato7.Focus()
                            ControllaDati = False
                            Exit Function
                    End Select
                End If
            End If
            '7. Controllo Ammontare delle operazioni in valuta
            If txtDato9.Enabled Then
                If CDbl(txtDato8.Value) <> 0 Then
                    If CDbl(txtDato9.Value) = 0 Then
                        MsgBox("Campo 'Ammontare delle operazioni in valuta' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                        txtDato9.Focus()
                        ControllaDati = False
                        Exit Function
                    End If
                End If
            End If

            '12. Controllo Numero
            If Trim(txtDato10.Text) = "" Then
                MsgBox("Campo 'Numero.' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                txtDato10.Focus()
                ControllaDati = False
                Exit Function
            End If

            '17. Controllo Codice servizio
            If Trim(txtDato12.Text) = "" Then
                MsgBox("Campo 'Codice servizio' obbligatorio.", MsgBoxStyle.Exclamation, "Controllo")
                txtDato12.Focus()
                ControllaDati = False
                Exit Function
            End If
            ' MaxLength is set by dtpDato11_ValueChanged. A length of 5 means the code must exist
            ' in CODICE_SERVIZIO, otherwise it only has to be exactly 6 characters long and is not
            ' looked up.
            If txtDato12.MaxLength = 5 Then
                ' Doubling single quotes keeps a typed apostrophe from ending the SQL string
                ' literal.
                Rec.Open("SELECT CODICE FROM CODICE_SERVIZIO WHERE CODICE='" & Replace(txtDato12.Text, "'", "''") & "'", Base)
                If Rec.EOF Then
                    MsgBox("Campo 'Codice servizio' inesistente in archivio.", MsgBoxStyle.Exclamation, "Controllo")
                    Rec.Close()
                    txtDato12.Focus()
                    ControllaDati = False
                    Exit Function
                End If
                Rec.Close()
            Else
                If Len(txtDato12.Text) <> 6 Then
                    MsgBox("Campo 'Codice servizio' errato.", MsgBoxStyle.Exclamation, "Controllo")
                    txtDato12.Focus()
                    ControllaDati = False
                    Exit Function
                End If
            End If

            '18. Controllo Modalità di erogazione
            Valido = False
            ' The combo text must match one of these labels exactly, including the code letter,
            ' the spaces and the dash.
            If cmbDato13.Text = "I - Istantanea" Then
                Valido = True
            End If
            If cmbDato13.Text = "R - A più riprese" Then
                Valido = True
            End If
            If Not Valido Then
                MsgBox("Campo 'Modalità di erogazione' non valido.", MsgBoxStyle.Exclamation, "Controllo")
                cmbDato13.Focus()
                ControllaDati = False
                Exit Function
            End If

            '19. Controllo Modalità di incasso
            Valido = False
            If cmbDato14.Text = "A - Accredito" Then
                Valido = True
            End If
            If cmbDato14.Text = "B - Bonifico" Then
                Valido = True
            End If
            If cmbDato14.Text = "X - Altro" Then
                Valido = True
            End If
            If Not Valido Then
                MsgBox("Campo 'Modalità di incasso' non valido.", MsgBoxStyle.Exclamation, "Controllo")
                cmbDato14.Focus()
                ControllaDati = False
                Exit Function
            End If

            '20. Controllo Paese di pagamento
            If Trim(txtDato15.Text) <> "" Then
                Rec.Open("SELECT CODICE FROM PAESI_INTERNAZIONALI WHERE CODICE='" & Replace(txtDato15.Text, "'", "''") & "'", Base)
                If Rec.EOF Then
                    MsgBox("Campo 'Paese di pagamento' inesistente in archivio.", MsgBoxStyle.Exclamation, "Controllo")
                    Rec.Close()
                    txtDato15.Focus()
                    ControllaDati = False
                    Exit Function
                End If
                Rec.Close()
            End If
        End If
        Exit Function
ERR_ControllaDati:
        ' When GestioneERRORE returns anything other than "N", execution goes on at the statement
        ' after the one that failed.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " ControllaDati", False) <> "N" Then
            Resume Next
        End If
    End Function
    ''' <summary>
    ''' Maps the dot key to a comma, so both keys type the comma decimal separator. The minus key's
    ''' character is overwritten with an empty value.
    ''' </summary>
    Private Sub txtDato_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDato8.KeyPress, txtDato9.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
        If e.KeyChar = "-" Then e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' Lets through only the digits 0 to 9 (codes 48 to 57) and backspace (8). Any other key
    ''' becomes code 0 and is marked handled, so it is discarded.
    ''' </summary>
    Private Sub txtDato4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDato4.KeyPress
        Dim KeyAscii As Short
        KeyAscii = Asc(e.KeyChar)
        If KeyAscii <> 8 Then
            If KeyAscii < 48 Or KeyAscii > 57 Then KeyAscii = 0
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub frmINTRA2Quinquies_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A new record, or one loaded through the CliFor or Ft cases, starts with year "19". A
        ' full edit keeps the year that Rigo loaded.
        If Not Modifica Then
            cmbDato3.Text = "19"
        End If
    End Sub
    ''' <summary>
    ''' Runs when either field loses focus, from Rigo, and after the customer/supplier lookup. It
    ''' does nothing unless both state and VAT code are filled.
    ''' </summary>
    Private Sub Denominazione_CLIFOR() Handles txtDato6.LostFocus, txtDato7.LostFocus
        On Error GoTo ERR_Denominazione_CLIFOR
        Dim Rec As New Recordset
        If Trim(txtDato6.Text) <> "" And Trim(txtDato7.Text) <> "" Then
            Rec.Open("SELECT DENOMINAZIONE FROM [ANA_CLI_FOR] WHERE CODICESTATO='" & FmtSQLPar(txtDato6.Text) & "' AND CODICEIVA='" & FmtSQLPar(txtDato7.Text) & "'", Base)
            ' When no row matches or the name is null, txtDenominazione keeps its previous text
            ' rather than being cleared.
            If Not Rec.EOF Then
                If Not IsDBNull(Rec.Fields("DENOMINAZIONE").Value) Then
                    txtDenominazione.Text = Rec.Fields("DENOMINAZIONE").Value
                End If
            End If
            Rec.Close()
            'Controllo IVA
            If Not ControlloCodiceIVAEuropeo(txtDato6.Text, txtDato7.Text) Then
                MsgBox("Codice IVA formalmente errato.", MsgBoxStyle.Exclamation, "Controllo Partita IVA Europeo")
            End If
        End If
        Exit Sub
ERR_Denominazione_CLIFOR:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " Denominazione_CLIFOR", False) <> "N" Then
            Resume Next
        End If
    End Sub
    ''' <summary>
    ''' Uses the ControlloVat class. A failed check with no error text is reported as a wrong code,
    ''' while a non-empty RestituisciErrorePIVA is shown as a critical message, with the wait cursor
    ''' reset before the message box.
    ''' </summary>
    Private Sub cmdControlloVAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdControlloVAT.Click
        Dim Controllo As New clsControlloVAT2019.ControlloVat
        Cursor = Cursors.WaitCursor
        If Trim(txtDato6.Text) <> "" And Trim(txtDato7.Text) <> "" Then
            If Controllo.ControlloPartitaIVA(txtDato6.Text, txtDato7.Text) Then
                MsgBox("Codice IVA Corretto.", MsgBoxStyle.Information, "Controllo Partita IVA Europeo")
            Else
                If Len(Controllo.RestituisciErrorePIVA) = 0 Then
                    MsgBox("Codice IVA errato.", MsgBoxStyle.Exclamation, "Controllo Partita IVA Europeo")
                Else
                    Cursor = Cursors.Default
                    MsgBox(Controllo.RestituisciErrorePIVA, MsgBoxStyle.Critical, "Controllo Partita IVA Europeo")
                End If
            End If
        Else
            MsgBox("Dati insufficienti per fare il controllo del codice iva.", MsgBoxStyle.Exclamation, "Controllo Partita IVA Europeo")
            ' When both fields are empty, txtDato7 gets the focus because it is set last.
            If Trim(txtDato6.Text) = "" Then
                txtDato6.Focus()
            End If
            If Trim(txtDato7.Text) = "" Then
                txtDato7.Focus()
            End If
        End If
        Cursor = Cursors.Default
    End Sub
    Private Sub txtDato6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDato6.TextChanged
        ' Runs on every keystroke, so txtDato9 is switched on or off as soon as the state code
        ' matches one of the listed codes.
        txtDato9.Enabled = AbilitaCampoImportoInValuta(txtDato6.Text)
    End Sub
    Private Function AbilitaCampoImportoInValuta(ByVal CodiceStatoA As String) As Boolean
        'Paesi che necessitano dell'indicazione dell'importo in valuta
        'BG Bulgaria
        'CZ Repubblica Ceca
        'DK Danimarca
        'HR Croazia
        'HU Ungheria
        'PL Polonia
        'RO Romania
        'SE Svezia
        'GB Regno Unito
        AbilitaCampoImportoInValuta = False
        ' The match is exact and case-sensitive, so "bg" or "BG " return False and leave the
        ' currency field disabled.
        Select Case CodiceStatoA
            Case "BG", "CZ", "DK", "HR", "HU", "PL", "RO", "SE", "GB"
                AbilitaCampoImportoInValuta = True
            Case Else
                AbilitaCampoImportoInValuta = False
        End Select
    End Function

    Private Sub dtpDato11_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDato11.ValueChanged
        ' Dates in or before the threshold year allow six characters and skip the archive check in
        ' ControllaDati, while later dates allow five characters and need a match in
        ' CODICE_SERVIZIO.
        If (DateAndTime.Year(dtpDato11.Value) <= 2017) Then
            txtDato12.MaxLength = 6
        Else
            txtDato12.MaxLength = 5
        End If
    End Sub

    Private Sub cmbDato3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDato3.SelectedIndexChanged

    End Sub
#End Region

End Class
