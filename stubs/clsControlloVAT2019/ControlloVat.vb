' Sostituto del servizio europeo di controllo delle partite IVA (clsControlloVAT2019): risponde da un
' registro locale (RegistroIVA.txt accanto alla DLL, oppure il file indicato dalla variabile
' d'ambiente INTRASTAT_REGISTRO_IVA), una partita IVA "<stato><numero>" per riga.
Imports System.IO

Namespace clsControlloVAT2019

    Public Class ControlloVat
        Private ErrorePIVA As String = ""

        Public Function ControlloPartitaIVA(ByVal Stato As String, ByVal Codice As String) As Boolean
            Dim Registro As String = Environment.GetEnvironmentVariable("INTRASTAT_REGISTRO_IVA")
            If Registro = "" Then Registro = Path.Combine(Path.GetDirectoryName(GetType(ControlloVat).Assembly.Location), "RegistroIVA.txt")
            ErrorePIVA = ""
            Try
                Dim Cercata As String = UCase(Trim(Stato) & Trim(Codice))
                Return File.ReadAllLines(Registro).Any(Function(r) UCase(Trim(r)) = Cercata)
            Catch ex As Exception
                ErrorePIVA = "Servizio non disponibile, riprovare più tardi"
                Return False
            End Try
        End Function

        Public Function RestituisciErrorePIVA() As String
            Return ErrorePIVA
        End Function
    End Class

End Namespace
