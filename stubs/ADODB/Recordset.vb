' Stands in for ADO's Recordset, Fields and Field (ADODB): a client-side cursor over the rows MariaDB returned.
Imports MySqlConnector

Namespace ADODB

    Public Class Recordset
        Private mNomes As String() = {}
        Private mTipos As Type() = {}
        Private mLinhas As New List(Of Object())
        Private mPos As Integer
        Private mState As ObjectStateEnum = ObjectStateEnum.adStateClosed
        Private mFields As Fields

        Public Property ActiveConnection As Object
        Public Property Source As String = ""

        Public Sub New()
            mFields = New Fields(Me)
        End Sub

        Friend Sub Load(rd As MySqlDataReader, oCnx As Connection)
            Dim n As Integer = rd.FieldCount
            ReDim mNomes(n - 1) : ReDim mTipos(n - 1)
            For i As Integer = 0 To n - 1
                mNomes(i) = rd.GetName(i)
                mTipos(i) = rd.GetFieldType(i)
            Next
            Do While rd.Read()
                Dim vLinha(n - 1) As Object
                rd.GetValues(vLinha)
                mLinhas.Add(vLinha)
            Loop
            mPos = 0
            mState = ObjectStateEnum.adStateOpen
            mFields = New Fields(Me)
            ActiveConnection = oCnx
        End Sub

        ''' <summary>
        ''' CursorType, LockType and Options are ignored: the rows are always a read-only copy taken
        ''' when the query runs. In ADO, a keyset or dynamic cursor shows later changes made by
        ''' others, and a lock type other than adLockReadOnly lets rows be changed.
        ''' </summary>
        Public Sub Open(Optional Source As Object = Nothing, Optional ActiveConnection As Object = Nothing, Optional CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional Options As Integer = -1)
            If Source Is Nothing Then Source = Me.Source
            If ActiveConnection Is Nothing Then ActiveConnection = Me.ActiveConnection
            Dim rs As Recordset
            If TypeOf Source Is Command Then
                rs = DirectCast(Source, Command).Execute()
            Else
                Dim oCnx As Connection = TryCast(ActiveConnection, Connection)
                If oCnx Is Nothing Then
                    oCnx = New Connection
                    oCnx.Open(CStr(ActiveConnection))
                End If
                rs = oCnx.Execute(CStr(Source))
                Me.Source = CStr(Source)
            End If
            ' Calling Open on a recordset that is already open simply replaces its rows here. ADO
            ' refuses Open while the recordset is open and raises an error.
            mNomes = rs.mNomes : mTipos = rs.mTipos : mLinhas = rs.mLinhas
            mPos = 0
            mState = ObjectStateEnum.adStateOpen
            mFields = New Fields(Me)
            Me.ActiveConnection = rs.ActiveConnection
        End Sub

        ''' <summary>
        ''' Closing an already closed recordset does nothing here, whereas ADO raises an error.
        ''' </summary>
        Public Sub Close()
            mLinhas = New List(Of Object())
            mPos = 0
            mState = ObjectStateEnum.adStateClosed
        End Sub

        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return mState
            End Get
        End Property

        Public ReadOnly Property Fields As Fields
            Get
                Return mFields
            End Get
        End Property

        ' rs!Campo and rs("Campo") read the field of the current row.
        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Return mFields(Index)
            End Get
        End Property

        ''' <summary>
        ''' On a closed recordset EOF is True here, since Close empties the rows. ADO raises an
        ''' error when EOF is read on a closed recordset.
        ''' </summary>
        Public ReadOnly Property EOF As Boolean
            Get
                Return mPos >= mLinhas.Count
            End Get
        End Property

        Public Sub MoveNext()
            If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            mPos += 1
        End Sub

        Friend ReadOnly Property Nomes As String()
            Get
                Return mNomes
            End Get
        End Property

        Friend Function Tipo(i As Integer) As Type
            Return mTipos(i)
        End Function

        Friend Function Valor(i As Integer) As Object
            If mPos < 0 OrElse mPos >= mLinhas.Count Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            Return mLinhas(mPos)(i)
        End Function
    End Class

    Public Class Fields
        Implements IEnumerable
        Private ReadOnly mRs As Recordset
        Private ReadOnly mItens As New List(Of Field)

        Friend Sub New(rs As Recordset)
            mRs = rs
            For i As Integer = 0 To rs.Nomes.Length - 1
                mItens.Add(New Field(rs, i))
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return mItens.Count
            End Get
        End Property

        ' By position (0 first) or by name, as ADO: names are compared without case.
        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                If TypeOf Index Is String Then
                    For Each f As Field In mItens
                        If String.Equals(f.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return f
                    Next
                    Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal: " & CStr(Index))
                End If
                ' A position past the end throws ArgumentOutOfRangeException from the list here,
                ' not the item-not-found error ADO raises for an unknown ordinal.
                Return mItens(CInt(Index))
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mItens.GetEnumerator()
        End Function
    End Class

    ' A Field stays bound to its recordset: its Value is the one of the recordset's current row. In an expression
    ' it stands for its Value, as ADO's default member does.
    Public Class Field
        Implements IConvertible, IFormattable
        Private ReadOnly mRs As Recordset
        Private ReadOnly mIdx As Integer

        Friend Sub New(rs As Recordset, i As Integer)
            mRs = rs
            mIdx = i
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return mRs.Nomes(mIdx)
            End Get
        End Property

        ''' <summary>
        ''' Value is read-only here. ADO lets a Value be assigned to change the current row, which
        ''' this stub cannot do.
        ''' </summary>
        Public ReadOnly Property Value As Object
            Get
                Return mRs.Valor(mIdx)
            End Get
        End Property

        Public ReadOnly Property Type As DataTypeEnum
            Get
                Select Case System.Type.GetTypeCode(mRs.Tipo(mIdx))
                    Case TypeCode.String, TypeCode.Char : Return DataTypeEnum.adVarChar
                    Case TypeCode.Int16, TypeCode.Byte, TypeCode.SByte : Return DataTypeEnum.adSmallInt
                    Case TypeCode.Int32, TypeCode.UInt16 : Return DataTypeEnum.adInteger
                    Case TypeCode.Int64, TypeCode.UInt32, TypeCode.UInt64 : Return DataTypeEnum.adBigInt
                    Case TypeCode.Single : Return DataTypeEnum.adSingle
                    Case TypeCode.Double : Return DataTypeEnum.adDouble
                    Case TypeCode.Decimal : Return DataTypeEnum.adNumeric
                    Case TypeCode.DateTime : Return DataTypeEnum.adDBTimeStamp
                    Case TypeCode.Boolean : Return DataTypeEnum.adBoolean
                    Case Else : Return DataTypeEnum.adLongVarBinary
                End Select
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return Convert.ToString(Value)
        End Function

        Public Shared Narrowing Operator CType(f As Field) As String
            Return f.Value
        End Operator
        Public Shared Narrowing Operator CType(f As Field) As Boolean
            Return f.Value
        End Operator
        Public Shared Narrowing Operator CType(f As Field) As Byte
            Return f.Value
        End Operator
        Public Shared Narrowing Operator CType(f As Field) As Short
            Return f.Value
        End Operator
        Public Shared Narrowing Operator CType(f As Field) As Integer
            Return f.Value
        End Operator
        Public Shared Narrowing Operator CType(f As Field) As Long
            Return f.Value
        End Operator
        Public Shared Narrowing Operator CType(f As Field) As Single
            Return f.Value
        End Operator
        Public Shared Narrowing Operator CType(f As Field) As Double
            Return f.Value
        End Operator
        Public Shared Narrowing Operator CType(f As Field) As Decimal
            Return f.Value
        End Operator
        Public Shared Narrowing Operator CType(f As Field) As Date
            Return f.Value
        End Operator

        Private Shared Function V(o As Object) As Object
            If TypeOf o Is Field Then Return DirectCast(o, Field).Value
            Return o
        End Function

        Public Shared Operator &(a As Field, b As Object) As Object
            Return V(a) & V(b)
        End Operator
        Public Shared Operator &(a As Object, b As Field) As Object
            Return V(a) & V(b)
        End Operator
        Public Shared Operator &(a As Field, b As Field) As Object
            Return V(a) & V(b)
        End Operator
        Public Shared Operator +(a As Field, b As Object) As Object
            Return V(a) + V(b)
        End Operator
        Public Shared Operator +(a As Object, b As Field) As Object
            Return V(a) + V(b)
        End Operator
        Public Shared Operator +(a As Field, b As Field) As Object
            Return V(a) + V(b)
        End Operator
        Public Shared Operator -(a As Field, b As Object) As Object
            Return V(a) - V(b)
        End Operator
        Public Shared Operator -(a As Object, b As Field) As Object
            Return V(a) - V(b)
        End Operator
        Public Shared Operator -(a As Field, b As Field) As Object
            Return V(a) - V(b)
        End Operator
        Public Shared Operator *(a As Field, b As Object) As Object
            Return V(a) * V(b)
        End Operator
        Public Shared Operator *(a As Object, b As Field) As Object
            Return V(a) * V(b)
        End Operator
        Public Shared Operator /(a As Field, b As Object) As Object
            Return V(a) / V(b)
        End Operator
        Public Shared Operator /(a As Object, b As Field) As Object
            Return V(a) / V(b)
        End Operator
        Public Shared Operator \(a As Field, b As Object) As Object
            Return V(a) \ V(b)
        End Operator
        Public Shared Operator Mod(a As Field, b As Object) As Object
            Return V(a) Mod V(b)
        End Operator
        Public Shared Operator =(a As Field, b As Object) As Object
            Return V(a) = V(b)
        End Operator
        Public Shared Operator =(a As Object, b As Field) As Object
            Return V(a) = V(b)
        End Operator
        Public Shared Operator =(a As Field, b As Field) As Object
            Return V(a) = V(b)
        End Operator
        Public Shared Operator <>(a As Field, b As Object) As Object
            Return V(a) <> V(b)
        End Operator
        Public Shared Operator <>(a As Object, b As Field) As Object
            Return V(a) <> V(b)
        End Operator
        Public Shared Operator <>(a As Field, b As Field) As Object
            Return V(a) <> V(b)
        End Operator
        Public Shared Operator <(a As Field, b As Object) As Object
            Return V(a) < V(b)
        End Operator
        Public Shared Operator >(a As Field, b As Object) As Object
            Return V(a) > V(b)
        End Operator
        Public Shared Operator <=(a As Field, b As Object) As Object
            Return V(a) <= V(b)
        End Operator
        Public Shared Operator >=(a As Field, b As Object) As Object
            Return V(a) >= V(b)
        End Operator
        Public Shared Operator <(a As Object, b As Field) As Object
            Return V(a) < V(b)
        End Operator
        Public Shared Operator >(a As Object, b As Field) As Object
            Return V(a) > V(b)
        End Operator
        Public Shared Operator <=(a As Object, b As Field) As Object
            Return V(a) <= V(b)
        End Operator
        Public Shared Operator >=(a As Object, b As Field) As Object
            Return V(a) >= V(b)
        End Operator

        ' Where a Field travels as Object, the Visual Basic run-time converts it through its Value.
        Private Function C() As IConvertible
            Dim o As Object = Value
            If TypeOf o Is IConvertible Then Return DirectCast(o, IConvertible)
            Return Convert.ToString(o)
        End Function
        Public Function GetTypeCode() As TypeCode Implements IConvertible.GetTypeCode
            Return C().GetTypeCode()
        End Function
        Public Function ToBoolean(p As IFormatProvider) As Boolean Implements IConvertible.ToBoolean
            Return C().ToBoolean(p)
        End Function
        Public Function ToChar(p As IFormatProvider) As Char Implements IConvertible.ToChar
            Return C().ToChar(p)
        End Function
        Public Function ToSByte(p As IFormatProvider) As SByte Implements IConvertible.ToSByte
            Return C().ToSByte(p)
        End Function
        Public Function ToByte(p As IFormatProvider) As Byte Implements IConvertible.ToByte
            Return C().ToByte(p)
        End Function
        Public Function ToInt16(p As IFormatProvider) As Short Implements IConvertible.ToInt16
            Return C().ToInt16(p)
        End Function
        Public Function ToUInt16(p As IFormatProvider) As UShort Implements IConvertible.ToUInt16
            Return C().ToUInt16(p)
        End Function
        Public Function ToInt32(p As IFormatProvider) As Integer Implements IConvertible.ToInt32
            Return C().ToInt32(p)
        End Function
        Public Function ToUInt32(p As IFormatProvider) As UInteger Implements IConvertible.ToUInt32
            Return C().ToUInt32(p)
        End Function
        Public Function ToInt64(p As IFormatProvider) As Long Implements IConvertible.ToInt64
            Return C().ToInt64(p)
        End Function
        Public Function ToUInt64(p As IFormatProvider) As ULong Implements IConvertible.ToUInt64
            Return C().ToUInt64(p)
        End Function
        Public Function ToSingle(p As IFormatProvider) As Single Implements IConvertible.ToSingle
            Return C().ToSingle(p)
        End Function
        Public Function ToDouble(p As IFormatProvider) As Double Implements IConvertible.ToDouble
            Return C().ToDouble(p)
        End Function
        Public Function ToDecimal(p As IFormatProvider) As Decimal Implements IConvertible.ToDecimal
            Return C().ToDecimal(p)
        End Function
        Public Function ToDateTime(p As IFormatProvider) As Date Implements IConvertible.ToDateTime
            Return C().ToDateTime(p)
        End Function
        Public Function ToString1(p As IFormatProvider) As String Implements IConvertible.ToString
            Return C().ToString(p)
        End Function
        Public Function ToString2(sFormato As String, p As IFormatProvider) As String Implements IFormattable.ToString
            Dim o As Object = Value
            If TypeOf o Is IFormattable Then Return DirectCast(o, IFormattable).ToString(sFormato, p)
            Return Convert.ToString(o, p)
        End Function
        Public Function ToType(t As Type, p As IFormatProvider) As Object Implements IConvertible.ToType
            Return C().ToType(t, p)
        End Function
    End Class

End Namespace
