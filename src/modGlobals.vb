''' <summary>
''' Holds the program's shared data model and settings: record structures for each kind of command,
''' fixed-size public arrays that hold those records by command index, constant index ranges and
''' parameter limits that bound them, and mutable flags shared between forms and command handlers.
''' Each array's upper bound equals its matching *_INDEX_MAX constant, so an index checked against
''' that range can be used directly as a subscript. Slots below the matching *_INDEX_MIN are
''' allocated but lie outside the range. Module-level values persist for the life of the program and
''' any code can change them.
''' </summary>
Module modGlobals

  ''' <summary>
  ''' Region given by a start position, a width and a height; csgRecord holds two of these, and the
  ''' CSG_CSG_* and CSG_DSA_* limits below are named to match its csgBox and dsaBox.
  ''' </summary>
  Structure box
    Dim start As Short
    Dim width As Short
    Dim height As Short
  End Structure

  Structure triggerCommandRecord
    Dim bInTriggerStringCmd As Boolean
    ''' <summary>
    ''' A negTrigRecord is a structure, so it is embedded by value and assigning a
    ''' triggerCommandRecord copies these nested fields rather than sharing them.
    ''' </summary>
    Dim ntRecord As negTrigRecord
    Dim triggerLen As Short
    Dim triggerType As Short
    Dim logoIndex As Short
    Dim bAuxTrigger As Boolean
    ''' <summary>
    ''' A newly declared record starts at 0 here, which is ttNone.
    ''' </summary>
    Dim ttTriggerType As enumTriggerType
  End Structure

  Structure csgRecord
    Dim trigger As String
    Dim auxTrigger As String
    Dim mode As Short
    Dim bReplace As Boolean
    Dim bShapeColor As Boolean
    Dim bTextColor As Boolean
    Dim type As Short
    Dim graphic As Short
    Dim attributes As Short
    Dim csgBox As box
    Dim dsaBox As box
  End Structure

  Structure negTrigRecord
    Dim trigger As String
    Dim bReplace As Boolean
    Dim suspendCount As Short
    Dim featureMask As Short
    Dim delayMask As Short
  End Structure

  Structure cgRecord
    Dim behavior As Short
    Dim justification As Short
    Dim location As Short
    Dim duplicate As Short
    Dim mode As Short
    Dim FileName As String
    Dim trigger As String
    Dim printSpeed As Short
  End Structure

  Structure rcgRecord
    Dim FileName As String
    Dim totalEnable As Boolean
    Dim totalText As String
    Dim totalAmt As String
    Dim totalGreaterThan As Boolean
    Dim preceedCharIgnore As Short
    Dim dollarSignPresent As Boolean
    Dim timeDateEnable As Boolean
    Dim timeDateType As Short
    Dim timeAM_PM As Boolean
    Dim everyOtherDayTxt As String
    Dim eod_oddDay As Boolean
    Dim startDateTxt As String
    Dim endDateTxt As String
    Dim rcgValid As Boolean
    Dim printSpeed As Short
  End Structure

  Structure fcgRecord
    Dim FileName As String
    Dim totalEnable As Boolean
    Dim totalType As Short
    Dim depBalEnable As Boolean
    Dim dollarSignPresent As Boolean
    Dim depBalType As Short
    Dim depositAmt As String
    Dim balanceAmt As String
    Dim depGreaterThan As Boolean
    Dim balGreaterThan As Boolean
    Dim timeDateEnable As Boolean
    Dim timeDateType As Short
    Dim timeAM_PM As Boolean
    Dim everyOtherDayTxt As String
    Dim eod_oddDay As Boolean
    Dim startDateTxt As String
    Dim endDateTxt As String
    Dim fcgValid As Boolean
    Dim printSpeed As Short
  End Structure

  Structure legacyColorRecord
    Dim trigger As String
  End Structure

  Structure legacyLogoRecord
    Dim s As Short
    Dim p As Short
    Dim r As Short
    Dim t As Short
    Dim printSpeed As Short
    Dim maxTopMargin As Short
    Dim maxBottomText As Short
    Dim minBottomMargin As Short
    Dim minLeapfrogMargin As Single
    Dim sides As Short
  End Structure

  ''' <summary>
  ''' VB bounds are inclusive, so cgItem(239) has elements 0 to 239, matching CG_INDEX_MAX 239. RCG
  ''' and FCG share the range 138 to 237 but keep separate arrays. lcItem's range 192 to 255 leaves
  ''' elements 0 to 191 unused by that range.
  ''' </summary>
  Public cgItem(239) As cgRecord
  Public rcgItem(237) As rcgRecord
  Public fcgItem(237) As fcgRecord
  Public csgItem(121) As csgRecord
  Public lcItem(255) As legacyColorRecord
  Public ntItem(127) As negTrigRecord

  ' Logo record consists of S, P, R, T fields and an associated print speed.
  Public topLogoRecord As legacyLogoRecord
  Public bottomLogoRecord As legacyLogoRecord
  Public watermarkLogoRecord As legacyLogoRecord
  Public ribbonLogoRecord As legacyLogoRecord
    ' HB: high byte  LB: low byte
    ' HB bit0: Topmark (Legacy File Format)
    Public Const MMatTOP As Short = 1
    ' HB bit1: Midmark
    Public Const MMatMID As Short = 2
    ' HB bit2: Bottom 
    Public Const MMatBOT As Short = 4
  ''' <summary>
  ''' 192 + 56 is 248, binary 11111000, so the three bits MMatTOP, MMatMID and MMatBOT are all clear
  ''' in this default.
  ''' </summary>
  Public Const MMDEF As Short = 192 + 56
  ''' <summary>
  ''' Both variables are Byte, because in VB.NET one As clause applies to every name in the list.
  ''' </summary>
  Public bytLegacyOptionsLB, bytLegacyOptionsHB As Byte

  ''' <summary>
  ''' 128 + 16 is 144, setting bits 4 and 7; CUTDEF 111 has both of those bits clear, so 111 And 144
  ''' gives 0.
  ''' </summary>
  Public Const CUTbfBL As Short = 128 + 16      ' cut before logo line
  Public Const CUTDEF As Short = 111            ' default: no cut before logo line

  ' Legacy top logo parameters (from rcg command).
  Public Const TL_PARAM_S As Short = 42 + 8     ' scale
  Public Const TL_PARAM_S_OFFSET As Short = 100 ' offset
  Public Const TL_PARAM_P As Short = 16 * 3     ' pitch

  Public Const BL_PARAM_S As Short = 40 + 8     ' scale
  Public Const BL_PARAM_P As Short = 160        ' pitch

  ' Legacy watermark logo parameters (from rcg command).
  Public Const WM_PARAM_S As Short = 42 + 8     ' scale
  Public Const WM_PARAM_R As Short = 25         ' offset default
  Public Const WM_SHADE_VAL As Short = 70       ' data entry

  ' Special ribbon logo (RL) parameters.
  Public Const RL_PARAM_S As Short = 1
  Public Const RL_PARAM_R As Short = 7
  Public Const RL_PARAM_T As Short = 1

  ' Logo parameter limits.
  Public Const TL_PARAM_S_MIN As Short = -6 * 16 - 3
  Public Const TL_PARAM_S_MAX As Short = 10 * 16 - 6
  Public Const TL_PARAM_P_MIN As Short = 0
  Public Const TL_PARAM_P_MAX As Short = 254

  ''' <summary>
  ''' The defaults BL_PARAM_S 48 and BL_PARAM_P 160 fall inside these limits.
  ''' </summary>
  Public Const BL_PARAM_S_MIN As Short = 1
  Public Const BL_PARAM_S_MAX As Short = 255
  Public Const BL_PARAM_P_MIN As Short = 0
  Public Const BL_PARAM_P_MAX As Short = 255

  ''' <summary>
  ''' The defaults WM_PARAM_S 50 and WM_PARAM_R 25 fall inside these limits.
  ''' </summary>
  Public Const WM_PARAM_S_MIN As Short = 1
  Public Const WM_PARAM_S_MAX As Short = 254
  Public Const WM_PARAM_R_MIN As Short = 1
  Public Const WM_PARAM_R_MAX As Short = 255

  ''' <summary>
  ''' The defaults RL_PARAM_S 1 and RL_PARAM_R 7 fall inside these limits.
  ''' </summary>
  Public Const RL_PARAM_S_MIN As Short = 1
  Public Const RL_PARAM_S_MAX As Short = 254
  Public Const RL_PARAM_R_MIN As Short = 1
  Public Const RL_PARAM_R_MAX As Short = 255

  ' Miscellaneous legacy bounds.
  Public Const TRIG_STRING_LEN_MIN As Short = 1
  Public Const TRIG_STRING_LEN_MAX As Short = 23

  Public Const CSG_DSA_START_MIN As Short = 0
  ''' <summary>
  ''' Each start maximum is one less than the matching width maximum (43 against 44, 55 against 56),
  ''' so a zero-based start of 43 still leaves room for a width of 1.
  ''' </summary>
  Public Const CSG_DSA_START_MAX_STD As Short = 43
  Public Const CSG_DSA_START_MAX_CMP As Short = 55

  Public Const CSG_DSA_WIDTH_MIN As Short = 1
  Public Const CSG_DSA_WIDTH_MAX_STD As Short = 44
  Public Const CSG_DSA_WIDTH_MAX_CMP As Short = 56

  Public Const CSG_DSA_HEIGHT_MIN As Short = 1
  Public Const CSG_DSA_HEIGHT_MAX As Short = 100

  Public Const CSG_CSG_START_MIN As Short = 0
  Public Const CSG_CSG_START_MAX_STD As Short = 43
  Public Const CSG_CSG_START_MAX_CMP As Short = 55

  Public Const CSG_CSG_WIDTH_MIN As Short = 1
  Public Const CSG_CSG_WIDTH_MAX_STD As Short = 44
  Public Const CSG_CSG_WIDTH_MAX_CMP As Short = 56

  ''' <summary>
  ''' The CSG height floor is 3, while the DSA height floor is 1.
  ''' </summary>
  Public Const CSG_CSG_HEIGHT_MIN As Short = 3
  Public Const CSG_CSG_HEIGHT_MAX As Short = 50

  Public Const CSG_CSG_START_DEF As Short = 15
  Public Const CSG_CSG_WIDTH_DEF As Short = 15
  ''' <summary>
  ''' Each ILLEGAL value sits one step outside its valid range: start -1 below 0, width 0 below 1,
  ''' CSG height 2 below 3 and DSA height 0 below 1. It can therefore mark an unset field without
  ''' clashing with a legal value.
  ''' </summary>
  Public Const CSG_CSG_START_ILLEGAL As Short = -1
  Public Const CSG_CSG_WIDTH_ILLEGAL As Short = 0
  Public Const CSG_CSG_HEIGHT_ILLEGAL As Short = 2
  Public Const CSG_DSA_START_ILLEGAL As Short = -1
  Public Const CSG_DSA_WIDTH_ILLEGAL As Short = 0
  Public Const CSG_DSA_HEIGHT_ILLEGAL As Short = 0
  Public Const CSG_CSG_HEIGHT_FUDGE As Short = 2

  ''' <summary>
  ''' 240 to 244 lie above CG_INDEX_MAX 239, outside cgItem's bounds. BL_INDEX_MIN to BL_INDEX_MAX,
  ''' 128 to 137, is the low end of the CG range, just below RCG_INDEX_MIN 138.
  ''' </summary>
  Public Const LEGACY_TOP As Short = 240
  Public Const BL_INDEX_MIN As Short = 128
  Public Const BL_INDEX_MAX As Short = 137
  Public Const LEGACY_WATERMARK As Short = 241
  Public Const LEGACY_RIBBON As Short = 242
  Public Const LEGACY_WATERMARKLOGO As Short = 244

  Public Const CSG_INDEX_MIN As Short = 16
  Public Const CSG_INDEX_MAX As Short = 121
  Public Const CG_INDEX_MIN As Short = 128
  Public Const CG_INDEX_MAX As Short = 239
  Public Const RCG_INDEX_MIN As Short = 138
  Public Const RCG_INDEX_MAX As Short = 237
  Public Const FCG_INDEX_MIN As Short = 138
  Public Const FCG_INDEX_MAX As Short = 237
  Public Const LOGO_INDEX_MIN As Short = 0
  Public Const LOGO_INDEX_MAX As Short = 255
  Public Const LC_INDEX_MIN As Short = 192
  Public Const LC_INDEX_MAX As Short = 255
  Public Const NT_INDEX_MIN As Short = 64
  Public Const NT_INDEX_MAX As Short = 127
  Public Const NT_SUSPEND_COUNT_MIN As Short = 1
  Public Const NT_SUSPEND_COUNT_MAX As Short = 64
  ''' <summary>
  ''' Each mask is a distinct single bit (1, 2, 4, 8, 16, 128), so they combine with Or and test
  ''' with And independently. For example, NT_TL_MASK Or NT_WM_MASK is 10.
  ''' </summary>
  Public Const NT_TL_MASK As Short = 2
  Public Const NT_BL_MASK As Short = 1
  Public Const NT_MM_MASK As Short = 4
  Public Const NT_WM_MASK As Short = 8
  Public Const NT_TRIGGER_MASK As Short = 16
  Public Const NT_REPLACE_MASK As Short = 128
  Public Const CSG_TYPE3_TRIGGER As String = "Attribute Trigger"

  Public gbSkipTT3InfoBox As Boolean

  Public Const LOGO_SPEED_MIN As Short = 21
  Public Const LOGO_SPEED_MAX As Short = 100

  Public Const COMM_TYPE_RS232 As Integer = 1
  Public Const COMM_TYPE_USB As Integer = 2
  ''' <summary>
  ''' Starts as COMM_TYPE_USB, 2, until reassigned.
  ''' </summary>
  Public gCurrentCommType As Integer = COMM_TYPE_USB

  Public Const DOWNLOAD_UTILITY_FILE_NAME As String = "posdl.exe"
  Public Const DOWNLOAD_UTILITY_FILE_NAME_USB As String = "posdlpc.exe"
  Public Const DOWNLOAD_CFG_FILE_NAME As String = "cfgDLall.txt"
  Public Const DOWNLOAD_MASTER_CFG_FILE_NAME As String = "cfgDLREZ.txt"
  Public Const DOWNLOAD_STATUS_FILE_NAME As String = "ReceiptWare_DL_Stat.txt"
  Public Const DOWNLOAD_APP_TITLE As String = "posdl"
  Public Const DOWNLOAD_STATUS_OK_MSG As String = "Download Ok"

  Public Const ID_DOWNLOAD_TEST As Short = 1                  ' item 1
  Public Const ID_SAMPLE_RECEIPT As Short = 2                 ' item 2
  Public Const ID_PDA_PREP As Short = 3                       ' item 3
  Public Const ID_MANUAL As Short = 4                         ' item 4

  Public Const TARGET_PDA As String = "PDA"
  Public Const TARGET_PC As String = "PC"

  Public Const CSG_HOT_SPOT As Short = 25

  Public gbTBNoReentry As Boolean

  Public Const gstrAppName As String = "ARIVE\easy"

  Public Const FORM_LEFT_DEFAULT As Short = 10
  Public Const FORM_TOP_DEFAULT As Short = 10

  Public condGraphicsExist As Boolean = False

  ' These variables should match those used by the firmware.
  Public Const PT_NO_CHANGE As Short = 250
  Public Const PT_TYPE0 As Short = 0
  Public Const PT_TYPE1 As Short = 1
  Public Const PT_TYPE2 As Short = 2
  Public Const PT_TYPE3 As Short = 3
  Public Const PT_TYPE4 As Short = 4
  Public Const PT_TYPE5 As Short = 5
  Public gintPaperType As Short


  ''' <summary>
  ''' A single shared instance, created when the module's fields are initialized, so every caller
  ''' works with the same form and the selections it holds.
  ''' </summary>
  Friend formDateTimeFormat As New frmDateTimeFormat
  Public timeFormatSelection As Short = 1
  Public dateFormatSelection As Short = 1
  Public timeDateFormatPlacementSelection As Short = 1
  Public timePreceedingChars As String = "0"
  Public datePreceedingChars As String = "0"

  ''' <summary>
  ''' Ten entries, the same count as BL_INDEX_MIN to BL_INDEX_MAX. CStr(False) stores the text
  ''' "False", so readers must compare strings or convert with CBool rather than treat entries as
  ''' Boolean.
  ''' </summary>
  Public bottomLogoSelected() As String = {CStr(False), CStr(False), CStr(False), CStr(False), CStr(False), CStr(False), CStr(False), CStr(False), CStr(False), CStr(False)}
  Public bottomLogoFilename() As String = {"", "", "", "", "", "", "", "", "", ""}
  ''' <summary>
  ''' These flags and indices are module-level, so they keep their values between calls until code
  ''' reassigns them; they start at False or 0.
  ''' </summary>
  Public thisCmdIsATest As Boolean = False
  Public thisCmdIsAScan As Boolean = False
  Public needRCGIndex As Boolean = False
  Public upcomingRCGScanID As Short = 0
  Public needFCGIndex As Boolean = False
  Public upcomingFCGScanID As Short = 0
  Public nextCmdIsBLPrintSpeed As Boolean = False
  Public currentRCGIndex As Short = 0
  Public currentFCGIndex As Short = 0

  Public financial_version As Boolean = True

  Public version As String = "1.5.09"


  Public demo_version As Boolean = False
  Public demo_days As Integer = 150
  Public demo_fixed As Boolean = False
  Public timebomb_year As Integer = 2004
  Public timebomb_month As Integer = 4
  Public timebomb_day As Integer = 2

  Public splashScreenTimeInMilliseconds As Integer = 1000

  ''' <summary>
  ''' Only ttNone is given a value and the rest count upward from it, so ttConditionalGraphics is 1
  ''' and ttDelayed is 5.
  ''' </summary>
  Public Enum enumTriggerType
    ttNone = 0
    ttConditionalGraphics
    ttConditionalSurroundGraphics
    ttNegative
    ttLegacyColor
    ttDelayed
  End Enum


End Module
