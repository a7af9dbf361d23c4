Imports Microsoft.Win32
Imports ACU_Controls
Imports ShowMsg

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ChromaticitySextupole_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks,
               IInterlockNotPending,
               IInterlockNotMemorized,
               Iplst_AllInterlockTexts,
               IpsModuleName,
               Ichk_AddConfigurationToParameters,
               ISendModuleConfiguration

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents makes each control reachable from other code in the same assembly. It also
    ''' lets any method with a Handles clause for the field receive that control's events. Assigning
    ''' a different control to the field detaches those handlers from the old instance and attaches
    ''' them to the new one.
    ''' </summary>
    Friend WithEvents lbl_FSP060_CurrentPowerStage07_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage06_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage05_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage04_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage03_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage02_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStage01_Desc As System.Windows.Forms.Label
    ''' <summary>
    ''' This is the headline label for the FSP060 group, whose description labels above are numbered
    ''' 01 to 07.
    ''' </summary>
    Friend WithEvents lbl_FSP060_CurrentPowerStages_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP060_CurrentPowerStages_Rect As System.Windows.Forms.Label
    ''' <summary>
    ''' Code can read this CheckBox's Checked value to decide about live updates for the FSP060
    ''' group. Each click raises CheckedChanged, which reaches handlers through this WithEvents
    ''' field.
    ''' </summary>
    Friend WithEvents chk_FSP060_CurrentPowerStages_LiveView As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FSP061_OffsetCorrectionPowerStages_LiveView As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The FSP061 value labels run from 08 down to 01. In these declarations, the shared number is
    ''' the only link between a value label and its description.
    ''' </summary>
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage08 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage07 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage06 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage05 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage04 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage03 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage02 As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage01 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each description label matches one value label above by number. Renaming one side without
    ''' the other breaks that pairing for anyone reading the code.
    ''' </summary>
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage08_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage07_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage06_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage05_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage04_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage03_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage02_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStage01_Desc As System.Windows.Forms.Label
    ''' <summary>
    ''' This FSP061 label has no _Headline suffix, unlike the FSP060, FSP062 and FSP063 headlines.
    ''' Its _Rect label is declared last in the field list.
    ''' </summary>
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStages As System.Windows.Forms.Label
    ''' <summary>
    ''' FSP063 has a single value label, while FSP062 has two: output voltage and output current.
    ''' </summary>
    Friend WithEvents lbl_FSP063_VoltageDCLinkLowerHalf As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent As System.Windows.Forms.Label
    ''' <summary>
    ''' FSP062 and FSP063 each have their own live view checkbox, so their Checked states are
    ''' separate and can differ.
    ''' </summary>
    Friend WithEvents chk_FSP063_VoltageDCLinkLowerHalf_LiveView As System.Windows.Forms.CheckBox
    Friend WithEvents chk_FSP062_OffsetCorrectionGeneral_LiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_OutputVoltage_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP063_VoltageDCLinkLowerHalf_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_OutputCurrent_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP063_VoltageDCLinkLowerHalf_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_Headline As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP063_VoltageDCLinkLowerHalf_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_FSP062_OffsetCorrectionGeneral_Rect As System.Windows.Forms.Label
    ''' <summary>
    ''' Because the button is declared WithEvents, its Click event reaches any handler that names it
    ''' in a Handles clause.
    ''' </summary>
    Friend WithEvents btn_WriteInterlockConfigurationIntoModuleRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' A TabPage shows its child controls only while it is the selected page of its TabControl.
    ''' </summary>
    Friend WithEvents TabUSIHighSpeedConfiguration As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The lower and upper word each get their own MuxControl from ACU_Controls. Each one has a
    ''' matching label declared below.
    ''' </summary>
    Friend WithEvents muxc_USIHighSpeedReturnChannel_LowerWord As ACU_Controls.MuxControl
    Friend WithEvents muxc_USIHighSpeedReturnChannel_UpperWord As ACU_Controls.MuxControl
    Friend WithEvents lbl_USIHighSpeedReturnChannel_Line As System.Windows.Forms.Label
    Friend WithEvents lbl_HighSpeedTransferChannels As System.Windows.Forms.Label
    Friend WithEvents lbl_USIHighSpeedReturnChannel_LowerWord As System.Windows.Forms.Label
    ''' <summary>
    ''' The USI group has two buttons: this one and btn_WriteUSIHighSpeedConfigurationIntoModuleRAM.
    ''' Each raises its own Click event.
    ''' </summary>
    Friend WithEvents btn_USIHighSpeedReturnChannel As System.Windows.Forms.Button
    Friend WithEvents lbl_USIHighSpeedReturnChannel_UpperWord As System.Windows.Forms.Label
    Friend WithEvents btn_WriteUSIHighSpeedConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_HighSpeedTransferChannel_Frame As System.Windows.Forms.Label
    Friend WithEvents lbl_HideButtons As System.Windows.Forms.Label
    ''' <summary>
    ''' The order of field declarations does not affect layout or z-order. Those come from
    ''' properties such as Location and from the order in which controls are added to a Controls
    ''' collection.
    ''' </summary>
    Friend WithEvents lbl_FSP061_OffsetCorrectionPowerStages_Rect As System.Windows.Forms.Label

#Region "public variables"

    ''' <summary>
    ''' Integer fields start at 0. With VB's default integer overflow checks, counting past
    ''' 2,147,483,647 raises an OverflowException instead of wrapping.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

    ''' <summary>
    ''' Until it is assigned, this field holds the default value of strct_USIModuleNbrModuleActive.
    ''' If that type is a Structure, every assignment copies it, so changes made to a copy never
    ''' reach this field.
    ''' </summary>
    Private strctModulePosition As strct_USIModuleNbrModuleActive
#End Region

#Region "Constants"
    ''' <summary>
    ''' Being Private, this constant is visible only inside this class. It is fixed when the code is
    ''' compiled, so a different value takes effect only after a rebuild.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Int32 = 128
#End Region

End Class
End Namespace
