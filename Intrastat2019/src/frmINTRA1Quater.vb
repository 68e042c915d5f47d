''' <summary>
''' Rigo del Mod. INTRA-1 Quater (servizi resi). Dato(2)..Dato(10) come le colonne della griglia.
''' </summary>
Public Class frmINTRA1Quater
    ''' <summary>
    ''' True while the window edits an existing rigo; Rigo sets it from bModifica and turns it back
    ''' to False for a CliFor copy, so such a copy is saved as a new rigo.
    ''' </summary>
    Dim Modifica As Boolean = False

    ''' <summary>
    ''' Carica il rigo da Dato prima di ShowDialog. Con CliFor si copiano solo stato e codice IVA, con Ft
    ''' anche numero e data della fattura; in questi due casi il rigo è nuovo.
    ''' </summary>
    Public Sub Rigo(ByVal bModifica As Boolean, ByVal CliFor As Boolean, ByVal Ft As Boolean)
        Modifica = bModifica
        ' Both shared amounts start at 0, so a new or copied rigo, or a dialog closed without
        ' saving, leaves 0 in them.
        DatoImportoVecchio = 0
        DatoImportoNuovo = 0
        If Modifica Then
            txtDato2.Text = Dato(2)
            txtDato3.Text = Dato(3)
            ' Number and date of the invoice are copied for a full edit, or with Ft even in a
            ' CliFor copy: CliFor = True, Ft = True copies stato, codice IVA, numero and data, but
            ' not the amount. A date that IsDate rejects leaves the picker's current value.
            If Not CliFor Or Ft Then
                txtDato5.Text = Dato(5)
                If IsDate(Dato(6)) Then dtpDato6.Value = CDate(Dato(6))
            End If
            If Not CliFor Then
                txtDato4.Value = Dato(4)
                If IsNumeric(Dato(4)) Then DatoImportoVecchio = CDbl(Dato(4))
                txtDato7.Text = Dato(7)
                cmbDato8.Text = Dato(8)
                cmbDato9.Text = Dato(9)
                txtDato10.Text = Dato(10)
            Else
                Modifica = False
            End If
            ' Fills txtDenominazione from stato and codice IVA just loaded, since setting Text
            ' does not raise LostFocus.
            Denominazione_CLIFOR()
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If ControllaDati() Then
            Salva()
            Me.Close()
            Me.Dispose()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Select Case MsgBox("Salvare prima di uscire?", MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, Me.Text)
            Case MsgBoxResult.No
                ' Dato(1) = "1" is what Salva writes for a saved rigo; emptying it marks the
                ' dialog as closed without saving.
                Dato(1) = ""
                Me.Close()
                Me.Dispose()
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case MsgBoxResult.Yes
                ' Goes through the same checks as OK, so a failing field keeps the window open and
                ' nothing is written.
                cmdOK_Click(sender, e)
            Case Else
                ' Cancel in the message box keeps the rigo window open.
                Me.DialogResult = Windows.Forms.DialogResult.None
        End Select
    End Sub

    Private Sub Salva()
        Dato(1) = "1"
        Dato(2) = txtDato2.Text
        Dato(3) = txtDato3.Text
        Dato(4) = txtDato4.Value
        If IsNumeric(Dato(4)) Then DatoImportoNuovo = CDbl(Dato(4))
        Dato(5) = Trim(txtDato5.Text)
        ' La data della fattura si tiene solo con il numero (5 marzo 2019 diventa "05/03/19").
        If Dato(5) <> "" Then Dato(6) = Format(dtpDato6.Value, "dd/MM/yy") Else Dato(6) = ""
        Dato(7) = txtDato7.Text
        Dato(8) = cmbDato8.Text
        Dato(9) = cmbDato9.Text
        Dato(10) = txtDato10.Text
        ' Also records the denominazione in ANA_CLI_FOR; an empty one keeps the saved name.
        SalvaCliFor(Dato(2), Dato(3), txtDenominazione.Text)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp2.Click, cmdHelp3.Click, cmdHelp7.Click, cmdHelp10.Click
        Select Case CType(sender, Button).Name
            Case "cmdHelp2" : CercaCodice("STATO", txtDato2, txtDato3)
            Case "cmdHelp3" : If CercaCliFor(txtDato2, txtDato3) Then Denominazione_CLIFOR() : txtDato4.Focus()
            Case "cmdHelp7" : CercaCodice("CODICE_SERVIZIO", txtDato7, cmbDato8)
            Case "cmdHelp10" : CercaCodice("PAESI_INTERNAZIONALI", txtDato10, txtDato10)
        End Select
    End Sub

    ''' <summary>
    ''' True se ogni controllo passa; il primo che non passa lo segnala e dà il fuoco al campo.
    ''' </summary>
    Private Function ControllaDati() As Boolean
        On Error GoTo Errore
        ' Set first so that reaching Exit Function means every check passed; each failing check
        ' returns False after showing its message.
        ControllaDati = True
        If Not CodiceValido(txtDato2, "Stato", "STATO", True) Then Return False
        If Trim(txtDato3.Text) = "" Then Return CampoNonValido(txtDato3, "Campo 'Codice IVA' obbligatorio.")
        If Not CodiceIVAAccettato(txtDato2, txtDato3) Then Return False
        ' A zero amount is refused; a negative one cannot be typed, because txtDato_KeyPress drops
        ' "-".
        If txtDato4.Value = 0 Then Return CampoNonValido(txtDato4, "Campo 'Ammontare delle operazioni in euro' obbligatorio.")
        If Not CodiceValido(txtDato7, "Codice servizio", "CODICE_SERVIZIO", True) Then Return False
        ' Passed False, unlike the other codes, so an empty Paese di pagamento is accepted.
        If Not CodiceValido(txtDato10, "Paese di pagamento", "PAESI_INTERNAZIONALI", False) Then Return False
        Exit Function
Errore:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " ControllaDati", False) <> "N" Then Resume Next
    End Function

    Private Sub txtDato_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDato4.KeyPress
        ' A typed "." becomes the decimal comma, and "-" is swallowed by setting the key to
        ' Chr(0).
        If e.KeyChar = "." Then e.KeyChar = ","
        If e.KeyChar = "-" Then e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Also runs whenever stato or codice IVA loses focus, keeping the denominazione in step with
    ''' what was typed.
    ''' </summary>
    Private Sub Denominazione_CLIFOR() Handles txtDato2.LostFocus, txtDato3.LostFocus
        On Error GoTo Errore
        DenominazioneCliFor(txtDato2.Text, txtDato3.Text, txtDenominazione)
        Exit Sub
Errore:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " Denominazione_CLIFOR", False) <> "N" Then Resume Next
    End Sub

    Private Sub cmdControlloVAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdControlloVAT.Click
        ControlloVATInLinea(Me, txtDato2.Text, txtDato3.Text)
    End Sub

End Class
