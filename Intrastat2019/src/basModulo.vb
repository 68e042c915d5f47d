Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' Variabili e routine comuni del programma: connessione al file dati, azienda corrente, scambio dei
''' dati con le finestre dei righi e delle ricerche.
''' </summary>
Partial Module basModulo

    Public Base As New ADODB.Connection
    ' Percorso del file dati e stringa di connessione (passata anche alla stampa dei modelli).
    Public PercorsoDtb As String = ""
    Public ConnessioneVista As String = ""
    ' CodiceAna dell'azienda corrente ("" per una nuova azienda).
    Public CodAnaAzienda As String = ""
    ' Valori di un rigo tra frmModello e le finestre dei righi (posizioni 1-16).
    Public Dato(16) As String
    Public DatoImportoVecchio As Double
    Public DatoImportoNuovo As Double
    ' Scelta fatta in frmRicerca.
    Public RisultatoRicerca As String = ""
    Public RisultatoRicerca1 As String = ""
    Public RisultatoRicerca2 As String = ""
    Public RisultatoRicerca3 As String = ""
    Public InserisciNuovo As Boolean
    Public InsRigoDaImportazione As Boolean
    ' Scelta di frmSceltaModello: True nuovo modello, False modello esistente.
    Public ModelloNuovo As Boolean

    ''' <summary>
    ''' Raddoppia gli apici per usare il testo dentro una stringa SQL.
    ''' </summary>
    Public Function FmtSQLPar(ByVal Testo As String) As String
        Return Replace(Testo, "'", "''")
    End Function

    ''' <summary>
    ''' Scrive il rigo di Anagrafiche dell'azienda corrente. Una nuova azienda (CodAnaAzienda = "")
    ''' riceve il codice successivo al più alto presente, che diventa l'azienda corrente.
    ''' </summary>
    Public Sub SalvaAnagraficha(ByVal RagioneSociale As String, ByVal Nome As String, ByVal PartitaIVASigla As String, ByVal PartitaIVA As String, ByVal Persona As Boolean, ByVal DelegatoRagioneSociale As String, ByVal DelegatoPartitaIVASigla As String, ByVal DelegatoPartitaIVA As String, ByVal CodiceUA As String, ByVal SezioneDoganale As String, ByVal ProgressivoSede As String)

        On Error GoTo Errori

        Dim rs As New ADODB.Recordset
        Dim Ultimo As Long = 0

        rs.Open("SELECT * FROM Anagrafiche", Base, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        Do Until rs.EOF
            If CodAnaAzienda <> "" And StrComp(rs("CodiceAna").Value & "", CodAnaAzienda, CompareMethod.Text) = 0 Then Exit Do
            If Val(rs("CodiceAna").Value & "") > Ultimo Then Ultimo = Val(rs("CodiceAna").Value & "")
            rs.MoveNext()
        Loop

        If rs.EOF Then
            If CodAnaAzienda = "" Then CodAnaAzienda = CStr(Ultimo + 1)
            rs.AddNew()
            rs("CodiceAna").Value = CodAnaAzienda
        End If
        rs("RagioneSociale").Value = RagioneSociale
        rs("Nome").Value = Nome
        rs("PartitaIVASigla").Value = PartitaIVASigla
        rs("PartitaIVA").Value = PartitaIVA
        rs("Persona").Value = Persona
        rs("DelegatoRagioneSociale").Value = DelegatoRagioneSociale
        rs("DelegatoPartitaIVASigla").Value = DelegatoPartitaIVASigla
        rs("DelegatoPartitaIVA").Value = DelegatoPartitaIVA
        rs("CodiceUA").Value = CodiceUA
        rs("SezioneDoganale").Value = SezioneDoganale
        rs("ProgressivoSede").Value = ProgressivoSede
        rs.Update()
        rs.Close()

        Exit Sub
Errori:
        If GestioneERRORE(Err.Number, Err.Description, "SalvaAnagraficha", False) <> "N" Then Resume Next
    End Sub

    ''' <summary>
    ''' Registra l'avvio (data e ora, utente, computer) nel file Accessi.log della cartella del
    ''' programma tra i dati applicazioni dell'utente.
    ''' </summary>
    Public Sub LanciaLogDiAccesso()
        Dim Cartella As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Intrastat2019")
        Directory.CreateDirectory(Cartella)
        File.AppendAllText(Path.Combine(Cartella, "Accessi.log"), Format(Now, "dd/MM/yyyy HH:mm:ss") & vbTab & Environment.UserName & vbTab & Environment.MachineName & vbCrLf)
    End Sub

    ''' <summary>
    ''' Porta il file dati aperto alla struttura del programma eseguendo, un'istruzione alla volta,
    ''' lo script Intrastat2019.sql che accompagna il programma (rieseguibile senza effetti).
    ''' </summary>
    Public Function Conversioni() As Boolean

        On Error GoTo Errori

        Dim Script As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Intrastat2019.sql"))
        ' Via i commenti, poi un'istruzione per ogni ";" a fine riga.
        Script = Regex.Replace(Script, "^\s*--.*$", "", RegexOptions.Multiline)
        For Each Istruzione As String In Regex.Split(Script, ";[ \t]*(?:\r?\n|$)")
            If Trim(Istruzione) <> "" Then Base.Execute(Istruzione)
        Next

        Return True
Errori:
        GestioneERRORE(Err.Number, Err.Description, "Conversioni", False)
        Return False
    End Function

    ''' <summary>
    ''' True quando la libreria delle licenze non trova una licenza: la copia dimostrativa salva ma
    ''' non stampa.
    ''' </summary>
    Public Function VersioneDemo() As Boolean
        Dim Licenza As New RegistrazioneIntrastat2019.clsRegistrazioneInra2019
        Return Not Licenza.PresenzaLicenza()
    End Function

End Module
