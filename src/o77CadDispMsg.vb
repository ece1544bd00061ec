Option Strict Off
Option Explicit On

'=========================================================
'== Objeto de acesso a Tabela CPA_DISPOSITIVO_MSG (as
'== mensagens de cada dispositivo, por grupo e tipo).
'=========================================================
Friend Class o77CadDispMsg

    ''' <summary>
    ''' ctObj prefixes the method name in raised errors, and ctErr is passed as their help-file
    ''' argument.
    ''' </summary>
    Private Const ctObj As String = "o77CadDispMsg:"
    Private Const ctErr As String = "HUMANUS"

    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short = -1
    ''' <summary>
    ''' Rebuilt by each Carrega. It is Nothing after a lookup of a single group and type that found
    ''' no row.
    ''' </summary>
    Private mMensagens As Collection

    Public Property BDConexao() As ADODB.Connection
        Get
            Return mCnx
        End Get
        Set(ByVal Value As ADODB.Connection)
            mCnx = Value
        End Set
    End Property

    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)
            mTipoBanco = Value
        End Set
    End Property

    Public ReadOnly Property Mensagens() As Collection
        Get
            Return mMensagens
        End Get
    End Property

    ''' <summary>
    ''' Collection indexes start at 1.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77DispMsg
        Get
            Return CType(mMensagens.Item(pIndice), o77DispMsg)
        End Get
    End Property

    Private Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & pMetodo, Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & pMetodo, Nothing, ctErr)
    End Sub

    ' Grupo 0 carrega todas as mensagens do dispositivo; senão só a do grupo e tipo dados
    ' (Mensagens fica Nothing se ela não existe).
    Public Sub Carrega(ByVal pCodDispositivo As Short, ByVal pCodGrupo As Short, ByVal pTipoMensagem As Short)
        Dim oRs As ADODB.Recordset
        Dim oMsg As o77DispMsg
        sChecaConexao("Carrega")
        mMensagens = New Collection
        ' Placeholders are bound by position: device, group, group, type. With group 0 the OR is
        ' true, so the type is ignored and every message of the device is returned.
        oRs = fBDAbre(mCnx, "SELECT * FROM CPA_DISPOSITIVO_MSG WHERE CodDispositivo = ? AND (? = 0 OR (CodGrupoMensagem = ? AND TipoMensagem = ?))" & _
                    " ORDER BY CodGrupoMensagem, TipoMensagem", pCodDispositivo, pCodGrupo, pCodGrupo, pTipoMensagem)
        Do While Not oRs.EOF
            oMsg = New o77DispMsg
            With oMsg
                ' This field matched the CodDispositivo filter, so it cannot be null, and it is
                ' read without the 0 prefix.
                .CodDispositivo = CShort(oRs.Fields("CodDispositivo").Value)
                ' Prefixing 0 turns a null into 0; a stored 3 reads as "03", which is still 3.
                .CodGrupoMensagem = CShort(0 & oRs.Fields("CodGrupoMensagem").Value)
                .TipoMensagem = CShort(0 & oRs.Fields("TipoMensagem").Value)
                .MsgLinha1 = "" & oRs.Fields("MsgLinha1").Value
                .MsgLinha2 = "" & oRs.Fields("MsgLinha2").Value
                .NroCaracteresUsados = CShort(0 & oRs.Fields("NroCaracteresUsados").Value)
                .Estilo = CShort(0 & oRs.Fields("Estilo").Value)
                .TempoExibicao = CShort(0 & oRs.Fields("TempoExibicao").Value)
            End With
            mMensagens.Add(oMsg)
            oRs.MoveNext()
        Loop
        oRs.Close()
        ' Nothing marks a specific message that was not found. Group 0 with no messages leaves an
        ' empty collection.
        If pCodGrupo <> 0 And mMensagens.Count = 0 Then mMensagens = Nothing
    End Sub

    Public Sub Inclui(ByVal pMsg As o77DispMsg)
        sChecaConexao("Inclui")
        With pMsg
            ' The key columns come last in both the insert and the update, so the two value lists
            ' share one order.
            sBDExecuta(mCnx, "INSERT INTO CPA_DISPOSITIVO_MSG (MsgLinha1, MsgLinha2, NroCaracteresUsados, Estilo, TempoExibicao, CodDispositivo, CodGrupoMensagem, TipoMensagem)" & _
                     " VALUES (?, ?, ?, ?, ?, ?, ?, ?)", .MsgLinha1, .MsgLinha2, .NroCaracteresUsados, .Estilo, .TempoExibicao, .CodDispositivo, .CodGrupoMensagem, .TipoMensagem)
        End With
    End Sub

    Public Sub Edita(ByVal pMsg As o77DispMsg)
        sChecaConexao("Edita")
        With pMsg
            ' Device, group and type are only matched, never changed. Moving a message to another
            ' group or type takes Exclui followed by Inclui.
            sBDExecuta(mCnx, "UPDATE CPA_DISPOSITIVO_MSG SET MsgLinha1 = ?, MsgLinha2 = ?, NroCaracteresUsados = ?, Estilo = ?, TempoExibicao = ?" & _
                     " WHERE CodDispositivo = ? AND CodGrupoMensagem = ? AND TipoMensagem = ?", .MsgLinha1, .MsgLinha2, .NroCaracteresUsados, .Estilo, .TempoExibicao, .CodDispositivo, .CodGrupoMensagem, .TipoMensagem)
        End With
    End Sub

    ' Serve à exclusão da tela f77CadDispMsg.
    Public Sub Exclui(ByVal pMsg As o77DispMsg)
        sChecaConexao("Exclui")
        With pMsg
            ' Deletes the single row with that device, group and type.
            sBDExecuta(mCnx, "DELETE FROM CPA_DISPOSITIVO_MSG WHERE CodDispositivo = ? AND CodGrupoMensagem = ? AND TipoMensagem = ?", .CodDispositivo, .CodGrupoMensagem, .TipoMensagem)
        End With
    End Sub

End Class
