Imports System.Reflection
Imports System.Windows.Forms
Imports Janus.Windows.GridEX

' L'editor delle dichiarazioni (frmModello) come lo usa il programma: istanze predefinite, comandi dati al
' gestore dei comandi. Un timer fa da utente: compila e salva la finestra del rigo aperta dal comando
' (come il suo Ok, senza i controlli, provati in DialoghiTests) e risponde Risposta ai messaggi.
Public Class ModelloTests
    Implements IDisposable

    ''' <summary>
    ''' Public and non-public instance members, for the handlers, Salva and the form controls.
    ''' </summary>
    Private Const Tutti As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
    ''' <summary>
    ''' Every 50 ms, answers message boxes and fills and saves the row form opened by a command.
    ''' </summary>
    Private WithEvents Pilota As New Timer With {.Interval = 50}
    ''' <summary>
    ''' Filler for the next modal row form. The tick takes it and sets it to Nothing, so Inserisci
    ''' can prove that a form was really opened.
    ''' </summary>
    Private Compila As Action(Of Form)
    ''' <summary>
    ''' Answer to every message box. Yes confirms deletions, saves on exit and the like.
    ''' </summary>
    Private Risposta As DialogResult = DialogResult.Yes
    Private ReadOnly Messaggi As New List(Of String)
    Private ReadOnly Cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private M As Form

    ''' <summary>
    ''' Same setup as ApriBaseDiProva: a fresh data file, the test company and InsRigoDaImportazione
    ''' reset, then the driver timer.
    ''' </summary>
    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        basModulo.Base = New ADODB.Connection
        basModulo.Base.Open(NuovoFileDati())
        basModulo.CodAnaAzienda = CodiceAziendaProva
        basModulo.InsRigoDaImportazione = False
        Pilota.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Every form still open is disposed before the timer stops, so no modal loop outlives the
        ' test. The list copy is needed because Dispose removes forms from OpenForms.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
        Pilota.Dispose()
        basModulo.Base.Close()
        Threading.Thread.CurrentThread.CurrentCulture = Cultura
    End Sub

    ''' <summary>
    ''' Message boxes come first. Otherwise the first modal form is taken as the row dialog: it is
    ''' filled by Compila, saved through its private Salva (skipping Ok's checks), then closed and
    ''' disposed. Exit For handles one form per tick.
    ''' </summary>
    Private Sub Pilota_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Pilota.Tick
        For Each f As Form In Application.OpenForms
            If f.GetType.Name = "MessageBoxForm" Then
                Messaggi.Add(f.GetType.GetField("msgbox_text", Tutti).GetValue(f))
                f.DialogResult = Risposta
                Exit For
            ElseIf f.Modal Then
                Dim Azione As Action(Of Form) = Compila
                Compila = Nothing
                Try
                    Azione(f)
                    f.GetType.GetMethod("Salva", Tutti).Invoke(f, Nothing)
                    f.Close()
                    f.Dispose()
                Finally
                    ' If filling or saving fails and the form is still alive, Cancel ends its
                    ' modal loop, so the command returns and the test does not hang.
                    If Not f.IsDisposed AndAlso f.DialogResult = DialogResult.None Then f.DialogResult = DialogResult.Cancel
                End Try
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' A shared copy of AiutoProve's lookup, typed for this class.
    ''' </summary>
    Private Shared Function Membro(ByVal o As Object, ByVal Nome As String) As Object
        Return o.GetType.GetProperty(Nome, Tutti).GetValue(o)
    End Function

    ''' <summary>
    ''' Same My.Forms route as Predefinita in AiutoProve, so disposed forms come back as new default
    ''' instances.
    ''' </summary>
    Private Shared Function Predefinita(ByVal Nome As String) As Form
        Return Membro(GetType(frmTabelle).Assembly.GetType("Intrastat2019.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Nome)
    End Function

    Private Function C(ByVal Nome As String) As Object
        Return Membro(M, Nome)
    End Function

    ''' <summary>
    ''' The model must be built for Tipo before a declaration is recalled. ID 0 means a new one;
    ''' otherwise a saved ID. Scheda then selects the tab: 0 is the front page, 1 to 4 the sections.
    ''' </summary>
    Private Sub Apri(ByVal Tipo As String, Optional ByVal ID As Long = 0, Optional ByVal Scheda As Integer = 0)
        M = Predefinita("frmModello")
        CallByName(M, "CostruisciModello", CallType.Method, Tipo)
        CallByName(M, "RichiamaModelloEsistente", CallType.Method, ID, Tipo)
        C("tabModello").SelectedIndex = Scheda
    End Sub

    ''' <summary>
    ''' A toolbar click is simulated by calling the private command handler with the command keyed
    ''' Chiave. The handler runs synchronously, and any row dialog or message it opens modally is
    ''' served by Pilota before it returns.
    ''' </summary>
    Private Sub Comando(ByVal Chiave As String)
        Messaggi.Clear()
        M.GetType.GetMethod("uiCommandManagerStandard_CommandClick", Tutti).Invoke(M, {M, New Janus.Windows.UI.CommandBars.CommandEventArgs(C("uiCommandManagerStandard").Commands(Chiave))})
    End Sub

    Private Function Griglia(ByVal Scheda As Integer) As GridEX
        ' Tab 0 holds no list, hence the empty name. Tabs 1 to 4 map to bis, ter, quater and
        ' quinquies.
        Return C({"", "rptcListaBis", "rptcListaTer", "rptcListaQuater", "rptcListaQuinquies"}(Scheda))
    End Function

    ' Il rigo come lo scrive l'utente: stato e codice IVA (se vuoti), importo, segno del Ter, numero fattura.
    Private Function Rigo(ByVal Importo As Long, Optional ByVal Segno As String = "+", Optional ByVal Fattura As String = "") As Action(Of Form)
        Return Sub(f)
                   Dim Ter As Boolean = f.Name.Contains("Ter"), Quinquies As Boolean = f.Name.Contains("Quinquies")
                   ' State field number: 5 on Ter forms, 6 on Quinquies, 2 otherwise. The VAT code
                   ' is always the next field.
                   Dim n As Integer = If(Ter, 5, If(Quinquies, 6, 2))
                   ' + binds before &, so this is field n+1. State and code are filled only when
                   ' empty, so values copied in by the row commands are kept.
                   If Membro(f, "txtDato" & n).Text = "" Then Membro(f, "txtDato" & n).Text = "DE" : Membro(f, "txtDato" & n + 1).Text = "123456789"
                   Membro(f, "txtDato" & If(Ter Or Quinquies, 8, 4)).Value = Importo
                   If Ter Then Membro(f, "cmbDato7").Text = Segno
                   ' Invoice field: 9 for Quinquies, otherwise 5, plus 1 on INTRA-2 forms. For
                   ' example, frmINTRA2Quater gives 6 and frmINTRA2Quinquies gives 10.
                   If Fattura <> "" Then Membro(f, "txtDato" & If(Quinquies, 9, 5) + If(f.Name.StartsWith("frmINTRA2"), 1, 0)).Text = Fattura
               End Sub
    End Function

    Private Sub Inserisci(ByVal Importo As Long, Optional ByVal Segno As String = "+", Optional ByVal Chiave As String = "cmdInserisci", Optional ByVal Fattura As String = "")
        Compila = Rigo(Importo, Segno, Fattura)
        Comando(Chiave)
        ' Still set means no modal form was opened by the command.
        Assert.Null(Compila)
    End Sub

    ''' <summary>
    ''' Returns the first field of the first record, so it is meant for a single COUNT query.
    ''' </summary>
    Private Shared Function Conta(ByVal Sql As String) As Integer
        Dim rs As New ADODB.Recordset
        rs.Open(Sql, basModulo.Base)
        Conta = rs(0).Value
        rs.Close()
    End Function

    <Theory>
    <InlineData("C", "Modello INTRA-1 Anno 2019", "Mod. INTRA-1 Quater", "Acquirente - Stato")>
    <InlineData("A", "Modello INTRA-2 Anno 2019", "Mod. INTRA-2 Quater", "Fornitore - Stato")>
    Public Sub NuovoModelloPerTipo(ByVal Tipo As String, ByVal Titolo As String, ByVal Scheda3 As String, ByVal Colonna1 As String)
        ' "C" gives INTRA-1 and "A" gives INTRA-2. The month proposed is the previous month, so in
        ' January "MM" gives "12".
        Apri(Tipo)
        Assert.Equal({Titolo, Scheda3, Colonna1}, {M.Text, C("tabModello").TabPages(3).Text, Griglia(1).RootTable.Columns(1).Caption})
        Assert.Equal(Format(DateAdd(DateInterval.Month, -1, Now), "MM"), C("udMese").Text)
        Assert.True(C("optPeriodo1").Checked)
    End Sub

    <Theory>
    <InlineData("C", 1)> <InlineData("C", 2)> <InlineData("C", 3)> <InlineData("C", 4)>
    <InlineData("A", 1)> <InlineData("A", 2)> <InlineData("A", 3)> <InlineData("A", 4)>
    Public Sub InserisciModificaEliminaInOgniSezione(ByVal Tipo As String, ByVal Scheda As Integer)
        Apri(Tipo, Scheda:=Scheda)
        ' Rows 1000 and 500 are added, row 0 is changed to 1200, and row 1 (500) is deleted. A
        ' double click then changes the remaining row to 1300: 1 row, total 1300.
        Inserisci(1000)
        Inserisci(500)
        Griglia(Scheda).Row = 0
        Inserisci(1200, Chiave:="cmdModifica")
        Griglia(Scheda).Row = 1
        Comando("cmdElimina")
        ' Doppio clic sul rigo rimasto: come "Modifica Rigo".
        Compila = Rigo(1300)
        ' Column 1 of row 0. The click lands 2 pixels inside the cell, and the protected
        ' OnMouseDoubleClick is called by reflection.
        Dim Cella As Drawing.Rectangle = Griglia(Scheda).GetCellDisplayRectangle(1, 0, False)
        GetType(Control).GetMethod("OnMouseDoubleClick", Tutti).Invoke(Griglia(Scheda), {New MouseEventArgs(MouseButtons.Left, 2, Cella.X + 2, Cella.Y + 2, 0)})
        Assert.Null(Compila)
        Assert.Equal({"1", "1300"}, {C("lblRighe" & Scheda).Text, C("lblTot" & Scheda).Text})
        Assert.EndsWith("(1)", C("tabModello").TabPages(Scheda).Text)
        ' The state column is 4 in the Ter grid, 5 in Quinquies and 1 otherwise.
        Assert.Equal("DE", Griglia(Scheda).GetRow.Cells(If(Scheda = 2, 4, If(Scheda = 4, 5, 1))).Value)
    End Sub

    <Theory>
    <InlineData("C", 3)> <InlineData("C", 4)> <InlineData("A", 3)> <InlineData("A", 4)>
    Public Sub InserisciClienteFornitoreEFattura(ByVal Tipo As String, ByVal Scheda As Integer)
        Apri(Tipo, Scheda:=Scheda)
        ' Sequence: a row with invoice F12; a copy of it with cmdInserisciFT; then, from row 0, a
        ' copy with cmdInserisciCliFor that takes the customer or supplier but not the invoice.
        ' Total: 1000 + 300 + 200 = 1500.
        Inserisci(1000, Fattura:="F12")
        Inserisci(300, Chiave:="cmdInserisciFT")
        Griglia(Scheda).Row = 0
        Inserisci(200, Chiave:="cmdInserisciCliFor")
        ' State column k; the invoice column is 4 further on INTRA-2 and 3 further on INTRA-1. For
        ' example, Quater "A" gives 1 and 5.
        Dim k As Integer = If(Scheda = 3, 1, 5), Ft As Integer = k + If(Tipo = "A", 4, 3)
        Dim Righi As New List(Of String)
        For i As Integer = 0 To 2
            Griglia(Scheda).Row = i
            Dim r As GridEXRow = Griglia(Scheda).GetRow
            Righi.Add(r.Cells(k).Value & r.Cells(k + 1).Value & "/" & r.Cells(Ft).Value)
        Next
        Assert.Equal({"DE123456789/F12", "DE123456789/F12", "DE123456789/"}, Righi)
        Assert.Equal({"3", "1500"}, {C("lblRighe" & Scheda).Text, C("lblTot" & Scheda).Text})
    End Sub

    <Fact> Public Sub EliminaQuadroChiedeEAzzera()
        Apri("C", Scheda:=1)
        Inserisci(1000)
        Inserisci(500)
        ' Risposta Yes confirms, and the grid, both labels and the "(n)" in the tab title are
        ' cleared.
        Comando("cmdEliminaQuadro")
        Assert.Equal({"Verranno cancellati tutti i righi del quadro BIS. Continuare?"}, Messaggi)
        Assert.Equal({0, "0", "0", "Mod. INTRA-1 Bis"}, {Griglia(1).RowCount, C("lblRighe1").Text, C("lblTot1").Text, C("tabModello").TabPages(1).Text})
    End Sub

    <Fact> Public Sub TotaleTerSottraeIRighiColSegnoMeno()
        Apri("A", Scheda:=2)
        ' Ter totals are signed: 1000 - 300 = 700. Elimina removes the highlighted new row,
        ' leaving 1000. Modifica then turns that row into -1000.
        Inserisci(1000)
        Inserisci(300, "-")
        Assert.Equal("700", C("lblTot2").Text)
        Comando("cmdElimina")
        Assert.Equal("1000", C("lblTot2").Text)
        Inserisci(1000, "-", "cmdModifica")
        Assert.Equal("-1000", C("lblTot2").Text)
    End Sub

    ' Un rigo Ter senza segno conta come positivo nel totale della dichiarazione riaperta.
    <Fact> Public Sub TotaleTerRiapertoContaIRighiSenzaSegno()
        Apri("C", Scheda:=2)
        Inserisci(1000)
        Inserisci(300, "-")
        Comando("cmdSalva")
        Dim ID As Long = C("lblID").Text
        M.Dispose()
        ' The database is changed directly so that saved rows keep no sign. On reopening, they
        ' must still count as positive: 1000 - 300 = 700 in both labels.
        basModulo.Base.Execute("UPDATE M_INTRA_1_TER SET C07SEGNO=NULL WHERE C07SEGNO='+'")
        Apri("C", ID)
        Assert.Equal({"700", "700"}, {C("lblTerAmmontare").Text, C("lblTot2").Text})
    End Sub

    <Fact> Public Sub SalvaERiapreLaStessaDichiarazione()
        Apri("C")
        For Scheda As Integer = 1 To 4
            C("tabModello").SelectedIndex = Scheda
            ' One row per section, with amount 100 × Scheda. Only Ter (section 2) gets "-", hence
            ' the -200 expected after reopening.
            Inserisci(100 * Scheda, If(Scheda = 2, "-", "+"))
        Next
        Comando("cmdSalva")
        Dim ID As Long = C("lblID").Text
        M.Dispose()
        Apri("C", ID)
        Assert.Equal({"1", "100", "1", "-200", "1", "300", "1", "400"}, Enumerable.Range(1, 4).SelectMany(Function(i) {C("lblRighe" & i).Text, C("lblTot" & i).Text}).ToArray)
        Assert.Equal({"Mod. INTRA-1 Bis (1)", "123456789", "-"}, {C("tabModello").TabPages(1).Text, Griglia(1).GetRow.Cells(2).Value, Griglia(2).GetRow.Cells(6).Value})
    End Sub

    ' Dopo un inserimento il rigo evidenziato è il nuovo: è quello che Modifica ed Elimina cambiano.
    <Fact> Public Sub ModificaEdEliminaAgisconoSulRigoEvidenziato()
        Apri("A", Scheda:=1)
        Inserisci(1000)
        Griglia(1).Row = 0
        Inserisci(500)
        ' The same grid, read through DataGridView members to check the selected row.
        Dim Vista As DataGridView = Griglia(1)
        Inserisci(700, Chiave:="cmdModifica")
        Assert.Equal("700", Vista.Rows(Vista.SelectedRows(0).Index).Cells(3).Value)
        Comando("cmdElimina")
        ' The label shows 1000, while the grid cell shows the amount with Italian thousands
        ' grouping.
        Assert.Equal({"1", "1000", "1.000"}, {C("lblRighe1").Text, C("lblTot1").Text, Vista.CurrentRow.Cells(3).Value})
    End Sub

    <Fact> Public Sub SalvaDichiarazioneRiapertaDopoEliminazioneQuinquies()
        Apri("C", Scheda:=4)
        Inserisci(100)
        Inserisci(200)
        Comando("cmdSalva")
        Dim ID As Long = C("lblID").Text
        M.Dispose()
        ' The saved declaration is reopened on the Quinquies tab, one of its two rows is deleted
        ' and it is saved again. No message may appear, and exactly one row must remain in the
        ' table.
        Apri("C", ID, 4)
        Comando("cmdElimina")
        Comando("cmdSalva")
        Assert.Empty(Messaggi)
        Assert.Equal(1, Conta("SELECT COUNT(*) FROM M_INTRA_1_QUINQUIES"))
    End Sub

    <Fact> Public Sub EliminaDichiarazione()
        Apri("C", Scheda:=1)
        Inserisci(100)
        Comando("cmdSalva")
        ' Risposta Yes confirms. Both the front page and its rows go, M is disposed and the
        ' declaration manager is shown.
        Comando("cmdEliminaModello")
        Assert.Equal({"Confermi eliminazione modello corrente?"}, Messaggi)
        Assert.Equal({0, 0}, {Conta("SELECT COUNT(*) FROM M_INTRA_FRONTESPIZIO"), Conta("SELECT COUNT(*) FROM M_INTRA_1_BIS")})
        Assert.True(M.IsDisposed)
        Assert.True(Predefinita("frmGestioneModello").Visible)
    End Sub

    <Fact> Public Sub CambiaDichiarazioneChiedeSeSalvare()
        Apri("A", Scheda:=3)
        Inserisci(100)
        ' The unsaved row triggers the save question. Yes stores one type "A" front page with its
        ' quater row before switching.
        Comando("cmdCambiaModello")
        Assert.Equal({"Salvo le modifiche?"}, Messaggi)
        Assert.Equal({1, 1}, {Conta("SELECT COUNT(*) FROM M_INTRA_FRONTESPIZIO WHERE TIPO='A'"), Conta("SELECT COUNT(*) FROM M_INTRA_2_QUATER")})
        Assert.True(M.IsDisposed)
        Assert.True(Predefinita("frmGestioneModello").Visible)
    End Sub

    <Fact> Public Sub MensileOTrimestrale()
        Apri("C")
        ' Quarterly period: the month is disabled, and the quarter and month options are enabled.
        C("optPeriodo2").Checked = True
        Assert.Equal({False, True, True}, {C("udMese").Enabled, C("udTrimestre").Enabled, C("optTrim1").Enabled})
        C("udTrimestre").Text = "2"
        C("optTrim1").Checked = True
        Comando("cmdSalva")
        Assert.Equal(1, Conta("SELECT COUNT(*) FROM M_INTRA_FRONTESPIZIO WHERE PERIODICITA='T' AND PERIODO='02' AND CONTENUTOELENCHI='8'"))
        ' Dopo il trimestre 2 col solo primo mese, la nuova dichiarazione propone il mese di mezzo del 3.
        M.Dispose()
        Apri("C")
        Assert.Equal({True, False, "08", "3"}, {C("udMese").Enabled, C("optTrim1").Enabled, C("udMese").Text, C("udTrimestre").Text})
    End Sub

    <Theory>
    <InlineData("cmdNOMENCLATURA_COMBINATA", "Tabella Nomenclature combinate")> <InlineData("STATO", "Tabella Stati UE")>
    <InlineData("Paesi internazionali", "Tabella Paesi internazionali")> <InlineData("COND_CONS", "Tabella Condizioni di consegna")>
    <InlineData("MODO_TRASP", "Tabella Modo di trasporto")> <InlineData("NATURA_TRANS", "Tabella Natura della tranzazione")>
    <InlineData("CODICE_SERVIZIO", "Tabella Codice Servizio")> <InlineData("SEZIONI_DOGANALI", "Tabella Sezioni Doganali")>
    <InlineData("PROVINCE", "Tabella province italiane")> <InlineData("ANA_CLI_FOR", "Tabella Anagrafiche")>
    Public Sub TabelleDelMenu(ByVal Chiave As String, ByVal Titolo As String)
        ' Stored first so that the customer and supplier table is not empty.
        basModulo.SalvaCliFor("DE", "123456789", "ALFA GMBH")
        Apri("C")
        Comando(Chiave)
        Dim T As Form = Predefinita("frmTabelle")
        Dim G As GridEX = Membro(T, "rptcListaTabelle")
        Assert.True(T.Visible And T.Text = Titolo And G.RowCount > 0)
        ' ColonnaCerca is the column searched by txtRicerca; ColonnaMostra is the column copied
        ' into lblValore.
        Dim Cerca As Integer = T.GetType.GetField("ColonnaCerca", Tutti).GetValue(T)
        Dim Mostra As Integer = T.GetType.GetField("ColonnaMostra", Tutti).GetValue(T)
        G.Row = G.RowCount - 1
        Dim Testo As String = G.GetRow.Cells(Cerca).Value & ""
        ' The last row's own text is typed in, so the filter keeps at least that row. The current
        ' row must contain the text, ignoring case, and lblValore must show its display column.
        Membro(T, "txtRicerca").Text = Testo
        Assert.True(G.RowCount >= 1)
        Assert.Contains(Testo.ToUpper, (G.GetRow.Cells(Cerca).Value & "").ToUpper)
        Assert.Equal(G.GetRow.Cells(Mostra).Value & "", Membro(T, "lblValore").Text)
    End Sub

    <Fact> Public Sub StampaSalvaESenzaLicenzaNonStampa()
        Apri("C", Scheda:=1)
        Inserisci(100)
        ' Printing saves first: an ID is set and one bis row is stored. The form must stay enabled
        ' afterwards.
        Comando("cmdStampa")
        Assert.NotEqual("", C("lblID").Text)
        Assert.Equal(1, Conta("SELECT COUNT(*) FROM M_INTRA_1_BIS"))
        Assert.DoesNotContain("Modelli non trovati", Messaggi)
        Assert.True(M.Enabled)
    End Sub

    <Fact> Public Sub AggiungiRigaConMenoValoriDelleColonne()
        Apri("A", Scheda:=1)
        ' The values AggiungiRiga takes from basModulo are preset: Dato(16) as the compilation
        ' type, and the old and new amounts 0 and 1000.
        basModulo.Dato(16) = "Trimestrale"
        basModulo.DatoImportoVecchio = 0
        basModulo.DatoImportoNuovo = 1000
        ' Only three values are given. The grid must still fill the later columns: an empty
        ' string, DBNull, and the type from Dato(16).
        CallByName(M, "AggiungiRiga", CallType.Method, Griglia(1), False, "DE", "123456789", "1000")
        Dim r As GridEXRow = Griglia(1).GetRow
        Assert.Equal({"DE", 1000.0, "", DBNull.Value, "Trimestrale"}, {r.Cells(1).Value, r.Cells(3).Value, r.Cells(5).Value, r.Cells(7).Value, r.Cells(15).Value})
        Assert.Equal("1000", C("lblTot1").Text)
    End Sub

    <Fact> Public Sub SalvaCliForAggiungeEAggiorna()
        ' Three calls for the same state and code: lowercase "de", then a new name, then an empty
        ' name. Exactly one record must remain, with state DE and name ALFA GMBH.
        basModulo.SalvaCliFor("de", "123456789", "ALFA")
        basModulo.SalvaCliFor("DE", "123456789", "ALFA GMBH")
        basModulo.SalvaCliFor("DE", "123456789", "")
        Assert.Equal(1, Conta("SELECT COUNT(*) FROM ANA_CLI_FOR WHERE CODICESTATO='DE' AND DENOMINAZIONE='ALFA GMBH'"))
        Assert.Equal(1, Conta("SELECT COUNT(*) FROM ANA_CLI_FOR"))
    End Sub

    <Theory>
    <InlineData("IT", "12345678903", True)> <InlineData("IT", "12345678901", False)> <InlineData("IT", "1234567890", False)>
    <InlineData("DE", "123456789", True)> <InlineData("DE", "12345678A", False)> <InlineData("FR", "AB123456789", True)>
    <InlineData("NL", "123456789B01", True)> <InlineData("AT", "12345678", False)> <InlineData("XX", "123456789", False)>
    Public Sub ControlloFormaleCodiceIVA(ByVal Stato As String, ByVal Codice As String, ByVal Atteso As Boolean)
        ' Formal check only, by state: for example, a DE code with a letter is refused, and the
        ' unknown state XX always gives False.
        Assert.Equal(Atteso, basModulo.ControlloCodiceIVAEuropeo(Stato, Codice))
    End Sub

End Class
