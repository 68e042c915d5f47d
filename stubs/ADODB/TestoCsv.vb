' Sostituto del driver ODBC per file di testo (DSN "Text Files"): legge "SELECT * FROM <nome>.csv"
' dalla cartella DBQ seguendo la sezione [<nome>.csv] dello schema.ini (Format, ColNameHeader, ColN).
' Tutti i campi tornano come testo (gli zeri iniziali restano); un campo vuoto torna come DBNull.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Namespace ADODB

    Friend Module TestoCsv

        Friend Sub Leggi(ByVal Cartella As String, ByVal NomeFile As String, ByRef Nomi As List(Of String), ByRef Righe As List(Of Object()))
            Dim Separatore As Char = ","c
            Dim Intestazione As Boolean = True
            Nomi = New List(Of String)
            Dim Ini As String = Path.Combine(Cartella, "schema.ini")
            If File.Exists(Ini) Then
                Dim Sezione As Boolean = False
                For Each Riga As String In File.ReadAllLines(Ini)
                    Riga = Riga.Trim
                    If Riga.StartsWith("[") Then Sezione = String.Equals(Riga, "[" & NomeFile & "]", StringComparison.OrdinalIgnoreCase)
                    Dim k As Integer = Riga.IndexOf("="c)
                    If Not Sezione OrElse k < 0 Then Continue For
                    Dim Chiave As String = Riga.Substring(0, k).Trim.ToUpperInvariant
                    Dim Valore As String = Riga.Substring(k + 1).Trim
                    If Chiave = "COLNAMEHEADER" Then Intestazione = Valore.Equals("True", StringComparison.OrdinalIgnoreCase)
                    If Chiave = "FORMAT" Then Separatore = If(Valore.StartsWith("Delimited(", StringComparison.OrdinalIgnoreCase), Valore(10), If(Valore.Equals("TabDelimited", StringComparison.OrdinalIgnoreCase), ControlChars.Tab, ","c))
                    ' Only the name is taken from a ColN entry and its type and width are ignored,
                    ' whereas the text driver converts each column to the type given there.
                    If Regex.IsMatch(Chiave, "^COL\d+$") Then Nomi.Add(Regex.Match(Valore, "^""([^""]*)""|^\S+").Value.Trim(""""c))
                Next
            End If
            Dim Linee As List(Of List(Of String)) = Testo(Path.Combine(Cartella, NomeFile)).Split({vbCrLf, vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) Dividi(l, Separatore)).ToList
            ' Le colonne che lo schema.ini non nomina prendono il nome dall'intestazione o F<n>.
            Dim N As Integer = Math.Max(Nomi.Count, If(Linee.Count > 0, Linee(0).Count, 0))
            For i As Integer = Nomi.Count To N - 1
                Nomi.Add(If(Intestazione, Linee(0)(i), "F" & (i + 1)))
            Next
            If Intestazione AndAlso Linee.Count > 0 Then Linee.RemoveAt(0)
            Righe = Linee.Select(Function(l) Enumerable.Range(0, N).Select(Function(i) If(i < l.Count AndAlso l(i) <> "", CObj(l(i)), DBNull.Value)).ToArray).ToList
        End Sub

        ' Testo ANSI (1252) come il driver, ma un file UTF-8 valido si legge come UTF-8.
        Private Function Testo(ByVal NomeFile As String) As String
            Dim B As Byte() = File.ReadAllBytes(NomeFile)
            Try
                Return New UTF8Encoding(False, True).GetString(B).TrimStart(ChrW(&HFEFF))
            Catch ex As DecoderFallbackException
                Return Encoding.GetEncoding(1252).GetString(B)
            End Try
        End Function

        Private Function Dividi(ByVal L As String, ByVal Sep As Char) As List(Of String)
            Dividi = New List(Of String)
            Dim Campo As New StringBuilder
            Dim Virgolette As Boolean = False
            For i As Integer = 0 To L.Length - 1
                If L(i) = """"c AndAlso Virgolette AndAlso i + 1 < L.Length AndAlso L(i + 1) = """"c Then
                    Campo.Append(""""c) : i += 1
                ElseIf L(i) = """"c Then
                    Virgolette = Not Virgolette
                ElseIf L(i) = Sep AndAlso Not Virgolette Then
                    Dividi.Add(Campo.ToString) : Campo.Clear()
                Else
                    Campo.Append(L(i))
                End If
            Next
            Dividi.Add(Campo.ToString)
        End Function

    End Module

End Namespace
