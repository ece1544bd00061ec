Option Strict Off
Option Explicit On

'=========================================================
'== Objeto de acesso a Tabela CPA_DISPOSITIVO (relógios de
'== ponto / REP), com o local de acesso (CPA_LOCAL), o
'== fabricante (CPA_FABRICANTE) e a lotação do REP.
'=========================================================
Friend Class o77CadDispositivo

    ''' <summary>
    ''' ctObj prefixes the method name in raised errors, and ctErr is passed as their help-file
    ''' argument.
    ''' </summary>
    Private Const ctObj As String = "o77CadDispositivo:"
    Private Const ctErr As String = "HUMANUS"

    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short = -1
    ''' <summary>
    ''' Rebuilt by each Carrega. It is Nothing after a lookup of a single code that found no row.
    ''' </summary>
    Private mDispositivos As Collection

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

    Public ReadOnly Property Dispositivos() As Collection
        Get
            Return mDispositivos
        End Get
    End Property

    ''' <summary>
    ''' Collection indexes start at 1.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal pIndice As Short) As o77Dispositivo
        Get
            Return CType(mDispositivos.Item(pIndice), o77Dispositivo)
        End Get
    End Property

    Private Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & pMetodo, Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & pMetodo, Nothing, ctErr)
    End Sub

    ' Código 0 carrega todos; senão só aquele (Dispositivos fica Nothing se ele não existe).
    ' pSoHabilitados deixa de fora os desabilitados (Situacao 1).
    Public Sub Carrega(ByVal pCodigo As Short, ByVal pSoHabilitados As Boolean)
        Dim oRs As ADODB.Recordset
        Dim oDisp As o77Dispositivo
        ' pCodigo is bound to both placeholders, so 0 makes the first test true and returns every
        ' device.
        Dim sSQL As String = "SELECT * FROM CPA_DISPOSITIVO WHERE (? = 0 OR Codigo = ?)"
        sChecaConexao("Carrega")
        ' A null Situacao counts as enabled, like 0.
        If pSoHabilitados Then sSQL = sSQL & " AND (Situacao = 0 OR Situacao IS NULL)"
        mDispositivos = New Collection
        oRs = fBDAbre(mCnx, sSQL & " ORDER BY Codigo", pCodigo, pCodigo)
        Do While Not oRs.EOF
            oDisp = New o77Dispositivo
            With oDisp
                .Codigo = CShort(oRs.Fields("Codigo").Value)
                .Denominacao = "" & oRs.Fields("Denominacao").Value
                ' Prefixing 0 turns a null column into 0, and "" & turns null text into "".
                .TipoComunicacao = CShort(0 & oRs.Fields("TipoComunicacao").Value)
                .ModoComunicacao = CShort(0 & oRs.Fields("ModoComunicacao").Value)
                .Catraca = CShort(0 & oRs.Fields("Catraca").Value)
                .COMNroDispositivo = "" & oRs.Fields("COMNroDispositivo").Value
                .COMPorta = "" & oRs.Fields("COMPorta").Value
                .COMVelocidade = CShort(0 & oRs.Fields("COMVelocidade").Value)
                .Situacao = CShort(0 & oRs.Fields("Situacao").Value)
                .CodLocal = CShort(0 & oRs.Fields("CodLocal").Value)
                .EndIP = "" & oRs.Fields("EndIP").Value
                .PortaTCP = "" & oRs.Fields("PortaTCP").Value
                ' The property is named NroFabREP, while the column is NroFabricacaoREP.
                .NroFabREP = "" & oRs.Fields("NroFabricacaoREP").Value
                .CodLotacao = "" & oRs.Fields("CodLotacao").Value
                .CodFabricante = CShort(0 & oRs.Fields("CodFabricante").Value)
            End With
            mDispositivos.Add(oDisp)
            oRs.MoveNext()
        Loop
        oRs.Close()
        ' Only a lookup of one code turns an empty result into Nothing; code 0 on an empty table
        ' leaves an empty collection.
        If pCodigo <> 0 And mDispositivos.Count = 0 Then mDispositivos = Nothing
    End Sub

    ' Inclui, Edita, Exclui e Proximo servem à gravação da tela f77CadDispositivo.
    Public Function Proximo() As Short
        sChecaConexao("Proximo")
        ' The next code is the highest code plus 1, for example 7 gives 8. An empty table makes
        ' the prefixed value "0", which gives 1.
        Return CShort(0 & fBDValor(mCnx, "SELECT MAX(Codigo) FROM CPA_DISPOSITIVO")) + 1
    End Function

    Public Sub Inclui(ByVal pDisp As o77Dispositivo)
        sChecaConexao("Inclui")
        With pDisp
            ' Codigo comes last in both Inclui and Edita, so the two value lists share one order,
            ' and position decides which value goes to which column.
            sBDExecuta(mCnx, "INSERT INTO CPA_DISPOSITIVO (Denominacao, TipoComunicacao, ModoComunicacao, Catraca, COMNroDispositivo, COMPorta, COMVelocidade, Situacao," & _
                     " CodLocal, EndIP, PortaTCP, NroFabricacaoREP, CodLotacao, CodFabricante, Codigo) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", _
                     .Denominacao, .TipoComunicacao, .ModoComunicacao, .Catraca, .COMNroDispositivo, .COMPorta, .COMVelocidade, .Situacao, _
                     .CodLocal, .EndIP, .PortaTCP, .NroFabREP, .CodLotacao, .CodFabricante, .Codigo)
        End With
    End Sub

    Public Sub Edita(ByVal pDisp As o77Dispositivo)
        sChecaConexao("Edita")
        With pDisp
            ' Codigo is only matched here, so a device's code cannot be changed through Edita.
            sBDExecuta(mCnx, "UPDATE CPA_DISPOSITIVO SET Denominacao = ?, TipoComunicacao = ?, ModoComunicacao = ?, Catraca = ?, COMNroDispositivo = ?, COMPorta = ?, COMVelocidade = ?, Situacao = ?," & _
                     " CodLocal = ?, EndIP = ?, PortaTCP = ?, NroFabricacaoREP = ?, CodLotacao = ?, CodFabricante = ? WHERE Codigo = ?", _
                     .Denominacao, .TipoComunicacao, .ModoComunicacao, .Catraca, .COMNroDispositivo, .COMPorta, .COMVelocidade, .Situacao, _
                     .CodLocal, .EndIP, .PortaTCP, .NroFabREP, .CodLotacao, .CodFabricante, .Codigo)
        End With
    End Sub

    ' As mensagens do dispositivo (CPA_DISPOSITIVO_MSG) saem com ele.
    Public Sub Exclui(ByVal pDisp As o77Dispositivo)
        sChecaConexao("Exclui")
        ' The device's messages are deleted before the device itself, so no CPA_DISPOSITIVO_MSG
        ' rows are left under a code that no longer exists.
        sBDExecuta(mCnx, "DELETE FROM CPA_DISPOSITIVO_MSG WHERE CodDispositivo = ?", pDisp.Codigo)
        sBDExecuta(mCnx, "DELETE FROM CPA_DISPOSITIVO WHERE Codigo = ?", pDisp.Codigo)
    End Sub

End Class
