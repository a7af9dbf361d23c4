Imports System.Threading
Imports System.Threading.Thread
Imports System.Globalization.CultureInfo
Imports System.IO.Ports
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.TimeSpan
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Text.Encoding
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32
Imports Power_Config_Advanced.mod_EnumCollection
Imports Power_Config_Advanced.mod_StructsImportExport
Imports Power_Config_Advanced.mod_Delegates_and_Less
Imports Power_Config_Advanced.GlobalSharedClass
Imports MessagingToolkit.QRCode.Codec
Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_NC_TestFacility_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Wird vom Windows Form-Designer benötigt.
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These Friend WithEvents fields are declared by the Windows Forms designer, which rewrites
    ''' this block when the form is edited, so hand changes here can be lost. Handles clauses bind
    ''' through WithEvents: assigning a new control to a field moves its handlers to that control,
    ''' and assigning Nothing detaches them. System.Windows.Forms.Timer raises Tick on the UI thread
    ''' through the message loop. A tick handler may update controls directly, but blocking work
    ''' inside it freezes the whole form.
    ''' </summary>
    Friend WithEvents Timer1000ms As System.Windows.Forms.Timer
    ''' <summary>
    ''' A single ToolTip component can serve every control on the form. Each control gets its own
    ''' text through SetToolTip, and setting a control's text to an empty string removes that
    ''' control's tip without affecting the others.
    ''' </summary>
    Friend WithEvents ToolTip_ICMIII As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Each of the four SPI hub channel page fields, CH4 down to CH1, comes with six control fields
    ''' whose names differ only in the channel suffix. A change to one channel's set of controls
    ''' must be repeated on the other three, or code that walks the channels by suffix will find a
    ''' name missing.
    ''' </summary>
    Friend WithEvents tabpg_SPIHubCH4 As System.Windows.Forms.TabPage
    Friend WithEvents lbl_ConnectionStatus_SPI_CH4Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleVersion_SPI_CH4 As System.Windows.Forms.Label
    ''' <summary>
    ''' While no entry is chosen, a ComboBox reports SelectedIndex -1 and SelectedItem Nothing. Code
    ''' that reads the chosen module version must handle that case before using the index into a
    ''' list or casting the item.
    ''' </summary>
    Friend WithEvents cbo_ModuleVersion_SPI_CH4 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_SelectConnectedModule_SPI_CH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH4 As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboBox raises SelectedIndexChanged when code changes the selection as well as when the
    ''' user does. Filling these lists or presetting their selection from code therefore runs any
    ''' selection handler, possibly before the rest of the form has been set up.
    ''' </summary>
    Friend WithEvents cbo_SelectConnectedModule_SPI_CH4 As System.Windows.Forms.ComboBox
    Friend WithEvents tabpg_SPIHubCH3 As System.Windows.Forms.TabPage
    Friend WithEvents lbl_ConnectionStatus_SPI_CH3Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleVersion_SPI_CH3 As System.Windows.Forms.Label
    Friend WithEvents cbo_ModuleVersion_SPI_CH3 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_SelectConnectedModule_SPI_CH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH3 As System.Windows.Forms.Label
    Friend WithEvents cbo_SelectConnectedModule_SPI_CH3 As System.Windows.Forms.ComboBox
    Friend WithEvents tabpg_SPIHubCH2 As System.Windows.Forms.TabPage
    Friend WithEvents lbl_ConnectionStatus_SPI_CH2Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleVersion_SPI_CH2 As System.Windows.Forms.Label
    Friend WithEvents cbo_ModuleVersion_SPI_CH2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_SelectConnectedModule_SPI_CH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH2 As System.Windows.Forms.Label
    Friend WithEvents cbo_SelectConnectedModule_SPI_CH2 As System.Windows.Forms.ComboBox
    Friend WithEvents tabpg_SPIHubCH1 As System.Windows.Forms.TabPage
    Friend WithEvents lbl_ConnectionStatus_SPI_CH1Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleVersion_SPI_CH1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SelectConnectedModule_SPI_CH1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH1 As System.Windows.Forms.Label
    Friend WithEvents cbo_ModuleVersion_SPI_CH1 As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_SelectConnectedModule_SPI_CH1 As System.Windows.Forms.ComboBox
    Friend WithEvents tabpg_Datalogger As System.Windows.Forms.TabPage
    Friend WithEvents UserControl_DataLogger As Power_Config_Advanced.uc_DataLogger
    Friend WithEvents tabpg_WaterFlowConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents lbl_NameFlowMeter2 As System.Windows.Forms.Label
    Friend WithEvents lbl_NameFlowMeter1 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    ''' <summary>
    ''' When a TextBox is empty, its Text returns an empty string, not Nothing, so a flow meter name
    ''' read from these two boxes can be tested with Length or = "" without a null check. MaxLength
    ''' defaults to 32767 characters.
    ''' </summary>
    Friend WithEvents tbo_WaterMeasurementFlowMeterName02 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_WaterMeasurementFlowMeterName01 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox raises CheckedChanged whenever Checked changes, including when code assigns it.
    ''' Switching a live-view box from code runs any CheckedChanged handler just as a user click
    ''' would.
    ''' </summary>
    Friend WithEvents chk_WaterFlowLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents btn_WriteWaterflowConfigurationIntoModuleRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' The two controls share one type and differ only in the 01/02 suffix. That suffix lines up
    ''' with tbo_WaterMeasurementFlowMeterName01/02 and with lbl_NameFlowMeter1/2, which use 1/2
    ''' without the leading zero.
    ''' </summary>
    Friend WithEvents WaterMeasurementControl01 As ACU_Controls.WaterMeasurementControl_7_0
    Friend WithEvents WaterMeasurementControl02 As ACU_Controls.WaterMeasurementControl_7_0
    Friend WithEvents tabpg_ControllerConfiguration As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Nine MuxControl fields follow: set-value and actual-value pairs for C1, C2 and C3, then
    ''' set-value controls for PWM1 to PWM3. The designer lists the PWM fields in the order PWM1,
    ''' PWM3, PWM2.
    ''' </summary>
    Friend WithEvents MuxControlSetValueC1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlActualValueC1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlSetValueC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlActualValueC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlSetValueC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlActualValueC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlSetValuePWM1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlSetValuePWM3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlSetValuePWM2 As ACU_Controls.MuxControl
    ''' <summary>
    ''' A Label shows only text. Putting a Double here means formatting it, and ToString without a
    ''' format or culture follows the current thread culture, so 1.5 can appear as "1,5" on a
    ''' machine with a German culture.
    ''' </summary>
    Friend WithEvents lbl_ActValueSPICH4ADCScaled4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActValueSPICH4ADCScaled3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActValueSPICH4ADCScaled2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lbl_PWMSetValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_PWMSetValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_PWMSetValue1 As System.Windows.Forms.Label
    Friend WithEvents PwmControlVariableFrequenz_7_1 As ACU_Controls.PWMControlVariableFrequenz_7_1
    ''' <summary>
    ''' Text in these boxes is always a String. Culture-aware parsing such as Double.Parse or CDbl
    ''' reads the decimal separator from the current culture, so "1.5" can parse as 15 or fail under
    ''' a culture that uses the comma.
    ''' </summary>
    Friend WithEvents tbo_SetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueB As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The three timing boxes each have a caption label and a unit label whose name ends in Sec.
    ''' The unit labels are lbl_BlockingTimeForReclosingSec,
    ''' lbl_BlockingTimeBeforeControllerEnablesSec and lcl_ChargingTimeForTheCapacitorBankSec.
    ''' </summary>
    Friend WithEvents tbo_BlockingTimeForReclosing As System.Windows.Forms.TextBox
    Friend WithEvents tbo_BlockingTimeBeforeControllerEnables As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ChargingTimeForTheCapacitorBank As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CtrlValUdCorrC3 As System.Windows.Forms.Label
    Friend WithEvents lbl_CtrlValUdCorrC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActualValUdCorrC3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActualValUdCorrC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_CtrlValUdCorrC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActualValUdCorrC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValDegPWM3 As System.Windows.Forms.Label
    Friend WithEvents lbl_PWMSetValueLine3 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValDegPWM1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValDegPWM2 As System.Windows.Forms.Label
    Friend WithEvents lbl_PWMSetValueLine2 As System.Windows.Forms.Label
    Friend WithEvents lbl_PWMSetValueLine1 As System.Windows.Forms.Label
    Friend WithEvents lbl_UdCorrCtrlValue_C1 As System.Windows.Forms.Label
    Friend WithEvents lbl_OutputAdderC3_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_OutputAdderC2_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_OutPutC3_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_OutPutC2_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToFSP129_71_48_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToFSP089_71_48_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToFSP129_71_48_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToFSP089_71_48_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_DiffC3 As System.Windows.Forms.Label
    Friend WithEvents lbl_DiffC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_CurValC3 As System.Windows.Forms.Label
    Friend WithEvents lbl_CurValC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValC3_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValC3_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_InputC3 As System.Windows.Forms.Label
    Friend WithEvents lbl_InputC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValC2_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValC2_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToFSP079_71_48_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToFSP079_71_48_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_DiffC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_InputC1 As System.Windows.Forms.Label
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This field carries the prefix lvl, not lbl like the label beside it, so search for this
    ''' spelling when working with the A/B set-value labels.
    ''' </summary>
    Friend WithEvents lvl_SetValue_B_V As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValue_A_V As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeForReclosing As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeBeforeControllerEnables As System.Windows.Forms.Label
    Friend WithEvents lbl_ChargingTimeForTheCapacitorBank As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeForReclosingSec As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeBeforeControllerEnablesSec As System.Windows.Forms.Label
    ''' <summary>
    ''' The prefix here is lcl, not lbl, so a search for the lbl_…Sec labels misses this one.
    ''' </summary>
    Friend WithEvents lcl_ChargingTimeForTheCapacitorBankSec As System.Windows.Forms.Label
    ''' <summary>
    ''' A Button whose Enabled is False raises no Click from the user. Disabling these send buttons
    ''' is enough to block user sends, but it does not stop code from calling their handlers
    ''' directly.
    ''' </summary>
    Friend WithEvents btn_SendSetValueB As System.Windows.Forms.Button
    Friend WithEvents btn_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents btn_WriteControllerConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_SetValC1_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_CurValC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_OutputAdderC1_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValC1_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_OutPutC1_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_UdCorrActualValueInputC1_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_UdCorrActualValueInputC2_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_UdCorrActualValueInputC3_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_UdCorrCtrlValue_C3 As System.Windows.Forms.Label
    Friend WithEvents lbl_UdCorrCtrlValue_C2 As System.Windows.Forms.Label
    Friend WithEvents lbl_UdCorrOutputC3 As System.Windows.Forms.Label
    Friend WithEvents lbl_UdCorrOutputC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_UdCorrOutputC1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Nine controller-chain controls follow: three DifferenceMultiplierControl, three
    ''' PIControllerControl and three UdCorrectionControl. The PI controls are numbered 1 to 3 and
    ''' the other two kinds are suffixed C1 to C3, so a search for "C2" misses PiControllerControl2.
    ''' </summary>
    Friend WithEvents DifferenceMultiplierControlC3 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents DifferenceMultiplierControlC1 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents PiControllerControl2 As ACU_Controls.PIControllerControl
    Friend WithEvents UdCorrectionControlC1 As ACU_Controls.UdCorrectionControl
    Friend WithEvents UdCorrectionControlC2 As ACU_Controls.UdCorrectionControl
    Friend WithEvents DifferenceMultiplierControlC2 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents PiControllerControl3 As ACU_Controls.PIControllerControl
    Friend WithEvents PiControllerControl1 As ACU_Controls.PIControllerControl
    Friend WithEvents UdCorrectionControlC3 As ACU_Controls.UdCorrectionControl
    Friend WithEvents tabpg_InterlockConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents lbl_WaterFlowInterlocksDigitalFilter As System.Windows.Forms.Label
    Friend WithEvents lbl_ElectricalInterlocksDigitalFilter As System.Windows.Forms.Label
    Friend WithEvents lbl_DigitalFilterValueHeadline As System.Windows.Forms.Label
    Friend WithEvents cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit As System.Windows.Forms.ComboBox
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents lbl_ConditionalInterlockInfo As System.Windows.Forms.Label
    Friend WithEvents btn_WriteInterlockConfigurationIntoModuleRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' CheckBox.Checked returns True for both the Checked and the Indeterminate states.
    ''' Indeterminate can only arise when ThreeState is True, so with the default setting Checked
    ''' maps directly to a two-way choice.
    ''' </summary>
    Friend WithEvents chk_OptoExtensionModuleConnected As System.Windows.Forms.CheckBox
    Friend WithEvents tabpg_EnvironmentData As System.Windows.Forms.TabPage
    ''' <summary>
    ''' This checkbox follows the same naming as chk_AddConfigurationToParameters. Both expose only
    ''' Checked; any effect on exported parameters comes from the code that reads them.
    ''' </summary>
    Friend WithEvents chk_AddTemperatureThresholdsToParameters As System.Windows.Forms.CheckBox
    Friend WithEvents btn_ReadTemperatureThresholds As System.Windows.Forms.Button
    Friend WithEvents btn_WriteTemperatureThresholds As System.Windows.Forms.Button
    ''' <summary>
    ''' The three threshold boxes have the same Regulator, FPGA and Environment names as the
    ''' temperature labels and the Double fields further down, so a rename in one group should be
    ''' matched in the others to keep searches working.
    ''' </summary>
    Friend WithEvents tbo_RegulatorTemperatureValueThreshold As System.Windows.Forms.TextBox
    Friend WithEvents tbo_FPGATemperatureValueThreshold As System.Windows.Forms.TextBox
    Friend WithEvents tbo_EnvironmentTemperatureValueThreshold As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The form implements IpsModuleName, an interface separate from this text box. Renaming either
    ''' one does not rename the other.
    ''' </summary>
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_TempHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_MiscHeadline As System.Windows.Forms.Label
    ''' <summary>
    ''' Label80 to Label84, like the other LabelNN fields, keep designer default names. Their role
    ''' can only be found from their Text and position in the designer, not from code searches.
    ''' </summary>
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    ''' <summary>
    ''' Clipboard.SetText throws ArgumentNullException for Nothing or an empty string and
    ''' ExternalException when another process holds the clipboard. It must also run on an STA
    ''' thread, which the UI thread of a Windows Forms application is.
    ''' </summary>
    Friend WithEvents btn_CopySerialNumbersAndModuleMDSToClipboard As System.Windows.Forms.Button
    Friend WithEvents lbl_ModuleStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_D As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_C As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_B As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_A As System.Windows.Forms.Label
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Nine status labels, from lbl_USIInHighspeed to lbl_PowerSupplyStatus, sit together in the
    ''' designer list. Their Text and colours hold whatever code last assigned; a label keeps that
    ''' value until it is written again.
    ''' </summary>
    Friend WithEvents lbl_USIInHighspeed As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleReady As System.Windows.Forms.Label
    Friend WithEvents lbl_PSSActive As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtControllerLock As System.Windows.Forms.Label
    Friend WithEvents lbl_MainContactorClosed As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerEnable As System.Windows.Forms.Label
    Friend WithEvents lbl_CheckSum As System.Windows.Forms.Label
    Friend WithEvents lbl_NoInterlock As System.Windows.Forms.Label
    Friend WithEvents lbl_PowerSupplyStatus As System.Windows.Forms.Label
    ''' <summary>
    ''' The form implements Ichk_AddConfigurationToParameters, whose name embeds this field's name.
    ''' Renaming the checkbox does not update the interface name, and a search for one finds the
    ''' other only by its spelling.
    ''' </summary>
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Like every control here, these labels may be touched only on the thread that created the
    ''' form. Code running elsewhere must go through Invoke or BeginInvoke, or Windows Forms raises
    ''' InvalidOperationException when cross-thread checks are on, as they are under the debugger.
    ''' </summary>
    Friend WithEvents lbl_EnvironmentTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_RegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_FPGATemperatureValue As System.Windows.Forms.Label
    ''' <summary>
    ''' The MinMaxAdder labels run from _2 to _5, with the two junction labels numbered separately
    ''' as _1 and _2.
    ''' </summary>
    Friend WithEvents lbl_MinMaxAdderSettings_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_MinMaxAdderSettings_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_MinMaxAdderSettings_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_OutputAdderC3_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_OutputAdderC2_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_MinMaxAdderSettings_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_MinMaxAdderSettingsJunction_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_MinMaxAdderSettingsJunction_1 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tabpg_CrowBar As System.Windows.Forms.TabPage
    Friend WithEvents tbo_CrowBarPulsePeriodValue As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CrowBarPulsePeriod As System.Windows.Forms.Label
    Friend WithEvents tbo_CrowBarBurstLengthValue As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CrowBarBurstLength As System.Windows.Forms.Label
    Friend WithEvents tbo_CrowBarT_OnValue As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CrowBarT_On As System.Windows.Forms.Label
    ''' <summary>
    ''' This button's prefix is bnt, not btn, so a search for btn_Write…IntoModuleRAM finds the
    ''' other three write buttons but not this one.
    ''' </summary>
    Friend WithEvents bnt_WriteCrowBarSettingsIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents cbo_CrowBarT_OnValueTimeUnit As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_CrowBarPulsePeriodValueTimeUnit As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_CrowBarHeadline As System.Windows.Forms.Label
    ''' <summary>
    ''' Each block on the form pairs a …Headline label with a …Rect label of the same stem: CrowBar,
    ''' TimeSettings, SetValueSettings, FlowMeterSettings, SerialNumbers and Comparators. Keep the
    ''' pairs together when moving a block.
    ''' </summary>
    Friend WithEvents lbl_CrowBarRect As System.Windows.Forms.Label
    Friend WithEvents lbl_TimeSettingsHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_TimeSettingsRect As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueSettingsHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueSettingsRect As System.Windows.Forms.Label
    Friend WithEvents lbl_FlowMeterSettingsHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_FlowMeterSettingsRect As System.Windows.Forms.Label
    Friend WithEvents tbo_ExpectedModule_SN As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedExtensionModuleSN As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ExtensionModuleSN_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtensionModuleReadSN As System.Windows.Forms.Label
    Friend WithEvents lbl_ICM_SN_Desc As System.Windows.Forms.Label
    ''' <summary>
    ''' Assigning a TextBox's Text from code raises TextChanged. Copying the read serial number into
    ''' tbo_ExpectedModule_SN therefore runs the same change handlers as typing would.
    ''' </summary>
    Friend WithEvents btn_MigrateReadModuleSNIntoExpectedModuleSN As System.Windows.Forms.Button
    Friend WithEvents lbl_ReadSN As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialNumbersExpected As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialNumbersRead As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialNumbersRect As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbo_FieldToleranceBand As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ToleranceLine2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' The comparator labels cover channels 1 to 5, but the negative-threshold set and measured
    ''' labels exist only for 1 to 4. A loop from 1 to 5 that builds these names would find no
    ''' negative-threshold label for channel 5.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorsHeadline As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH1 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdSetValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Info As System.Windows.Forms.Label
    Friend WithEvents lbl_VoltagesHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ThresholdHeadline As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdSetValue5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents lbl_posMeas As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectMeasValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectMeasValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectMeasValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectMeasValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectMeasValue5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorsRect As System.Windows.Forms.Label
    Friend WithEvents lbl_SerialNumbersHeadline As System.Windows.Forms.Label

#Region "Declare Variables"

    ''' <summary>
    ''' A Const is fixed at compile time and substituted wherever it is used. In Visual Basic, Dim
    ''' a(ciNumberOfModuleInterlocks) gives 41 elements, 0 to 40, because the bound is the last
    ''' index, not the count.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 40

    ''' <summary>
    ''' As a form-level field, it keeps its value between the calls that read and write it, unlike a
    ''' local variable. Each method sees whatever the previous writer left there.
    ''' </summary>
    Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive                                     'Active module and power supply information
    ''' <summary>
    ''' Starts at 0, like every Integer field.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer
    ''' <summary>
    ''' ULong is unsigned 64-bit. Converting a negative value into it throws OverflowException while
    ''' integer overflow checks are on, which is the Visual Basic default.
    ''' </summary>
    Private ulFSP001_ModuleStatus As ULong

#Region "Delcare Limit Constants for Module Status"
    ''' <summary>
    ''' Min/max pairs per supply. Most bands are nominal ±0.2: the 3.3 V rail accepts 3.1 to 3.5,
    ''' and the 2.75 V rail accepts 2.55 to 2.95. The 1.2 V rail is wider upward (1.0 to 1.5). The
    ''' +12 V rail is ±0.5 (11.5 to 12.5). Each Min constant must stay below its Max partner.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    ''' <summary>
    ''' This constant carries the prefix c, not cd like its neighbours, so search for both spellings
    ''' when renaming or extending the set.
    ''' </summary>
    Private Const cMaxModuleDigitalPowerPos2_5V As Double = 2.7
    ''' <summary>
    ''' Readings from 3.1 through 3.5 are in band. For example, 3.42 passes while 3.55 fails above
    ''' the maximum and 3.05 fails below the minimum.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    ''' <summary>
    ''' A Double cannot hold 5.2 exactly. A computed reading that prints as 5.2 may lie a tiny
    ''' amount above or below this constant, so values right at a bound can fall on either side of
    ''' the check.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    ''' <summary>
    ''' The analog 2.75 V maximum sits 0.2 above nominal; a reading of 2.9 passes and 3.0 fails.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
    ''' <summary>
    ''' The analog 5 V pair repeats the digital 5 V limits of 4.8 to 5.2. Changing one pair does not
    ''' change the other.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2
    ''' <summary>
    ''' With the minimum of 11.5, a reading of 12.4 passes and 12.6 fails.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' Upper bound of the -12 V rail lies closer to zero than nominal. It must stay greater than
    ''' cdMinModuleAnalogPowerNeg12_0V (-12.5), or no value can fall between the pair.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8

    ''' <summary>
    ''' The 1.2 V rail allows 0.2 below nominal but 0.3 above. A reading of 1.45 passes, 1.55 fails,
    ''' and 0.95 fails low.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
    ''' <summary>
    ''' Paired with the 2.7 maximum, a reading of 2.45 passes and 2.25 fails low.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    ''' <summary>
    ''' Digital and analog 5 V share 4.8 as their minimum, so 4.85 passes both ranges.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos2_75V As Double = 2.55
    ''' <summary>
    ''' Same minimum as the digital 5 V rail. Keep both pairs in step if the 5 V tolerance is meant
    ''' to be one value.
    ''' </summary>
    Private Const cdMinModuleAnalogPowerPos5_0V As Double = 4.8
    ''' <summary>
    ''' A reading of 11.4 falls below this minimum and fails, while 11.6 passes.
    ''' </summary>
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    ''' <summary>
    ''' For the negative rail the minimum is the more negative number. A reading of -12.0 V
    ''' therefore satisfies min &lt;= value &lt;= max only while this stays below the maximum of
    ''' -11.8. Swapping the two values would make every reading fail. The band is uneven: 0.5 below
    ''' nominal, 0.2 above.
    ''' </summary>
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    ''' <summary>
    ''' Measured supply values start at 0.0, as every Double field does. Zero lies outside every
    ''' band defined above, so a reading that has not yet been stored falls out of range on any
    ''' min/max check.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double
    ''' <summary>
    ''' Like the 1.2 V value, these start at 0.0 and stay there until code stores a measurement. A
    ''' status check run before the first reading would therefore flag every rail out of band.
    ''' </summary>
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double

    ''' <summary>
    ''' A Double that becomes NaN compares False with every &lt;, &lt;=, &gt; and &gt;=. A range
    ''' check written as min &lt;= v AndAlso v &lt;= max rejects it, while one written as v &lt; min
    ''' OrElse v &gt; max lets it pass.
    ''' </summary>
    Private dModuleAnalogPowerPos2_75V As Double
    Private dModuleAnalogPowerPos12_0V As Double
    Private dModuleAnalogPowerNeg12_0V As Double

    ''' <summary>
    ''' The three temperature fields start at 0.0, the same as the supply values. Any comparison
    ''' against a threshold before the first reading uses 0.0 as the measured temperature.
    ''' </summary>
    Private dFPGATemperatureValue As Double
    Private dRegulatorTemperatureValue As Double
    Private dEnvironmentTemperatureValue As Double

#End Region

    ''' <summary>
    ''' A String field starts as Nothing, not as an empty string. Comparing it with "" using = is
    ''' True in Visual Basic, but calling a member such as Length on it throws
    ''' NullReferenceException.
    ''' </summary>
    Private sActualValue As String

#End Region

End Class
End Namespace
