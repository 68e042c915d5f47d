' Aiuto comune ai test: un file dati nuovo, fatto dallo script che accompagna il programma.
Public Module TestDati

    Public Const CodiceAziendaProva As String = "1"

    ''' <summary>
    ''' Crea in una cartella temporanea nuova il file Dati2019.mdb (SQLite) dallo script Intrastat2019.sql,
    ''' con l'azienda di prova CodiceAziendaProva, e ne restituisce la stringa di connessione Jet.
    ''' PercorsoFile riceve il percorso del file.
    ''' </summary>
    Public Function NuovoFileDati(Optional ByRef PercorsoFile As String = Nothing) As String
        Dim Cartella As String = Path.Combine(Path.GetTempPath(), "Intrastat2019Test_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Cartella)
        PercorsoFile = Path.Combine(Cartella, "Dati2019.mdb")
        File.WriteAllBytes(PercorsoFile, New Byte() {})
        NuovoFileDati = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & PercorsoFile & ";Mode=ReadWrite|Share Deny None;Persist Security Info=False;"

        Dim Db As New ADODB.Connection
        Db.Open(NuovoFileDati)
        Db.Execute(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Intrastat2019.sql")))
        Dim Rs As New ADODB.Recordset
        Rs.Open("SELECT * FROM Anagrafiche", Db, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Rs.AddNew()
        Dim Campi() As String = {"CodiceAna", "RagioneSociale", "Nome", "PartitaIVASigla", "PartitaIVA", "Persona", "DelegatoRagioneSociale", "DelegatoPartitaIVASigla", "DelegatoPartitaIVA", "CodiceUA", "SezioneDoganale", "ProgressivoSede"}
        Dim Valori() As Object = {CodiceAziendaProva, "AZIENDA DI PROVA SRL", "", "IT", "12345678903", False, "", "IT", "", "0000", "000000", "000"}
        For i As Integer = 0 To Campi.Length - 1
            Rs(Campi(i)).Value = Valori(i)
        Next
        Rs.Update()
        Rs.Close()
        Db.Close()
    End Function

End Module
