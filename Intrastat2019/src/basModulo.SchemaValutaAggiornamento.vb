Partial Module basModulo

    ''' <summary>
    ''' Scrive Cartella & "schema.ini" con la sezione [NomeFile] letta dal driver ODBC per file di
    ''' testo: campi separati da ";", nessuna riga di intestazione, NumeroColonne colonne di testo
    ''' (i codici tengono gli zeri iniziali). Cartella termina con il separatore.
    ''' </summary>
    Public Sub CreateSchemaFile(ByVal Cartella As String, ByVal NomeFile As String, ByVal NumeroColonne As Integer)
        IO.Directory.CreateDirectory(Cartella)
        Using sw As New IO.StreamWriter(Cartella & "schema.ini", False, System.Text.Encoding.Default)
            sw.WriteLine("[" & NomeFile & "]")
            sw.WriteLine("ColNameHeader=False")
            sw.WriteLine("Format=Delimited(;)")
            sw.WriteLine("MaxScanRows=0")
            For i As Integer = 1 To NumeroColonne
                sw.WriteLine("Col" & i & "=F" & i & " Text")
            Next
        End Using
    End Sub

    ''' <summary>
    ''' True per uno stato membro che ha l'euro come moneta. Gli stati con moneta propria sono
    ''' quelli per cui le maschere chiedono l'ammontare in valuta.
    ''' </summary>
    Public Function StatoConValutaEuro(ByVal Stato As String) As Boolean
        Select Case UCase(Trim(Stato))
            Case "BG", "CZ", "DK", "HR", "HU", "PL", "RO", "SE", "GB"
                Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Legge il numero dell'ultima versione dal sito degli aggiornamenti, il cui indirizzo (anche
    ''' file://) sta nell'impostazione "SitoAggiornamenti", e lo confronta con la versione del
    ''' programma. Silenzioso: avvisa solo se c'è una versione più recente. True se c'è.
    ''' </summary>
    Public Function ControlloAggiornamentoSito(ByVal Silenzioso As Boolean) As Boolean
        Dim Ultima As Version
        Try
            Using wc As New Net.WebClient
                Ultima = New Version(Trim(wc.DownloadString(GetSetting("Intrastat2019", "Costanti", "SitoAggiornamenti", ""))))
            End Using
        Catch ex As Exception
            If Not Silenzioso Then MsgBox("Impossibile controllare la presenza di aggiornamenti. Riprovare più tardi.", MsgBoxStyle.Exclamation, "Controlla Aggiornamenti")
            Return False
        End Try
        If Ultima > My.Application.Info.Version Then
            MsgBox("È disponibile la nuova versione " & Ultima.ToString & " del programma (versione in uso " & My.Application.Info.Version.ToString & ").", MsgBoxStyle.Information, "Controlla Aggiornamenti")
            Return True
        End If
        If Not Silenzioso Then MsgBox("Il programma è aggiornato all'ultima versione (" & My.Application.Info.Version.ToString & ").", MsgBoxStyle.Information, "Controlla Aggiornamenti")
        Return False
    End Function

End Module
