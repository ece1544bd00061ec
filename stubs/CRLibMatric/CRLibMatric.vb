' Stands in for the maker's registration-selector library CRLibMatric: the screen sets in MATRIC
' which people its selector (CRSelMat80's CRMATR) accepts, and CR_fStartMATRIC hands those
' settings and the session to the selector and starts it.
Namespace CRLibMatric

    Public Class TD_Matric
        Public Candidato As Short
        Public Cadastro As Short
        Public Pessoa As Short
        Public Situacao As Short
        Public PermiteSelecao As Boolean
    End Class

    Public Module CRLibMatricLib

        Public MATRIC As New TD_Matric
        ' The session, set by the start.
        Public CR_BDConexao As ADODB.Connection
        Public CR_BDClasse As Short
        Public CR_CodEmpresa As String = ""

        ' False when there is no session to start the selector on.
        Public Function CR_fStartMATRIC(ByVal pSeletor As Object) As Boolean
            If CR_BDConexao Is Nothing Then Return False
            pSeletor.BD = CR_BDConexao
            pSeletor.BDClasse = CR_BDClasse
            pSeletor.CodEmpresa = CR_CodEmpresa
            pSeletor.Candidato = MATRIC.Candidato
            pSeletor.Cadastro = MATRIC.Cadastro
            pSeletor.Pessoa = MATRIC.Pessoa
            pSeletor.Situacao = MATRIC.Situacao
            pSeletor.PermiteSelecao = MATRIC.PermiteSelecao
            pSeletor.CR_Reset()
            Return True
        End Function

    End Module

End Namespace
