' Declares the member fields of a Windows Forms form as a designer-generated partial class. The
' fields hold a text box, labels and picture boxes for expected versus read module serial numbers,
' per-channel comparator readings and thresholds, comparator indicators, and DAC values with their
' descriptions, plus a few private state fields. Implementing seven interfaces obliges the class
' to supply every member of each one. Each Friend WithEvents control field is Nothing until an
' instance is assigned, and assigning one attaches any handlers declared with Handles clauses for
' it.
#Region "Imports"

Imports System.Windows.Forms
Imports ACU_Controls.Interlocks
Imports ACU_Controls.Formatting
Imports ShowMsg
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Timers.Timer
Imports System.Exception
Imports ACU_Controls.Status
Imports ACU_Controls.QRCodeEncoder
Imports ACU_Controls.pdfDocumentCreation
Imports System.Runtime.InteropServices
Imports System.ComponentModel

#End Region

Namespace Power_Config_Advanced

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_AIM_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Serial-number group: a single editable text box holds the expected value, while labels
    ''' suffixed 01 to 04 show the read values, so an edit goes through the text box and a reading
    ''' goes to a label.
    ''' </summary>
    Friend WithEvents tbo_ComparatorExpectedModuleSN01 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ExpectedModuleSN As System.Windows.Forms.Label
    Friend WithEvents lbl_ReadModuleSN As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorReadModuleSN04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorReadModuleSN02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorReadModuleSN03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorReadModuleSN01 As System.Windows.Forms.Label
    ''' <summary>
    ''' Comparator labels come in sets of four per channel, with suffixes 04 down to 01: negative
    ''' threshold, unfiltered input, filtered input and positive threshold. A channel is addressed
    ''' by its two-digit suffix, so adding a channel means adding all four labels with a matching
    ''' suffix.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorUnfilteredInputValue04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorFilteredInputValue04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue04 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorUnfilteredInputValue03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorFilteredInputValue03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue03 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorUnfilteredInputValue02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorFilteredInputValue02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue02 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue01 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorUnfilteredInputValue01 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorFilteredInputValue01 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue01 As System.Windows.Forms.Label
    ''' <summary>
    ''' Channel 05 differs from 01 to 04: it has unfiltered and filtered input labels and an ON
    ''' threshold label, but no separate positive and negative threshold labels.
    ''' </summary>
    Friend WithEvents lbl_ComparatorUnfilteredInputValue05 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorFilteredInputValue05 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorONThresholdMeasured05 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each section is built from a headline label paired with a rect label, one pair for
    ''' comparators and one for serial numbers.
    ''' </summary>
    Friend WithEvents lbl_ComparatorsHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorsRect As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialNumbersHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialNumbersRect As System.Windows.Forms.Label
    ''' <summary>
    ''' Three picture boxes whose names cover the three possible orderings of the ON and OFF values:
    ''' equal, OFF greater, or ON greater.
    ''' </summary>
    Friend WithEvents pb_On_equal_Off As System.Windows.Forms.PictureBox
    Friend WithEvents pb_Off_greater_On As System.Windows.Forms.PictureBox
    Friend WithEvents pb_On_greater_Off As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_DAC1Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC2Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC3Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC4Desc As System.Windows.Forms.Label
    ''' <summary>
    ''' Ten comparator labels with the suffix _1. Declaration order has no effect in VB, so 02
    ''' following 03 changes nothing at runtime.
    ''' </summary>
    Friend WithEvents lbl_Comparator10_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator09_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator08_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator07_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator06_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator05_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator04_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator02_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator03_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Comparator01_1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each of the four DAC value labels has a matching Desc label and a Desc2 label with the same
    ''' digit.
    ''' </summary>
    Friend WithEvents lbl_DAC4 As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC3 As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC1 As System.Windows.Forms.Label
    Friend WithEvents pb_ModuleImage As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_DAC1Desc2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The second description label for DAC2 is named Label4lbl_DAC2Desc2, so any code that refers
    ''' to it must use exactly this name rather than the lbl_DAC2Desc2 pattern used by the other
    ''' three.
    ''' </summary>
    Friend WithEvents Label4lbl_DAC2Desc2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC3Desc2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DAC4Desc2 As System.Windows.Forms.Label
    Friend WithEvents pb_DACs As System.Windows.Forms.PictureBox

#Region "Variables / Types"

    ''' <summary>
    ''' As a Boolean field, it holds False from construction until code sets it.
    ''' </summary>
    Private bFormCompletelyLoaded As Boolean                                    'bFormCompletelyLoaded used to check if form is completely loaded.

    ''' <summary>
    ''' As an Integer field, it starts at 0 when the form is constructed.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer                               ' iSkipTimerExecutionCounter used to count timer executions to enable a waiting mechanism to avoid situations with too less time

    Private strctModulePosition As strct_USIModuleNbrModuleActive               ' strctModulePosition used as instance of structure strct_USIModuleNbrModuleActive
    ''' <summary>
    ''' As a Const, the value 24 is fixed at compile time, so changing it affects every use on the
    ''' next build and cannot be altered while the program runs.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 24                    ' ciNumberOfModuleInterlocks is a constant used as number of module interlocks

    ' Digital supply
    ' Analog supply

    ' Digital supply
    ' Analog supply

#End Region

End Class
End Namespace
