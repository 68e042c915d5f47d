''' <summary>
''' Gestione degli errori intercettati dalle routine del programma.
''' </summary>
Module basGestioneErrore

    ''' <summary>
    ''' Comunica all'utente l'errore e dove è avvenuto e chiede se proseguire: restituisce "S" per
    ''' proseguire, "N" quando l'utente sceglie di fermarsi. Tutti i chiamanti passano Chiudi = False.
    ''' </summary>
    Public Function GestioneERRORE(ByVal Numero As Long, ByVal Descrizione As String, ByVal Dove As String, ByVal Chiudi As Boolean) As String
        Dim Testo As String = "Si è verificato l'errore n. " & Numero & ":" & vbCr & Descrizione & vbCr & vbCr & "in: " & Dove

        If MsgBox(Testo & vbCr & vbCr & "Proseguire l'operazione?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Errore") = MsgBoxResult.No Then
            Return "N"
        End If
        Return "S"
    End Function

End Module
