''' <summary>
''' Esempio della libreria di stampa: stampa in PDF la dichiarazione ID del file dati indicato.
''' Uso: Esempio.exe &lt;file dati&gt; &lt;ID dichiarazione&gt; [&lt;file PDF&gt;]
''' </summary>
Module Esempio

    Sub Main(Argomenti() As String)
        If Argomenti.Length < 2 Then
            Console.WriteLine("Uso: Esempio.exe <file dati> <ID dichiarazione> [<file PDF>]")
            Exit Sub
        End If
        Dim FileDati As String = Path.GetFullPath(Argomenti(0))
        Dim FilePdf As String = Path.GetFullPath(If(Argomenti.Length > 2, Argomenti(2), "Intra" & Argomenti(1) & ".pdf"))
        If File.Exists(FilePdf) Then File.Delete(FilePdf)

        ' La libreria scrive date e importi nella cultura del chiamante: come il programma
        ' (frmStart_Load), l'esempio usa quella italiana.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        With Threading.Thread.CurrentThread.CurrentCulture
            .NumberFormat.CurrencyDecimalSeparator = ","
            .NumberFormat.CurrencyGroupSeparator = "."
            .NumberFormat.NumberDecimalSeparator = ","
            .NumberFormat.NumberGroupSeparator = "."
            .DateTimeFormat.DateSeparator = "/"
        End With

        ' IniziaStampa chiede la data con frmData.ShowDialog, che gira i messaggi di questo thread:
        ' questo timer conferma la data proposta (oggi) con il suo OK e chiude i messaggi, cosi'
        ' l'esempio non aspetta nessuno.
        Dim Conferma As New Timer With {.Interval = 300}
        AddHandler Conferma.Tick, Sub()
                                      For Each Finestra As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                          If Finestra.AcceptButton IsNot Nothing Then Finestra.AcceptButton.PerformClick() Else Finestra.Close()
                                      Next
                                  End Sub
        Conferma.Start()

        Dim Stampa As New DllModelli2019.clsCreaModelli
        If Stampa.IniziaStampa(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Modelli"), Argomenti(1),
                               "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FileDati & ";Persist Security Info=False") Then
            Stampa.StampaDefinitivamente(FilePdf)
        End If
        Conferma.Stop()
        Console.WriteLine(If(File.Exists(FilePdf), "PDF salvato in " & FilePdf, "Nessuna stampa creata"))
    End Sub

End Module
