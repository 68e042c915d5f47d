''' <summary>
''' Rigo del Mod. INTRA-2 Ter (rettifiche). Dato(2)..Dato(12) come le colonne della griglia; l'importo del
''' rigo conta nei totali con il segno di Dato(7). Mese o trimestre secondo la periodicità del modello.
''' </summary>
Public Class frmINTRA2Ter
    ''' <summary>
    ''' True only while a full row is edited; a CliFor prefill clears it in Rigo, and Load uses it
    ''' to decide whether to default the year.
    ''' </summary>
    Dim Modifica As Boolean = False

    ''' <summary>
    ''' Carica il rigo da Dato prima di ShowDialog. Con CliFor si copiano solo stato e codice IVA del
    ''' fornitore e il rigo è nuovo.
    ''' </summary>
    Public Sub Rigo(ByVal bModifica As Boolean, ByVal CliFor As Boolean, ByVal Ft As Boolean)
        Modifica = bModifica
        ' Reset on each call, so a new row or a prefill reports a previous amount of 0.
        DatoImportoVecchio = 0
        DatoImportoNuovo = 0
        If Modifica Then
            ' A change of the state text raises TextChanged, which runs
            ' AbilitaCampoImportoInValuta before the form is shown.
            txtDato5.Text = Dato(5)
            txtDato6.Text = Dato(6)
            If Not CliFor Then
                txtDato2.Value = Dato(2)
                txtDato3.Value = Dato(3)
                cmbDato4.Text = Dato(4)
                cmbDato7.Text = Dato(7)
                txtDato8.Value = Dato(8)
                ' Signed through the same ImportoConSegno call as DatoImportoNuovo in Salva.
                DatoImportoVecchio = ImportoConSegno(Dato(8), Dato(7))
                ' The currency amount is loaded even for a euro state, where txtDato9 ends up
                ' disabled.
                txtDato9.Value = Dato(9)
                txtDato10.Text = Dato(10)
                txtDato11.Text = Dato(11)
                txtDato12.Value = Dato(12)
            Else
                ' The prefilled row counts as new; only the state and VAT code were copied.
                Modifica = False
            End If
            Denominazione_CLIFOR()
        End If
    End Sub

    Private Sub frmINTRA2Ter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Modifica Then cmbDato4.Text = "19"
        ' Only one of month and quarter is enabled, based on optPeriodo1 of frmModello, and only
        ' that one is range-checked.
        txtDato2.Enabled = frmModello.optPeriodo1.Checked
        txtDato3.Enabled = Not txtDato2.Enabled
        ' Needed here for a new row: txtDato5 keeps its empty text, so TextChanged never fires and
        ' the enabled state of txtDato9 would not otherwise be set.
        AbilitaCampoImportoInValuta()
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
                ' An empty Dato(1) marks a discarded row; Salva sets "1".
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
        Dato(2) = txtDato2.Value
        Dato(3) = txtDato3.Value
        Dato(4) = cmbDato4.Text
        Dato(5) = txtDato5.Text
        Dato(6) = txtDato6.Text
        Dato(7) = cmbDato7.Text
        Dato(8) = txtDato8.Value
        DatoImportoNuovo = ImportoConSegno(Dato(8), Dato(7))
        ' Saved even while disabled, so a row for a euro state keeps whatever value the field
        ' holds.
        Dato(9) = txtDato9.Value
        Dato(10) = txtDato10.Text
        Dato(11) = txtDato11.Text
        Dato(12) = txtDato12.Value
        SalvaCliFor(Dato(5), Dato(6), txtDenominazione.Text)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp5.Click, cmdHelp6.Click, cmdHelp10.Click, cmdHelp11.Click
        Select Case CType(sender, Button).Name
            Case "cmdHelp5" : CercaCodice("STATO", txtDato5, txtDato6)
            ' The name is refreshed and focus moves to the sign only when CercaCliFor returns
            ' True.
            Case "cmdHelp6" : If CercaCliFor(txtDato5, txtDato6) Then Denominazione_CLIFOR() : cmbDato7.Focus()
            Case "cmdHelp10" : CercaCodice("NATURA_TRANS", txtDato10, txtDato11)
            Case "cmdHelp11" : CercaCodice("NOMENCLATURA_COMBINATA", txtDato11, txtDato12)
        End Select
    End Sub

    ''' <summary>
    ''' True se ogni controllo passa; il primo che non passa lo segnala e dà il fuoco al campo.
    ''' </summary>
    Private Function ControllaDati() As Boolean
        On Error GoTo Errore
        ' Set first so that reaching Exit Function returns True; each failing check returns early.
        ControllaDati = True
        ' AndAlso skips the disabled field: with optPeriodo1 checked, the month must be 1 to 12
        ' and the quarter is ignored.
        If txtDato2.Enabled AndAlso (txtDato2.Value < 1 Or txtDato2.Value > 12) Then Return CampoNonValido(txtDato2, "Campo 'Mese' non valido.")
        If txtDato3.Enabled AndAlso (txtDato3.Value < 1 Or txtDato3.Value > 4) Then Return CampoNonValido(txtDato3, "Campo 'Trimestre' non valido.")
        If Not cmbDato4.Items.Contains(cmbDato4.Text) Then Return CampoNonValido(cmbDato4, "Campo 'Anno' non valido.")
        If Not CodiceValido(txtDato5, "Stato", "STATO", True) Then Return False
        If Trim(txtDato6.Text) = "" Then Return CampoNonValido(txtDato6, "Campo 'Codice IVA' obbligatorio.")
        If Not CodiceIVAAccettato(txtDato5, txtDato6) Then Return False
        If Not cmbDato7.Items.Contains(cmbDato7.Text) Then Return CampoNonValido(cmbDato7, "Campo 'Segno' non valido.")
        If txtDato8.Value = 0 Then Return CampoNonValido(txtDato8, "Campo 'Ammontare delle operazioni in euro' obbligatorio.")
        ' The currency amount is required only while enabled, that is, when StatoConValutaEuro
        ' returns False for the state.
        If txtDato9.Enabled AndAlso txtDato9.Value = 0 Then Return CampoNonValido(txtDato9, "Campo 'Ammontare delle operazioni in valuta' obbligatorio.")
        If Not CodiceValido(txtDato10, "Natura Trans.", "NATURA_TRANS", False) Then Return False
        If Not CodiceValido(txtDato11, "Nomenclatura combinata", "NOMENCLATURA_COMBINATA", False) Then Return False
        Exit Function
Errore:
        ' Unless GestioneERRORE returns "N", Resume Next continues after the failing statement.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " ControllaDati", False) <> "N" Then Resume Next
    End Function

    Private Sub txtDato_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDato8.KeyPress, txtDato9.KeyPress, txtDato12.KeyPress
        ' The euro amount, the currency amount and txtDato12 share this handler: "." becomes ","
        ' and "-" becomes Chr(0), with the sign coming from cmbDato7.
        If e.KeyChar = "." Then e.KeyChar = ","
        If e.KeyChar = "-" Then e.KeyChar = Chr(0)
    End Sub

    Private Sub Denominazione_CLIFOR() Handles txtDato5.LostFocus, txtDato6.LostFocus
        On Error GoTo Errore
        ' Also called from Rigo and cmdHelp6, since LostFocus fires only when the user leaves the
        ' state or VAT code.
        DenominazioneCliFor(txtDato5.Text, txtDato6.Text, txtDenominazione)
        Exit Sub
Errore:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " Denominazione_CLIFOR", False) <> "N" Then Resume Next
    End Sub

    Private Sub cmdControlloVAT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdControlloVAT.Click
        ControlloVATInLinea(Me, txtDato5.Text, txtDato6.Text)
    End Sub

    ''' <summary>
    ''' L'importo in valuta serve solo per gli Stati che non hanno l'euro.
    ''' </summary>
    Private Sub AbilitaCampoImportoInValuta() Handles txtDato5.TextChanged
        ' Runs on every change of the state text, so the field is re-evaluated after each typed
        ' character.
        txtDato9.Enabled = Not StatoConValutaEuro(txtDato5.Text)
    End Sub

End Class
