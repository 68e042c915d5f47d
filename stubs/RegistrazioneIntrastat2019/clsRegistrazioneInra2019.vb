' Sostituto della libreria di licenza RegistrazioneIntrastat2019 (il server delle licenze non è
' raggiungibile): il controllo termina sempre senza licenza; nessuna chiave, impostazione, data o
' file la concede.
Namespace RegistrazioneIntrastat2019

    Public Class clsRegistrazioneInra2019

        Public Sub ControlloAttivazione()
            Console.Error.WriteLine("Licenza non presente: il programma termina.")
        End Sub

        Public Function FinitoAttivazione() As Boolean
            Return True
        End Function

        Public Function PresenzaLicenza() As Boolean
            Return False
        End Function
    End Class

    ' Importata da frmINTRA2Quater.vb, senza membri usati.
    Public Class clsDatiAziendali
    End Class

End Namespace
