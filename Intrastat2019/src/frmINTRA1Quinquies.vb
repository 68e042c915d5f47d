''' <summary>
''' Rigo del Mod. INTRA-1 Quinquies (rettifiche dei servizi resi). Dato(2)..Dato(14) come le colonne della
''' griglia: la sezione 3 da rettificare, poi acquirente e fattura, controllati solo se stato e codice IVA
''' sono indicati.
''' </summary>
Public Class frmINTRA1Quinquies
    ''' <summary>
    ''' True only while an existing row is edited; Rigo clears it again for a CliFor prefill, and
    ''' Load reads it to decide whether to default the year to "19".
    ''' </summary>
    Dim Modifica As Boolean = False

    ''' <summary>
    ''' Carica il rigo da Dato prima di ShowDialog. Con CliFor si copiano solo stato e codice IVA, con Ft
    ''' anche numero e data della fattura; in questi due casi il rigo è nuovo.
    ''' </summary>
    Public Sub Rigo(ByVal bModifica As Boolean, ByVal CliFor As Boolean, ByVal Ft As Boolean)
        Modifica = bModifica
        ' Both amounts restart at 0 on every call, so a new row or a prefill reports 0 as its
        ' previous amount.
        DatoImportoVecchio = 0
        DatoImportoNuovo = 0
        If Modifica Then
            txtDato6.Text = Dato(6)
            txtDato7.Text = Dato(7)
            If Not CliFor Or Ft Then
                txtDato9.Text = Dato(9)
                ' A Dato(10) that is not a date puts 01/01/2019 in the picker. A change of Value
                ' runs dtpDato10_ValueChanged, which sets the length of txtDato11: a 2017 date
                ' gives 6 and a 2019 date gives 5.
                If IsDate(Dato(10)) Then dtpDato10.Value = CDate(Dato(10)) Else dtpDato10.Value = CDate("01/01/2019")
            End If
            If Not CliFor Then
                txtDato2.Text = Dato(2)
                cmbDato3.Text = Dato(3)
                txtDato4.Text = Dato(4)
                txtDato5.Text = Dato(5)
                txtDato8.Value = Dato(8)
                If IsNumeric(Dato(8)) Then DatoImportoVecchio = CDbl(Dato(8))
                txtDato11.Text = Dato(11)
                cmbDato12.Text = Dato(12)
                cmbDato13.Text = Dato(13)
                txtDato14.Text = Dato(14)
            Else
                ' With CliFor the row counts as new from here on, and the remaining fields are not
                ' loaded.
                Modifica = False
            End If
            ' Setting Text from code raises no LostFocus, so the name for the state and VAT code
            ' is fetched here.
            Denominazione_CLIFOR()
        End If
    End Sub

    Private Sub frmINTRA1Quinquies_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs when the form is first shown, after Rigo, so an edited row keeps its year and
        ' only a new one gets "19".
        If Not Modifica Then cmbDato3.Text = "19"
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If ControllaDati() Then
            Salva()
            Me.Close()
            Me.Dispose()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' No clears Dato(1), which Salva sets to "1", so the row is marked as discarded. Yes runs
        ' the same checks as OK and stays open if they fail. Cancel sets DialogResult to None so
        ' the modal form does not close.
        Select Case MsgBox("Salvare prima di uscire?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, Me.Text)
            Case MsgBoxResult.No
                Dato(1) = ""
                Me.Close()
                Me.Dispose()
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case MsgBoxResult.Yes
                cmdOK_Click(sender, e)
            Case Else
                Me.DialogResult = Windows.Forms.DialogResult.None
        End Select
    End Sub

    Private Sub Salva()
        Dato(1) = "1"
        Dato(2) = txtDato2.Text
        Dato(3) = cmbDato3.Text
        Dato(4) = txtDato4.Text
        Dato(5) = txtDato5.Text
        Dato(6) = txtDato6.Text
        Dato(7) = txtDato7.Text
        Dato(8) = txtDato8.Value
        If IsNumeric(Dato(8)) Then DatoImportoNuovo = CDbl(Dato(8))
        Dato(9) = txtDato9.Text
        ' La data della fattura si tiene solo con stato e codice IVA dell'acquirente.
        If Trim(Dato(6)) <> "" And Trim(Dato(7)) <> "" Then Dato(10) = Format(dtpDato10.Value, "dd/MM/yy") Else Dato(10) = ""
        Dato(11) = txtDato11.Text
        Dato(12) = cmbDato12.Text
        Dato(13) = cmbDato13.Text
        Dato(14) = txtDato14.Text
        SalvaCliFor(Dato(6), Dato(7), txtDenominazione.Text)
        ' DialogResult is set after every Dato slot is written, so OK always comes with a complete
        ' row.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp2.Click, cmdHelp6.Click, cmdHelp7.Click, cmdHelp11.Click, cmdHelp14.Click
        ' The button is chosen by its Name. For cmdHelp7, both statements after Then run only when
        ' CercaCliFor returns True.
        Select Case CType(sender, Button).Name
            Case "cmdHelp2" : CercaCodice("SEZIONI_DOGANALI", txtDato2, cmbDato3)
            Case "cmdHelp6" : CercaCodice("STATO", txtDato6, txtDato7)
            Case "cmdHelp7" : If CercaCliFor(txtDato6, txtDato7) Then Denominazione_CLIFOR() : txtDato8.Focus()
            Case "cmdHelp11" : CercaCodice("CODICE_SERVIZIO", txtDato11, cmbDato12)
            Case "cmdHelp14" : CercaCodice("PAESI_INTERNAZIONALI", txtDato14, txtDato14)
        End Select
    End Sub

    ''' <summary>
    ''' True se ogni controllo passa; il primo che non passa lo segnala e dà il fuoco al campo.
    ''' </summary>
    Private Function ControllaDati() As Boolean
        On Error GoTo Errore
        ' Set first so that reaching Exit Function returns True; each failing check leaves early
        ' through Return.
        ControllaDati = True
        If Trim(txtDato2.Text) = "" Then Return CampoNonValido(txtDato2, "Campo 'Sezione doganale' obbligatorio.")
        If Not IsNumeric(txtDato2.Text) Then Return CampoNonValido(txtDato2, "Campo 'Sezione doganale' non valido.")
        ' In archivio la sezione ha sei cifre: "123" si cerca come "000123".
        If Not EsisteInArchivio("SEZIONI_DOGANALI", Format(CDbl(txtDato2.Text), "000000")) Then Return CampoNonValido(txtDato2, "Campo 'Sezione doganale' inesistente in archivio.")
        ' The typed text must equal one of the combo's items exactly.
        If Not cmbDato3.Items.Contains(cmbDato3.Text) Then Return CampoNonValido(cmbDato3, "Campo 'Anno' non valido.")
        If Trim(txtDato4.Text) = "" Then Return CampoNonValido(txtDato4, "Campo 'Protocollo dichiarazione' obbligatorio.")
        If Trim(txtDato5.Text) = "" Then Return CampoNonValido(txtDato5, "Campo 'Prog. sez. 3' obbligatorio.")
        ' With either the state or the VAT code blank, the number, service code, modes and payment
        ' country are not checked at all.
        If Trim(txtDato6.Text) <> "" And Trim(txtDato7.Text) <> "" Then
            If Not CodiceIVAAccettato(txtDato6, txtDato7) Then Return False
            If Trim(txtDato9.Text) = "" Then Return CampoNonValido(txtDato9, "Campo 'Numero' obbligatorio.")
            ' Fatture fino al 2017: codice di sei caratteri; dal 2018 codice dell'archivio (vedi dtpDato10).
            If txtDato11.MaxLength = 5 Then
                If Not CodiceValido(txtDato11, "Codice servizio", "CODICE_SERVIZIO", True) Then Return False
            ElseIf Len(txtDato11.Text) <> 6 Then
                Return CampoNonValido(txtDato11, "Campo 'Codice servizio' errato.")
            End If
            If Not cmbDato12.Items.Contains(cmbDato12.Text) Then Return CampoNonValido(cmbDato12, "Campo 'Modalità di erogazione' non valido.")
            If Not cmbDato13.Items.Contains(cmbDato13.Text) Then Return CampoNonValido(cmbDato13, "Campo 'Modalità di incasso' non valido.")
            If Not CodiceValido(txtDato14, "Paese di pagamento", "PAESI_INTERNAZIONALI", False) Then Return False
        End If
        Exit Function
Errore:
        ' Unless GestioneERRORE returns "N", Resume Next carries on after the failing statement;
        ' otherwise the function ends with the value ControllaDati holds at that point.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " ControllaDati", False) <> "N" Then Resume Next
    End Function

    Private Sub txtDato_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDato8.KeyPress
        ' A typed "." becomes the "," decimal separator, and "-" is replaced by Chr(0).
        If e.KeyChar = "." Then e.KeyChar = ","
        If e.KeyChar = "-" Then e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Protocollo e progressivo: solo cifre.
    ''' </summary>
    Private Sub txtDato4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDato4.KeyPress, txtDato5.KeyPress
        If e.KeyChar <> vbBack And Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub dtpDato10_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDato10.ValueChanged
        ' Example: 31/12/2017 allows six characters in the service code and 02/01/2018 allows
        ' five; ControllaDati picks its check from this MaxLength.
        If Year(dtpDato10.Value) <= 2017 Then txtDato11.MaxLength = 6 Else txtDato11.MaxLength = 5
    End Sub

    ''' <summary>
    ''' Also called from Rigo and after a successful CercaCliFor, because LostFocus fires only when
    ''' the user leaves one of the two fields.
    ''' </summary>
    Private Sub Denominazione_CLIFOR() Handles txtDato6.LostFocus, txtDato7.LostFocus
        On Error GoTo Errore
        DenominazioneCliFor(txtDato6.Text, txtDato7.Text, txtDenominazione)
        Exit Sub
Errore:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " Denominazione_CLIFOR", False) <> "N" Then Resume Next
    End Sub

    Private Sub cmdControlloVAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdControlloVAT.Click
        ControlloVATInLinea(Me, txtDato6.Text, txtDato7.Text)
    End Sub

End Class
