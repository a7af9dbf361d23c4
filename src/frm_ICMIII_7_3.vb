' Declares the designer-generated half of a Windows Forms configuration window: its labels, text
' boxes, buttons, combo box, check box, tooltip, tab page and custom ACU_Controls and
' uc_DataLogger controls, all declared WithEvents so handlers anywhere in the partial class can
' attach with Handles clauses. The class commits to seven interfaces, so the class as a whole must
' supply every member they declare. Beyond the controls it keeps a module interlock count, a
' module-position structure and an integer counter. It also keeps paired minimum and maximum
' constants for power-rail voltages and three temperatures, each beside a Double field that holds
' a current value.
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Printing
Imports System.Threading
Imports System.Math
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ICMIII_7_3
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
    ''' WithEvents lets any method of this partial class bind to these controls' events through a
    ''' Handles clause, and assigning a different control to a field moves those handlers with it.
    ''' Friend access makes every control reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    ''' <summary>
    ''' The negative-threshold labels run from 1 to 4, while the positive ones below run from 1 to
    ''' 5. Code that walks these labels by index has to use each group's own count.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModuleSetNegThresholdValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetNegThresholdValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetNegThresholdValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetNegThresholdValue1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetPosThresholdValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetPosThresholdValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetPosThresholdValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetPosThresholdValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleSetPosThresholdValue5 As System.Windows.Forms.Label
    ''' <summary>
    ''' The five expected serial number boxes are numbered to match LabelChannel1 to LabelChannel5
    ''' below.
    ''' </summary>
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
    Friend WithEvents LabelChannel5 As System.Windows.Forms.Label
    Friend WithEvents LabelChannel4 As System.Windows.Forms.Label
    Friend WithEvents LabelChannel3 As System.Windows.Forms.Label
    Friend WithEvents LabelChannel2 As System.Windows.Forms.Label
    Friend WithEvents LabelChannel1 As System.Windows.Forms.Label
    Friend WithEvents btn_MigrateReadModuleSNIntoExpectedModuleSN As System.Windows.Forms.Button
    Friend WithEvents tbo_ExpectedICM_SN As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedExtensionModuleSN As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtensionModuleSN As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents lbl_ICM_SN As System.Windows.Forms.Label
    Friend WithEvents TabDatalogger As System.Windows.Forms.TabPage
    Friend WithEvents pwmc_PWM1 As ACU_Controls.PWMControlVariableFrequenz_7_1
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents btn_CopySerialNumbersAndModuleMDSToClipboard As System.Windows.Forms.Button
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents chk_OptoExtensionModuleConnected As System.Windows.Forms.CheckBox
    Friend WithEvents btn_WriteInterlockSettingsIntoRAM As System.Windows.Forms.Button
    Friend WithEvents muxc_ICM_D63_OptSigSel As ACU_Controls.MuxControl
    Friend WithEvents muxc_OptExtD14_OptSigSel As ACU_Controls.MuxControl
    ''' <summary>
    ''' One ToolTip component can supply tip text for any number of controls on the form, each
    ''' registered with its own text.
    ''' </summary>
    Friend WithEvents ToolTip_ICMIII As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_OptExtD14_LstOpt As System.Windows.Forms.Label
    Friend WithEvents lbl_ICM_LstOpt As System.Windows.Forms.Label
    Friend WithEvents lbl_ConditionalInterlockInfo As System.Windows.Forms.Label
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents cbo_ElectricalInterlockDigitalFilterDelayValue As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_DigitalFilterValue As System.Windows.Forms.Label
    Friend WithEvents btn_SHighSpeedTransferChannel_USI2 As System.Windows.Forms.Button
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents MuxControlUSIHighSpeedTransferChannel_USI2_Lower14Bits As ACU_Controls.MuxControl
    Friend WithEvents MuxControlUSIHighSpeedTransferChannel_USI2_Upper14Bits As ACU_Controls.MuxControl
    Friend WithEvents lbl_HS_DataConnectionSetting As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents btn_DefineHS_DummyModuleUSI2 As System.Windows.Forms.Button
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents lbl_HighSpeedTransferChannels As System.Windows.Forms.Label
    Friend WithEvents lbl_USIHighSpeedChCfg As System.Windows.Forms.Label
    Friend WithEvents btn_HighSpeedTransferChannel_USI1 As System.Windows.Forms.Button
    Friend WithEvents Label71 As Label
    Friend WithEvents Label73 As Label
    Friend WithEvents Label74 As Label
    Friend WithEvents Label86 As Label
    Friend WithEvents Label87 As Label
    Friend WithEvents lbl_SendingHS_USI1_dw As Label
    Friend WithEvents lbl_SendingHS_USI1_up As Label
    Friend WithEvents MuxControlUSIHighSpeedTransferChannel_USI1_Lower14Bits As ACU_Controls.MuxControl
    Friend WithEvents MuxControlUSIHighSpeedTransferChannel_USI1_Upper14Bits As ACU_Controls.MuxControl
    Friend WithEvents btn_SendUSIHighSpeedConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_adderSumOut As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_D As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_C As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_B As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_A As System.Windows.Forms.Label
    Friend WithEvents lbl_HighSpeedTransferChannel_Frame As System.Windows.Forms.Label
    Friend WithEvents UserControl_DataLogger As uc_DataLogger

    ''' <summary>
    ''' A Const without a modifier is Private in a class and is substituted at compile time, so
    ''' every use sees 40.
    ''' </summary>
    Const ciNumberOfModuleInterlocks As Integer = 40

    ''' <summary>
    ''' A Dim field in a class is Private. This structure is a value type, so each form instance
    ''' holds its own default-initialized copy.
    ''' </summary>
    Dim strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive
    ''' <summary>
    ''' This is a per-instance Integer that starts at 0.
    ''' </summary>
    Dim iSkipTimerExecutionCounter As Integer
    '--- Constant definitions ---'
    Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    ''' <summary>
    ''' Each rail has a Max constant here and a matching Min constant below. Read as a window, the
    ''' 2.5 V rail spans 2.3 to 2.7 (0.2 either side), and the 3.3 V rail spans 3.1 to 3.5. The 1.2
    ''' V rail spans 1.0 to 1.5, which is 0.2 below nominal but 0.3 above.
    ''' </summary>
    Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    ''' <summary>
    ''' The analog 2.75 V window is 2.55 to 2.95, and the analog 5.0 V window is 4.8 to 5.2, each
    ''' 0.2 either side.
    ''' </summary>
    Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2
    ''' <summary>
    ''' The 12 V window is wider, at 11.5 to 12.5, which is 0.5 either side.
    ''' </summary>
    Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' For the negative rail the Max is the value nearer zero. A reading of -12.0 lies inside,
    ''' because -12.5 &lt;= -12.0 &lt;= -11.8. The window reaches 0.5 beyond nominal but only 0.2
    ''' toward zero.
    ''' </summary>
    Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8
    ''' <summary>
    ''' The Min constants mirror the Max constants above, name for name.
    ''' </summary>
    Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
    Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Const cdMinModuleAnalogPowerPos2_75V As Double = 2.55
    Const cdMinModuleAnalogPowerPos5_0V As Double = 4.8
    Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5
    ''' <summary>
    ''' These Doubles hold 0.0 until assigned. That value is below every positive Min and above the
    ''' negative rail's Max of -11.8, so an unassigned value falls outside every window.
    ''' </summary>
    Dim dModuleDigitalPowerPos1_2V As Double
    Dim dModuleDigitalPowerPos2_5V As Double
    Dim dModuleDigitalPowerPos3_3V As Double
    Dim dModuleDigitalPowerPos5_0V As Double
    Dim dModuleAnalogPowerPos2_75V As Double
    Dim dModuleAnalogPowerPos12_0V As Double
    Dim dModuleAnalogPowerNeg12_0V As Double

    '--- Constant definitions ---'
    Const cdMaxFPGATemperatureValue As Double = 50.0
    ''' <summary>
    ''' All three temperatures share the same window of 10.0 to 50.0, which is 40.0 wide.
    ''' </summary>
    Const cdMaxRegulatorTemperatureValue As Double = 50.0
    Const cdMaxEnvironmentTemperatureValue As Double = 50.0
    Const cdMinFPGATemperatureValue As Double = 10.0
    Const cdMinRegulatorTemperatureValue As Double = 10.0
    Const cdMinEnvironmentTemperatureValue As Double = 10.0
    ''' <summary>
    ''' These start at 0.0, which is below each 10.0 minimum, so a value that has never been set
    ''' lies outside the temperature window.
    ''' </summary>
    Dim dFPGATemperatureValue As Double
    Dim dRegulatorTemperatureValue As Double
    Dim dEnvironmentTemperatureValue As Double

End Class
End Namespace
