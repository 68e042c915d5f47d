''' <summary>
''' Shows the registry data of the company chosen in CodAnaAzienda, read from the Anagrafiche table:
''' VAT number, person or company name, delegate, user code, customs section and site progressive.
''' The user edits the data, ControllaDati validates it and SalvaAnagraficha saves it, and then the
''' model editor opens for a sale ("C") or a purchase ("A"). The field frmDaAprire decides which
''' form FormClosing shows next, so every way out of the form goes through that one handler. Leaving
''' the delegate VAT box refills the customs codes, first from earlier M_INTRA_FRONTESPIZIO rows and
''' then from Anagrafiche. A user code of "ZENT" is tied to chkEntratel: the code checks the box,
''' and the box forces the code, sets the progressive to "001" and locks both fields.
''' </summary>
Public Class frmGestioneModello
    ''' <summary>
    ''' Names the form FormClosing shows next. It starts at the company input form, so a plain close
    ''' goes back there. Only "frmInputAzienda" and "frmModello" are recognized; any other value
    ''' shows no form.
    ''' </summary>
    Dim frmDaAprire As String = "frmInputAzienda"

    Private Sub frmGestioneModello_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The next form is chosen at close time, so the close box, cmdCambioAzienda and cmdIntra
        ' all end here. cmdIntra sets frmDaAprire before it calls Close.
        If frmDaAprire = "frmInputAzienda" Then
            frmInputAzienda.Show()
        ElseIf frmDaAprire = "frmModello" Then
            frmModello.Show()
        End If

        MyBase.Dispose()

    End Sub

    Private Sub frmGestioneModello_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Any error goes to GestioneERRORE. When it returns "N", Resume Next carries on after the
        ' failing line, so one bad field does not stop the other fields from loading.
        On Error GoTo Errori

        Dim rs As New ADODB.Recordset

        ' With no company code selected, every field stays blank and no query runs.
        If CodAnaAzienda <> "" Then
            rs.Open("SELECT RagioneSociale, Nome, PartitaIVASigla, PartitaIVA, Persona, DelegatoRagioneSociale, DelegatoPartitaIVASigla, DelegatoPartitaIVA, CodiceUA, SezioneDoganale, ProgressivoSede FROM Anagrafiche WHERE CodiceAna='" & FmtSQLPar(CodAnaAzienda) & "'", Base)

            ' Only the first matching row is read. Each field is copied only when it is not null,
            ' so a null keeps the designer's default text.
            If Not rs.EOF Then
                If Not IsDBNull(rs("PartitaIVA").Value) Then txtPartitaIVA.Text = rs("PartitaIVA").Value

                ' When Persona is true, RagioneSociale holds the surname and Nome the first name.
                ' When it is false, RagioneSociale is the company name. When Persona is null,
                ' neither option is set and no name box is filled.
                If Not IsDBNull(rs("Persona").Value) Then
                    If rs("Persona").Value = True Then
                        optPersona1.Checked = True
                        If Not IsDBNull(rs("RagioneSociale").Value) Then txtCognome.Text = rs("RagioneSociale").Value
                        If Not IsDBNull(rs("Nome").Value) Then txtNome.Text = rs("Nome").Value

                        ' An empty name makes cmdAggiornaDatiAna visible, so the user can correct
                        ' the data and write it into stored frontispiece rows.
                        If Trim(txtCognome.Text) = "" Then cmdAggiornaDatiAna.Visible = True
                    Else
                        optPersona2.Checked = True
                        If Not IsDBNull(rs("RagioneSociale").Value) Then txtRagioneSociale.Text = rs("RagioneSociale").Value

                        If Trim(txtRagioneSociale.Text) = "" Then cmdAggiornaDatiAna.Visible = True
                    End If
                End If

                If Not IsDBNull(rs("DelegatoRagioneSociale").Value) Then txtDelegatoRagioneSociale.Text = rs("DelegatoRagioneSociale").Value
                If Not IsDBNull(rs("DelegatoPartitaIVA").Value) Then txtDelegatoPartitaIVA.Text = rs("DelegatoPartitaIVA").Value
                If Not IsDBNull(rs("CodiceUA").Value) Then txtCodiceUA.Text = rs("CodiceUA").Value
                If Not IsDBNull(rs("SezioneDoganale").Value) Then txtSezioneDoganale.Text = rs("SezioneDoganale").Value
                If Not IsDBNull(rs("ProgressivoSede").Value) Then txtProgressivoSede.Text = rs("ProgressivoSede").Value

                ' Setting Checked raises chkEntratel_CheckedChanged when the state changes, and
                ' that handler applies the same locking. The explicit lines give the same result
                ' even when the box was already checked.
                If txtCodiceUA.Text = "ZENT" Then
                    chkEntratel.Checked = True
                    lblCodiceUA.Enabled = False
                    txtCodiceUA.Enabled = False
                    lblProgressivoSede.Enabled = False
                    ' Whenever the code is ZENT, the stored progressive is replaced with "001",
                    ' whatever the database held.
                    txtProgressivoSede.Text = "001"
                    txtProgressivoSede.Enabled = False
                End If
            End If

            rs.Close()
        End If

        Exit Sub
Errori:
        If GestioneERRORE(Err.Number, Err.Description, "frmGestioneModello_Load", False) = "N" Then : Resume Next : End If


    End Sub

    ''' <summary>
    ''' Both option buttons share this handler. The person option enables surname and first name,
    ''' and the company option enables the company name, so only the boxes of the chosen kind can be
    ''' edited.
    ''' </summary>
    Private Sub optPersona_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPersona1.CheckedChanged, optPersona2.CheckedChanged

        txtCognome.Enabled = optPersona1.Checked
        txtNome.Enabled = optPersona1.Checked
        txtRagioneSociale.Enabled = optPersona2.Checked

    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first failure: it shows a message, puts
    ''' focus on that box and returns False. As a side effect it clears the name boxes of the kind
    ''' not selected, so the save that follows stores only one kind of name.
    ''' </summary>
    Private Function ControllaDati() As Boolean

        Dim Rec As New ADODB.Recordset

        ControllaDati = True

        ' The length test runs first, so only values of exactly 4 characters get past it. For
        ' example "ZEN" fails here while "0000" passes. The message tells users who do not file
        ' directly with customs to fill the codes with zeros.
        If Len(txtCodiceUA.Text) <> 4 Then
            MsgBox("Il campo 'codice identificativo dell'utente abilitato' deve essere di 4 caratteri." & vbCr & vbCr & "N.B.: Se non si presenta il file direttamente all'agenzia delle dogane, nei campi: Codice utente abilitato, Codice sezione doganale e Progressivo sede, riempire i campi con degli zero(0). In tal caso si potrà generare solo il file scambi.cee", vbExclamation + vbOKOnly, "Controllo")
            txtCodiceUA.Focus()
            ControllaDati = False
            Exit Function
        End If

        If Trim(txtPartitaIVA.Text) = "" Then
            MsgBox("Campo partita iva obbligatorio.", vbExclamation + vbOKOnly, "Controllo")
            txtPartitaIVA.Focus()
            ControllaDati = False
            Exit Function
        End If

        If optPersona1.Checked Then
            If Trim(txtCognome.Text) = "" Then
                MsgBox("Campo cognome obbligatorio.", vbExclamation + vbOKOnly, "Controllo")
                txtCognome.Focus()
                ControllaDati = False
                Exit Function
            End If

            If Trim(txtNome.Text) = "" Then
                MsgBox("Campo nome obbligatorio.", vbExclamation + vbOKOnly, "Controllo")
                txtNome.Focus()
                ControllaDati = False
                Exit Function
            End If

            ' For a person the company name is emptied, so SalvaAnagraficha gets the surname as
            ' the name. The Else branch empties surname and first name for a company.
            txtRagioneSociale.Text = ""
        Else
            If Trim(txtRagioneSociale.Text) = "" Then
                MsgBox("Campo Denominazione/Ragione Sociale obbligatorio.", vbExclamation + vbOKOnly, "Controllo")
                txtRagioneSociale.Focus()
                ControllaDati = False
                Exit Function
            End If

            txtCognome.Text = ""
            txtNome.Text = ""
        End If

        If Trim(txtCodiceUA.Text) = "" Then
            MsgBox("Campo 'codice identificativo dell'utente abilitato' obbligatorio.", vbExclamation + vbOKOnly, "Controllo")
            txtCodiceUA.Focus()
            ControllaDati = False
            Exit Function
        End If

        If Trim(txtSezioneDoganale.Text) = "" Then
            MsgBox("Campo 'codice sezione doganale' obbligatorio.", vbExclamation + vbOKOnly, "Controllo")
            txtSezioneDoganale.Focus()
            ControllaDati = False
            Exit Function
        End If

        If Trim(txtProgressivoSede.Text) = "" Then
            MsgBox("Campo 'progressivo sede' obbligatorio.", vbExclamation + vbOKOnly, "Controllo")
            txtProgressivoSede.Focus()
            ControllaDati = False
            Exit Function
        End If

        ' IsNumeric accepts "001" and "000". The text itself is saved, not a number, so leading
        ' zeros are kept.
        If Not IsNumeric(txtProgressivoSede.Text) Then
            MsgBox("Il campo 'progressivo sede' deve essere un numero.", vbExclamation + vbOKOnly, "Controllo")
            txtProgressivoSede.Focus()
            ControllaDati = False
            Exit Function
        End If

        ' When chkEntratel is checked, the customs section must exist in SEZIONI_DOGANALI. When it
        ' is unchecked, the lookup is skipped if the user code is "0000" or the progressive is
        ' "000" or "000000". For example, "0000" with "000" passes with any section text, while
        ' "1234" with "001" needs a matching row.
        If chkEntratel.Checked Then
            Rec.Open("SELECT * FROM [SEZIONI_DOGANALI] WHERE CODICE='" & FmtSQLPar(txtSezioneDoganale.Text) & "'", Base)
            If Rec.EOF Then
                MsgBox("Il campo 'Sezione doganale' inesistente in archivio.", vbExclamation + vbOKOnly, "Controllo")
                txtSezioneDoganale.Focus()
                ControllaDati = False
                ' The recordset is closed before the early exit, just as it is on the success
                ' path, so no query stays open.
                Rec.Close()
                Exit Function
            End If
            Rec.Close()
        Else
            If txtCodiceUA.Text <> "0000" Then
                If txtProgressivoSede.Text <> "000" Then
                    If txtProgressivoSede.Text <> "000000" Then
                        Rec.Open("SELECT * FROM [SEZIONI_DOGANALI] WHERE CODICE='" & FmtSQLPar(txtSezioneDoganale.Text) & "'", Base)
                        If Rec.EOF Then
                            MsgBox("Il campo 'Sezione doganale' inesistente in archivio.", vbExclamation + vbOKOnly, "Controllo")
                            txtSezioneDoganale.Focus()
                            ControllaDati = False
                            Rec.Close()
                            Exit Function
                        End If
                        Rec.Close()
                    End If
                End If
            End If
        End If


    End Function

    ''' <summary>
    ''' Both buttons share this handler, and the button's Name picks the flow: cmdIntra1 is a sale
    ''' ("C"), cmdIntra2 a purchase ("A"). Company data is saved before model selection, so it stays
    ''' stored even if the user then cancels.
    ''' </summary>
    Private Sub cmdIntra_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdIntra1.Click, cmdIntra2.Click

        Dim Ragione As String

        Ragione = ""

        If ControllaDati() = True Then

            ' For a person, the surname goes into the company-name argument, which matches how
            ' Load reads RagioneSociale back.
            If optPersona1.Checked Then
                Ragione = txtCognome.Text
            Else
                Ragione = txtRagioneSociale.Text
            End If

            'SALVO I DATI DELL'AZIENDA
            Call SalvaAnagraficha(Ragione, txtNome.Text, "IT", txtPartitaIVA.Text, optPersona1.Checked, txtDelegatoRagioneSociale.Text, "IT", txtDelegatoPartitaIVA.Text, txtCodiceUA.Text, txtSezioneDoganale.Text, txtProgressivoSede.Text)

            ' The sender is cast to the toolkit's UIButton type, so any sender of another type
            ' would throw here.
            Select Case CType(sender, Janus.Windows.EditControls.UIButton).Name
                Case "cmdIntra1"

                    'CESSIONE
                    frmSceltaModello.SceltaModelloPassaTipo("C")
                    If frmSceltaModello.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    Else
                        ' ModelloNuovo is read after the dialog returns and chooses between a new
                        ' model and a search. A new model is built for the type and loaded with id
                        ' 0.
                        If ModelloNuovo = True Then
                            frmModello.CostruisciModello("C")
                            frmModello.RichiamaModelloEsistente(0, "C")
                            ' Setting frmDaAprire before Close makes FormClosing show frmModello
                            ' instead of the company input form.
                            frmDaAprire = "frmModello"
                            Me.Close()
                            MyBase.Dispose()
                        Else
                            ' The search lists saved models of the same type. RisultatoRicerca
                            ' holds the chosen id, converted with CLng, and RisultatoRicerca1 goes
                            ' to CostruisciModello. If the result is empty and InserisciNuovo is
                            ' true, a new model is built; otherwise this form stays open.
                            frmRicerca.CostruisciRicerca("Modelli", "C")
                            frmRicerca.ShowDialog()
                            If RisultatoRicerca <> "" Then
                                frmModello.CostruisciModello(RisultatoRicerca1)
                                frmModello.RichiamaModelloEsistente(CLng(RisultatoRicerca), "C")
                                frmDaAprire = "frmModello"
                                Me.Close()
                                MyBase.Dispose()
                            Else
                                If InserisciNuovo = True Then
                                    frmModello.CostruisciModello("C")
                                    frmModello.RichiamaModelloEsistente(0, "C")
                                    frmDaAprire = "frmModello"
                                    Me.Close()
                                    MyBase.Dispose()
                                End If
                            End If
                        End If
                    End If
                ' The same flow as the sale branch, with every call made for type "A".
                Case "cmdIntra2"

                    'ACQUISTO
                    frmSceltaModello.SceltaModelloPassaTipo("A")
                    If frmSceltaModello.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    Else
                        If ModelloNuovo = True Then
                            frmModello.CostruisciModello("A")
                            frmModello.RichiamaModelloEsistente(0, "A")
                            frmDaAprire = "frmModello"
                            Me.Close()
                            MyBase.Dispose()
                        Else
                            frmRicerca.CostruisciRicerca("Modelli", "A")
                            frmRicerca.ShowDialog()
                            If RisultatoRicerca <> "" Then
                                frmModello.CostruisciModello(RisultatoRicerca1)
                                frmModello.RichiamaModelloEsistente(CLng(RisultatoRicerca), "A")
                                frmDaAprire = "frmModello"
                                Me.Close()
                                MyBase.Dispose()
                            Else
                                If InserisciNuovo = True Then
                                    frmModello.CostruisciModello("A")
                                    frmModello.RichiamaModelloEsistente(0, "A")
                                    frmDaAprire = "frmModello"
                                    Me.Close()
                                    MyBase.Dispose()
                                End If
                            End If
                        End If
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' frmDaAprire still has its starting value here, so FormClosing brings back frmInputAzienda.
    ''' </summary>
    Private Sub cmdCambioAzienda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCambioAzienda.Click


        Me.Close()


    End Sub

    Private Sub cmdCercaModello_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Refills user code, section and progressive each time the delegate VAT box loses focus. The
    ''' three boxes are cleared first, so values typed earlier are replaced or left empty.
    ''' </summary>
    Private Sub txtDelegatoPartitaIVA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDelegatoPartitaIVA.LostFocus

        On Error GoTo Errori

        Dim rs As New ADODB.Recordset

        ' With an empty delegate, the lookups use the company's own VAT number and rows with an
        ' empty delegate; otherwise they use the delegate's VAT number.
        If Trim(txtDelegatoPartitaIVA.Text) = "" Then

            txtCodiceUA.Text = ""
            txtSezioneDoganale.Text = ""
            txtProgressivoSede.Text = ""

            'SE IL DELEGATO E NULLO CERCO IL CODICE UTENTE ABILITATO IN TABELLA ANAGRAFICHE O IN INTRA_FRONTESPIZIO

            rs.Open("SELECT CodiceUA, SezioneDoganale, ProgressivoSede FROM M_INTRA_FRONTESPIZIO WHERE DelegatoPartitaIVA='' AND PartitaIVA='" & FmtSQLPar(txtPartitaIVA.Text) & "' ORDER BY NRIFERIMENTO DESC", Base)

            ' The query sorts by NRIFERIMENTO descending, so the row read is the one with the
            ' highest reference.
            If Not rs.EOF Then
                If Not IsDBNull(rs("CodiceUA").Value) Then txtCodiceUA.Text = rs("CodiceUA").Value
                If Not IsDBNull(rs("SezioneDoganale").Value) Then txtSezioneDoganale.Text = rs("SezioneDoganale").Value
                If Not IsDBNull(rs("ProgressivoSede").Value) Then txtProgressivoSede.Text = rs("ProgressivoSede").Value
            End If

            rs.Close()

            ' Each box still empty falls back to Anagrafiche on its own. For example, a
            ' frontispiece row with a code but a null section keeps that code and takes only the
            ' section from Anagrafiche.
            If txtCodiceUA.Text = "" Then

                rs.Open("SELECT CodiceUA FROM Anagrafiche WHERE DelegatoPartitaIVA='' AND PartitaIVA='" & FmtSQLPar(txtPartitaIVA.Text) & "'", Base)

                If Not rs.EOF Then
                    If Not IsDBNull(rs("CodiceUA").Value) Then txtCodiceUA.Text = rs("CodiceUA").Value
                End If

                rs.Close()

            End If

            If txtSezioneDoganale.Text = "" Then

                rs.Open("SELECT  SezioneDoganale FROM Anagrafiche WHERE DelegatoPartitaIVA='' AND PartitaIVA='" & FmtSQLPar(txtPartitaIVA.Text) & "'", Base)

                If Not rs.EOF Then
                    If Not IsDBNull(rs("SezioneDoganale").Value) Then txtSezioneDoganale.Text = rs("SezioneDoganale").Value
                End If

                rs.Close()

            End If

            If txtProgressivoSede.Text = "" Then

                rs.Open("SELECT ProgressivoSede FROM Anagrafiche WHERE DelegatoPartitaIVA='' AND PartitaIVA='" & FmtSQLPar(txtPartitaIVA.Text) & "'", Base)

                If Not rs.EOF Then
                    If Not IsDBNull(rs("ProgressivoSede").Value) Then txtProgressivoSede.Text = rs("ProgressivoSede").Value
                End If

                rs.Close()

            End If

            ' This branch checks and locks like Load but does not touch chkEntratel.Enabled, while
            ' the delegate branch below also enables the box.
            If txtCodiceUA.Text = "ZENT" Then
                chkEntratel.Checked = True
                lblCodiceUA.Enabled = False
                txtCodiceUA.Enabled = False
                lblProgressivoSede.Enabled = False
                txtProgressivoSede.Text = "001"
                txtProgressivoSede.Enabled = False
            End If
        Else
            txtCodiceUA.Text = ""
            txtSezioneDoganale.Text = ""
            txtProgressivoSede.Text = ""

            rs.Open("SELECT CodiceUA, SezioneDoganale, ProgressivoSede FROM M_INTRA_FRONTESPIZIO WHERE DelegatoPartitaIVA='" & FmtSQLPar(txtDelegatoPartitaIVA.Text) & "' ORDER BY NRIFERIMENTO DESC", Base)

            If Not rs.EOF Then
                If Not IsDBNull(rs("CodiceUA").Value) Then txtCodiceUA.Text = rs("CodiceUA").Value
                If Not IsDBNull(rs("SezioneDoganale").Value) Then txtSezioneDoganale.Text = rs("SezioneDoganale").Value
                If Not IsDBNull(rs("ProgressivoSede").Value) Then txtProgressivoSede.Text = rs("ProgressivoSede").Value
            End If

            rs.Close()

            ' The same per-field fallback as above, keyed on the delegate's VAT number.
            If txtCodiceUA.Text = "" Then

                rs.Open("SELECT CodiceUA FROM Anagrafiche WHERE DelegatoPartitaIVA='" & FmtSQLPar(txtDelegatoPartitaIVA.Text) & "'", Base)

                If Not rs.EOF Then
                    If Not IsDBNull(rs("CodiceUA").Value) Then txtCodiceUA.Text = rs("CodiceUA").Value
                End If

                rs.Close()

            End If

            If txtSezioneDoganale.Text = "" Then

                rs.Open("SELECT  SezioneDoganale FROM Anagrafiche WHERE DelegatoPartitaIVA='" & FmtSQLPar(txtDelegatoPartitaIVA.Text) & "'", Base)

                If Not rs.EOF Then
                    If Not IsDBNull(rs("SezioneDoganale").Value) Then txtSezioneDoganale.Text = rs("SezioneDoganale").Value
                End If

                rs.Close()

            End If

            If txtProgressivoSede.Text = "" Then

                rs.Open("SELECT ProgressivoSede FROM Anagrafiche WHERE DelegatoPartitaIVA='" & FmtSQLPar(txtDelegatoPartitaIVA.Text) & "'", Base)

                If Not rs.EOF Then
                    If Not IsDBNull(rs("ProgressivoSede").Value) Then txtProgressivoSede.Text = rs("ProgressivoSede").Value
                End If

                rs.Close()

            End If

            ' The delegate name is looked up only when the box is empty. The loop skips null and
            ' blank names and takes the first name that is not blank.
            If txtDelegatoRagioneSociale.Text = "" Then

                rs.Open("SELECT DelegatoRagioneSociale FROM Anagrafiche WHERE DelegatoPartitaIVA='" & FmtSQLPar(txtDelegatoPartitaIVA.Text) & "'", Base)

                Do Until rs.EOF
                    If Not IsDBNull(rs("DelegatoRagioneSociale").Value) Then
                        If Trim(rs("DelegatoRagioneSociale").Value) <> "" Then
                            txtDelegatoRagioneSociale.Text = rs("DelegatoRagioneSociale").Value
                            Exit Do
                        End If
                    End If

                    rs.MoveNext()
                Loop

                rs.Close()

            End If

            If txtCodiceUA.Text = "ZENT" Then
                ' Enabling the box first lets the Entratel state show as active before it is
                ' checked and the fields are locked.
                chkEntratel.Enabled = True
                chkEntratel.Checked = True
                lblCodiceUA.Enabled = False
                txtCodiceUA.Enabled = False
                lblProgressivoSede.Enabled = False
                txtProgressivoSede.Text = "001"
                txtProgressivoSede.Enabled = False
            End If
        End If

        Exit Sub
Errori:
        ' The form caption is prefixed to the handler name so the error report shows where it came
        ' from.
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " txtDelegatoPartitaIVA_LostFocus", False) = "N" Then : Resume Next : End If

    End Sub

    ''' <summary>
    ''' Both help buttons share this handler, and the Name of the sender picks the search. cmdHelp1
    ''' searches delegates and cmdHelp2 searches customs sections.
    ''' </summary>
    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp1.Click, cmdHelp2.Click

        Select Case CType(sender, Button).Name
            Case "cmdHelp1"
                frmRicerca.CostruisciRicerca("Delegato", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    txtDelegatoPartitaIVA.Text = RisultatoRicerca
                    ' Setting Text from code does not raise LostFocus, so the handler is called
                    ' directly to refill the codes as if the user had left the box.
                    txtDelegatoPartitaIVA_LostFocus(txtDelegatoPartitaIVA, EventArgs.Empty)
                    txtDelegatoRagioneSociale.Focus()
                Else
                    txtDelegatoPartitaIVA.Focus()
                End If

            Case "cmdHelp2"
                frmRicerca.CostruisciRicerca("SEZIONI_DOGANALI", "")
                frmRicerca.ShowDialog()
                If RisultatoRicerca <> "" Then
                    ' The chosen section is not checked here; ControllaDati checks it against
                    ' SEZIONI_DOGANALI at save time.
                    txtSezioneDoganale.Text = RisultatoRicerca
                    txtProgressivoSede.Focus()
                Else
                    txtSezioneDoganale.Focus()
                End If
        End Select


    End Sub


    ''' <summary>
    ''' Saves the company data, then rewrites with the form's values every frontispiece row that has
    ''' this VAT number and an empty CodiceUA. Rows that already have a code are left as they are.
    ''' </summary>
    Private Sub cmdAggiornaDatiAna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAggiornaDatiAna.Click

        On Error GoTo Errori

        'QUESTA PROCEDURA DA USARE SOLO AD HOC SERVE PER AGGIORNARE I DATI ANAGRAFICI DI TUTTI I TRIMESTRI

        Dim rs As New ADODB.Recordset
        Dim Ragione As String

        Ragione = ""

        If ControllaDati() = True Then

            If optPersona1.Checked Then
                Ragione = txtCognome.Text
            Else
                Ragione = txtRagioneSociale.Text
            End If

            'SALVO I DATI DELL'AZIENDA
            Call SalvaAnagraficha(Ragione, txtNome.Text, "IT", txtPartitaIVA.Text, optPersona1.Checked, txtDelegatoRagioneSociale.Text, "IT", txtDelegatoPartitaIVA.Text, txtCodiceUA.Text, txtSezioneDoganale.Text, txtProgressivoSede.Text)

            ' The dynamic cursor with optimistic locking makes the rows updatable, and Update
            ' writes each row before MoveNext.
            rs.Open("SELECT * FROM M_INTRA_FRONTESPIZIO WHERE PartitaIVA ='" & FmtSQLPar(txtPartitaIVA.Text) & "' AND CodiceUA=''", Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            Do Until rs.EOF

                rs.Fields("RagioneSociale").Value = Ragione
                rs.Fields("Nome").Value = txtNome.Text
                rs.Fields("PartitaIVASigla").Value = "IT"
                rs.Fields("Persona").Value = optPersona1.Checked
                rs.Fields("DelegatoRagioneSociale").Value = txtDelegatoRagioneSociale.Text
                rs.Fields("DelegatoPartitaIVASigla").Value = "IT"
                rs.Fields("DelegatoPartitaIVA").Value = txtDelegatoPartitaIVA.Text
                ' ControllaDati has required a 4-character code, so each updated row stops
                ' matching the CodiceUA='' filter. Running this again touches only rows whose code
                ' is still empty.
                rs.Fields("CodiceUA").Value = txtCodiceUA.Text
                rs.Fields("SezioneDoganale").Value = txtSezioneDoganale.Text
                rs.Fields("ProgressivoSede").Value = txtProgressivoSede.Text
                rs.Update()
                rs.MoveNext()

            Loop
            rs.Close()


            MsgBox("Dati anagrafici aggiornati.", vbInformation, "Dati anagrafici")
        End If

        Exit Sub
Errori:
        If GestioneERRORE(Err.Number, Err.Description, Me.Text & " cmdAggiornaDatiAna_Click", False) = "N" Then : Resume Next : End If


    End Sub

    ''' <summary>
    ''' Unchecking clears both boxes instead of restoring the old values. For example, a loaded code
    ''' "ZENT" unchecked leaves an empty user code and an empty progressive.
    ''' </summary>
    Private Sub chkEntratel_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEntratel.CheckedChanged

        If chkEntratel.Checked = True Then
            lblCodiceUA.Enabled = False
            txtCodiceUA.Text = "ZENT"
            txtCodiceUA.Enabled = False
            lblProgressivoSede.Enabled = False
            txtProgressivoSede.Text = "001"
            txtProgressivoSede.Enabled = False
        Else
            lblCodiceUA.Enabled = True
            txtCodiceUA.Text = ""
            txtCodiceUA.Enabled = True
            lblProgressivoSede.Enabled = True
            txtProgressivoSede.Text = ""
            txtProgressivoSede.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Each click creates a new summary form, gives it the current company code and shows it owned
    ''' by this form, so several can be open at once.
    ''' </summary>
    Private Sub cmdRiepilogoTrimetri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRiepilogoTrimetri.Click
        Dim NewForm As New frmRiepilogoAnno

        NewForm.CodAnaAziendaDaCercare = CodAnaAzienda
        NewForm.Show(Me)

    End Sub
End Class
