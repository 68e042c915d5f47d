Imports System.Reflection
Imports System.Windows.Forms

' Importazione degli elenchi da file CSV (frmImportaCSV) nella dichiarazione aperta in frmModello.
Public Class ImportaTests

    Private ReadOnly Cartella As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"))).FullName

    Private Const Intestazione As String = "C01 PROGRESSIVO;C02 STATO;C03 CODICE IVA;C04 AMMONTARE EURO;C05 NATURA TRANS;C06 NOMENCLATURA;C07 MASSA NETTA;C08 UNITA SUPPLEMENTARI;C09 VAL STAT EURO;C10 CON CONS;C11 MODO TRASP;C12 PAESE DEST;C13 PROV ORIG"

    ' Base di prova, frmModello come INTRA-1 e frmImportaCSV aperta sopra.
    Private Function Apri() As Intrastat2019.frmImportaCSV
        ApriBaseDiProva()
        Moduli.frmModello.CostruisciModello("C")
        Moduli.frmImportaCSV.Show()
        Return Moduli.frmImportaCSV
    End Function

    Private Function Importa(ByVal Testo As String, ByVal EscludiPrimaRiga As Boolean) As RispostaDialoghi
        Dim f As Intrastat2019.frmImportaCSV = Apri()
        Dim Csv As String = Path.Combine(Cartella, "elenco.csv")
        File.WriteAllText(Csv, Testo)
        f.optModello1.Checked = True
        f.chkIntestazioneSuPrimaRigaCSV.Checked = EscludiPrimaRiga
        Importa = New RispostaDialoghi(Csv)
        f.cmdImporta.PerformClick()
        Importa.Dispose()
        f.Close()
    End Function

    <Theory>
    <InlineData(True, 2)>
    <InlineData(False, 3)>
    Public Sub ImportaRiempieLaGrigliaConRigheETotali(ByVal EscludiPrimaRiga As Boolean, ByVal Righe As Integer)
        Dim r As RispostaDialoghi = Importa(Intestazione & vbCrLf & "1;DE;123456789;1000;1;84713000;12;0;1000;E;3;DE;MI" & vbCrLf &
                                            "2;F R;12.345.678-901;500;1;8471.30.00;5;;500;E;3;FR;MI" & vbCrLf, EscludiPrimaRiga)
        Dim m As Intrastat2019.frmModello = Moduli.frmModello
        Assert.Contains("Importazione terminata.", r.Messaggi)
        Assert.Equal(Righe, m.rptcListaBis.RowCount)
        Assert.Equal(CStr(Righe), m.lblBisNR.Text)
        Assert.Equal(Intrastat2019.basModulo.ArrotondaImporto("1500"), m.lblBisAmmontare.Text)
        m.Dispose()
    End Sub

    <Fact>
    Public Sub UnFileConColonneInPiuORMenoERifiutato()
        Dim r As RispostaDialoghi = Importa("1;DE;123456789;1000;1;84713000;12;0;1000;E;3;DE" & vbCrLf, False)
        Assert.Contains("Nel file sono presenti 12 colonne invece che le 13 richieste. File non conforme.", r.Messaggi)
        Assert.Equal(0, Moduli.frmModello.rptcListaBis.RowCount)
        Moduli.frmModello.Dispose()
    End Sub

    <Fact>
    Public Sub GeneraFileDiEsempioScriveLIntestazioneDiOgniModello()
        Dim f As Intrastat2019.frmImportaCSV = Apri()
        Dim Opzioni() As RadioButton = {f.optModello1, f.optModello2, f.optModello3, f.optModello4, f.optModello5, f.optModello6, f.optModello7, f.optModello8}
        Dim Colonne() As Integer = {13, 11, 10, 14, 15, 12, 11, 15}
        For i As Integer = 0 To 7
            Dim Csv As String = Path.Combine(Cartella, "esempio" & i & ".csv")
            Opzioni(i).Checked = True
            Using New RispostaDialoghi(Csv)
                f.cmdGeneraFileEsempio.PerformClick()
            End Using
            Dim Campi() As String = File.ReadAllText(Csv).Split(";"c)
            Assert.Equal(Colonne(i), Campi.Length)
            Assert.Equal("C01 PROGRESSIVO", Campi(0))
        Next
        f.Close()
        Moduli.frmModello.Dispose()
    End Sub

    <Fact>
    Public Sub SoloGliStatiConMonetaPropriaNonHannoLEuro()
        Assert.True(Intrastat2019.basModulo.StatoConValutaEuro("DE"))
        Assert.False(Intrastat2019.basModulo.StatoConValutaEuro("PL"))
        Assert.False(Intrastat2019.basModulo.StatoConValutaEuro("gb"))
    End Sub

End Class

''' <summary>
''' Aiuto dei test di H-EXTRA: apre basModulo.Base su un file dati nuovo con l'azienda di prova.
''' Moduli sono le istanze predefinite dei moduli del programma (per thread, come My.Forms).
''' </summary>
Friend Module ProvaExtra

    Friend ReadOnly Property Moduli As Global.Intrastat2019.My.MyProject.MyForms
        Get
            Return Global.Intrastat2019.My.MyProject.Forms
        End Get
    End Property

    Friend Sub ApriBaseDiProva()
        Intrastat2019.basModulo.Base = New ADODB.Connection
        Intrastat2019.basModulo.Base.Open(NuovoFileDati())
        Intrastat2019.basModulo.CodAnaAzienda = CodiceAziendaProva
    End Sub

End Module

''' <summary>
''' Finché esiste, risponde da sola ai messaggi e alle finestre di dialogo modali (preme il
''' pulsante predefinito), così che nessun test resti fermo; nelle finestre di scelta file scrive
''' prima NomeFile. Raccoglie i testi dei messaggi mostrati.
''' </summary>
Friend Class RispostaDialoghi
    Implements IDisposable

    Private WithEvents Orologio As New Timer With {.Interval = 100}
    Private ReadOnly NomeFile As String
    Public ReadOnly Messaggi As New List(Of String)

    Public Sub New(Optional ByVal NomeFile As String = Nothing)
        Me.NomeFile = NomeFile
        Orologio.Start()
    End Sub

    Private Sub Orologio_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Orologio.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not f.Modal OrElse f.AcceptButton Is Nothing Then Continue For
            Dim Testo As FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If Testo IsNot Nothing Then Messaggi.Add(Testo.GetValue(f))
            Dim Nome As ComboBox = f.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
            If Nome IsNot Nothing AndAlso NomeFile IsNot Nothing Then Nome.Text = NomeFile
            f.AcceptButton.PerformClick()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Orologio.Dispose()
    End Sub

End Class
