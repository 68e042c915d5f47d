' Sostituto di ADODB (Microsoft ActiveX Data Objects, COM) e del motore Jet 4.0: la connessione apre
' il file dati indicato da "Data Source" come file SQLite (Mono.Data.Sqlite); con il DSN ODBC
' "Text Files" (Provider=MSDASQL) legge i file CSV della cartella DBQ secondo lo schema.ini.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ADODB

    Public Enum CursorTypeEnum
        adOpenForwardOnly = 0
        adOpenKeyset = 1
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockReadOnly = 1
        adLockPessimistic = 2
        adLockOptimistic = 3
    End Enum

    Public Enum CursorLocationEnum
        adUseServer = 2
        adUseClient = 3
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Class Connection
        Public Property ConnectionString As String = ""
        Public Property CursorLocation As CursorLocationEnum = CursorLocationEnum.adUseServer

        Friend Db As SqliteConnection
        ' Cartella dei file CSV quando la connessione e' al DSN "Text Files".
        Friend CartellaTesto As String

        Friend Shared ReadOnly Italiano As New CultureInfo("it-IT")

        Public Sub Open(Optional ByVal ConnectionString As String = "")
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            Dim Parti As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each p As String In Me.ConnectionString.Split(";"c)
                Dim k As Integer = p.IndexOf("="c)
                If k > 0 Then Parti(p.Substring(0, k).Trim) = p.Substring(k + 1).Trim
            Next
            If Parti.ContainsKey("Provider") AndAlso Parti("Provider").StartsWith("MSDASQL", StringComparison.OrdinalIgnoreCase) Then
                CartellaTesto = Percorso(Parti("DBQ"))
            Else
                Db = New SqliteConnection("Data Source=" & Percorso(Parti("Data Source")) & ";Version=3;FailIfMissing=True")
                Db.Open()
            End If
        End Sub

        ' I percorsi del programma usano "\": su Linux diventano "/".
        Friend Shared Function Percorso(ByVal p As String) As String
            If Path.DirectorySeparatorChar = "/"c Then Return p.Replace("\"c, "/"c)
            Return p
        End Function

        ' Jet accetta "DELETE * FROM", SQLite no. Accetta anche piu' istruzioni separate da ";"; un testo vuoto non fa nulla.
        Public Function Execute(ByVal CommandText As String) As Recordset
            If Trim(CommandText) = "" Then Return Nothing
            Dim Testo As String = Regex.Replace(CommandText, "\bDELETE\s+\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
            If Regex.IsMatch(Testo, "^\s*SELECT\b", RegexOptions.IgnoreCase) Then
                Execute = New Recordset
                Execute.Open(Testo, Me)
                Exit Function
            End If
            Using Cmd As New SqliteCommand(Testo, Db)
                Cmd.ExecuteNonQuery()
            End Using
            Return Nothing
        End Function

        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(Db IsNot Nothing OrElse CartellaTesto IsNot Nothing, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        Public Sub Close()
            If Db IsNot Nothing Then Db.Dispose()
            Db = Nothing
            CartellaTesto = Nothing
        End Sub
    End Class

End Namespace
