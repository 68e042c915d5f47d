' Sostituto di System.Data.OleDb.OleDbDataAdapter.Fill(DataSet, Object, String), che in Mono non e'
' implementato: copia nella tabella indicata le colonne (con i loro tipi, anche senza righe) e le righe
' di un ADODB.Recordset (il sostituto in stubs/ADODB), poi chiude il recordset come fa il framework.
Namespace Global.System.Data.OleDb

    Public Class OleDbDataAdapter

        Public Function Fill(ByVal dataSet As DataSet, ByVal ADODBRecordSet As Object, ByVal srcTable As String) As Integer
            Dim Rs As ADODB.Recordset = ADODBRecordSet
            Dim Tabella As DataTable = If(dataSet.Tables.Contains(srcTable), dataSet.Tables(srcTable), dataSet.Tables.Add(srcTable))
            For i As Integer = 0 To Rs.Fields.Count - 1
                If Not Tabella.Columns.Contains(Rs.Fields(i).Name) Then Tabella.Columns.Add(Rs.Fields(i).Name, Rs.Fields(i).TipoDati)
            Next
            Do Until Rs.EOF
                Dim Riga As DataRow = Tabella.NewRow
                For i As Integer = 0 To Rs.Fields.Count - 1
                    Riga(Rs.Fields(i).Name) = Rs.Fields(i).Value
                Next
                Tabella.Rows.Add(Riga)
                Riga.AcceptChanges()
                Fill += 1
                Rs.MoveNext()
            Loop
            Rs.Close()
        End Function

    End Class

End Namespace
