''' <summary>
''' Routine comuni alle finestre dei righi INTRA-1 Bis, Ter, Quater, Quinquies e INTRA-2 Ter: ricerche in
''' archivio, controlli dei campi e del codice IVA.
''' </summary>
Module basDialoghi

    ''' <summary>
    ''' Apre Sql e si ferma sul primo rigo le cui prime colonne valgono Valori (senza distinguere maiuscole
    ''' e minuscole): i valori non entrano nel testo SQL. Restituisce il recordset aperto, a EOF se non trova.
    ''' </summary>
    Friend Function TrovaInArchivio(ByVal Sql As String, ByVal ParamArray Valori() As String) As ADODB.Recordset
        Dim rs As New ADODB.Recordset
        Dim i As Integer
        rs.Open(Sql, Base, ADODB.CursorTypeEnum.adOpenForwardOnly, ADODB.LockTypeEnum.adLockReadOnly)
        Do Until rs.EOF
            For i = 0 To UBound(Valori)
                If StrComp(rs(i).Value & "", Trim(Valori(i)), CompareMethod.Text) <> 0 Then Exit For
            Next
            If i > UBound(Valori) Then Exit Do
            rs.MoveNext()
        Loop
        Return rs
    End Function

    Friend Function EsisteInArchivio(ByVal Tabella As String, ByVal Codice As String, Optional ByVal Colonna As String = "CODICE") As Boolean
        Dim rs As ADODB.Recordset = TrovaInArchivio("SELECT " & Colonna & " FROM " & Tabella, Codice)
        EsisteInArchivio = Not rs.EOF
        rs.Close()
    End Function

    ''' <summary>
    ''' Segnala il campo non valido e gli dà il fuoco; restituisce sempre False.
    ''' </summary>
    Friend Function CampoNonValido(ByVal Campo As Control, ByVal Messaggio As String) As Boolean
        MsgBox(Messaggio, MsgBoxStyle.Exclamation, "Controllo")
        Campo.Focus()
        Return False
    End Function

    ''' <summary>
    ''' Un codice obbligatorio (se Obbligatorio) che, se presente, deve esistere in Tabella. In un campo
    ''' numerico 0 vale vuoto.
    ''' </summary>
    Friend Function CodiceValido(ByVal Campo As Control, ByVal Nome As String, ByVal Tabella As String, ByVal Obbligatorio As Boolean, Optional ByVal Colonna As String = "CODICE") As Boolean
        Dim Codice As String = Trim(Campo.Text)
        If TypeOf Campo Is Janus.Windows.GridEX.EditControls.NumericEditBox AndAlso Val(Codice) = 0 Then Codice = ""
        If Codice = "" Then
            If Obbligatorio Then Return CampoNonValido(Campo, "Campo '" & Nome & "' obbligatorio.")
        ElseIf Not EsisteInArchivio(Tabella, Codice, Colonna) Then
            Return CampoNonValido(Campo, "Campo '" & Nome & "' inesistente in archivio.")
        End If
        Return True
    End Function

    ''' <summary>
    ''' Controllo formale del codice IVA: se è errato chiede se continuare (No, il predefinito, rifiuta).
    ''' </summary>
    Friend Function CodiceIVAAccettato(ByVal Stato As TextBox, ByVal CodiceIVA As TextBox) As Boolean
        If ControlloCodiceIVAEuropeo(Stato.Text, CodiceIVA.Text) Then Return True
        If MsgBox("Codice IVA formalmente errato. Continuare?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Controllo Partita IVA Europeo") = MsgBoxResult.Yes Then Return True
        CodiceIVA.Focus()
        Return False
    End Function

    ''' <summary>
    ''' Ricerca con frmRicerca: il codice scelto va in Campo e il fuoco passa a Seguente.
    ''' </summary>
    Friend Sub CercaCodice(ByVal Tabella As String, ByVal Campo As Object, ByVal Seguente As Control)
        frmRicerca.CostruisciRicerca(Tabella, "")
        frmRicerca.ShowDialog()
        If RisultatoRicerca <> "" Then
            If TypeOf Campo Is Janus.Windows.GridEX.EditControls.NumericEditBox Then Campo.Value = RisultatoRicerca Else Campo.Text = RisultatoRicerca
            Seguente.Focus()
        Else
            Campo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Ricerca nell'anagrafica clienti/fornitori: True se è stato scelto un rigo (stato e codice IVA).
    ''' </summary>
    Friend Function CercaCliFor(ByVal Stato As TextBox, ByVal CodiceIVA As TextBox) As Boolean
        frmRicerca.CostruisciRicerca("ANA_CLI_FOR", "")
        frmRicerca.ShowDialog()
        If RisultatoRicerca = "" Then
            CodiceIVA.Focus()
            Return False
        End If
        Stato.Text = RisultatoRicerca
        CodiceIVA.Text = RisultatoRicerca1
        Return True
    End Function

    ''' <summary>
    ''' Mette in Denominazione quella dell'anagrafica (se c'è) e avvisa se il codice IVA è formalmente errato.
    ''' </summary>
    Friend Sub DenominazioneCliFor(ByVal Stato As String, ByVal CodiceIVA As String, ByVal Denominazione As TextBox)
        If Trim(Stato) = "" Or Trim(CodiceIVA) = "" Then Exit Sub
        Dim rs As ADODB.Recordset = TrovaInArchivio("SELECT CODICESTATO, CODICEIVA, DENOMINAZIONE FROM [ANA_CLI_FOR]", Stato, CodiceIVA)
        If Not rs.EOF AndAlso Not IsDBNull(rs(2).Value) Then Denominazione.Text = rs(2).Value
        rs.Close()
        If Not ControlloCodiceIVAEuropeo(Stato, CodiceIVA) Then MsgBox("Codice IVA formalmente errato.", MsgBoxStyle.Exclamation, "Controllo Partita IVA Europeo")
    End Sub

    ''' <summary>
    ''' Controllo in linea del codice IVA (pulsante "Controllo Codice IVA").
    ''' </summary>
    Friend Sub ControlloVATInLinea(ByVal Finestra As Form, ByVal Stato As String, ByVal CodiceIVA As String)
        Dim clsVAT As New clsControlloVAT2019.ControlloVat
        If Trim(Stato) = "" Or Trim(CodiceIVA) = "" Then
            MsgBox("Dati insufficienti per fare il controllo del codice iva.", MsgBoxStyle.Exclamation, "Controllo Partita IVA Europeo")
            Exit Sub
        End If
        Finestra.Cursor = Cursors.WaitCursor
        Dim Valido As Boolean = clsVAT.ControlloPartitaIVA(Stato, CodiceIVA)
        Finestra.Cursor = Cursors.Default
        If Valido Then
            MsgBox("Codice IVA Corretto.", MsgBoxStyle.Information, "Controllo Partita IVA Europeo")
        ElseIf Len(clsVAT.RestituisciErrorePIVA) = 0 Then
            MsgBox("Codice IVA errato.", MsgBoxStyle.Exclamation, "Controllo Partita IVA Europeo")
        Else
            MsgBox(clsVAT.RestituisciErrorePIVA, MsgBoxStyle.Critical, "Controllo Partita IVA Europeo")
        End If
    End Sub

    ''' <summary>
    ''' Importo di un rigo di rettifica con il suo segno ("-" lo rende negativo), 0 se non numerico.
    ''' </summary>
    Friend Function ImportoConSegno(ByVal Importo As String, ByVal Segno As String) As Double
        If IsNumeric(Importo) Then ImportoConSegno = CDbl(Importo) * IIf(Segno = "-", -1, 1)
    End Function

End Module
