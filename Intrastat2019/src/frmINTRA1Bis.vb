''' <summary>
''' Rigo del Mod. INTRA-1 Bis. I valori entrano ed escono da Dato: Dato(2)..Dato(13) come le colonne della
''' griglia, Dato(14) il tipo di compilazione (la colonna nascosta), che decide i campi abilitati e richiesti.
''' </summary>
Public Class frmINTRA1Bis
    Dim Modifica As Boolean = False

    ''' <summary>
    ''' Carica il rigo da Dato prima di ShowDialog. Con CliFor si copiano solo stato e codice IVA e il rigo
    ''' è nuovo.
    ''' </summary>
    Public Sub Rigo(ByVal bModifica As Boolean, ByVal CliFor As Boolean, ByVal Ft As Boolean)
        Modifica = bModifica
        DatoImportoVecchio = 0
        DatoImportoNuovo = 0
        If Modifica Then
            txtDato2.Text = Dato(2)
            txtDato3.Text = Dato(3)
            If Not CliFor Then
                txtDato4.Value = Dato(4)
                If IsNumeric(Dato(4)) Then DatoImportoVecchio = CDbl(Dato(4))
                txtDato5.Text = Dato(5)
                txtDato6.Text = Dato(6)
                txtDato7.Value = Dato(7)
                txtDato8.Value = Dato(8)
                txtDato9.Value = Dato(9)
                txtDato10.Text = Dato(10)
                txtDato11.Value = Dato(11)
                txtDato12.Text = Dato(12)
                txtDato13.Text = Dato(13)
                If Dato(14) <> "" Then cmbTipoCompilazione.Text = Dato(14) Else cmbTipoCompilazione.Text = frmModello.cmbTipoCompilazione.Text
            Else
                Modifica = False
            End If
            Denominazione_CLIFOR()
        End If
    End Sub

    Private Sub frmINTRA1Bis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Un rigo nuovo prende il tipo di compilazione scelto nel modello.
        If Not Modifica Then cmbTipoCompilazione.Text = frmModello.cmbTipoCompilazione.Text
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
        Dato(3) = txtDato3.Text
        Dato(4) = txtDato4.Value
        If IsNumeric(Dato(4)) Then DatoImportoNuovo = CDbl(Dato(4))
        Dato(5) = txtDato5.Text
        Dato(6) = txtDato6.Text
        Dato(7) = txtDato7.Value
        Dato(8) = txtDato8.Value
        Dato(9) = txtDato9.Value
        Dato(10) = txtDato10.Text
        Dato(11) = txtDato11.Value
        Dato(12) = txtDato12.Text
        Dato(13) = txtDato13.Text
        Dato(14) = cmbTipoCompilazione.Text
        SalvaCliFor(Dato(2), Dato(3), txtDenominazione.Text)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp2.Click, cmdHelp3.Click, cmdHelp5.Click, cmdHelp6.Click, cmdHelp10.Click, cmdHelp11.Click, cmdHelp12.Click, cmdHelp13.Click
        Select Case CType(sender, Button).Name
            Case "cmdHelp2" : CercaCodice("STATO", txtDato2, txtDato3)
            Case "cmdHelp3" : If CercaCliFor(txtDato2, txtDato3) Then Denominazione_CLIFOR() : txtDato4.Focus()
            Case "cmdHelp5" : CercaCodice("NATURA_TRANS", txtDato5, txtDato6)
            Case "cmdHelp6" : CercaCodice("NOMENCLATURA_COMBINATA", txtDato6, txtDato7)
            Case "cmdHelp10" : CercaCodice("COND_CONS", txtDato10, txtDato11)
            Case "cmdHelp11" : CercaCodice("MODO_TRASP", txtDato11, txtDato12)
            Case "cmdHelp12" : CercaCodice("STATO", txtDato12, txtDato13)
            Case "cmdHelp13" : CercaCodice("PROVINCE", txtDato13, txtDato13)
        End Select
    End Sub

    ''' <summary>
    ''' True se ogni controllo passa; il primo che non passa lo segnala e dà il fuoco al campo. Si
    ''' controllano i campi abilitati dal tipo di compilazione; i soli dati statistici ne rendono
    ''' obbligatori alcuni, il tipo "maggiore 20 milioni" anche condizioni di consegna e modo di trasporto.
    ''' </summary>
    Private Function ControllaDati() As Boolean
        On Error GoTo Errore
        Dim Statistici As Boolean = InStr(cmbTipoCompilazione.Text, "solo dati statistici") > 0
        Dim Maggiore As Boolean = cmbTipoCompilazione.Text = "Mensile solo dati statistici maggiore 20 milioni di euro"
        ControllaDati = True
        If txtDato2.Enabled AndAlso Not CodiceValido(txtDato2, "Stato", "STATO", True) Then Return False
        If txtDato3.Enabled AndAlso Trim(txtDato3.Text) = "" Then Return CampoNonValido(txtDato3, "Campo 'Codice IVA' obbligatorio.")
        If txtDato2.Enabled AndAlso txtDato3.Enabled AndAlso Not CodiceIVAAccettato(txtDato2, txtDato3) Then Return False
        If txtDato4.Enabled AndAlso txtDato4.Value = 0 Then Return CampoNonValido(txtDato4, "Campo 'Ammontare delle operazioni in euro' obbligatorio.")
        If txtDato5.Enabled AndAlso Not CodiceValido(txtDato5, "Natura Trans.", "NATURA_TRANS", Statistici) Then Return False
        If txtDato6.Enabled AndAlso Not CodiceValido(txtDato6, "Nomenclatura combinata", "NOMENCLATURA_COMBINATA", Statistici) Then Return False
        If txtDato10.Enabled AndAlso Not CodiceValido(txtDato10, "Cond. Cons.", "COND_CONS", Maggiore, "CODICEA") Then Return False
        If txtDato11.Enabled AndAlso Not CodiceValido(txtDato11, "Modo Trasp.", "MODO_TRASP", Maggiore) Then Return False
        If Not CodiceValido(txtDato12, "Paese di destinazione", "STATO", Statistici) Then Return False
        If Not CodiceValido(txtDato13, "Provincia di origine della merce", "PROVINCE", Statistici) Then Return False
        Exit Function
Errore:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " ControllaDati", False) <> "N" Then Resume Next
    End Function

    ''' <summary>
    ''' Campi per tipo di compilazione: i tipi fiscali abilitano acquirente e importo, i soli dati statistici
    ''' massa, unità, valore, paese e provincia, il "maggiore 20 milioni" anche consegna e trasporto;
    ''' "Nessun controllo" abilita tutto. Natura e nomenclatura restano sempre abilitate.
    ''' </summary>
    Private Sub AbilitaCampi() Handles cmbTipoCompilazione.TextChanged, cmbTipoCompilazione.SelectedIndexChanged
        Dim Fiscali, Statistici, Maggiore As Boolean
        Select Case cmbTipoCompilazione.Text
            Case "Nessun controllo" : Fiscali = True : Statistici = True : Maggiore = True
            Case "Trimestrale", "Mensile per opzione", "Mensile minore 20 milioni di euro", "Mensile maggiore 20 milioni di euro" : Fiscali = True
            Case "Mensile solo dati statistici minore 20 milioni di euro" : Statistici = True
            Case "Mensile solo dati statistici maggiore 20 milioni di euro" : Statistici = True : Maggiore = True
            Case Else : Exit Sub
        End Select
        For Each c As Control In New Control() {txtDato2, cmdHelp2, txtDato3, cmdHelp3, txtDenominazione, txtDato4}
            c.Enabled = Fiscali
        Next
        For Each c As Control In New Control() {txtDato7, txtDato8, txtDato9, txtDato12, cmdHelp12, txtDato13, cmdHelp13}
            c.Enabled = Statistici
        Next
        For Each c As Control In New Control() {txtDato10, cmdHelp10, txtDato11, cmdHelp11}
            c.Enabled = Maggiore
        Next
    End Sub

    Private Sub txtDato_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDato4.KeyPress, txtDato7.KeyPress, txtDato8.KeyPress, txtDato9.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
        If e.KeyChar = "-" Then e.KeyChar = Chr(0)
    End Sub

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
