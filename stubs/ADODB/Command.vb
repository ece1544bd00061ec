' Stands in for ADO's Command, Parameters and Parameter (ADODB): SQL with positional (?) parameters, run on MariaDB.
Namespace ADODB

    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String = ""
        Public ReadOnly Property Parameters As New Parameters

        Public Function CreateParameter(Optional Name As String = "", Optional Type As DataTypeEnum = DataTypeEnum.adEmpty, Optional Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional Size As Integer = 0, Optional Value As Object = Nothing) As Parameter
            Return New Parameter With {.Name = Name, .Type = Type, .Direction = Direction, .Size = Size, .Value = Value}
        End Function

        ''' <summary>
        ''' Here the Parameters and Options arguments are ignored and the Parameters collection is
        ''' always used. ADO uses values passed in the Parameters argument instead.
        ''' </summary>
        Public Function Execute(Optional ByRef RecordsAffected As Object = Nothing, Optional Parameters As Object = Nothing, Optional Options As Integer = -1) As Recordset
            Dim nAfetados As Integer
            Execute = ActiveConnection.Query(CommandText, Me.Parameters, nAfetados)
            RecordsAffected = nAfetados
        End Function
    End Class

    Public Class Parameters
        Inherits System.Collections.ObjectModel.Collection(Of Parameter)

        Public Sub Append(oParametro As Parameter)
            Add(oParametro)
        End Sub
    End Class

    Public Class Parameter
        Public Property Name As String = ""
        Public Property Type As DataTypeEnum
        Public Property Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput
        Public Property Size As Integer
        Public Property Value As Object
    End Class

End Namespace
