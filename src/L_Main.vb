' The program's start (Sub Main) and the flags the whole module shares.
Option Strict Off
Option Explicit On

Module L_Main

    'Importação automática de marcações em andamento (servidor de atualização)
    Public bImportacaoAutomatica As Boolean
    'Processamento automático (sem interface, linha de comando /S)
    Public bProcessamentoAutomatico As Boolean
    'Seletor de empresas aberto ou cálculo em execução: a importação automática espera
    Public CalcEmExecucao As Boolean
    'Indicador de uso do ADO da integração e o dono das tabelas dela
    Public sUsaMegaADO As String = ""
    Public sOwner As String = ""
    'Lista de pessoas dos relatórios ("%código" separados por vírgula)
    Public P_sListaCodPessoa As String = ""
    'Descrições de afastamento achadas pela busca de ocorrências
    Public sDescrAfast As String = ""
    Public sDescrAfast2 As String = ""
    'Espera pela escolha do motivo de justificativa (cartão ponto, seleção AFDT)
    Public bExec As Boolean
    'Havia tela aberta quando os parâmetros foram chamados pelo menu
    Public bTelaAberta As Boolean

    ''' <summary>
    ''' Entra no sistema (sessão e conexão em CR77LibLogin) e roda a janela principal, cuja carga
    ''' inicia os objetos de biblioteca, carrega as empresas e os parâmetros.
    ''' </summary>
    Public Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        ' Datas, horas e valores como o programa os escreve e lê: dd/mm/aaaa, vírgula decimal.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("pt-BR")

        If Not CR77LibLogin.CR_fLogin() Then Exit Sub

        bProcessamentoAutomatico = InStr(Command(), "/S") > 0
        Application.Run(My.Forms.MDIPonto)
    End Sub

End Module
