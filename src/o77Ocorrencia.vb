Option Strict Off
Option Explicit On

'=========================================================
'== Ocorrência do ponto (linha de CPA_OCORRENCIA) e a
'== tabela das ocorrências predefinidas, que
'== o77CadOcorrenciaNew.Consiste grava: os índices 1 a 49
'== são os códigos 1 a 49, os índices de 50 em diante são
'== os códigos 600 em diante (índice + 550).
'=========================================================
Friend Class o77Ocorrencia
    Public Codigo As Short
    Public Descricao As String = ""
    ' 0 gera a ocorrência (Habilitado), 1 não gera.
    Public Opcional As Short
    ' Minutos (limite das horas tipo I, por exemplo).
    Public Duracao As Integer
    Public CodRubrica As Short
    Public CausaExcecao As Short
    ' "XXX" e "XX" valem para todos os sindicatos e tipos de pessoa.
    Public Sindicato As String = "XXX"
    Public TpPessoa As String = "XX"
    Public VeNoPortal As Short
    Public Desabilitada As Short

    ' Do código 1 ao 49 e do 600 ao 646.
    Public ReadOnly Property NroOcorrPreDefinidas() As Short
        Get
            ' The count comes from the two ranges: 49 codes from 1 to 49 plus 47 codes from 600 to
            ' 646 make 96, so the last table index is 96, which maps to code 96 + 550 = 646. It is
            ' a fixed literal, not derived from the Select below, so adding a code there leaves it
            ' at 96.
            Return 96
        End Get
    End Property

    ' Nome da ocorrência predefinida; "" para um código que não é predefinido. Um código que
    ' nada no programa descreve tem o nome genérico "Ocorrência Predefinida N".
    Public Function GetNomeOcorrPreDefinida(ByVal pCodigo As Short) As String
        ' Codes are matched one by one, with no arithmetic on the table index, so a caller holding
        ' an index from 50 on must add 550 first; index 53, for example, gives code 603 and the
        ' military service leave name.
        Select Case pCodigo
            ' Codes 1 to 48 each have their own name, in the same order as table indexes 1 to 48.
            Case 1 : Return "Horas de Férias"
            Case 2 : Return "Horas de Atraso"
            Case 3 : Return "Horas de Atraso na Entrada"
            Case 4 : Return "Horas Excedentes da Jornada"
            Case 5 : Return "Horas Extras de Entrada Antecipada"
            Case 6 : Return "Horas de Faltas"
            Case 7 : Return "Horas de Saída Antecipada"
            Case 8 : Return "Horas Extras Tipo I"
            Case 9 : Return "Horas Extras Tipo II"
            Case 10 : Return "Horas de DSR Perdidas"
            Case 11 : Return "Horas de DSR Perdidas - Feriado"
            Case 12 : Return "Horas Extras Noturnas Tipo I"
            Case 13 : Return "Horas Extras Noturnas Tipo II"
            Case 14 : Return "Horas Extras Tipo III"
            Case 15 : Return "Horas Extras Noturnas Tipo III"
            Case 16 : Return "Trabalho em Folga/Feriado"
            Case 17 : Return "Trabalho em Folga/Feriado Noturno"
            Case 18 : Return "Adicional Noturno"
            Case 19 : Return "Adicional Noturno Prorrogado"
            Case 20 : Return "Intervalo Extrapolado"
            Case 21 : Return "Horas de Carga Horária Reduzida"
            Case 22 : Return "Suspensão"
            Case 23 : Return "Atestado Médico"
            Case 24 : Return "Horas de Licença Remunerada"
            Case 25 : Return "Horas Devidas de Dia Ponte"
            Case 26 : Return "Horas Pagas de Dia Ponte"
            Case 27 : Return "Trabalho em Folga Compensada"
            Case 28 : Return "Trabalho em Folga Compensada Noturno"
            Case 29 : Return "Trabalho em DSR/Folga em Feriado"
            Case 30 : Return "Horas de Interjornada"
            Case 31 : Return "Intervalo Não Usufruído"
            Case 32 : Return "Adicional Noturno Estendido"
            Case 33 : Return "Dias Trabalhados em DSR/Feriado"
            Case 34 : Return "Dias de Falta"
            Case 35 : Return "Horas Extras de Saída Postergada"
            Case 36 : Return "Trabalho em Folga/Feriado Dia"
            Case 37 : Return "Trabalho em Folga/Feriado Dia Tipo II"
            Case 38 : Return "Trabalho em Folga/Feriado Dia Tipo III"
            Case 39 : Return "Trabalho em Folga/Feriado Noite"
            Case 40 : Return "Trabalho em Folga/Feriado Noite Tipo II"
            Case 41 : Return "Trabalho em Folga/Feriado Noite Tipo III"
            Case 42 : Return "Trabalho em Folga Compensada Dia"
            Case 43 : Return "Trabalho em Folga Compensada Dia Tipo II"
            Case 44 : Return "Trabalho em Folga Compensada Dia Tipo III"
            Case 45 : Return "Trabalho em Folga Compensada Noite"
            Case 46 : Return "Trabalho em Folga Compensada Noite Tipo II"
            Case 47 : Return "Trabalho em Folga Compensada Noite Tipo III"
            ' Code 48 is the plain leave; the named kinds of leave sit at 603 to 634, 636, 637 and
            ' 642 to 645, the same codes that PermiteEditarGeracao locks in that range.
            Case 48 : Return "Afastamento"
            ' Seven codes fall back to the generic name: 49, 600, 601, 638, 640, 641 and 646.
            Case 49 : Return "Ocorrência Predefinida 49"
            Case 600 : Return "Ocorrência Predefinida 600"
            Case 601 : Return "Ocorrência Predefinida 601"
            ' Code 602, though it lies between the leave codes, is a loss of rest-day pay, and
            ' PermiteEditarGeracao lets its generation be edited.
            Case 602 : Return "Perda de DSR por Falta em Feriado"
            Case 603 : Return "Afastamento - Serviço Militar"
            Case 604 : Return "Afastamento Previdenciário"
            Case 605 : Return "Afastamento Acidentário"
            Case 606 : Return "Afastamento - Maternidade"
            Case 607 : Return "Afastamento - Licença com Remuneração"
            Case 608 : Return "Afastamento - Acidente de Trabalho"
            Case 609 : Return "Afastamento - Inatividade do Trabalhador Avulso (mais de 90 dias)"
            Case 610 : Return "Afastamento - Licença Maternidade (Antecipação/Prorrogação)"
            Case 611 : Return "Afastamento - Licença Maternidade"
            Case 612 : Return "Afastamento - Licença Paternidade"
            Case 613 : Return "Afastamento - Aborto não Criminoso"
            Case 614 : Return "Afastamento - Mandato Sindical"
            Case 615 : Return "Afastamento - Mandato Eleitoral sem Remuneração"
            Case 616 : Return "Afastamento - Qualificação (Curso)"
            Case 617 : Return "Afastamento - Aposentadoria por Invalidez"
            Case 618 : Return "Afastamento - Cessão/Requisição do Trabalhador"
            Case 619 : Return "Afastamento - Outros Motivos (Temporário)"
            Case 620 : Return "Afastamento - Acompanhamento de Familiar Enfermo"
            Case 621 : Return "Afastamento - Licença Paternidade Estendida"
            Case 622 : Return "Afastamento - Conselho Curador do FGTS"
            Case 623 : Return "Afastamento - Cargo Eletivo (Celetistas)"
            Case 624 : Return "Afastamento - Cargo Eletivo (não Celetistas)"
            Case 625 : Return "Afastamento - Licença Remunerada"
            Case 626 : Return "Afastamento - Licença Maternidade (Adoção)"
            Case 627 : Return "Afastamento - Mandato Eleitoral com Remuneração"
            Case 628 : Return "Afastamento - Lei Maria da Penha"
            Case 629 : Return "Afastamento - Conselho Nacional de Previdência Social"
            Case 630 : Return "Afastamento - Representante Sindical"
            Case 631 : Return "Afastamento - Suspensão Disciplinar"
            Case 632 : Return "Afastamento - Servidor Público em Disponibilidade"
            Case 633 : Return "Afastamento - Novo Afastamento em 60 dias (mesma doença)"
            Case 634 : Return "Afastamento - Primeiros 15 dias (Covid-19)"
            ' Codes 635 and 639 also sit amid the leave codes but are not leaves, and both keep an
            ' editable generation.
            Case 635 : Return "Interjornada Inferior a 11 Horas"
            Case 636 : Return "Afastamento - Outros"
            Case 637 : Return "Afastamento - Cárcere"
            Case 638 : Return "Ocorrência Predefinida 638"
            Case 639 : Return "Intervalo Não Usufruído Noturno"
            Case 640 : Return "Ocorrência Predefinida 640"
            Case 641 : Return "Ocorrência Predefinida 641"
            Case 642 : Return "Afastamento - Novo Afastamento em 60 dias (outra doença)"
            Case 643 : Return "Afastamento - Regime Próprio sem Remuneração"
            Case 644 : Return "Afastamento - Regime Próprio com Remuneração"
            Case 645 : Return "Afastamento - Licença Maternidade 180 dias (Lei 13.301/2016)"
            Case 646 : Return "Ocorrência Predefinida 646"
            ' Zero, negatives, 50 to 599 and anything above 646 return "", which marks them as not
            ' predefined; this includes 551 to 599, even though PermiteEditarGeracao treats those
            ' as leave types.
            Case Else : Return ""
        End Select
    End Function

    ' A geração (Habilitado/Desabilitado) não se edita para as ocorrências de que o cálculo
    ' depende: faltas, férias, atestado, suspensão e afastamentos (inclusive 551 a 599, que
    ' vêm dos tipos de afastamento).
    Public Function PermiteEditarGeracao(ByVal pCodigo As Short) As Boolean
        ' Worked cases: 6 and 620 give False, while 2, 49, 602, 635, 638 and 646 give True.
        Select Case pCodigo
            ' The ranges are inclusive at both ends: 551 To 599 covers 551 and 599 themselves, and
            ' 642 To 645 stops before 646, which has only the generic name.
            Case 1, 6, 22, 23, 24, 34, 48, 551 To 599, 603 To 634, 636, 637, 642 To 645
                Return False
            Case Else
                ' Every code not listed, including ones that are not predefined at all such as 0
                ' or 700, is editable.
                Return True
        End Select
    End Function

End Class
