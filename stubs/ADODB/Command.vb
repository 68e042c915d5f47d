' Sostituto di ADODB.Command e ADODB.Parameter (ADO, COM): il testo SQL porta "?" al posto dei valori,
' che arrivano come parametri; un Recordset aperto sul Command li passa a SQLite.
Namespace ADODB

    Public Enum DataTypeEnum
        adInteger = 3
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    Public Class Parameter
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class Parameters
        Inherits List(Of Parameter)

        Public Sub Append(ByVal Parametro As Parameter)
            Add(Parametro)
        End Sub
    End Class

    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String = ""
        Public ReadOnly Property Parameters As New Parameters

        Public Function CreateParameter(ByVal Name As String, ByVal Type As DataTypeEnum, ByVal Direction As ParameterDirectionEnum, Optional ByVal Size As Integer = 0, Optional ByVal Value As Object = Nothing) As Parameter
            Return New Parameter With {.Name = Name, .Value = Value}
        End Function
    End Class

End Namespace
