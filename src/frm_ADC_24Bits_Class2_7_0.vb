' Declares the controls and module-state fields of a Windows Forms window for an ADC module, which
' also implements seven interface contracts covering interlock lists, module naming, adding
' configuration to parameters and sending module configuration. The controls include tabs for data
' logging, serial communication and data storage, plus label groups for comparators, supply rails,
' status and a temperature PI controller. Paired minimum and maximum constants bound each supply
' rail and each temperature, and a matching Double field holds the latest value for each pair.
Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ADC_24Bits_Class2_7_0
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
    ''' The four comparator labels cover positive and negative polarity, each filtered and
    ''' unfiltered. They line up with the four threshold and input field pairs declared further
    ''' down.
    ''' </summary>
    Friend WithEvents lbl_CompPosUnfiltered As Label
    Friend WithEvents lbl_CompNegFiltered As Label
    Friend WithEvents lbl_CompPosFiltered As Label
    Friend WithEvents lbl_CompNegUnfiltered As Label
    Friend WithEvents lbl_ModuleSerialNumber As Label
    Friend WithEvents lbl_ModuleSerialNumberHeadline As Label
    Friend WithEvents TabDatalogger As TabPage
    Friend WithEvents lbl_Comparators As Label
    Friend WithEvents btn_WriteInterlockSettingsIntoModuleRAM As Button
    Friend WithEvents lbl_Environment_ADCValue As Label
    Friend WithEvents lbl_Environment_Comparator As Label
    Friend WithEvents lbl_Environment_DigitalSupplies As Label
    Friend WithEvents lbl_Environment_AnalogSupplies As Label
    Friend WithEvents lbl_Environment_ModuleName As Label
    Friend WithEvents lbl_Environment_ModuleSerialNumber As Label
    Friend WithEvents lbl_USIInHighspeed As Label
    Friend WithEvents lbl_ModuleReady As Label
    Friend WithEvents lbl_CheckSum As Label
    Friend WithEvents lbl_Interlocks As Label
    Friend WithEvents lbl_Status As Label
    Friend WithEvents lbl_Environment_Status As Label
    Friend WithEvents lbl_Errors As Label
    Friend WithEvents lbl_Warnings As Label
    Friend WithEvents lbl_Parameters As Label
    ''' <summary>
    ''' Works with the correction-factor labels below. These let one correction factor be chosen and
    ''' shown at a time.
    ''' </summary>
    Friend WithEvents mux_CorrFactorSelector As ACU_Controls.MuxControl
    Friend WithEvents tltp_ADC_7_1 As ToolTip
    Friend WithEvents lbl_CorrFator As Label
    Friend WithEvents lbl_SelectedCorrFactor As Label
    Friend WithEvents lbl_TempControl_PI_Controller_PI_Part As Label
    Friend WithEvents lbl_TempControl_PI_Controller_I_Part As Label
    Friend WithEvents lbl_TempControl_PI_Controller_P_Part As Label
    Friend WithEvents lbl_TempControlDifferenceInV As Label
    Friend WithEvents lbl_TempControlDifferenceInC As Label
    Friend WithEvents lbl_TempControl_SetValue As Label
    Friend WithEvents lbl_TempControl_ActValue As Label
    Friend WithEvents lbl_Values_Headline As Label
    Friend WithEvents lbl_ControllerOutputs_Headline As Label
    Friend WithEvents btn_ReadTempContrPIConfiguration As Button
    Friend WithEvents lbl_PI As Label
    Friend WithEvents lbl_I As Label
    Friend WithEvents lbl_Difference As Label
    Friend WithEvents lbl_P As Label
    Friend WithEvents btn_SetTempContrPIConfiguration As Button
    Friend WithEvents lbl_Settings_Headline As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lbl_Values_Rect As Label
    Friend WithEvents lbl_ControllerOutputs_Rect As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lbl_Settings_Rect As Label
    Friend WithEvents TabSerialCom As TabPage
    Friend WithEvents InterlocklistControlVII_7_1 As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents lbl_SetValueA As Label
    Friend WithEvents TabDataStorage As TabPage
    Friend WithEvents UserControl_DataStorage As uc_DataStorage
    Friend WithEvents lbl_CorrFatorRect As Label
    Friend WithEvents UserControl_ADCCalibration_24Bits As uc_ADCCalibration_24Bits
    Friend WithEvents UserControl_DataLogger As uc_DataLogger
    Friend WithEvents UserControl_SerialCom_2x As uc_SerialCom_2x

    ''' <summary>
    ''' Kept as text, not as a number, so it can be handed straight to text-based controls or
    ''' parameters as a factor of one.
    ''' </summary>
    Private Const csUnityCorrectionFactor As String = "1"
    ''' <summary>
    ''' Fixed count of module-level interlocks, used as a plain integer bound.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 5

    ''' <summary>
    ''' Visual Basic starts Integer fields at zero, so this counter begins at 0 when the form is
    ''' created.
    ''' </summary>
    Private iTemperatureGraphCounter As Integer

    'Limit values of analog voltages
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5    'V
    ''' <summary>
    ''' Each rail's window runs from its min constant to its max constant. For example, the 2.5 V
    ''' rail accepts 2.3 to 2.7 V and the 5.0 V rail accepts 4.8 to 5.2 V.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7    'V
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5    'V
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2    'V
    ''' <summary>
    ''' This rail's window is 2.65 to 2.75 V, so its upper bound equals the nominal value rather
    ''' than sitting above it.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.75    'V
    Private Const cdMaxModuleAnalogPowerPos3_0V As Double = 3.2    'V
    Private Const cdMaxModuleAnalogPowerPos15_0V As Double = 15.3 'V
    ''' <summary>
    ''' For the negative rail the min constant is the more negative number. The window is -15.3 to
    ''' -14.7 V, mirroring the positive 15 V rail's 14.7 to 15.3 V.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg15_0V As Double = -14.7  'V

    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0    'V
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3    'V
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1    'V
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8    'V
    Private Const cdMinModuleAnalogPowerPos2_75V As Double = 2.65   'V
    Private Const cdMinModuleAnalogPowerPos3_0V As Double = 2.8     'V
    Private Const cdMinModuleAnalogPowerPos15_0V As Double = 14.7   'V
    Private Const cdMinModuleAnalogPowerNeg15_0V As Double = -15.3  'V

    ''' <summary>
    ''' Like the other Integer fields, this starts at zero.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

    Private strctModulePosition As strct_USIModuleNbrModuleActive
    Private strctTemperaturControlPIController As strct_TemperaturControlPIController
    Private dMainADCValue As Double
    ''' <summary>
    ''' These Double fields start at 0.0 until assigned. That value lies outside every rail window
    ''' above, including the negative rail's window.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double
    Private dModuleAnalogPowerPos3_0V As Double
    Private dModuleAnalogPowerPos15_0V As Double
    Private dModuleAnalogPowerNeg15_0V As Double
    Private dModuleAnalogPowerPos2_75V As Double
    ''' <summary>
    ''' The threshold fields and the input fields pair up by name: positive and negative polarity,
    ''' each direct and filtered. This gives four comparator channels, each with one threshold and
    ''' one input.
    ''' </summary>
    Private dThresholdAnIntlkPosDirect As Double
    Private dThresholdAnIntlkPosFilter As Double
    Private dThresholdAnIntlkNegDirect As Double
    Private dThresholdAnIntlkNegFilter As Double
    Private dInputAnIntlkPosDirect As Double
    Private dInputAnIntlkPosFilter As Double
    Private dInputAnIntlkNegDirect As Double
    Private dInputAnIntlkNegFilter As Double

    ''' <summary>
    ''' All four temperature readings share the same 10 to 50 °C window, set by the max constants
    ''' here and the min constants below.
    ''' </summary>
    Private Const cdMaxDigitalRegulatorTemperatureValue As Double = 50      'øC
    Private Const cdMaxAnalogRegulatorTemperatureValue As Double = 50       'øC
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50           'øC
    Private Const cdMaxADCTemperatureValue As Double = 50                   'øC

    Private Const cdMinDigitalRegulatorTemperatureValue As Double = 10      'øC
    Private Const cdMinAnalogRegulatorTemperatureValue As Double = 10       'øC
    Private Const cdMinEnvironmentTemperatureValue As Double = 10           'øC
    Private Const cdMinADCTemperatureValue As Double = 10                   'øC

    ''' <summary>
    ''' These hold one reading per temperature limit pair, in the same order: digital regulator,
    ''' analog regulator, environment, ADC.
    ''' </summary>
    Private dDigitalRegulatorTemperatureValue As Double
    Private dAnalogRegulatorTemperatureValue As Double
    Private dEnvironmentTemperatureValue As Double
    Private dADCTemperatureValue As Double

End Class
End Namespace
