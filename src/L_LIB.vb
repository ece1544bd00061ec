' Keeps the globals and helpers shared by this program's forms: the public P_* fields passed
' between screens, the oRegParam parameter record, the A_Priv privileges and the private vFolha
' selection. L_fVerificaAcesso reads the user's resource privileges through CRSegMgr80, stores
' them in A_Priv and disables FMDI menus and toolbar buttons group by group. CR_f77GetParamPonto
' turns the o77CadParametro entries of a company into a parameter record, CR_f77GetParamPontoSind
' overrides part of the global oRegParam, and sGeraTabDetalhe reads oRegParam.TipoAbragOcor to
' rebuild this station's rows in CPA_OCORRENCIA_TMP. The remaining functions run single queries
' through ZENTATRA.BDConexao or reshape date, time, PIS, IP and log strings.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VBLibrary

''' <summary>
''' As a Module, its public fields act as process-wide globals, so any form reading one sees the
''' last value written by any other form.
''' </summary>
Module L_LIB
	
	''' <summary>
	''' Filled by L_fVerificaAcesso from A_Rec; a member is written only when its resource case runs
	''' with the governing group flag clear, or unconditionally for the cases that assign before
	''' testing, so other members keep whatever they held before.
	''' </summary>
	Public A_Priv As TD_Privilegio
	''' <summary>
	''' Working array of resource codes and privileges; L_fVerificaAcesso dimensions and fills it
	''' and erases it again before it returns, so outside that call it is empty.
	''' </summary>
	Public A_Rec() As TD_Recurso
	''' <summary>
	''' Read by sGeraTabDetalhe and changed field by field by CR_f77GetParamPontoSind; neither
	''' routine creates it, so it must hold a record before either of them runs.
	''' </summary>
	Public oRegParam As o77RegParametro
	
	Public P_horIndGrpHorPrincipal As Boolean
	Public P_horHorasFisicas As Single
    Public P_horHorasSemanais As Single
    Public P_horHorasDiaPadrao As Single
    Public P_horDiasValeTransp As Single
	Public P_horDiasValeRefeicao As Short
	
    Public P_horDiaSemana As Short
    Public P_horHorasDia As Single
    Public P_horDescanso As Short
    ''' <summary>
    ''' Declared As Object so it can take a date, text or DBNull as the caller assigns it; with
    ''' Option Strict Off every use of it is late-bound.
    ''' </summary>
    Public P_horData As Object
    Public P_horTipoOcor As Short
    Public P_horTipoTransp As Short
	''' <summary>
	''' The trailing String(n) notes record an expected width, but .NET strings are not fixed-length
	''' and nothing in this module pads or cuts these fields to that width.
	''' </summary>
	Public P_horCodGrupo As String = "" 'String(9)
	Public P_horCodHorario As String = "" 'String(4)
	Public P_horUsrPrivInd As String = "" 'String(1)
	Public P_horDescricao As String = "" 'String(40)
    Public P_horHoraInicM As String = "" '?String(4)
    Public P_horHoraFimM As String = "" '?String(4)
    Public P_horHoraInicT As String = "" '?String(4)
	Public P_horHoraFimT As String = "" '?String(4)
	Public P_horCodFolha As String = "" 'String(8)
	Public P_horDenomTpFolha As String = "" 'String(26)
	Public P_horCodRubrica As Short
    Public DataDesconsiderada As String = "" '  String(8)
    Public HoraDesconsiderada As String = ""
	Public P_horReferenciaRub As Double
	Public P_horValorRub As Double
    Public MotivoDesconsiderada As String = ""
    Public MotivoInclusao As String = ""
    Public MotivoInclusaoLotac As String = ""
    Public P_horDenomRub As String = "" 'String(25)
	Public P_horTipoJornada As Short
	
    Public P_ModoOperacao As Short
    Public P_CodRetorno As Short
    Public P_ListNrPrEmp As Short
    Public P_ListNrPrGlo As Short
    Public P_ListNrPrFil As Short
    Public P_grpNomeParam As String = "" 'String(10)
    Public P_grpContParam As String = "" 'String(10)
    Public P_grpCodGRPS As Short
    Public P_grpNroSeql As Short
    Public P_grpCompet As Integer
    Public P_grpCompetTx As String = "" 'String(6)
    Public P_hcgCodPessoa As Integer
    Public P_hcgDataCodigo As Object
    Public P_hcgNroFilial As Short
    Public P_hcgNroMatricula As Integer
    Public P_hcgCodAgrupMatr As String = "" 'String(8)

    Public P_hafFilial As Short
	Public I_sPrivilegiosCustom As String = "" '? String(99)
	
	''' <summary>
	''' Built by sCarregaVetorFolha; element 0 is a blank placeholder and selected rows start at
	''' index 1, so UBound equals the number of selected rows.
	''' </summary>
	Private vFolha() As TFolha
	
	''' <summary>
	''' Private Win32 shell and COM-memory entry points, called in this module only by arqLog to
	''' resolve a special-folder path; pointers and window handles are passed as 32-bit Integer.
	''' </summary>
	Private Declare Function SHGetSpecialFolderLocation Lib "shell32.dll" (ByVal hwndOwner As Integer, ByVal nFolder As Integer, ByRef pidl As Integer) As Integer
	Private Declare Function SHGetPathFromIDList Lib "shell32.dll" Alias "SHGetPathFromIDListA" (ByVal pidl As Integer, ByVal pszPath As String) As Integer
	Private Declare Sub CoTaskMemFree Lib "ole32.dll" (ByVal pv As Integer)

    ''' <summary>
    ''' Returns the CodLotacao of the CPA_DISPOSITIVO row whose NroFabricacaoREP equals the trimmed
    ''' argument, or an empty string when no row matches; with several matches only the first row
    ''' the database returns is used.
    ''' </summary>
    Function fBuscaLotREP(ByRef pNroFabricacaoREP As String) As String
        Dim vSql As String
        Dim RS As Recordset
        ' Single quotes are doubled so a value such as AB'1 becomes the literal 'AB''1' and stays
        ' inside the quoted string of the SQL text.
        vSql = "select CodLotacao from CPA_DISPOSITIVO where NroFabricacaoREP='" & Replace(Trim(pNroFabricacaoREP), "'", "''") & "'"
        RS = ZENTATRA.BDConexao.Execute(vSql)
        If Not RS.EOF Then
            ' Concatenating with an empty string turns a DBNull column into an empty string
            ' instead of raising a conversion error.
            fBuscaLotREP = "" & RS.Fields("CodLotacao").Value
        Else
            fBuscaLotREP = ""
        End If
        RS = Nothing
    End Function

    ''' <summary>
    ''' Hands back the vFolha array built by sCarregaVetorFolha through VB6Support.CloneArray6;
    ''' element 0 is the blank placeholder, so real entries run from 1 to fQtdVetorFolha().
    ''' </summary>
    Public Function fGetVetorFolha() As TFolha()
        Return VB6Support.CloneArray6(vFolha, False)
    End Function
    ''' <summary>
    ''' Returns UBound(vFolha), which equals the number of rows sCarregaVetorFolha selected because
    ''' element 0 is never filled; if vFolha was never dimensioned, UBound raises, the error is
    ''' skipped and the result stays 0.
    ''' </summary>
    Public Function fQtdVetorFolha() As Short
        On Error Resume Next

        Return UBound(vFolha)

    End Function

    ''' <summary>
    ''' Appends texto as one line to a text file named Log followed by the current date as yyyymmdd,
    ''' in the folder the shell returns for the special-folder id held in contador; every call made
    ''' on the same day writes to the same file.
    ''' </summary>
    Public Sub arqLog(ByRef texto As String)
        Dim fic As String = ""
        Dim contador As Short
        Dim pidl As Integer
        Dim pszPath As String = ""
        Dim caminho As String = ""
        Dim arq As Short

        ' Any failure in the steps below is skipped, so a logging call never raises into its
        ' caller, even when the folder or file cannot be reached.
        On Error Resume Next
        contador = 0
        ' The owner window passed to the shell is the handle of the active control; caminho is
        ' only filled when both shell calls report success and the buffer contains a null
        ' terminator.
        If SHGetSpecialFolderLocation(VisualBasic6_Support.Screen6.ActiveControl.hWnd, contador, pidl) = 0 Then
            ' SHGetPathFromIDList writes an ANSI path into a buffer supplied by the caller, so 260
            ' spaces are reserved; everything from the first null character on is padding and is
            ' cut off below.
            pszPath = Space(260)
            If SHGetPathFromIDList(pidl, pszPath) Then
                If InStr(pszPath, Chr(0)) > 0 Then
                    caminho = Left(pszPath, InStr(pszPath, Chr(0)) - 1)
                End If
                ' The item list returned by SHGetSpecialFolderLocation is shell-allocated memory,
                ' released with CoTaskMemFree once the path text has been copied out.
                CoTaskMemFree(pidl)
            End If
        End If
        ' Example: caminho C:\Dados gives C:\Dados\Log followed by the eight date digits and .txt;
        ' with caminho empty the name starts with a backslash and resolves against the root of the
        ' current drive.
        fic = caminho & "\Log" & VB6Methods.Format6(Now, "yyyymmdd", 0, 0) & ".txt"
        fic = Replace(fic, "//", "/")
        ' FreeFile picks an unused file number; Append creates the file when missing and writes
        ' after existing text, and closing on each call keeps no handle open between calls.
        arq = FreeFile()
        FileOpen(arq, fic, OpenMode.Append)
        PrintLine(arq, texto)
        FileClose(arq)
    End Sub

    ''' <summary>
    ''' Returns the weekday text that oLib.CR_fDiaDaSemana gives for pDia, except that any result
    ''' whose first three letters are INV, in any letter case, is replaced by Normal.
    ''' </summary>
    Function L_fGetDiaSemana(ByVal pDia As Short) As String
        Dim ReturnValue As String = oLib.CR_fDiaDaSemana(pDia)
        If Left(UCase(ReturnValue), 3) = "INV" Then
            ReturnValue = "Normal"
        End If

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Returns the person's situation code as two digits for the date pData, defaulting to 01: the
    ''' newest SITUACAO_PESSOA row starting on or before pData supplies its sitCodSituacao unless
    ''' its sitDataFim lies before pData.
    ''' </summary>
    Public Function CR_f77GetSituacaoPessoa(ByVal pCodPessoa As Object, ByVal pData As String) As String
        Dim vSQL As String = ""
        Dim RS As Recordset
        On Error GoTo trata

        CR_f77GetSituacaoPessoa = "01"
        ' An empty or blank pData skips the query entirely and the default 01 is returned.
        If Trim(pData) <> "" Then
            vSQL = "SELECT * FROM SITUACAO_PESSOA"
            ' pCodPessoa is appended without quotes, so it must be a number or numeric text for
            ' the SQL to parse.
            vSQL = vSQL & " WHERE sitCodPessoa=" & pCodPessoa
            vSQL = vSQL & " AND sitDataInicio <= " & oLib.CR_FormatData(pData, ZENTATRA.BDClasse)
            ' Descending start date puts the newest situation already begun by pData first; only
            ' that first row is examined.
            vSQL = vSQL & " ORDER BY sitCodPessoa ASC, sitDataInicio DESC"
            RS = ZENTATRA.BDConexao.Execute(vSQL)
            If Not RS.EOF Then
                ' An open-ended row with a null sitDataFim still applies, and Format6 with 0# pads
                ' the code, so 3 becomes 03 while 12 stays 12.
                If IsDBNull(RS.Fields("sitDataFim").Value) Then
                    CR_f77GetSituacaoPessoa = VB6Methods.Format6(RS.Fields("sitCodSituacao").Value, "0#", 0, 0)
                ElseIf VB6Methods.Format6(RS.Fields("sitDataFim").Value, "yyyy/mm/dd", 0, 0) < VB6Methods.Format6(pData, "yyyy/mm/dd", 0, 0) Then
                    CR_f77GetSituacaoPessoa = "01"
                Else
                    CR_f77GetSituacaoPessoa = VB6Methods.Format6(RS.Fields("sitCodSituacao").Value, "0#", 0, 0)
                End If
            End If
        End If

Fim:
        ' RS is still Nothing when pData was blank, which is why it is tested before Close.
        If Not (RS Is Nothing) Then RS.Close()
        RS = Nothing
        Exit Function

' Any database or conversion error shows a message through CR_s77ExibeMsg and jumps to Fim,
' returning whatever value was set before the error, normally the default 01.
trata:
        CR_s77ExibeMsg(Err, "Busca Situação da Pessoa")
        Resume Fim

    End Function

    ''' <summary>
    ''' Returns True unless CRSegMgr80 reports no security record for the user; on the way it reads
    ''' the user's individual privileges per resource, copies them into A_Priv and disables FMDI
    ''' menus and toolbar buttons the user may not consult.
    ''' </summary>
    Function L_fVerificaAcesso() As Boolean
        Dim odRec As New CRSegMgr80.RecursoSistema
        Dim Modo As Short
        Dim ModoSub As Short

        ' Because trata resumes with Resume Next, a failing statement, such as a toolbar button
        ' key that does not exist, is skipped and the next statement runs, so one bad control does
        ' not stop the remaining checks.
        On Error GoTo trata

        L_fVerificaAcesso = True

        ' A user whose ZENTATRA.UsrNivel is 0 keeps every item enabled, leaves A_Priv untouched
        ' and still passes through Fim, which erases A_Rec.
        If ZENTATRA.UsrNivel = 0 Then
            GoTo Fim
        End If

        'Monta objeto de todos os recursos do sistema
        ReDim A_Rec(48)
        Dim i As Short
        ' Every resource starts with the user's general privilege level, so a resource that has no
        ' individual record keeps that level.
        For i = 0 To 47
            A_Rec(i).Privilegio = ZENTATRA.UsrPrivilegioNivel
            VB6Methods.DoEvents6()
        Next

        'Vetor de códigos de recursos do Ponto
        A_Rec(0).CodRecurso = "CADASTRO"
        ' Each index here must match the index the Select Case below writes for the same code,
        ' since privileges are stored by position and later read back by position.
        A_Rec(1).CodRecurso = "COLAB"
        A_Rec(2).CodRecurso = "GRPHORAR"
        A_Rec(3).CodRecurso = "HORARIO"
        A_Rec(4).CodRecurso = "JORNADA"
        A_Rec(5).CodRecurso = "CRACHA"
        A_Rec(6).CodRecurso = "LOCAISACC"
        A_Rec(7).CodRecurso = "FABRICREP"
        A_Rec(8).CodRecurso = "REPS"
        A_Rec(9).CodRecurso = "OCORRPTO"
        A_Rec(10).CodRecurso = "MOTIVOAFDT"
        A_Rec(11).CodRecurso = "DIAPONTE"
        A_Rec(12).CodRecurso = "OPERACAO"
        A_Rec(13).CodRecurso = "IMPARQAFD"
        A_Rec(14).CodRecurso = "LSTMRCIMP"
        A_Rec(15).CodRecurso = "PROCESSAM"
        A_Rec(16).CodRecurso = "LISTAOCORR"
        A_Rec(17).CodRecurso = "MENSAL"
        A_Rec(18).CodRecurso = "LISTAAPURA"
        A_Rec(19).CodRecurso = "EXPFOLHA"
        A_Rec(20).CodRecurso = "BCOHORAS"
        A_Rec(21).CodRecurso = "CPONTO"
        A_Rec(22).CodRecurso = "PARAM"
        A_Rec(23).CodRecurso = "ESCALA"
        A_Rec(24).CodRecurso = "TURMAESCAL"
        A_Rec(25).CodRecurso = "ESCSRVTURM"
        A_Rec(26).CodRecurso = "ESCSRV"
        A_Rec(27).CodRecurso = "HISTHORAR"
        A_Rec(28).CodRecurso = "ABONOCOLET"
        A_Rec(29).CodRecurso = "COMPET"
        A_Rec(30).CodRecurso = "ALTCOLHOR"
        A_Rec(31).CodRecurso = "MARCPENDTE"
        A_Rec(32).CodRecurso = "UTILITS"
        A_Rec(33).CodRecurso = "GERACRACHA"
        A_Rec(34).CodRecurso = "ATRBCRACHA"
        A_Rec(35).CodRecurso = "IMPCRACHA"
        A_Rec(36).CodRecurso = "GERARQAFDT"
        A_Rec(37).CodRecurso = "GERAACJEF"
        A_Rec(38).CodRecurso = "GERAHISHOR"
        A_Rec(39).CodRecurso = "CONVNAOREP"
        A_Rec(40).CodRecurso = "RELAT"
        A_Rec(41).CodRecurso = "RELOCOR"
        A_Rec(42).CodRecurso = "RELIMGCP"
        A_Rec(43).CodRecurso = "RELBCOHORA"
        A_Rec(44).CodRecurso = "RELAUSEN"
        A_Rec(45).CodRecurso = "RELJORN"
        A_Rec(46).CodRecurso = "RELAUDIT"
        A_Rec(47).CodRecurso = "RELESP"

        'Busca privilégios individuais dos recursos
        Dim rc As CRSegMgr80.RecursoSistema
        ' rc refers to the same object as odRec, so the properties set here drive the search and
        ' the object is released through odRec at Fim.
        rc = odRec
        rc.CustomID = ZENTATRA.CustomID
        rc.NroModulo = ZENTATRA.NroModulo
        rc.CodUsuario = ZENTATRA.UsrNome
        ' The full-user search positions rc on the first record; rc.Retorno then reports the
        ' outcome, and rc.ItemID and rc.PrivilegioIndividual give the resource code and its
        ' individual privilege.
        rc.BuscaRecurso(CRSegMgr80.crEnumModoBusca.crModoBuscaCompletaUsuario)

        'Trava para registros com problema (duplicidade com o mesmo codigo de recurso)
        'Retirado retorno 3 (Lote Sigiloso) pois não existe checagem para critério sigilo para recurso 
        '- pois esse retorno trava o acesso
        If rc.Retorno = CRSegMgr80.crEnumRetornoBusca.crRetornoSegRegNaoEncontrado Then
            ' No security record at all for the user denies access outright; menus keep their
            ' current state and A_Rec is still erased at Fim.
            L_fVerificaAcesso = False
            GoTo Fim
        End If


        ' Retorno 0 means a record is current; each one overwrites the default privilege at the
        ' matching index, an ItemID not listed is ignored, and a repeated ItemID leaves the last
        ' value read.
        Do While rc.Retorno = 0
            Select Case rc.ItemID
                Case "CADASTRO"
                    A_Rec(0).Privilegio = rc.PrivilegioIndividual
                Case "COLAB"
                    A_Rec(1).Privilegio = rc.PrivilegioIndividual
                Case "GRPHORAR"
                    A_Rec(2).Privilegio = rc.PrivilegioIndividual
                Case "HORARIO"
                    A_Rec(3).Privilegio = rc.PrivilegioIndividual
                Case "JORNADA"
                    A_Rec(4).Privilegio = rc.PrivilegioIndividual
                Case "CRACHA"
                    A_Rec(5).Privilegio = rc.PrivilegioIndividual
                Case "LOCAISACC"
                    A_Rec(6).Privilegio = rc.PrivilegioIndividual
                Case "FABRICREP"
                    A_Rec(7).Privilegio = rc.PrivilegioIndividual
                Case "REPS"
                    A_Rec(8).Privilegio = rc.PrivilegioIndividual
                Case "OCORRPTO"
                    A_Rec(9).Privilegio = rc.PrivilegioIndividual
                Case "MOTIVOAFDT"
                    A_Rec(10).Privilegio = rc.PrivilegioIndividual
                Case "DIAPONTE"
                    A_Rec(11).Privilegio = rc.PrivilegioIndividual
                Case "OPERACAO"
                    A_Rec(12).Privilegio = rc.PrivilegioIndividual
                Case "IMPARQAFD"
                    A_Rec(13).Privilegio = rc.PrivilegioIndividual
                Case "LSTMRCIMP"
                    A_Rec(14).Privilegio = rc.PrivilegioIndividual
                Case "PROCESSAM"
                    A_Rec(15).Privilegio = rc.PrivilegioIndividual
                Case "LISTAOCORR"
                    A_Rec(16).Privilegio = rc.PrivilegioIndividual
                Case "MENSAL"
                    A_Rec(17).Privilegio = rc.PrivilegioIndividual
                Case "LISTAAPURA"
                    A_Rec(18).Privilegio = rc.PrivilegioIndividual
                Case "EXPFOLHA"
                    A_Rec(19).Privilegio = rc.PrivilegioIndividual
                Case "BCOHORAS"
                    A_Rec(20).Privilegio = rc.PrivilegioIndividual
                Case "CPONTO"
                    A_Rec(21).Privilegio = rc.PrivilegioIndividual
                Case "PARAM"
                    A_Rec(22).Privilegio = rc.PrivilegioIndividual
                Case "ESCALA"
                    A_Rec(23).Privilegio = rc.PrivilegioIndividual
                Case "TURMAESCAL"
                    A_Rec(24).Privilegio = rc.PrivilegioIndividual
                Case "ESCSRVTURM"
                    A_Rec(25).Privilegio = rc.PrivilegioIndividual
                Case "ESCSRV"
                    A_Rec(26).Privilegio = rc.PrivilegioIndividual
                Case "HISTHORAR"
                    A_Rec(27).Privilegio = rc.PrivilegioIndividual
                Case "ABONOCOLET"
                    A_Rec(28).Privilegio = rc.PrivilegioIndividual
                Case "COMPET"
                    A_Rec(29).Privilegio = rc.PrivilegioIndividual
                Case "ALTCOLHOR"
                    A_Rec(30).Privilegio = rc.PrivilegioIndividual
                Case "MARCPENDTE"
                    A_Rec(31).Privilegio = rc.PrivilegioIndividual
                Case "UTILITS"
                    A_Rec(32).Privilegio = rc.PrivilegioIndividual
                Case "GERACRACHA"
                    A_Rec(33).Privilegio = rc.PrivilegioIndividual
                Case "ATRBCRACHA"
                    A_Rec(34).Privilegio = rc.PrivilegioIndividual
                Case "IMPCRACHA"
                    A_Rec(35).Privilegio = rc.PrivilegioIndividual
                Case "GERARQAFDT"
                    A_Rec(36).Privilegio = rc.PrivilegioIndividual
                Case "GERAACJEF"
                    A_Rec(37).Privilegio = rc.PrivilegioIndividual
                Case "GERAHISHOR"
                    A_Rec(38).Privilegio = rc.PrivilegioIndividual
                Case "CONVNAOREP"
                    A_Rec(39).Privilegio = rc.PrivilegioIndividual
                Case "RELAT"
                    A_Rec(40).Privilegio = rc.PrivilegioIndividual
                Case "RELOCOR"
                    A_Rec(41).Privilegio = rc.PrivilegioIndividual
                Case "RELIMGCP"
                    A_Rec(42).Privilegio = rc.PrivilegioIndividual
                Case "RELBCOHORA"
                    A_Rec(43).Privilegio = rc.PrivilegioIndividual
                Case "RELAUSEN"
                    A_Rec(44).Privilegio = rc.PrivilegioIndividual
                Case "RELJORN"
                    A_Rec(45).Privilegio = rc.PrivilegioIndividual
                Case "RELAUDIT"
                    A_Rec(46).Privilegio = rc.PrivilegioIndividual
                Case "RELESP"
                    A_Rec(47).Privilegio = rc.PrivilegioIndividual
            End Select

            ' BuscaProximo advances with the same search mode; the loop ends as soon as Retorno is
            ' anything other than 0.
            rc.BuscaProximo(CRSegMgr80.crEnumModoBusca.crModoBuscaCompletaUsuario)
            VB6Methods.DoEvents6()
        Loop

        rc = Nothing

        'Define Menu e Toolbar de acordo com os privilégios do usuário.
        For i = 0 To 47
            ' Modo and ModoSub carry state across iterations: a group entry sets Modo to 1 when
            ' consult is denied, and the items that follow it then skip both their A_Priv
            ' assignment and their own check. Reordering A_Rec would change which items each group
            ' flag governs.
            Select Case A_Rec(i).CodRecurso
                ' Denying CADASTRO disables the whole Cadastros menu and its toolbar buttons, and
                ' Modo = 1 makes COLAB through DIAPONTE skip their own checks.
                Case "CADASTRO"
                    If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                        FMDI.mnuCadastros.Enabled = False
                        CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("PESSOA").Enabled = False
                        CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("GRPHORARIO").Enabled = False
                        CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("HORARIO").Enabled = False
                        CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("JORNADA").Enabled = False
                        CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("CRACHA").Enabled = False
                        CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("DISPOSITIVO").Enabled = False
                        CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("OCORRENCIA").Enabled = False
                        Modo = 1
                    Else
                        Modo = 0
                    End If
                Case "COLAB"
                    ' COLAB also disables mnuOperOpc_017, the item ALTCOLHOR controls later;
                    ' either denial leaves it disabled, since nothing in this function sets a
                    ' control back to enabled.
                    If Modo = 0 Then
                        A_Priv.CadColab = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Priv.CadColab, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuCadOpc_000.Enabled = False
                            CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("PESSOA").Enabled = False
                            FMDI.mnuOperOpc_017.Enabled = False
                            FMDI.mnuCadOpc_016.Enabled = False
                        End If
                    End If
                Case "GRPHORAR"
                    If Modo = 0 Then
                        A_Priv.CadGrupoHorario = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Priv.CadGrupoHorario, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuCadOpc_001.Enabled = False
                            CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("GRPHORARIO").Enabled = False
                        End If
                    End If
                Case "HORARIO"
                    If Modo = 0 Then
                        A_Priv.CadHorario = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Priv.CadHorario, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuCadOpc_002.Enabled = False
                            CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("HORARIO").Enabled = False
                        End If
                    End If
                Case "JORNADA"
                    If Modo = 0 Then
                        A_Priv.CadJornada = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Priv.CadJornada, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuCadOpc_003.Enabled = False
                            CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("JORNADA").Enabled = False
                        End If
                    End If
                Case "CRACHA"
                    If Modo = 0 Then
                        A_Priv.CadCracha = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Priv.CadCracha, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuCadOpc_005.Enabled = False
                            CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("CRACHA").Enabled = False
                        End If
                    End If
                Case "LOCAISACC"
                    If Modo = 0 Then
                        A_Priv.CadLocais = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Priv.CadLocais, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuCadOpc_007.Enabled = False
                        End If
                    End If
                Case "FABRICREP"
                    If Modo = 0 Then
                        A_Priv.CadFabricantes = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Priv.CadFabricantes, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuCadOpc_008.Enabled = False
                        End If
                    End If
                Case "REPS"
                    If Modo = 0 Then
                        A_Priv.CadDispositivos = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Priv.CadDispositivos, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuCadOpc_009.Enabled = False
                            CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("DISPOSITIVO").Enabled = False
                        End If
                    End If
                Case "OCORRPTO"
                    If Modo = 0 Then
                        A_Priv.CadOcorrPonto = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Priv.CadOcorrPonto, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuCadOpc_010.Enabled = False
                            CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("OCORRENCIA").Enabled = False
                        End If
                    End If
                Case "MOTIVOAFDT"
                    If Modo = 0 Then
                        A_Priv.CadAFDTMotivo = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Priv.CadAFDTMotivo, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuCadOpc_011.Enabled = False
                        End If
                    End If
                Case "DIAPONTE"
                    If Modo = 0 Then
                        A_Priv.CadDiaPonte = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Priv.CadDiaPonte, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuCadOpc_012.Enabled = False
                        End If
                    End If
                Case "OPERACAO"
                    ' OPERACAO resets Modo for the operations group, which governs IMPARQAFD
                    ' through MARCPENDTE and decides the ModoSub value set at MENSAL and at
                    ' ESCALA.
                    If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                        FMDI.mnuOperacao.Enabled = False
                        CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("IMPORTAAFD").Enabled = False
                        CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("PROCESSA").Enabled = False
                        CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("CPONTO").Enabled = False
                        CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("PARAMETRO").Enabled = False
                        CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("COMPET").Enabled = False
                        Modo = 1
                    Else
                        Modo = 0
                    End If
                Case "IMPARQAFD"
                    If Modo = 0 Then
                        ' IMPARQAFD stores into A_Priv.Parametros, which PARAM assigns again
                        ' further down when Modo is 0, so for a user with operations access the
                        ' PARAM privilege is the value that remains.
                        A_Priv.Parametros = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuOperOpc_000.Enabled = False
                            CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("IMPORTAAFD").Enabled = False
                        End If
                    End If
                Case "LSTMRCIMP"
                    ' LSTMRCIMP, and the later cases ESCSRVTURM, ESCSRV, HISTHORAR, ABONOCOLET,
                    ' COMPET, ALTCOLHOR and MARCPENDTE, assign A_Priv before testing their flag,
                    ' so those members are filled even when their group is denied.
                    A_Priv.LSTMRCIMP = A_Rec(i).Privilegio
                    If Modo = 0 Then
                        A_Priv.LSTMRCIMP = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuOperOpc_001.Enabled = False
                        End If
                    End If
                Case "PROCESSAM"
                    If Modo = 0 Then
                        A_Priv.PROCESSAM = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuOperOpc_002.Enabled = False
                            CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("PROCESSA").Enabled = False
                        End If
                    End If
                Case "LISTAOCORR"
                    If Modo = 0 Then
                        A_Priv.LISTAOCORR = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuOperOpc_003.Enabled = False
                        End If
                    End If
                ' MENSAL sets ModoSub for LISTAAPURA, EXPFOLHA and BCOHORAS: 1 when MENSAL itself
                ' is denied or the operations group is already blocked, otherwise 0.
                Case "MENSAL"
                    If Modo = 0 Then
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuOperOpc_005.Enabled = False
                            CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("LISTAPURA").Enabled = False
                            ModoSub = 1
                        Else
                            ModoSub = 0
                        End If
                    Else
                        'Apenas atribui valor (Necessário p/ Seguir atribuições no selecionar).
                        ModoSub = 1
                    End If
                Case "LISTAAPURA"
                    ' Tests ModoSub rather than Modo, so these three items are skipped when either
                    ' OPERACAO or MENSAL is denied.
                    If ModoSub = 0 Then
                        A_Priv.LISTAAPURA = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuOperProcOpc_000.Enabled = False
                            CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("LISTAPURA").Enabled = False
                        End If
                    End If
                Case "EXPFOLHA"
                    If ModoSub = 0 Then
                        A_Priv.EXPFOLHA = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuOperProcOpc_001.Enabled = False
                        End If
                    End If
                Case "BCOHORAS"
                    If ModoSub = 0 Then
                        A_Priv.BancoHoras = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuOperProcOpc_002.Enabled = False
                        End If
                    End If
                Case "CPONTO"
                    ' Back on Modo: CPONTO depends only on OPERACAO, and denying it also disables
                    ' mnuRelatOpc_014 in the reports menu, which stays disabled even if RELAT is
                    ' allowed.
                    If Modo = 0 Then
                        A_Priv.CPONTO = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuOperOpc_007.Enabled = False
                            CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("CPONTO").Enabled = False
                            FMDI.mnuRelatOpc_014.Enabled = False
                        End If
                    End If
                Case "PARAM"
                    If Modo = 0 Then
                        A_Priv.Parametros = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuOperOpc_008.Enabled = False
                            CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("PARAMETRO").Enabled = False
                        End If
                    End If
                ' ESCALA works like MENSAL, setting ModoSub for TURMAESCAL, ESCSRVTURM and ESCSRV.
                Case "ESCALA"
                    If Modo = 0 Then
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuOperOpc_010.Enabled = False
                            CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("ESCALA").Enabled = False
                            ModoSub = 1
                        Else
                            ModoSub = 0
                        End If
                    Else
                        'Apenas atribui valor (Necessário p/ Seguir atribuições no selecionar).
                        ModoSub = 1
                    End If
                Case "TURMAESCAL"
                    If ModoSub = 0 Then
                        A_Priv.TurmaEscala = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                        End If
                    End If
                Case "ESCSRVTURM"
                    A_Priv.EscServTurma = A_Rec(i).Privilegio
                    If ModoSub = 0 Then
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                        End If
                    End If
                Case "ESCSRV"
                    A_Priv.EscServ = A_Rec(i).Privilegio
                    If ModoSub = 0 Then
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("ESCALA").Enabled = False
                        End If
                    End If
                Case "HISTHORAR"
                    A_Priv.HISTHORAR = A_Rec(i).Privilegio
                    If Modo = 0 Then
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuOperOpc_012.Enabled = False
                            FMDI.mnuOperOpc_019.Enabled = False
                        End If
                    End If
                Case "ABONOCOLET"
                    A_Priv.ABONOCOLET = A_Rec(i).Privilegio
                    If Modo = 0 Then
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuOperOpc_013.Enabled = False
                        End If
                    End If
                Case "COMPET"
                    A_Priv.Competencia = A_Rec(i).Privilegio
                    If Modo = 0 Then
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuOperOpc_016.Enabled = False
                            CType(FMDI, VB6Form).Controls6("Toolbar").Buttons("COMPET").Enabled = False
                        End If
                    End If
                Case "ALTCOLHOR"
                    A_Priv.ALTCOLHOR = A_Rec(i).Privilegio
                    If Modo = 0 Then
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuOperOpc_017.Enabled = False
                        End If
                    End If
                Case "MARCPENDTE"
                    A_Priv.MARCPENDTE = A_Rec(i).Privilegio
                    If Modo = 0 Then
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuOperOpc_018.Enabled = False
                        End If
                    End If
                Case "UTILITS"
                    ' UTILITS resets Modo for GERACRACHA through CONVNAOREP, independent of the
                    ' earlier groups.
                    If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                        FMDI.mnuUtilitarios.Enabled = False
                        Modo = 1
                    Else
                        Modo = 0
                    End If
                Case "GERACRACHA"
                    If Modo = 0 Then
                        A_Priv.GERACRACHA = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuUtilOpc_001.Enabled = False
                        End If
                    End If
                Case "ATRBCRACHA"
                    If Modo = 0 Then
                        A_Priv.ATRBCRACHA = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuUtilOpc_002.Enabled = False
                        End If
                    End If
                Case "IMPCRACHA"
                    If Modo = 0 Then
                        A_Priv.IMPCRACHA = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuUtilOpc_003.Enabled = False
                        End If
                    End If
                Case "GERARQAFDT"
                    If Modo = 0 Then
                        A_Priv.GERARQAFDT = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuUtilOpc_005.Enabled = False
                        End If
                    End If
                Case "GERAACJEF"
                    If Modo = 0 Then
                        A_Priv.GERAACJEF = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuUtilOpc_006.Enabled = False
                        End If
                    End If
                Case "GERAHISHOR"
                    If Modo = 0 Then
                        A_Priv.GERAHISHOR = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuUtilOpc_007.Enabled = False
                        End If
                    End If
                Case "CONVNAOREP"
                    If Modo = 0 Then
                        A_Priv.CONVNAOREP = A_Rec(i).Privilegio
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                            FMDI.mnuUtilOpc_009.Enabled = False
                        End If
                    End If
                Case "RELAT"
                    ' RELAT resets Modo for the report items that follow it.
                    If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crConsultaPermitida, 1) Then
                        FMDI.mnuRelat.Enabled = False
                        Modo = 1
                    Else
                        Modo = 0
                    End If
                Case "RELOCOR"
                    If Modo = 0 Then
                        ' Report items test crRelaxado rather than crConsultaPermitida, so a
                        ' different privilege flag decides whether each report menu entry stays
                        ' enabled.
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crRelaxado, 1) Then
                            FMDI.mnuRelatOpc_001.Enabled = False
                            FMDI.mnuRelatOpc_009.Enabled = False
                        End If
                    End If
                Case "RELIMGCP"
                    If Modo = 0 Then
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crRelaxado, 1) Then
                            FMDI.mnuRelatOpc_003.Enabled = False
                            FMDI.mnuRelatOpc_013.Enabled = False
                        End If
                    End If
                Case "RELBCOHORA"
                    If Modo = 0 Then
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crRelaxado, 1) Then
                            FMDI.mnuRelatOpc_005.Enabled = False
                        End If
                    End If
                Case "RELAUSEN"
                    If Modo = 0 Then
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crRelaxado, 1) Then
                            FMDI.mnuRelatOpc_006.Enabled = False
                        End If
                    End If
                Case "RELJORN"
                    If Modo = 0 Then
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crRelaxado, 1) Then
                            FMDI.mnuRelatOpc_008.Enabled = False
                        End If
                    End If
                Case "RELAUDIT"
                    If Modo = 0 Then
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crRelaxado, 1) Then
                            FMDI.mnuRelatOpc_010.Enabled = False
                        End If
                    End If
                Case "RELESP"
                    If Modo = 0 Then
                        If Not CR_f76ChecaUsrPriv(A_Rec(i).Privilegio, CRSegMgr80.crEnumPrivilegios.crRelaxado, 1) Then
                            FMDI.mnuRelatOpc_016.Enabled = False
                        End If
                    End If
            End Select
            VB6Methods.DoEvents6()
        Next

Fim:
        'Libera o objeto da memória
        odRec = Nothing
        ' Every exit path, including the early ones, passes through here; erasing A_Rec leaves
        ' A_Priv and the menu and toolbar states as the only lasting results of the call.
        VB6ArrayMethods.Erase6(A_Rec)
        Exit Function
trata:
        Resume Next
    End Function

    Public Function CR_f77ValidaIP(ByVal pEndIP As String) As Boolean
        Dim Inicio As Short
        Dim Ponto As Short
        Dim Contar As Short
        Dim Tam As Short
        Dim Verificada As Boolean
        Dim vaVetor(4) As String

        Tam = VB6Methods.Len6(pEndIP)
        If Tam = 0 Then
            CR_f77ValidaIP = False
        Else

            Verificada = True
            Inicio = 1
            Contar = 0
            Do While Contar <= 3
                Ponto = InStr(CShort(Inicio), pEndIP, ".")
                If Ponto <> 0 Then
                    vaVetor(Contar) = Mid(pEndIP, CShort(Inicio), CShort(Ponto - Inicio))
                    Contar = Contar + 1
                    Inicio = Ponto + 1
                Else
                    ' The tail runs from Inicio to the end, (Tam + 1) - Inicio characters; with
                    ' only two dots it lands in vaVetor(2) and Contar stays 2, which fails the
                    ' test below.
                    vaVetor(Contar) = Mid(pEndIP, CShort(Inicio), (Tam + 1) - Inicio)
                    Exit Do
                End If
            Loop

            'Verifica se os campos separados por ponto são numéricos e
            'encontram-se dentro do seu respectivo Range
            If Contar = 3 Then
                ' Contar equal to 3 means exactly three dots were found; Inicio is reused here as
                ' the field index from 0 to 3.
                Inicio = 0
                Do While Inicio <= 3
                    If Not VB6Methods.IsNumeric6(vaVetor(Inicio)) Then
                        Verificada = False
                        Exit Do
                    End If
                    ' Each field is converted with CDbl and checked against 0 to 255, so 256 or -1
                    ' fail while 0 and 255 pass.
                    If CDbl(vaVetor(Inicio)) < 0 Or CDbl(vaVetor(Inicio)) > 255 Then
                        Verificada = False
                        Exit Do
                    End If
                    Inicio = Inicio + 1
                Loop
            Else
                Verificada = False
            End If
            CR_f77ValidaIP = Verificada

        End If
    End Function

    ''' <summary>
    ''' Builds a parameter record for company pCodEmp from o77CadParametro: with no stored entries
    ''' it returns a record filled with the fixed defaults below, otherwise each entry is copied
    ''' into the field chosen by its numeric Codigo. On any error it shows a message and returns
    ''' Nothing.
    ''' </summary>
    Public Function CR_f77GetParamPonto(ByRef pCodEmp As String) As o77RegParametro
        On Error GoTo trata

        Dim lObjCol As New o77CadParametro
        Dim R_Param As New o77RegParametro
        Dim parametro As o77Parametro
        With lObjCol
            .BDClasse = ZENTATRA.BDClasse
            SetaConexao(.BDConexao)
        End With
        ' pCodEmp is ByRef, so an empty argument is also changed to 000 in the caller's variable.
        If pCodEmp = "" Then
            pCodEmp = "000"
        End If
        lObjCol.Carrega(pCodEmp, 0)
        ' Zero entries is the only case where these defaults are set; when at least one entry
        ' exists, fields without a matching Codigo keep whatever a new o77RegParametro holds, not
        ' the values listed here.
        If lObjCol.Parametros.Count = 0 Then
            R_Param = New o77RegParametro
            R_Param.AtrasoMaximo = 5
            R_Param.CrachaNumDigitos = 20
            R_Param.CrachaUsaDV = 0
            R_Param.DiaFechamPonto = 0
            R_Param.RubricaContFaltas = 0
            R_Param.GeraPerdaDSR = 0
            R_Param.FormasPerdaDSR = 0
            R_Param.EntradaAntecipadaMáxima = 5
            R_Param.SaídaAntecipadaMáxima = 5
            R_Param.SaídaPostergadaMáxima = 5
            ' DiretorioAtualizacao is the one default taken from runtime state,
            ' ZENTATRA.DiretorioTemp, instead of a constant.
            R_Param.DiretorioAtualizacao = ZENTATRA.DiretorioTemp
            R_Param.TempoAtualizacao = 10
            R_Param.UsaServidorAtualizacao = 0
            R_Param.UsaIdentFolgaEferiado = 0
            R_Param.UsaIdentIntervaloNusu = 0
            R_Param.ESCALAHorasNormalExtra = 1
            R_Param.UsaContadorDiasDSRFolga = 0
            R_Param.PrazoEdMarcacoes = 0
            R_Param.TipoAbragOcor = 0
            R_Param.DescontaInterv = 0
            R_Param.HorasMinDesc = 0
            R_Param.HorasAdescontar = 0
            R_Param.UsaRateio = 0
            R_Param.UsaGpsPWEB = 0
            R_Param.PrazoEdMarcacoesFim = 0
            R_Param.UsaIdentIntervaloNusuFlex = 0
            R_Param.GrupodeRubricasEspelhoPto = 0
            R_Param.Owner = ""
            R_Param.DiretorioConex = ""
            R_Param.HoraNotInicio = 1320
            R_Param.HoraNotFim = 300
            R_Param.UsaHorNotExtendida = 0
            R_Param.BcoHorasFolha = ""
            R_Param.BcoHorasSaldoNeg = ""
            R_Param.BcoHorasSaldoPos = ""
            R_Param.BcoHorasAtualNeg = ""
            R_Param.BcoHorasAtualPos = ""
            R_Param.BcoHorasPagoNeg = ""
            R_Param.BcoHorasPagoPos = ""
            R_Param.ExcluiOcor34 = 0
            R_Param.UsaToleranciaFlexivel = 0
            R_Param.ToleranciaFlexAtraso = 0
            R_Param.ToleranciaFlexExtra = 0
            R_Param.UsaToleranciaDiaria = 0
            R_Param.ToleranciaDiaria = 0
            R_Param.JustificativaPadrao = 0
            R_Param.UsaToleranciaDiariaTotal = 0
            R_Param.DependeAprovacaoPWEB = 0
            R_Param.DependeAprovacaoPortal = 0
            R_Param.HorasCompAtualNeg = ""
            R_Param.HorasCompAtualPos = ""
            R_Param.HorasCompPagoNeg = ""
            R_Param.HorasCompPagoPos = ""
            R_Param.HorasCompSaldoNeg = ""
            R_Param.HorasCompSaldoPos = ""
            R_Param.GeraInterjornada = 0
            R_Param.IntervaloNotFixo = 0
            R_Param.JustificativaAutomatica = 0
            R_Param.ToleranciaMudaFlexFixo = 0
            R_Param.TipoInterPreAssinalado = 0
            R_Param.SeparaIntervaloNusu = 0
            R_Param.UsaLimiteCHDiaria = 0
            R_Param.HorasLimiteCHDiaria = 0
            R_Param.FaltasDetalhadasMov = 0
            R_Param.GeraAdicNotEstFlex = 0
            R_Param.GrupoRubricaBH = 0
            R_Param.UsaQuadroBHComp = 0
            R_Param.PermiteProcFuturo = 0
            R_Param.GeraInterjornadaEscala = 0
            R_Param.EnviaEmail = 0
            R_Param.SubordEditaMarcacao = 0
            R_Param.ReposicionaMarcIncompletas = 0
            R_Param.LimiteMinAdcNoturno = 0

        Else

            For Each parametro In lObjCol.Parametros

                ' Codigo selects the target field. CShort raises on text that is not a valid
                ' Short, which sends control to trata and discards the record built so far.
                Select Case parametro.Codigo
                    Case 1
                        R_Param.CrachaNumDigitos = CShort(parametro.Valor)
                    Case 2
                        R_Param.CrachaUsaDV = CShort(parametro.Valor)
                    Case 3
                        R_Param.DiaFechamPonto = CShort(parametro.Valor)
                    Case 4
                        R_Param.AtrasoMaximo = CShort(parametro.Valor)
                    Case 5
                        R_Param.RubricaContFaltas = CShort(parametro.Valor)
                    Case 6
                        R_Param.GeraPerdaDSR = CShort(parametro.Valor)
                    Case 7
                        R_Param.FormasPerdaDSR = CShort(parametro.Valor)
                    Case 8
                        R_Param.CompensaIntervalo = CShort(parametro.Valor)
                    Case 9
                        R_Param.IntervaloEntreMarcas = CShort(parametro.Valor)
                    Case 10
                        R_Param.SaídaAntecipadaMáxima = CShort(parametro.Valor)
                    Case 11
                        R_Param.EntradaAntecipadaMáxima = CShort(parametro.Valor)
                    Case 12
                        R_Param.SaídaPostergadaMáxima = CShort(parametro.Valor)
                    Case 13
                        ' Text-valued codes 13, 30, 31, 36 to 40, 45, 46 and 53 to 58 are copied
                        ' without conversion; all other listed codes go through CShort.
                        R_Param.DiretorioAtualizacao = parametro.Valor
                    Case 14
                        R_Param.TempoAtualizacao = CShort(parametro.Valor)
                    Case 15
                        R_Param.UsaServidorAtualizacao = CShort(parametro.Valor)
                    Case 16
                        R_Param.UsaIdentFolgaEferiado = CShort(parametro.Valor)
                    Case 17
                        R_Param.UsaIdentIntervaloNusu = CShort(parametro.Valor)
                    Case 18
                        R_Param.ESCALAHorasNormalExtra = CShort(parametro.Valor)
                    Case 19
                        R_Param.UsaContadorDiasDSRFolga = CShort(parametro.Valor)
                    Case 20
                        R_Param.PrazoEdMarcacoes = CShort(parametro.Valor)
                    Case 21
                        R_Param.TipoAbragOcor = CShort(parametro.Valor)
                    Case 22
                        R_Param.DescontaInterv = CShort(parametro.Valor)
                    Case 23
                        R_Param.HorasMinDesc = CShort(parametro.Valor)
                    Case 24
                        R_Param.HorasAdescontar = CShort(parametro.Valor)
                    Case 25
                        R_Param.UsaRateio = CShort(parametro.Valor)
                    Case 26
                        R_Param.PrazoEdMarcacoesFim = CShort(parametro.Valor)
                    Case 27
                        R_Param.UsaIdentIntervaloNusuFlex = CShort(parametro.Valor)
                    Case 28
                        R_Param.UsaIdentIntervaloExtrapolado = CShort(parametro.Valor)
                    Case 29
                        R_Param.GrupodeRubricasEspelhoPto = CShort(parametro.Valor)
                    Case 30
                        R_Param.Owner = parametro.Valor
                    Case 31
                        R_Param.DiretorioConex = parametro.Valor
                    Case 32
                        R_Param.HoraNotInicio = CShort(parametro.Valor)
                    Case 33
                        R_Param.HoraNotFim = CShort(parametro.Valor)
                    Case 34
                        R_Param.UsaHorNotExtendida = CShort(parametro.Valor)
                    Case 36
                        R_Param.BcoHorasFolha = parametro.Valor
                    Case 37
                        R_Param.BcoHorasSaldoNeg = parametro.Valor
                    Case 38
                        R_Param.BcoHorasSaldoPos = parametro.Valor
                    Case 39
                        R_Param.BcoHorasAtualNeg = parametro.Valor
                    Case 40
                        R_Param.BcoHorasAtualPos = parametro.Valor
                    Case 41
                        R_Param.ExcluiOcor34 = CShort(parametro.Valor)
                    Case 42
                        R_Param.UsaToleranciaFlexivel = CShort(parametro.Valor)
                    Case 43
                        R_Param.ToleranciaFlexAtraso = CShort(parametro.Valor)
                    Case 44
                        R_Param.ToleranciaFlexExtra = CShort(parametro.Valor)
                    Case 45
                        R_Param.BcoHorasPagoNeg = parametro.Valor
                    Case 46
                        R_Param.BcoHorasPagoPos = parametro.Valor
                    Case 47
                        R_Param.UsaToleranciaDiaria = CShort(parametro.Valor)
                    Case 48
                        R_Param.ToleranciaDiaria = CShort(parametro.Valor)
                    Case 49
                        R_Param.JustificativaPadrao = CShort(parametro.Valor)
                    Case 50
                        R_Param.UsaToleranciaDiariaTotal = CShort(parametro.Valor)
                    Case 51
                        R_Param.DependeAprovacaoPWEB = CShort(parametro.Valor)
                    Case 52
                        R_Param.DependeAprovacaoPortal = CShort(parametro.Valor)
                    Case 53
                        R_Param.HorasCompSaldoNeg = parametro.Valor
                    Case 54
                        R_Param.HorasCompSaldoPos = parametro.Valor
                    Case 55
                        R_Param.HorasCompAtualNeg = parametro.Valor
                    Case 56
                        R_Param.HorasCompAtualPos = parametro.Valor
                    Case 57
                        R_Param.HorasCompPagoNeg = parametro.Valor
                    Case 58
                        R_Param.HorasCompPagoPos = parametro.Valor
                    Case 59
                        R_Param.GeraInterjornada = CShort(parametro.Valor)
                    Case 60
                        R_Param.IntervaloNotFixo = CShort(parametro.Valor)
                    Case 61
                        R_Param.JustificativaAutomatica = CShort(parametro.Valor)
                    Case 62
                        R_Param.ToleranciaMudaFlexFixo = CShort(parametro.Valor)
                    Case 63
                        R_Param.TipoInterPreAssinalado = CShort(parametro.Valor)
                    Case 64
                        R_Param.SeparaIntervaloNusu = CShort(parametro.Valor)
                    Case 65
                        R_Param.UsaLimiteCHDiaria = CShort(parametro.Valor)
                    Case 66
                        R_Param.HorasLimiteCHDiaria = CShort(parametro.Valor)
                    Case 67
                        R_Param.FaltasDetalhadasMov = CShort(parametro.Valor)
                    Case 68
                        R_Param.GeraAdicNotEstFlex = CShort(parametro.Valor)
                    Case 69
                        R_Param.GrupoRubricaBH = CShort(parametro.Valor)
                    Case 70
                        R_Param.UsaQuadroBHComp = CShort(parametro.Valor)
                    Case 71
                        ' Codes 35 and 72 are ignored.
                        R_Param.UsaGpsPWEB = CShort(parametro.Valor)
                    Case 73
                        R_Param.PermiteProcFuturo = CShort(parametro.Valor)
                    Case 74
                        R_Param.GeraInterjornadaEscala = CShort(parametro.Valor)
                    Case 75
                        R_Param.EnviaEmail = CShort(parametro.Valor)
                    Case 76
                        R_Param.SubordEditaMarcacao = CShort(parametro.Valor)
                    Case 77
                        R_Param.ReposicionaMarcIncompletas = CShort(parametro.Valor)
                    Case 78
                        R_Param.LimiteMinAdcNoturno = CShort(parametro.Valor)
                End Select

            Next parametro

        End If

        ' The result is assigned only on the normal path; lObjCol is released at label 1 on both
        ' the normal and the error path, since trata resumes there.
        CR_f77GetParamPonto = R_Param
1:      lObjCol = Nothing

        Exit Function

trata:
        CR_s77ExibeMsg(Err, "Busca Parâmetros do Ponto")
        Resume 1
        Resume

    End Function
    ''' <summary>
    ''' Overlays values that CarregaSind loads for pCodSind onto the global oRegParam for the eleven
    ''' codes 4, 8 to 12, 22 to 24, 32 and 33; other codes and an empty result leave oRegParam
    ''' unchanged. Callers rely on its effect on oRegParam, which must already hold a record.
    ''' </summary>
    Public Function CR_f77GetParamPontoSind(ByVal pCodSind As String)
        On Error GoTo trata

        Dim lObjCol As New o77CadParametro
        Dim parametro As o77Parametro
        With lObjCol
            .BDClasse = ZENTATRA.BDClasse
            SetaConexao(.BDConexao)
        End With
        lObjCol.CarregaSind(pCodSind)
        If lObjCol.Parametros.Count > 0 Then

            For Each parametro In lObjCol.Parametros

                Select Case parametro.Codigo
                    Case 4
                        ' Same Codigo-to-field mapping as in CR_f77GetParamPonto; a failed CShort
                        ' jumps to trata, so entries after it are not applied while those before
                        ' it remain written.
                        oRegParam.AtrasoMaximo = CShort(parametro.Valor)
                    Case 8
                        oRegParam.CompensaIntervalo = CShort(parametro.Valor)
                    Case 9
                        oRegParam.IntervaloEntreMarcas = CShort(parametro.Valor)
                    Case 10
                        oRegParam.SaídaAntecipadaMáxima = CShort(parametro.Valor)
                    Case 11
                        oRegParam.EntradaAntecipadaMáxima = CShort(parametro.Valor)
                    Case 12
                        oRegParam.SaídaPostergadaMáxima = CShort(parametro.Valor)
                    Case 22
                        oRegParam.DescontaInterv = CShort(parametro.Valor)
                    Case 23
                        oRegParam.HorasMinDesc = CShort(parametro.Valor)
                    Case 24
                        oRegParam.HorasAdescontar = CShort(parametro.Valor)
                    Case 32
                        oRegParam.HoraNotInicio = CShort(parametro.Valor)
                    Case 33
                        oRegParam.HoraNotFim = CShort(parametro.Valor)
                End Select
            Next parametro

        End If

1:      lObjCol = Nothing
        Exit Function

trata:
        CR_s77ExibeMsg(Err, "Busca Parâmetros do Ponto (Sindicato)")
        Resume 1
        Resume
    End Function

    ''' <summary>
    ''' Turns eight-character ddmmyyyy text into dd/mm/yyyy, taking characters 1-2 as day, 3-4 as
    ''' month and 5-8 as year.
    ''' </summary>
    Public Function CR_f77FormataData(ByVal pData As String) As String
        Dim vTmp As String = ""
        Dim dia As String
        Dim mes As String
        Dim ano As String
        Dim vData As String

        vData = Trim(pData)


        dia = ""
        mes = ""
        ano = ""
        ' The trimmed input is the fallback result: text shorter than eight characters, or with
        ' any part that is not numeric, comes back as given, without truncation.
        vTmp = "" & vData
        CR_f77FormataData = vTmp
        If VB6Methods.Len6(vData) < 8 Or Trim(vData) = "" Then
            Exit Function
        End If

        ' Only the first eight characters are used, so trailing time text or extra digits are
        ' dropped before splitting.
        If VB6Methods.Len6(vData) > 8 Then
            vData = Left(vData, 8)
        End If
        ' Format6 with 0# leaves two-digit parts unchanged; the year is everything from position 5
        ' of the truncated text, i.e. four characters.
        dia = VB6Methods.Format6(Left(vData, 2), "0#", 0, 0)
        If VB6Methods.IsNumeric6(dia) Then
            mes = VB6Methods.Format6(Mid(vData, 3, 2), "0#", 0, 0)
            If VB6Methods.IsNumeric6(mes) Then
                ano = Mid(vData, 5)
                If VB6Methods.IsNumeric6(ano) Then
                    vTmp = dia & "/" & mes & "/" & ano
                    ' When the assembled text is not a date by oLib.CR_fIsDate, the truncated
                    ' eight-character input is returned instead of the slashed form.
                    If Not (oLib.CR_fIsDate(vTmp)) Then
                        vTmp = vData
                    End If
                End If
            End If
        End If
        CR_f77FormataData = vTmp

    End Function
    ''' <summary>
    ''' Reverses CR_f77FormataData: dd/mm/yyyy becomes ddmmyyyy. Input shorter than ten characters,
    ''' or without slashes at positions 3 and 6, is returned trimmed and unchanged, and anything
    ''' past the tenth character is dropped.
    ''' </summary>
    Public Function CR_f77DesformataData(ByVal pData As String) As String
        Dim vTmp As String = ""
        Dim dia As String
        Dim mes As String
        Dim ano As String
        Dim vData As String

        vData = Trim(pData)

        dia = ""
        mes = ""
        ano = ""
        vTmp = "" & vData
        CR_f77DesformataData = vTmp
        If VB6Methods.Len6(vData) < 10 Or Trim(vData) = "" Then
            Exit Function
        End If
        If Mid(vData, 3, 1) <> "/" Or Mid(vData, 6, 1) <> "/" Then
            Exit Function
        End If
        If VB6Methods.Len6(vData) > 10 Then
            vData = Left(vData, 10)
        End If

        If Not (oLib.CR_fIsDate(vData)) Then
            vTmp = vData
        End If

        ' Day, month and year come from positions 1-2, 4-5 and 7 onward; only when all three are
        ' numeric are they joined without slashes.
        dia = VB6Methods.Format6(Left(vData, 2), "0#", 0, 0)
        If VB6Methods.IsNumeric6(dia) Then
            mes = VB6Methods.Format6(Mid(vData, 4, 2), "0#", 0, 0)
            If VB6Methods.IsNumeric6(mes) Then
                ano = Mid(vData, 7)
                If VB6Methods.IsNumeric6(ano) Then
                    vTmp = dia & mes & ano
                End If
            End If
        End If
        CR_f77DesformataData = vTmp

    End Function

    ''' <summary>
    ''' Text longer than 11 characters that starts with 0 loses that zero and is cut to 11
    ''' characters, e.g. 012345678901 becomes 12345678901; any other input, including 11-character
    ''' values, is returned unchanged.
    ''' </summary>
    Public Function CR_f77TrataPIS(ByVal pPIS As String) As String
        ' Retira um ZERO no inicio do PIS caso este o contenha
        If VB6Methods.Len6(pPIS) > 11 And (Left(pPIS, 1) = "0") Then
            CR_f77TrataPIS = Mid(pPIS, 2, 11)
        Else
            CR_f77TrataPIS = pPIS
        End If
    End Function

    ''' <summary>
    ''' Turns HH:MM text into HHMM, e.g. 08:30 becomes 0830; text longer than five characters such
    ''' as 08:30:15 is cut to its first five before splitting.
    ''' </summary>
    Public Function CR_f77DesformataHora(ByVal pHora As String) As String
        Dim vRet As String = ""
        Dim vHora As String = Trim(pHora)
        Dim vHH As String '  String(2)
        Dim vMM As String = "" ' String(2)

        vRet = vHora
        ' The length tests use pHora untrimmed while vHora starts trimmed, so leading or trailing
        ' spaces change which branch runs.
        If VB6Methods.Len6(pHora) < 5 Then
            If Mid(pHora, 3, 1) = ":" Then
                Exit Function
            End If
            ' A four-character value such as 0830 is rebuilt as 08:30 so the split below works the
            ' same way as for five-character input.
            vHora = Left(pHora, 2) & ":" & Right(pHora, 2)
        ElseIf VB6Methods.Len6(pHora) > 5 Then
            vHora = Left(pHora, 5)
        End If
        vHH = Left(vHora, 2)
        vMM = Right(vHora, 2)

        ' Only the first two and last two characters are used, each passed through Format6 with
        ' 0#.
        vRet = VB6Methods.Format6(vHH, "0#", 0, 0) & VB6Methods.Format6(vMM, "0#", 0, 0)
        CR_f77DesformataHora = vRet
    End Function

    ''' <summary>
    ''' Sets up a late-bound grid, with member calls on Object allowed by Option Strict Off, as
    ''' seven header columns; column 3 is the cell sCarregaVetorFolha compares against the picOk
    ''' picture to find selected rows.
    ''' </summary>
    Public Sub sMontaGridFolha(ByRef pObj As Object)
        With pObj
            ' The row count is the control height divided by 255, e.g. a height of 2550 gives 10
            ' rows including header row 0.
            .Rows = .Height / 255
            .Cols = 7
            .ColWidth(0) = 750
            .ColWidth(1) = 750
            .ColWidth(2) = 4500
            .ColWidth(3) = 300
            .ColWidth(4) = 1245
            .ColWidth(5) = 1245
            .ColWidth(6) = 770
            .FixedAlignment(0) = 4
            .FixedAlignment(1) = 4
            .FixedAlignment(2) = 2
            .FixedAlignment(3) = 2
            .FixedAlignment(4) = 4
            .FixedAlignment(5) = 4
            .FixedAlignment(6) = 4

            ' Headers are written into row 0 by moving the grid's current cell with Row and Col
            ' and then setting Text.
            .Row = 0
            .Col = 0
            .Text = "Empresa"
            .Col = 1
            .Text = "Folha"
            .Col = 2
            .Text = "Denominação"
            .Col = 3
            .Text = "?"
            .Col = 4
            .Text = "Inic. Vig."
            .Col = 5
            .Text = "Fim Vig."
            .Col = 6
            .Text = "Carac."
        End With
  End Sub
  ''' <summary>
  ''' Rebuilds vFolha from the grCot grid on pFrm: every data row whose column 3 picture is the
  ''' form's picOk image becomes one entry after the empty element 0, with company, folha code
  ''' without dots, validity dates, and a derived TipoFolha and CaracFolha.
  ''' </summary>
  Public Sub sCarregaVetorFolha(ByRef pFrm As VB6Form)
    ' Montagem do vetor de folhas
    On Error GoTo trata

    ' Resetting to one empty element means a grid with no marked rows leaves UBound 0, which
    ' fQtdVetorFolha reports as zero selections.
    ReDim vFolha(0)
    Dim i As Short
    Dim Tot As Short

    ' Row 0 holds the headers set by sMontaGridFolha, so data rows run from 1 to Rows - 1.
    Tot = CObj(pFrm).grCot.Rows - 1
    For i = 1 To Tot
      CObj(pFrm).grCot.Row = i
      CObj(pFrm).grCot.Col = 3
      ' Selection is detected by comparing the cell picture with picOk.Picture; a row showing any
      ' other image, or none, is skipped.
      If CObj(pFrm).grCot.CellPicture = CObj(pFrm).picOk.Picture Then
        ' ReDim Preserve grows the array by one per selected row, so the new entry is always at
        ' UBound.
        ReDim Preserve vFolha(UBound(vFolha) + 1)
        CObj(pFrm).grCot.Col = 0
        vFolha(UBound(vFolha)).CodEmpresa = CObj(pFrm).grCot
        CObj(pFrm).grCot.Col = 1
        ' Dots are stripped from the folha code, e.g. 12.34 becomes 1234, before it is stored and
        ' used to derive TipoFolha.
        vFolha(UBound(vFolha)).TipoFolhaSecund = Replace(CObj(pFrm).grCot, ".", "")
        CObj(pFrm).grCot.Col = 4
        vFolha(UBound(vFolha)).DtInicVigencia = CObj(pFrm).grCot
        CObj(pFrm).grCot.Col = 5
        vFolha(UBound(vFolha)).DtFimVigencia = CObj(pFrm).grCot
        CObj(pFrm).grCot.Col = 6
        ' TipoFolha must be set before the next line, because CR_fCaracFolhaNum receives it
        ' together with the column 6 text.
        vFolha(UBound(vFolha)).TipoFolha = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, Trim(vFolha(UBound(vFolha)).TipoFolhaSecund))
        vFolha(UBound(vFolha)).CaracFolha = CR_fCaracFolhaNum(CObj(pFrm).grCot, vFolha(UBound(vFolha)).TipoFolha)
      End If
    Next i

Fim:
    Exit Sub
trata:
    Dim resposta As Short
    ' oErr.CR_TrataErros decides what follows: a reply of 5 resumes at the statement after the
    ' failure and keeps the rows built so far; any other reply ends the routine.
    resposta = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Sub: sCarregaVetorFolha")
    If resposta = 5 Then
      Resume Next
    End If
    Resume Fim
  End Sub

  ''' <summary>
  ''' Rebuilds this station's rows in CPA_OCORRENCIA_TMP in three passes: generic rows (Sindicato
  ''' XXX, TpPessoa XX) are copied once per sindicato and person type, rows specialised on one key
  ''' then overwrite their matching copies, and rows specialised on both keys finally overwrite
  ''' exactly one copy each. Later passes win, so the pass order must stay as is.
  ''' </summary>
  Public Sub sGeraTabDetalhe(Optional ByRef NroEst As Integer = 0)
    On Error GoTo trata
    ' Apaga tabela temporária CPA_OCORRENCIA_TMP
    ' Lê tabela padrão CPA_OCORRENCIA
    ' Insere na tabela temporária
    Dim sql As String = ""
    Dim RS, RS1, RS2 As Recordset
    Dim CODIGO, sindicato, TpPessoa, CodRubrica As Field
    Dim Descricao, Duracao, Opcional, CausaExcecao As Field
    Dim vaSQL As String = ""
    Dim vsCompando As String = ""
    Dim lVetTpPes As List(Of String), lVetSindic As List(Of String)
    Dim lNroEst As Integer

    ' A positive NroEst builds the table for another station; 0 or a negative value uses
    ' ZENTATRA.NroEstacao.
    If NroEst > 0 Then
      lNroEst = NroEst
    Else
      lNroEst = ZENTATRA.NroEstacao
    End If

    ' Apaga todas as ocorrências desta estação no Work.
    sql = "Delete from CPA_OCORRENCIA_TMP where NroEstacao = " & lNroEst
    ' Deleting first makes the routine repeatable: rows from an earlier run for the same station
    ' would otherwise remain beside the new inserts.
    ZENTATRA.BDConexao.Execute(sql, , -1)

    VB6Methods.DoEvents6()
    '   - Insere todas as ocorrências extras
    If oRegParam.TipoAbragOcor = 2 Then
      ' With TipoAbragOcor 2 the generic rows are cross-joined with TIPO_PESSOA and CPA_LOTACAO,
      ' and the lotação's depara value fills the Sindicato column that later updates match on;
      ' e.g. 3 generic rows, 4 person types and 5 lotações insert 60 rows.
      sql = "Insert into CPA_OCORRENCIA_TMP (NroEstacao,Codigo,Sindicato,TpPessoa,Descricao,Duracao,Opcional,CodRubrica,CausaExcecao) "
      sql = sql & " select " & lNroEst & ", Codigo, depara, tppCodTipoPessoa, Descricao, Duracao, Opcional, CodRubrica, CausaExcecao "
      sql = sql & " from CPA_OCORRENCIA, TIPO_PESSOA, CPA_LOTACAO where SINDICATO = 'XXX' and TpPessoa = 'XX' and Habilitado = 0"
    Else
      ' Any other TipoAbragOcor joins with SINDICATO instead, giving one copy per sindicato code
      ' and person type.
      sql = "Insert into CPA_OCORRENCIA_TMP (NroEstacao,Codigo,Sindicato,TpPessoa,Descricao,Duracao,Opcional,CodRubrica,CausaExcecao) "
      sql = sql & " select " & lNroEst & ", Codigo, sinCodSindicato, tppCodTipoPessoa, Descricao, Duracao, Opcional, CodRubrica, CausaExcecao "
      sql = sql & " from CPA_OCORRENCIA, TIPO_PESSOA, SINDICATO where SINDICATO = 'XXX' and TpPessoa = 'XX' and Habilitado = 0"
    End If

    ZENTATRA.BDConexao.Execute(sql, , -1)

    VB6Methods.DoEvents6()

    ' SELECIONA TODOS OS REGISTROS ESPECIALIZADOS
    sql = "Select Codigo, Sindicato, TpPessoa, Descricao, Duracao, Opcional, CodRubrica, CausaExcecao from CPA_OCORRENCIA "
    ' Modes 0 and 2 pick rows specialised by sindicato only; any other value picks rows
    ' specialised by person type only, and every query keeps only rows with Habilitado 0.
    If oRegParam.TipoAbragOcor = 0 Then
      sql = sql & " where SINDICATO <> 'XXX' and TpPessoa = 'XX'"
    ElseIf oRegParam.TipoAbragOcor = 2 Then
      sql = sql & " where SINDICATO <> 'XXX' and TpPessoa = 'XX'"
    Else
      sql = sql & " where SINDICATO = 'XXX' and TpPessoa <> 'XX'"
    End If
    sql = sql & " and Habilitado = 0"

    RS = ZENTATRA.BDConexao.Execute(sql)

    ' The Field objects are bound once and follow the recordset's current row, so after each
    ' MoveNext their Value properties read the next record without rebinding.
    CODIGO = RS.Fields(0) : sindicato = RS.Fields(1) : TpPessoa = RS.Fields(2)
    Descricao = RS.Fields(3) : Duracao = RS.Fields(4) : Opcional = RS.Fields(5)
    CodRubrica = RS.Fields(6) : CausaExcecao = RS.Fields(7)

    lVetTpPes = New List(Of String)
    lVetSindic = New List(Of String)

    ' The lists supply every value of the key the specialised rows leave generic: person types in
    ' modes 0 and 2, sindicato codes otherwise.
    If oRegParam.TipoAbragOcor = 0 Or oRegParam.TipoAbragOcor = 2 Then

      ' Coloca os tipos de pessoas num array
      sql = "Select tppCodTipoPessoa from TIPO_PESSOA"

      RS2 = ZENTATRA.BDConexao.Execute(sql)
      Do While Not RS2.EOF
        lVetTpPes.Add(RS2.Fields("tppCodTipoPessoa").Value)
        RS2.MoveNext()
      Loop
    Else
      ' Coloca os sindicatos num array
      sql = "Select sinCodSindicato from sindicato"

      RS1 = ZENTATRA.BDConexao.Execute(sql)
      Do While Not RS1.EOF
        lVetSindic.Add(RS1.Fields("sinCodSindicato").Value)
        RS1.MoveNext()
      Loop
    End If

    Do While Not RS.EOF

      If oRegParam.TipoAbragOcor = 0 Or oRegParam.TipoAbragOcor = 2 Then
        ' A row specialised on one key updates one temporary row per value of the other key, e.g.
        ' a sindicato-specific row with 4 person types produces 4 UPDATE statements.
        For Cont As Integer = 0 To lVetTpPes.Count - 1
          ' Text values have their quotes doubled; Duracao, Opcional, CodRubrica, CausaExcecao and
          ' Codigo are inserted unquoted, so they must hold numeric values.
          sql = "Update CPA_OCORRENCIA_TMP set Descricao = '" & Replace("" & Descricao.Value, "'", "''") & "',"
          sql = sql & " Duracao = " & Duracao.Value & ","
          sql = sql & " Opcional = " & Opcional.Value & ","
          sql = sql & " CodRubrica = " & CodRubrica.Value & ","
          sql = sql & " CausaExcecao = " & CausaExcecao.Value
          sql = sql & " where NroEstacao = " & lNroEst
          sql = sql & " And Codigo = " & CODIGO.Value
          sql = sql & " and SINDICATO = '" & Replace("" & sindicato.Value, "'", "''") & "'"
          sql = sql & " and TpPessoa = '" & Replace("" & lVetTpPes(Cont), "'", "''") & "'"
          ' For BDClasse 1 or 2 statements are joined with semicolons into one batch; any other
          ' class executes each UPDATE immediately.
          If ZENTATRA.BDClasse = 1 Or ZENTATRA.BDClasse = 2 Then
            vaSQL = vaSQL & sql & ";"
          Else
            ZENTATRA.BDConexao.Execute(sql, , -1)
          End If
          ' The batch is sent once its text exceeds 14000 characters; for BDClasse 1 it is wrapped
          ' in BEGIN ... END; so the database runs it as one block, and the buffer is then
          ' cleared.
          If VB6Methods.Len6(vaSQL) > 14000 Then
            vsCompando = ""
            If ZENTATRA.BDClasse = 1 Then
              vsCompando = "BEGIN " & vaSQL & " END;"
            Else
              vsCompando = vaSQL
            End If
            ZENTATRA.BDConexao.Execute(vsCompando, , -1)
            vaSQL = ""
          End If
        Next
      Else
        For Cont As Integer = 0 To lVetSindic.Count - 1
          sql = "Update CPA_OCORRENCIA_TMP set Descricao = '" & Replace("" & Descricao.Value, "'", "''") & "',"
          sql = sql & " Duracao = " & Duracao.Value & ","
          sql = sql & " Opcional = " & Opcional.Value & ","
          sql = sql & " CodRubrica = " & CodRubrica.Value & ","
          sql = sql & " CausaExcecao = " & CausaExcecao.Value
          sql = sql & " where NroEstacao = " & lNroEst
          sql = sql & " And Codigo = " & CODIGO.Value
          sql = sql & " and SINDICATO = '" & Replace("" & lVetSindic(Cont), "'", "''") & "'"
          sql = sql & " and TpPessoa = '" & Replace("" & TpPessoa.Value, "'", "''") & "'"

          If ZENTATRA.BDClasse = 1 Or ZENTATRA.BDClasse = 2 Then
            vaSQL = vaSQL & sql & ";"
          Else
            ZENTATRA.BDConexao.Execute(sql, , -1)
          End If

          If VB6Methods.Len6(vaSQL) > 14000 Then
            vsCompando = ""
            If ZENTATRA.BDClasse = 1 Then
              vsCompando = "BEGIN " & vaSQL & " END;"
            Else
              vsCompando = vaSQL
            End If
            ZENTATRA.BDConexao.Execute(vsCompando, , -1)
            vaSQL = ""
          End If
        Next
      End If

      RS.MoveNext()

      VB6Methods.DoEvents6()

    Loop

    ' Sends whatever batch remains after the loop, so statements short of the 14000-character
    ' threshold still run.
    If VB6Methods.Len6(vaSQL) > 0 Then
      vsCompando = ""
      If ZENTATRA.BDClasse = 1 Then
        vsCompando = "BEGIN " & vaSQL & " END;"
      Else
        vsCompando = vaSQL
      End If
      ZENTATRA.BDConexao.Execute(vsCompando, , -1)
      vaSQL = ""
    End If
    'Fim do SELECIONA TODOS OS REGISTROS ESPECIALIZADOS

    'INICIO
    sql = "Select Codigo, Sindicato, TpPessoa, Descricao, Duracao, Opcional, CodRubrica, CausaExcecao from CPA_OCORRENCIA where SINDICATO <> 'XXX' and TpPessoa <> 'XX' and Habilitado = 0"

    ' Third pass: rows specialised on both sindicato and person type, each overwriting the single
    ' temporary row with the same code and keys.
    RS = ZENTATRA.BDConexao.Execute(sql)

    VB6Methods.DoEvents6()

    ' A new recordset was opened, so the Field variables are rebound to it; the old ones would
    ' still point at the exhausted first recordset.
    CODIGO = RS.Fields(0) : sindicato = RS.Fields(1) : TpPessoa = RS.Fields(2)
    Descricao = RS.Fields(3) : Duracao = RS.Fields(4) : Opcional = RS.Fields(5)
    CodRubrica = RS.Fields(6) : CausaExcecao = RS.Fields(7)

    Do While Not RS.EOF
      sql = "Update CPA_OCORRENCIA_TMP set Descricao = '" & Replace("" & Descricao.Value, "'", "''") & "',"
      sql = sql & " Duracao = " & Duracao.Value & ","
      sql = sql & " Opcional = " & Opcional.Value & ","
      sql = sql & " CodRubrica = " & CodRubrica.Value & ","
      sql = sql & " CausaExcecao = " & CausaExcecao.Value
      sql = sql & " where NroEstacao = " & lNroEst
      sql = sql & " And Codigo = " & CODIGO.Value
      sql = sql & " and SINDICATO = '" & Replace("" & sindicato.Value, "'", "''") & "'"
      sql = sql & " and TpPessoa = '" & Replace("" & TpPessoa.Value, "'", "''") & "'"
      If ZENTATRA.BDClasse = 1 Or ZENTATRA.BDClasse = 2 Then
        vaSQL = vaSQL & sql & ";"
      Else
        ZENTATRA.BDConexao.Execute(sql, , -1)
      End If

      RS.MoveNext()

      ' Same batching rule as the second pass, followed by the final flush below.
      If VB6Methods.Len6(vaSQL) > 14000 Then
        vsCompando = ""
        If ZENTATRA.BDClasse = 1 Then
          vsCompando = "BEGIN " & vaSQL & " END;"
        Else
          vsCompando = vaSQL
        End If
        ZENTATRA.BDConexao.Execute(vsCompando, , -1)
        vaSQL = ""
      End If

    Loop

    If VB6Methods.Len6(vaSQL) > 0 Then
      vsCompando = ""
      If ZENTATRA.BDClasse = 1 Then
        vsCompando = "BEGIN " & vaSQL & " END;"
      Else
        vsCompando = vaSQL
      End If
      ZENTATRA.BDConexao.Execute(vsCompando, , -1)
      vaSQL = ""
    End If
    VB6Methods.DoEvents6()

    RS = Nothing : RS1 = Nothing : RS2 = Nothing

Fim:
    Exit Sub

trata:
    ' Any failure, including oRegParam not being loaded, shows a message and ends the routine. The
    ' temporary table may then hold only part of its rows.
    CR_s77ExibeMsg(Err, "Gera Tabela de Ocorrências")
    Resume Fim

  End Sub

  ''' <summary>
  ''' Reports whether competência Compet is usable for ZENTATRA.CodEmpresa from the sit column of
  ''' cpa_competencia. With pViaProcessa 0, a missing row or sit 0 gives False; with any other value
  ''' only an existing row with sit 0 gives False, so a period with no row is accepted.
  ''' </summary>
  Public Function fVerificaCompetencia(ByRef Compet As Integer, Optional ByRef pViaProcessa As Short = 0) As Boolean
    Dim vExecut As Recordset
    Dim vSql As String

    vSql = "Select sit from cpa_competencia where codempresa ='" & Replace("" & ZENTATRA.CodEmpresa, "'", "''") & "'"
    fVerificaCompetencia = True
    vSql = vSql & " and competencia = " & Compet
    vExecut = ZENTATRA.BDConexao.Execute(vSql)

    'Se estiver sendo chamada através do menu Marcações Pendentes, só
    'verifica se a competência está ativa.
    If pViaProcessa = 0 Then
      If Not vExecut.EOF Then
        If vExecut.Fields("sit").Value = 0 Then
          fVerificaCompetencia = False
        End If
      Else
        fVerificaCompetencia = False
      End If
    Else
      If Not vExecut.EOF Then
        If vExecut.Fields("sit").Value = 0 Then
          fVerificaCompetencia = False
        End If
      End If
    End If

  End Function

  ''' <summary>
  ''' Returns the Competencia of the first cpa_competencia row with sit 1 for the current company,
  ''' or else the current year and month as a yyyymm integer; with several sit 1 rows the result
  ''' depends on the database's row order, since the query has no ORDER BY.
  ''' </summary>
  Public Function fBuscaCompAtiva() As Integer
    Dim vExecut As Recordset
    Dim vSql As String

    vSql = "Select * from cpa_competencia where codempresa ='" & Replace("" & ZENTATRA.CodEmpresa, "'", "''") & "' and sit = 1"
    vExecut = ZENTATRA.BDConexao.Execute(vSql)
    If Not vExecut.EOF Then
      fBuscaCompAtiva = vExecut.Fields("Competencia").Value
    Else
      fBuscaCompAtiva = CInt(VB6Methods.Format6(Today, "YYYYMM", 0, 0))
    End If

  End Function
  ''' <summary>
  ''' Compares the stored values of cpa_parametro codes 3 and 21 across all companies, returning
  ''' True when two consecutive rows of code 3 differ, otherwise True when two consecutive rows of
  ''' code 21 differ, and False when every row of each code agrees.
  ''' </summary>
  Public Function fVerificaParametros() As Boolean
    'True = os parâmetros estão corretos.
    'False = Parâmetros modificados, possíveis marcações não foram geradas
    '       Faltas.
    Dim vSql As String
    Dim vRS As Recordset, anter As Short

    vSql = "select * from cpa_parametro where codigo=3"
    vRS = ZENTATRA.BDConexao.Execute(vSql)
    ' 99 marks that no earlier row has been seen, so the first row only records its value; e.g.
    ' values 5, 5, 10 give True at the third row.
    anter = 99
    fVerificaParametros = False
    Do While Not vRS.EOF
      If anter <> 99 Then
        If anter <> Val("" & vRS.Fields("Valor").Value) Then
          fVerificaParametros = True
          ' A difference in code 3 returns at once, and code 21 is not read.
          GoTo Fim
        End If
      End If
      anter = vRS.Fields("Valor").Value
      vRS.MoveNext()
    Loop

    vSql = "select * from cpa_parametro where codigo=21"
    vRS = ZENTATRA.BDConexao.Execute(vSql)
    anter = 99
    ' Reaching here means code 3 showed no difference, so the result is reset before checking code
    ' 21; this loop has no early exit but only ever sets True.
    fVerificaParametros = False
    Do While Not vRS.EOF
      If anter <> 99 Then
        If anter <> Val("" & vRS.Fields("Valor").Value) Then
          fVerificaParametros = True
        End If
      End If
      anter = vRS.Fields("Valor").Value
      vRS.MoveNext()
    Loop
Fim:
    Exit Function
  End Function

    ''' <summary>
    ''' Looks for HIST_AFASTAMENTO absences overlapping pDataI to pDataF and reports the first two
    ''' by start date through the ByRef arguments: hours, minutes, whether the type is below 50, and
    ''' a translated code.
    ''' </summary>
    Public Function CR_fSePessTemAfast_Ponto(ByVal pCodPessoa As Integer,
    ByVal pDataI As Object, ByVal pDataF As Object, ByRef pHoras_1 As Object, ByRef pMin_1 As Object, ByRef Menor50_1 As Boolean, ByRef CodAfast_1 As Short, ByRef pHoras_2 As Object, ByRef pMin_2 As Object, ByRef Menor50_2 As Boolean, ByRef CodAfast_2 As Short) As Short
        'Obs.: Utilizado no processamento de Ponto
        'Retorna 1 se a pessoa teve afastamento no período selecionado.
        '        0 se não há afastamento para a pessoa no período selecionado.
        '   -1  se erro de processamento.

        Dim vSql As New System.Text.StringBuilder
        Dim lCodTp As Short = 0
        Dim lAfastamento As New o77CadOcorrenciaNew

        On Error GoTo trata

        'Retorno 0 ou -1
        lCodTp = 0
        ' Hours, minutes and CodAfast_2 are cleared here, but CodAfast_1, Menor50_1 and Menor50_2
        ' are written only when a matching row exists, so after a 0 result they still hold the
        ' caller's values.
        pHoras_1 = 0
        pHoras_2 = 0
        pMin_1 = 0
        pMin_2 = 0
        CodAfast_2 = 0

        vSql.Clear()
        vSql.Append("SELECT * FROM HIST_AFASTAMENTO WHERE")
        vSql.Append(" hafCodPessoa=" & pCodPessoa)
        ' Overlap test: the absence started on or before pDataF and either returns on or after
        ' pDataI or has no return date yet, so an open absence that began before the period still
        ' counts.
        vSql.Append(" AND hafDataInicioAfast <= " & oLib.CR_FormatData(pDataF, ZENTATRA.BDClasse))
        vSql.Append(" AND (hafDataRetorno >=" & oLib.CR_FormatData(pDataI, ZENTATRA.BDClasse))
        vSql.Append(" OR hafDataRetorno is Null)")
        vSql.Append(" ORDER BY hafDataInicioAfast ASC")

        Dim vHistAfast As Recordset = ZENTATRA.BDConexao.Execute(vSql.ToString)

        'qdo a pessoa tiver Afastamento
        If Not vHistAfast.EOF Then

            lCodTp = 1

            ' Prefixing 0 before Val makes a null or empty column read as 0 instead of raising.
            pHoras_1 = Val("0" & vHistAfast.Fields("HAFHORASAFAST").Value)
            pMin_1 = Val("0" & vHistAfast.Fields("HAFMINUTOSAFAST").Value)

            ' Types below 50 are mapped through the table below; types 50 and above become 500
            ' plus the type and must exist as an occurrence.
            If Val("0" & vHistAfast.Fields("hafTipoAfastamento").Value) < CDbl(50) Then
                Menor50_1 = True
                CodAfast_1 = Val("0" & vHistAfast.Fields("hafTipoAfastamento").Value)
                ' Worked mappings: type 3 gives 605, 15 gives 611, 30 gives 625 and 40 gives 643;
                ' 5, 7 and 9 give 1, 2 and 23. A type with no case, such as 11, 43 to 49, or 0
                ' from a null column, keeps its raw value.
                Select Case CodAfast_1
                    Case 1 To 4
                        CodAfast_1 = CodAfast_1 + 602
                    Case 5
                        CodAfast_1 = 1
                    Case 6
                        CodAfast_1 = 607
                    Case 7
                        CodAfast_1 = 2
                    Case 8
                        CodAfast_1 = 608
                    Case 9
                        CodAfast_1 = 23
                    Case 10
                        CodAfast_1 = 634
                    Case 12
                        CodAfast_1 = 609
                    Case 13
                        CodAfast_1 = 636
                    Case 23
                        CodAfast_1 = 637
                    Case 14 To 22
                        CodAfast_1 = CodAfast_1 + 596
                    Case 24 To 38
                        CodAfast_1 = CodAfast_1 + 595
                    Case 39 To 42
                        CodAfast_1 = CodAfast_1 + 603
                End Select
            Else
                Menor50_1 = False
                CodAfast_1 = 500 + Val("0" & vHistAfast.Fields("hafTipoAfastamento").Value)
                lAfastamento.BDClasse = ZENTATRA.BDClasse
                With lAfastamento
                    SetaConexao(.BDConexao)
                End With

                ' E.g. type 55 becomes 555; BuscaChave looks it up with the generic keys XXX and
                ' XX, and when no such occurrence exists the code falls back to 48.
                If Not lAfastamento.BuscaChave(CodAfast_1, "XXX", "XX") Then CodAfast_1 = 48

            End If

            ' Only one more row is read after this; a third or later overlapping absence is
            ' ignored.
            vHistAfast.MoveNext()

            ' The second absence goes through the same mapping into the _2 arguments.
            If Not vHistAfast.EOF Then
                pHoras_2 = Val("0" & vHistAfast.Fields("HAFHORASAFAST").Value)
                pMin_2 = Val("0" & vHistAfast.Fields("HAFMINUTOSAFAST").Value)

                If Val("0" & vHistAfast.Fields("hafTipoAfastamento").Value) < CDbl(50) Then
                    Menor50_2 = True
                    CodAfast_2 = Val("0" & vHistAfast.Fields("hafTipoAfastamento").Value)
                    Select Case CodAfast_2
                        Case 1 To 4
                            CodAfast_2 = CodAfast_2 + 602
                        Case 5
                            CodAfast_2 = 1
                        Case 6
                            CodAfast_2 = 607
                        Case 7
                            CodAfast_2 = 2
                        Case 8
                            CodAfast_2 = 608
                        Case 9
                            CodAfast_2 = 23
                        Case 10
                            CodAfast_2 = 634
                        Case 12
                            CodAfast_2 = 609
                        Case 13
                            CodAfast_2 = 636
                        Case 23
                            CodAfast_2 = 637
                        Case 14 To 22
                            CodAfast_2 = CodAfast_2 + 596
                        Case 24 To 38
                            CodAfast_2 = CodAfast_2 + 595
                        Case 39 To 42
                            CodAfast_2 = CodAfast_2 + 603
                    End Select
                Else
                    Menor50_2 = False
                    CodAfast_2 = 500 + Val("0" & vHistAfast.Fields("hafTipoAfastamento").Value)
                    lAfastamento.BDClasse = ZENTATRA.BDClasse
                    With lAfastamento
                        SetaConexao(.BDConexao)
                    End With

                    If Not lAfastamento.BuscaChave(CodAfast_2, "XXX", "XX") Then CodAfast_2 = 48

                End If
            End If
        End If

        CR_fSePessTemAfast_Ponto = lCodTp

Fim:
        ' Closing happens on both the normal and the error path, because trata resumes at Fim.
        If Not vHistAfast Is Nothing Then vHistAfast.Close()
        vHistAfast = Nothing
        vSql.Clear()
        Exit Function

' Errors are reported through oErr.CR_TrataErros and turn the result into -1, replacing any value
' already set.
trata:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Verifica Afastamento Ponto")
        CR_fSePessTemAfast_Ponto = -1
        Resume Fim

    End Function
End Module
