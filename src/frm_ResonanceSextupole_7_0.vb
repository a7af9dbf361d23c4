Imports System.Data.SqlClient
Imports NationalInstruments.NI4882
Imports Power_Config_Advanced.mod_CommunicationProtocol
Imports System.ComponentModel
Imports Power_Config_Advanced.mod_Parameters
Imports Power_Config_Advanced.mod_ModuleNbr_ModuleActive

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frm_ResonanceSextupole_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Designer-managed container for the form's non-visual components.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declared Friend WithEvents, so other code in the same assembly can reach this label, and any
    ''' handler bound to it with a Handles clause is re-bound automatically whenever the field is
    ''' assigned a new control.
    ''' </summary>
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage01 As System.Windows.Forms.Label
    ''' <summary>
    ''' The sixteen _Desc labels are declared from stage 16 down to stage 01. The order of
    ''' declaration has no effect on the screen, because position and tab order come from each
    ''' control's own properties.
    ''' </summary>
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage16_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage15_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage14_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage13_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage12_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage11_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage10_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage09_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage08_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage07_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage06_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage05_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage04_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage03_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage02_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage01_Desc As System.Windows.Forms.Label
    ''' <summary>
    ''' The caption label for the power-stage block sits next to its _Rect label, in the same
    ''' pattern that the FSP062 and FSP063 groups use with their own _Rect and _Headline labels.
    ''' </summary>
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStages As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStages_Rect As System.Windows.Forms.Label
    ''' <summary>
    ''' The FSP063 group has a value label, a _Desc label, a _Headline label, a _Rect label and a
    ''' LiveView check box. When a field in this group is renamed, every Handles clause that names
    ''' it must be renamed too, or the build fails.
    ''' </summary>
    Friend WithEvents lbl_FSP063_VoltageDCLinkLowerHalf As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent As System.Windows.Forms.Label
    ''' <summary>
    ''' Being WithEvents, each LiveView check box can have its CheckedChanged handler bound by a
    ''' Handles clause instead of by AddHandler.
    ''' </summary>
    Friend WithEvents chk_FSP063_VoltageDCLinkLowerHalf_LiveView As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The FSP062 group has one LiveView box for both its output-voltage label and its
    ''' output-current label.
    ''' </summary>
    Friend WithEvents chk_FSP062_OffsetCorrectionGeneral_LiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP063_VoltageDCLinkLowerHalf_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP063_VoltageDCLinkLowerHalf_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP063_VoltageDCLinkLowerHalf_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_Rect As System.Windows.Forms.Label
    ''' <summary>
    ''' This button and btn_WriteUSIHighSpeedConfigurationIntoModuleRAM are separate controls, so
    ''' each tab's write action can have its own handler.
    ''' </summary>
    Friend WithEvents btn_WriteInterlockConfigurationIntoModuleRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' The high-speed return channel controls and the frame label below are meant to sit on this
    ''' tab page.
    ''' </summary>
    Friend WithEvents TabUSIHighSpeedConfiguration As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The return channel is set through two controls, one for the lower word and one for the upper
    ''' word, and each has its own caption label below.
    ''' </summary>
    Friend WithEvents muxc_USIHighSpeedReturnChannel_LowerWord As ACU_Controls.MuxControl
    Friend WithEvents muxc_USIHighSpeedReturnChannel_UpperWord As ACU_Controls.MuxControl
    ''' <summary>
    ''' The line, frame and heading labels carry no data, and only give visual grouping around the
    ''' two return-channel word controls.
    ''' </summary>
    Friend WithEvents lbl_USIHighSpeedReturnChannel_Line As System.Windows.Forms.Label
    Friend WithEvents lbl_HighSpeedTransferChannels As System.Windows.Forms.Label
    Friend WithEvents lbl_USIHighSpeedReturnChannel_LowerWord As System.Windows.Forms.Label
    ''' <summary>
    ''' A button set apart from the two word controls means that changing a word value and acting on
    ''' it can be separate user steps.
    ''' </summary>
    Friend WithEvents btn_USIHighSpeedReturnChannel As System.Windows.Forms.Button
    Friend WithEvents lbl_USIHighSpeedReturnChannel_UpperWord As System.Windows.Forms.Label
    Friend WithEvents btn_WriteUSIHighSpeedConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_HighSpeedTransferChannel_Frame As System.Windows.Forms.Label
    ''' <summary>
    ''' The name suggests a label used as a cover over buttons, but nothing shown sets its bounds or
    ''' visibility, so check the designer before relying on that.
    ''' </summary>
    Friend WithEvents lbl_HideButtons As System.Windows.Forms.Label

    ''' <summary>
    ''' This is a compile-time constant, so its value of 192 is built into every place that uses it.
    ''' A different interlock count needs a rebuild, not a setting.
    ''' </summary>
    Const ciNumberOfModuleInterlocks As Integer = 192
    ''' <summary>
    ''' Starts at 0, as every Integer field does.
    ''' </summary>
    Dim iSkipTimerExecutionCounter As Integer

    ''' <summary>
    ''' Declared with Dim at class level, so it is private to the form and holds its type's default
    ''' value until code assigns it.
    ''' </summary>
    Dim strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive

End Class
End Namespace
