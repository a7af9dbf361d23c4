' Declares the fields of a Windows Form for a module configuration screen that also fills several
' interlock, module-name and configuration-sending interfaces. The fields hold controls in groups:
' offset correction for three power stages, general offset correction of output voltage and
' current, the actual HV DC link voltage, a USI high speed return channel tab with upper and lower
' word pickers, and a set values tab for the HV DC link voltage and a PWM value jump. The
' remaining fields keep a fixed interlock count and per-form state for timer skipping and module
' position.
Imports System
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Runtime.Remoting.Messaging
Imports NationalInstruments
Imports System.Windows.Forms.Control
Imports System.ComponentModel

Namespace Power_Config_Advanced
''' <summary>This is the class for "Gamma t Jump 7-0".</summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_Gamma_t_Jump_7_0
    Inherits System.Windows.Forms.Form
	Implements IInterlockNotPending
	Implements IInterlockNotMemorized
	Implements Iplst_AllInterlockTexts    'string list for error messages
	Implements IpsModuleName     'for progress string
	Implements Ichk_AddConfigurationToParameters     'flag for exit of configuration for parameter worksheet
	Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
	Implements ISendModuleConfiguration

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents, so any method with a Handles clause on this field is attached
    ''' automatically, and reassigning the field moves those handlers to the new control; the same
    ''' holds for every control field below.
    ''' </summary>
    Friend WithEvents chk_FSP061_OffsetCorrectionPowerStages_LiveView As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The three power stage labels each sit next to a matching _Desc label, and all four share the
    ''' single live-view checkbox above.
    ''' </summary>
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage03 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage02 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage01 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage03_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage02_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage01_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStages As System.Windows.Forms.Label
    ''' <summary>
    ''' The DC link voltage and general offset groups each have their own live-view checkbox,
    ''' headline and _Rect label, so each group can be toggled on its own.
    ''' </summary>
    Friend WithEvents lbl_FSP063_ActualValue_HV_DCLinkVoltage As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent As System.Windows.Forms.Label
    Friend WithEvents chk_FSP063_ActualValue_HV_DCLinkVoltage_LiveView As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FSP062_OffsetCorrectionGeneral_LiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP063_VoltageDCLinkLowerHalf_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP063_ActualValue_HV_DCLinkVoltage_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP063_ActualValue_HV_DCLinkVoltage_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_Rect As System.Windows.Forms.Label
    ''' <summary>
    ''' Separate write buttons exist for the interlock configuration and for the USI high speed
    ''' configuration, so each writes only its own set of settings into the module RAM.
    ''' </summary>
    Friend WithEvents btn_WriteInterlockConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents TabUSIHighSpeedConfiguration As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Upper and lower word pickers come as a pair for one return channel, so a change to one
    ''' normally has to be matched by the other.
    ''' </summary>
    Friend WithEvents muxc_USIHighSpeedReturnChannel_LowerWord As ACU_Controls.MuxControl
    Friend WithEvents muxc_USIHighSpeedReturnChannel_UpperWord As ACU_Controls.MuxControl
    Friend WithEvents lbl_USIHighSpeedReturnChannel_Line As System.Windows.Forms.Label
    Friend WithEvents lbl_HighSpeedTransferChannels As System.Windows.Forms.Label
    Friend WithEvents lbl_USIHighSpeedReturnChannel_LowerWord As System.Windows.Forms.Label
    Friend WithEvents btn_USIHighSpeedReturnChannel As System.Windows.Forms.Button
    Friend WithEvents lbl_USIHighSpeedReturnChannel_UpperWord As System.Windows.Forms.Label
    Friend WithEvents btn_WriteUSIHighSpeedConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_HighSpeedTransferChannel_Frame As System.Windows.Forms.Label
    Friend WithEvents lbl_HideButtons As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStages_Rect As System.Windows.Forms.Label
    Friend WithEvents TabSetValues As System.Windows.Forms.TabPage
    Friend WithEvents lbl_FSP072_SetValue_HVDCLinkVoltage_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValues_Headline As System.Windows.Forms.Label
    Friend WithEvents btn_FSP073_SendPwmValueJump As System.Windows.Forms.Button
    Friend WithEvents btn_FSP072_SendSetValue_HVDCLinkVoltage As System.Windows.Forms.Button
    ''' <summary>
    ''' A TextBox holds only text, so the set value typed here has to be converted to a number
    ''' before the send button can pass it on; the PWM jump box below works the same way.
    ''' </summary>
    Friend WithEvents tbo_FSP072_SetValue_HVDCLinkVoltage As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FSP073_PwmValueJump As System.Windows.Forms.TextBox
    Friend WithEvents lbl_FSP073_PwmValueJump_Unit As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP072_SetValue_HVDCLinkVoltage_Unit As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValues_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP073_PwmValueJump As System.Windows.Forms.Label

#Region "Constant Definitions and Text Strings for Buttons / Main Menu Items / Debugger Messages / Status Messages"
    ''' <summary>
    ''' A Const is fixed when compiled and copied into every place that uses it, so changing the
    ''' count takes a rebuild of this class.
    ''' </summary>
    Const ciNumberOfModuleInterlocks As Int32 = 80

    ''' <summary>
    ''' Class-level Dim is Private and an Int32 starts at 0, so no executions are skipped until a
    ''' value is assigned after load.
    ''' </summary>
    Dim iSkipTimerExecutionCounter As Int32    'count how many timer executions shall be skipped after formload
    ''' <summary>
    ''' Class-level Dim makes this Private, so only this form's own code reads or sets the module
    ''' position.
    ''' </summary>
    Dim strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive    'limit of sub module number
#End Region

End Class
End Namespace
