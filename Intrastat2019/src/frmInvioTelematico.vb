Imports System.IO
Imports System.Text

''' <summary>
''' Crea il file telematico della dichiarazione il cui ID sta in lblID di frmModello: SCAMBI.CEE
''' (frontespizio e quattro sezioni) e, se il codice utente abilitato non è "0000", anche il file
''' per l'invio con il record di testa, nominato UUUUMMGG.Inn. Chiudendo si torna alla gestione.
''' </summary>
Public Class frmInvioTelematico

    Private IDModello As Long

    ' Per tipo (C/A) e sezione: tabella e campi "colonna:lunghezza:tipo" (X testo, 9 numero,
    ' A anno a due cifre, D data ggmmaa); dopo "|" i campi dei soli elenchi mensili.
    Private Shared ReadOnly Tracciati As New Dictionary(Of String, String) From {
        {"C1", "M_INTRA_1_BIS C02STATO:2:X C03CODICEIVA:12:X C04AMMONTAREEURO:13:9 C05NATURATRANS:1:X C06NOMENCLATURA:8:9 | C07MASSANETTA:10:9 C08UNITASUPPLEMENTARI:10:9 C09VALSTATEURO:13:9 C10CONCONS:1:X C11MODOTRASP:1:9 C12PAESEDEST:2:X C13PROVORIG:2:X"},
        {"C2", "M_INTRA_1_TER C02MESE:2:9 C03TRIMESTRE:1:9 C04ANNO:2:A C05STATO:2:X C06CODICEIVA:12:X C07SEGNO:1:X C08AMMONTAREEURO:13:9 C09NATURATRANS:1:X C10NOMENCLATURA:8:9 | C11VALSTATEURO:13:9"},
        {"C3", "M_INTRA_1_QUATER C02STATO:2:X C03CODICEIVA:12:X C04AMMONTAREEURO:13:9 C05NUMEROFT:15:X C06DATAFT:6:D C07CODICESERVIZIO:6:9 C08MODEROGAZIONE:1:X C09MODINCASSO:1:X C10PAESEPAG:2:X"},
        {"C4", "M_INTRA_1_QUINQUIES C02SEZDOGANALE:6:9 C03ANNO:2:A C04PROTOCOLLO:6:9 C05PROGSEZ3:5:9 C06STATO:2:X C07CODICEIVA:12:X C08AMMONTAREEURO:13:9 C09NUMEROFT:15:X C10DATAFT:6:D C11CODICESERVIZIO:6:9 C12MODEROGAZIONE:1:X C13MODINCASSO:1:X C14PAESEPAG:2:X"},
        {"A1", "M_INTRA_2_BIS C02STATO:2:X C03CODICEIVA:12:X C04AMMONTAREEURO:13:9 C05AMMONTAREVALUTA:13:9 C06NATURATRANS:1:X C07NOMENCLATURA:8:9 | C08MASSANETTA:10:9 C09UNITASUPPLEMENTARI:10:9 C10VALSTATEURO:13:9 C11CONCONS:1:X C12MODOTRASP:1:9 C13PAESEPROV:2:X C14PROVORIG:2:X C15PROVDEST:2:X"},
        {"A2", "M_INTRA_2_TER C02MESE:2:9 C03TRIMESTRE:1:9 C04ANNO:2:A C05STATO:2:X C06CODICEIVA:12:X C07SEGNO:1:X C08AMMONTAREEURO:13:9 C09AMMONTAREVALUTA:13:9 C10NATURATRANS:1:X C11NOMENCLATURA:8:9 | C12VALSTATEURO:13:9"},
        {"A3", "M_INTRA_2_QUATER C02STATO:2:X C03CODICEIVA:12:X C04AMMONTAREEURO:13:9 C05AMMONTAREVALUTA:13:9 C06NUMEROFT:15:X C07DATAFT:6:D C08CODICESERVIZIO:6:9 C09MODEROGAZIONE:1:X C10MODINCASSO:1:X C11PAESEPAG:2:X"},
        {"A4", "M_INTRA_2_QUINQUIES C02SEZDOGANALE:6:9 C03ANNO:2:A C04PROTOCOLLO:6:9 C05PROGSEZ3:5:9 C06STATO:2:X C07CODICEIVA:12:X C08AMMONTAREEURO:13:9 C09AMMONTAREVALUTA:13:9 C10NUMEROFT:15:X C11DATAFT:6:D C12CODICESERVIZIO:6:9 C13MODEROGAZIONE:1:X C14MODINCASSO:1:X C15PAESEPAG:2:X"}}

    Private Sub frmInvioTelematico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rs As New ADODB.Recordset
        IDModello = CLng(Val(frmModello.lblID.Text))
        txtCartella.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        ApriPerID(rs, "SELECT * FROM M_INTRA_FRONTESPIZIO WHERE ID=?", IDModello, ADODB.LockTypeEnum.adLockReadOnly)
        If Not rs.EOF Then
            lblAzienda.Text = Trim(rs("RagioneSociale").Value & " " & rs("Nome").Value) & "  P.IVA " & rs("PartitaIVA").Value
            lblModello.Text = If(rs("TIPO").Value = "C", "Mod. INTRA-1 (cessioni)", "Mod. INTRA-2 (acquisti)")
            lblPeriodo.Text = If(rs("PERIODICITA").Value = "M", "Mensile, mese ", "Trimestrale, trimestre ") & rs("PERIODO").Value & " anno 20" & rs("ANNO").Value
            Dim Nomi() As String = {"bis", "ter", "quater", "quinquies"}
            lblRiepilogo.Text = ""
            For i As Integer = 1 To 4
                lblRiepilogo.Text &= "Sezione " & i & " (" & Nomi(i - 1) & "): righe " & Val(rs("NRIGHE" & i).Value & "") & ", totale euro " & FormatNumber(Val(rs("AMMONTARERIGHE" & i).Value & ""), 0) & vbCrLf
            Next
        End If
        rs.Close()
    End Sub

    ''' <summary>
    ''' Apre rs sulla Sql, il cui "?" riceve come parametro l'ID della dichiarazione.
    ''' </summary>
    Private Sub ApriPerID(ByVal rs As ADODB.Recordset, ByVal Sql As String, ByVal ID As Long, ByVal Blocco As ADODB.LockTypeEnum)
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = Base
        Cmd.CommandText = Sql
        Cmd.Parameters.Append(Cmd.CreateParameter("ID", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , ID))
        rs.Open(Cmd, , ADODB.CursorTypeEnum.adOpenForwardOnly, Blocco)
    End Sub

    Private Sub cmdSfoglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSfoglia.Click
        FolderBrowserDialog1.SelectedPath = txtCartella.Text
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then txtCartella.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub cmdCreaFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreaFile.Click
        On Error GoTo ErroreGestito
        lblEsito.Text = ""
        lblEsito.Text = "File creato: " & CreaFile(IDModello, txtCartella.Text)
        Exit Sub
ErroreGestito:
        GestioneERRORE(Err.Number, Err.Description, Me.Text & " cmdCreaFile_Click", False)
    End Sub

    Private Sub cmdEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEsci.Click
        Me.Close()
    End Sub

    Private Sub frmInvioTelematico_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmGestioneModello.Show()
    End Sub

    ''' <summary>
    ''' Scrive nella Cartella i file della dichiarazione ID e ne restituisce il percorso (il file per
    ''' l'invio, se c'è, altrimenti SCAMBI.CEE). Un numero di riferimento 0 prende il successivo al
    ''' più alto in archivio; a file scritto la dichiarazione prende la data in DataFile.
    ''' </summary>
    Public Function CreaFile(ByVal ID As Long, ByVal Cartella As String) As String
        Dim rs As New ADODB.Recordset
        Dim rsMax As New ADODB.Recordset
        ApriPerID(rs, "SELECT * FROM M_INTRA_FRONTESPIZIO WHERE ID=?", ID, ADODB.LockTypeEnum.adLockOptimistic)
        If Val(rs("NRIFERIMENTO").Value & "") = 0 Then
            rsMax.Open("SELECT MAX(NRIFERIMENTO) FROM M_INTRA_FRONTESPIZIO", Base)
            rs("NRIFERIMENTO").Value = Val(rsMax(0).Value & "") + 1
            rsMax.Close()
        End If
        Dim Righe As List(Of String) = RecordElenco(rs)
        Dim UA As String = rs("CodiceUA").Value & ""
        CreaFile = Path.Combine(Cartella, "SCAMBI.CEE")
        File.WriteAllText(CreaFile, String.Join(vbCrLf, Righe) & vbCrLf, Encoding.ASCII)
        If UA <> "0000" Then
            ' Nome del flusso: codice utente, mese e giorno, progressivo del giorno non ancora usato.
            Dim n As Integer = 1
            Do While File.Exists(Path.Combine(Cartella, UA & Format(Today, "MMdd") & ".I" & Format(n, "00")))
                n += 1
            Loop
            Dim Flusso As String = UA & Format(Today, "MMdd") & ".I" & Format(n, "00")
            Dim Richiedente As String = If(rs("DelegatoPartitaIVA").Value & "" <> "", rs("DelegatoPartitaIVA").Value, rs("PartitaIVA").Value)
            Righe.Insert(0, Campo(UA, 4, "X") & Space(12) & Campo(Flusso, 12, "X") & Space(12) & Campo(rs("SezioneDoganale").Value, 6, "9") & Space(4) &
                         Campo(Richiedente, 16, "X") & Campo(rs("ProgressivoSede").Value, 3, "9") & " " & Campo(Righe.Count + 1, 5, "9"))
            CreaFile = Path.Combine(Cartella, Flusso)
            File.WriteAllText(CreaFile, String.Join(vbCrLf, Righe) & vbCrLf, Encoding.ASCII)
        End If
        rs("DataFile").Value = Now
        rs.Update()
        rs.Close()
    End Function

    ''' <summary>
    ''' Frontespizio (130 caratteri) e righe delle quattro sezioni della dichiarazione su cui è
    ''' posizionato rs. Le righe sono numerate da 1 in ogni sezione; il totale della sezione 2 è la
    ''' somma algebrica e, se negativo, ha l'ultima cifra sostituita da una lettera (0=p ... 9=y).
    ''' </summary>
    Private Function RecordElenco(ByVal rs As ADODB.Recordset) As List(Of String)
        Dim Righe As New List(Of String)
        Dim rsD As New ADODB.Recordset
        Dim Presentatore As Object = If(rs("DelegatoPartitaIVA").Value & "" <> "", rs("DelegatoPartitaIVA").Value, rs("PartitaIVA").Value)
        Dim Fisso As String = "EUROX" & Campo(Presentatore, 11, "9") & Campo(rs("NRIFERIMENTO").Value, 6, "9")
        Dim Frontespizio As String = Fisso & "000000" & Campo(rs("TIPO").Value, 1, "X") & Campo(rs("ANNO").Value, 2, "9") & Campo(rs("PERIODICITA").Value, 1, "X") &
            Campo(rs("PERIODO").Value, 2, "9") & Campo(rs("PartitaIVA").Value, 11, "9") & Campo(rs("CONTENUTOELENCHI").Value, 1, "9") &
            Campo(rs("CASIPARTICOLARI").Value, 1, "9") & Campo(rs("DelegatoPartitaIVA").Value, 11, "9")
        For Sezione As Integer = 1 To 4
            Dim Parti() As String = Split(Tracciati(rs("TIPO").Value & Sezione), " ")
            Dim Numero As Integer = 0
            Dim Totale As Double = 0
            ApriPerID(rsD, "SELECT * FROM " & Parti(0) & " WHERE ID=? ORDER BY C01PROGRESSIVO", rs("ID").Value, ADODB.LockTypeEnum.adLockReadOnly)
            Do Until rsD.EOF
                Numero += 1
                Dim Riga As String = Fisso & Sezione & Campo(Numero, 5, "9")
                For i As Integer = 1 To Parti.Length - 1
                    If Parti(i) = "|" Then
                        If rs("PERIODICITA").Value <> "M" Then Exit For
                        Continue For
                    End If
                    Dim Def() As String = Split(Parti(i), ":")
                    Riga &= Campo(rsD(Def(0)).Value, CInt(Def(1)), Def(2))
                    If Def(0).EndsWith("AMMONTAREEURO") Then
                        Totale += Val(Strings.Right(Riga, 13)) * If(Sezione = 2 AndAlso rsD("C07SEGNO").Value & "" = "-", -1, 1)
                    End If
                Next
                Righe.Add(Riga)
                rsD.MoveNext()
            Loop
            rsD.Close()
            Dim Importo As String = Campo(Totale, 13, "9")
            If Totale < 0 Then Importo = Strings.Left(Importo, 12) & Chr(Asc("p") + CInt(Strings.Right(Importo, 1)))
            Frontespizio &= Campo(Numero, 5, "9") & Importo
        Next
        Righe.Insert(0, Frontespizio)
        Return Righe
    End Function

    ''' <summary>
    ''' Un campo a lunghezza fissa: "X" allineato a sinistra con spazi, "9" intero in euro senza
    ''' segno allineato a destra con zeri, "A" le ultime due cifre dell'anno, "D" una data ggmmaa.
    ''' </summary>
    Private Function Campo(ByVal Valore As Object, ByVal Lunghezza As Integer, ByVal Tipo As String) As String
        Dim Testo As String = Trim(Valore & "")
        Select Case Tipo
            Case "X", "D"
                If Tipo = "D" Then Testo = If(IsDate(Valore), Format(CDate(Valore), "ddMMyy"), "")
                Return Strings.Left(Testo & Space(Lunghezza), Lunghezza)
        End Select
        Dim Numero As Double = If(IsNumeric(Testo), Math.Abs(Math.Round(CDbl(Testo), MidpointRounding.AwayFromZero)), 0)
        If Tipo = "A" Then Numero = Numero Mod 100
        Return Strings.Right(New String("0"c, Lunghezza) & Format(Numero, "0"), Lunghezza)
    End Function

End Class
