Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_MFU_SE_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' Holds the non-visual components of the form. Disposing the container disposes every
    ''' component that was added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btn_ControllerConfiguration_SendSetValueC As System.Windows.Forms.Button
    Friend WithEvents tbo_ControllerSetValueC As System.Windows.Forms.TextBox
    Friend WithEvents btn_ControllerConfiguration_SendSetValueB As System.Windows.Forms.Button
    Friend WithEvents btn_ControllerConfiguration_SendSetValueA As System.Windows.Forms.Button
    ''' <summary>
    ''' Each of the set values A to D has a text box and a send button named with the same letter. C
    ''' and D are declared above A and B.
    ''' </summary>
    Friend WithEvents tbo_ControllerSetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_ControllerSetValueB As System.Windows.Forms.TextBox
    Friend WithEvents btn_MFUModuleWriteDifferenceMultiplierSettingsIntoMFURAM As System.Windows.Forms.Button
    Friend WithEvents btn_MFUModuleWriteDACConfiguartionIntoMFURAM As System.Windows.Forms.Button
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents chk_ControllerLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_Misc As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfiguration_SetValues As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerConfig_DAC_1_4 As System.Windows.Forms.Label
    Friend WithEvents UserControl_MFUUSIHighSpeedConfiguration As Power_Config_Advanced.uc_MFUUSIHighSpeedConfiguration
    Friend WithEvents UserControl_DataLogger As Power_Config_Advanced.uc_DataLogger
    Friend WithEvents lbl_DifferenceC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DifferenceC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Difference_CLD As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSum2 As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSum1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchAdderSummand1Mux As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchAdderSummand2 As System.Windows.Forms.Label

    ''' <summary>
    ''' A Date field starts at Date.MinValue, so until something writes it, this field holds no real
    ''' clock reading. Being Friend, it can be written from anywhere in the assembly.
    ''' </summary>
    Friend FriendClass_dateMFURealtimeClock As Date

#Region " constants"
    ' maximum counter used to extend the 100 ms timers if no answer is available
    Private Const ciTimerExtensionCounterMax As Integer = 10
    '---------------------------------------------------------------------------------------
    ' Constant:		ciMFUCommandNOPTimerMax = 10
    '
    ' Description:	Maximum of the MFU command NOP timer. 10 corresponds to a time
    '               of 1 second with the 100 ms timer
    ' Type:			Integer
    ' Module:		frm_MFU_SE_7_1
    '---------------------------------------------------------------------------------------
    Private Const ciMFUCommandNOPTimerMax As Integer = 10
#End Region

#Region " variables"
    ''' <summary>
    ''' Declared with Dim at class level, so it is Private to this form even without the keyword.
    ''' </summary>
    Dim strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive

    ' timer extension counter to avoid deadlock

    '---------------------------------------------------------------------------------------
    ' Variable:		iMFUCommandNOPTimer
    '
    ' Description:	Counter of the MFU command NOP timer, limited by
    '               ciMFUCommandNOPTimerMax
    ' Type:			Integer
    ' Module:		frm_MFU_SE_7_1
    '---------------------------------------------------------------------------------------

    ' indicator if form has already been loaded completely

#Region " variables"
    'Module Power Supply Voltages

    '---------------------------------------------------------------------------------------
    ' Variable:		FriendClass_dModuleDigitalPowerPos1_2V
    '
    ' Description:	This value is the actual value of the ModuleDigitalPowerPos1_2V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    '---------------------------------------------------------------------------------------
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    '---------------------------------------------------------------------------------------
    ' Variable:		FriendClass_dModuleDigitalPowerPos2_5V
    '
    ' Description:	This value is the actual value of the ModuleDigitalPowerPos2_5V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    '---------------------------------------------------------------------------------------
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    '---------------------------------------------------------------------------------------
    ' Variable:		FriendClass_dModuleDigitalPowerPos3_3V
    '
    ' Description:	This value is the actual value of the ModuleDigitalPowerPos3_3V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    '---------------------------------------------------------------------------------------
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    '---------------------------------------------------------------------------------------
    ' Variable:		FriendClass_dModuleDigitalPowerPos5_0V
    '
    ' Description:	This value is the actual value of the ModuleDigitalPowerPos5_0V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    '---------------------------------------------------------------------------------------
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    '---------------------------------------------------------------------------------------
    ' Variable:		FriendClass_dModulePowerPad1
    '
    ' Description:	This value is the actual value of the ModulePowerPad1
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    '---------------------------------------------------------------------------------------
    Friend FriendClass_dModulePowerPad1 As Double
    '---------------------------------------------------------------------------------------
    ' Variable:		FriendClass_dModulePowerPad2
    '
    ' Description:	This value is the actual value of the ModulePowerPad2
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    '---------------------------------------------------------------------------------------
    Friend FriendClass_dModulePowerPad2 As Double
    '---------------------------------------------------------------------------------------
    ' Variable:		FriendClass_dModuleAnalogPowerPos12_0V
    '
    ' Description:	This value is the actual value of the ModuleAnalogPowerPos12_0V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    '---------------------------------------------------------------------------------------
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    '---------------------------------------------------------------------------------------
    ' Variable:		FriendClass_dModuleAnalogPowerNeg12_0V
    '
    ' Description:	This value is the actual value of the ModuleAnalogPowerNeg12_0V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    '---------------------------------------------------------------------------------------
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double

    '---------------------------------------------------------------------------------------
    ' Constant:		cdMaxModuleDigitalPowerPos1_2V
    '
    ' Description:	This value describes maximum value of the digital power supply 1.2V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 1.5
    '---------------------------------------------------------------------------------------
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMaxModuleDigitalPowerPos2_5V
    '
    ' Description:	This value describes maximum value of the digital power supply 2.5V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 2.7
    '---------------------------------------------------------------------------------------
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMaxModuleDigitalPowerPos3_3V
    '
    ' Description:	This value describes maximum value of the digital power supply 3.3V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 3.5
    '---------------------------------------------------------------------------------------
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMaxModuleDigitalPowerPos5_0V
    '
    ' Description:	This value describes maximum value of the digital power supply 5.0V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 5.2
    '---------------------------------------------------------------------------------------
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMaxModuleAnalogPowerPos12_0V
    '
    ' Description:	This value describes maximum value of the analog power supply 12V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 12.5
    '---------------------------------------------------------------------------------------
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMaxModuleAnalogPowerNeg12_0V
    '
    ' Description:	This value describes maximum value of the analog power supply -12V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to -11.8
    '---------------------------------------------------------------------------------------
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMinModuleDigitalPowerPos1_2V
    '
    ' Description:	This value describes minimum value of the digital power supply 1.2V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 1
    '---------------------------------------------------------------------------------------
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMinModuleDigitalPowerPos2_5V
    '
    ' Description:	This value describes minimum value of the digital power supply 2.5V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 2.3
    '---------------------------------------------------------------------------------------
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMinModuleDigitalPowerPos3_3V
    '
    ' Description:	This value describes minimum value of the digital power supply 3.3V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 3.1
    '---------------------------------------------------------------------------------------
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMinModuleDigitalPowerPos5_0V
    '
    ' Description:	This value describes minimum value of the digital power supply 5.0V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 4.8
    '---------------------------------------------------------------------------------------
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMinModuleAnalogPowerPos12_0V
    '
    ' Description:	This value describes minimum value of the analog power supply 12V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 11.5
    '---------------------------------------------------------------------------------------
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMinModuleAnalogPowerNeg12_0V
    '
    ' Description:	This value describes minimum value of the analog power supply -12V
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to -12.5
    '---------------------------------------------------------------------------------------
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    '---------------------------------------------------------------------------------------
    ' Variable:		FriendClass_dDCDCConverterTemperatureValue
    '
    ' Description:	This value describes actual value of the DCDCConverterTemperatureValue
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    '---------------------------------------------------------------------------------------
    Friend FriendClass_dDCDCConverterTemperatureValue As Double
    '---------------------------------------------------------------------------------------
    ' Variable:		FriendClass_dRegulatorTemperatureValue
    '
    ' Description:	This value describes actual value of the RegulatorTemperatureValue
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    '---------------------------------------------------------------------------------------
    Friend FriendClass_dRegulatorTemperatureValue As Double
    '---------------------------------------------------------------------------------------
    ' Variable:		FriendClass_dEnvirementTemperatureValue
    '
    ' Description:	This value describes actual value of the EnvirementTemperatureValue
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    '---------------------------------------------------------------------------------------
    Friend FriendClass_dEnvirementTemperatureValue As Double

    '---------------------------------------------------------------------------------------
    ' Constant:		cdMaxDCDCConverterTemperatureValue
    '
    ' Description:	This value describes maximum value of the DCDCConverterTemperature
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 50
    '---------------------------------------------------------------------------------------
    Private Const cdMaxDCDCConverterTemperatureValue As Double = 50.0
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMaxRegulatorTemperatureValue
    '
    ' Description:	This value describes maximum value of the RegulatorTemperature
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 50
    '---------------------------------------------------------------------------------------
    Private Const cdMaxRegulatorTemperatureValue As Double = 50.0
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMaxEnvironmentTemperatureValue
    '
    ' Description:	This value describes maximum value of the EnvironmentTemperature
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 50
    '---------------------------------------------------------------------------------------
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50.0
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMinDCDCConverterTemperatureValue
    '
    ' Description:	This value describes minimum value of the DCDCConverterTemperature
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 10
    '---------------------------------------------------------------------------------------
    Private Const cdMinDCDCConverterTemperatureValue As Double = 10.0
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMinRegulatorTemperatureValue
    '
    ' Description:	This value describes minimum value of the RegulatorTemperature
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 10
    '---------------------------------------------------------------------------------------
    Private Const cdMinRegulatorTemperatureValue As Double = 10.0
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMinEnvirementTemperatureValue
    '
    ' Description:	This value describes minimum value of the EnvirementTemperature
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 10
    '---------------------------------------------------------------------------------------
    Private Const cdMinEnvirementTemperatureValue As Double = 10.0

    '---------------------------------------------------------------------------------------
    ' Constant:		cdMinDACGainValue
    '
    ' Description:	This value describes minimum value of the DACGain
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 0
    '---------------------------------------------------------------------------------------
    Private Const cdMinDACGainValue As Double = 0
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMaxDACGainValue
    '
    ' Description:	This value describes maximum value of the DACGain
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 1.9
    '---------------------------------------------------------------------------------------
    Private Const cdMaxDACGainValue As Double = 1.9
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMaxDACOffsetValue
    '
    ' Description:	This value describes maximum value of the DACOffset
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to 10
    '---------------------------------------------------------------------------------------
    Private Const cdMaxDACOffsetValue As Double = 10.0
    '---------------------------------------------------------------------------------------
    ' Constant:		cdMinDACOffsetValue
    '
    ' Description:	This value describes minimum value of the DACOffset
    ' Type:			Double
    ' Module:		frm_MFU_SE_7_1
    ' Calculation:  The value is set to -10
    '---------------------------------------------------------------------------------------
    Private Const cdMinDACOffsetValue As Double = -10.0

#End Region

#End Region

End Class
End Namespace
