' Holds the constructor, disposal and per-instance fields of a Windows Forms partial class that
' also implements two configuration interfaces. The fields keep lower and upper voltage bounds for
' each named digital and analog supply rail, temperature bounds, DAC gain and offset bounds, and
' arrays of comparator-module and ADC data. The constructor builds the designer controls before
' any other member of the form can use them.
Namespace Power_Config_Advanced
Partial Class frm_SCMIIIPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer

    Private _handler As EventHandler = Sub(sender, e) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
    ''' <summary>
    ''' Starts False, so code can tell whether loading has finished.
    ''' </summary>
    Private bFormCompletelyLoaded As Boolean = False
    ''' <summary>
    ''' Each maximum pairs with the minimum of the same name below; for example, the 3.3 V digital
    ''' rail spans 3.1 to 3.5.
    ''' </summary>
    Private dMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Private dMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private dMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private dMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private dMaxModuleDigitalPowerPos12_0V As Double = 12.3
    Private dMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Private dMaxModuleAnalogPowerPos5_0V As Double = 5.2
    Private dMaxModuleAnalogPowerPos12_0V As Double = 12.3
    Private dMaxModuleAnalogPowerNeg12_0V As Double = -11.7

    Private dMinModuleDigitalPowerPos1_2V As Double = 1.0
    Private dMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private dMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private dMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private dMinModuleDigitalPowerPos12_0V As Double = 11.7
    Private dMinModuleAnalogPowerPos2_75V As Double = 2.55
    Private dMinModuleAnalogPowerPos5_0V As Double = 4.8
    Private dMinModuleAnalogPowerPos12_0V As Double = 11.7
    ''' <summary>
    ''' On the negative rail the minimum is the more negative value, so -12.3 to -11.7 brackets
    ''' -12.0.
    ''' </summary>
    Private dMinModuleAnalogPowerNeg12_0V As Double = -12.3

    ''' <summary>
    ''' A VB bound of 8 gives nine elements, indexed 0 through 8.
    ''' </summary>
    Friend FriendClass_strctComparatorModule(8) As mod_Structs.strct_ComparatorModule
    ''' <summary>
    ''' Five elements, indexed 0 through 4.
    ''' </summary>
    Friend FriendClass_dHS_ADC_Value(4) As Double
    Friend FriendClass_dMaxFPGATemperatureValue As Double = 50.0
    Friend FriendClass_dMaxRegulatorTemperatureValue As Double = 50.0
    Friend FriendClass_dMaxEnvironmentTemperatureValue As Double = 50.0
    Friend FriendClass_dMaxADCTemperatureValue As Double = 50.0

    Friend FriendClass_dMinFPGATemperatureValue As Double = 10.0
    Friend FriendClass_dMinRegulatorTemperatureValue As Double = 10.0
    Friend FriendClass_dMinEnvironmentTemperatureValue As Double = 10.0
    Friend FriendClass_dMinADCTemperatureValue As Double = 10.0

    Private dMinDACGainValue As Double = 0.0
    Private dMaxDACGainValue As Double = 1.9
    Private dMaxDACOffsetValue As Double = 10.0
    Private dMinDACOffsetValue As Double = -10.0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if disposing the components throws.
        Try
            ' The components container may be Nothing, so it is checked first, and it is disposed
            ' only on an explicit Dispose call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
