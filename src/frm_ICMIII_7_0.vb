' Declares the designer-generated half of a Windows Forms window class that implements several
' interlock, module-name and configuration interfaces, and holds its controls, fixed limits and
' measurement fields. Each supply rail and each temperature source gets a paired maximum and
' minimum constant, and the double fields beside them hold readings in the same units, so a
' reading can be placed inside or outside its band.
Option Strict On
Option Explicit On
Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ICMIII_7_0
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

    Friend WithEvents btn_SendUSIHighSpeedConfigurationIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_HighSpeedTransferChannel_Frame As System.Windows.Forms.Label
    Friend WithEvents UserControl_DataLogger As Power_Config_Advanced.uc_DataLogger

    Const ciNumberOfModuleInterlocks As Integer = 40

    Private strctModulePosition As strct_USIModuleNbrModuleActive
    Private iSkipTimerExecutionCounter As Integer

    'reading module power path 
    Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2
    Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' For the negative rail the maximum is the less negative value: -11.8 V sits above -12.5 V, so
    ''' the band reaches 0.2 V toward zero and 0.5 V away from zero around -12.0 V.
    ''' </summary>
    Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8

    ''' <summary>
    ''' The 1.2 V band runs from 1.0 to 1.5 V, so it is not symmetric: 0.2 V below nominal and 0.3 V
    ''' above, unlike the 0.2 V either side used by the 3.3, 5.0 and 2.75 V rails.
    ''' </summary>
    Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
    ''' <summary>
    ''' The 2.5 V rail has a band of 2.3 to 2.7 V, which is 0.2 V either side of nominal.
    ''' </summary>
    Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Const cdMinModuleAnalogPowerPos2_75V As Double = 2.55
    Const cdMinModuleAnalogPowerPos5_0V As Double = 4.8
    ''' <summary>
    ''' The positive 12 V band is wider, 11.5 to 12.5 V, which is 0.5 V either side of nominal.
    ''' </summary>
    Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    Private dModuleDigitalPowerPos1_2V As Double
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double
    Private dModuleAnalogPowerPos2_75V As Double
    Private dModuleAnalogPowerPos12_0V As Double
    Private dModuleAnalogPowerNeg12_0V As Double

    'reading environment_data

    Private dFPGATemperatureValue As Double
    Private dRegulatorTemperatureValue As Double
    Private dEnvironmentTemperatureValue As Double

    ''' <summary>
    ''' All three temperature sources share one band, 10 to 50, because the maximum and minimum
    ''' constants are identical for the FPGA, regulator and environment readings.
    ''' </summary>
    Const cdMaxFPGATemperatureValue As Double = 50
    Const cdMaxRegulatorTemperatureValue As Double = 50
    Const cdMaxEnvironmentTemperatureValue As Double = 50

    Const cdMinFPGATemperatureValue As Double = 10
    Const cdMinRegulatorTemperatureValue As Double = 10
    Const cdMinEnvironmentTemperatureValue As Double = 10

End Class
End Namespace
