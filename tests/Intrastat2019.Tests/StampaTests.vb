Imports System.Windows.Forms
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

' La stampa in PDF di una dichiarazione con la libreria DllModelli2019 (clsCreaModelli).
Public Class StampaTests

    ''' <summary>
    ''' Template folder copied beside the test binaries. Tests pass it to Stampa as the folder that
    ''' IniziaStampa reads its templates from.
    ''' </summary>
    Private ReadOnly Modelli As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Modelli")

    ''' <summary>
    ''' Un file dati con una dichiarazione di Tipo con Righe(s) righe nella sezione s (0 bis ... 3 quinquies);
    ''' l'ammontare in euro della riga n della sezione s e' 101 * (s + 1) * n.
    ''' </summary>
    Private Function Dichiarazione(Tipo As String, Righe() As Integer, ByRef Id As String) As String
        ' The function's result is the Jet connection string of a fresh data file. The same string
        ' opens the file here and is returned for Stampa to use as Connessione.
        Dichiarazione = NuovoFileDati()
        Dim Db As New ADODB.Connection
        Db.Open(Dichiarazione)
        Dim Rs As New ADODB.Recordset
        Rs.Open("SELECT * FROM M_INTRA_FRONTESPIZIO", Db, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Rs.AddNew()
        ' These counters and totals are set to 0 and never recomputed from Righe, so the header
        ' row always starts with zeros in them.
        For Each Campo As String In {"NRIGHE1", "AMMONTARERIGHE1", "NRIGHE2", "AMMONTARERIGHE2", "NRIGHE3", "AMMONTARERIGHE3", "NRIGHE4", "AMMONTARERIGHE4", "NRIFERIMENTO", "Persona"}
            Rs(Campo).Value = 0
        Next
        Dim Campi() As String = {"CodiceAna", "RagioneSociale", "PartitaIVA", "TIPO", "ANNO", "PERIODICITA", "PERIODO", "Nome", "DelegatoRagioneSociale", "DelegatoPartitaIVA", "CONTENUTOELENCHI", "CASIPARTICOLARI"}
        ' Valori matches Campi by index. For example, Tipo lands in TIPO, and the year,
        ' periodicity and period are fixed to "19", "M" and "03".
        Dim Valori() As String = {CodiceAziendaProva, "AZIENDA DI PROVA SRL", "12345678903", Tipo, "19", "M", "03", "", "", "", "", ""}
        For i As Integer = 0 To Campi.Length - 1
            Rs(Campi(i)).Value = Valori(i)
        Next
        Rs.Update()
        ' The key is read after Update so the new row's ID is available. It goes back through the
        ' ByRef Id and becomes the ID of every section row below.
        Id = Rs("ID").Value
        Rs.Close()
        Dim Sezioni() As String = {"BIS", "TER", "QUATER", "QUINQUIES"}
        For s As Integer = 0 To 3
            ' Tipo "C" picks the M_INTRA_1_ tables and any other value picks M_INTRA_2_. For
            ' example, Tipo "A" with s = 3 opens M_INTRA_2_QUINQUIES.
            Rs.Open("SELECT * FROM M_INTRA_" & If(Tipo = "C", "1_", "2_") & Sezioni(s), Db, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' Righe needs at least four elements, and a count of 0 leaves that section empty.
            For n As Integer = 1 To Righe(s)
                Rs.AddNew()
                For c As Integer = 0 To Rs.Fields.Count - 1
                    Dim Nome As String = Rs.Fields(c).Name
                    ' Only fields named C followed by two digits are filled. For example, with s =
                    ' 2 and n = 2, AMMONTAREEURO gets 101 * 3 * 2 = 606 and NUMEROFT gets
                    ' "FATTURA-00002". Every other such field gets "7".
                    If Nome Like "C##*" Then Rs(c).Value = If(Nome Like "*AMMONTAREEURO", 101 * (s + 1) * n,
                        If(Nome Like "*NUMEROFT", "FATTURA-" & Format(n, "00000"), If(Nome Like "*DATAFT", New Date(2019, 3, 10), "7")))
                Next
                ' C01PROGRESSIVO also matched "C##*" and got "7" in the loop, so it is overwritten
                ' here with the row number.
                Rs("ID").Value = Id : Rs("C01PROGRESSIVO").Value = n
                Rs("ANNO").Value = "19" : Rs("PERIODICITA").Value = "M" : Rs("PERIODO").Value = "03"
                Rs.Update()
            Next
            Rs.Close()
        Next
        Db.Close()
    End Function

    ''' <summary>
    ''' IniziaStampa e, se riesce, StampaDefinitivamente; restituisce il testo di ogni pagina del PDF.
    ''' La data (frmData.ShowDialog) e i messaggi si confermano con un timer di questo thread.
    ''' </summary>
    Private Function Stampa(Connessione As String, Id As String, Cartella As String, ByRef Riuscita As Boolean) As String()
        ' Makes sure TEMP is not empty before the library runs, falling back to the system temp
        ' path.
        If Environ("TEMP") = "" Then Environment.SetEnvironmentVariable("TEMP", Path.GetTempPath())
        ' The timer fires on this thread while a modal dialog runs its message loop. Every 200 ms
        ' it clicks each open form's AcceptButton, or closes the form if it has none, so dialogs
        ' never block the test.
        Dim Conferma As New Timer With {.Interval = 200}
        AddHandler Conferma.Tick, Sub()
                                      ' ToArray takes a snapshot first, because closing forms
                                      ' changes OpenForms while the loop walks it.
                                      For Each Finestra As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                          If Finestra.AcceptButton IsNot Nothing Then Finestra.AcceptButton.PerformClick() Else Finestra.Close()
                                      Next
                                  End Sub
        Conferma.Start()
        Dim FilePdf As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".pdf")
        Dim Libreria As New DllModelli2019.clsCreaModelli
        Riuscita = Libreria.IniziaStampa(Cartella, Id, Connessione)
        ' No PDF is written unless IniziaStampa reports success.
        If Riuscita Then Libreria.StampaDefinitivamente(FilePdf)
        Conferma.Stop()
        ' A missing PDF yields an empty array, which the test without a template relies on.
        If Not File.Exists(FilePdf) Then Return {}
        Using Documento As PdfDocument = PdfReader.Open(FilePdf, PdfDocumentOpenMode.ReadOnly)
            ' Each page's content streams are merged, unfiltered and decoded as UTF-8, giving one
            ' string per page so Assert.Contains can find literal text. Page 0 is the
            ' frontispiece.
            Stampa = Documento.Pages.Cast(Of PdfPage).Select(Function(P) Text.Encoding.UTF8.GetString(P.Contents.CreateSingleContent().Stream.UnfilteredValue)).ToArray()
        End Using
        File.Delete(FilePdf)
    End Function

    <Fact> Public Sub Intra1StampaFrontespizioEOgniSezione()
        Dim Id As String = ""
        Dim Pagine() As String = Stampa(Dichiarazione("C", {1, 1, 1, 1}, Id), Id, Modelli, True)
        Assert.Equal(5, Pagine.Length)
        Assert.Contains("AZIENDA DI PROVA SRL", Pagine(0))
        Assert.Contains(Format(Today, "dd/MM/yyyy"), Pagine(0))
        For s As Integer = 1 To 4
            ' Page s shows the single row of section s - 1. For example, page 3 must contain 101 *
            ' 3 = "303".
            Assert.Contains(CStr(101 * s), Pagine(s))
        Next
    End Sub

    <Fact> Public Sub Intra2StampaOgniSezioneEDaUndiciRigheUnaSecondaPagina()
        Dim Id As String = ""
        ' Eleven rows in the last section make it take two pages, so six in all.
        Dim Pagine() As String = Stampa(Dichiarazione("A", {1, 1, 1, 11}, Id), Id, Modelli, True)
        Assert.Equal(6, Pagine.Length)
        Assert.Contains("AZIENDA DI PROVA SRL", Pagine(0))
        For s As Integer = 1 To 3
            Assert.Contains(CStr(101 * s), Pagine(s))
        Next
        ' Le prime dieci righe, anche i numeri di fattura lunghi (scritti piu' piccoli), poi l'undicesima.
        For n As Integer = 1 To 10
            Assert.Contains("FATTURA-" & Format(n, "00000"), Pagine(4))
        Next
        Assert.DoesNotContain("FATTURA-00011", Pagine(4))
        Assert.Contains("FATTURA-00011", Pagine(5))
    End Sub

    <Fact> Public Sub SenzaUnModelloIniziaStampaRestituisceFalse()
        Dim FileDati As String = ""
        Dim Connessione As String = NuovoFileDati(FileDati)
        Dim Cartella As String = Path.Combine(Path.GetDirectoryName(FileDati), "Modelli")
        Directory.CreateDirectory(Cartella)
        ' Copies every template except AllegatoX.pdf, so IniziaStampa has one template missing.
        For Each Modello As String In Directory.GetFiles(Modelli).Where(Function(f) Not f.EndsWith("AllegatoX.pdf"))
            File.Copy(Modello, Path.Combine(Cartella, Path.GetFileName(Modello)))
        Next
        ' Riuscita starts as True, so the assertion proves that Stampa set it to False.
        Dim Riuscita As Boolean = True
        Assert.Empty(Stampa(Connessione, "1", Cartella, Riuscita))
        Assert.False(Riuscita)
    End Sub

End Class
