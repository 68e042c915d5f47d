Imports System.Windows.Forms

' File telematico SCAMBI.CEE (frmInvioTelematico), finestra Informazioni e controllo aggiornamenti.
Public Class TelematicoTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test writes into its own empty folder.
    ''' </summary>
    Private ReadOnly Cartella As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"))).FullName

    ' Aggiunge una riga a Tabella (Valori: nome, valore, nome, valore...) e ne restituisce l'ID.
    Private Function Aggiungi(ByVal Tabella As String, ByVal ParamArray Valori() As Object) As Integer
        Dim Rs As New ADODB.Recordset
        ' Uses the program's shared connection, which ApriBaseDiProva must have opened first.
        Rs.Open("SELECT * FROM " & Tabella, Intrastat2019.basModulo.Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Rs.AddNew()
        ' Valori holds name and value pairs. An odd count makes Valori(i + 1) go out of range.
        For i As Integer = 0 To Valori.Length - 1 Step 2
            Rs(Valori(i)).Value = Valori(i + 1)
        Next
        Rs.Update()
        ' ID is read after Update, so the generated key of the new row is returned.
        Aggiungi = Rs("ID").Value
        Rs.Close()
    End Function

    ' Dichiarazione di febbraio (o del 2° trimestre) con una riga per sezione; la rettifica di beni è -1234.
    Private Function Dichiarazione(ByVal Tipo As String, ByVal Periodicita As String, Optional ByVal UA As String = "0000", Optional ByVal Riferimento As Integer = 0) As Integer
        ' The period is always "02". NRIFERIMENTO takes Riferimento, so later tests can check what
        ' number the file receives.
        Dim ID As Integer = Aggiungi("M_INTRA_FRONTESPIZIO", "CodiceAna", CodiceAziendaProva, "RagioneSociale", "AZIENDA DI PROVA SRL", "PartitaIVA", "12345678903",
                                     "DelegatoPartitaIVA", "", "CodiceUA", UA, "SezioneDoganale", "999999", "ProgressivoSede", "001", "TIPO", Tipo, "ANNO", "19",
                                     "PERIODICITA", Periodicita, "PERIODO", "02", "CONTENUTOELENCHI", "0", "CASIPARTICOLARI", "0", "NRIFERIMENTO", Riferimento)
        ' "C" writes to the M_INTRA_1_ tables and any other type to M_INTRA_2_.
        Dim n As String = If(Tipo = "C", "1", "2")
        Aggiungi("M_INTRA_" & n & "_BIS", "ID", ID, "C01PROGRESSIVO", 1, "C02STATO", "DE", "C03CODICEIVA", "123456789", "C04AMMONTAREEURO", 1000.4)
        Aggiungi("M_INTRA_" & n & "_TER", "ID", ID, "C01PROGRESSIVO", 1, "C05STATO", "FR", "C06CODICEIVA", "12345678901", "C07SEGNO", "-", "C08AMMONTAREEURO", 1234)
        Aggiungi("M_INTRA_" & n & "_QUATER", "ID", ID, "C01PROGRESSIVO", 1, "C02STATO", "DE", "C03CODICEIVA", "123456789", "C04AMMONTAREEURO", 300)
        Aggiungi("M_INTRA_" & n & "_QUINQUIES", "ID", ID, "C01PROGRESSIVO", 1, "C06STATO", "DE", "C07CODICEIVA", "123456789", "C08AMMONTAREEURO", 50)
        Return ID
    End Function

    <Theory>
    <InlineData("C", "M", "130 103 83 86 105")>
    <InlineData("C", "T", "130 64 70 86 105")>
    <InlineData("A", "M", "130 118 96 99 118")>
    <InlineData("A", "T", "130 77 83 99 118")>
    Public Sub ScambiCeeHaFrontespizioEQuattroSezioniAlleLoroPosizioni(ByVal Tipo As String, ByVal Periodicita As String, ByVal Lunghezze As String)
        ApriBaseDiProva()
        Dim Testo As String = File.ReadAllText(Predefinita("frmInvioTelematico").CreaFile(Dichiarazione(Tipo, Periodicita), Cartella))
        ' RemoveEmptyEntries drops the empty piece after the final CRLF. The next assertion checks
        ' that the CRLF is really there.
        Dim Righe() As String = Testo.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.EndsWith(vbCrLf, Testo)
        ' One length per line, joined with spaces. For example, "130 103 83 86 105" means five
        ' lines of those lengths for C/M.
        Assert.Equal(Lunghezze, String.Join(" ", Righe.Select(Function(r) r.Length)))
        ' Only Tipo and Periodicita change in the first 58 characters, and the rest of the line is
        ' checked on its own.
        Assert.Equal("EUROX12345678903000001000000" & Tipo & "19" & Periodicita & "0212345678903" & "00" & "00000000000", Righe(0).Substring(0, 58))
        ' Conteggi e totali delle sezioni 1-4; il totale negativo della sezione 2 finisce con una lettera.
        Assert.Equal("000010000000001000" & "00001000000000123t" & "000010000000000300" & "000010000000000050", Righe(0).Substring(58))
        Assert.Equal("EUROX123456789030000012" & "00001", Righe(2).Substring(0, 28))
        ' The default instance is disposed so the next test gets a new one.
        Predefinita("frmInvioTelematico").Dispose()
    End Sub

    <Fact>
    Public Sub CreaFileDaIlNumeroDiRiferimentoSegnaLInvioETornaAllaGestione()
        ApriBaseDiProva()
        ' A declaration with reference 41 is stored first. The test below expects the next file to
        ' take 42.
        Dichiarazione("C", "M", Riferimento:=41)
        Dim ID As Integer = Dichiarazione("C", "M")
        ' The form finds the declaration to send through lblID on frmModello.
        Membro(Predefinita("frmModello"), "lblID").Text = ID
        Dim f As Form = Predefinita("frmInvioTelematico")
        f.Show()
        Assert.Equal("Mod. INTRA-1 (cessioni)", Membro(f, "lblModello").Text)
        Membro(f, "txtCartella").Text = Cartella
        Membro(f, "cmdCreaFile").PerformClick()
        Dim Percorso As String = Path.Combine(Cartella, "SCAMBI.CEE")
        Assert.Equal("File creato: " & Percorso, Membro(f, "lblEsito").Text)
        ' Characters 16 to 21 of the second line carry the reference number, here 41 + 1.
        Assert.Equal("000042", File.ReadAllLines(Percorso)(1).Substring(16, 6))
        Dim Rs As New ADODB.Recordset
        Rs.Open("SELECT NRIFERIMENTO, DataFile FROM M_INTRA_FRONTESPIZIO WHERE ID=" & ID, Intrastat2019.basModulo.Base)
        ' The new number is written back to the header, and DataFile gets a date.
        Assert.Equal(42, Rs(0).Value)
        Assert.IsType(Of Date)(Rs(1).Value)
        Rs.Close()
        Membro(f, "cmdEsci").PerformClick()
        ' Leaving the form must show frmGestioneModello.
        Assert.True(Predefinita("frmGestioneModello").Visible)
        Predefinita("frmGestioneModello").Dispose()
        Predefinita("frmModello").Dispose()
    End Sub

    <Fact>
    Public Sub InvioAlleDoganeHaIlRecordDiTestaETieneIlNumeroDiRiferimento()
        ApriBaseDiProva()
        ' With UA "ZENT" and reference 7, the file is named from the UA, today's month and day,
        ' and ".I01".
        Dim Percorso As String = Predefinita("frmInvioTelematico").CreaFile(Dichiarazione("A", "M", "ZENT", 7), Cartella)
        Dim Flusso As String = "ZENT" & Format(Today, "MMdd") & ".I01"
        Assert.Equal(Path.Combine(Cartella, Flusso), Percorso)
        Dim Righe() As String = File.ReadAllLines(Percorso)
        Assert.Equal("ZENT" & Space(12) & Flusso & Space(12) & "999999" & Space(4) & "12345678903     001 00006", Righe(0))
        Assert.Equal("000007", Righe(1).Substring(16, 6))
        ' SCAMBI.CEE is written to the same folder as well.
        Assert.True(File.Exists(Path.Combine(Cartella, "SCAMBI.CEE")))
        Predefinita("frmInvioTelematico").Dispose()
    End Sub

    <Fact>
    Public Sub InformazioniMostraLaVersioneDelProgramma()
        Dim Proprietario As New Form
        Proprietario.Show()
        Dim f As New Intrastat2019.frmAbout
        f.Show(Proprietario)
        Assert.Same(Proprietario, f.Owner)
        ' My.MyProject is not public in the program's assembly, so its Application property is
        ' read through reflection.
        Dim Programma As Object = GetType(Intrastat2019.basModulo).Assembly.GetType("Intrastat2019.My.MyProject").GetProperty("Application", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        Assert.Equal("Versione " & Programma.Info.Version.ToString, Membro(f, "lblVersione").Text)
        Membro(f, "cmdOK").PerformClick()
        ' OK must dispose the form, not just hide it.
        Assert.True(f.IsDisposed)
        Proprietario.Close()
    End Sub

    <Fact>
    Public Sub ControlloAggiornamentiAvvisaSoloDiUnaVersionePiuRecenteSeSilenzioso()
        Dim Sito As String = Path.Combine(Cartella, "versione.txt")
        ' The previous value is kept so Finally can put it back.
        Dim Prima As String = GetSetting("Intrastat2019", "Costanti", "SitoAggiornamenti", "")
        ' The update site is pointed at a local file as a file URI.
        SaveSetting("Intrastat2019", "Costanti", "SitoAggiornamenti", New Uri(Sito).AbsoluteUri)
        Try
            ' RispostaDialoghi collects the text of the messages shown while it is in use.
            Using r As New RispostaDialoghi
                File.WriteAllText(Sito, "9999.0" & vbCrLf)
                Assert.True(Intrastat2019.basModulo.ControlloAggiornamentoSito(True))
                File.WriteAllText(Sito, "0.1")
                ' An older version returns False without a message.
                Assert.False(Intrastat2019.basModulo.ControlloAggiornamentoSito(True))
                File.Delete(Sito)
                ' A missing file returns False. Only the non-silent call below adds the
                ' "Impossibile" message, so two messages in all.
                Assert.False(Intrastat2019.basModulo.ControlloAggiornamentoSito(True))
                Assert.False(Intrastat2019.basModulo.ControlloAggiornamentoSito(False))
                Assert.Equal(2, r.Messaggi.Count)
                Assert.Contains("9999.0", r.Messaggi(0))
                Assert.StartsWith("Impossibile", r.Messaggi(1))
            End Using
        Finally
            ' Restores the original setting, or deletes it if there was none.
            If Prima = "" Then DeleteSetting("Intrastat2019", "Costanti", "SitoAggiornamenti") Else SaveSetting("Intrastat2019", "Costanti", "SitoAggiornamenti", Prima)
        End Try
    End Sub

End Class
