' Stands in for the maker's toolbar control CRToolBar80.CRTBAR: the button bar at the top of every
' screen (Incluir, Editar, Excluir, Salvar, Cancelar, Selecionar, Imprimir, Sair). Clicking a button
' raises Clicado with a button whose Key the screens switch on.
Imports System.ComponentModel

Namespace CRToolBar80

    ' The buttons, by number. The screens use many names for the same button; the value tells which.
    Public Enum crEnumTBBotoes
        crTBSai = 1
        crSai = 1
        crAnterior = 1
        crOK = 1
        crTBRefreshRecs = 1
        crToolbarLimpaFiltros = 1
        CR_BTN_EXCLUI = 1
        crTBUndo = 1
        crToolbarCancela = 1
        CR_BTN_LIMPA = 1

        crTBImprime = 2

        crTBInclui = 3

        crTBEdita = 4
        crEditar = 4
        TBEDITA = 4
        CRTB_EDT = 4
        tbEdicao = 4
        crAbre = 4
        crSeleciona = 4
        crTBBOpRet = 4
        crToolBarBotaoSelecionar = 4
        crTBSelecao = 4
        crTBVisualiza = 4
        crTBDetalhe = 4
        crTBBotaoAbrir = 4
        CR_oeantes = 4
        CR_TB_PROXIMO = 4
        crTBHabIncluirItem = 4

        crTBExclui = 5
        Exclui = 5

        crTBSalvar = 6
        Salva = 6
        TBSALVA = 6
        crTBModSalva = 6
        crTBConfirma = 6
        crTBBOpAdc = 6
        crTBGrabar = 6

        crTBCancela = 7
        crCancela = 7
        Cancela = 7
        TBCancela = 7
        CRTB_CAN = 7
        TB_EDICAO_Abandona = 7
        crSalvar = 7
        crToolBarBotaoSalvar = 7
        CR_TB_NOVO = 7
        crNovo = 7
        crTBHabIncluir = 7
        crtbListar = 7
        cprBtRefresh = 7
        CR_oeajuda = 7
        crTBMovePrimeiro = 7
        crTBLimpar = 7
        tbReconsulta = 7
        crTBBOpIr = 7
        TBLIMPA = 7
        tbConsulta = 7
        cr_tbVoltar = 7
        crTBBotaoAtualizar = 7

        crTBSeleciona = 8
    End Enum

    ' A button's state, as the digits of CR_SetBarra: 0 hidden, 1 enabled, 2 shown but disabled.
    ' Button names that screens write without the enum's name, as VB6 let them.
    Public Module crBotoesGlobais
        Public Const crAbre As crEnumTBBotoes = crEnumTBBotoes.crAbre
        Public Const crTBGrabar As crEnumTBBotoes = crEnumTBBotoes.crTBGrabar
        Public Const crSalvar As crEnumTBBotoes = crEnumTBBotoes.crSalvar
    End Module

    Public Enum crEnumTBBotaoStatus
        crTBBotaoInvisivel = 0
        crTBBotaoHabilitado = 1
        crTBStatus_Habilitado = 1
        crTBBotaoStatusDOWN = 1
        crTBStNormal = 1
        eBtStatus_Habilitado = 1
        TBATIVADO = 1
        crTBBotaoDesabilitado = 2
        TBDESATIVADO = 2
    End Enum

    Public Class CRTBAR
        Inherits VBLibrary.VB6UserControl
        Implements ISupportInitialize

        Public Event Clicado(ByVal Button As VBLibrary.VB6Button)

        ' Button number, key, caption and picture letter; the first seven follow the digits of CR_SetBarra.
        Private Shared ReadOnly Defs As Object(,) = {
            {crEnumTBBotoes.crTBInclui, "INCLUI", "Incluir", "+"},
            {crEnumTBBotoes.crTBEdita, "EDITA", "Editar", "E"},
            {crEnumTBBotoes.crTBExclui, "EXCLUI", "Excluir", "X"},
            {crEnumTBBotoes.crTBSalvar, "SALVA", "Salvar", "S"},
            {crEnumTBBotoes.crTBCancela, "CANCELA", "Cancelar", "C"},
            {crEnumTBBotoes.crTBSeleciona, "SELECT", "Selecionar", "V"},
            {crEnumTBBotoes.crTBImprime, "IMPRIME", "Imprimir", "P"},
            {crEnumTBBotoes.crTBSai, "SAI", "Sair", "<"}}

        Private ReadOnly mBar As New ToolStrip
        Private ReadOnly mBotoes As New List(Of BotaoBar)
        Private ReadOnly mStatus As New Dictionary(Of Integer, crEnumTBBotaoStatus)
        Private mPermiteSelecao As Boolean
        Private mMostraTitulo As Boolean = True

        ' A button of the bar: its number, key and item.
        Private Class BotaoBar
            Public Index As Integer
            Public Key As String
            Public Caption As String
            Public Item As ToolStripButton
        End Class

        Public Sub New()
            mBar.GripStyle = ToolStripGripStyle.Hidden
            mBar.Dock = DockStyle.Fill
            mBar.ImageScalingSize = New Size(16, 16)
            For i As Integer = 0 To Defs.GetUpperBound(0)
                Dim b As New BotaoBar With {.Index = CInt(Defs(i, 0)), .Key = CStr(Defs(i, 1)), .Caption = CStr(Defs(i, 2))}
                b.Item = New ToolStripButton(b.Caption, Glifo(CStr(Defs(i, 3)))) With {.Tag = b, .ToolTipText = b.Caption,
                    .TextImageRelation = TextImageRelation.ImageAboveText}
                AddHandler b.Item.Click, AddressOf Botao_Click
                If b.Key = "SAI" Then mBar.Items.Add(New ToolStripSeparator)
                mBar.Items.Add(b.Item)
                mBotoes.Add(b)
                mStatus(b.Index) = If(b.Key = "SAI", crEnumTBBotaoStatus.crTBBotaoHabilitado, crEnumTBBotaoStatus.crTBBotaoInvisivel)
            Next
            Controls.Add(mBar)
            Height = 39
            Aplica()
        End Sub

        ' Small picture for a button: a letter in a box.
        Private Shared Function Glifo(ByVal sLetra As String) As Image
            Dim bmp As New Bitmap(16, 16)
            Using g As Graphics = Graphics.FromImage(bmp), f As New Font("Microsoft Sans Serif", 8.0!, FontStyle.Bold)
                g.Clear(Color.Transparent)
                g.DrawRectangle(Pens.SteelBlue, 0, 0, 15, 15)
                TextRenderer.DrawText(g, sLetra, f, New Rectangle(0, 0, 16, 16), Color.Navy,
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            End Using
            Return bmp
        End Function

        ' Shows the Selecionar button (screens opened to pick a record).
        Public Property CR_PermiteSelecao As Boolean
            Get
                Return mPermiteSelecao
            End Get
            Set(ByVal value As Boolean)
                mPermiteSelecao = value
                Aplica()
            End Set
        End Property

        ' Shows or hides the captions under the buttons.
        Public Sub CR_MostraTitulo(ByVal Mostra As Boolean)
            mMostraTitulo = Mostra
            Aplica()
        End Sub

        ' One digit a button, in the order Incluir, Editar, Excluir, Salvar, Cancelar, Selecionar,
        ' Imprimir: 0 hidden, 1 enabled, 2 disabled. Missing digits hide the button; Sair stays.
        Public Sub CR_SetBarra(ByVal sBarra As String)
            For i As Integer = 0 To 6
                Dim c As String = If(i < Len(sBarra), sBarra.Substring(i, 1), "0")
                mStatus(mBotoes(i).Index) = CType(Val(c), crEnumTBBotaoStatus)
            Next
            Aplica()
        End Sub

        Public Sub CR_SetBotao(ByVal Botao As crEnumTBBotoes, ByVal Status As crEnumTBBotaoStatus)
            mStatus(Botao) = Status
            Aplica()
        End Sub

        Public Function CR_BotaoAtivo(ByVal Botao As crEnumTBBotoes) As Boolean
            Dim b As BotaoBar = Acha(Botao)
            Return b IsNot Nothing AndAlso b.Item.Available AndAlso b.Item.Enabled
        End Function

        ' Presses a button from code: Clicado is raised whatever the button's state.
        Public Sub CR_ClicaBotao(ByVal Botao As crEnumTBBotoes)
            Dim b As BotaoBar = Acha(Botao)
            If b IsNot Nothing Then RaiseEvent Clicado(New VBLibrary.VB6Button(b.Key, b.Index))
        End Sub

        Private Function Acha(ByVal Botao As crEnumTBBotoes) As BotaoBar
            Return mBotoes.Find(Function(b) b.Index = Botao)
        End Function

        Private Sub Botao_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim b As BotaoBar = DirectCast(DirectCast(sender, ToolStripItem).Tag, BotaoBar)
            If b.Item.Enabled Then RaiseEvent Clicado(New VBLibrary.VB6Button(b.Key, b.Index))
        End Sub

        Private Sub Aplica()
            For Each b As BotaoBar In mBotoes
                Dim st As crEnumTBBotaoStatus = mStatus(b.Index)
                If b.Key = "SELECT" AndAlso Not mPermiteSelecao Then st = crEnumTBBotaoStatus.crTBBotaoInvisivel
                b.Item.Available = (st <> crEnumTBBotaoStatus.crTBBotaoInvisivel)
                b.Item.Enabled = (st = crEnumTBBotaoStatus.crTBBotaoHabilitado)
                b.Item.DisplayStyle = If(mMostraTitulo, ToolStripItemDisplayStyle.ImageAndText, ToolStripItemDisplayStyle.Image)
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
