' Sostituto di ADODB.Recordset, Fields e Field (ADO, COM) sopra SQLite: legge il risultato della SELECT,
' scrive con AddNew/Update (INSERT) o modifica della riga corrente e Update (UPDATE per rowid),
' convertendo i valori al tipo dichiarato della colonna come Jet con le impostazioni italiane.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ADODB

    Public Class Recordset
        Private Conn As Connection
        Private Sql As String
        Private Cursore As CursorTypeEnum
        Private Blocco As LockTypeEnum
        Private Aperto As Boolean
        Private Tabella As String
        ' Tipo dichiarato di ogni colonna della tabella della SELECT (PRAGMA table_info).
        Private Dichiarati As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private Nomi As List(Of String)
        Private Tipi As List(Of Type)
        ' Un recordset modificabile legge le righe al primo bisogno: aperto solo per AddNew non legge la tabella.
        Private Righe As List(Of Object())
        Private Chiavi As List(Of Long)
        Private Pos As Integer
        Private Nuova As Boolean
        Private Modifiche As New Dictionary(Of Integer, Object)

        ' Valori dei "?" della SELECT, quando il recordset si apre su un Command.
        Private Valori As Object()

        ' Come ADO: aperto su un Command prende testo, connessione e valori dei parametri da quello.
        Public Sub Open(ByVal Source As Command, Optional ByVal ActiveConnection As Object = Nothing, Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenForwardOnly, Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockReadOnly)
            Apri(Source.CommandText, Source.ActiveConnection, CursorType, LockType, Source.Parameters.Select(Function(p) p.Value).ToArray)
        End Sub

        Public Sub Open(ByVal Source As String, ByVal ActiveConnection As Connection, Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenForwardOnly, Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockReadOnly)
            Apri(Source, ActiveConnection, CursorType, LockType, New Object() {})
        End Sub

        Private Sub Apri(ByVal Source As String, ByVal ActiveConnection As Connection, ByVal CursorType As CursorTypeEnum, ByVal LockType As LockTypeEnum, ByVal Parametri As Object())
            If Aperto Then Throw New InvalidOperationException("Operazione non consentita se l'oggetto è aperto.")
            Conn = ActiveConnection : Sql = Source : Cursore = CursorType : Blocco = LockType : Valori = Parametri
            Righe = Nothing : Nomi = Nothing : Pos = 0 : Nuova = False : Modifiche.Clear() : Dichiarati.Clear()
            Tabella = Regex.Match(Source, "\bFROM\s+\[?([^\s\]]+)", RegexOptions.IgnoreCase).Groups(1).Value
            If Conn.CartellaTesto IsNot Nothing Then
                TestoCsv.Leggi(Conn.CartellaTesto, Tabella, Nomi, Righe)
                Tipi = Nomi.Select(Function(n) GetType(String)).ToList
            Else
                Using Cmd As New SqliteCommand("PRAGMA table_info([" & Tabella & "])", Conn.Db), Dr = Cmd.ExecuteReader()
                    While Dr.Read()
                        Dichiarati(Dr("name")) = Dr("type").ToString.ToUpperInvariant
                    End While
                End Using
            End If
            Aperto = True
            ' Come ADO, un errore nella SELECT di sola lettura si ha alla Open e lascia il recordset chiuso.
            If Blocco = LockTypeEnum.adLockReadOnly Then
                Try
                    Carica()
                Catch
                    Aperto = False
                    Throw
                End Try
            End If
        End Sub

        Private Sub Carica()
            If Not Aperto Then Throw New InvalidOperationException("Operazione non consentita se l'oggetto è chiuso.")
            If Righe IsNot Nothing Then Exit Sub
            ' Un recordset modificabile su "SELECT *" porta anche il rowid, per l'Update della riga.
            Dim ConChiave As Boolean = Blocco <> LockTypeEnum.adLockReadOnly AndAlso Regex.IsMatch(Sql, "^\s*SELECT\s+\*", RegexOptions.IgnoreCase)
            Dim Testo As String = If(ConChiave, Regex.Replace(Sql, "^\s*SELECT\s+\*", "SELECT rowid AS RIGAID_, *", RegexOptions.IgnoreCase), Sql)
            Dim Primo As Integer = If(ConChiave, 1, 0)
            Righe = New List(Of Object()) : Chiavi = New List(Of Long) : Nomi = New List(Of String) : Tipi = New List(Of Type)
            Using Cmd As New SqliteCommand(Testo, Conn.Db)
                For Each v As Object In Valori
                    Cmd.Parameters.Add(New SqliteParameter With {.Value = v})
                Next
                Using Dr As SqliteDataReader = Cmd.ExecuteReader()
                For i As Integer = Primo To Dr.FieldCount - 1
                    Nomi.Add(Dr.GetName(i))
                    Tipi.Add(If(Dr.GetFieldType(i) Is GetType(Long), GetType(Integer), Dr.GetFieldType(i)))
                Next
                While Dr.Read()
                    Dim R(Nomi.Count - 1) As Object
                    For i As Integer = 0 To R.Length - 1
                        R(i) = Leggi(Dr.GetValue(i + Primo))
                    Next
                    Righe.Add(R)
                    Chiavi.Add(If(ConChiave, Dr.GetInt64(0), 0L))
                End While
                End Using
            End Using
        End Sub

        ' I numeri interi tornano come Integer (il "Long" di Jet).
        Private Shared Function Leggi(ByVal v As Object) As Object
            If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then Return CInt(v)
            Return v
        End Function

        Public ReadOnly Property EOF As Boolean
            Get
                Carica()
                Return Pos >= Righe.Count
            End Get
        End Property

        ' Con il cursore forward-only ADO (cursore lato server) non conosce il numero di righe: -1.
        Public ReadOnly Property RecordCount As Integer
            Get
                Carica()
                ' This ignores the connection's CursorLocation. With adUseClient, ADO always opens
                ' a static cursor and RecordCount gives the real row count, but here a
                ' forward-only request still returns -1.
                Return If(Cursore = CursorTypeEnum.adOpenForwardOnly, -1, Righe.Count)
            End Get
        End Property

        Public Sub MoveFirst()
            Carica() : Pos = 0
        End Sub

        Public Sub MoveLast()
            Carica() : Pos = Math.Max(Righe.Count - 1, 0)
        End Sub

        ''' <summary>
        ''' No move saves pending edits. ADO calls Update itself when you leave an edited or
        ''' just-added record. Here, values set through Field.Value stay in Modifiche, keyed by
        ''' column index, and Valore returns them for whichever row becomes current.
        ''' </summary>
        Public Sub MoveNext()
            If EOF Then Throw New InvalidOperationException("BOF o EOF è True oppure il record corrente è stato eliminato.")
            Pos += 1
        End Sub

        Public ReadOnly Property Fields As Fields
            Get
                Carica()
                Return New Fields(Me)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Return Fields(Index)
            End Get
        End Property

        ''' <summary>
        ''' Neither AddNew nor Imposta checks the lock type. An adLockReadOnly recordset therefore
        ''' accepts new rows and edits, and Update writes them to SQLite, whereas ADO rejects them
        ''' with an error that the recordset does not support updating.
        ''' </summary>
        Public Sub AddNew()
            If Not Aperto Then Carica()
            If Righe Is Nothing Then
                Righe = New List(Of Object()) : Chiavi = New List(Of Long)
                Nomi = Dichiarati.Keys.ToList
            End If
            Nuova = True
            Modifiche.Clear()
        End Sub

        Public Sub Update()
            Dim Campi As List(Of Integer) = Modifiche.Keys.ToList
            If Not Nuova AndAlso Campi.Count = 0 Then Exit Sub
            Dim Elenco As String = String.Join(", ", Campi.Select(Function(c) "[" & Nomi(c) & "]"))
            Dim Cmd As New SqliteCommand("", Conn.Db)
            For Each c As Integer In Campi
                Cmd.Parameters.AddWithValue("@p" & c, Modifiche(c))
            Next
            If Nuova Then
                Cmd.CommandText = "INSERT INTO [" & Tabella & "] (" & Elenco & ") VALUES (" & String.Join(", ", Campi.Select(Function(c) "@p" & c)) & ")"
                Cmd.ExecuteNonQuery()
                Cmd.CommandText = "SELECT last_insert_rowid()"
                Chiavi.Add(CLng(Cmd.ExecuteScalar()))
                Righe.Add(Nothing)
                Pos = Righe.Count - 1
            Else
                If EOF Then Throw New InvalidOperationException("BOF o EOF è True oppure il record corrente è stato eliminato.")
                Cmd.CommandText = "UPDATE [" & Tabella & "] SET " & String.Join(", ", Campi.Select(Function(c) "[" & Nomi(c) & "]=@p" & c)) & " WHERE rowid=" & Chiavi(Pos)
                Cmd.ExecuteNonQuery()
            End If
            Cmd.Dispose()
            ' La riga si rilegge: dopo un AddNew mostra il nuovo contatore ID.
            Using Rl As New SqliteCommand("SELECT " & String.Join(", ", Nomi.Select(Function(n) "[" & n & "]")) & " FROM [" & Tabella & "] WHERE rowid=" & Chiavi(Pos), Conn.Db), Dr = Rl.ExecuteReader()
                Dr.Read()
                Righe(Pos) = Nomi.Select(Function(n, i) Leggi(Dr.GetValue(i))).ToArray
            End Using
            Nuova = False
            Modifiche.Clear()
        End Sub

        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(Aperto, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        Public Sub Close()
            If Not Aperto Then Throw New InvalidOperationException("Operazione non consentita se l'oggetto è chiuso.")
            Aperto = False
            Righe = Nothing
        End Sub

        Friend ReadOnly Property Conteggio As Integer
            Get
                Return Nomi.Count
            End Get
        End Property

        Friend Function Indice(ByVal Index As Object) As Integer
            If TypeOf Index Is String Then
                Indice = Nomi.FindIndex(Function(n) String.Equals(n, Index, StringComparison.OrdinalIgnoreCase))
            Else
                Indice = CInt(Index)
            End If
            If Indice < 0 OrElse Indice >= Nomi.Count Then Throw New IndexOutOfRangeException("Impossibile trovare l'elemento nell'insieme corrispondente al nome o al numero ordinale richiesto: " & Index.ToString)
        End Function

        Friend Function Nome(ByVal i As Integer) As String
            Return Nomi(i)
        End Function

        Friend Function Tipo(ByVal i As Integer) As Type
            Return Tipi(i)
        End Function

        Friend Function Valore(ByVal i As Integer) As Object
            If Modifiche.ContainsKey(i) Then Return Modifiche(i)
            If Nuova Then Return DBNull.Value
            If EOF OrElse Pos < 0 Then Throw New InvalidOperationException("BOF o EOF è True oppure il record corrente è stato eliminato.")
            Return Righe(Pos)(i)
        End Function

        Friend Sub Imposta(ByVal i As Integer, ByVal v As Object)
            If Not Nuova AndAlso (EOF OrElse Pos < 0) Then Throw New InvalidOperationException("BOF o EOF è True oppure il record corrente è stato eliminato.")
            Dim Dichiarato As String = Nothing
            Dichiarati.TryGetValue(Nomi(i), Dichiarato)
            Modifiche(i) = Converti(v, Dichiarato)
        End Sub

        ' Come Jet: il valore prende il tipo della colonna, le stringhe si leggono all'italiana
        ' ("True" in un Si/No, "05/03/19" in una data, "12,5" in un numero); "" resta "" nel testo.
        Private Shared Function Converti(ByVal v As Object, ByVal T As String) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            If T Is Nothing Then Return v
            Dim It As Globalization.CultureInfo = Connection.Italiano
            Dim S As String = TryCast(v, String)
            If S = "" AndAlso S IsNot Nothing AndAlso Not T.Contains("TEXT") AndAlso Not T.Contains("CHAR") Then Return DBNull.Value
            If T.StartsWith("BIT") OrElse T.StartsWith("BOOL") Then Return CBool(v)
            If T.Contains("DATE") OrElse T.Contains("TIME") Then Return If(S Is Nothing, CDate(v), Date.Parse(S, It))
            If T.Contains("INT") Then Return If(S Is Nothing, CLng(v), CLng(Double.Parse(S, It)))
            If T.Contains("DOUB") OrElse T.Contains("REAL") OrElse T.Contains("FLOA") OrElse T.Contains("NUM") Then Return If(S Is Nothing, CDbl(v), Double.Parse(S, It))
            Return Convert.ToString(v, It)
        End Function
    End Class

    Public Class Fields
        Private Rs As Recordset

        Friend Sub New(ByVal Recordset As Recordset)
            Rs = Recordset
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Rs.Conteggio
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Return New Field(Rs, Rs.Indice(Index))
            End Get
        End Property
    End Class

    Public Class Field
        Private Rs As Recordset
        Private I As Integer

        Friend Sub New(ByVal Recordset As Recordset, ByVal Indice As Integer)
            Rs = Recordset : I = Indice
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return Rs.Nome(I)
            End Get
        End Property

        ' Tipo .NET della colonna, anche senza righe (serve al sostituto di OleDbDataAdapter.Fill).
        Public ReadOnly Property TipoDati As Type
            Get
                Return Rs.Tipo(I)
            End Get
        End Property

        Public Property Value As Object
            Get
                Return Rs.Valore(I)
            End Get
            Set(ByVal v As Object)
                Rs.Imposta(I, v)
            End Set
        End Property
    End Class

End Namespace
