' Partial class of a Windows Form holding its constructor, its Dispose override and its shared
' fields. It keeps an event handler that forwards a sender and its event arguments to a module
' function, passing this form as the third argument. It also keeps a load-state flag, a
' nine-element array of comparator module structures, and min/max limits for DAC gain and offset,
' module power-rail voltages and four temperature readings.
Imports System.ComponentModel
Imports ACU_Controls
Imports MessagingToolkit.QRCode.Codec
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Text   ' this item include the class name Encoding.Default

Namespace Power_Config_Advanced
Partial Class frm_SR_InjSeptaPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer

    Private _handler As EventHandler = Sub(sender, e) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)                  'Saves the callback object.
    Private bFormCompletelyLoaded As Boolean = False

#Region "--- variables, create, move, load form related procedures/functions ---"

    ' -------------------------------------------------------------------------
    '  variables
    ' -------------------------------------------------------------------------

    Friend FriendClass_strctComparatorModule(8) As mod_Structs.strct_ComparatorModule
    ''' <summary>
    ''' Gain bounds run from 0.0 to 1.9, while the offset bounds below are symmetric around zero,
    ''' from -1.0 to 1.0.
    ''' </summary>
    Private dMinDACGainValue As Double = 0.0
    Private dMaxDACGainValue As Double = 1.9
    Private dMaxDACOffsetValue As Double = 1.0
    Private dMinDACOffsetValue As Double = -1.0
    ''' <summary>
    ''' Each rail has a max here and a matching min below, set around its nominal voltage; for
    ''' example, the 3.3 V rail allows 3.1 to 3.5 (±0.2) and the 12 V rails allow 11.7 to 12.3
    ''' (±0.3).
    ''' </summary>
    Friend FriendClass_dMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Friend FriendClass_dMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Friend FriendClass_dMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Friend FriendClass_dMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Friend FriendGlobal_dMaxModuleDigitalPowerPos12_0V As Double = 12.3
    Friend FriendClass_dMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Friend FriendClass_dMaxModuleAnalogPowerPos12_0V As Double = 12.3
    ''' <summary>
    ''' For the negative rail, max is the value nearer zero, so -11.7 is the max and -12.3 is the
    ''' min.
    ''' </summary>
    Friend FriendClass_dMaxModuleAnalogPowerNeg12_0V As Double = -11.7
    Friend FriendClass_dMinModuleDigitalPowerPos1_2V As Double = 1.0
    Friend FriendClass_dMinModuleDigitalPowerPos2_5V As Double = 2.3
    Friend FriendClass_dMinModuleDigitalPowerPos3_3V As Double = 3.1
    Friend FriendClass_dMinModuleDigitalPowerPos5_0V As Double = 4.8
    Friend FriendGlobal_dMinModuleDigitalPowerPos12_0V As Double = 11.7
    Friend FriendClass_dMinModuleAnalogPowerPos2_75V As Double = 2.55
    Friend FriendClass_dMinModuleAnalogPowerPos12_0V As Double = 11.7
    Friend FriendClass_dMinModuleAnalogPowerNeg12_0V As Double = -12.3
    ''' <summary>
    ''' All four temperature sensors share the same 10.0 to 50.0 window.
    ''' </summary>
    Friend FriendClass_dMaxFPGATemperatureValue As Double = 50.0
    Friend FriendClass_dMaxRegulatorTemperatureValue As Double = 50.0
    Friend FriendClass_dMaxEnvironmentTemperatureValue As Double = 50.0
    Friend FriendClass_dMaxADCTemperatureValue As Double = 50.0
    Friend FriendClass_dMinFPGATemperatureValue As Double = 10.0
    Friend FriendClass_dMinRegulatorTemperatureValue As Double = 10.0
    Friend FriendClass_dMinEnvironmentTemperatureValue As Double = 10.0
    Friend FriendClass_dMinADCTemperatureValue As Double = 10.0

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs even if disposing the
        ' component container throws.
        Try
            ' The container is freed only on an explicit Dispose call, not on the finalizer path,
            ' and only if it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
