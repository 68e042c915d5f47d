' Le regole del file dati su cui poggiano il salvataggio, la cancellazione e l'importazione CSV.
Public Class DatiTests

    Private Function Apri() As ADODB.Connection
        Apri = New ADODB.Connection
        Apri.Open(NuovoFileDati())
    End Function

    <Fact> Public Sub AddNewUpdateDaIlNuovoIDEConverteAllItaliana()
        Dim Db As ADODB.Connection = Apri()
        Dim Rs As New ADODB.Recordset
        Rs.Open("SELECT * FROM M_INTRA_FRONTESPIZIO", Db, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Rs.AddNew()
        Rs.Fields("Persona").Value = "True"
        Rs.Fields("AMMONTARERIGHE1").Value = "1.234,5"
        Rs.Fields("DataFile").Value = "05/03/19"
        Rs.Fields("CodiceUA").Value = ""
        Rs.Update()
        Dim ID As Integer = Rs.Fields("ID").Value
        Rs.Close()
        Assert.True(ID > 0)

        Rs.Open("SELECT * FROM M_INTRA_FRONTESPIZIO WHERE ID=" & ID, Db)
        Assert.Equal(True, Rs("persona").Value)
        Assert.Equal(1234.5, Rs("AMMONTARERIGHE1").Value)
        Assert.Equal(New Date(2019, 3, 5), Rs("DataFile").Value)
        Assert.Equal("", Rs("CodiceUA").Value)
        Rs.Close()
        Db.Close()
    End Sub

    <Fact> Public Sub UpdateModificaLaRigaCorrente()
        Dim Db As ADODB.Connection = Apri()
        Dim Rs As New ADODB.Recordset
        Rs.Open("SELECT * FROM M_INTRA_FRONTESPIZIO", Db, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        For Each Partita As String In {"111", "222"}
            Rs.AddNew()
            Rs("PartitaIVA").Value = Partita
            Rs("CodiceUA").Value = ""
            Rs.Update()
        Next
        Rs.Close()

        Rs.Open("SELECT * FROM M_INTRA_FRONTESPIZIO WHERE PartitaIVA ='222' AND CodiceUA=''", Db, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Rs("CodiceUA").Value = "ZENT"
        Rs.Update()
        Rs.Close()

        Rs.Open("SELECT PartitaIVA FROM M_INTRA_FRONTESPIZIO WHERE CodiceUA='zent'", Db, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        Assert.Equal(1, Rs.RecordCount)
        Assert.Equal("222", Rs(0).Value)
        Rs.Close()
        Db.Close()
    End Sub

    <Fact> Public Sub DeleteAsteriscoCancellaLeRighe()
        Dim Db As ADODB.Connection = Apri()
        Db.Execute("DELETE * FROM STATO WHERE CODICE='AT'")
        Dim Rs As New ADODB.Recordset
        Rs.Open("SELECT CODICE FROM STATO WHERE CODICE='AT'", Db)
        Assert.True(Rs.EOF)
        Rs.Close()
        Db.Close()
    End Sub

    <Fact> Public Sub CsvConSchemaIniTieneGliZeriIniziali()
        Dim Cartella As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"))).FullName
        File.WriteAllText(Path.Combine(Cartella, "schema.ini"), "[intra1bis.csv]" & vbCrLf & "ColNameHeader=False" & vbCrLf & "Format=Delimited(;)" & vbCrLf &
                          String.Join(vbCrLf, Enumerable.Range(1, 13).Select(Function(i) "Col" & i & "=F" & i & " Text")) & vbCrLf)
        File.WriteAllText(Path.Combine(Cartella, "intra1bis.csv"), "PROGRESSIVO;STATO;CODICEIVA;AMMONTARE;NATURA;NOMENCLATURA;MASSA;UNITA;VALORE;CONSEGNA;TRASPORTO;PAESE;PROVINCIA" & vbCrLf &
                          "1;DE;0123456789;1000;1;01012100;12,5;;1000;E;3;DE;MI" & vbCrLf)
        Dim Db As New ADODB.Connection
        Db.ConnectionString = "Provider=MSDASQL.1;Persist Security Info=False;Data Source=Text Files;Mode=ReadWrite;Extend Properties= DSN=Text Files;DBQ=" & Cartella & "\;DefaultDir=" & Cartella & "\"
        Db.Open()
        Dim Rs As New ADODB.Recordset
        Rs.Open("SELECT * FROM intra1bis.csv", Db, 3, 1)
        Assert.Equal(13, Rs.Fields.Count)
        Assert.Equal(2, Rs.RecordCount)
        Rs.MoveNext()
        Assert.Equal("0123456789", Rs.Fields(2).Value)
        Assert.Equal("01012100", Rs.Fields(5).Value)
        Assert.Equal(DBNull.Value, Rs.Fields(7).Value)
        Rs.Close()
        Db.Close()
    End Sub

End Class
