' Holds the pass/fail limits for this form's module power rails, temperatures, and DAC gain and
' offset, along with its comparator-module and ADC arrays. It also builds and tears down the form.
' A single shared event handler forwards control content or index changes, together with this
' form, to a common routine in mod_Functions.
Imports NationalInstruments.NI4882
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Math
Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data
Imports ZedGraph
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Namespace Power_Config_Advanced
Partial Friend Class frm_SCMIIIPortA_7_2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passing Me lets the shared routine know which form raised the change. Keeping the delegate
    ''' in a field means the same instance can later be removed with RemoveHandler.
    ''' </summary>
    Private _handler As EventHandler = New EventHandler(Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me))

#Region "Constants"
    Private bFormCompletelyLoaded As Boolean = False
    '----------Modified limits--------
    'Max
    Private dMaxModuleDigitalPowerPos1_2V As Double = 1.5
    ''' <summary>
    ''' Each rail gets a window around its nominal value, for example 2.3 to 2.7 for the 2.5 V rail,
    ''' which is plus or minus 0.2.
    ''' </summary>
    Private dMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private dMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private dMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private dMaxModuleDigitalPowerPos12_0V As Double = 12.3
    Private dMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Private dMaxModuleAnalogPowerPos5_0V As Double = 5.2
    Private dMaxModuleAnalogPowerPos12_0V As Double = 12.3
    ''' <summary>
    ''' On the negative rail, the maximum of -11.7 lies nearer zero than the minimum of -12.3, so
    ''' min &lt; max still holds numerically.
    ''' </summary>
    Private dMaxModuleAnalogPowerNeg12_0V As Double = -11.7
    'Min
    Private dMinModuleDigitalPowerPos1_2V As Double = 1.0
    Private dMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private dMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private dMinModuleDigitalPowerPos5_0V As Double = 4.8
    ''' <summary>
    ''' Lower bound paired with dMaxModuleDigitalPowerPos12_0V.
    ''' </summary>
    Private dMinModuleDigitalPowerPos12_0V As Double = 11.7
    Private dMinModuleAnalogPowerPos2_75V As Double = 2.55
    Private dMinModuleAnalogPowerPos5_0V As Double = 4.8
    Private dMinModuleAnalogPowerPos12_0V As Double = 11.7
    Private dMinModuleAnalogPowerNeg12_0V As Double = -12.3

#End Region

#Region "Class Variables"

    ''' <summary>
    ''' VB array bounds are upper indices, so (8) gives 9 elements (0 to 8) and (4) gives 5.
    ''' </summary>
    Friend FriendClass_strctComparatorModule(8) As strct_ComparatorModule
    Friend FriendClass_dHS_ADC_Value(4) As Double

    'Raw values
    Friend FriendClass_dMaxFPGATemperatureValue As Double = 50.0
    Friend FriendClass_dMaxRegulatorTemperatureValue As Double = 50.0
    Friend FriendClass_dMaxEnvironmentTemperatureValue As Double = 50.0
    Friend FriendClass_dMaxADCTemperatureValue As Double = 50.0

    ''' <summary>
    ''' The temperature window runs from 10.0 to 50.0.
    ''' </summary>
    Friend FriendClass_dMinFPGATemperatureValue As Double = 10.0
    Friend FriendClass_dMinRegulatorTemperatureValue As Double = 10.0
    Friend FriendClass_dMinEnvironmentTemperatureValue As Double = 10.0
    Friend FriendClass_dMinADCTemperatureValue As Double = 10.0


    Private dMinDACGainValue As Double = 0.0
    Private dMaxDACGainValue As Double = 1.9

    Private dMaxDACOffsetValue As Double = 10.0
    Private dMinDACOffsetValue As Double = -10.0

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only when disposing is True, and only if the
            ' designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes the base Dispose run even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
