Imports System.Reflection
Imports System.Windows.Forms

' Le regole proprie delle finestre dei righi INTRA: controlli per tipo di compilazione e periodicità,
' codice IVA, tasti negli importi, Dato() riempito dal salvataggio. Le finestre si aprono non modali come
' le prepara frmModello (Rigo, poi Show) e un timer risponde ai messaggi annotandone il testo.
Public Class DialoghiTests
    Implements IDisposable

    ''' <summary>
    ''' Texts of the message boxes the timer answers. Ok clears the list before each click, so its
    ''' result holds only that click's messages; other tests read it from the start of the test.
    ''' </summary>
    Private ReadOnly Messaggi As New List(Of String)
    ''' <summary>
    ''' The answer given to every message box. It is No unless a theory sets Yes or Cancel before
    ''' opening the form.
    ''' </summary>
    Private Risposta As DialogResult = DialogResult.No
    ''' <summary>
    ''' A Windows Forms timer ticks through the thread's message loop, so it still fires inside the
    ''' modal loop of a message box shown during PerformClick. That is how such a box gets answered
    ''' without blocking the test.
    ''' </summary>
    Private WithEvents Risponditore As New Timer With {.Interval = 50}
    ''' <summary>
    ''' The form under test, kept so that C can reach its controls and Dispose can close it.
    ''' </summary>
    Private Finestra As Form
    ''' <summary>
    ''' Read when the field is initialised, before the constructor switches to it-IT, so Dispose can
    ''' restore the caller's culture.
    ''' </summary>
    Private ReadOnly Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts with the Italian culture, a
    ''' fresh test database, empty Dato slots and a running responder.
    ''' </summary>
    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        ApriBaseDiProva()
        ' Every Dato slot is emptied, so a value saved by an earlier test cannot pass for this
        ' one. Tests read an empty Dato(1) as "nothing saved" and "1" as "saved".
        For i As Integer = 0 To UBound(basModulo.Dato)
            basModulo.Dato(i) = ""
        Next
        ' The timer starts last, once the database and Dato are ready.
        Risponditore.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' La finestra si chiude prima del timer: alla chiusura un campo può ancora mostrare un avviso.
        If Finestra IsNot Nothing Then Finestra.Dispose()
        ' The database closes only after both the form and the timer are gone. The variable is
        ' cleared so that only the VAT-check test sees the register path.
        Risponditore.Dispose()
        basModulo.Base.Close()
        Environment.SetEnvironmentVariable("INTRASTAT_REGISTRO_IVA", Nothing)
        Threading.Thread.CurrentThread.CurrentCulture = Cultura
    End Sub

    ''' <summary>
    ''' Message boxes are found by type name and their text is read from the non-public msgbox_text
    ''' field. Setting DialogResult closes the modal box and returns Risposta to the code that
    ''' showed it. Exit For handles one box per tick; a second box is answered on a later tick.
    ''' </summary>
    Private Sub Risponditore_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Risponditore.Tick
        For Each f As Form In Application.OpenForms
            If f.GetType.Name = "MessageBoxForm" Then
                Messaggi.Add(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                f.DialogResult = Risposta
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rigo must run before Show, with Modifica, CliFor and Ft passed late-bound in that order.
    ''' Show is non-modal, so control comes back to the test, which can fill fields and click.
    ''' </summary>
    Private Sub Apri(ByVal f As Form, Optional ByVal Modifica As Boolean = False, Optional ByVal CliFor As Boolean = False, Optional ByVal Ft As Boolean = False)
        Finestra = f
        CallByName(f, "Rigo", CallType.Method, Modifica, CliFor, Ft)
        f.Show()
    End Sub

    ''' <summary>
    ''' Controls are reached through Membro as properties, because Visual Basic exposes WithEvents
    ''' controls as properties.
    ''' </summary>
    Private Function C(ByVal Nome As String) As Object
        Return Membro(Finestra, Nome)
    End Function

    ' Preme Ok e restituisce i messaggi mostrati.
    Private Function Ok() As String
        ' PerformClick runs the Ok handler synchronously, and the timer answers any message inside
        ' it, so the list is complete on return. The result is the messages joined with " | ", or
        ' "" when none was shown.
        Messaggi.Clear()
        C("cmdOK").PerformClick()
        Return String.Join(" | ", Messaggi)
    End Function

    <Fact> Public Sub ImportiMutanoIlPuntoInVirgolaEScartanoIlMeno()
        ' Each pair is a form and its amount field. The forms are only constructed, never shown,
        ' and each is disposed after its check.
        Dim Campi = {(New frmINTRA2Bis, "txtDato10"), (New frmINTRA2Quater, "txtDato5"), (New frmINTRA2Quinquies, "txtDato9"), (New frmINTRA1Bis, "txtDato7"),
                     (New frmINTRA1Ter, "txtDato11"), (New frmINTRA2Ter, "txtDato9"), (New frmINTRA1Quater, "txtDato4"), (New frmINTRA1Quinquies, "txtDato8")}
        For Each Campo In Campi
            ' '.' must come back as ',' and '-' as ChrW(0), meaning the key is dropped.
            For Each Tasto In {("."c, ","c), ("-"c, ChrW(0))}
                Dim e As New KeyPressEventArgs(Tasto.Item1)
                ' OnKeyPress is protected, so it is called by reflection. Handlers may rewrite
                ' e.KeyChar, and the assertion reads it afterwards.
                GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Membro(Campo.Item1, Campo.Item2), {e})
                Assert.Equal(Tasto.Item2, e.KeyChar)
            Next
            Campo.Item1.Dispose()
        Next
    End Sub

    <Theory>
    <InlineData("Trimestrale", "Campo 'Stato' obbligatorio.")>
    <InlineData("Mensile solo dati statistici minore 20 milioni di euro", "Campo 'Natura Trans.' obbligatorio.")>
    <InlineData("Mensile solo dati statistici maggiore 20 milioni di euro", "Campo 'Cond. Cons.' obbligatorio.")>
    Public Sub Intra1BisRifiutaSecondoIlTipoDiCompilazione(ByVal Tipo As String, ByVal Atteso As String)
        ' Each compilation type makes a different field the first one reported missing. In the
        ' "maggiore" case, quantity, nomenclature, state and province are filled so that the check
        ' reaches Cond. Cons.
        Apri(New frmINTRA1Bis)
        C("cmbTipoCompilazione").Text = Tipo
        If Tipo.Contains("maggiore") Then
            C("txtDato5").Text = "1" : C("txtDato6").Text = "84713000" : C("txtDato12").Text = "DE" : C("txtDato13").Text = "MI"
        End If
        Assert.Equal(Atteso, Ok())
        ' Dato(1) becomes "1" only after a successful save, so an empty value shows that the
        ' refused row was not stored.
        Assert.Equal("", basModulo.Dato(1))
    End Sub

    <Fact> Public Sub Intra1BisModificaTieneIlTipoDiCompilazioneInDato14()
        ' Indices 0 to 14 are copied into Dato. Index 14 holds the compilation type, which must
        ' still be in Dato(14) after Ok.
        Dim Rigo() As String = {"", "", "", "", "1200", "1", "84713000", "10", "0", "1200", "", "0", "DE", "MI", "Mensile solo dati statistici minore 20 milioni di euro"}
        Array.Copy(Rigo, basModulo.Dato, Rigo.Length)
        Apri(New frmINTRA1Bis, Modifica:=True)
        ' In edit mode txtDato2 is disabled, so the existing value cannot be changed.
        Assert.False(C("txtDato2").Enabled)
        Assert.Equal("", Ok())
        Assert.Equal({"1", "1", "84713000", "10", "DE", "MI", Rigo(14)}, {basModulo.Dato(1), basModulo.Dato(5), basModulo.Dato(6), basModulo.Dato(7), basModulo.Dato(12), basModulo.Dato(13), basModulo.Dato(14)})
    End Sub

    <Theory>
    <InlineData(True, "Campo 'Mese' non valido.")>
    <InlineData(False, "Campo 'Trimestre' non valido.")>
    Public Sub TerChiedeMeseOTrimestreSecondoLaPeriodicita(ByVal Mensile As Boolean, ByVal Atteso As String)
        ' The row form reads the period option of the default frmModello, so it must be set before
        ' Apri. Checked (monthly) makes it ask for the month, unchecked for the quarter.
        Membro(Predefinita("frmModello"), "optPeriodo1").Checked = Mensile
        Apri(New frmINTRA1Ter)
        Assert.Equal(Atteso, Ok())
    End Sub

    <Fact> Public Sub Intra2TerValutaPerStatoSenzaEuroEImportoConSegno()
        Membro(Predefinita("frmModello"), "optPeriodo1").Checked = True
        Apri(New frmINTRA2Ter)
        ' PL is a state without the euro (see StatoConValutaEuro), so the first Ok must also
        ' require the foreign-currency amount.
        C("txtDato2").Value = 3 : C("txtDato5").Text = "PL" : C("txtDato6").Text = "1234567890" : C("cmbDato7").Text = "-" : C("txtDato8").Value = 150
        Assert.Equal("Campo 'Ammontare delle operazioni in valuta' obbligatorio.", Ok())
        C("txtDato9").Value = 640
        Assert.Equal("", Ok())
        Assert.Equal({"1", "3", "19", "-", "150", "640"}, {basModulo.Dato(1), basModulo.Dato(2), basModulo.Dato(4), basModulo.Dato(7), basModulo.Dato(8), basModulo.Dato(9)})
        ' The "-" sign on 150 makes the new amount handed back -150.
        Assert.Equal(-150.0, basModulo.DatoImportoNuovo)
    End Sub

    <Theory>
    <InlineData(DialogResult.No, "")>
    <InlineData(DialogResult.Yes, "1")>
    Public Sub CodiceIVAFormalmenteErratoChiedeSeContinuare(ByVal Scelta As DialogResult, ByVal Salvato As String)
        ' Set before opening so it answers "Continuare?". No leaves Dato(1) empty; Yes lets the
        ' save go on and Dato(1) becomes "1".
        Risposta = Scelta
        Apri(New frmINTRA1Quater)
        C("txtDato2").Text = "DE" : C("txtDato3").Text = "12AB" : C("txtDato4").Value = 500 : C("txtDato7").Text = "62011"
        ' StartsWith is used because, after Yes, other messages may follow the question in the
        ' joined text.
        Assert.StartsWith("Codice IVA formalmente errato. Continuare?", Ok())
        Assert.Equal(Salvato, basModulo.Dato(1))
    End Sub

    <Theory>
    <InlineData("129273398", "Codice IVA Corretto.")>
    <InlineData("123456789", "Codice IVA errato.")>
    Public Sub ControlloInLineaDelCodiceIVA(ByVal Codice As String, ByVal Atteso As String)
        ' The online check depends on this variable, here a file next to the test assembly.
        ' Dispose clears it. Messaggi is not cleared, so it holds every message since the
        ' constructor.
        Environment.SetEnvironmentVariable("INTRASTAT_REGISTRO_IVA", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "RegistroIVA.txt"))
        Apri(New frmINTRA1Bis)
        C("txtDato2").Text = "DE" : C("txtDato3").Text = Codice
        C("cmdControlloVAT").PerformClick()
        Assert.Equal(Atteso, String.Join(" | ", Messaggi))
    End Sub

    <Fact> Public Sub InserisciFatturaCopiaAcquirenteEFatturaEDataSoloConIlNumero()
        ' A Quinquies row with Modifica, CliFor and Ft all True. The form must copy state, VAT
        ' code and invoice number, leave the service and field 2 empty, and still save Dato(3) and
        ' the date Dato(10) unchanged.
        Dim Rigo() As String = {"", "", "999999", "19", "123", "1", "DE", "123456789", "900", "FT9", "05/03/19", "62011", "I - Istantanea", "A - Accredito", ""}
        Array.Copy(Rigo, basModulo.Dato, Rigo.Length)
        Apri(New frmINTRA1Quinquies, True, True, True)
        Assert.Equal({"DE", "123456789", "FT9", "", ""}, {C("txtDato6").Text, C("txtDato7").Text, C("txtDato9").Text, C("txtDato2").Text, C("txtDato11").Text})
        C("txtDato2").Text = "999998" : C("txtDato4").Text = "124" : C("txtDato5").Text = "2" : C("txtDato8").Value = 300
        C("txtDato11").Text = "62020" : C("cmbDato12").Text = "R - A più riprese" : C("cmbDato13").Text = "X - Altro"
        Assert.Equal("", Ok())
        Assert.Equal({"1", "19", "05/03/19", "62020"}, {basModulo.Dato(1), basModulo.Dato(3), basModulo.Dato(10), basModulo.Dato(11)})
    End Sub

    ' Annulla alla domanda "Salvare prima di uscire?" resta nella finestra del rigo.
    <Fact> Public Sub AnnullaAllaDomandaDiSalvareRestaNellaFinestra()
        ' Cancel is given to "Salvare prima di uscire?" for each of the eight row forms. Each form
        ' must show only that question and keep DialogResult None, meaning it stays open.
        Risposta = DialogResult.Cancel
        For Each f As Form In {New frmINTRA1Bis, New frmINTRA1Ter, New frmINTRA1Quater, New frmINTRA1Quinquies, New frmINTRA2Bis, New frmINTRA2Ter, New frmINTRA2Quater, New frmINTRA2Quinquies}
            Apri(f)
            Messaggi.Clear()
            C("cmdCancel").PerformClick()
            Assert.Equal({"Salvare prima di uscire?"}, Messaggi)
            Assert.Equal(DialogResult.None, f.DialogResult)
            f.Dispose()
        Next
    End Sub

    <Fact> Public Sub QuinquiesCodiceServizioDiSeiCifreFinoAl2017()
        Apri(New frmINTRA1Quinquies)
        C("txtDato2").Text = "999999" : C("txtDato4").Text = "123" : C("txtDato5").Text = "1"
        C("txtDato6").Text = "DE" : C("txtDato7").Text = "123456789" : C("txtDato9").Text = "7" : C("txtDato11").Text = "62011"
        ' With a 2017 date, the five-digit service code 62011 must be rejected.
        C("dtpDato10").Value = New Date(2017, 6, 15)
        Assert.Equal("Campo 'Codice servizio' errato.", Ok())
    End Sub

End Class
