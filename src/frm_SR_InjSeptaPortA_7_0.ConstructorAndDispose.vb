Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports System.ComponentModel
Imports ZedGraph
Imports ACU_Controls
Imports NationalInstruments.NI4882

Namespace Power_Config_Advanced
Partial Friend Class frm_SR_InjSeptaPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer

    ''' <summary>
    ''' One delegate instance is kept in a field so that a RemoveHandler with this field matches
    ''' what was added; a lambda written out twice would be two different delegates.
    ''' </summary>
    Private _handler As EventHandler = New EventHandler(Sub(sender As Object, e As EventArgs)
                                                            mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
                                                        End Sub)

    ' To avoid data exceptions, each form_load event can be handeled just one time
    Private bFormCompletelyLoaded As Boolean = False
    '////////////////////////////////////////////////////////////
    '/////////// variables for updating lables, buttons, checkboxes
    '////////////////////////////////////////////////////////////
    Friend FriendClass_strctComparatorModule(8) As mod_Structs.strct_ComparatorModule
    '/////////////////////// MAX maximum setups for this module
    Private dMinDACGainValue As Double = 0
    ''' <summary>
    ''' DAC gain is allowed from 0 to 1.9 and DAC offset from -1 V to +1 V.
    ''' </summary>
    Private dMaxDACGainValue As Double = 1.9
    Private dMaxDACOffsetValue As Double = 1 '1 Volt
    Private dMinDACOffsetValue As Double = -1 '-1 Volt
    ''' <summary>
    ''' Each upper bound pairs with the lower bound of the same rail below, e.g. the 3.3 V rail
    ''' accepts 3.1 to 3.5 V and the 12 V rails 11.7 to 12.3 V.
    ''' </summary>
    Friend FriendClass_dMaxModuleDigitalPowerPos1_2V As Double = 1.5 '1.2 V is the MAX 5% value, so plus 2% because of 3% ADC-Measurementerror
    Friend FriendClass_dMaxModuleDigitalPowerPos2_5V As Double = 2.7 '2.5 V is the MAX 5% value, so plus 2% because of 3% ADC-Measurementerror
    Friend FriendClass_dMaxModuleDigitalPowerPos3_3V As Double = 3.5 '3.3 V is the MAX 5% value, so plus 2% because of 3% ADC-Measurementerror
    Friend FriendClass_dMaxModuleDigitalPowerPos5_0V As Double = 5.2 '5.0 V is the MAX 5% value, so plus 2% because of 3% ADC-Measurementerror
    Friend FriendGlobal_dMaxModuleDigitalPowerPos12_0V As Double = 12.3 '12.0 V is the MAX 5% value, so plus 2% because of 3% ADC-Measurementerror
    Friend FriendClass_dMaxModuleAnalogPowerPos2_75V As Double = 2.95 '2.75 V is the MAX 5% value, so plus 2% because of 3% ADC-Measurementerror
    Friend FriendClass_dMaxModuleAnalogPowerPos12_0V As Double = 12.3 '12.0 V is the MAX 5% value, so plus 2% because of 3% ADC-Measurementerror
    ''' <summary>
    ''' For the negative rail the "max" is the less negative bound, so the accepted window runs from
    ''' -12.3 V (the min below) up to -11.7 V.
    ''' </summary>
    Friend FriendClass_dMaxModuleAnalogPowerNeg12_0V As Double = -11.7 '-12.0 V is the MAX 5% value, so plus 2% because of 3% ADC-Measurementerror
    '/////////////////////// MIN maximum setups for this module
    Friend FriendClass_dMinModuleDigitalPowerPos1_2V As Double = 1 '1.2 V is the MIN 5% value, so minus 2% because of 3% ADC-Measurementerror
    Friend FriendClass_dMinModuleDigitalPowerPos2_5V As Double = 2.3 '2.5 V is the MIN 5% value, so minus 2% because of 3% ADC-Measurementerror
    Friend FriendClass_dMinModuleDigitalPowerPos3_3V As Double = 3.1 '3.3 V is the MIN 5% value, so minus 2% because of 3% ADC-Measurementerror
    Friend FriendClass_dMinModuleDigitalPowerPos5_0V As Double = 4.8 '5.0 V is the MIN 5% value, so minus 2% because of 3% ADC-Measurementerror
    Friend FriendGlobal_dMinModuleDigitalPowerPos12_0V As Double = 11.7 '12.0 V is the MIN 5% value, so minus 2% because of 3% ADC-Measurementerror
    Friend FriendClass_dMinModuleAnalogPowerPos2_75V As Double = 2.55 '2.75 V is the MIN 5% value, so minus 2% because of 3% ADC-Measurementerror
    Friend FriendClass_dMinModuleAnalogPowerPos12_0V As Double = 11.7 '12.0 V is the MIN 5% value, so minus 2% because of 3% ADC-Measurementerror
    Friend FriendClass_dMinModuleAnalogPowerNeg12_0V As Double = -12.3 '-12.0 V is the MIN 5% value, so minus 2% because of 3% ADC-Measurementerror
    '//////////////////// temperature setups
    Friend FriendClass_dMaxFPGATemperatureValue As Double = 50
    Friend FriendClass_dMaxRegulatorTemperatureValue As Double = 50
    Friend FriendClass_dMaxEnvironmentTemperatureValue As Double = 50
    Friend FriendClass_dMaxADCTemperatureValue As Double = 50
    ''' <summary>
    ''' Every temperature sensor shares the same 10 to 50 window.
    ''' </summary>
    Friend FriendClass_dMinFPGATemperatureValue As Double = 10
    Friend FriendClass_dMinRegulatorTemperatureValue As Double = 10
    Friend FriendClass_dMinEnvironmentTemperatureValue As Double = 10
    Friend FriendClass_dMinADCTemperatureValue As Double = 10

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer adds no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even when disposing the component list
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class

End Namespace
