' Declares the form's state and its construction and teardown. A shared handler forwards each
' control change event, together with this form, to mod_Functions_ControlContentOrIndexChanged.
' Fields hold min and max limits for voltages, temperatures and DAC gain and offset, a
' nine-element comparator module array (indices 0 to 8) and a five-element HS ADC value array. The
' constructor builds the designer controls, and Dispose frees their container before disposing the
' base form.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_3
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer

    Private _handler As EventHandler = Sub(sender, e) mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

    Private bFormCompletelyLoaded As Boolean = False

    '   Constants
    ' ----------------------------------------------------------
    '   Moudle Range Power Supply Voltages Levels
    Dim dMaxModuleDigitalPowerPos1_2V As Double = 1.5
    ''' <summary>
    ''' Each rail's max is matched by a min below it; the 2.5 V digital rail, for instance, spans
    ''' 2.3 to 2.7, which is 0.2 V either side.
    ''' </summary>
    Dim dMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Dim dMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Dim dMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Dim dMaxModuleDigitalPowerPos12_0V As Double = 12.3

    Dim dMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Dim dMaxModuleAnalogPowerPos5_0V As Double = 5.2
    Dim dMaxModuleAnalogPowerPos12_0V As Double = 12.3
    Dim dMaxModuleAnalogPowerNeg12_0V As Double = -11.7

    Dim dMinModuleDigitalPowerPos1_2V As Double = 1.0
    Dim dMinModuleDigitalPowerPos2_5V As Double = 2.3
    Dim dMinModuleDigitalPowerPos3_3V As Double = 3.1
    Dim dMinModuleDigitalPowerPos5_0V As Double = 4.8
    Dim dMinModuleDigitalPowerPos12_0V As Double = 11.7

    Dim dMinModuleAnalogPowerPos2_75V As Double = 2.55
    Dim dMinModuleAnalogPowerPos5_0V As Double = 4.8
    Dim dMinModuleAnalogPowerPos12_0V As Double = 11.7
    ''' <summary>
    ''' For the negative rail the min is the more negative value, so -12.3 to -11.7 brackets -12.0.
    ''' </summary>
    Dim dMinModuleAnalogPowerNeg12_0V As Double = -12.3


    ' Comparator Module structures
    Friend FriendClass_strctComparatorModule(8) As mod_Structs.strct_ComparatorModule

    'HS ADCs Values
    Friend FriendClass_dHS_ADC_Value(4) As Double

    'Module Range Thermistor Temperature Levels
    Friend FriendClass_dMaxFPGATemperatureValue As Double = 50
    ''' <summary>
    ''' These Friend temperature limits are visible to other code in the assembly and default to a
    ''' 10 to 50 window.
    ''' </summary>
    Friend FriendClass_dMaxRegulatorTemperatureValue As Double = 50
    Friend FriendClass_dMaxEnvironmentTemperatureValue As Double = 50
    Friend FriendClass_dMaxADCTemperatureValue As Double = 50
    Friend FriendClass_dMinFPGATemperatureValue As Double = 10
    Friend FriendClass_dMinRegulatorTemperatureValue As Double = 10
    Friend FriendClass_dMinEnvironmentTemperatureValue As Double = 10
    Friend FriendClass_dMinADCTemperatureValue As Double = 10

    'Module Range DAC Gain and Offset Levels
    Dim dMinDACGainValue As Double = 0.0
    ''' <summary>
    ''' DAC gain may range from 0.0 to 1.9, and offset from -10.0 to 10.0.
    ''' </summary>
    Dim dMaxDACGainValue As Double = 1.9
    Dim dMaxDACOffsetValue As Double = 10.0
    Dim dMinDACOffsetValue As Double = -10.0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit Dispose, not during
            ' finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
