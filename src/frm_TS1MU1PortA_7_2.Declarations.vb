Namespace Power_Config_Advanced
Partial Friend Class frm_TS1MU1PortA_7_2
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration 'implements IsendModuleconfiguration
    Implements Ichk_AddConfigurationToParameters 'implements Ichk_AddConfigurationToParameters

    'Wird vom Windows Form-Designer benötigt.

    ''' <summary>
    ''' One delegate instance is kept in a field so that AddHandler and RemoveHandler get the same
    ''' reference. A lambda written at each call would be a new delegate and would not be removed.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

    '******************************************************************************************************
    '---dependency control----
    'determines if everything is completely loaded -> dependency control, otherwise save() aborts cause frmmain get the required values and
    'frmmain gets null when frmmain isn't visible!
    Dim bFormCompletelyLoaded As Boolean = False

    ''' <summary>
    ''' VB array bounds are inclusive, so (8) holds nine entries, indices 0 to 8.
    ''' </summary>
    Friend FriendClass_strctComparatorModule(8) As mod_Structs.strct_ComparatorModule

    'MinMaxValues don't need to be dynamic, because they should be reset after an changing of the hardware!
    'These variables (MinMaxValues) should load from the xml file config
    'so that they are dynamic but only if you open the dist to the program!
    'so it's possible to change min and max values for the boards!
    Friend FriendClass_dMaxModuleDigitalPowerPos1_2V As Double = 1.5
    ''' <summary>
    ''' The window is taken around the nominal voltage. For example, 2.5 V allows 2.3 to 2.7, which
    ''' is ±0.2.
    ''' </summary>
    Friend FriendClass_dMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Friend FriendClass_dMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Friend FriendClass_dMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Friend FriendGlobal_dMaxModuleDigitalPowerPos12_0V As Double = 12.3
    Friend FriendClass_dMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Friend FriendClass_dMaxModuleAnalogPowerPos12_0V As Double = 12.3
    ''' <summary>
    ''' This must stay above the minimum of -12.3, even though its magnitude is smaller.
    ''' </summary>
    Friend FriendClass_dMaxModuleAnalogPowerNeg12_0V As Double = -11.7
    Friend FriendClass_dMinModuleDigitalPowerPos1_2V As Double = 1.0
    Friend FriendClass_dMinModuleDigitalPowerPos2_5V As Double = 2.3
    Friend FriendClass_dMinModuleDigitalPowerPos3_3V As Double = 3.1
    Friend FriendClass_dMinModuleDigitalPowerPos5_0V As Double = 4.8
    Friend FriendGlobal_dMinModuleDigitalPowerPos12_0V As Double = 11.7
    Friend FriendClass_dMinModuleAnalogPowerPos2_75V As Double = 2.55
    Friend FriendClass_dMinModuleAnalogPowerPos12_0V As Double = 11.7
    ''' <summary>
    ''' On the negative rail the minimum is the more negative value: -12.3 to -11.7 is nominal -12.0
    ''' ±0.3.
    ''' </summary>
    Friend FriendClass_dMinModuleAnalogPowerNeg12_0V As Double = -12.3


    'ADC
    'Temperature - Values must be between 10 and 50 °C
    Friend FriendClass_dMaxFPGATemperatureValue As Double = 50.0
    Friend FriendClass_dMaxRegulatorTemperatureValue As Double = 50.0
    Friend FriendClass_dMaxEnvironmentTemperatureValue As Double = 50.0
    Friend FriendClass_dMaxADCTemperatureValue As Double = 50.0

    ''' <summary>
    ''' Each minimum must stay below its maximum of 50.0.
    ''' </summary>
    Friend FriendClass_dMinFPGATemperatureValue As Double = 10.0
    Friend FriendClass_dMinRegulatorTemperatureValue As Double = 10.0
    Friend FriendClass_dMinEnvironmentTemperatureValue As Double = 10.0
    Friend FriendClass_dMinADCTemperatureValue As Double = 10.0

    'MinMaxValues don't need to be dynamic, because they should be reset after an changing of the hardware!
    'These variables (MinMaxValues) should load from the xml file config
    'so that they are dynamic but only if you open the dist to the program!
    'so it's possible to change min and max values for the boards!
    '******************************************************************************************************

    'For DAC stuff
    'these variables (minimum and maximum settings)  are not controlled by the user
    'only the variable (DACdGain/Offset...) are controlled by the user!!
    Private dMinDACGainValue As Double = 0
    ''' <summary>
    ''' Gain may range from 0 to 1.9, and offset from -10.0 to 10.0.
    ''' </summary>
    Private dMaxDACGainValue As Double = 1.9
    Private dMaxDACOffsetValue As Double = 10.0
    Private dMinDACOffsetValue As Double = -10.0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing when the designer adds no components, so it is checked first.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose runs even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
