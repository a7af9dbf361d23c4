Option Strict On


Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports MessagingToolkit.QRCode.Codec
Imports System.Drawing.Image
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Runtime.InteropServices
Imports System.Data.OleDb

Namespace Power_Config_Advanced
Partial Class frm_PSMIIPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer

    ''' <summary>
    ''' The lambda captures Me so the shared change handler knows which form raised the event.
    ''' </summary>
    Private _handler As System.EventHandler = Sub(sender As Object, e As System.EventArgs) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
    '
    'This constant represents the absolute max offset (above or below nominal) that  
    'can be expected on any of the DAC signal sources 
    Private bFormCompletelyLoaded As Boolean = False
    ''' <summary>
    ''' Each maximum pairs with a minimum below, for example 3.3 V passes from 3.1 to 3.5.
    ''' </summary>
    Dim dMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Dim dMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Dim dMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Dim dMaxModuleDigitalPowerPos5_0V As Double = 5.2

    '*********************************
    '* Analog Power Specifications
    '*   Positive
    Dim dMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Dim dMaxModuleAnalogPowerPos5_0V As Double = 5.2
    ''' <summary>
    ''' The negative rail mirrors this: -12.3 is its minimum, -11.7 its maximum.
    ''' </summary>
    Dim dMaxModuleAnalogPowerPos12_0V As Double = 12.3
    '*   Negative
    Dim dMaxModuleAnalogPowerNeg12_0V As Double = -11.7
    '*********************************

    '*********************************
    '* MIN Values
    '* Digital Power Specifications
    Dim dMinModuleDigitalPowerPos1_2V As Double = 1.0
    Dim dMinModuleDigitalPowerPos2_5V As Double = 2.3
    Dim dMinModuleDigitalPowerPos3_3V As Double = 3.1
    Dim dMinModuleDigitalPowerPos5_0V As Double = 4.8

    '*********************************
    '* Analog Power Specifications
    '*   Positive
    Dim dMinModuleAnalogPowerPos2_75V As Double = 2.55
    Dim dMinModuleAnalogPowerPos5_0V As Double = 4.8
    Dim dMinModuleAnalogPowerPos12_0V As Double = 11.7
    '*   Negative
    Dim dMinModuleAnalogPowerNeg12_0V As Double = -12.3
    '*********************************
    Friend FriendClass_strctComparatorModule(8) As mod_Structs.strct_ComparatorModule
    ''' <summary>
    ''' VB bounds are inclusive, so this holds five readings, indices 0 to 4.
    ''' </summary>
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
            ' Placed in Finally so base disposal still runs if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
