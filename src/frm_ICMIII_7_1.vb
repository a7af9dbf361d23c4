' Part of a Windows Forms form in the Power_Config_Advanced namespace that implements interfaces
' for interlock lists, pending and memorized interlock state, a module name, configuration
' parameters and sending module configuration. It declares the form's labels, a send button and a
' data-logger user control. For module supply rails and temperatures it keeps current-value fields
' beside pairs of minimum and maximum constants.
Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frm_ICMIII_7_1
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

    Friend WithEvents lbl_ExtTempSensor_C As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_B As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtTempSensor_A As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared WithEvents so that handler methods elsewhere in the partial class can attach to its
    ''' events through a Handles clause.
    ''' </summary>
    Friend WithEvents btn_SendUSIHighSpeedConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_HighSpeedTransferChannel_Frame As System.Windows.Forms.Label
    Friend WithEvents UserControl_DataLogger As Power_Config_Advanced.uc_DataLogger

#Region "Constants"

    Private Const ciNumberOfModuleInterlocks As Integer = 40
#End Region

#Region "Declarations"

    Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive
    Private iSkipTimerExecutionCounter As Integer

    'Constante Grenzwerte für Powersupplyvoltages
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' On the negative 12 V rail the maximum is the less negative number: -11.8 sits above the
    ''' minimum of -12.5, so a value of -12.0 lies inside the band.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
    ''' <summary>
    ''' Each minimum pairs with the maximum of the same rail above. For example, 2.3 and 2.7 give
    ''' the 2.5 V rail 0.2 V either side, while the 1.2 V rail spans 1.0 to 1.5.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos2_75V As Double = 2.55
    Private Const cdMinModuleAnalogPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    'Powersupplyvoltages variables
    Private dModuleDigitalPowerPos1_2V As Double
    ''' <summary>
    ''' Like all Double fields these start at 0.0, which lies outside every positive rail's band
    ''' until a value is assigned.
    ''' </summary>
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double
    Private dModuleAnalogPowerPos2_75V As Double
    Private dModuleAnalogPowerPos12_0V As Double
    Private dModuleAnalogPowerNeg12_0V As Double

    'Temperatures variables
    Private dFPGATemperatureValue As Double
    Private dRegulatorTemperatureValue As Double
    Private dEnvironmentTemperatureValue As Double

    'Constante Grenzwerte für die Temperatures
    Private Const cdMaxFPGATemperatureValue As Double = 50.0
    ''' <summary>
    ''' The three temperatures share one band from 10.0 to 50.0.
    ''' </summary>
    Private Const cdMaxRegulatorTemperatureValue As Double = 50.0
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50.0
    Private Const cdMinFPGATemperatureValue As Double = 10.0
    Private Const cdMinRegulatorTemperatureValue As Double = 10.0
    Private Const cdMinEnvironmentTemperatureValue As Double = 10.0

#End Region

End Class
End Namespace
