' Button handlers on the time-card form move a clock marking from one entry or exit box to the
' neighbouring box and re-tag the stored record that holds it. Handlers ending in D move to the
' next slot (E6 to S6, S1 to E2) and those ending in E move to the previous one (E6 to S5, S1 to
' E1). Each one needs full privilege, copies the value, resets the source box and adjusts enabled
' states, then asks oAFDMgr for records matching the person's PIS number, the date in lblData and
' the moved time. The match is re-tagged with the new type and slot, and HabilitaSetas runs last
' so the arrows reflect the new box contents.
Imports CRLib80

Partial Friend Class f77ImgCartaoPonto
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Moves the entry 6 value forward into exit 6 and re-tags its record as "S", slot 6; for
    ''' example, a time found under lblData's date becomes exit 6 of that day.
    ''' </summary>
    Private Sub cmdSetaE6D_Click() Handles cmdSetaE6D.Click

        ' Without full privilege the handler returns before any box or record is touched.
        If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivTotal, 0) Then Exit Sub

        ' The copy must come before the next line, which overwrites the source box.
        txS6.Text = CRBiblioteca.GetTextBoxValue(txE6)
        ' Resets the source box with the Format6 call, leaving its slot empty for the arrow logic.
        txE6.Text = VBLibrary.VB6Methods.Format6("0000", "0#:0#", 0, 0)
        ' A moved "0000" leaves the target's Enabled as it was; any other value copies the
        ' source's Enabled state. This reads txE6.Enabled before the next line forces it to True,
        ' so swapping the two lines would always enable the target.
        If CRBiblioteca.GetTextBoxValue(txS6) <> "0000" Then txS6.Enabled = txE6.Enabled
        txE6.Enabled = True
        ' Both arrows of the emptied box are turned off here; HabilitaSetas at the end decides
        ' again which arrows are available.
        cmdSetaE6E.Enabled = False
        cmdSetaE6D.Enabled = False

        ' A Count of zero means no record holds this time under the displayed date. Any other
        ' count, including more than one, takes the Else branch and re-tags on the displayed date.
        If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS6)).Count = 0 Then
            ' The same time is then looked up under the following date; only an exact single match
            ' is re-tagged, so zero or several matches leave the stored records unchanged while
            ' the boxes still show the move.
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VBLibrary.VB6VariantMethods.DateAdd6("d", 1, Me.lblData.Caption), CRBiblioteca.GetTextBoxValue(Me.txS6)).Count = 1 Then
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VBLibrary.VB6VariantMethods.DateAdd6("d", 1, Me.lblData.Caption), CRBiblioteca.GetTextBoxValue(Me.txS6), "S", 6)
            End If
        Else
            ' The record is re-tagged with the same type and slot that the target box represents,
            ' so the screen and the stored data agree.
            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, Me.lblData.Caption, CRBiblioteca.GetTextBoxValue(Me.txS6), "S", 6)
        End If
        ' Runs after the record update, so arrow availability is worked out from the final box
        ' contents.
        Me.HabilitaSetas()

    End Sub

    ''' <summary>
    ''' Moves entry 6 backward into exit 5 and re-tags the record as "S", slot 5.
    ''' </summary>
    Private Sub cmdSetaE6E_Click() Handles cmdSetaE6E.Click

        If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivTotal, 0) Then Exit Sub

        ' Target is the previous exit box, txS5, while the source and reset box is still txE6.
        txS5.Text = CRBiblioteca.GetTextBoxValue(txE6)
        txE6.Text = VBLibrary.VB6Methods.Format6("0000", "0#:0#", 0, 0)
        If CRBiblioteca.GetTextBoxValue(txS5) <> "0000" Then txS5.Enabled = txE6.Enabled
        txE6.Enabled = True
        cmdSetaE6E.Enabled = False
        cmdSetaE6D.Enabled = False

        If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txS5)).Count = 0 Then
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VBLibrary.VB6VariantMethods.DateAdd6("d", 1, Me.lblData.Caption), CRBiblioteca.GetTextBoxValue(Me.txS5)).Count = 1 Then
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VBLibrary.VB6VariantMethods.DateAdd6("d", 1, Me.lblData.Caption), CRBiblioteca.GetTextBoxValue(Me.txS5), "S", 5)
            End If
        Else
            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, Me.lblData.Caption, CRBiblioteca.GetTextBoxValue(Me.txS5), "S", 5)
        End If
        Me.HabilitaSetas()

    End Sub

    ''' <summary>
    ''' Moves exit 1 forward into entry 2 and re-tags the record as "E", slot 2.
    ''' </summary>
    Private Sub cmdSetaS1D_Click() Handles cmdSetaS1D.Click

        If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivTotal, 0) Then Exit Sub

        ' From here the source is an exit box, so the record type written below is "E".
        txE2.Text = CRBiblioteca.GetTextBoxValue(txS1)
        txS1.Text = VBLibrary.VB6Methods.Format6("0000", "0#:0#", 0, 0)
        If CRBiblioteca.GetTextBoxValue(txE2) <> "0000" Then txE2.Enabled = txS1.Enabled
        txS1.Enabled = True
        cmdSetaS1E.Enabled = False
        cmdSetaS1D.Enabled = False

        If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txE2)).Count = 0 Then
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VBLibrary.VB6VariantMethods.DateAdd6("d", 1, Me.lblData.Caption), CRBiblioteca.GetTextBoxValue(Me.txE2)).Count = 1 Then
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VBLibrary.VB6VariantMethods.DateAdd6("d", 1, Me.lblData.Caption), CRBiblioteca.GetTextBoxValue(Me.txE2), "E", 2)
            End If
        Else
            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, Me.lblData.Caption, CRBiblioteca.GetTextBoxValue(Me.txE2), "E", 2)
        End If
        Me.HabilitaSetas()

    End Sub

    ''' <summary>
    ''' Moves exit 1 backward into entry 1 and re-tags the record as "E", slot 1.
    ''' </summary>
    Private Sub cmdSetaS1E_Click() Handles cmdSetaS1E.Click

        If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivTotal, 0) Then Exit Sub

        txE1.Text = CRBiblioteca.GetTextBoxValue(txS1)
        txS1.Text = VBLibrary.VB6Methods.Format6("0000", "0#:0#", 0, 0)
        If CRBiblioteca.GetTextBoxValue(txE1) <> "0000" Then txE1.Enabled = txS1.Enabled
        txS1.Enabled = True
        cmdSetaS1E.Enabled = False
        cmdSetaS1D.Enabled = False

        If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txE1)).Count = 0 Then
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VBLibrary.VB6VariantMethods.DateAdd6("d", 1, Me.lblData.Caption), CRBiblioteca.GetTextBoxValue(Me.txE1)).Count = 1 Then
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VBLibrary.VB6VariantMethods.DateAdd6("d", 1, Me.lblData.Caption), CRBiblioteca.GetTextBoxValue(Me.txE1), "E", 1)
            End If
        Else
            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, Me.lblData.Caption, CRBiblioteca.GetTextBoxValue(Me.txE1), "E", 1)
        End If
        Me.HabilitaSetas()

    End Sub

    ''' <summary>
    ''' Moves exit 2 forward into entry 3 and re-tags the record as "E", slot 3.
    ''' </summary>
    Private Sub cmdSetaS2D_Click() Handles cmdSetaS2D.Click

        If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivTotal, 0) Then Exit Sub

        txE3.Text = CRBiblioteca.GetTextBoxValue(txS2)
        txS2.Text = VBLibrary.VB6Methods.Format6("0000", "0#:0#", 0, 0)
        If CRBiblioteca.GetTextBoxValue(txE3) <> "0000" Then txE3.Enabled = txS2.Enabled
        txS2.Enabled = True
        cmdSetaS2E.Enabled = False
        cmdSetaS2D.Enabled = False

        If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txE3)).Count = 0 Then
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VBLibrary.VB6VariantMethods.DateAdd6("d", 1, Me.lblData.Caption), CRBiblioteca.GetTextBoxValue(Me.txE3)).Count = 1 Then
                Me.oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, VBLibrary.VB6VariantMethods.DateAdd6("d", 1, Me.lblData.Caption), CRBiblioteca.GetTextBoxValue(Me.txE3), "E", 3)
            End If
        Else
            Me.oAFDMgr.AFDTAlteraMarcacaoTR2(Me.oPessoa.NroPIS, Me.lblData.Caption, CRBiblioteca.GetTextBoxValue(Me.txE3), "E", 3)
        End If
        Me.HabilitaSetas()

    End Sub

    ''' <summary>
    ''' Moves exit 2 backward into entry 2 and re-tags the record as "E", slot 2, the same target
    ''' that cmdSetaS1D writes from the other side.
    ''' </summary>
    Private Sub cmdSetaS2E_Click() Handles cmdSetaS2E.Click

        If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivTotal, 0) Then Exit Sub

        txE2.Text = CRBiblioteca.GetTextBoxValue(txS2)
        txS2.Text = VBLibrary.VB6Methods.Format6("0000", "0#:0#", 0, 0)
        If CRBiblioteca.GetTextBoxValue(txE2) <> "0000" Then txE2.Enabled = txS2.Enabled
        txS2.Enabled = True
        cmdSetaS2E.Enabled = False
        cmdSetaS2D.Enabled = False

        If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txE2)).Count = 0 Then
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VBLibrary.VB6VariantMethods.DateAdd6("d", 1, Me.lblData.Caption), CRBiblioteca.GetTextBoxValue(Me.txE2)).Count = 1 Then
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VBLibrary.VB6VariantMethods.DateAdd6("d", 1, Me.lblData.Caption), CRBiblioteca.GetTextBoxValue(Me.txE2), "E", 2)
            End If
        Else
            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, Me.lblData.Caption, CRBiblioteca.GetTextBoxValue(Me.txE2), "E", 2)
        End If
        Me.HabilitaSetas()

    End Sub

    ''' <summary>
    ''' Moves exit 3 forward into entry 4 and re-tags the record as "E", slot 4.
    ''' </summary>
    Private Sub cmdSetaS3D_Click() Handles cmdSetaS3D.Click

        If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivTotal, 0) Then Exit Sub

        Me.txE4.Text = CRBiblioteca.GetTextBoxValue(Me.txS3)
        Me.txS3.Text = VBLibrary.VB6Methods.Format6("0000", "0#:0#", 0, 0)
        If CRBiblioteca.GetTextBoxValue(txE4) <> "0000" Then txE4.Enabled = txS3.Enabled
        txS3.Enabled = True
        cmdSetaS3E.Enabled = False
        cmdSetaS3D.Enabled = False

        If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, Me.lblData.Caption, CRBiblioteca.GetTextBoxValue(Me.txE4)).Count = 0 Then
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VBLibrary.VB6VariantMethods.DateAdd6("d", 1, Me.lblData.Caption), CRBiblioteca.GetTextBoxValue(Me.txE4)).Count = 1 Then
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VBLibrary.VB6VariantMethods.DateAdd6("d", 1, Me.lblData.Caption), CRBiblioteca.GetTextBoxValue(Me.txE4), "E", 4)
            End If
        Else
            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, Me.lblData.Caption, CRBiblioteca.GetTextBoxValue(Me.txE4), "E", 4)
        End If
        Me.HabilitaSetas()

    End Sub

    ''' <summary>
    ''' Moves exit 3 backward into entry 3 and re-tags the record as "E", slot 3.
    ''' </summary>
    Private Sub cmdSetaS3E_Click() Handles cmdSetaS3E.Click

        If Not CR_f76ChecaUsrPriv(sUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivTotal, 0) Then Exit Sub

        txE3.Text = CRBiblioteca.GetTextBoxValue(txS3)
        txS3.Text = VBLibrary.VB6Methods.Format6("0000", "0#:0#", 0, 0)
        If CRBiblioteca.GetTextBoxValue(txE3) <> "0000" Then txE3.Enabled = txS3.Enabled
        txS3.Enabled = True
        ' Only cmdSetaS3E is turned off here; cmdSetaS3D keeps its state until HabilitaSetas runs.
        cmdSetaS3E.Enabled = False

        If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, lblData.Caption, CRBiblioteca.GetTextBoxValue(txE3)).Count = 0 Then
            If oAFDMgr.AFDTBuscaTR2(oPessoa.NroPIS, VBLibrary.VB6VariantMethods.DateAdd6("d", 1, Me.lblData.Caption), CRBiblioteca.GetTextBoxValue(Me.txE3)).Count = 1 Then
                oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, VBLibrary.VB6VariantMethods.DateAdd6("d", 1, Me.lblData.Caption), CRBiblioteca.GetTextBoxValue(Me.txE3), "E", 3)
            End If
        Else
            oAFDMgr.AFDTAlteraMarcacaoTR2(oPessoa.NroPIS, Me.lblData.Caption, CRBiblioteca.GetTextBoxValue(Me.txE3), "E", 3)
        End If
        Me.HabilitaSetas()

    End Sub

    ''' <summary>
    ''' Public entry point that every arrow handler calls last; it hands all the work to
    ''' HabilitaSetasNew.
    ''' </summary>
    Public Sub HabilitaSetas()
        Call HabilitaSetasNew()
    End Sub

End Class
