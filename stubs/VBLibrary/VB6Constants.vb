' Stands in for the enumerations of the VB6 migration run-time (VBRUN, MSFlexGridLib, MSMask,
' MSComctlLib and the VB6 style constants) that the migrated designers and code name.
' Several spellings of one value exist because the converted files use them all.
Namespace Global.VBLibrary

    Public Enum VB6BackStyleConstants
        Transparent = 0
        vbTransparent = 0
        VB6Transparent = 0
        ccTransparent = 0
        VB6BackStyleTransparent = 0
        VB6BackTransparent = 0
        VB6BS_Transparent = 0
        VB6TransparentBackStyle = 0
        vb6BSTransparent = 0
        trvbTransparent = 0
        ssBSTransparent = 0
        Opaque = 1
        vbOpaque = 1
    End Enum

    Public Enum VB6BorderStyleConstants
        None = 0
        vbBSNone = 0
        FixedSingle = 1
        vbFixedSingle = 1
        vb6FixedSingle = 1
        VB6BS_FixedSingle = 1
        VB6BorderStyleFixedSingle = 1
        VB6Fixed = 1
        ccFixedSingle = 1
        Fixed_Single = 1
        BorderFixedSingle = 1
        OpaqueBorder = 1
        trvbFixedSingle = 1
        vbBSFixedSingle = 1
        VB6bsFixedSingle = 1
        vbBSSolid = 1
        vbBSSingle = 1
        ssBSSingle = 1
        Solid = 1
    End Enum

    Public Enum VB6AppearanceConstants
        Flat = 0
        vbFlat = 0
        VB6Flat = 0
        ccFlat = 0
        vb2D = 0
        vbAppearFlat = 0
        VB6AppearanceFlat = 0
        VB6None = 0
        ThreeD = 1
        vb3D = 1
    End Enum

    ''' VB6's global mouse pointer constants; the other VB constants come from Microsoft.VisualBasic.
    Public Module Constants
        Public Const vbDefault As VBRUN.MousePointerConstants = VBRUN.MousePointerConstants.vbDefault
        Public Const vbArrow As VBRUN.MousePointerConstants = VBRUN.MousePointerConstants.vbArrow
        Public Const vbHourglass As VBRUN.MousePointerConstants = VBRUN.MousePointerConstants.vbHourglass
    End Module

    Namespace VBRUN
        Public Enum MousePointerConstants
            vbDefault = 0
            vbArrow = 1
            VB6Arrow = 1
            vbCrosshair = 2
            vbIbeam = 3
            vbHourglass = 11
            VB6Hourglass = 11
        End Enum
        Public Enum AlignConstants
            vbAlignNone = 0
            vbAlignTop = 1
            VB6AlignTop = 1
            AlignTop = 1
            vbAlignBottom = 2
            vbAlignLeft = 3
            vbAlignRight = 4
        End Enum
        Public Enum AlignmentConstants
            vbLeftJustify = 0
            vbRightJustify = 1
            vbCenter = 2
        End Enum
        Public Enum ButtonConstants
            vbButtonStandard = 0
            vbButtonGraphical = 1
        End Enum
        Public Enum CheckBoxConstants
            vbUnchecked = 0
            vbChecked = 1
            vbGrayed = 2
        End Enum
        Public Enum ComboBoxConstants
            vbComboDropdown = 0
            vbComboSimple = 1
            vbComboDropdownList = 2
        End Enum
        Public Enum FormBorderStyleConstants
            vbBSNone = 0
            vbFixedSingle = 1
            FixedSingle = 1
            VB6FixedSingle = 1
            vbSizable = 2
            vbFixedDouble = 3
            cbxFixedDouble = 3
            vbFixedToolWindow = 4
            vbSizableToolWindow = 5
        End Enum
        Public Enum FormShowConstants
            vbModeless = 0
            vbModal = 1
        End Enum
        ''' <summary>
        ''' VB6 also defines vbPoints 2 and vbCharacters 4 to vbCentimeters 7, which have no member
        ''' here, though those values still fit the enum.
        ''' </summary>
        Public Enum ScaleModeConstants
            vbUser = 0
            vbTwips = 1
            vbPixels = 3
            VB6Pixels = 3
        End Enum
        Public Enum ScrollBarConstants
            vbSBNone = 0
            vbHorizontal = 1
            vbVertical = 2
            vbBoth = 3
        End Enum
        Public Enum FormStartPosition
            vbStartUpManual = 0
            vbStartUpOwner = 1
            vbStartUpScreen = 2
            vbStartUpWindowsDefault = 3
        End Enum
        Public Enum DialogResult
            vbOK = 1
            vbCancel = 2
            vbAbort = 3
            vbRetry = 4
            vbIgnore = 5
            vbYes = 6
            vbNo = 7
        End Enum
        Public Enum QueryUnloadConstants
            vbFormControlMenu = 0
            vbFormCode = 1
            vbAppWindows = 2
            vbAppTaskManager = 3
            vbFormMDIForm = 4
            vbFormOwner = 5
        End Enum
    End Namespace

    Namespace MSFlexGridLib
        Public Enum AlignmentSettings
            flexAlignLeftTop = 0
            flexAlignLeftCenter = 1
            flexAlignLeftBottom = 2
            flexAlignCenterTop = 3
            flexAlignCenterCenter = 4
            flexAlignCenterBottom = 5
            flexAlignRightTop = 6
            flexAlignRightCenter = 7
            flexAlignRightBottom = 8
            flexAlignGeneral = 9
        End Enum
        Public Enum AllowUserResizeSettings
            flexResizeNone = 0
            flexResizeColumns = 1
            flexResizeRows = 2
            flexResizeBoth = 3
        End Enum
        Public Enum AppearanceSettings
            flexFlat = 0
            flex3D = 1
        End Enum
        Public Enum BorderStyleSettings
            flexBorderNone = 0
            flexBorderSingle = 1
        End Enum
        Public Enum FocusRectSettings
            flexFocusNone = 0
            flexFocusLight = 1
            flexFocusHeavy = 2
        End Enum
        Public Enum GridLineSettings
            flexGridNone = 0
            flexGridFlat = 1
            flexGridInset = 2
            flexGridRaised = 3
        End Enum
        Public Enum HighLightSettings
            flexHighlightNever = 0
            flexHighlightAlways = 1
            flexHighlightWithFocus = 2
        End Enum
        Public Enum MergeCellsSettings
            flexMergeNever = 0
            flexMergeFree = 1
            flexMergeRestrictRows = 2
            flexMergeRestrictColumns = 3
            flexMergeRestrictAll = 4
        End Enum
        Public Enum ScrollBarsSettings
            flexScrollBarNone = 0
            flexScrollBarHorizontal = 1
            flexScrollBarVertical = 2
            flexScrollVertical = 2
            flexScrollBarBoth = 3
        End Enum
        Public Enum SelectionModeSettings
            flexSelectionFree = 0
            flexSelectionByRow = 1
            flexSelectionByColumn = 2
        End Enum
    End Namespace

    Namespace MSMask
        Public Enum ClipModeConstants
            mskIncludeLiterals = 0
            mskExcludeLiterals = 1
            ExcludeLiterals = 1
            vb6ExcludeLiterals = 1
            trvbExcludeLiterals = 1
        End Enum
    End Namespace

    Namespace MSComctlLib
        Public Enum LabelEditConstants
            tvwAutomatic = 0
            tvwManual = 1
        End Enum
        ''' <summary>
        ''' Only two of VB6's eight tree styles are named here; VB6's values 1 to 6 fit the enum but
        ''' have no member.
        ''' </summary>
        Public Enum TreeStyleConstants
            tvwTextOnly = 0
            tvwTreelinesPlusMinusPictureText = 7
        End Enum
    End Namespace

End Namespace
