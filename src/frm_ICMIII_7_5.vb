' Declares the fields of one part of a Windows Forms window class in the Power_Config_Advanced
' namespace. The designer-held controls are grouped for four SPI extension channels, the interlock
' digital filter delays, three MuxControl set/actual pairs, two set values and a data logger tab.
' The class also holds fixed lower and upper limits for eight module supply rails, next to Double
' fields for the latest rail voltages and three temperatures. Limits and readings are tied
' together only by a shared name suffix, so changing one rail means touching its Min constant, its
' Max constant and the matching field.
Option Explicit On
Option Strict On


Imports System.Data.SqlClient
Imports System.Math

Imports ACU_Controls
Imports MessagingToolkit.QRCode.Codec


Namespace Power_Config_Advanced
    ''' <summary> The 'build-in' time interval function for displaying a data logger code only works for 'ICMIII/LC_ICMIII' windows because of the 
    ''' following two additional interfaces '''Form_Supports''' and '''UserControl_Supports''': 
    ''' '<see cref="Iplst_AllCurrentlyPendingOrMemorizedInterlocks"/>', '<see cref="IInterlockNotPending"/>', '<see cref="IInterlockNotMemorized"/>' 
    ''' and <see cref="Iplst_AllInterlockTexts"/>.
    ''' So just copy from for instance here:
    ''' - the variable identifiers 'ciNumberOfModuleInterlocks', 'Iplst_AllCurrentlyPendingInterlocks',
    '''  'Iplst_AllMemorizedInterlocks', 'Form_ICMIII_Shown' and  'Iplst_AllInterlockTexts',
    ''' - methods 'TimeInterval_Click', 'frm_ICMIII_Resize' and 'HereWeGo'
    ''' - as well as code line 'Form_ltc_ICMIII_ModuleInterlockListIIIb_7_1.Close()' inside 'frm_ICMIII_FormClosing'
    ''' </summary>
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Friend Class frm_ICMIII_7_5
        Inherits System.Windows.Forms.Form
        Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters
        Implements ISendModuleConfiguration

        'Windows Form-Designer erforderlich
        Private components As System.ComponentModel.IContainer

        ''' <summary>
        ''' Because these fields are WithEvents, any Handles clause on them follows the field:
        ''' assigning a new instance detaches the handlers from the old control and attaches them to
        ''' the new one.
        ''' </summary>
        Friend WithEvents lbl_ComparatorsRect As System.Windows.Forms.Label
        ''' <summary>
        ''' The SPI controls follow one naming pattern from CH1 to CH4. Each channel has a module
        ''' combo box, a version combo box, a status label and a Desc label, so adding or removing a
        ''' channel needs the whole set to keep them aligned.
        ''' </summary>
        Friend WithEvents cbo_SelectConnectedModule_SPI_CH1 As System.Windows.Forms.ComboBox
        Friend WithEvents cbo_SelectConnectedModule_SPI_CH2 As System.Windows.Forms.ComboBox
        Friend WithEvents cbo_SelectConnectedModule_SPI_CH3 As System.Windows.Forms.ComboBox
        Friend WithEvents cbo_SelectConnectedModule_SPI_CH4 As System.Windows.Forms.ComboBox
        Friend WithEvents lbl_ConnectionStatus_SPI_CH1 As System.Windows.Forms.Label
        Friend WithEvents lbl_ConnectionStatus_SPI_CH2 As System.Windows.Forms.Label
        Friend WithEvents lbl_ConnectionStatus_SPI_CH3 As System.Windows.Forms.Label
        Friend WithEvents lbl_ConnectionStatus_SPI_CH4 As System.Windows.Forms.Label
        Friend WithEvents lbl_SelectConnectedModule_SPI_CH1 As System.Windows.Forms.Label
        Friend WithEvents cbo_ModuleVersion_SPI_CH1 As System.Windows.Forms.ComboBox
        Friend WithEvents lbl_ModuleVersion_SPI_CH1 As System.Windows.Forms.Label
        Friend WithEvents lbl_ModuleVersion_SPI_CH2 As System.Windows.Forms.Label
        Friend WithEvents cbo_ModuleVersion_SPI_CH2 As System.Windows.Forms.ComboBox
        Friend WithEvents lbl_SelectConnectedModule_SPI_CH2 As System.Windows.Forms.Label
        Friend WithEvents lbl_ModuleVersion_SPI_CH3 As System.Windows.Forms.Label
        Friend WithEvents cbo_ModuleVersion_SPI_CH3 As System.Windows.Forms.ComboBox
        Friend WithEvents lbl_SelectConnectedModule_SPI_CH3 As System.Windows.Forms.Label
        Friend WithEvents lbl_ModuleVersion_SPI_CH4 As System.Windows.Forms.Label
        Friend WithEvents cbo_ModuleVersion_SPI_CH4 As System.Windows.Forms.ComboBox
        Friend WithEvents lbl_SelectConnectedModule_SPI_CH4 As System.Windows.Forms.Label
        Friend WithEvents lbl_ConnectionStatus_SPI_CH1Desc As System.Windows.Forms.Label
        Friend WithEvents lbl_ConnectionStatus_SPI_CH2Desc As System.Windows.Forms.Label
        Friend WithEvents lbl_ConnectionStatus_SPI_CH3Desc As System.Windows.Forms.Label
        Friend WithEvents lbl_ConnectionStatus_SPI_CH4Desc As System.Windows.Forms.Label
        Friend WithEvents lbl_ExtensionModulesHeadline As System.Windows.Forms.Label
        ''' <summary>
        ''' Each filter delay text box pairs with a time unit combo box of the same interlock kind,
        ''' water flow or electrical. A delay is therefore entered as a number plus a separately
        ''' chosen unit.
        ''' </summary>
        Friend WithEvents tbo_WaterFlowInterlockDigitalFilterDelayValue As System.Windows.Forms.TextBox
        Friend WithEvents tbo_ElectricalInterlockDigitalFilterDelayValue As System.Windows.Forms.TextBox
        Friend WithEvents lbl_WaterFlowInterlocksDigitalFilter As System.Windows.Forms.Label
        Friend WithEvents lbl_ElectricalInterlocksDigitalFilter As System.Windows.Forms.Label
        Friend WithEvents lbl_DigitalFilterValueHeadline As System.Windows.Forms.Label
        Friend WithEvents cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit As System.Windows.Forms.ComboBox
        Friend WithEvents cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit As System.Windows.Forms.ComboBox
        Friend WithEvents lbl_ConditionalInterlockInfo As System.Windows.Forms.Label
        Friend WithEvents btn_WriteInterlockConfigurationIntoModuleRAM As System.Windows.Forms.Button
        Friend WithEvents chk_OptoExtensionModuleConnected As System.Windows.Forms.CheckBox
        Friend WithEvents lbl_DigitalFilterValueRect As System.Windows.Forms.Label
        Friend WithEvents lbl_ExtensionModulesRect As System.Windows.Forms.Label
        ''' <summary>
        ''' The type comes from the imported ACU_Controls library but is named in full here.
        ''' </summary>
        Friend WithEvents WaterMeasurementControl02 As ACU_Controls.WaterMeasurementControl_7_0
        Friend WithEvents WaterMeasurementControl01 As ACU_Controls.WaterMeasurementControl_7_0
        Friend WithEvents lbl_GreekSumSignAdder1 As System.Windows.Forms.Label
        ''' <summary>
        ''' There are three MuxControl pairs, one SetValue and one ActualValue each for C1, C2 and
        ''' C3. Each index also has its own Delta label further down.
        ''' </summary>
        Friend WithEvents muxc_ActualValueC3 As ACU_Controls.MuxControl
        Friend WithEvents muxc_SetValueC3 As ACU_Controls.MuxControl
        Friend WithEvents muxc_ActualValueC2 As ACU_Controls.MuxControl
        Friend WithEvents muxc_SetValueC2 As ACU_Controls.MuxControl
        Friend WithEvents muxc_ActualValueC1 As ACU_Controls.MuxControl
        Friend WithEvents muxc_SetValueC1 As ACU_Controls.MuxControl
        Friend WithEvents lbl_InputC3 As System.Windows.Forms.Label
        Friend WithEvents lbl_DeltaC3 As System.Windows.Forms.Label
        Friend WithEvents lbl_DeltaC2 As System.Windows.Forms.Label
        Friend WithEvents lbl_DeltaC1 As System.Windows.Forms.Label
        Friend WithEvents lbl_ToFSP069_71_48_2 As System.Windows.Forms.Label
        Friend WithEvents lbl_ToFSP089_71_48_2 As System.Windows.Forms.Label
        Friend WithEvents lbl_PSSActive As System.Windows.Forms.Label
        Friend WithEvents lbl_ExtControllerLock As System.Windows.Forms.Label
        Friend WithEvents lbl_MainContactorClosed As System.Windows.Forms.Label
        Friend WithEvents lbl_ControllerEnable As System.Windows.Forms.Label
        Friend WithEvents lbl_CheckSum As System.Windows.Forms.Label
        Friend WithEvents lbl_NoInterlock As System.Windows.Forms.Label
        Friend WithEvents lbl_PowerSupplyStatus As System.Windows.Forms.Label
        Friend WithEvents lbl_MiscRect As System.Windows.Forms.Label
        Friend WithEvents lbl_Info As System.Windows.Forms.Label
        Friend WithEvents lbl_ToleranceLine3 As System.Windows.Forms.Label
        Friend WithEvents lbl_Name As System.Windows.Forms.Label
        Friend WithEvents lbl_ As System.Windows.Forms.Label
        Friend WithEvents lbl_VoltagesHeadline As System.Windows.Forms.Label
        Friend WithEvents lbl_ThresholdHeadline As System.Windows.Forms.Label
        Friend WithEvents lbl_ToleranceLine2 As System.Windows.Forms.Label
        Friend WithEvents lbl_ToleranceLine1 As System.Windows.Forms.Label
        Friend WithEvents lbl_ToleranceLine5 As System.Windows.Forms.Label
        Friend WithEvents lbl_ToleranceLine4 As System.Windows.Forms.Label
        Friend WithEvents Label7 As System.Windows.Forms.Label
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents lbl_FlowMeterSettingsRect As System.Windows.Forms.Label
        Friend WithEvents lbl_InputAdder2Summand2 As System.Windows.Forms.Label
        Friend WithEvents lbl_InputAdder1Summand2 As System.Windows.Forms.Label
        Friend WithEvents lbl_OutputC1C2C3 As System.Windows.Forms.Label
        Friend WithEvents lvl_SetValue_B_V As System.Windows.Forms.Label
        Friend WithEvents lbl_SetValue_A_V As System.Windows.Forms.Label
        ''' <summary>
        ''' Set values A and B each have a text box and a send button, declared as parallel pairs.
        ''' </summary>
        Friend WithEvents btn_SendSetValueB As System.Windows.Forms.Button
        Friend WithEvents btn_SendSetValueA As System.Windows.Forms.Button
        Friend WithEvents tbo_SetValueA As System.Windows.Forms.TextBox
        Friend WithEvents tbo_SetValueB As System.Windows.Forms.TextBox
        Friend WithEvents lbl_SetValueSettingsHeadline As System.Windows.Forms.Label
        Friend WithEvents lbl_SetValueSettingsRect As System.Windows.Forms.Label
        Friend WithEvents Label3 As System.Windows.Forms.Label
        Friend WithEvents Label6 As System.Windows.Forms.Label
        Friend WithEvents tabpg_DataLogger As System.Windows.Forms.TabPage
        ''' <summary>
        ''' The type is qualified with this file's own namespace, so it resolves to the
        ''' uc_DataLogger declared in Power_Config_Advanced.
        ''' </summary>
        Friend WithEvents UserControl_DataLogger As Power_Config_Advanced.uc_DataLogger

#Region "Variables"

        ''' <summary> For Boolean assignment compare look in 'UC_UserInterlock.vb' </summary>
        Private Const ciNumberOfModuleInterlocks As Integer = 40


        ''' <summary>
        ''' Holds a value of type strct_USIModuleNbrModuleActive. It has no initializer, so it
        ''' starts at that type's default.
        ''' </summary>
        Private strctModulePosition As strct_USIModuleNbrModuleActive


        ''' <summary>
        ''' An Integer field with no initializer, so it starts at 0 when the form is created.
        ''' </summary>
        Private iSkipTimerExecutionCounter As Integer

        ''' <summary>
        ''' These are upper limits per rail, in volts. The windows are not symmetric around nominal:
        ''' the 1.2 V rail spans 1.0 to 1.5 (−0.2/+0.3), while the 2.5, 3.3, 5.0 and 2.75 V rails
        ''' each span ±0.2, for example 3.1 to 3.5 for 3.3 V.
        ''' </summary>
        Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
        Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
        Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
        Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
        Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
        Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2
        ''' <summary>
        ''' The +12 V rail has the widest positive band, 11.5 to 12.5, which is ±0.5 around nominal.
        ''' </summary>
        Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
        ''' <summary>
        ''' For the negative rail the Max constant is the value closer to zero. Since −11.8 is above
        ''' −12.5, the band runs from −12.5 to −11.8, which is 0.5 below nominal but only 0.2 above
        ''' it.
        ''' </summary>
        Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8

        ''' <summary>
        ''' These lower limits pair by suffix with the Max constants above. Each Min must stay below
        ''' its Max, which for the negative rail means the Min is the more negative number.
        ''' </summary>
        Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
        Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
        Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
        Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
        Private Const cdMinModuleAnalogPowerPos2_75V As Double = 2.55
        Private Const cdMinModuleAnalogPowerPos5_0V As Double = 4.8
        Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
        ''' <summary>
        ''' Swapping this value with cdMaxModuleAnalogPowerNeg12_0V would give an empty band,
        ''' because the Min would then sit above the Max.
        ''' </summary>
        Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

        ''' <summary>
        ''' These hold the latest rail readings, one per suffix, compared in meaning against the
        ''' Min/Max pairs of the same name. They start at 0.0 until assigned, and 0.0 lies outside
        ''' every window declared above, including the negative band from −12.5 to −11.8.
        ''' </summary>
        Private dModuleDigitalPowerPos1_2V As Double
        Private dModuleDigitalPowerPos2_5V As Double
        Private dModuleDigitalPowerPos3_3V As Double
        Private dModuleDigitalPowerPos5_0V As Double
        Private dModuleAnalogPowerPos2_75V As Double
        Private dModuleAnalogPowerPos12_0V As Double
        Private dModuleAnalogPowerNeg12_0V As Double

        ''' <summary>
        ''' Unlike the voltages, the temperatures have no limit constants in this class. Each starts
        ''' at 0.0 until it is set.
        ''' </summary>
        Private dFPGATemperatureValue As Double
        Private dRegulatorTemperatureValue As Double
        Private dEnvironmentTemperatureValue As Double


#End Region

#Region "Form_Methods"

#End Region

#Region "Communication_Event_Methods"

#End Region

#Region "Threads"

#End Region

#Region "SaftyCall"


#End Region

#Region "Subfunctions"

#End Region

#Region "Resize_Methods"

#End Region

    End Class
End Namespace
