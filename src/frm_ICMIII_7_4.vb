Imports Power_Config_Advanced
Imports System.IO.Ports
Imports System.Xml                  'for xmlreader

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ICMIII_7_4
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

    Friend WithEvents btn_SendSetValueB As System.Windows.Forms.Button
    Friend WithEvents btn_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueB As System.Windows.Forms.TextBox
    Friend WithEvents lvl_SetValue_B_V As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValue_A_V As System.Windows.Forms.Label
    Friend WithEvents lbl_ChargingTimeForTheCapacitorBank As System.Windows.Forms.Label
    Friend WithEvents lcl_ChargingTimeForTheCapacitorBankSec As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeForReclosing As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeBeforeControllerEnables As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeForReclosingSec As System.Windows.Forms.Label
    Friend WithEvents lbl_BlockingTimeBeforeControllerEnablesSec As System.Windows.Forms.Label
    Friend WithEvents lbl_USIInHighspeed As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleReady As System.Windows.Forms.Label
    Friend WithEvents lbl_PSSActive As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtControllerLock As System.Windows.Forms.Label
    Friend WithEvents lbl_MainContactorClosed As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerEnable As System.Windows.Forms.Label
    Friend WithEvents lbl_CheckSum As System.Windows.Forms.Label
    Friend WithEvents lbl_NoInterlock As System.Windows.Forms.Label
    Friend WithEvents lbl_PowerSupplyStatus As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasNegThresholdValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterMeasValue5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleMeasPosThresholdValue5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleReadSN4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleReadSN2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleReadSN3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleReadSN1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleReadSN5 As System.Windows.Forms.Label
    Friend WithEvents muxc_UdCorrection_0_CtrlValue As ACU_Controls.MuxControl
    Friend WithEvents muxc_UdCorrection_0_ActualValue As ACU_Controls.MuxControl
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents dmc_DifferenceMultiplierControl2 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents dmc_DifferenceMultiplierControl1 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents udcc_UdCorrectionControl0 As ACU_Controls.UdCorrectionControl
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents tabpg_USIHighspeedConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents tabpg_WaterFlowConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents tbo_WaterMeasurementFlowMeterName02 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents tbo_WaterMeasurementFlowMeterName01 As System.Windows.Forms.TextBox
    Friend WithEvents chk_WaterFlowLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents btn_WriteWaterflowConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents WaterMeasurementControl02 As ACU_Controls.WaterMeasurementControl
    Friend WithEvents WaterMeasurementControl01 As ACU_Controls.WaterMeasurementControl
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleAdjNegThresholdValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleAdjNegThresholdValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleAdjNegThresholdValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleAdjNegThresholdValue1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleAdjPosThresholdValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleAdjPosThresholdValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleAdjPosThresholdValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleAdjPosThresholdValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleAdjPosThresholdValue5 As System.Windows.Forms.Label
    Friend WithEvents tbo_ExpectedComparatorModuleSN5 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedComparatorModuleSN4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedComparatorModuleSN3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedComparatorModuleSN2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedComparatorModuleSN1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbo_FieldToleranceBand As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorNameCH1 As System.Windows.Forms.Label
    Friend WithEvents btn_MigrateReadModuleSNIntoExpectedModuleSN As System.Windows.Forms.Button
    Friend WithEvents tbo_ExpectedICM_SN As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedExtensionModuleSN As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ExtensionModuleSN_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtensionModuleReadSN As System.Windows.Forms.Label
    Friend WithEvents lbl_ICM_SN_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ICMReadSN As System.Windows.Forms.Label
    Friend WithEvents tabpg_Datalogger As System.Windows.Forms.TabPage
    Friend WithEvents pwmc_PWM1 As ACU_Controls.PWMControlVariableFrequenz_7_1
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents btn_CopySerialNumbersAndModuleMDSToClipboard As System.Windows.Forms.Button
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents chk_OptoExtensionModuleConnected As System.Windows.Forms.CheckBox
    Friend WithEvents btn_WriteInterlockConfigurationsIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents muxc_ICM_D63_OptSigSel As ACU_Controls.MuxControl
    Friend WithEvents muxc_OptExtD14_OptSigSel As ACU_Controls.MuxControl
    ''' <summary>
    ''' One ToolTip component holds the texts for many controls, each set with SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip_ICMIII As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_OptExtD14_LstOpt As System.Windows.Forms.Label
    Friend WithEvents lbl_ICM_LstOpt As System.Windows.Forms.Label
    Friend WithEvents lbl_ConditionalInterlockInfo As System.Windows.Forms.Label
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents cbo_ElectricalInterlockDigitalFilterDelayValue As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_DigitalFilterValue_Headline As System.Windows.Forms.Label
    Friend WithEvents btn_SHighSpeedTransferChannel_USI2 As System.Windows.Forms.Button
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits As ACU_Controls.MuxControl
    Friend WithEvents MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits As ACU_Controls.MuxControl
    Friend WithEvents lbl_ConnectionStatus_SPI_CH2Desc As Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH3Desc As Label
    Friend WithEvents lbl_ConnectionStatus_SPI_CH4Desc As Label
    Friend WithEvents btn_WriteTemperatureThresholds As Button
    Friend WithEvents tbo_RegulatorTemperatureValueThreshold As TextBox
    Friend WithEvents tbo_FPGATemperatureValueThreshold As TextBox
    Friend WithEvents tbo_EnvironmentTemperatureValueThreshold As TextBox
    Friend WithEvents lbl_ElectricalInterlocksDigitalFilter As Label
    Friend WithEvents lbl_TempRect As Label
    Friend WithEvents lbl_TempHeadline As Label
    Friend WithEvents btn_ReadTemperatureThresholds As Button
    Friend WithEvents chk_AddTemperatureThresholdsToParameters As CheckBox

    ''' <summary>
    ''' Constant, so it can size arrays and bound loops. A zero-based collection of this length runs
    ''' from index 0 to 39; in VB, Dim a(ciNumberOfModuleInterlocks) would give 41 elements, because
    ''' the bound is the last index, not the count.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 40

    'module status

    ''' <summary>
    ''' ULong is unsigned 64-bit, so all 64 status bits, including the top one, can be masked and
    ''' shifted without sign extension.
    ''' </summary>
    Private ulFSP001_ModuleStatus As ULong                                          'module status structure
    Private strctModulePosition As strct_USIModuleNbrModuleActive                  'position of module inside icm

    ''' <summary>
    ''' At 500 ms per tick, each skipped tick adds 0.5 s between reads; skipping 4 ticks out of 5
    ''' reads once every 2.5 s.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer                                   'if the timer is running every 500 ms (= TimerXXXms), then read 50 parameter (ParameterLiveView on this configpage), not faster, or else the whole system is running too slow

    'comparator module
    ''' <summary>
    ''' Upper bounds for the module supply rails; each must stay above its cdMin partner. Windows:
    ''' 1.2 V rail 1.0 to 1.5 V (-0.2/+0.3), 2.5 V rail 2.3 to 2.7 V, 3.3 V rail 3.1 to 3.5 V, 2.75
    ''' V rail 2.55 to 2.95 V, the last three all ±0.2 V.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5                    'dVLimit up must not exceed this value while "Implausible measurement of module supply voltage 1.2V"-Interlock should not be read
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7                    'dVLimit up must not exceed this value while "Implausible measurement of module supply voltage 2.5V"-Interlock should not be read
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5                    'dVLimit up must not exceed this value while "Implausible measurement of module supply voltage 3.3V"-Interlock should not be read
    ''' <summary>
    ''' Same 4.8 to 5.2 V window as cdMaxModuleAnalogPowerPos5_0V and cdMinModuleAnalogPowerPos5_0V,
    ''' but separate constants; changing one pair does not change the other.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2                    'dVLimit up must not exceed this value while "Implausible measurement of module supply voltage 5.0V"-Interlock should not be read
    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95                   'dVLimit up must not exceed this value while "Implausible measurement of module supply voltage +2V75"-Interlock should not be read
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2                     'dVLimit up must not exceed this value while "Implausible measurement of module supply voltage +4V8"-Interlock should not be read
    ''' <summary>
    ''' 12 V rail window is 11.5 to 12.5 V, ±0.5 V, the widest of the positive rails.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5                   'dVLimit up must not exceed this value while "Implausible measurement of module supply voltage +12V"-Interlock should not be read
    ''' <summary>
    ''' For this negative rail the "Max" constant is the bound nearer zero and the "Min" constant
    ''' the more negative one, so Min &lt; Max holds here as for the positive rails. The window is
    ''' -12.5 V to -11.8 V, which is 0.2 V above and 0.5 V below nominal -12 V.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8                  'dVLimit down must not exceed this value while "Implausible measurement of module supply voltage -12V"-Interlock should not be read
    ''' <summary>
    ''' Lower bounds of the windows listed above. Each must stay below its cdMax partner, or no
    ''' value can lie between them.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0                    'dVLimit low must not fall below this value while "Implausible measurement of module supply voltage 1.2V"-Interlock should not be read
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3                    'dVLimit low must not fall below this value while "Implausible measurement of module supply voltage 2.5V"-Interlock should not be read
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1                    'dVLimit low must not fall below this value while "Implausible measurement of module supply voltage 3.3V"-Interlock should not be read
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8                    'dVLimit low must not fall below this value while "Implausible measurement of module supply voltage 5.0V"-Interlock should not be read
    Private Const cdMinModuleAnalogPowerPos2_75V As Double = 2.55                   'dVLimit low must not fall below this value while "Implausible measurement of module supply voltage +2V75"-Interlock should not be read
    Private Const cdMinModuleAnalogPowerPos5_0V As Double = 4.8                     'dVLimit low must not fall below this value while "Implausible measurement of module supply voltage +4V8"-Interlock should not be read
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5                   'dVLimit low must not fall below this value while "Implausible measurement of module supply voltage +12V"-Interlock should not be read
    ''' <summary>
    ''' Must stay below cdMaxModuleAnalogPowerNeg12_0V (-11.8). If the two were swapped, no value
    ''' could lie between them.
    ''' </summary>
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5                  'dVLimit up must not fall below this value while "Implausible measurement of module supply voltage -12V"-Interlock should not be read

    ''' <summary>
    ''' Until first written these hold 0.0, as Double fields do. That value lies outside every
    ''' window above: it is below each positive lower bound and above -11.8 V for the -12 V rail, so
    ''' a value never read cannot fall inside any window.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double
    Private dModuleAnalogPowerPos2_75V As Double
    Private dModuleAnalogPowerPos12_0V As Double
    Private dModuleAnalogPowerNeg12_0V As Double

    'environment temperature measurement
    Private dFPGATemperatureValue As Double
    ''' <summary>
    ''' These start at 0.0 °C until a value is stored, below every 50.0 °C limit.
    ''' </summary>
    Private dRegulatorTemperatureValue As Double
    Private dEnvironmentTemperatureValue As Double

    'water flow values
    ''' <summary>
    ''' All three temperature limits are 50.0 °C. They are separate constants, so each can be
    ''' changed alone.
    ''' </summary>
    Private Const cdMaxFPGATemperatureValue As Double = 50.0                        'dVLimit up must not exceed this value while environment temperature or FPGA temperature measured by ADC(3) - line 11 - should not be read, cdMaxFPGATemperatureValue [°C]
    Private Const cdMaxRegulatorTemperatureValue As Double = 50.0                   'dVLimit up must not exceed this value while regulator temperature measured by ADC(2) - line 11 - should not be read, cdMaxRegulatorTemperatureValue [°C]
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50.0                 'dVLimit up must not exceed this value while environment temperature measured by ADC(1) - line 11 - should not be read, cdMaxEnvironmentTemperatureValue [°C]

    'SPI information

End Class
End Namespace
