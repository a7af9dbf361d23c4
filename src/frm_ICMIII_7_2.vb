Imports ACU_Controls
Imports MessagingToolkit.QRCode.Codec
Imports iTextSharp.text
Imports ShowMsg
Imports Power_Config_Advanced.gModuleSN
Imports System.Runtime.InteropServices

Namespace Power_Config_Advanced
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ICMIII_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Holds non-visual components such as a ToolTip or a Timer; disposing a System.ComponentModel
    ''' container disposes every component that was added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler may set control
    ''' properties directly. A long-running handler freezes the window until it returns.
    ''' </summary>
    Friend WithEvents TimerXXXms As System.Windows.Forms.Timer
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these fields. Assigning a new object to one of
    ''' them moves the handlers from the old object to the new one.
    ''' </summary>
    Friend WithEvents TabInterlockConfiguration As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The TabPage fields are pages shown through Tab_Control_Select. A page is only visible to the
    ''' user while it is the selected tab.
    ''' </summary>
    Friend WithEvents TabEnvironmentData As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Switching SelectedTab or SelectedIndex raises selection events on this control, which is
    ''' declared WithEvents so the form can react to tab changes.
    ''' </summary>
    Friend WithEvents Tab_Control_Select As System.Windows.Forms.TabControl
    Friend WithEvents lbl_ModuleDigitalPowerPos1_2V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos2_5V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos3_3V As System.Windows.Forms.Label
    ''' <summary>
    ''' The negative rail's band runs from -12.5 to -11.8, so a range check must compare the same
    ''' way as for the positive rails, minimum first.
    ''' </summary>
    Friend WithEvents lbl_ModuleAnalogPowerNeg12_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleDigitalPowerPos5_0V As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleAnalogPowerPos2_75V As System.Windows.Forms.Label
    ''' <summary>
    ''' These numbered LabelNN fields keep designer default names, and their numbers are neither
    ''' contiguous nor in declaration order. For example, Label26 is declared much further down than
    ''' Label27.
    ''' </summary>
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' The three internal temperature labels pair with dEnvironmentTemperatureValue,
    ''' dRegulatorTemperatureValue and dFPGATemperatureValue and their 10.0 to 50.0 limits.
    ''' </summary>
    Friend WithEvents lbl_EnvironmentTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_RegulatorTemperatureValue As System.Windows.Forms.Label
    Friend WithEvents lbl_FPGATemperatureValue As System.Windows.Forms.Label
    ''' <summary>
    ''' The comparator channel labels are numbered 1 to 5. Channel 5 has direct, filter and
    ''' positive-threshold labels but no negative-threshold labels, so code that walks all five
    ''' channels must treat channel 5 on its own.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModuleDirectValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleDirectValue5 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabControllerConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    ''' <summary>
    ''' MinMaxControl, PIControllerControl, MuxControl and the other ACU_Controls types are user
    ''' controls from the imported ACU_Controls library.
    ''' </summary>
    Friend WithEvents mmc_Adder1 As ACU_Controls.MinMaxControl
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    ''' <summary>
    ''' The two PI controller controls are numbered 1 and 2, matching the C1 and C2 set-value and
    ''' actual-value multiplexers below.
    ''' </summary>
    Friend WithEvents picc_PIController1 As ACU_Controls.PIControllerControl
    Friend WithEvents picc_PIController2 As ACU_Controls.PIControllerControl
    ''' <summary>
    ''' Each MuxControl selects one input source. The C1/C2 suffix ties a multiplexer to the PI
    ''' controller of the same number.
    ''' </summary>
    Friend WithEvents muxc_ActualValueC1 As ACU_Controls.MuxControl
    Friend WithEvents muxc_Adder1Summand2 As ACU_Controls.MuxControl
    Friend WithEvents muxc_Adder1Summand1 As ACU_Controls.MuxControl
    Friend WithEvents muxc_ActualValueC2 As ACU_Controls.MuxControl
    Friend WithEvents muxc_SetValueC1 As ACU_Controls.MuxControl
    Friend WithEvents muxc_SetValueC2 As ACU_Controls.MuxControl
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' The class implements Ichk_AddConfigurationToParameters, whose name matches this check box.
    ''' </summary>
    Friend WithEvents chk_AddConfigurationToParameters As System.Windows.Forms.CheckBox
    Friend WithEvents muxc_PWMSetValue_0 As ACU_Controls.MuxControl
    Friend WithEvents muxc_WaterValve As ACU_Controls.MuxControl
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents wvc_WaterValveControl As ACU_Controls.WaterValveControl
    ''' <summary>
    ''' Each "Write…IntoRAM" button has its own Click handler. The form holds separate write buttons
    ''' for the controller configuration, interlock settings and USI high-speed configuration.
    ''' </summary>
    Friend WithEvents btn_WriteConfigurationIntoRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' The three timing text boxes hold text. A numeric use must parse it and must handle empty or
    ''' non-numeric input.
    ''' </summary>
    Friend WithEvents tbo_BlockingTimeForReclosing As System.Windows.Forms.TextBox
    Friend WithEvents tbo_BlockingTimeBeforeControllerEnables As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ChargingTimeForTheCapacitorBank As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Set value A and set value B each have their own text box and their own write button, so the
    ''' two values can be sent separately.
    ''' </summary>
    Friend WithEvents btn_WriteSetValueB As System.Windows.Forms.Button
    Friend WithEvents btn_WriteSetValueA As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueB As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' These status labels show module flags such as ready, interlock and contactor state. Each is
    ''' a separate label rather than an entry in a list.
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
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    ''' <summary>
    ''' The class implements IpsModuleName, whose name corresponds to this module-name text box.
    ''' </summary>
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    ''' <summary>
    ''' The threshold and filter labels show values read back, while the lbl_ComparatorModuleSet*
    ''' labels further down show set values. Keep the channel number in both names in step.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModuleNegThresholdValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleNegThresholdValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleFilterValue5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModulePosThresholdValue5 As System.Windows.Forms.Label
    ''' <summary>
    ''' The read serial-number labels pair by channel number with the tbo_ExpectedComparatorModuleSN
    ''' text boxes, so read and expected values can be shown side by side.
    ''' </summary>
    Friend WithEvents lbl_ComparatorModuleReadSN4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleReadSN2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleReadSN3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleReadSN1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ComparatorModuleReadSN5 As System.Windows.Forms.Label
    ''' <summary>
    ''' The two UdCorrection multiplexers select the control value and the actual value for
    ''' udcc_UdCorrectionControl0, which shares the _0 index.
    ''' </summary>
    Friend WithEvents muxc_UdCorrection_0_CtrlValue As ACU_Controls.MuxControl
    Friend WithEvents muxc_UdCorrection_0_ActualValue As ACU_Controls.MuxControl
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    ''' <summary>
    ''' The two difference-multiplier controls are numbered 1 and 2 like the PI controllers.
    ''' Swapping the numbers would swap which controller path each one belongs to.
    ''' </summary>
    Friend WithEvents dmc_DifferenceMultiplierControl2 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents dmc_DifferenceMultiplierControl1 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents udcc_UdCorrectionControl0 As ACU_Controls.UdCorrectionControl
    ''' <summary>
    ''' There are three separate live-view check boxes, for controller, environment and water-flow
    ''' data, so each can be switched on or off independently.
    ''' </summary>
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents TabUSIHighspeedConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    ''' <summary>
    ''' The form declares two high-speed USI send buttons, this one and
    ''' btn_SendUSIHighSpeedConfigurationIntoModuleRAM, and each has its own Click handling.
    ''' </summary>
    Friend WithEvents btn_SendingHS_USI As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    ''' <summary>
    ''' The lower and upper transfer-channel multiplexers each choose the source for one part of the
    ''' high-speed transfer. Changing one leaves the other part unchanged.
    ''' </summary>
    Friend WithEvents MuxControlUSIHighSpeedTransferChannelLower14Bits As ACU_Controls.MuxControl
    Friend WithEvents MuxControlUSIHighSpeedTransferChannelUpper14Bits As ACU_Controls.MuxControl
    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents TabWaterFlowConfiguration As System.Windows.Forms.TabPage
    Friend WithEvents Label69 As System.Windows.Forms.Label
    ''' <summary>
    ''' The flow-meter name text boxes pair by suffix 01 and 02 with WaterMeasurementControl01 and
    ''' WaterMeasurementControl02.
    ''' </summary>
    Friend WithEvents tbo_WaterMeasurementFlowMeterName02 As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents tbo_WaterMeasurementFlowMeterName01 As System.Windows.Forms.TextBox
    Friend WithEvents chk_WaterFlowLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents btn_WriteWaterflowConfiguration As System.Windows.Forms.Button
    Friend WithEvents WaterMeasurementControl02 As ACU_Controls.WaterMeasurementControl
    Friend WithEvents WaterMeasurementControl01 As ACU_Controls.WaterMeasurementControl
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    ''' <summary>
    ''' Negative set thresholds exist only for channels 1 to 4, while positive set thresholds run
    ''' from 1 to 5, the same split as for the read-back labels.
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
    ''' The expected serial numbers are editable text, in contrast to the read serial numbers, which
    ''' are labels. Whatever compares them must handle empty text.
    ''' </summary>
    Friend WithEvents tbo_ExpectedComparatorModuleSN5 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedComparatorModuleSN4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedComparatorModuleSN3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedComparatorModuleSN2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedComparatorModuleSN1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' The field tolerance band is entered as text and needs parsing before any numeric use.
    ''' </summary>
    Friend WithEvents tbo_FieldToleranceBand As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    ''' <summary>
    ''' LabelChannel1 to LabelChannel5 are the channel captions for the five comparator rows.
    ''' </summary>
    Friend WithEvents LabelChannel5 As System.Windows.Forms.Label
    Friend WithEvents LabelChannel4 As System.Windows.Forms.Label
    Friend WithEvents LabelChannel3 As System.Windows.Forms.Label
    Friend WithEvents LabelChannel2 As System.Windows.Forms.Label
    Friend WithEvents LabelChannel1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Judged by its name, this button relates the read serial-number labels to the expected
    ''' serial-number text boxes; its handler decides what is copied.
    ''' </summary>
    Friend WithEvents btn_MigrateReadModuleSNIntoExpectedModuleSN As System.Windows.Forms.Button
    ''' <summary>
    ''' The ICM and extension-module expected serial numbers pair with lbl_ICM_SN and
    ''' lbl_ExtensionModuleSN, the same read/expected pattern as the comparator channels.
    ''' </summary>
    Friend WithEvents tbo_ExpectedICM_SN As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ExpectedExtensionModuleSN As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtensionModuleSN As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents lbl_ICM_SN As System.Windows.Forms.Label
    ''' <summary>
    ''' The Datalogger tab page hosts UserControl_DataLogger declared at the end of the field list.
    ''' </summary>
    Friend WithEvents TabDatalogger As System.Windows.Forms.TabPage
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents pwmc_PWM1 As ACU_Controls.PWMControlVariableFrequenz_7_1
    Friend WithEvents Label79 As System.Windows.Forms.Label
    ''' <summary>
    ''' Clipboard calls in Windows Forms need a single-threaded apartment thread, which the UI
    ''' thread running a Click handler normally is.
    ''' </summary>
    Friend WithEvents btn_CopySerialNumbersAndModuleMDSToClipboard As System.Windows.Forms.Button
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    ''' <summary>
    ''' The opto-extension check box pairs with the extension-module serial number and with
    ''' muxc_OptExtD14_OptSigSel and lbl_OptExt_LstOpt, which all concern the extension module.
    ''' </summary>
    Friend WithEvents chk_OptoExtensionModuleConnected As System.Windows.Forms.CheckBox
    Friend WithEvents btn_WriteInterlockSettingsIntoRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' The ICM and opto-extension signal selectors each pair with a lbl_*_LstOpt label of the same
    ''' prefix.
    ''' </summary>
    Friend WithEvents muxc_ICM_D63_OptSigSel As ACU_Controls.MuxControl
    Friend WithEvents muxc_OptExtD14_OptSigSel As ACU_Controls.MuxControl
    ''' <summary>
    ''' A ToolTip stores hint text per control through SetToolTip, so one instance serves every
    ''' control on the form.
    ''' </summary>
    Friend WithEvents ToolTip_ICMIII As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_OptExt_LstOpt As System.Windows.Forms.Label
    Friend WithEvents lbl_ICM_LstOpt As System.Windows.Forms.Label
    Friend WithEvents lbl_ConditionalInterlockInfo As System.Windows.Forms.Label
    ''' <summary>
    ''' The interlock list control sits on the interlock tab. The class implements several interlock
    ''' list interfaces, and ciNumberOfModuleInterlocks gives the module's interlock count as 40.
    ''' </summary>
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII_7_1
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 and SelectedItem Nothing while no entry is chosen, so a
    ''' reader of the filter delay must handle that case.
    ''' </summary>
    Friend WithEvents cbo_ElectricalInterlockDigitalFilterDelayValue As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_DigitalFilterValue As System.Windows.Forms.Label
    ''' <summary>
    ''' The external temperature sensors A to D have display labels only. Unlike the three internal
    ''' temperatures, this file declares no value fields or limit constants for them.
    ''' </summary>
    Friend WithEvents lbl_ExtTempSensor_D As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_C As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_B As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_A As System.Windows.Forms.Label
    Friend WithEvents btn_SendUSIHighSpeedConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_HighSpeedTransferChannel_Frame As System.Windows.Forms.Label
    ''' <summary>
    ''' uc_DataLogger is declared WithEvents like the other controls, so its events can be handled
    ''' through Handles clauses on the form.
    ''' </summary>
    Friend WithEvents UserControl_DataLogger As uc_DataLogger

#Region "Class wide Constant Declarations"
    ''' <summary>
    ''' A Const is replaced at compile time, so every use sees 40. A loop from 0 to
    ''' ciNumberOfModuleInterlocks - 1 visits 40 entries.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 40
#End Region

#Region "Class wide Variable Declarations"
    ''' <summary>
    ''' It is declared without an initializer, so it holds the default value of
    ''' strct_USIModuleNbrModuleActive until code assigns it.
    ''' </summary>
    Private strctModulePosition As strct_USIModuleNbrModuleActive
    ''' <summary>
    ''' This counter starts at 0 when the form instance is created.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer
    ''' <summary>
    ''' These are the upper limits of the supply rail bands, and each pairs with the minimum of the
    ''' same rail below. The bands are not always centred on the nominal value. For example, the 1.2
    ''' V rail spans 1.0 to 1.5, which is 0.2 below and 0.3 above nominal.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    ''' <summary>
    ''' The 2.5 V rail spans 2.3 to 2.7, which is symmetric at 0.2 on each side of nominal, unlike
    ''' the 1.2 V rail.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    ''' <summary>
    ''' The 5.0 V digital band is 4.8 to 5.2, which is 0.2 on each side.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
    ''' <summary>
    ''' The analog 5.0 V limits equal the digital 5.0 V limits, but they are separate constants, so
    ''' changing one leaves the other unchanged.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2
    ''' <summary>
    ''' The +12.0 V band is 11.5 to 12.5, which is 0.5 on each side and a full 1.0 wide, the widest
    ''' of the positive rails.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' This upper limit of the negative rail is nearer to zero than the nominal -12.0. Swapping it
    ''' with the minimum would leave a pair whose lower end is above its upper end.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8
    ''' <summary>
    ''' These are the lower limits of the rail bands. Keep each one below its matching maximum so
    ''' the pair still spans a range. For example, the 3.3 V rail spans 3.1 to 3.5 and the 2.75 V
    ''' rail spans 2.55 to 2.95.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
    ''' <summary>
    ''' Paired with cdMaxModuleDigitalPowerPos2_5V, this gives a band 0.4 wide.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    ''' <summary>
    ''' With the 5.2 maximum, a reading of 4.9 lies inside the band and 4.7 lies below it.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos2_75V As Double = 2.55
    ''' <summary>
    ''' This is the lower limit for the analog 5.0 V rail, with the same 4.8 value as the digital
    ''' rail.
    ''' </summary>
    Private Const cdMinModuleAnalogPowerPos5_0V As Double = 4.8
    ''' <summary>
    ''' With 12.5 above, the +12 V band is 11.5 to 12.5. A reading of 11.4 falls below it.
    ''' </summary>
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    ''' <summary>
    ''' For the negative rail the minimum is the more negative bound, so the accepted band runs from
    ''' -12.5 up to -11.8. A reading of -12.0 lies inside it, and -11.5 lies outside because it is
    ''' too close to zero.
    ''' </summary>
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5
    ''' <summary>
    ''' Each reading field starts at the Double default of 0.0. That value lies outside every rail
    ''' band here, since even the lowest positive minimum is 1.0 and the negative rail tops out at
    ''' -11.8.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double
    Private dModuleAnalogPowerPos2_75V As Double
    Private dModuleAnalogPowerPos12_0V As Double
    ''' <summary>
    ''' Readings on this rail are negative. For example, -12.0 fits between -12.5 and -11.8, while
    ''' the initial 0.0 does not.
    ''' </summary>
    Private dModuleAnalogPowerNeg12_0V As Double
    ''' <summary>
    ''' The temperature readings also start at 0.0, which is below the 10.0 minimum shared by all
    ''' three sensors.
    ''' </summary>
    Private dFPGATemperatureValue As Double
    Private dRegulatorTemperatureValue As Double
    Private dEnvironmentTemperatureValue As Double
    ''' <summary>
    ''' All three temperature readings share the same band of 10.0 to 50.0. Each limit is a separate
    ''' constant, so changing one sensor's band leaves the other two unchanged.
    ''' </summary>
    Private Const cdMaxFPGATemperatureValue As Double = 50.0
    ''' <summary>
    ''' The regulator upper limit is 50.0, the same as the other two sensors. With the 10.0 minimum
    ''' it gives a band 40.0 wide.
    ''' </summary>
    Private Const cdMaxRegulatorTemperatureValue As Double = 50.0
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50.0
    ''' <summary>
    ''' A reading of 9.5 falls below this minimum and 10.0 is the boundary. Whether the boundary
    ''' counts as inside depends on the comparison used by the reading code.
    ''' </summary>
    Private Const cdMinFPGATemperatureValue As Double = 10.0
    Private Const cdMinRegulatorTemperatureValue As Double = 10.0
    Private Const cdMinEnvironmentTemperatureValue As Double = 10.0
#End Region

End Class

End Namespace
