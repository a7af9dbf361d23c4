Imports System.ComponentModel

Namespace Power_Config_Advanced
Partial Friend Class frm_AIM_7_0
    Inherits Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, _
                        IInterlockNotPending, _
                        IInterlockNotMemorized, _
                        Iplst_AllInterlockTexts, _
                        IpsModuleName, _
                        Ichk_AddConfigurationToParameters, _
                        ISendModuleConfiguration

    ''' <summary>
    ''' This captures Me, so every control wired to it reports to the shared handler with this form
    ''' as context. Keeping one stored delegate lets RemoveHandler match the one given to
    ''' AddHandler.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

#Region "Internal module common data"

    Dim dComparatorXnMaxTreshold As Double = 10.0
    Dim dComparatorXnMinTreshold As Double = -10.0
    Dim strctComparatorModule(10) As strct_ComparatorModule               ' create 11 instances of Comparator Module 

    Friend dMaxDACGainValue As Double = 1.9
    Friend dMinDACGainValue As Double = 0.0
    
    Dim dMaxModuleDigitalPowerPos1_2V As Double = +1.5  'As part of the FAT testing all power supplies will be measured with a 7 1/2 digit 34USB 
    Dim dMaxModuleDigitalPowerPos2_5V As Double = +2.7  '  multimeter (True RMS). Hence the measurement is very accurate & incorporates     
    Dim dMaxModuleDigitalPowerPos3_3V As Double = +3.5  '  the inherent power supply noise. As such the 'Max' & 'Min' values associated with
    Dim dMaxModuleDigitalPowerPos5_0V As Double = +5.2  '  a particular power supply should incorporate the maximum possible power supply    
    Dim dMaxModuleAnalogPowerPos2_75V As Double = +2.95  '  noise & also the 7 1/2 digit 34USB multimeter error
    Dim dMaxModuleAnalogPowerPos5_0V As Double = +5.2
    Dim dMaxModuleAnalogPowerPos12_0V As Double = +12.2
    ''' <summary>
    ''' On the negative rail, Max is the less negative value: -12.0 V passes when it lies between
    ''' -12.2 and -11.8.
    ''' </summary>
    Dim dMaxModuleAnalogPowerNeg12_0V As Double = -11.8

    ''' <summary>
    ''' Each Min/Max pair brackets its nominal rail. For example, 3.3 V is accepted from 3.1 to 3.5.
    ''' </summary>
    Dim dMinModuleDigitalPowerPos1_2V As Double = +1.0
    Dim dMinModuleDigitalPowerPos2_5V As Double = +2.3
    Dim dMinModuleDigitalPowerPos3_3V As Double = +3.1
    Dim dMinModuleDigitalPowerPos5_0V As Double = +4.8
    Dim dMinModuleAnalogPowerPos2_75V As Double = +2.55
    Dim dMinModuleAnalogPowerPos5_0V As Double = +4.8
    Dim dMinModuleAnalogPowerPos12_0V As Double = +11.8
    Dim dMinModuleAnalogPowerNeg12_0V As Double = -12.2

    Dim dMinFPGATemperature As Double = 10.0
    Dim dMinAnalogRegulatorTemperature As Double = 10.0 ' values were decided upon after consultation 
    Dim dMinEnvironmentTemperatureValue As Double = 10.0

#End Region

    Private ReadOnly fntComparatorInputValue As New Font("Microsoft Sans Serif", 9.75!, FontStyle.Regular)
    Private ReadOnly fntComparatorInputValueHWDisabled As New Font("Microsoft Sans Serif", 6.75!, FontStyle.Regular)
    Private ReadOnly fntComparatorThresholdSetValue As New Font("Microsoft Sans Serif", 9.75!, FontStyle.Italic)
    Private ReadOnly fntComparatorThresholdSetValuePCADisabled As New Font("Microsoft Sans Serif", 6.75!, FontStyle.Italic)

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if components.Dispose throws. When disposing is
        ' False, components is left alone.
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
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
