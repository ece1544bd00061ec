' Stands in for the maker's CRLib80.CRLib77 (CR77Lib.oModObj): the session's company, workstation
' and access restriction, and the look-ups of the personnel tables (people, registrations,
' departments, unions, schedules, positions, payroll types, rubrics) that the screens make.
Imports System.Globalization

Namespace CRLib80

    Public Class CRLib77
        Inherits CRBiblioteca

        Public BDConexao As ADODB.Connection
        Public BDClasse As Short

        ' Set by the start and the company picker
        Public Property CR_NroWSAtual As Short
        Public Property CR_CodEmpresa As String = ""
        ' 1 none, 2 by branch, 3 by branch and department (crEnumTipoRestricao)
        Public Property CR_TipoRestricao As Short = crEnumTipoRestricao.Global_
        ' The company that owns the table the next look-up reads (P_EmpRubrica, P_EmpHorar...)
        Public Property CR_CodEmpTabela As String = ""
        ' The signed-in user, whose profiles limit the payroll types (CR_f76VerifPerfilFolha)
        Public Property CR_UsuarioAtual As String = ""

        '-----------------------------------------------------------------------------------------
        ' SQL helpers: values go as parameters (?), in order.
        '-----------------------------------------------------------------------------------------

        Private Function fAbre(ByVal pSql As String, ByVal pValores() As Object) As ADODB.Recordset
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = BDConexao
            cmd.CommandText = pSql
            For Each v As Object In pValores
                Dim t As ADODB.DataTypeEnum = ADODB.DataTypeEnum.adVarChar
                If TypeOf v Is Date Then
                    t = ADODB.DataTypeEnum.adDate
                ElseIf TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Long Then
                    t = ADODB.DataTypeEnum.adInteger
                ElseIf TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal Then
                    t = ADODB.DataTypeEnum.adDouble
                End If
                cmd.Parameters.Append(cmd.CreateParameter("p" & cmd.Parameters.Count, t, ADODB.ParameterDirectionEnum.adParamInput, 255, v))
            Next
            Return cmd.Execute()
        End Function

        ' The first column of the first row, or Nothing when there is no row (or it is Null).
        Private Function fValor(ByVal pSql As String, ByVal ParamArray pValores() As Object) As Object
            Dim rs As ADODB.Recordset = fAbre(pSql, pValores)
            fValor = Nothing
            If Not rs.EOF Then
                If Not IsDBNull(rs.Fields(0).Value) Then fValor = rs.Fields(0).Value
            End If
            rs.Close()
        End Function

        Private Function fTexto(ByVal pSql As String, ByVal ParamArray pValores() As Object) As String
            Dim v As Object = fValor(pSql, pValores)
            If v Is Nothing Then Return ""
            Return Trim(CStr(v))
        End Function

        Private Shared Function fPessoa(ByVal pCodPessoa As Object) As Integer
            Return CInt(Val("" & pCodPessoa))
        End Function

        ' The company that owns a shared table of the session's company (EMPRESA_DESCRITOR), or the
        ' session's company itself when it has no descriptor.
        Private Function fEmpDona(ByVal pColuna As String) As String
            Dim s As String = fTexto("SELECT " & pColuna & " FROM EMPRESA_DESCRITOR WHERE dcrCodEmpresa = ?", CR_CodEmpresa)
            Return If(s = "", CR_CodEmpresa, s)
        End Function

        '-----------------------------------------------------------------------------------------
        ' People
        '-----------------------------------------------------------------------------------------

        Public Function CR_fGetNomePessoa(ByVal pCodPessoa As Object) As String
            Dim s As String = fTexto("SELECT pesNomeExtenso FROM PESSOA_PESS WHERE pesCodPessoa = ?", fPessoa(pCodPessoa))
            If s = "" Then s = fTexto("SELECT mteNomeExtenso FROM MATRICULA_EXTERNA WHERE mteCodPessoa = ? ORDER BY mteCodEmpresa", fPessoa(pCodPessoa))
            Return s
        End Function

        Public Function CR_fGetTipoPessoa(ByVal pCodPessoa As Object) As String
            Return fTexto("SELECT pesTipoPessoa FROM PESSOA_PESS WHERE pesCodPessoa = ?", fPessoa(pCodPessoa))
        End Function

        Public Function CR_fGetNomeTipoPessoa(ByVal pTipoPessoa As Object) As String
            Return fTexto("SELECT tppDenominacao FROM TIPO_PESSOA WHERE tppCodTipoPessoa = ?", Trim("" & pTipoPessoa))
        End Function

        ' The registration group (vínculo) of a person type.
        Public Function CR_f77GetAgrupMatr(ByVal pTipoPessoa As Object) As String
            Return fTexto("SELECT tppCodAgrupMatr FROM TIPO_PESSOA WHERE tppCodTipoPessoa = ?", Trim("" & pTipoPessoa))
        End Function

        ' The person's registration in the session's company (or the first one when none is chosen).
        Private Function fMatricula(ByVal pCampo As String, ByVal pCodPessoa As Object) As String
            Return fTexto("SELECT " & pCampo & " FROM MATRICULA_EXTERNA WHERE mteCodPessoa = ? AND (? = '' OR mteCodEmpresa = ?) ORDER BY mteCodEmpresa", _
                fPessoa(pCodPessoa), CR_CodEmpresa, CR_CodEmpresa)
        End Function

        Public Function CR_fGetMatrExterna(ByVal pCodPessoa As Object) As String
            Return fMatricula("mteNroMatrExterno", pCodPessoa)
        End Function

        Public Function CR_fGetFilialPessoa(ByVal pCodPessoa As Object) As Short
            Return CShort(Val(fMatricula("mteNroFilial", pCodPessoa)))
        End Function

        Public Function CR_fGetEmpresaPessoa(ByVal pCodPessoa As Object) As String
            Return fTexto("SELECT mteCodEmpresa FROM MATRICULA_EXTERNA WHERE mteCodPessoa = ? ORDER BY mteCodEmpresa", fPessoa(pCodPessoa))
        End Function

        ' The person's last situation (3 = dismissed).
        Public Function CR_fGetUltSitPessoa(ByVal pCodPessoa As Object) As String
            Return fMatricula("mteUltSituacao", pCodPessoa)
        End Function

        ' The date the contract ended (the start of the person's last situation 3); False when none.
        Public Function CR_f77GetDtRescisao(ByVal pCodPessoa As Object, ByRef pDtRescisao As Object) As Boolean
            Dim v As Object = fValor("SELECT MAX(sitDataInicio) FROM SITUACAO_PESSOA WHERE sitCodPessoa = ? AND sitCodSituacao = 3", fPessoa(pCodPessoa))
            If v Is Nothing Then Return False
            pDtRescisao = CDate(v).Date
            Return True
        End Function

        ' The admission date (start of the contract), Nothing when unknown.
        Public Function CR_fGetDtAdm(ByVal pCodPessoa As Object) As Object
            Return fValor("SELECT pfuDtInicioContrato FROM PESSOA_FUNC WHERE pfuCodPessoa = ?", fPessoa(pCodPessoa))
        End Function

        Public Function CR_fGetCodLotPessoa(ByVal pCodPessoa As Object) As String
            Return fTexto("SELECT pfuCodLotacao FROM PESSOA_FUNC WHERE pfuCodPessoa = ?", fPessoa(pCodPessoa))
        End Function

        ' The PIS number of a person.
        Public Function CR_fBuscaPIS(ByVal pCodPessoa As Object) As String
            Return fTexto("SELECT pfiPISNumeroDigito FROM PESSOA_FISICA WHERE pfiCodPessoa = ?", fPessoa(pCodPessoa))
        End Function

        Public Function CR_f76GetCodHorario(ByVal pCodPessoa As Object) As String
            Return fTexto("SELECT pffCodHorario FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", fPessoa(pCodPessoa))
        End Function

        Public Function CR_f76GetCodSindicato(ByVal pCodPessoa As Object) As String
            Return fTexto("SELECT pffCodSindicato FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", fPessoa(pCodPessoa))
        End Function

        Public Function CR_f76GetCodCargo(ByVal pCodPessoa As Object) As String
            Return fTexto("SELECT pffCodCargo FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", fPessoa(pCodPessoa))
        End Function

        ' Registration, name, branch, type, department and its name of a person: 0 when found, 1 when
        ' the person has no registration.
        Public Function CR_fGetDadosPessoa(ByVal pCodPessoa As Object, ByRef pMatricula As Object, ByRef pNome As Object, ByRef pFilial As Object, _
                ByRef pTipoPessoa As Object, ByRef pCodLotacao As Object, ByRef pDescLotacao As Object, ByRef pSigla As Object) As Short
            Dim rs As ADODB.Recordset = fAbre("SELECT mteNroMatrExterno, mteNroFilial FROM MATRICULA_EXTERNA WHERE mteCodPessoa = ? AND (? = '' OR mteCodEmpresa = ?) ORDER BY mteCodEmpresa", _
                New Object() {fPessoa(pCodPessoa), CR_CodEmpresa, CR_CodEmpresa})
            If rs.EOF Then
                rs.Close()
                Return 1
            End If
            pMatricula = Val("" & rs.Fields("mteNroMatrExterno").Value)
            pFilial = CShort(Val("" & rs.Fields("mteNroFilial").Value))
            rs.Close()
            pNome = CR_fGetNomePessoa(pCodPessoa)
            pTipoPessoa = CR_fGetTipoPessoa(pCodPessoa)
            pCodLotacao = CR_fGetCodLotPessoa(pCodPessoa)
            pDescLotacao = CR_fGetNomeLotacao(fEmpDona("dcrCodEmpLotac"), pCodLotacao)
            pSigla = ""
            Return 0
        End Function

        ' A person from a registration: pRetorno 2 gives the person's code, 1 the registration
        ' itself; -1 when no person fits. Branch 0 means any branch (registrations numbered across
        ' the company).
        Public Function CR_fGetMatrOuPessoa(ByVal pCodEmpresa As Object, ByVal pNroFilial As Object, ByVal pCodAgrupMatr As Object, _
                ByVal pCandidato As Object, ByVal pMatricula As Object, ByVal pSituacao As Object, ByVal pRetorno As Short) As Object
            Dim sSql As String = "SELECT mteCodPessoa, mteNroMatrExterno FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ? AND mteNroMatrExterno = ?" & _
                " AND (? = 0 OR mteNroFilial = ?) AND (? = '' OR mteCodAgrupMatr = ?) AND COALESCE(mteCandidato, 0) = ?"
            Dim iFilial As Integer = CInt(Val("" & pNroFilial))
            Dim sAgrup As String = Trim("" & pCodAgrupMatr)
            Dim rs As ADODB.Recordset = fAbre(sSql, New Object() {Trim("" & pCodEmpresa), Trim("" & pMatricula), iFilial, iFilial, sAgrup, sAgrup, CInt(Val("" & pCandidato))})
            CR_fGetMatrOuPessoa = -1
            If Not rs.EOF Then
                If pRetorno = 2 Then
                    CR_fGetMatrOuPessoa = CInt(rs.Fields("mteCodPessoa").Value)
                Else
                    CR_fGetMatrOuPessoa = rs.Fields("mteNroMatrExterno").Value
                End If
            End If
            rs.Close()
        End Function

        ' The first registration of the company (branch and group) where a registration pick list
        ' starts.
        Public Function CR_fGetMatrInicial(ByVal pCodEmpresa As Object, ByVal pNroFilial As Object, ByVal pNroFilialChave As Object, _
                ByVal pCodAgrupMatr As Object, ByVal pCandidato As Object, ByVal pSoAtivos As Boolean) As String
            Dim iFilial As Integer = CInt(Val("" & pNroFilial))
            Dim sAgrup As String = Trim("" & pCodAgrupMatr)
            Return fTexto("SELECT MIN(mteNroMatrExterno) FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ? AND (? = 0 OR mteNroFilial = ?)" & _
                " AND (? = '' OR mteCodAgrupMatr = ?) AND COALESCE(mteCandidato, 0) = ? AND (? = 0 OR COALESCE(mteUltSituacao, 0) <> 3)", _
                Trim("" & pCodEmpresa), iFilial, iFilial, sAgrup, sAgrup, CInt(Val("" & pCandidato)), If(pSoAtivos, 1, 0))
        End Function

        ' Whether the person's days of leave follow the ILO rule (vacation hours, not absences,
        ' while the person has not returned).
        Public Function CR_f77RegraOIT(ByVal pCodPessoa As Object, ByVal pOpcao As Object) As Boolean
            Return Val(fTexto("SELECT RegraOIT FROM CPA_PESSOA WHERE CodPessoa = ?", fPessoa(pCodPessoa))) <> 0
        End Function

        '-----------------------------------------------------------------------------------------
        ' Departments, unions, positions
        '-----------------------------------------------------------------------------------------

        Public Function CR_fGetNomeLotacao(ByVal pCodEmpresa As Object, ByVal pCodLotacao As Object) As String
            Return fTexto("SELECT lotDenominacao FROM LOTACAO WHERE lotCodEmpresa = ? AND lotCodLotacao = ?", Trim("" & pCodEmpresa), Trim("" & pCodLotacao))
        End Function

        ' The clock code (CPA_LOTACAO.DePara) of a department of the session's company.
        Public Function CR_fBuscaLotPonto(ByVal pCodLotacao As Object) As String
            Return fTexto("SELECT DePara FROM CPA_LOTACAO WHERE CodEmpLotac = ? AND CodLotacao = ?", fEmpDona("dcrCodEmpLotac"), Trim("" & pCodLotacao))
        End Function

        ' The name of the department whose clock code is pDePara.
        Public Function CR_fGetNomeLotacaoPonto(ByVal pDePara As Object) As String
            Return fTexto("SELECT L.lotDenominacao FROM LOTACAO L, CPA_LOTACAO C WHERE C.DePara = ? AND C.CodEmpLotac = ?" & _
                " AND L.lotCodEmpresa = C.CodEmpLotac AND L.lotCodLotacao = C.CodLotacao", Trim("" & pDePara), fEmpDona("dcrCodEmpLotac"))
        End Function

        ' How many leading characters of a department code make the structure levels up to pNroSeql.
        Public Function CR_fNroPosLot(ByVal pNroSeql As Object) As Short
            Dim v As Object = fValor("SELECT SUM(eslLotacaoNroPosicoes) FROM ESTRUTURA_LOTACAO WHERE eslLotacaoNroSeql <= ?", CInt(Val("" & pNroSeql)))
            If v Is Nothing OrElse Val(CStr(v)) = 0 Then Return 17
            Return CShort(Val(CStr(v)))
        End Function

        Public Function CR_fGetNomeSindicato(ByVal pCodSindicato As Object) As String
            Return fTexto("SELECT sinNomeSindicato FROM SINDICATO WHERE sinCodSindicato = ?", Trim("" & pCodSindicato))
        End Function

        Public Function CR_fGetNomeSind(ByVal pCodSindicato As Object) As String
            Return CR_fGetNomeSindicato(pCodSindicato)
        End Function

        Public Function CR_f76GetNomeCargo(ByVal pCodEmpresa As Object, ByVal pCodCargo As Object) As String
            Return fTexto("SELECT Denominacao FROM CES_CARGO WHERE CodEmpresa = ? AND CodCargo = ?", Trim("" & pCodEmpresa), Trim("" & pCodCargo))
        End Function

        ' Branches of the session's company into a combo box: the text is "number - name"
        ' (pModo 2) or the name alone, ItemData the branch number.
        Public Sub CR_sCarregaFiliais(ByVal pCombo As Object, ByVal pModo As Short)
            Dim rs As ADODB.Recordset = fAbre("SELECT filNroFilial, filNomeFilial FROM FILIAL WHERE filCodEmpresa = ? AND (filHabilitado = 0 OR filHabilitado IS NULL) ORDER BY filNroFilial", _
                New Object() {CR_CodEmpresa})
            pCombo.Clear()
            Do While Not rs.EOF
                Dim iFilial As Integer = CInt(rs.Fields("filNroFilial").Value)
                If pModo = 2 Then
                    pCombo.AddItem(Format(iFilial, "0000") & " - " & rs.Fields("filNomeFilial").Value)
                Else
                    pCombo.AddItem("" & rs.Fields("filNomeFilial").Value)
                End If
                pCombo.ItemData(pCombo.NewIndex) = iFilial
                rs.MoveNext()
            Loop
            rs.Close()
            If pCombo.ListCount > 0 Then pCombo.ListIndex = 0
        End Sub

        ' The company's kind of registration in the AFD header: 1 CNPJ, 2 CPF.
        Public Function CR_fGetTipoEmpresa(ByVal pCodEmpresa As Object) As String
            Dim s As String = fTexto("SELECT empTipoEmpresa FROM EMPRESA WHERE empCodEmpresa = ?", Trim("" & pCodEmpresa))
            Return If(s = "", "1", s)
        End Function

        '-----------------------------------------------------------------------------------------
        ' Schedules
        '-----------------------------------------------------------------------------------------

        Public Function CR_f76GetDescHorario(ByVal pCodEmpresa As Object, ByVal pCodHorario As Object) As String
            Return fTexto("SELECT Descricao FROM RGL_HORARIO WHERE CodEmpresa = ? AND CodHorario = ?", Trim("" & pCodEmpresa), Trim("" & pCodHorario))
        End Function

        Public Function CR_f76GetCodGrupoHorario(ByVal pCodEmpresa As Object, ByVal pCodHorario As Object) As String
            Return fTexto("SELECT CodGrupo FROM RGL_HORARIO WHERE CodEmpresa = ? AND CodHorario = ?", Trim("" & pCodEmpresa), Trim("" & pCodHorario))
        End Function

        Public Function CR_f76GetNomeGrupoHorario(ByVal pCodEmpresa As Object, ByVal pCodGrupo As Object) As String
            Return fTexto("SELECT Descricao FROM RGL_GRUPO_HORARIO WHERE CodEmpresa = ? AND CodGrupo = ?", Trim("" & pCodEmpresa), Trim("" & pCodGrupo))
        End Function

        ' One item of a schedule group, in the order of the group's screen: 1 code, 2 description,
        ' 3 main group, 4 monthly, 5 weekly and 6 daily hours (hours and hundredths), 7 days of
        ' transport and 8 of meal vouchers.
        Public Function CR_f77GetInformacaoGrupoHorario(ByVal pCodEmpresa As Object, ByVal pCodGrupo As Object, ByVal pItem As Short) As Object
            Dim aColunas() As String = {"", "CodGrupo", "Descricao", "IndGrpHorPrincipal", "CHMensal", "CHSemanal", "CHDiaria", "DiasVT", "DiasVR"}
            If pItem < 1 OrElse pItem >= aColunas.Length Then Return 0
            Dim v As Object = fValor("SELECT " & aColunas(pItem) & " FROM RGL_GRUPO_HORARIO WHERE CodEmpresa = ? AND CodGrupo = ?", Trim("" & pCodEmpresa), Trim("" & pCodGrupo))
            If v Is Nothing Then Return If(pItem <= 2, CObj(""), CObj(0))
            Return v
        End Function

        ' True when every schedule code of the company's schedule table is a number, so the pick
        ' lists sort them as numbers.
        Public Function CR_f76CodHorarioNumerico() As Boolean
            Dim rs As ADODB.Recordset = fAbre("SELECT CodHorario FROM RGL_HORARIO WHERE CodEmpresa = ?", New Object() {fEmpDona("dcrCodEmpHorar")})
            Dim bNumerico As Boolean = Not rs.EOF
            Do While Not rs.EOF
                Dim s As String = Trim("" & rs.Fields(0).Value)
                If s = "" OrElse s Like "*[!0-9]*" Then
                    bNumerico = False
                    Exit Do
                End If
                rs.MoveNext()
            Loop
            rs.Close()
            Return bNumerico
        End Function

        '-----------------------------------------------------------------------------------------
        ' Rubrics and payroll types
        '-----------------------------------------------------------------------------------------

        Public Function CR_fGetRubNome(ByVal pCodEmpresa As Object, ByVal pCodRubrica As Object) As String
            Return fTexto("SELECT rubDenominacao FROM RUBRICA WHERE rubCodEmpresa = ? AND rubCodigoRubrica = ?", Trim("" & pCodEmpresa), CInt(Val("" & pCodRubrica)))
        End Function

        ' The name of a rubric of the company set in CR_CodEmpTabela.
        Public Function CR_fGetNomeRub(ByVal pCodRubrica As Object) As String
            Return CR_fGetRubNome(CR_CodEmpTabela, pCodRubrica)
        End Function

        ' The rubric's kind (rubTipo) in the company set in CR_CodEmpTabela; 2 is a fixed rubric.
        Public Function CR_fRubFixa(ByVal pCodRubrica As Object) As Short
            Return CShort(Val(fTexto("SELECT rubTipo FROM RUBRICA WHERE rubCodEmpresa = ? AND rubCodigoRubrica = ?", CR_CodEmpTabela, CInt(Val("" & pCodRubrica)))))
        End Function

        Public Function CR_fGetNomeFolha(ByVal pCodEmpresa As Object, ByVal pCodFolha As Object) As String
            Return fTexto("SELECT tflDenominFolha FROM TIPOFOLHA WHERE tflCodEmpresa = ? AND tflCodFolha = ?", Trim("" & pCodEmpresa), Trim("" & pCodFolha))
        End Function

        Public Function CR_fGetTipoFolha(ByVal pCodEmpresa As Object, ByVal pCodFolha As Object) As Short
            Return CShort(Val(fTexto("SELECT tflTipoFolha FROM TIPOFOLHA WHERE tflCodEmpresa = ? AND tflCodFolha = ?", Trim("" & pCodEmpresa), Trim("" & pCodFolha))))
        End Function

        ' True when one of the user's profiles holds the payroll type (SIS_PERFIL_FOLHA).
        Public Function CR_f76VerifPerfilFolha(ByVal pCodFolha As Object) As Boolean
            Return Val(fTexto("SELECT COUNT(*) FROM SIS_PERFIL_FOLHA PF, SIS_USUARIO_PERFIL UP WHERE UP.CodUsuario = ? AND PF.CodPerfil = UP.CodPerfil" & _
                " AND PF.CodEmpresa = ? AND PF.CodFolha = ?", UCase(CR_UsuarioAtual), CR_CodEmpresa, Trim("" & pCodFolha))) > 0
        End Function

        '-----------------------------------------------------------------------------------------
        ' Generic
        '-----------------------------------------------------------------------------------------

        ' True when the table has the column ("*": when the table exists).
        Public Function CR_f77ExisteColunaTabela(ByVal pTabela As String, ByVal pColuna As String) As Boolean
            Dim sSql As String = "SELECT COUNT(*) FROM INFORMATION_SCHEMA.COLUMNS WHERE UPPER(TABLE_NAME) = ? AND (? = '*' OR UPPER(COLUMN_NAME) = ?)"
            If BDClasse = 3 Then sSql = sSql & " AND TABLE_SCHEMA = DATABASE()"
            Return Val(fTexto(sSql, UCase(pTabela), pColuna, UCase(pColuna))) > 0
        End Function

        ' The next value of a numbered column: its greatest value plus one.
        Public Function f77SequenciaGenerica(ByVal pTabela As String, ByVal pColuna As String) As Integer
            Return CInt(Val(fTexto("SELECT MAX(" & pColuna & ") FROM " & pTabela))) + 1
        End Function

        ' One column of the first row that pWhere selects, into pRetorno; False when no row.
        Public Function CR_f77GetGenerica(ByVal pTabela As String, ByVal pCampo As String, ByVal pCampo2 As String, ByVal pCampo3 As String, _
                ByVal pWhere As String, ByVal pDistinct As Boolean, ByVal pOrdem As String, ByRef pRetorno As Object) As Boolean
            Dim rs As ADODB.Recordset = BDConexao.Execute(fMontaSelect(pTabela, pCampo, pCampo2, pCampo3, pWhere, pDistinct, pOrdem))
            CR_f77GetGenerica = Not rs.EOF
            If Not rs.EOF Then pRetorno = "" & rs.Fields(0).Value
            rs.Close()
        End Function

        ' Fills a combo box from a table: the text is pCampo (with " - " pCampo3 when named), and
        ' ItemData pCampo2 when it is a number. pMantem keeps the items already there.
        Public Sub CR_f77pCarregaCboGenerica(ByVal pTabela As String, ByVal pCampo As String, ByVal pCampo2 As String, ByVal pCampo3 As String, _
                ByVal pWhere As String, ByVal pDistinct As Boolean, ByVal pOrdem As String, ByVal pCombo As Object, ByVal pMantem As Boolean)
            Dim rs As ADODB.Recordset = BDConexao.Execute(fMontaSelect(pTabela, pCampo, pCampo2, pCampo3, pWhere, pDistinct, pOrdem))
            If Not pMantem Then pCombo.Clear()
            Do While Not rs.EOF
                Dim sTexto As String = Trim("" & rs.Fields(0).Value)
                If pCampo3 <> "" Then sTexto = sTexto & " - " & Trim("" & rs.Fields(rs.Fields.Count - 1).Value)
                pCombo.AddItem(sTexto)
                If pCampo2 <> "" AndAlso IsNumeric(rs.Fields(1).Value) Then pCombo.ItemData(pCombo.NewIndex) = CInt(rs.Fields(1).Value)
                rs.MoveNext()
            Loop
            rs.Close()
        End Sub

        Private Shared Function fMontaSelect(ByVal pTabela As String, ByVal pCampo As String, ByVal pCampo2 As String, ByVal pCampo3 As String, _
                ByVal pWhere As String, ByVal pDistinct As Boolean, ByVal pOrdem As String) As String
            Dim s As String = "SELECT " & If(pDistinct, "DISTINCT ", "") & pCampo
            If pCampo2 <> "" Then s = s & ", " & pCampo2
            If pCampo3 <> "" Then s = s & ", " & pCampo3
            s = s & " FROM " & pTabela
            If pWhere <> "" Then s = s & " WHERE " & pWhere
            If pOrdem <> "" Then s = s & " ORDER BY " & pOrdem
            Return s
        End Function

        ' The description of a code of one of the system's characteristics (SITUACAO, ...).
        Public Function CR_fGetDescrCarac(ByVal pCaracteristica As String, ByVal pCodigo As Object) As String
            Return fTexto("SELECT Descricao FROM SIS_CARACTERISTICA WHERE Caracteristica = ? AND Codigo = ?", UCase(pCaracteristica), Trim("" & pCodigo))
        End Function

        ' The edit mask (####...) and report format (@@...) of a document number: 4 CNPJ, 5 CEI.
        ' 0 when found, 1 when the number has no mask.
        Public Function CR_fGetMascEdicao(ByVal pCodigo As Short, ByVal pEscopo As String, ByRef pMascara As Object, ByRef pFormato As Object) As Short
            Dim sMascara As String = fTexto("SELECT Mascara FROM SIS_MASCARA_EDICAO WHERE CodMascara = ? AND Escopo = ?", CInt(pCodigo), pEscopo)
            If sMascara = "" Then
                Select Case pCodigo
                    Case 4 : sMascara = "##.###.###/####-##"
                    Case 5 : sMascara = "##.###.#####/##"
                    Case Else : Return 1
                End Select
            End If
            pMascara = sMascara
            ' The report format: a @ for each digit, the literals escaped, blank-padded to 30.
            Dim sFormato As String = ""
            For Each c As Char In sMascara
                sFormato = sFormato & If(c = "#"c, "@", "\" & c)
            Next
            pFormato = sFormato.PadRight(30)
            Return 0
        End Function

        ' True when the user may not work now: access restricted to the hours of SIS_USUARIO_HORARIO
        ' (weekday 1 Sunday .. 7 Saturday, from and to hh:mm) and no period covers this moment.
        Public Function CR_f77VerificaRestrHorario(ByVal pUsuario As String, ByRef pProcGeracaoAtivo As Short) As Boolean
            Dim sAgora As String = Now.ToString("HH:mm", CultureInfo.InvariantCulture)
            Dim iPeriodos As Integer = CInt(Val(fTexto("SELECT COUNT(*) FROM SIS_USUARIO_HORARIO WHERE CodUsuario = ? AND DiaSemana = ?", UCase(pUsuario), Weekday(Today))))
            If iPeriodos = 0 Then Return True
            Return Val(fTexto("SELECT COUNT(*) FROM SIS_USUARIO_HORARIO WHERE CodUsuario = ? AND DiaSemana = ? AND HoraInicio <= ? AND HoraFim >= ?", _
                UCase(pUsuario), Weekday(Today), sAgora, sAgora)) = 0
        End Function

    End Class

End Namespace
