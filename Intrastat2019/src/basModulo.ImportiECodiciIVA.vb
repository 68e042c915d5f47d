Partial Public Module basModulo

    ''' <summary>
    ''' Arrotonda all'euro intero e restituisce il testo che CLng e CDbl rileggono (nessun separatore
    ''' delle migliaia): 1234,5 dà "1235", -200,4 dà "-200".
    ''' </summary>
    Public Function ArrotondaImporto(ByVal valore As Object) As String
        If Not IsNumeric(valore) Then Return "0"
        Return CStr(Math.Round(CDbl(valore), 0, MidpointRounding.AwayFromZero))
    End Function

    ''' <summary>
    ''' Anagrafica clienti/fornitori (ANA_CLI_FOR): aggiunge il rigo dello stato e codice IVA, o ne
    ''' aggiorna la denominazione se già c'è. Una denominazione vuota non cancella quella salvata.
    ''' </summary>
    Public Sub SalvaCliFor(ByVal Stato As String, ByVal CodiceIVA As String, ByVal Denominazione As String)
        If Trim(Stato) = "" Or Trim(CodiceIVA) = "" Then Exit Sub
        Dim rs As New ADODB.Recordset
        rs.Open("SELECT * FROM ANA_CLI_FOR", Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Do Until rs.EOF
            If StrComp(rs("CODICESTATO").Value & "", Trim(Stato), CompareMethod.Text) = 0 And StrComp(rs("CODICEIVA").Value & "", Trim(CodiceIVA), CompareMethod.Text) = 0 Then Exit Do
            rs.MoveNext()
        Loop
        If rs.EOF Then
            rs.AddNew()
            rs("CODICESTATO").Value = UCase(Trim(Stato))
            rs("CODICEIVA").Value = UCase(Trim(CodiceIVA))
        End If
        If Trim(Denominazione) <> "" Then rs("DENOMINAZIONE").Value = Trim(Denominazione)
        rs.Update()
        rs.Close()
    End Sub

    ''' <summary>
    ''' Controllo formale, senza collegamento, del codice IVA (senza il prefisso) per lo stato membro:
    ''' lunghezza e caratteri del formato di quello stato; per l'Italia anche la cifra di controllo.
    ''' </summary>
    Public Function ControlloCodiceIVAEuropeo(ByVal Stato As String, ByVal Codice As String) As Boolean
        Dim Formato As String
        Codice = UCase(Trim(Codice))
        Select Case UCase(Trim(Stato))
            Case "AT" : Formato = "U\d{8}"
            Case "BE" : Formato = "[01]?\d{9}"
            Case "BG" : Formato = "\d{9,10}"
            Case "CY" : Formato = "\d{8}[A-Z]"
            Case "CZ" : Formato = "\d{8,10}"
            Case "DE", "EE", "EL", "GR", "PT" : Formato = "\d{9}"
            Case "DK", "FI", "HU", "LU", "MT", "SI" : Formato = "\d{8}"
            Case "ES" : Formato = "[A-Z0-9]\d{7}[A-Z0-9]"
            Case "FR" : Formato = "[0-9A-HJ-NP-Z]{2}\d{9}"
            Case "GB" : Formato = "\d{9}|\d{12}|GD\d{3}|HA\d{3}"
            Case "HR", "LV", "IT" : Formato = "\d{11}"
            Case "IE" : Formato = "\d[0-9A-Z+*]\d{5}[A-Z]|\d{7}[A-W][A-I]"
            Case "LT" : Formato = "\d{9}|\d{12}"
            Case "NL" : Formato = "\d{9}B\d{2}"
            Case "PL", "SK" : Formato = "\d{10}"
            Case "RO" : Formato = "\d{2,10}"
            Case "SE" : Formato = "\d{12}"
            Case Else : Return False
        End Select
        If Not System.Text.RegularExpressions.Regex.IsMatch(Codice, "^(" & Formato & ")$") Then Return False
        If UCase(Trim(Stato)) <> "IT" Then Return True
        ' Partita IVA italiana: le cifre in posizione pari valgono il doppio (meno 9 se oltre 9).
        Dim Somma As Integer = 0
        Dim c As Integer
        For i As Integer = 0 To 9
            c = Val(Mid(Codice, i + 1, 1))
            If i Mod 2 = 1 Then c = c * 2 : If c > 9 Then c -= 9
            Somma += c
        Next
        Return (10 - Somma Mod 10) Mod 10 = Val(Mid(Codice, 11, 1))
    End Function

End Module
