' Matches the afastamento time found for a person's day against that day's Faltas and Atrasos, and
' reshapes a per-cell day vector so that one break run remains. VerificaAfastamento looks up as
' many as two afastamento records for mData. It uses up Faltas and then Atrasos, first against the
' first record and then against the second, and writes an occurrence through oCPonto for each
' amount used. fApuraIntervalo keeps the break run nearest the expected start and stretches or
' trims it toward the expected length. fLocalizaIntervalo measures how far a punched gap differs
' from a given break length.
Imports CtrPto.o77Processador.crEnumModoCalcNoturna
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6ArrayMethods

Partial Friend Class o77Processador
    Implements IDisposable

    ''' <summary>
    ''' Every occurrence written by VerificaAfastamento goes through this object's GravaOcorrencia.
    ''' </summary>
    Private oCPonto As New o77CartaoPonto
    Private mParam As New o77RegParametro
    Private mPessoa As New o77PessoaPto
    Private mHorario As New o77Horario

    Private mDataInicio As String = ""
    ''' <summary>
    ''' mData is passed as both the start and the end of the afastamento lookup, so only one day is
    ''' searched.
    ''' </summary>
    Private mData As String = ""

    Public hT1E As String = ""
    Public hT1S As String = ""
    Public hT2E As String = ""
    Public hT2S As String = ""
    Private oCadEscDet As New o77CadEscDetalheNew
    Private mSindicato As String = ""
    Private mSindicatoAnt As String = ""

    Friend Enum crEnumModoCalcNoturna As Integer
        crTurnoNormal = 0
        crTurnoExtra = 1
        crTurnoAmbos = 2
    End Enum

    ''' <summary>
    ''' Sizes vCPTO through Class_Initialize_VB6, and Dispose erases it again through
    ''' Class_Terminate_VB6.
    ''' </summary>
    Public Sub New()
        Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Returns -1 only when the lookup finds a zero-length afastamento without MenorQ50, which
    ''' records the whole day. Otherwise it returns 0. The counters are ByRef and are reduced in
    ''' place, so the caller sees what is left uncovered.
    ''' </summary>
    Private Function VerificaAfastamento(ByRef bPesquisouAfast As Boolean, ByRef HorasAfast As Short, _
                                         ByRef Atrasos As Short, ByRef Faltas As Short, _
                                         ByRef AfastIntervalo As Short, _
                                         ByRef MinAfast As Short, ByRef CodAfast As Short, _
                                         ByRef MenorQ50 As Boolean, ByRef HorasAfast_2 As Short, _
                                         ByRef MinAfast_2 As Short, ByRef CodAfast_2 As Short, _
                                         ByRef MenorQ50_2 As Boolean, ByRef oCadHor As o77CadHorario, _
                                         ByRef oDO As o77DiaOcorrencia, ByRef oOc As o77Ocorrencia, ByRef pIndice As Short, _
                                         ByRef CHDiurna As Short, ByRef CHNoturna As Short, _
                                         ByRef HrsAfast As Short) As Integer

        bPesquisouAfast = True

        ' HorasAfast is zeroed before the test, so a day with nothing owed returns 0 without any
        ' lookup.
        HorasAfast = 0
        'Popula Detalhamento de Afastamento por dia
        If Faltas > 0 Or Atrasos > 0 Or AfastIntervalo > 0 Then

            MinAfast = 0
            CodAfast = 0

            ' CodAfast_2 is reset before the lookup so that a stale second code from an earlier
            ' call cannot start the second pass below.
            CodAfast_2 = 0
            If L_LIB.CR_fSePessTemAfast_Ponto(mPessoa.CodPessoa, mData, mData, HorasAfast, MinAfast, _
                                               MenorQ50, CodAfast, HorasAfast_2, MinAfast_2, MenorQ50_2, _
                                               CodAfast_2) = 1 Then
                ' The hours value goes through ConvHora2Inteiro before its minutes are added.
                ' HorasAfast ends as the sum of both afastamentos, so HorasAfast - HorasAfast_2
                ' below is the first one alone.
                HorasAfast = oCadHor.ConvHora2Inteiro(HorasAfast)
                HorasAfast = HorasAfast + MinAfast
                If CodAfast_2 > 0 Then
                    HorasAfast_2 = oCadHor.ConvHora2Inteiro(HorasAfast_2)
                    HorasAfast_2 = HorasAfast_2 + MinAfast_2
                    HorasAfast = HorasAfast + HorasAfast_2
                End If
                ' With a zero total and MenorQ50, Atrasos is written if it is positive, otherwise
                ' Faltas. For example, Atrasos 15 and Faltas 40 records 15 under CodAfast with
                ' flag 1, and then both counters are cleared.
                If HorasAfast = 0 Then
                    If MenorQ50 Then
                        oDO.Justificativa = "" & oOc.GetNomeOcorrPreDefinida(CodAfast)
                        oDO.Indice = pIndice

                        If Atrasos > 0 Then
                            oDO.ValorOcorrencia = Atrasos
                        Else
                            oDO.ValorOcorrencia = Faltas
                        End If

                        oDO.CodOcorrencia = CodAfast
                        oCPonto.GravaOcorrencia(oDO, 1)
                        Atrasos = 0
                        Faltas = 0
                        oDO.Justificativa = ""
                    Else    'MenorQ50 = 0
                        ' The whole day is covered: the counters and both CH values are zeroed,
                        ' mHorario.CHDiaria is written with flag 0, and the early return skips
                        ' everything below.
                        Faltas = 0
                        Atrasos = 0
                        CHDiurna = 0
                        CHNoturna = 0
                        oDO.Indice = pIndice
                        oDO.ValorOcorrencia = mHorario.CHDiaria

                        'ATENCAO NA HORA DE GRAVAR OCORRENCIA PERTENCENTE AO P_DispensaPonto,
                        'EH NECESSARIO DEFINIR O LORDISPPONTO.
                        '1016 02/05/97 pra Gravadora
                        oDO.CodOcorrencia = CodAfast
                        oCPonto.GravaOcorrencia(oDO, 0)

                        Return -1

                    End If
                Else
                    ' Faltas are taken first from the first afastamento. With a first amount of
                    ' 60, Faltas 40 and Atrasos 30, this writes 40 and leaves 20 with HrsAfast 20.
                    ' The Atrasos step then writes 20 and leaves Atrasos at 10.
                    If Faltas > 0 Then
                        If (HorasAfast - HorasAfast_2) >= Faltas Then
                            oDO.Indice = pIndice
                            oDO.ValorOcorrencia = Faltas
                            oDO.CodOcorrencia = CodAfast
                            '1016 02/05/97 pra Gravadora
                            oCPonto.GravaOcorrencia(oDO, 0)
                            HorasAfast = HorasAfast - Faltas
                            Faltas = 0
                            HrsAfast = HorasAfast - HorasAfast_2
                        Else
                            ' Only part of Faltas is covered. The rest stays in Faltas, and
                            ' HorasAfast becomes 0, so the difference tested in the Atrasos step
                            ' is no longer positive.
                            Faltas = Faltas - (HorasAfast - HorasAfast_2)
                            oDO.Indice = pIndice
                            oDO.ValorOcorrencia = HorasAfast - HorasAfast_2
                            oDO.CodOcorrencia = CodAfast
                            '1016 02/05/97 pra Gravadora
                            oCPonto.GravaOcorrencia(oDO, 0)
                            HrsAfast = HorasAfast - HorasAfast_2
                            HorasAfast = 0
                        End If
                    End If
                    ' Atrasos only take what remains of the first afastamento. Throughout, Faltas
                    ' are written with flag 0 and Atrasos with flag 1.
                    If Atrasos > 0 And (HorasAfast - HorasAfast_2) > 0 Then
                        If (HorasAfast - HorasAfast_2) >= Atrasos Then
                            oDO.Indice = pIndice
                            oDO.ValorOcorrencia = Atrasos
                            oDO.CodOcorrencia = CodAfast
                            '1016 02/05/97 pra Gravadora
                            oCPonto.GravaOcorrencia(oDO, 1)
                            HorasAfast = (HorasAfast - HorasAfast_2) - Atrasos
                            Atrasos = 0
                            HrsAfast = HorasAfast - HorasAfast_2
                        Else
                            Atrasos = Atrasos - (HorasAfast - HorasAfast_2)
                            oDO.Indice = pIndice
                            oDO.ValorOcorrencia = HorasAfast - HorasAfast_2
                            oDO.CodOcorrencia = CodAfast
                            '1016 02/05/97 pra Gravadora
                            oCPonto.GravaOcorrencia(oDO, 1)
                            HrsAfast = HorasAfast - HorasAfast_2
                            HorasAfast = 0
                        End If
                    End If
                    ' The second afastamento repeats the Faltas-then-Atrasos order against
                    ' HorasAfast_2 and adds to HrsAfast. This method never resets HrsAfast, so
                    ' when the first pass leaves it unset, the caller's value is the base.
                    If CodAfast_2 > 0 Then
                        If Faltas > 0 Then
                            If HorasAfast_2 >= Faltas Then
                                oDO.Indice = pIndice
                                oDO.ValorOcorrencia = Faltas
                                oDO.CodOcorrencia = CodAfast_2
                                '1016 02/05/97 pra Gravadora
                                oCPonto.GravaOcorrencia(oDO, 0)
                                HorasAfast_2 = HorasAfast_2 - Faltas
                                Faltas = 0
                                HrsAfast = HrsAfast + HorasAfast_2
                            Else
                                Faltas = Faltas - HorasAfast_2
                                oDO.Indice = pIndice
                                oDO.ValorOcorrencia = HorasAfast_2
                                oDO.CodOcorrencia = CodAfast_2
                                '1016 02/05/97 pra Gravadora
                                oCPonto.GravaOcorrencia(oDO, 0)
                                HrsAfast = HrsAfast + HorasAfast_2
                                HorasAfast_2 = 0
                            End If
                        End If
                        If Atrasos > 0 And HorasAfast_2 > 0 Then
                            If HorasAfast_2 >= Atrasos Then
                                oDO.Indice = pIndice
                                oDO.ValorOcorrencia = Atrasos
                                oDO.CodOcorrencia = CodAfast_2
                                '1016 02/05/97 pra Gravadora
                                oCPonto.GravaOcorrencia(oDO, 1)
                                HorasAfast_2 = HorasAfast_2 - Atrasos
                                Atrasos = 0
                                HrsAfast = HrsAfast + HorasAfast_2
                            Else
                                Atrasos = Atrasos - HorasAfast_2
                                oDO.Indice = pIndice
                                oDO.ValorOcorrencia = HorasAfast_2
                                oDO.CodOcorrencia = CodAfast_2
                                '1016 02/05/97 pra Gravadora
                                oCPonto.GravaOcorrencia(oDO, 1)
                                HrsAfast = HrsAfast + HorasAfast_2
                                HorasAfast_2 = 0
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Return 0
    End Function

    Private Sub Class_Initialize_VB6()
        ReDim vCPTO(0)
    End Sub
    
    Private Sub Class_Terminate_VB6()
        Erase6(vCPTO)
    End Sub

    ''' <summary>
    ''' Works in place on pVet cells 1 to 2880, where 2 marks a break cell. It has no return type
    ''' and assigns no result, so its only effect is the change to pVet. pInicio picks the run, and
    ''' pFim - pInicio gives the target length.
    ''' </summary>
    Public Function fApuraIntervalo(ByRef pVet() As Short, ByVal pInicio As Short, _
                                    ByVal pFim As Short, ByVal iPausaCafe As Short)
        Dim vIdx As Short
        ' Starting at 3000 means the first closed run is always accepted while pInicio lies within
        ' 1 to 2880.
        Dim AtrasoIntervalo As Short = 3000
        Dim InicioAlmoco, FimAlmoco As Short
        Dim AchouIntervalo As Short = 0
        Dim x As Short
        Dim I As Short
        Dim tHInt As Short
        Dim IntMaxRedonda As Short

        vIdx = 1
        Do While vIdx <= 2880
            ' A run is judged only when a non-2 cell follows it, so a run still open at cell 2880
            ' is never chosen. The strict comparison keeps the earliest run among equal distances.
            If pVet(vIdx) = 2 And AchouIntervalo = 0 Then
                InicioAlmoco = vIdx
                AchouIntervalo = 2
            ElseIf pVet(vIdx) <> 2 And AchouIntervalo = 2 Then
                FimAlmoco = vIdx - 1
                AchouIntervalo = 0
                If AtrasoIntervalo > (Abs6(pInicio - InicioAlmoco)) Then
                    AtrasoIntervalo = Abs6(pInicio - InicioAlmoco)
                    x = InicioAlmoco
                    I = FimAlmoco
                End If
            End If
            vIdx = vIdx + 1
        Loop

        '========== Zera intervalos fora do intervalo encontrado
 
        vIdx = 1
        Do While vIdx <= 2880
            If pVet(vIdx) = 2 AndAlso (vIdx < x Or vIdx > I) Then
                ' Removed break cells become 0 when iPausaCafe is 0, and 8 otherwise.
                If iPausaCafe = 0 Then
                    pVet(vIdx) = 0
                Else
                    pVet(vIdx) = 8
                End If
            End If
            vIdx = vIdx + 1
        Loop

        '=======================================================================
        'compensacao de intervalo
        tHInt = pFim - pInicio
        AchouIntervalo = 0
        vIdx = 1
        Do While vIdx <= 2880
            If pVet(vIdx) = 2 Then
                AchouIntervalo = AchouIntervalo + 1
            End If
            vIdx = vIdx + 1
        Loop
        ' A positive value is a shortfall and a negative one an excess. For example, pFim -
        ' pInicio of 60 with 55 break cells left gives 5.
        IntMaxRedonda = tHInt - AchouIntervalo
        'process nao estava calculando hora de almoco
        If (Abs6(tHInt - AchouIntervalo) > 0 And Abs6(tHInt - AchouIntervalo) < L_LIB.oRegParam.CompensaIntervalo) Then
            ' The break is adjusted only when the gap is non-zero and smaller than
            ' CompensaIntervalo; larger gaps leave it as found.
            Dim oldinseq As Boolean = False
            vIdx = 1
            Do While vIdx <= 2880
                If pVet(vIdx) = 2 Then oldinseq = True
                If (pVet(vIdx) <> 2 And oldinseq) Then
                    ' A shortfall marks each following cell as 2 whatever it held, so 5 cells are
                    ' added directly after the run. An excess of 5, with 65 cells against 60,
                    ' turns the 5 cells before the first non-2 cell back to 1. Once the value
                    ' reaches zero, the next non-2 cell ends the run.
                    If IntMaxRedonda > 0 Then
                        pVet(vIdx) = 2
                        IntMaxRedonda = IntMaxRedonda - 1
                    ElseIf IntMaxRedonda < 0 Then
                        ' The last cells of the kept break are turned back into work until the
                        ' excess is used up.
                        For c As Short = vIdx + IntMaxRedonda To vIdx - 1
                            pVet(c) = 1
                        Next
                        IntMaxRedonda = 0
                    Else
                        oldinseq = False
                    End If
                End If
                vIdx = vIdx + 1
            Loop
        End If
    End Function

    ''' <summary>
    ''' Among the nonzero entries mT6Entrada, mT5Entrada, mT4Entrada, mTEEntrada and mT2Entrada,
    ''' finds the one nearest pFimJornada. It then takes that entry's gap from the exit before it
    ''' and returns how far the gap is from pInt. pFimJornada is only read.
    ''' </summary>
    Public Function fLocalizaIntervalo(ByRef pFimJornada As Short, ByRef pInt As Short) As Short
        Dim Dif As Short = 5000
        Dim tDif As Short

        ' The entries are checked from T6 down to T2, and the strict comparison keeps the earlier
        ' one on a tie.
        If mT6Entrada <> 0 Then
            If Dif > Abs6(mT6Entrada - pFimJornada) Then
                Dif = Abs6(mT6Entrada - pFimJornada)
                tDif = Abs6(mT6Entrada - mT5Saida)
            End If
        End If

        If mT5Entrada <> 0 Then
            If Dif > Abs6(mT5Entrada - pFimJornada) Then
                Dif = Abs6(mT5Entrada - pFimJornada)
                tDif = Abs6(mT5Entrada - mT4Saida)
            End If
        End If

        If mT4Entrada <> 0 Then
            If Dif > Abs6(mT4Entrada - pFimJornada) Then
                Dif = Abs6(mT4Entrada - pFimJornada)
                tDif = Abs6(mT4Entrada - mTESaida)
            End If
        End If

        If mTEEntrada <> 0 Then
            If Dif > Abs6(mTEEntrada - pFimJornada) Then
                Dif = Abs6(mTEEntrada - pFimJornada)
                tDif = Abs6(mTEEntrada - mT2Saida)
            End If
        End If

        If mT2Entrada <> 0 Then
            If Dif > Abs6(mT2Entrada - pFimJornada) Then
                Dif = Abs6(mT2Entrada - pFimJornada)
                tDif = Abs6(mT2Entrada - mT1Saida)
            End If
        End If

        ' When every entry is zero, tDif stays 0 and the result is Abs6(pInt).
        Return Abs6(tDif - pInt)
    End Function

    ''' <summary>
    ''' Runs Class_Terminate_VB6 whatever disposing is, so vCPTO is erased on every call.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' SuppressFinalize follows the cleanup, so the finalizer does not run it again.
        Dispose(True)
        System.GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
