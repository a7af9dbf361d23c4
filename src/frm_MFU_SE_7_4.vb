' Declares the state of a partial Windows Forms class that implements two configuration
' interfaces: designer-managed labels, a realtime clock value, the module position, measured
' supply voltages and temperatures, and fixed lower and upper bounds for those readings and for
' DAC gain and offset. The Friend fields can be read and written from elsewhere in the assembly,
' while the bounds are compile-time constants.
Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class frm_MFU_SE_7_4
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl_AdderSum2 As System.Windows.Forms.Label
    Friend WithEvents lbl_AdderSum1 As System.Windows.Forms.Label
    Friend WithEvents lbl_SwitchAdderSummand1Mux As System.Windows.Forms.Label

    Friend FriendClass_dateMFURealtimeClock As Date

    Const ciTimerExtensionCounterMax As Integer = 10
    Const ciMFUCommandNOPTimerMax As Integer = 10

    Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive

    'Shows the status of the loading process of the form.

    'private to class, but friend for config structure 
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    Friend FriendClass_dModulePowerPad1 As Double
    Friend FriendClass_dModulePowerPad2 As Double
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double

    ''' <summary>
    ''' Each Max voltage constant pairs with a Min constant below it, so the 5.0V rail has a window
    ''' of 4.8 to 5.2, which is 0.2 either side.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' For the negative rail, the Max constant is the less negative number, so the window runs from
    ''' -12.5 up to -11.8, and -12.0 falls inside it.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8

    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    Friend FriendClass_dDCDCConverterTemperatureValue As Double
    Friend FriendClass_dRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvirementTemperatureValue As Double

    ''' <summary>
    ''' The three temperature windows are the same, 10 to 50.
    ''' </summary>
    Private Const cdMaxDCDCConverterTemperatureValue As Double = 50
    Private Const cdMaxRegulatorTemperatureValue As Double = 50
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50

    Private Const cdMinDCDCConverterTemperatureValue As Double = 10
    Private Const cdMinRegulatorTemperatureValue As Double = 10
    Private Const cdMinEnvirementTemperatureValue As Double = 10

    ''' <summary>
    ''' The offset window is symmetric, -10 to 10, but gain runs only from 0 to 1.9, so a negative
    ''' gain falls outside its window.
    ''' </summary>
    Private Const cdMinDACGainValue As Double = 0
    Private Const cdMaxDACGainValue As Double = 1.9
    Private Const cdMaxDACOffsetValue As Double = 10
    Private Const cdMinDACOffsetValue As Double = -10

End Class
End Namespace
