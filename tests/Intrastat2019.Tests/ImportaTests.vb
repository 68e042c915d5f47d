Imports System.Reflection
Imports System.Windows.Forms

' Importazione degli elenchi da file CSV (frmImportaCSV) nella dichiarazione aperta in frmModello.
Public Class ImportaTests

    ''' <summary>
    ''' A new directory per test instance, named by a 32-hex-digit GUID, so CSV files of different
    ''' tests cannot collide.
    ''' </summary>
    Private ReadOnly Cartella As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"))).FullName

    ''' <summary>
    ''' The 13 semicolon-separated column titles of the INTRA-1 bis layout, used as the optional
    ''' first line.
    ''' </summary>
    Private Const Intestazione As String = "C01 PROGRESSIVO;C02 STATO;C03 CODICE IVA;C04 AMMONTARE EURO;C05 NATURA TRANS;C06 NOMENCLATURA;C07 MASSA NETTA;C08 UNITA SUPPLEMENTARI;C09 VAL STAT EURO;C10 CON CONS;C11 MODO TRASP;C12 PAESE DEST;C13 PROV ORIG"

    ' Base di prova, frmModello come INTRA-1 e frmImportaCSV aperta sopra.
    Private Function Apri() As Form
        ' The database must be open before frmModello builds the INTRA-1 model ("C"). Recalling ID
        ' 0 gives it an empty declaration, which the import then fills.
        ApriBaseDiProva()
        Predefinita("frmModello").CostruisciModello("C")
        Predefinita("frmModello").RichiamaModelloEsistente(0, "C")
        Apri = Predefinita("frmImportaCSV")
        Apri.Show()
    End Function

    ''' <summary>
    ''' The file is rewritten for each call. The responder is created before the click, so the file
    ''' dialog opened by cmdImporta gets the path typed in. It is returned after Dispose, so its
    ''' Messaggi stay readable while its timer is stopped.
    ''' </summary>
    Private Function Importa(ByVal Testo As String, ByVal EscludiPrimaRiga As Boolean) As RispostaDialoghi
        Dim f As Form = Apri()
        Dim Csv As String = Path.Combine(Cartella, "elenco.csv")
        File.WriteAllText(Csv, Testo)
        Membro(f, "optModello1").Checked = True
        ' With the box unchecked, the first line is imported as a row.
        Membro(f, "chkIntestazioneSuPrimaRigaCSV").Checked = EscludiPrimaRiga
        Importa = New RispostaDialoghi(Csv)
        Membro(f, "cmdImporta").PerformClick()
        Importa.Dispose()
        f.Close()
    End Function

    <Theory>
    <InlineData(True, 2)>
    <InlineData(False, 3)>
    Public Sub ImportaRiempieLaGrigliaConRigheETotali(ByVal EscludiPrimaRiga As Boolean, ByVal Righe As Integer)
        ' The second row has a state with a space, a VAT code with dots and a hyphen, a
        ' nomenclature with dots and empty supplementary units. Excluding the header gives 2 rows;
        ' keeping it gives 3, and the total stays 1000 + 500 = 1500 either way.
        Dim r As RispostaDialoghi = Importa(Intestazione & vbCrLf & "1;DE;123456789;1000;1;84713000;12;0;1000;E;3;DE;MI" & vbCrLf &
                                            "2;F R;12.345.678-901;500;1;8471.30.00;5;;500;E;3;FR;MI" & vbCrLf, EscludiPrimaRiga)
        Dim m As Form = Predefinita("frmModello")
        Assert.Contains("Importazione terminata.", r.Messaggi)
        Assert.Equal(Righe, Membro(m, "rptcListaBis").RowCount)
        Assert.Equal(CStr(Righe), Membro(m, "lblBisNR").Text)
        Assert.Equal("1500", Membro(m, "lblBisAmmontare").Text)
        m.Dispose()
    End Sub

    <Fact>
    Public Sub UnFileConColonneInPiuOInMenoERifiutato()
        ' Un elenco INTRA-1 quinquies (14 colonne) importato come bis (13).
        Dim r As RispostaDialoghi = Importa("1;12345;19;123456;1;DE;123456789;1000;F1;01/02/19;62011;I;B;DE" & vbCrLf, False)
        ' The message counts the 14 fields found against the 13 required, and no row reaches the
        ' grid.
        Assert.Contains("Nel file sono presenti 14 colonne invece che le 13 richieste. File non conforme.", r.Messaggi)
        Assert.Equal(0, Membro(Predefinita("frmModello"), "rptcListaBis").RowCount)
        Predefinita("frmModello").Dispose()
    End Sub

    ' Un importo oltre il Long porta alla gestione degli errori: chi sceglie di fermarsi ritrova la finestra usabile.
    <Fact>
    Public Sub ErroreFermatoRestituisceLaFinestra()
        ' The same steps as Importa, done by hand so the responder can answer No and be checked
        ' inside Using.
        Dim f As Form = Apri()
        Dim Csv As String = Path.Combine(Cartella, "elenco.csv")
        ' A 20-digit amount, beyond the 19 digits of the Long range.
        File.WriteAllText(Csv, "1;DE;123456789;99999999999999999999;1;84713000;12;0;1000;E;3;DE;MI" & vbCrLf)
        Membro(f, "optModello1").Checked = True
        Membro(f, "chkIntestazioneSuPrimaRigaCSV").Checked = False
        Using r As New RispostaDialoghi(Csv) With {.Risposta = DialogResult.No}
            Membro(f, "cmdImporta").PerformClick()
            ' Single means the error question is the only message shown.
            Assert.EndsWith("Proseguire l'operazione?", r.Messaggi.Single)
        End Using
        ' After stopping on the error, the form must be enabled again and no longer show the wait
        ' cursor.
        Assert.True(f.Enabled And Not f.UseWaitCursor)
        f.Close()
        Predefinita("frmModello").Dispose()
    End Sub

    <Fact>
    Public Sub GeneraFileDiEsempioScriveLIntestazioneDiOgniModello()
        Dim f As Form = Apri()
        ' Expected column counts, indexed in the order of optModello1 to optModello8.
        Dim Colonne() As Integer = {13, 11, 10, 14, 15, 12, 11, 15}
        For i As Integer = 0 To 7
            Dim Csv As String = Path.Combine(Cartella, "esempio" & i & ".csv")
            Membro(f, "optModello" & (i + 1)).Checked = True
            ' No variable is needed here; the responder only types the path into the save dialog
            ' and confirms it.
            Using New RispostaDialoghi(Csv)
                Membro(f, "cmdGeneraFileEsempio").PerformClick()
            End Using
            ' Splitting on ';' gives one field per column title, and the first must be the
            ' progressive number.
            Dim Campi() As String = File.ReadAllText(Csv).Split(";"c)
            Assert.Equal(Colonne(i), Campi.Length)
            Assert.Equal("C01 PROGRESSIVO", Campi(0))
        Next
        f.Close()
        Predefinita("frmModello").Dispose()
    End Sub

    <Fact>
    Public Sub SoloGliStatiConMonetaPropriaNonHannoLEuro()
        ' DE uses the euro; PL does not, and neither does the lowercase code "gb".
        Assert.True(Intrastat2019.basModulo.StatoConValutaEuro("DE"))
        Assert.False(Intrastat2019.basModulo.StatoConValutaEuro("PL"))
        Assert.False(Intrastat2019.basModulo.StatoConValutaEuro("gb"))
    End Sub

End Class

''' <summary>
''' Aiuto dei test di importazione, verifica e file telematico: apre basModulo.Base su un file dati
''' nuovo con l'azienda di prova; le istanze predefinite dei moduli (My.Forms) e i loro controlli.
''' </summary>
Friend Module AiutoProve

    Private Const Tutti As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' Each call opens a fresh data file on a new connection and sets the test company.
    ''' InsRigoDaImportazione is reset to False so that a value left by an earlier test does not
    ''' carry over.
    ''' </summary>
    Friend Sub ApriBaseDiProva()
        Intrastat2019.basModulo.Base = New ADODB.Connection
        Intrastat2019.basModulo.Base.Open(NuovoFileDati())
        Intrastat2019.basModulo.CodAnaAzienda = CodiceAziendaProva
        ' Reset so that an earlier test's value cannot reach the next one.
        Intrastat2019.basModulo.InsRigoDaImportazione = False
    End Sub

    ''' <summary>
    ''' My.Forms is reached through the project's non-public My.MyProject type. Its properties
    ''' return the default instance of a form and create a new one when it is absent or disposed,
    ''' which is why tests can dispose frmModello and ask for it again.
    ''' </summary>
    Friend Function Predefinita(ByVal Nome As String) As Object
        Dim Forms As Object = GetType(Intrastat2019.basModulo).Assembly.GetType("Intrastat2019.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Return Membro(Forms, Nome)
    End Function

    ''' <summary>
    ''' Public and non-public instance properties are both searched. A name with no matching
    ''' property makes GetProperty return Nothing, and the call then throws NullReferenceException.
    ''' </summary>
    Friend Function Membro(ByVal o As Object, ByVal Nome As String) As Object
        Return o.GetType.GetProperty(Nome, Tutti).GetValue(o)
    End Function

End Module

''' <summary>
''' Finché esiste, risponde da sola ai messaggi e alle finestre di dialogo modali (preme il
''' pulsante predefinito), così che nessun test resti fermo; nelle finestre di scelta file scrive
''' prima NomeFile. Raccoglie i testi dei messaggi mostrati.
''' </summary>
Friend Class RispostaDialoghi
    Implements IDisposable

    ''' <summary>
    ''' A timer on the test thread, ticking every 100 ms while the instance lives.
    ''' </summary>
    Private WithEvents Orologio As New Timer With {.Interval = 100}
    Private ReadOnly NomeFile As String
    Public ReadOnly Messaggi As New List(Of String)
    ' Se impostata, la risposta data ai messaggi al posto del pulsante predefinito.
    Public Risposta As DialogResult = DialogResult.None

    Public Sub New(Optional ByVal NomeFile As String = Nothing)
        Me.NomeFile = NomeFile
        Orologio.Start()
    End Sub

    ''' <summary>
    ''' The open forms are copied to a list first, because a click can close forms while the loop
    ''' runs. Forms owned by another thread, non-modal forms and forms without an accept button are
    ''' skipped.
    ''' </summary>
    Private Sub Orologio_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Orologio.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.InvokeRequired OrElse Not f.Modal OrElse f.AcceptButton Is Nothing Then Continue For
            Dim Testo As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If Testo IsNot Nothing Then Messaggi.Add(Testo.GetValue(f))
            ' Only message boxes, recognised by msgbox_text, get Risposta. Other dialogs, and
            ' message boxes when Risposta is None, are accepted with their default button.
            If Testo IsNot Nothing AndAlso Risposta <> DialogResult.None Then
                f.DialogResult = Risposta
                Continue For
            End If
            ' The file-name box is taken to be the first control of exact type ComboBox that
            ' allows typing. It is filled only when a name was given.
            Dim Nome As ComboBox = f.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
            If Nome IsNot Nothing AndAlso NomeFile IsNot Nothing Then Nome.Text = NomeFile
            f.AcceptButton.PerformClick()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Orologio.Dispose()
    End Sub

End Class
