' Holds the form's minimum and maximum voltage limits for each digital and analog rail, its
' comparator and ADC arrays, its DAC gain and temperature limits, and a shared change handler, and
' creates and disposes the form. The constructor builds the controls through InitializeComponent.
Namespace Power_Config_Advanced
Partial Class frm_PSMIIPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

#Region "Variables"
    ''' <summary>
    ''' Each rail has a window around its nominal value; for example, the 3.3 V digital rail accepts
    ''' 3.1 to 3.5.
    ''' </summary>
    Dim dMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Dim dMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Dim dMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Dim dMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Dim dMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Dim dMaxModuleAnalogPowerPos5_0V As Double = 5.2
    Dim dMaxModuleAnalogPowerPos12_0V As Double = 12.3
    ''' <summary>
    ''' On the negative rail the maximum, -11.7, is the value nearer zero and the minimum, -12.3, is
    ''' the more negative, so the window still runs from the minimum up to the maximum.
    ''' </summary>
    Dim dMaxModuleAnalogPowerNeg12_0V As Double = -11.7

    Dim dMinModuleDigitalPowerPos1_2V As Double = 1.0
    Dim dMinModuleDigitalPowerPos2_5V As Double = 2.3
    Dim dMinModuleDigitalPowerPos3_3V As Double = 3.1
    Dim dMinModuleDigitalPowerPos5_0V As Double = 4.8
    Dim dMinModuleAnalogPowerPos2_75V As Double = 2.55
    Dim dMinModuleAnalogPowerPos5_0V As Double = 4.8
    Dim dMinModuleAnalogPowerPos12_0V As Double = 11.7
    Dim dMinModuleAnalogPowerNeg12_0V As Double = -12.3



    ''' <summary>
    ''' VB array bounds are upper indices, so this array has nine elements, 0 through 8, and the ADC
    ''' array below has five.
    ''' </summary>
    Friend FriendClass_strctComparatorModule(8) As mod_Structs.strct_ComparatorModule

    Friend FriendClass_dHS_ADC_Value(4) As Double


    Friend FriendClass_dMaxDACGainValue As Double = 1.9
    Friend FriendClass_dMinDACGainValue As Double = 0.0
    Friend FriendClass_dMaxFPGATemperatureValue As Double = 50.0
    Friend FriendClass_dMaxRegulatorTemperatureValue As Double = 50.0
    Friend FriendClass_dMaxEnvironmentTemperatureValue As Double = 50.0
    Friend FriendClass_dMaxADCTemperatureValue As Double = 50.0
    ''' <summary>
    ''' The four lower temperature limits, giving a 10.0 to 50.0 window with the maximums above.
    ''' </summary>
    Friend FriendClass_dMinFPGATemperatureValue As Double = 10.0
    Friend FriendClass_dMinRegulatorTemperatureValue As Double = 10.0
    Friend FriendClass_dMinEnvironmentTemperatureValue As Double = 10.0
    Friend FriendClass_dMinADCTemperatureValue As Double = 10.0

    Private bFormCompletelyLoaded As Boolean = False

    ''' <summary>
    ''' The lambda captures Me, so the shared change routine gets this form along with the sender
    ''' and event arguments.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender, e) mod_Functions_ControlContentOrIndexChanged(
        sender, e, Me)
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    ' Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form still releases its resources if disposing the
            ' component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
