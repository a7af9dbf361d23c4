' Holds the state of a Windows Forms dialog: lower and upper voltage bounds for each digital and
' analog supply rail, a fixed temperature buffer with four ZedGraph point lists, and temperature
' limits visible to the rest of the assembly. The constructor builds the designer controls, and
' Dispose releases the component container before the base form is torn down.
Imports NationalInstruments
Imports System.Runtime.InteropServices
Imports ZedGraph

Imports MessagingToolkit.QRCode.Codec
Imports MessagingToolkit.QRCode.Codec.Data

Namespace Power_Config_Advanced
Partial Class frm_ADC_24Bits_Class1_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer

    Dim _handler As EventHandler = Sub(sender As Object, e As EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)

    Dim bFormCompletelyLoaded As Boolean = False

    ''' <summary>
    ''' Each rail has a matching Min field below, and in every pair the Min value is lower; for
    ''' example, the 1.2 V rail spans 1 to 1.5.
    ''' </summary>
    Dim cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Dim cdMaxModuleDigitalPowerPos2_5V As Double = 2.7

    '3.3 V -> 5% = 3,465
    Dim cdMaxModuleDigitalPowerPos3_3V As Double = 3.5

    '5.0 V -> 5% = 5,25
    Dim cdMaxModuleDigitalPowerPos5_0V As Double = 5.2

    Dim cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Dim cdMaxModuleAnalogPowerPos5_0V As Double = 5.2
    Dim cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' On the negative rail, -11.8 is the upper limit and -12.5 is the lower.
    ''' </summary>
    Dim cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8

    Dim cdMinModuleDigitalPowerPos1_2V As Double = 1
    Dim cdMinModuleDigitalPowerPos2_5V As Double = 2.3

    '3.3 V -> 5% = 3,135
    Dim cdMinModuleDigitalPowerPos3_3V As Double = 3.1

    '5.0 V -> 5% = 4,75
    Dim cdMinModuleDigitalPowerPos5_0V As Double = 4.8

    Dim cdMinModuleAnalogPowerPos2_75V As Double = 2.55
    Dim cdMinModuleAnalogPowerPos5_0V As Double = 4.8
    Dim cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    Dim cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    Dim lTemperatureControllerValuesMax As Int64 = 100

    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 101 entries (indices 0 to 100), and the size is
    ''' fixed when the field is initialized.
    ''' </summary>
    Dim strctTemperatureControllerValues(lTemperatureControllerValuesMax) As strct_TemperatureValues
    Dim list_Temp As New PointPairList()
    Dim list_ControllerP As New PointPairList()
    Dim list_ControllerI As New PointPairList()
    Dim list_ControllerPI As New PointPairList()

    ''' <summary>
    ''' Each of the four temperature sources defaults to a 10 to 50 range.
    ''' </summary>
    Friend FriendClass_dMaxDigitalRegulatorTemperatureValue As Double = 50
    Friend FriendClass_dMaxAnalogRegulatorTemperatureValue As Double = 50
    Friend FriendClass_dMaxEnvironmentTemperatureValue As Double = 50
    Friend FriendClass_dMaxADCTemperatureValue As Double = 50
    Friend FriendClass_dMinDigitalRegulatorTemperatureValue As Double = 10
    Friend FriendClass_dMinAnalogRegulatorTemperatureValue As Double = 10
    Friend FriendClass_dMinEnvironmentTemperatureValue As Double = 10
    Friend FriendClass_dMinADCTemperatureValue As Double = 10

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
            ' Sits in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
