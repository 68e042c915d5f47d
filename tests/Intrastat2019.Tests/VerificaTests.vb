Imports System.Windows.Forms

' Controllo dei codici IVA di una sezione (frmVerificaVAT) con il registro del servizio europeo.
Public Class VerificaTests

    Private ReadOnly Registro As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".txt")
    Private ReadOnly Risposta As New RispostaDialoghi

    ' Sezione bis dell'INTRA-1 con un codice valido e registrato, uno formalmente errato e uno
    ' valido ma non registrato; il controllo parte dal modulo mostrato, come da frmModello.
    Private Function Controlla(ByVal RegistroLeggibile As Boolean) As Form
        ApriBaseDiProva()
        Intrastat2019.basModulo.SalvaCliFor("DE", "12345", "ROSSI GMBH")
        If RegistroLeggibile Then File.WriteAllText(Registro, "DE129273398" & vbCrLf)
        Environment.SetEnvironmentVariable("INTRASTAT_REGISTRO_IVA", Registro)
        Dim m As Object = Predefinita("frmModello")
        m.CostruisciModello("C")
        m.RichiamaModelloEsistente(0, "C")
        For Each Codice As String() In {New String() {"DE", "129273398"}, New String() {"DE", "12345"}, New String() {"FR", "40303265045"}}
            m.AggiungiRiga(Membro(m, "rptcListaBis"), False, Codice(0), Codice(1), "100", "1", "84713000", "1", "0", "100", "E", "3", "DE", "MI", "Nessun controllo")
        Next
        Dim f As Object = Predefinita("frmVerificaVAT")
        f.ControlloVAT("1", m.Text, "Mensile", "1", "AZIENDA DI PROVA SRL", "C")
        f.Show()
        Dim Fine As Date = Now.AddSeconds(1)
        Do While Now < Fine
            Application.DoEvents()
        Loop
        Membro(f, "cmdRicontrolla").PerformClick()
        Return f
    End Function

    ' Le righe della lista degli errati: stato, codice, denominazione, motivo.
    Private Function Errati(ByVal f As Form) As String()
        Dim Righe As New List(Of String)
        Dim g As Janus.Windows.GridEX.GridEX = Membro(f, "rptcListaCodiciIVAErrati")
        For i As Integer = 0 To g.RowCount - 1
            g.Row = i
            Dim r As Janus.Windows.GridEX.GridEXRow = g.GetRow()
            Righe.Add(r.Cells(1).Value & " " & r.Cells(2).Value & " " & r.Cells(3).Value & " " & r.Cells(4).Value)
        Next
        Return Righe.ToArray
    End Function

    ' Preme "Stampa elenco" e lascia che l'anteprima disegni la pagina.
    Private Function Anteprima(ByVal f As Form) As Form
        Membro(f, "cmdStampa").PerformClick()
        Anteprima = Application.OpenForms.OfType(Of frmPrintPreview).Single
        Anteprima.Refresh()
        Application.DoEvents()
    End Function

    Private Sub Chiudi(ByVal f As Form)
        f.Close()
        Predefinita("frmModello").Dispose()
        Environment.SetEnvironmentVariable("INTRASTAT_REGISTRO_IVA", Nothing)
        Assert.Empty(Risposta.Messaggi)
        Risposta.Dispose()
    End Sub

    <Fact>
    Public Sub ElencaICodiciErratiConMotivoEDenominazioneERicontrolla()
        Dim f As Form = Controlla(True)
        Assert.Equal({"DE 12345 ROSSI GMBH Codice IVA formalmente errato.", "FR 40303265045  Codice IVA errato."}, Errati(f))
        Assert.Equal("Codici iva controllati: 3 Errati: 2 Corretti: 1", Membro(Predefinita("frmModello"), "lblControlloPIVA1").Text)
        Assert.Equal(Drawing.Color.Red, Membro(Predefinita("frmModello"), "lblControlloPIVA1").BackColor)

        File.AppendAllText(Registro, "FR40303265045" & vbCrLf)
        Membro(f, "cmdRicontrolla").PerformClick()
        Assert.Equal({"DE 12345 ROSSI GMBH Codice IVA formalmente errato."}, Errati(f))
        Assert.Equal("Codici iva controllati: 3 Errati: 1 Corretti: 2", Membro(Predefinita("frmModello"), "lblControlloPIVA1").Text)

        Anteprima(f).Close()
        Chiudi(f)
    End Sub

    ' Once it has drawn the list, Mono's preview leaves its hidden "Printing" form open; closed, the preview takes it away.
    <Fact>
    Public Sub AnteprimaChiusaNonLasciaFinestreAperte()
        Dim f As Form = Controlla(True)
        Anteprima(f).Close()
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(x) x.Name = "PrintingDialog")
        Chiudi(f)
    End Sub

    ' Mono's preview reuses the status controller that an earlier preview left on the document.
    <Fact>
    Public Sub SecondaAnteprimaDisegnaLaSuaPagina()
        Dim f As Form = Controlla(True)
        Dim Pagine As Integer = 0
        AddHandler DirectCast(Membro(f, "printDocument"), Drawing.Printing.PrintDocument).PrintPage, Sub() Pagine += 1
        For Volta As Integer = 1 To 2
            Anteprima(f).Close()
            Assert.Equal(Volta, Pagine)
        Next
        Chiudi(f)
    End Sub

    ' Mono closes no owned forms with their owner.
    <Fact>
    Public Sub AnteprimaSiChiudeConLaFinestraCheLaApre()
        Dim f As Form = Controlla(True)
        Anteprima(f)
        Chiudi(f)
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(x) TypeOf x Is frmPrintPreview OrElse x.Name = "PrintingDialog")
    End Sub

    <Fact>
    Public Sub ServizioNonDisponibileElencaLeRigheSuccessive()
        Dim f As Form = Controlla(False)
        Assert.Equal({"DE 129273398  Servizio non disponibile, riprovare più tardi", "DE 12345 ROSSI GMBH Codice IVA formalmente errato.",
                      "FR 40303265045  Servizio non disponibile, riprovare più tardi"}, Errati(f))
        Chiudi(f)
    End Sub

End Class
