Partial Friend Class f77CadEscDetalheNew
    Inherits VBLibrary.VB6Form

    '[Dispose] limpa a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public OpRelat As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public chkDia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
    Public lblHorario As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    Public lblDia As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    Public lblDiaSemana As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    Public lblDiaCal As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    Public lblCor As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)

    Public WithEvents OpRelat_000 As VBLibrary.VB6OptionButton
    Public WithEvents OpRelat_001 As VBLibrary.VB6OptionButton
    Public WithEvents chkDia_001 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_002 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_003 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_004 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_005 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_006 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_007 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_008 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_009 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_010 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_011 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_012 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_013 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_014 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_015 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_016 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_017 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_018 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_019 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_020 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_021 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_022 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_023 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_024 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_025 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_026 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_027 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_028 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_029 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_030 As VBLibrary.VB6CheckBox
    Public WithEvents chkDia_031 As VBLibrary.VB6CheckBox
    Public WithEvents lblHorario_001 As VBLibrary.VB6Label
    Public WithEvents lblHorario_002 As VBLibrary.VB6Label
    Public WithEvents lblHorario_003 As VBLibrary.VB6Label
    Public WithEvents lblHorario_004 As VBLibrary.VB6Label
    Public WithEvents lblHorario_005 As VBLibrary.VB6Label
    Public WithEvents lblHorario_006 As VBLibrary.VB6Label
    Public WithEvents lblHorario_007 As VBLibrary.VB6Label
    Public WithEvents lblHorario_008 As VBLibrary.VB6Label
    Public WithEvents lblHorario_009 As VBLibrary.VB6Label
    Public WithEvents lblHorario_010 As VBLibrary.VB6Label
    Public WithEvents lblHorario_011 As VBLibrary.VB6Label
    Public WithEvents lblHorario_012 As VBLibrary.VB6Label
    Public WithEvents lblHorario_013 As VBLibrary.VB6Label
    Public WithEvents lblHorario_014 As VBLibrary.VB6Label
    Public WithEvents lblHorario_015 As VBLibrary.VB6Label
    Public WithEvents lblHorario_016 As VBLibrary.VB6Label
    Public WithEvents lblHorario_017 As VBLibrary.VB6Label
    Public WithEvents lblHorario_018 As VBLibrary.VB6Label
    Public WithEvents lblHorario_019 As VBLibrary.VB6Label
    Public WithEvents lblHorario_020 As VBLibrary.VB6Label
    Public WithEvents lblHorario_021 As VBLibrary.VB6Label
    Public WithEvents lblHorario_022 As VBLibrary.VB6Label
    Public WithEvents lblHorario_023 As VBLibrary.VB6Label
    Public WithEvents lblHorario_024 As VBLibrary.VB6Label
    Public WithEvents lblHorario_025 As VBLibrary.VB6Label
    Public WithEvents lblHorario_026 As VBLibrary.VB6Label
    Public WithEvents lblHorario_027 As VBLibrary.VB6Label
    Public WithEvents lblHorario_028 As VBLibrary.VB6Label
    Public WithEvents lblHorario_029 As VBLibrary.VB6Label
    Public WithEvents lblHorario_030 As VBLibrary.VB6Label
    Public WithEvents lblHorario_031 As VBLibrary.VB6Label
    Public WithEvents lblDia_030 As VBLibrary.VB6Label
    Public WithEvents lblDia_029 As VBLibrary.VB6Label
    Public WithEvents lblDia_028 As VBLibrary.VB6Label
    Public WithEvents lblDia_027 As VBLibrary.VB6Label
    Public WithEvents lblDia_026 As VBLibrary.VB6Label
    Public WithEvents lblDia_025 As VBLibrary.VB6Label
    Public WithEvents lblDia_024 As VBLibrary.VB6Label
    Public WithEvents lblDia_023 As VBLibrary.VB6Label
    Public WithEvents lblDia_022 As VBLibrary.VB6Label
    Public WithEvents lblDia_021 As VBLibrary.VB6Label
    Public WithEvents lblDia_020 As VBLibrary.VB6Label
    Public WithEvents lblDia_019 As VBLibrary.VB6Label
    Public WithEvents lblDia_018 As VBLibrary.VB6Label
    Public WithEvents lblDia_017 As VBLibrary.VB6Label
    Public WithEvents lblDia_016 As VBLibrary.VB6Label
    Public WithEvents lblDia_015 As VBLibrary.VB6Label
    Public WithEvents lblDia_014 As VBLibrary.VB6Label
    Public WithEvents lblDia_013 As VBLibrary.VB6Label
    Public WithEvents lblDia_012 As VBLibrary.VB6Label
    Public WithEvents lblDia_011 As VBLibrary.VB6Label
    Public WithEvents lblDia_010 As VBLibrary.VB6Label
    Public WithEvents lblDia_009 As VBLibrary.VB6Label
    Public WithEvents lblDia_008 As VBLibrary.VB6Label
    Public WithEvents lblDia_007 As VBLibrary.VB6Label
    Public WithEvents lblDia_006 As VBLibrary.VB6Label
    Public WithEvents lblDia_005 As VBLibrary.VB6Label
    Public WithEvents lblDia_004 As VBLibrary.VB6Label
    Public WithEvents lblDia_003 As VBLibrary.VB6Label
    Public WithEvents lblDia_002 As VBLibrary.VB6Label
    Public WithEvents lblDia_001 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_031 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_030 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_029 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_028 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_027 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_026 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_025 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_024 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_023 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_022 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_021 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_020 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_019 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_018 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_017 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_016 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_015 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_014 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_013 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_012 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_011 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_010 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_009 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_008 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_007 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_006 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_005 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_004 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_003 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_002 As VBLibrary.VB6Label
    Public WithEvents lblDiaSemana_001 As VBLibrary.VB6Label
    Public WithEvents lblDia_031 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_031 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_001 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_002 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_003 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_004 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_005 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_006 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_007 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_008 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_009 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_010 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_011 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_012 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_013 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_014 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_015 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_016 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_017 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_018 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_019 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_020 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_021 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_022 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_023 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_024 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_025 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_026 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_027 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_028 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_029 As VBLibrary.VB6Label
    Public WithEvents lblDiaCal_030 As VBLibrary.VB6Label
    Public WithEvents lblCor_000 As VBLibrary.VB6Label
    Public WithEvents lblCor_001 As VBLibrary.VB6Label
    Public WithEvents lblCor_003 As VBLibrary.VB6Label
    Public WithEvents lblCor_002 As VBLibrary.VB6Label
    Public WithEvents lblCor_004 As VBLibrary.VB6Label
    Public WithEvents lblDia_061 As VBLibrary.VB6Label
    Public WithEvents lblDia_060 As VBLibrary.VB6Label
    Public WithEvents lblDia_059 As VBLibrary.VB6Label
    Public WithEvents lblDia_058 As VBLibrary.VB6Label
    Public WithEvents lblDia_057 As VBLibrary.VB6Label
    Public WithEvents lblDia_056 As VBLibrary.VB6Label
    Public WithEvents lblDia_055 As VBLibrary.VB6Label
    Public WithEvents lblDia_054 As VBLibrary.VB6Label
    Public WithEvents lblDia_053 As VBLibrary.VB6Label
    Public WithEvents lblDia_052 As VBLibrary.VB6Label
    Public WithEvents lblDia_051 As VBLibrary.VB6Label
    Public WithEvents lblDia_050 As VBLibrary.VB6Label
    Public WithEvents lblDia_049 As VBLibrary.VB6Label
    Public WithEvents lblDia_048 As VBLibrary.VB6Label
    Public WithEvents lblDia_047 As VBLibrary.VB6Label
    Public WithEvents lblDia_046 As VBLibrary.VB6Label
    Public WithEvents lblDia_045 As VBLibrary.VB6Label
    Public WithEvents lblDia_044 As VBLibrary.VB6Label
    Public WithEvents lblDia_043 As VBLibrary.VB6Label
    Public WithEvents lblDia_042 As VBLibrary.VB6Label
    Public WithEvents lblDia_041 As VBLibrary.VB6Label
    Public WithEvents lblDia_040 As VBLibrary.VB6Label
    Public WithEvents lblDia_039 As VBLibrary.VB6Label
    Public WithEvents lblDia_038 As VBLibrary.VB6Label
    Public WithEvents lblDia_037 As VBLibrary.VB6Label
    Public WithEvents lblDia_036 As VBLibrary.VB6Label
    Public WithEvents lblDia_035 As VBLibrary.VB6Label
    Public WithEvents lblDia_034 As VBLibrary.VB6Label
    Public WithEvents lblDia_033 As VBLibrary.VB6Label
    Public WithEvents lblDia_032 As VBLibrary.VB6Label
    Public WithEvents lblDia_000 As VBLibrary.VB6Label

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        Me.OpRelat = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.OpRelat_000, Me.OpRelat_001})
        Me.chkDia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {Me.chkDia_001, Me.chkDia_002, Me.chkDia_003, Me.chkDia_004, Me.chkDia_005, Me.chkDia_006, Me.chkDia_007, Me.chkDia_008, Me.chkDia_009, Me.chkDia_010, Me.chkDia_011, Me.chkDia_012, Me.chkDia_013, Me.chkDia_014, Me.chkDia_015, Me.chkDia_016, Me.chkDia_017, Me.chkDia_018, Me.chkDia_019, Me.chkDia_020, Me.chkDia_021, Me.chkDia_022, Me.chkDia_023, Me.chkDia_024, Me.chkDia_025, Me.chkDia_026, Me.chkDia_027, Me.chkDia_028, Me.chkDia_029, Me.chkDia_030, Me.chkDia_031})
        Me.lblHorario = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {Me.lblHorario_001, Me.lblHorario_002, Me.lblHorario_003, Me.lblHorario_004, Me.lblHorario_005, Me.lblHorario_006, Me.lblHorario_007, Me.lblHorario_008, Me.lblHorario_009, Me.lblHorario_010, Me.lblHorario_011, Me.lblHorario_012, Me.lblHorario_013, Me.lblHorario_014, Me.lblHorario_015, Me.lblHorario_016, Me.lblHorario_017, Me.lblHorario_018, Me.lblHorario_019, Me.lblHorario_020, Me.lblHorario_021, Me.lblHorario_022, Me.lblHorario_023, Me.lblHorario_024, Me.lblHorario_025, Me.lblHorario_026, Me.lblHorario_027, Me.lblHorario_028, Me.lblHorario_029, Me.lblHorario_030, Me.lblHorario_031})
        Me.lblDia = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {Me.lblDia_030, Me.lblDia_029, Me.lblDia_028, Me.lblDia_027, Me.lblDia_026, Me.lblDia_025, Me.lblDia_024, Me.lblDia_023, Me.lblDia_022, Me.lblDia_021, Me.lblDia_020, Me.lblDia_019, Me.lblDia_018, Me.lblDia_017, Me.lblDia_016, Me.lblDia_015, Me.lblDia_014, Me.lblDia_013, Me.lblDia_012, Me.lblDia_011, Me.lblDia_010, Me.lblDia_009, Me.lblDia_008, Me.lblDia_007, Me.lblDia_006, Me.lblDia_005, Me.lblDia_004, Me.lblDia_003, Me.lblDia_002, Me.lblDia_001, Me.lblDia_031, Me.lblDia_061, Me.lblDia_060, Me.lblDia_059, Me.lblDia_058, Me.lblDia_057, Me.lblDia_056, Me.lblDia_055, Me.lblDia_054, Me.lblDia_053, Me.lblDia_052, Me.lblDia_051, Me.lblDia_050, Me.lblDia_049, Me.lblDia_048, Me.lblDia_047, Me.lblDia_046, Me.lblDia_045, Me.lblDia_044, Me.lblDia_043, Me.lblDia_042, Me.lblDia_041, Me.lblDia_040, Me.lblDia_039, Me.lblDia_038, Me.lblDia_037, Me.lblDia_036, Me.lblDia_035, Me.lblDia_034, Me.lblDia_033, Me.lblDia_032, Me.lblDia_000})
        Me.lblDiaSemana = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {Me.lblDiaSemana_031, Me.lblDiaSemana_030, Me.lblDiaSemana_029, Me.lblDiaSemana_028, Me.lblDiaSemana_027, Me.lblDiaSemana_026, Me.lblDiaSemana_025, Me.lblDiaSemana_024, Me.lblDiaSemana_023, Me.lblDiaSemana_022, Me.lblDiaSemana_021, Me.lblDiaSemana_020, Me.lblDiaSemana_019, Me.lblDiaSemana_018, Me.lblDiaSemana_017, Me.lblDiaSemana_016, Me.lblDiaSemana_015, Me.lblDiaSemana_014, Me.lblDiaSemana_013, Me.lblDiaSemana_012, Me.lblDiaSemana_011, Me.lblDiaSemana_010, Me.lblDiaSemana_009, Me.lblDiaSemana_008, Me.lblDiaSemana_007, Me.lblDiaSemana_006, Me.lblDiaSemana_005, Me.lblDiaSemana_004, Me.lblDiaSemana_003, Me.lblDiaSemana_002, Me.lblDiaSemana_001})
        Me.lblDiaCal = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {Me.lblDiaCal_031, Me.lblDiaCal_001, Me.lblDiaCal_002, Me.lblDiaCal_003, Me.lblDiaCal_004, Me.lblDiaCal_005, Me.lblDiaCal_006, Me.lblDiaCal_007, Me.lblDiaCal_008, Me.lblDiaCal_009, Me.lblDiaCal_010, Me.lblDiaCal_011, Me.lblDiaCal_012, Me.lblDiaCal_013, Me.lblDiaCal_014, Me.lblDiaCal_015, Me.lblDiaCal_016, Me.lblDiaCal_017, Me.lblDiaCal_018, Me.lblDiaCal_019, Me.lblDiaCal_020, Me.lblDiaCal_021, Me.lblDiaCal_022, Me.lblDiaCal_023, Me.lblDiaCal_024, Me.lblDiaCal_025, Me.lblDiaCal_026, Me.lblDiaCal_027, Me.lblDiaCal_028, Me.lblDiaCal_029, Me.lblDiaCal_030})
        Me.lblCor = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {Me.lblCor_000, Me.lblCor_001, Me.lblCor_003, Me.lblCor_002, Me.lblCor_004})
        MyBase.ObjectIsInitializing = False
    End Sub

End Class
