' Builds the form's designer components, releases them on dispose, and keeps default upper and
' lower bounds for module supply voltages and temperatures alongside a comparator-module array.
Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIPortA
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    ''' <summary>
    ''' In VB the field initializers below run before this body, so the limits hold their defaults
    ''' once designer setup starts.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not during finalization; the
            ' null check covers a form with no designer components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally runs the base Form cleanup even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

    Private dMaxModuleDigitalPowerPos1_2V As Double = 1.5
    ''' <summary>
    ''' Each rail pairs a maximum here with a minimum below, so nominal 2.5 V accepts 2.3 to 2.7.
    ''' </summary>
    Private dMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private dMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private dMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private dMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Private dMaxModuleAnalogPowerPos5_0V As Double = 5.2
    Private dMaxModuleAnalogPowerPos12_0V As Double = 15.3
    ''' <summary>
    ''' On the negative rail the maximum is the less negative value, so -15.0 lies between -15.3 and
    ''' -14.7.
    ''' </summary>
    Private dMaxModuleAnalogPowerNeg12_0V As Double = -14.7

    Private dMinModuleDigitalPowerPos1_2V As Double = 1
    Private dMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private dMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private dMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private dMinModuleAnalogPowerPos2_75V As Double = 2.55
    Private dMinModuleAnalogPowerPos5_0V As Double = 4.8
    Private dMinModuleAnalogPowerPos12_0V As Double = 14.7
    Private dMinModuleAnalogPowerNeg12_0V As Double = -15.3

    ''' <summary>
    ''' An upper bound of 8 gives nine elements, indices 0 through 8.
    ''' </summary>
    Friend FriendClass_strctComparatorModule(8) As mod_Structs.strct_ComparatorModule

    ''' <summary>
    ''' Every sensor defaults to 10 to 50, and these Friend fields can be changed from anywhere in
    ''' the assembly.
    ''' </summary>
    Friend FriendClass_dMaxFPGATemperatureValue As Double = 50
    Friend FriendClass_dMaxRegulatorTemperatureValue As Double = 50
    Friend FriendClass_dMaxEnvironmentTemperatureValue As Double = 50
    Friend FriendClass_dMaxADCTemperatureValue As Double = 50

    Friend FriendClass_dMinFPGATemperatureValue As Double = 10
    Friend FriendClass_dMinRegulatorTemperatureValue As Double = 10
    Friend FriendClass_dMinEnvironmentTemperatureValue As Double = 10
    Friend FriendClass_dMinADCTemperatureValue As Double = 10
End Class
End Namespace
