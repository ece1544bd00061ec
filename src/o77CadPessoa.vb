Option Strict Off
Option Explicit On

'=========================================================
'== Objeto de acesso a Tabela CPA_PESSOA (colaboradores do
'== Ponto), com a matrícula (MATRICULA_EXTERNA), o PIS
'== (PESSOA_FISICA), a lotação (PESSOA_FUNC), o horário e o
'== sindicato (PESSOA_FIS_FUNC) e o tipo e o e-mail
'== (PESSOA_PESS) da pessoa.
'=========================================================
Friend Class o77CadPessoa

    Private Const ctObj As String = "o77CadPessoa:"
    Private Const ctErr As String = "HUMANUS"

    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short = -1

    ' A matrícula é a da empresa em uso; o horário, o da empresa de horários.
    Private Const ctSelect As String = "SELECT P.CodPessoa, P.Cracha, P.VIP, P.TipoMarcacao, P.MarcaIntervalo, P.TipoHorario, P.CodEscala, P.Geolocalizacao," & _
        " M.mteNroMatrExterno, M.mteNomeExtenso, M.mteNroFilial, M.mteCodAgrupMatr, F.pfuCodLotacao, FF.pffCodHorario, FF.pffCodSindicato," & _
        " PP.pesTipoPessoa, PP.pesemail, PF.pfiPISNumeroDigito, H.Descricao, H.CodGrupo, H.CHMensal, H.CHSemanal" & _
        " FROM CPA_PESSOA P" & _
        " LEFT JOIN MATRICULA_EXTERNA M ON M.mteCodPessoa = P.CodPessoa AND M.mteCodEmpresa = ?" & _
        " LEFT JOIN PESSOA_FUNC F ON F.pfuCodPessoa = P.CodPessoa" & _
        " LEFT JOIN PESSOA_FIS_FUNC FF ON FF.pffCodPessoa = P.CodPessoa" & _
        " LEFT JOIN PESSOA_PESS PP ON PP.pesCodPessoa = P.CodPessoa" & _
        " LEFT JOIN PESSOA_FISICA PF ON PF.pfiCodPessoa = P.CodPessoa" & _
        " LEFT JOIN RGL_HORARIO H ON H.CodHorario = FF.pffCodHorario AND H.CodEmpresa = ?"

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

    Private Sub sChecaConexao(ByVal pMetodo As String)
        If mCnx Is Nothing Then Err.Raise(1002, ctObj & pMetodo, Nothing, ctErr)
        If mTipoBanco = -1 Then Err.Raise(1020, ctObj & pMetodo, Nothing, ctErr)
    End Sub

    ' Primeira pessoa do filtro, ou Nothing quando não há.
    Private Function fLePessoa(ByVal pMetodo As String, ByVal pWhere As String, ByVal pValor As Object) As o77PessoaPto
        Dim oRs As ADODB.Recordset
        sChecaConexao(pMetodo)
        fLePessoa = Nothing
        oRs = fBDAbre(mCnx, ctSelect & " WHERE " & pWhere & " ORDER BY P.CodPessoa", CR77LibLogin.HSIS.CodEmpresa, CR77Lib.P_EmpHorar, pValor)
        If Not oRs.EOF Then
            fLePessoa = New o77PessoaPto
            With fLePessoa
                .CodPessoa = CInt(oRs.Fields("CodPessoa").Value)
                .Cracha = "" & oRs.Fields("Cracha").Value
                .VIP = CShort(0 & oRs.Fields("VIP").Value)
                .TipoMarcacao = CShort(0 & oRs.Fields("TipoMarcacao").Value)
                .MarcaIntervalo = CShort(0 & oRs.Fields("MarcaIntervalo").Value)
                .TipoHorario = CShort(0 & oRs.Fields("TipoHorario").Value)
                .CodEscala = "" & oRs.Fields("CodEscala").Value
                .Geolocalizacao = CShort(0 & oRs.Fields("Geolocalizacao").Value)
                .Matricula = CInt(0 & oRs.Fields("mteNroMatrExterno").Value)
                .Nome = "" & oRs.Fields("mteNomeExtenso").Value
                .NroFilial = CInt(0 & oRs.Fields("mteNroFilial").Value)
                .CodAgrupMatriculas = "" & oRs.Fields("mteCodAgrupMatr").Value
                .CodLotacao = "" & oRs.Fields("pfuCodLotacao").Value
                .CodSindicato = "" & oRs.Fields("pffCodSindicato").Value
                .TpPes = "" & oRs.Fields("pesTipoPessoa").Value
                .Email = "" & oRs.Fields("pesemail").Value
                .NroPIS = Trim("" & oRs.Fields("pfiPISNumeroDigito").Value)
                .Horario = New o77HorarioPessoa
                .Horario.CodHorario = "" & oRs.Fields("pffCodHorario").Value
                sPreencheHorario(.Horario, oRs)
            End With
        End If
        oRs.Close()
    End Function

    Private Sub sPreencheHorario(ByVal pHorario As o77HorarioPessoa, ByVal pRs As ADODB.Recordset)
        With pHorario
            .Descricao = "" & pRs.Fields("Descricao").Value
            .CodGrupo = "" & pRs.Fields("CodGrupo").Value
            .CHMensal = CDbl(0 & pRs.Fields("CHMensal").Value)
            .CHSemanal = CDbl(0 & pRs.Fields("CHSemanal").Value)
        End With
    End Sub

    ' Busca pelo crachá; sem achar, devolve uma pessoa vazia (CodPessoa 0).
    Public Function BuscaCracha(ByVal pCracha As String) As o77PessoaPto
        BuscaCracha = fLePessoa("BuscaCracha", "P.Cracha = ?", pCracha)
        If BuscaCracha Is Nothing Then BuscaCracha = New o77PessoaPto
    End Function

    ' Busca pelo código da pessoa; sem achar, devolve uma pessoa vazia (CodPessoa 0).
    Public Function BuscaPessoa(ByVal pCodPessoa As Integer) As o77PessoaPto
        BuscaPessoa = fLePessoa("BuscaPessoa", "P.CodPessoa = ?", pCodPessoa)
        If BuscaPessoa Is Nothing Then BuscaPessoa = New o77PessoaPto
    End Function

    ' Busca pela matrícula na empresa em uso; sem achar, devolve uma pessoa vazia (CodPessoa 0).
    Public Function BuscaMatricula(ByVal pMatricula As Integer) As o77PessoaPto
        BuscaMatricula = fLePessoa("BuscaMatricula", "M.mteNroMatrExterno = ?", pMatricula)
        If BuscaMatricula Is Nothing Then BuscaMatricula = New o77PessoaPto
    End Function

    ' Busca pelo PIS, comparado como número (zeros à esquerda não contam); Nothing quando nenhuma
    ' pessoa o tem.
    Public Function BuscaPIS(ByVal pPIS As String) As o77PessoaPto
        Return fLePessoa("BuscaPIS", "PF.pfiPISNumeroDigito <> '' AND CAST(PF.pfiPISNumeroDigito AS DECIMAL(20,0)) = CAST(? AS DECIMAL(20,0))", Trim(pPIS))
    End Function

    ' Registro do Ponto da pessoa; Nothing quando ela ainda não está no Ponto.
    Public Function Carrega(ByVal pCodPessoa As Integer) As o77PessoaPto
        Return fLePessoa("Carrega", "P.CodPessoa = ?", pCodPessoa)
    End Function

    ' A pessoa só é devolvida se tem cartão (CPA_IMAGEM_PONTO) na competência; senão vem vazia.
    Public Function BuscaImagem(ByVal pCodPessoa As Integer, ByVal pCompetencia As String) As o77PessoaPto
        sChecaConexao("BuscaImagem")
        If fBDValor(mCnx, "SELECT CodPessoa FROM CPA_IMAGEM_PONTO WHERE CodPessoa = ? AND Competencia = ? LIMIT 1", pCodPessoa, CInt(Val(pCompetencia))) Is Nothing Then
            Return New o77PessoaPto
        End If
        Return BuscaPessoa(pCodPessoa)
    End Function

    Public Function BuscaHorario(ByVal pCodHorario As String) As o77HorarioPessoa
        Dim oRs As ADODB.Recordset
        sChecaConexao("BuscaHorario")
        BuscaHorario = New o77HorarioPessoa
        BuscaHorario.CodHorario = pCodHorario
        oRs = fBDAbre(mCnx, "SELECT Descricao, CodGrupo, CHMensal, CHSemanal FROM RGL_HORARIO H WHERE CodEmpresa = ? AND CodHorario = ?", CR77Lib.P_EmpHorar, pCodHorario)
        If Not oRs.EOF Then sPreencheHorario(BuscaHorario, oRs)
        oRs.Close()
    End Function

    Public Function GetCracha(ByVal pCodPessoa As Integer) As String
        sChecaConexao("GetCracha")
        Return "" & fBDValor(mCnx, "SELECT Cracha FROM CPA_PESSOA WHERE CodPessoa = ?", pCodPessoa)
    End Function

    Public Function GetNomePessoa(ByVal pCracha As String) As String
        sChecaConexao("GetNomePessoa")
        Return "" & fBDValor(mCnx, "SELECT mteNomeExtenso FROM CPA_PESSOA P, MATRICULA_EXTERNA M WHERE M.mteCodPessoa = P.CodPessoa AND P.Cracha = ? ORDER BY (M.mteCodEmpresa = ?) DESC", pCracha, CR77LibLogin.HSIS.CodEmpresa)
    End Function

    ' Pessoas da empresa em uso que não estão desligadas (situação 3).
    Public Function GetNroPessoasAtivas() As Integer
        sChecaConexao("GetNroPessoasAtivas")
        Return CInt(0 & fBDValor(mCnx, "SELECT COUNT(DISTINCT mteCodPessoa) FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ? AND mteUltSituacao <> '3'", CR77LibLogin.HSIS.CodEmpresa))
    End Function

    ' Verdadeiro quando algum colaborador já usa o crachá.
    Public Function CrachaEmUso(ByVal pCracha As String) As Boolean
        sChecaConexao("CrachaEmUso")
        Return fBDValor(mCnx, "SELECT CodPessoa FROM CPA_PESSOA WHERE Cracha = ? LIMIT 1", pCracha) IsNot Nothing
    End Function

    ' Grava o colaborador: inclui a linha de CPA_PESSOA ou atualiza a que já existe.
    Public Sub Salva(ByVal pPessoa As o77PessoaPto)
        sChecaConexao("Salva")
        With pPessoa
            If fBDValor(mCnx, "SELECT CodPessoa FROM CPA_PESSOA WHERE CodPessoa = ?", .CodPessoa) Is Nothing Then
                sBDExecuta(mCnx, "INSERT INTO CPA_PESSOA (Cracha, VIP, TipoMarcacao, MarcaIntervalo, TipoHorario, CodEscala, Geolocalizacao, CodPessoa) VALUES (?, ?, ?, ?, ?, ?, ?, ?)", _
                         .Cracha, CShort(Val(.VIP)), CShort(Val(.TipoMarcacao)), CShort(Val(.MarcaIntervalo)), CShort(Val(.TipoHorario)), .CodEscala, .Geolocalizacao, .CodPessoa)
            Else
                sBDExecuta(mCnx, "UPDATE CPA_PESSOA SET Cracha = ?, VIP = ?, TipoMarcacao = ?, MarcaIntervalo = ?, TipoHorario = ?, CodEscala = ?, Geolocalizacao = ? WHERE CodPessoa = ?", _
                         .Cracha, CShort(Val(.VIP)), CShort(Val(.TipoMarcacao)), CShort(Val(.MarcaIntervalo)), CShort(Val(.TipoHorario)), .CodEscala, .Geolocalizacao, .CodPessoa)
            End If
        End With
    End Sub

    ' Grava a alteração no histórico de horários (RGL_HISTORICO_HORARIO) e, quando ela já vale
    ' (data até hoje), torna o horário o atual da pessoa.
    Public Sub AlteraHorario(ByVal pHistorico As o77HistoricoHorario)
        Dim oCadHist As New o77CadHistoricoHorario
        sChecaConexao("AlteraHorario")
        With oCadHist
            .BDClasse = mTipoBanco
            .BDConexao = mCnx
            .Inclui(pHistorico)
        End With
        If CDate(fBDData(pHistorico.DataAlteracao)) <= Today Then
            sBDExecuta(mCnx, "UPDATE PESSOA_FIS_FUNC SET pffCodHorario = ? WHERE pffCodPessoa = ?", pHistorico.CodHorario, pHistorico.CodPessoa)
        End If
    End Sub

End Class
