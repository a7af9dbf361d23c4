' Fields, construction and disposal for a Windows Forms form that implements several interlock,
' module-name and configuration interfaces. The fields hold limits for comparator thresholds, DAC
' gain, digital and analog supply voltages and temperatures. The form owns four fonts, created
' with each instance and released in Dispose. A single handler passes control changes to
' mod_Functions_ControlContentOrIndexChanged along with this form.
Namespace Power_Config_Advanced
Partial Class frm_AIM_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, _
        IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    'Required by the Windows Form Designer

    Dim _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

    'Below are the form level ranges to be use to make sure the values entered by the user are within specified ranges otherwise change the text color
    Private dComparatorXnMaxTreshold As Double = 10.0
    ''' <summary>
    ''' Together with the maximum above, this gives a symmetric window of -10.0 to 10.0.
    ''' </summary>
    Private dComparatorXnMinTreshold As Double = -10.0

    ''' <summary>
    ''' VB array bounds are inclusive, so this holds ten elements, indices 0 through 9.
    ''' </summary>
    Private strctComparatorModule(9) As strct_ComparatorModule

    ''' <summary>
    ''' These are Friend, so other code in the assembly can read the DAC gain window of 0 to 1.9.
    ''' </summary>
    Friend dMaxDACGainValue As Double = 1.9
    Friend dMinDACGainValue As Double = 0

    ''' <summary>
    ''' Each maximum pairs with the minimum of the same rail below; for example, the 1.2 V rail
    ''' spans 1.0 to 1.5.
    ''' </summary>
    Private dMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Private dMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private dMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private dMaxModuleDigitalPowerPos5_0V As Double = 5.2

    'Below are the Analog power maximum ranges
    Private dMaxModuleAnalogPowerPos2_75V As Double = (2.95)
    Private dMaxModuleAnalogPowerPos5_0V As Double = (5.2)
    Private dMaxModuleAnalogPowerPos12_0V As Double = (12.2)
    ''' <summary>
    ''' On the negative rail the maximum, -11.8, is numerically above the minimum, -12.2.
    ''' </summary>
    Private dMaxModuleAnalogPowerNeg12_0V As Double = (-11.8)

    Private dMinModuleDigitalPowerPos1_2V As Double = 1.0
    Private dMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private dMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private dMinModuleDigitalPowerPos5_0V As Double = 4.8

    'Below are the Analog power minimum ranges
    Private dMinModuleAnalogPowerPos2_75V As Double = (2.55)
    Private dMinModuleAnalogPowerPos5_0V As Double = (4.8)
    Private dMinModuleAnalogPowerPos12_0V As Double = (11.8)
    Private dMinModuleAnalogPowerNeg12_0V As Double = (-12.2)

    ''' <summary>
    ''' The temperatures have only lower limits.
    ''' </summary>
    Private dMinFPGATemperature As Double = 10
    Private dMinAnalogRegulatorTemperature As Double = 10
    Private dMinEnvironmentTemperatureValue As Double = 10

    ''' <summary>
    ''' These fonts are ReadOnly and are disposed only by this form's Dispose.
    ''' </summary>
    Private ReadOnly fntComparatorInputValue As New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular)
    Private ReadOnly fntComparatorInputValueHWDisabled As New Font("Microsoft Sans Serif", 6.75!, FontStyle.Regular)
    Private ReadOnly fntComparatorThresholdSetValue As New Font("Microsoft Sans Serif", 9.75!, FontStyle.Italic)
    Private ReadOnly fntComparatorThresholdSetValuePCADisabled As New Font("Microsoft Sans Serif", 6.75!, FontStyle.Italic)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The fonts are freed in the Finally block, so they are still released if
            ' components.Dispose throws.
            MyBase.Dispose(disposing)
            If disposing Then
                fntComparatorInputValue.Dispose()
                fntComparatorInputValueHWDisabled.Dispose()
                fntComparatorThresholdSetValue.Dispose()
                fntComparatorThresholdSetValuePCADisabled.Dispose()
            End If
        End Try
    End Sub

End Class
End Namespace
