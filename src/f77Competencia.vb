''' <summary>
''' Shows the company's periods (competências) from cpa_competencia in a tree and lets the user
''' switch, reopen or delete them. sMostraCompet rebuilds the tree, and it runs on load and after
''' every change. Each period node's Tag holds the period followed by its sit value. The click
''' handlers read that Tag: Left(Tag, 6) gives the period and Right(Tag, 1) gives its status. The
''' period whose sit is not 0 is shown in bold and copied to status bar panel 3, and double-click
''' reads that panel to check for pending processing.
''' </summary>
Friend Class f77Competencia
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Used only as the loop variable when double-click walks the open forms.
    ''' </summary>
    Private frm As VBLibrary.VB6Form
    ''' <summary>
    ''' Privilege key set in Form_Load and passed to CR_f76ChecaUsrPriv before a delete.
    ''' </summary>
    Private sUsrPrivInd As String = ""


    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        ' Any failure, including a failed delete, goes to TrataErro, which shows the error and
        ' then restores the mouse pointer.
        On Error GoTo TrataErro

        Select Case Button.Key

            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub

            Case "EXCLUI"
                '-> Controle de Usuários
                If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExclui, 0) Then Exit Sub

                If VBLibrary.VB6Methods.MsgBox6("ATENÇÃO - Ao excluir a competência todas as informações relacionadas a mesma serão excluídas." & vbCrLf & "Deseja continuar ? ", vbQuestion + vbYesNo, Nothing) = vbYes Then
                    ' The audit entry is written before the deletes, so it exists even when a
                    ' later delete fails.
                    oAudit.CR_Registra("Exclusão de Competência: " & Microsoft.VisualBasic.Left(TWCompet.SelectedItem.Tag, 6))

                    ' Left(Tag, 6) is the six-digit period taken from the tag built in
                    ' sMostraCompet, e.g. "2024031" gives 202403. Each delete runs on its own, so
                    ' if one fails the handler shows the error and the deletes already run stay
                    ' done. Other companies keep their rows of the same period: the person rows
                    ' are the company's people (by code or PIS).
                    Dim sPessoas As String = " AND CodPessoa IN (SELECT mteCodPessoa FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ?)"
                    Dim sPIS As String = " AND NroPIS IN (SELECT pfiPISNumeroDigito FROM PESSOA_FISICA, MATRICULA_EXTERNA WHERE pfiCodPessoa = mteCodPessoa AND mteCodEmpresa = ?)"
                    HSIS.BDConexao.Execute("delete from CPA_ACJEF_TR2 WHERE Competencia = " & Val(Microsoft.VisualBasic.Left(TWCompet.SelectedItem.Tag, 6)))
                    sBDExecuta(HSIS.BDConexao, "delete from CPA_ACJEF_TR3 WHERE Competencia = " & Val(Microsoft.VisualBasic.Left(TWCompet.SelectedItem.Tag, 6)) & sPIS, HSIS.CodEmpresa)
                    sBDExecuta(HSIS.BDConexao, "delete from cpa_competencia WHERE Competencia = " & Val(Microsoft.VisualBasic.Left(TWCompet.SelectedItem.Tag, 6)) & " AND codempresa = ?", HSIS.CodEmpresa)
                    sBDExecuta(HSIS.BDConexao, "delete from CPA_IMAGEM_PONTO WHERE Competencia = " & Val(Microsoft.VisualBasic.Left(TWCompet.SelectedItem.Tag, 6)) & sPessoas, HSIS.CodEmpresa)
                    sBDExecuta(HSIS.BDConexao, "delete from CPA_OCORRENCIA_PONTO  WHERE Competencia = " & Val(Microsoft.VisualBasic.Left(TWCompet.SelectedItem.Tag, 6)) & sPessoas, HSIS.CodEmpresa)
                    sBDExecuta(HSIS.BDConexao, "delete from CPA_AFDT_TR2  WHERE Competencia = " & Val(Microsoft.VisualBasic.Left(TWCompet.SelectedItem.Tag, 6)) & sPIS, HSIS.CodEmpresa)
                    sBDExecuta(HSIS.BDConexao, "delete from CPA_MOVIMENTO_APURADO WHERE Competencia = " & Val(Microsoft.VisualBasic.Left(TWCompet.SelectedItem.Tag, 6)) & sPessoas, HSIS.CodEmpresa)

                    sBDExecuta(HSIS.BDConexao, "delete from WEB_CPA_IMAGEM_PONTO WHERE Competencia = " & Val(Microsoft.VisualBasic.Left(TWCompet.SelectedItem.Tag, 6)) & sPessoas, HSIS.CodEmpresa)
                    sBDExecuta(HSIS.BDConexao, "delete from WEB_CPA_AFD_TR3 WHERE Competencia = " & Val(Microsoft.VisualBasic.Left(TWCompet.SelectedItem.Tag, 6)) & sPIS, HSIS.CodEmpresa)

                    ' Rebuilds the tree so the deleted period's node disappears.
                    sMostraCompet()
                End If

        End Select
TrataSai:
        ' Both the normal exit and the error path reach this line. The SAI case returns earlier.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        ' Clears the error and continues at TrataSai.
        Resume TrataSai
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)

        Me.Icon = FMDI.Icon

        Me.Top = 45
        Me.Left = 45

        sUsrPrivInd = L_LIB.A_Priv.Competencia

        ' Sets the toolbar to "002", the same state the Click handler applies before it checks the
        ' selected node.
        CRTBAR1.CR_SetBarra("002")

        sMostraCompet()


    End Sub

    ''' <summary>
    ''' Rebuilds the whole tree from the database. It is public, so code outside this form can call
    ''' it to refresh the tree.
    ''' </summary>
    Public Sub sMostraCompet()
        'Sub para exibir a competencia cadastrada 
        Dim sSql As String = ""
        Dim RStemp As ADODB.Recordset
        Dim oNo As Object
        Dim Key, Texto, cKey As Object

        With TWCompet
            ' Clearing first keeps repeated calls from adding a second node with a key that
            ' already exists.
            .Nodes.Clear()
            .Style = VBLibrary.MSComctlLib.TreeStyleConstants.tvwTreelinesPlusMinusPictureText
            .LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwManual
            .ImageList = MDIPonto.ImageList1
            .Indentation = 2
            .Refresh()
            VBLibrary.VB6Methods.DoEvents6()
        End With

        Key = "Root"
        ' The root node gets no Tag, so the click handlers skip it through their Tag = "" check.
        oNo = TWCompet.Nodes.Add(Nothing, 2, "Root", "Competências Existentes", 0, 0)
        With oNo
            .Image = 25
            .Expanded = True
        End With

        ' Doubling single quotes keeps a quote in the company code from ending the SQL string
        ' literal.
        sSql = "Select * from cpa_competencia where codempresa ='" & Replace(HSIS.CodEmpresa, "'", "''") & "' order by competencia desc"

        ' Cleared before the loop, so the panel stays empty when no period has a sit value other
        ' than 0. When several do, the last one read stays, which is the oldest because of the
        ' descending order.
        MDIPonto.stBar.Panels.Item(3).Text = ""
        RStemp = HSIS.BDConexao.Execute(sSql, , 0)
        ' With no periods, only the root node remains.
        If RStemp.EOF = True Then
            RStemp.Close()
            Exit Sub
        End If


        While Not RStemp.EOF
            ' Icone do Root 
            Key = "Root"
            cKey = "CMP" & RStemp.Fields("Competencia").Value
            ' Formats the period for display, for example 202403 shows as "2024/03".
            Texto = VBLibrary.VB6Methods.Format6(RStemp.Fields("Competencia").Value, "####\/0#", 0, 0)
            oNo = TWCompet.Nodes.Add(Key, 4, cKey, Texto, 0, 0)
            ' A sit of 0 gets image 24. Any other value gets image 23, bold text, and the status
            ' bar panel.
            If RStemp.Fields("sit").Value = 0 Then
                oNo.Image = 24 'Figura Chave Aberta
            Else
                oNo.Image = 23 'Figura Chave Fechada
                TWCompet.Nodes(cKey).Bold = True
                MDIPonto.stBar.Panels.Item(3).Text = Texto
            End If
            'Cria a estrutura que armazena o tipo 
            oNo.Tag = RStemp.Fields("Competencia").Value & RStemp.Fields("sit").Value

            RStemp.MoveNext()
        End While
        RStemp.Close()

    End Sub


    Private Sub TWCompet_Click() Handles TWCompet.Click

        'Para desabilitar o botao de OK
        CRTBAR1.CR_SetBarra("002")

        If TWCompet.SelectedItem Is Nothing Then Exit Sub
        If TWCompet.SelectedItem.Tag = "" Then Exit Sub

        ' Switches the toolbar to "001" only when the selected period's sit is 0.
        If Microsoft.VisualBasic.Right(TWCompet.SelectedItem.Tag, 1) = 0 Then
            CRTBAR1.CR_SetBarra("001")
        End If

    End Sub

    Private Sub TWCompet_DblClick() Handles TWCompet.DblClick
        Dim sSql As String = ""

        If Not TWCompet.SelectedItem Is Nothing Then
            If TWCompet.SelectedItem.Tag = "" Then Exit Sub

            'Abre nova competencia
            If Microsoft.VisualBasic.Right(TWCompet.SelectedItem.Tag, 1) = 0 Then

                If MDIPonto.stBar.Panels.Item(3).Text <> "" Then
                    ' Turns the panel text "2024/03" back into 202403. The message is only a
                    ' notice and does not stop the change.
                    sSql = "Select * from CPA_PROC_PENDENTE where Competencia =" & Val(MDIPonto.stBar.Panels.Item(3).Text.Replace("/", ""))
                    Dim rsPend As ADODB.Recordset = HSIS.BDConexao.Execute(sSql, , 0)
                    If rsPend.EOF = False Then
                        MessageBox.Show("Existem processamentos pendentes para a competência atual, revise o cadastro.", "AVISO", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    rsPend.Close()
                End If

                ' Every period of the company is reset to 0 first, so the next update leaves
                ' exactly one period marked.
                sSql = "update cpa_competencia set sit = 0 where codempresa ='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                HSIS.BDConexao.Execute(sSql)

                sSql = "update cpa_competencia set sit = 1 where codempresa ='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                sSql = sSql & " and competencia =" & Val(Microsoft.VisualBasic.Left(TWCompet.SelectedItem.Tag, 6))
                HSIS.BDConexao.Execute(sSql)

            Else
                ' Double-clicking the period that already has a non-zero sit sets it back to 0,
                ' which leaves the company with no marked period.
                sSql = "update cpa_competencia set sit = 0 where codempresa ='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                sSql = sSql & " and competencia =" & Val(Microsoft.VisualBasic.Left(TWCompet.SelectedItem.Tag, 6))
                HSIS.BDConexao.Execute(sSql)
            End If

            '--Trantando uma competência existente
            For Each frm In VisualBasic6_Support.Forms6
                If frm.Name = "frmListaPessoas" Then
                    ' If frmListaPessoas is open, its period box receives the six-digit period.
                    frmListaPessoas.txCompetencia.Text = Microsoft.VisualBasic.Left(TWCompet.SelectedItem.Tag, 6)
                End If


            Next

            sMostraCompet()
        End If

        ' Raises the toolbar's OK button. This also happens when no node is selected.
        CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crOK)

    End Sub
End Class
