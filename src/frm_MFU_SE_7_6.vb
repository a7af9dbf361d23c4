' Declares the fields of a Windows Forms form that implements ISendModuleConfiguration and
' Ichk_AddConfigurationToParameters. It holds the designer controls for the DAC gain and offset
' boxes, set-value entry, mux and comparator selectors, the MPS tab and embedded user controls. It
' also holds numeric state for adder sums, supply-rail voltages and temperatures, each group
' followed by constant lower and upper bounds.
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_MFU_SE_7_6
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Gain boxes run from 1 to 3 while the offset boxes below run from 1 to 4, so code that
    ''' addresses these boxes by number must allow for the different counts.
    ''' </summary>
    Friend WithEvents tbo_DACGain_3 As TextBox
    Friend WithEvents tbo_DACGain_1 As TextBox
    Friend WithEvents tbo_DACGain_2 As TextBox
    Friend WithEvents Label198 As Label
    Friend WithEvents Label199 As Label
    Friend WithEvents Label200 As Label
    Friend WithEvents Label201 As Label
    Friend WithEvents tbo_DACOffset_4 As TextBox
    Friend WithEvents tbo_DACOffset_3 As TextBox
    Friend WithEvents tbo_DACOffset_1 As TextBox
    Friend WithEvents tbo_DACOffset_2 As TextBox
    ''' <summary>
    ''' Each WithEvents field lets Handles clauses bind event handlers to the control it holds;
    ''' assigning a new control to the field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents btn_ControllerConfiguration_SendTabParam As Button
    ''' <summary>
    ''' The four DAC mux fields are declared in the order 3, 2, 4, 1, so the declaration order does
    ''' not match the numbering.
    ''' </summary>
    Friend WithEvents MuxControlDAC3 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC4 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlDAC1 As ACU_Controls.MuxControl
    Friend WithEvents lbl_Misc As Label
    Friend WithEvents lbl_SetValueSettings As Label
    Friend WithEvents btn_ControllerConfiguration_SendSetValueB As Button
    Friend WithEvents btn_ControllerConfiguration_SendSetValueA As Button
    ''' <summary>
    ''' Set values A and B each have their own text box and their own send button, declared just
    ''' above.
    ''' </summary>
    Friend WithEvents tbo_ControllerSetValueA As TextBox
    Friend WithEvents tbo_ControllerSetValueB As TextBox
    Friend WithEvents btn_ControllerConfiguration_SendDifferenceMultiplierSettingsIntoMFURAM As Button
    Friend WithEvents btn_MFUModuleWriteDACConfiguartionIntoMFURAM As Button
    Friend WithEvents Label127 As Label
    Friend WithEvents Label126 As Label
    Friend WithEvents Label125 As Label
    Friend WithEvents Label124 As Label
    ''' <summary>
    ''' The MPS tab has its own live-view checkbox, declared separately further down.
    ''' </summary>
    Friend WithEvents chk_ControllerLiveView As CheckBox
    Friend WithEvents Label172 As Label
    Friend WithEvents Label171 As Label
    Friend WithEvents lbl_ControllerConfiguration_Misc As Label
    Friend WithEvents lbl_ControllerConfiguration_SetValues As Label
    Friend WithEvents TabMPS As TabPage
    Friend WithEvents lbl_MPS_OutSel As Label
    Friend WithEvents muxc_MPS_OutSel As ACU_Controls.MuxControl
    Friend WithEvents lbl_MPSLine2 As Label
    Friend WithEvents cc_MPS_Comparator As ACU_Controls.ComparatorControl
    Friend WithEvents lbl_MPS_DeltaSel As Label
    Friend WithEvents muxc_MPS_DeltaSel As ACU_Controls.MuxControl
    Friend WithEvents lbl_MPS_Status As Label
    Friend WithEvents lbl_MPSLine1 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents lbl_MPS_StatusDisplayed As Label
    Friend WithEvents btn_MPS_SendTabParam As Button
    Friend WithEvents chk_MPSLiveView As CheckBox
    ''' <summary>
    ''' These fields hold embedded user controls of project types rather than standard WinForms
    ''' controls.
    ''' </summary>
    Friend WithEvents UserControl_MFUintScope_4ch As uc_MFUintScope_4ch
    Friend WithEvents lbl_DAC As Label
    Friend WithEvents lbl_DACLine As Label
    Friend WithEvents lbl_DACOutput_intScopeInputMultiplexerSettings As Label
    Friend WithEvents lbl_ControllerConfig_DAC As Label
    Friend WithEvents UserControl_MFUUSIHighSpeedConfiguration As uc_MFUUSIHighSpeedConfiguration
    Friend WithEvents UserControl_DataLogger As uc_DataLogger
    Friend WithEvents btn_ConvenientDACSetting As Button
    Friend WithEvents lbl_SwitchFiringSignalC1_2 As Label
    Friend WithEvents lbl_SwitchFiringSignalC2_1 As Label
    Friend WithEvents lbl_SwitchFiringSignalC1_1 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents lbl_SwitchFiringSignalCx As Label
    Friend WithEvents lbl_DegaussingComparatorOutput2 As Label
    Friend WithEvents lbl_DegaussingComparatorOutput3 As Label
    Friend WithEvents lbl_DegaussingComparatorOutput4 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents lbl_DegaussingComparatorOutput5 As Label
    Friend WithEvents lbl_DegaussingComparatorOutput6 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents lbl_UstatCompOut_PWMDrive_C2 As Label
    Friend WithEvents lbl_UstatCompOut_PWMDrive_C1 As Label
    Friend WithEvents lbl_DifferenceC2 As Label
    Friend WithEvents lbl_DifferenceC1 As Label
    Friend WithEvents lbl_Adder1Sum As Label
    Friend WithEvents lbl_SwitchFireingSignalPreMux As Label
    Friend WithEvents lbl_SwitchV5V6 As Label
    Friend WithEvents lbl_SwitchFiringSignal As Label
    Friend WithEvents lbl_LocalSetValue_3 As Label
    Friend WithEvents lbl_Adder2_Output As Label
    Friend WithEvents lbl_Adder1_Output As Label
    Friend WithEvents lbl_Controller2_Output As Label
    Friend WithEvents lbl_Controller1_Output As Label
    Friend WithEvents lbl_SwitchControllerOutput As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents muxc_Adder2Summand1 As ACU_Controls.MuxControl
    Friend WithEvents muxc_Adder2Summand2 As ACU_Controls.MuxControl
    Friend WithEvents lbl_Adder2Sum As Label
    Friend WithEvents lbl_Adder_2_Summand_2_1 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents lbl_Adder_2_Summand_1_1 As Label
    Friend WithEvents lbl_Adder_2_Summand_1_2 As Label
    Friend WithEvents lbl_Adder1_2_MinMax As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents lbl_SwitchedControllerOut As Label
    Friend WithEvents lbl_Adder_2_SumOut As Label
    Friend WithEvents lbl_Adder_1_SumOut As Label
    Friend WithEvents lbl_Adder2OutLine_1 As Label
    Friend WithEvents UserControl_MFUSwitchingOperations As uc_MFUSwitchingOperations

    ''' <summary>
    ''' A DateTime field holds DateTime.MinValue until it is assigned.
    ''' </summary>
    Private dateMFURealtimeClock As DateTime
    ''' <summary>
    ''' Both counter limits are 10 and have no declared type.
    ''' </summary>
    Private Const ciTimerExtensionCounterMax = 10
    Private Const ciMFUCommandNOPTimerMax = 10
    Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive

    ''' <summary>
    ''' Both sums start at 0.0 because Double fields default to zero.
    ''' </summary>
    Private dAdder1_SumOut As Double
    Private dAdder2_SumOut As Double

    Private dModuleDigitalPowerPos1_2V As Double
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double
    ''' <summary>
    ''' The two pad values have no bound constants in the groups below, unlike the other rail
    ''' readings.
    ''' </summary>
    Private dModulePowerPad1 As Double
    Private dModulePowerPad2 As Double
    Private dModuleAnalogPowerPos12_0V As Double
    Private dModuleAnalogPowerNeg12_0V As Double

    ''' <summary>
    ''' Each Max constant pairs with the Min constant of the same rail below it. For example, the
    ''' 3.3 V rail lies between 3.1 and 3.5, and the 1.2 V rail lies between 1.0 and 1.5, which is
    ''' 0.2 below and 0.3 above the nominal value.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' For the negative rail, the Min value of -12.5 is the more negative bound and the Max value
    ''' of -11.8 is the less negative one. A reading of -12.0 therefore falls between them.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    ''' <summary>
    ''' All three temperatures default to 0.0, which lies below the lower bound of 10 declared below
    ''' until a value is stored.
    ''' </summary>
    Private dDCDCConverterTemperatureValue As Double
    Private dRegulatorTemperatureValue As Double
    Private dEnvirementTemperatureValue As Double

    ''' <summary>
    ''' All three temperature readings share the same range of 10 to 50. The constant names use
    ''' different spellings (Environment versus Envirement), so each must be written exactly as
    ''' declared.
    ''' </summary>
    Private Const cdMaxDCDCConverterTemperatureValue As Double = 50
    Private Const cdMaxRegulatorTemperatureValue As Double = 50
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50
    Private Const cdMinDCDCConverterTemperatureValue As Double = 10
    Private Const cdMinRegulatorTemperatureValue As Double = 10
    Private Const cdMinEnvirementTemperatureValue As Double = 10

    ''' <summary>
    ''' Gain values range from 0.0 to 1.9, so a gain of 1.0 lies inside that range.
    ''' </summary>
    Private Const cdMinDACGainValue As Double = 0.0
    Private Const cdMaxDACGainValue As Double = 1.9
    ''' <summary>
    ''' The offset range runs from -10 to 10 and is symmetric about zero.
    ''' </summary>
    Private Const cdMaxDACOffsetValue As Double = 10
    Private Const cdMinDACOffsetValue As Double = -10

End Class
End Namespace
