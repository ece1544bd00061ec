Option Strict Off
Option Explicit On

Imports Xunit

''' <summary>
''' The access restriction the program's own CR77Lib adds to the screens' SQL and to the reports'
''' selection formulas: what the signed-in user's profiles let through.
''' </summary>
Public Class BibliotecaTests

    ' Runs teste as user U7 (level 1) with profile P7's branches and departments, then signs
    ' the session back as it was.
    Private Shared Sub ComoUsuarioRestrito(ByVal teste As Action)
        Programa.Principal()
        ' Each string ends in a column name, so appending " in ('U7', 'P7')" turns it into a where
        ' clause; clearing both codes from all three tables first keeps rows from earlier runs
        ' from adding branches or departments to the ones expected below.
        For Each t In {"SIS_USUARIO_PERFIL where CodUsuario", "SIS_PERFIL_FILIAL where CodPerfil", "SIS_PERFIL_LOTACAO where CodPerfil"}
            Programa.Sql("delete from " & t & " in ('U7', 'P7')")
        Next
        Programa.Sql("insert into SIS_USUARIO_PERFIL (CodUsuario, CodPerfil) values ('U7', 'P7')")
        ' Profile P7 gets branches 2 and 5 of company 0001, which is where the " IN (2,5)" and "
        ' in [2,5]" expected at level 2 come from.
        Programa.Sql("insert into SIS_PERFIL_FILIAL (CodPerfil, CodEmpresa, NroFilial) values ('P7', '0001', 2), ('P7', '0001', 5)")
        ' Only branch 2 has a department, so at level 3 branch 5 has no access at all.
        Programa.Sql("insert into SIS_PERFIL_LOTACAO (CodPerfil, CodEmpresa, NroFilial, CodLotacao) values ('P7', '0001', 2, 'L7')")
        ' The current user and level are kept so the Finally block puts them back even when an
        ' assertion inside teste throws.
        Dim usuario = CtrPto.CR77LibLogin.HSIS.UsrNome, nivel = CtrPto.CR77LibLogin.HSIS.UsrNivel
        Try
            CtrPto.CR77LibLogin.HSIS.UsrNome = "U7"
            CtrPto.CR77LibLogin.HSIS.UsrNivel = 1
            Programa.Ui(teste)
        Finally
            CtrPto.CR77LibLogin.HSIS.UsrNome = usuario
            CtrPto.CR77LibLogin.HSIS.UsrNivel = nivel
        End Try
    End Sub

    <Fact>
    Public Sub Restricao_por_filial_e_por_lotacao_no_sql_e_na_formula()
        ComoUsuarioRestrito(Sub()
                                Assert.Equal(" AND mteNroFilial IN (2,5)", CtrPto.CR77Lib.CR_GetSqlAplRestricao("0001", "mteNroFilial", "mteCodLotacao", 2))
                                Assert.Equal(" and {MTE.mteNroFilial} in [2,5]", CtrPto.CR77Lib.CR_GetSqlRelRestricao("0001", "{MTE.mteNroFilial}", "{MTE.mteCodLotacao}", 2))
                                ' At level 3 each branch and department pair becomes its own
                                ' parenthesized condition; with one pair stored, one condition
                                ' comes out.
                                Assert.Equal(" AND ((mteNroFilial = 2 AND mteCodLotacao = 'L7'))", CtrPto.CR77Lib.CR_GetSqlAplRestricao("0001", "mteNroFilial", "mteCodLotacao", 3))
                                Assert.True(CtrPto.CR77Lib.CR_GetAcessoLotacao("0001", "2", "L7", 3))
                                ' Branch 5 is allowed at level 2, but with no department row for
                                ' it the level 3 check refuses L7.
                                Assert.False(CtrPto.CR77Lib.CR_GetAcessoLotacao("0001", "5", "L7", 3))
                            End Sub)
    End Sub

    <Fact>
    Public Sub Usuario_restrito_sem_acessos_nao_ve_nada_e_supervisor_ve_tudo()
        ' Company 0002 has no profile rows, so the clause matches nothing instead of being left
        ' out.
        ComoUsuarioRestrito(Sub() Assert.Equal(" AND 1 = 0", CtrPto.CR77Lib.CR_GetSqlAplRestricao("0002", "mteNroFilial", "mteCodLotacao", 2)))
        ' Runs as the user the session had before, outside ComoUsuarioRestrito, and expects an
        ' empty string, so no restriction is added.
        Programa.Ui(Sub() Assert.Equal("", CtrPto.CR77Lib.CR_GetSqlAplRestricao("0001", "mteNroFilial", "mteCodLotacao", 3)))
    End Sub

End Class
