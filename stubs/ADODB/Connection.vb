' Stands in for ADO's Connection (ADODB.Connection): hands the program's SQL to MariaDB through MySqlConnector.
Imports MySqlConnector

Namespace ADODB

    Public Class Connection
        Private mCnx As MySqlConnection

        Public Property ConnectionString As String = ""
        Public Property CommandTimeout As Integer = 30
        Public Property ConnectionTimeout As Integer = 15
        Public ReadOnly Property Errors As New Errors

        Public ReadOnly Property State As ObjectStateEnum
            Get
                If mCnx IsNot Nothing AndAlso mCnx.State = System.Data.ConnectionState.Open Then Return ObjectStateEnum.adStateOpen
                Return ObjectStateEnum.adStateClosed
            End Get
        End Property

        Public Sub Open(Optional ConnectionString As String = "", Optional UserID As String = "", Optional Password As String = "", Optional Options As Integer = -1)
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            Dim oCsb As New MySqlConnectionStringBuilder
            Dim oIn As New System.Data.Common.DbConnectionStringBuilder
            oIn.ConnectionString = Me.ConnectionString
            ' Keys of other providers (Provider, Driver, DSN...) are not MySqlConnector's: they are left out.
            For Each sKey As String In oIn.Keys
                Try
                    oCsb(sKey) = oIn(sKey)
                Catch ex As ArgumentException
                End Try
            Next
            If UserID <> "" Then oCsb.UserID = UserID
            If Password <> "" Then oCsb.Password = Password
            oCsb.AllowUserVariables = True
            oCsb.ConvertZeroDateTime = True
            oCsb.TreatTinyAsBoolean = False
            oCsb.GuidFormat = MySqlGuidFormat.None
            oCsb.ConnectionTimeout = CUInt(ConnectionTimeout)
            mCnx = New MySqlConnection(oCsb.ConnectionString)
            Run(Sub() mCnx.Open())
            ' The code was written for the lenient MySQL of its time: values that don't fit are trimmed, not refused.
            Execute("SET SESSION sql_mode = 'NO_ENGINE_SUBSTITUTION'")
        End Sub

        Public Sub Close()
            If mCnx IsNot Nothing Then mCnx.Close()
            mCnx = Nothing
        End Sub

        Public Function Execute(CommandText As String, Optional ByRef RecordsAffected As Object = Nothing, Optional Options As Integer = -1) As Recordset
            Dim nAfetados As Integer
            Execute = Query(CommandText, Nothing, nAfetados)
            RecordsAffected = nAfetados
        End Function

        ' Runs one statement with its positional (?) parameters; a statement that gives rows returns them all
        ' in an open Recordset (so that other statements may run while it is read), any other a closed one.
        Friend Function Query(sSQL As String, oParams As Parameters, ByRef nAfetados As Integer) As Recordset
            Dim rs As New Recordset
            Dim n As Integer
            Run(Sub()
                    Using cmd As New MySqlCommand(sSQL, mCnx)
                        cmd.CommandTimeout = CommandTimeout
                        If oParams IsNot Nothing Then
                            For Each p As Parameter In oParams
                                cmd.Parameters.Add(New MySqlParameter With {.Value = If(p.Value Is Nothing, DBNull.Value, p.Value)})
                            Next
                        End If
                        Using rd As MySqlDataReader = cmd.ExecuteReader()
                            If rd.FieldCount > 0 Then rs.Load(rd, Me)
                            Do While rd.NextResult()
                            Loop
                            n = rd.RecordsAffected
                        End Using
                    End Using
                End Sub)
            nAfetados = n
            Return rs
        End Function

        ' ADO keeps the provider's errors in Errors; the error itself still reaches the caller.
        Private Sub Run(oAcao As Action)
            Try
                Errors.Clear()
                oAcao()
            Catch ex As MySqlException
                Errors.Add(New [Error] With {.Number = ex.Number, .Description = ex.Message, .Source = "MySqlConnector"})
                Throw
            End Try
        End Sub
    End Class

    Public Class [Error]
        Public Property Number As Integer
        Public Property Description As String
        Public Property Source As String
    End Class

    Public Class Errors
        Inherits System.Collections.ObjectModel.Collection(Of [Error])
    End Class

End Namespace
