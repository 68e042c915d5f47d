''' <summary>
''' Dati e funzioni comuni della stampa: la connessione al file dati, la data di stampa e
''' l'allineamento dei valori nelle caselle dei modelli.
''' </summary>
Module basModulo
    ''' <summary>Aperta da IniziaStampa con ApriDataBase e chiusa alla sua fine.</summary>
    Public Base As ADODB.Connection
    ''' <summary>Data scritta sul frontespizio, impostata da frmData.</summary>
    Public DataStampa As String = ""

    Public Sub ApriDataBase(ConnessioneVista As String)
        Base = New ADODB.Connection
        Base.Open(ConnessioneVista)
    End Sub

    ''' <summary>
    ''' Allinea Valore a destra in un campo di Lunghezza caratteri; Nothing e DBNull danno un campo
    ''' vuoto. Un valore piu' lungo resta intero.
    ''' </summary>
    Public Function FormattaADestra(Valore As Object, Lunghezza As Integer) As String
        If Valore Is Nothing OrElse IsDBNull(Valore) Then Return Space(Lunghezza)
        Return CStr(Valore).PadLeft(Lunghezza)
    End Function
End Module
