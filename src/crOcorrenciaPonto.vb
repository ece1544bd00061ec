Option Strict Off
Option Explicit On

'Códigos das ocorrências predefinidas que a apuração grava sem qualificar (clsPg.Processa.vb);
'os nomes de cada código são os de o77Ocorrencia.GetNomeOcorrPreDefinida.
Module crOcorrenciaPonto
    Public Const crHorasFerias As Short = 1
    ''' <summary>
    ''' The value comes from the member of the same name in crEnumOcorrenciaPonto, so this constant
    ''' follows that enum instead of holding its own number, and it must fit in a Short.
    ''' </summary>
    Public Const crHorasAtraso As Short = crEnumOcorrenciaPonto.crHorasAtraso
    Public Const crHorasFaltas As Short = 6
    Public Const crSuspensao As Short = 22
    Public Const crAtestadoMedico As Short = 23
    Public Const crHorasLicencaRemunerada As Short = 24
    ''' <summary>
    ''' Like crHorasAtraso, this code is taken from crEnumOcorrenciaPonto, so changing the enum
    ''' changes this code too.
    ''' </summary>
    Public Const crNroDiasFalta As Short = crEnumOcorrenciaPonto.crNroDiasFalta
    Public Const crAfastamento As Short = 48
    ''' <summary>
    ''' The leave codes from here on run from 603 to 645 but are not contiguous: 635, 636 and 638 to
    ''' 641 have no constant in this module.
    ''' </summary>
    Public Const crAfastServMilitar As Short = 603
    Public Const crAfastPrevidenciario As Short = 604
    Public Const crAfastAcidentario As Short = 605
    Public Const crAfastMaternidade As Short = 606
    Public Const crAfastLicComRemuneracao As Short = 607
    Public Const crAfastAcTrabalho As Short = 608
    Public Const crAfastInatTrabAvulso90dias As Short = 609
    Public Const crAfastLicMaternidadeAntecipaçãopror As Short = 610
    Public Const crAfastLicencaMaternidade As Short = 611
    Public Const crAfastLicPaternidade As Short = 612
    Public Const crAfastAborto As Short = 613
    Public Const crAfastMandatoSindical As Short = 614
    Public Const crAfastMandatoEleitoralSemRemuneracao As Short = 615
    Public Const crAfastQualificacaodeCurso As Short = 616
    Public Const crAfastAposentadoriaInvalidez As Short = 617
    Public Const crAfastCessaoTrabalhador As Short = 618
    Public Const crAfastOutrosMotivosAfastTemporario As Short = 619
    Public Const crAfastFamiliarEnfermo As Short = 620
    Public Const crAfastLicPaternidadeEstendida As Short = 621
    Public Const crAfastConselhoCuradorFGTS As Short = 622
    Public Const crAfastCeletistas As Short = 623
    Public Const crAfastNaoCeletistas As Short = 624
    ''' <summary>
    ''' This code is distinct from crHorasLicencaRemunerada (24), just as crAfastLicencaMaternidade
    ''' (611) is distinct from crAfastMaternidade (606), so similar names do not mean the same code.
    ''' </summary>
    Public Const crAfastLicRemunerada As Short = 625
    Public Const crAfastLicencaMaternidadeAdocao As Short = 626
    Public Const crAfastMandatoEleitoralComRemuneracao As Short = 627
    Public Const crAfastMariadaPenha As Short = 628
    Public Const crAfastCNPS As Short = 629
    Public Const crAfastRepresentanteSindical As Short = 630
    Public Const crAfastSuspensaodisciplinar As Short = 631
    Public Const crAfastServidorPublicoDisponibilidade As Short = 632
    Public Const crAfastNovoAfEm60dias As Short = 633
    Public Const crAfastPrimeiros15DiasCovid19 As Short = 634
    ''' <summary>
    ''' 637 comes straight after 634, skipping 635 and 636.
    ''' </summary>
    Public Const crAfastCarcere As Short = 637
    ''' <summary>
    ''' 642 comes straight after 637, skipping 638 to 641.
    ''' </summary>
    Public Const crAfastNovoAfnaorel60dias As Short = 642
    Public Const crAfastAfastRegProprioSemRemun As Short = 643
    Public Const crAfastAfastRegProprioComRemun As Short = 644
    Public Const crAfastLicMaternidade180diasLei2016 As Short = 645
End Module
