' Partial Windows Forms class that holds lower and upper limits for module supply voltages, DAC
' gain and temperatures, plus arrays for comparator module settings and high-speed ADC values, all
' exposed as Friend fields. The constructor builds the designer controls, and Dispose releases the
' designer component container before the base form.
Option Explicit On
Option Strict On

Imports System.Diagnostics

Namespace Power_Config_Advanced
Partial Friend Class frm_PSMIIPortA_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    '********************************************************************************************
    'name:          frm_PSMIIPortA
    'parameters:    none
    'returns:       n/a
    'description:   contains code to operate form

    '*********************************************************************************************

    Private _handler As System.EventHandler = New System.EventHandler(Sub(sender As Object, e As System.EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me))

    Dim bFormCompletelyLoaded As Boolean = False

    ''' <summary>
    ''' Each maximum pairs with a minimum so the window brackets the nominal voltage, for example
    ''' 4.8 to 5.2 for the 5.0 V rails.
    ''' </summary>
    Private dMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Private dMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private dMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private dMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private dMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Private dMaxModuleAnalogPowerPos5_0V As Double = 5.2
    Private dMaxModuleAnalogPowerPos12_0V As Double = 12.3
    ''' <summary>
    ''' On the negative rail the maximum is the less negative bound, so the window is -12.3 to -11.7
    ''' around -12.0.
    ''' </summary>
    Private dMaxModuleAnalogPowerNeg12_0V As Double = -11.7
    Private dMinModuleDigitalPowerPos1_2V As Double = 1
    Private dMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private dMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private dMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private dMinModuleAnalogPowerPos2_75V As Double = 2.55
    Private dMinModuleAnalogPowerPos5_0V As Double = 4.8
    Private dMinModuleAnalogPowerPos12_0V As Double = 11.7
    Private dMinModuleAnalogPowerNeg12_0V As Double = -12.3

    ''' <summary>
    ''' Upper bound 8 gives nine elements, indexed 0 through 8.
    ''' </summary>
    Friend FriendClass_strctComparatorModule(8) As strct_ComparatorModule


    ''' <summary>
    ''' Upper bound 4 gives five elements, indexed 0 through 4.
    ''' </summary>
    Friend FriendClass_dHS_ADC_Value(4) As Double

    ''' <summary>
    ''' Together with the minimum below, DAC gain spans 0 to 1.9.
    ''' </summary>
    Friend FriendClass_dMaxDACGainValue As Double = 1.9
    Friend FriendClass_dMinDACGainValue As Double = 0

    Friend FriendClass_dMaxFPGATemperatureValue As Double = 50
    Friend FriendClass_dMaxRegulatorTemperatureValue As Double = 50
    Friend FriendClass_dMaxEnvironmentTemperatureValue As Double = 50
    Friend FriendClass_dMaxADCTemperatureValue As Double = 50

    ''' <summary>
    ''' The four lower temperature limits, giving a 10 to 50 window with the maximums above.
    ''' </summary>
    Friend FriendClass_dMinFPGATemperatureValue As Double = 10
    Friend FriendClass_dMinRegulatorTemperatureValue As Double = 10
    Friend FriendClass_dMinEnvironmentTemperatureValue As Double = 10
    Friend FriendClass_dMinADCTemperatureValue As Double = 10

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, managed components are left alone; components is Nothing
            ' when the designer created none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form dispose even if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
