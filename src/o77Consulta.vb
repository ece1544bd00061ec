Option Strict Off
Option Explicit On

'=========================================================
'== Comandos parametrizados das classes de dados do Ponto
'== (pessoas, crachás, dispositivos, locais, e-mails ...).
'== Cada "?" do texto recebe um valor, na ordem dada.
'=========================================================
Friend Module o77Consulta

    ''' <summary>
    ''' Returns the open recordset, which the caller reads and then closes.
    ''' </summary>
    Friend Function fBDAbre(ByVal pCnx As ADODB.Connection, ByVal pSQL As String, ByVal ParamArray pValores() As Object) As ADODB.Recordset
        Return fBDComando(pCnx, pSQL, pValores).Execute()
    End Function

    Friend Sub sBDExecuta(ByVal pCnx As ADODB.Connection, ByVal pSQL As String, ByVal ParamArray pValores() As Object)
        fBDComando(pCnx, pSQL, pValores).Execute()
    End Sub

    ' Primeiro campo da primeira linha, ou Nothing quando não há linha.
    Friend Function fBDValor(ByVal pCnx As ADODB.Connection, ByVal pSQL As String, ByVal ParamArray pValores() As Object) As Object
        Dim oRs As ADODB.Recordset = fBDComando(pCnx, pSQL, pValores).Execute()
        fBDValor = Nothing
        ' When the first field of the row is NULL, this returns DBNull.Value rather than Nothing,
        ' and callers prefix "" or 0 to absorb either case.
        If Not oRs.EOF Then fBDValor = oRs.Fields(0).Value
        oRs.Close()
    End Function

    ' Datas chegam como texto dd/mm/aaaa; vazio grava NULL.
    Friend Function fBDData(ByVal pData As Object) As Object
        Dim d As Date
        ' Nothing, DBNull and blank or space-only text all map to DBNull.Value, which fBDComando
        ' then binds as a NULL parameter.
        If pData Is Nothing OrElse IsDBNull(pData) OrElse Trim(CStr(pData)) = "" Then Return DBNull.Value
        If TypeOf pData Is Date Then Return pData
        ' The formats are tried in the invariant culture with the day before the month; text that
        ' matches none falls through to CDate, which follows the current culture and raises on
        ' text it cannot read.
        If Date.TryParseExact(Trim(CStr(pData)), New String() {"dd/MM/yyyy", "d/M/yyyy", "dd/MM/yyyy HH:mm:ss", "yyyy-MM-dd", "yyyyMMdd"}, _
                              Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
        Return CDate(pData)
    End Function

    ' Data lida do banco, devolvida como dd/mm/aaaa.
    Friend Function fBDTextoData(ByVal pValor As Object) As String
        If pValor Is Nothing OrElse IsDBNull(pValor) Then Return ""
        ' Date values are formatted day first, and anything else, such as text already stored, is
        ' returned unchanged through CStr.
        If TypeOf pValor Is Date Then Return CDate(pValor).ToString("dd/MM/yyyy")
        Return CStr(pValor)
    End Function

    ''' <summary>
    ''' Binds each value by position, in order, to the "?" markers, choosing the ADO type from the
    ''' runtime type of the value.
    ''' </summary>
    Private Function fBDComando(ByVal pCnx As ADODB.Connection, ByVal pSQL As String, ByVal pValores() As Object) As ADODB.Command
        Dim oCmd As New ADODB.Command
        Dim i As Integer
        Dim v As Object
        oCmd.ActiveConnection = pCnx
        oCmd.CommandText = pSQL
        If pValores IsNot Nothing Then
            For i = 0 To pValores.Length - 1
                v = pValores(i)
                If v Is Nothing OrElse IsDBNull(v) Then
                    ' A null value is sent as a one-character varchar that holds DBNull.Value.
                    oCmd.Parameters.Append(oCmd.CreateParameter("p" & i, ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 1, DBNull.Value))
                ElseIf TypeOf v Is Date Then
                    oCmd.Parameters.Append(oCmd.CreateParameter("p" & i, ADODB.DataTypeEnum.adDate, ADODB.ParameterDirectionEnum.adParamInput, 0, v))
                ElseIf TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Byte OrElse TypeOf v Is Boolean Then
                    ' Long values go through CInt, so one outside the 32-bit range raises an
                    ' overflow, and Boolean True is sent as -1.
                    oCmd.Parameters.Append(oCmd.CreateParameter("p" & i, ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, CInt(v)))
                ElseIf TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal Then
                    oCmd.Parameters.Append(oCmd.CreateParameter("p" & i, ADODB.DataTypeEnum.adDouble, ADODB.ParameterDirectionEnum.adParamInput, 0, CDbl(v)))
                Else
                    ' The size is the text length but at least 1, so an empty string still gets a
                    ' valid parameter size; any other type reaches this branch through CStr.
                    oCmd.Parameters.Append(oCmd.CreateParameter("p" & i, ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(CStr(v))), CStr(v)))
                End If
            Next
        End If
        Return oCmd
    End Function

End Module
