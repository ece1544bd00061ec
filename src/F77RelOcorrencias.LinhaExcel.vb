' Fills one row of a large in-memory string grid for an Excel export of occurrences, and wires the
' form's control arrays and disposal. For each recordset row it copies employee, branch, post,
' role, cost-centre and schedule fields, formats the date, weekday and recorded punch times, and
' looks up the planned shift times in ListaJornadaDia by cycle and day. The grid is a form field,
' so rows written by earlier calls stay in place until overwritten.
Option Strict Off
Option Explicit On

Imports CRCalUnv80.CRCalendarioUniversal

Partial Friend Class F77RelOcorrencias
    Inherits VBLibrary.VB6Form

    Private oCmDialog As New VBLibrary.VB6CommonDialog
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    '---------------------------------------------------
    Private Oper As New o77Periodo
    Private oLot As New o76Lotacao
    Private oCargo As New o76CadCargos
    Private oFilial As New o76Filial
    Private oSalvaFil As New o77CpaSalvaFiltros
    Private oCCusto As New o76CentroCusto
    Private sUsrPrivInd As String = ""

    ' inicio 13/10/2020
    Private oCadHor As New o77CadHorario


    Private sAux As String = ""
    Private sAux2 As String = ""

    Private sOcor As String = ""

    ''' <summary>
    ''' Upper bounds are inclusive, so this holds rows 0 to 120000 and columns 0 to 39;
    ''' AdicionaLinhaXLSNovo writes columns 0 to 37 only.
    ''' </summary>
    Private vlArrayExpXLS(120000, 39) As String


    ''' <summary>
    ''' pLinha is 1-based; oExcel and oSheet are accepted but not used in this method, which only
    ''' writes into vlArrayExpXLS.
    ''' </summary>
    Private Sub AdicionaLinhaXLSNovo(ByRef oExcel As Object, ByRef oSheet As Object, _
                               ByVal pLinha As Integer, ByVal ods As ADODB.Recordset)

        Dim diaSemana As Short

        Dim CicloAtual As Short

        Try


            ' pLinha is ByVal, so only the local copy shifts; row 1 lands at index 0, and a pLinha
            ' above 120001 raises an index error that the Catch shows and rethrows.
            pLinha = pLinha - 1

            vlArrayExpXLS(pLinha, 0) = dtInicioApur
            vlArrayExpXLS(pLinha, 1) = dtFinalApur
            vlArrayExpXLS(pLinha, 2) = "" & ods("FILNROFILIAL").Value
            vlArrayExpXLS(pLinha, 3) = "" & ods("filNomeFilial").Value
            vlArrayExpXLS(pLinha, 4) = "" & ods("LOTCODLOTACAO").Value
            vlArrayExpXLS(pLinha, 5) = "" & ods("lotDenominacao").Value
            vlArrayExpXLS(pLinha, 6) = "" & ods("mteNroMatrExterno").Value
            vlArrayExpXLS(pLinha, 7) = "" & ods("mteNomeExtenso").Value

            vlArrayExpXLS(pLinha, 8) = "" & ods("CODCARGO").Value
            vlArrayExpXLS(pLinha, 9) = "" & ods("Denominacao").Value

            vlArrayExpXLS(pLinha, 10) = Format$(ods("DATAMARCADA").Value, "dd/MM/yyyy") & ""
            vlArrayExpXLS(pLinha, 11) = Strings.Left(oLib.CR_fDiaDaSemana(Weekday(ods("DATAMARCADA").Value)), 3).ToUpper & ""

            ' With the default first day, Weekday gives Sunday = 1 through Saturday = 7, and this
            ' number is the day key for the shift lookup.
            diaSemana = Weekday(ods("DATAMARCADA").Value)

            ' A zero cycle is looked up as cycle 1, day 0, so the weekday is ignored; otherwise a
            ' Monday in cycle 2 looks for cycle 2, day 2.
            If ods("CICLO").Value = 0 Then
                CicloAtual = 1
                diaSemana = 0
            Else
                CicloAtual = ods("CICLO").Value
            End If

            ' FirstOrDefault returns the first matching entry, or Nothing when no entry matches.
            Dim horNaJornada = (From reg As o77HorarioJornada In ListaJornadaDia
                                Where reg.NumCiclo = CicloAtual _
                                And reg.NumDiaCiclo = diaSemana).FirstOrDefault
            ' An entry with an empty CodHorario triggers a second search that matches the same day
            ' number against NumSubCiclo instead of NumDiaCiclo.
            If horNaJornada?.CodHorario = "" Then
                horNaJornada = (From reg As o77HorarioJornada In ListaJornadaDia
                                Where reg.NumCiclo = CicloAtual _
                                And reg.NumSubCiclo = diaSemana).FirstOrDefault
                If horNaJornada?.CodHorario = "" Then
                    ' The method returns normally here, so for this row only columns 0 to 11 are
                    ' written in this call and columns 12 to 37 keep whatever they held before.
                    MsgBox("Horário sem jornada - " & ods("CODHORARIO").Value & " nca " & CicloAtual & " dsa " & diaSemana, MsgBoxStyle.Information, "AVISO")
                    Exit Sub
                End If
            End If

            vlArrayExpXLS(pLinha, 12) = oCadHor.ConvInt2Hora(horNaJornada.T1Inicio, ":") & ""
            vlArrayExpXLS(pLinha, 13) = oCadHor.ConvInt2Hora(horNaJornada.T1Fim, ":") & ""
            vlArrayExpXLS(pLinha, 14) = oCadHor.ConvInt2Hora(horNaJornada.T2Inicio, ":") & ""
            vlArrayExpXLS(pLinha, 15) = oCadHor.ConvInt2Hora(horNaJornada.T2Fim, ":") & ""

            vlArrayExpXLS(pLinha, 16) = "" & ods("SINDICATO").Value
            vlArrayExpXLS(pLinha, 17) = "" & ods("TPPESSOA").Value
            vlArrayExpXLS(pLinha, 18) = "" & ods("MAPCODCENTROCUSTO").Value
            vlArrayExpXLS(pLinha, 19) = "" & ods("CCUDENOMINACAO").Value
            vlArrayExpXLS(pLinha, 20) = "" & ods("CODHORARIO").Value
            vlArrayExpXLS(pLinha, 21) = "" & ods("NomeHorario").Value
            vlArrayExpXLS(pLinha, 22) = "" & ods("CICLO").Value

            ' A punch that formats as "00:00" is written as blank, so a midnight punch and an
            ' empty one look the same in the export; the same rule holds for every entry and exit
            ' column down to 34.
            vlArrayExpXLS(pLinha, 23) = If(VBLibrary.VB6Methods.Format6(ods("T1ENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T1ENTRADA").Value, "0#:0#", 0, 0)) & ""
            vlArrayExpXLS(pLinha, 24) = If(VBLibrary.VB6Methods.Format6(ods("T1SAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T1SAIDA").Value, "0#:0#", 0, 0)) & ""

            vlArrayExpXLS(pLinha, 25) = If(VBLibrary.VB6Methods.Format6(ods("T2ENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T2ENTRADA").Value, "0#:0#", 0, 0)) & ""
            vlArrayExpXLS(pLinha, 26) = If(VBLibrary.VB6Methods.Format6(ods("T2SAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T2SAIDA").Value, "0#:0#", 0, 0)) & ""

            vlArrayExpXLS(pLinha, 27) = If(VBLibrary.VB6Methods.Format6(ods("TEENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("TEENTRADA").Value, "0#:0#", 0, 0)) & ""
            vlArrayExpXLS(pLinha, 28) = If(VBLibrary.VB6Methods.Format6(ods("TESAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("TESAIDA").Value, "0#:0#", 0, 0)) & ""

            vlArrayExpXLS(pLinha, 29) = If(VBLibrary.VB6Methods.Format6(ods("T4ENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T4ENTRADA").Value, "0#:0#", 0, 0)) & ""
            vlArrayExpXLS(pLinha, 30) = If(VBLibrary.VB6Methods.Format6(ods("T4SAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T4SAIDA").Value, "0#:0#", 0, 0)) & ""

            vlArrayExpXLS(pLinha, 31) = If(VBLibrary.VB6Methods.Format6(ods("T5ENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T5ENTRADA").Value, "0#:0#", 0, 0)) & ""
            vlArrayExpXLS(pLinha, 32) = If(VBLibrary.VB6Methods.Format6(ods("T5SAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T5SAIDA").Value, "0#:0#", 0, 0)) & ""

            vlArrayExpXLS(pLinha, 33) = If(VBLibrary.VB6Methods.Format6(ods("T6ENTRADA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T6ENTRADA").Value, "0#:0#", 0, 0)) & ""
            vlArrayExpXLS(pLinha, 34) = If(VBLibrary.VB6Methods.Format6(ods("T6SAIDA").Value, "0#:0#", 0, 0) = "00:00", "", VBLibrary.VB6Methods.Format6(ods("T6SAIDA").Value, "0#:0#", 0, 0)) & ""

            vlArrayExpXLS(pLinha, 35) = "" & ods("CODOCORRENCIA").Value

            vlArrayExpXLS(pLinha, 36) = "" & ods("Descricao").Value
            vlArrayExpXLS(pLinha, 37) = ConvMin2Hora(ods("VALOROCORRENCIA").Value) & ""

        Catch e As Exception
            ' Any failure is shown and then passed on, so the caller does not go on with a partly
            ' filled row.
            MsgBox(e.Message, MsgBoxStyle.Critical, "AVISO - AdicionaLinhaXLSNovo")
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Each control array takes its indexes from the order listed in InitializeComponents, not from
    ''' the name suffix; for example optQbr(0) is optQbr_008 and optAbono(0) is optAbono_002.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_000, cmdPLst_001})
        optQbr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optQbr_008, optQbr_007, optQbr_002, optQbr_003, optQbr_001, optQbr_000, optQbr_004, optQbr_005, optQbr_006})
        optAbrangencia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbrangencia_001, optAbrangencia_000})
        optAbono = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optAbono_002, optAbono_001, optAbono_000})
        optRel = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optRel_000, optRel_001})
        MyBase.ObjectIsInitializing = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Dispose runs even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
