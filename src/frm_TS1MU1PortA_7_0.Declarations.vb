' Holds the shared state of a Windows Forms dialog split across partial files: a comparator-module
' array, paired minimum and maximum limits for supply voltages, temperatures and DAC gain and
' offset, a change handler bound to this form, and a load flag. It also supplies the constructor
' and the Dispose override.
#Region "Imports"

Imports System
Imports System.Runtime.InteropServices
Imports System.IO.Ports
Imports System.Math
Imports System.ComponentModel
Imports System.Windows.Forms.Keys
Imports NationalInstruments.NI4882
Imports Power_Config_Advanced.mod_Module_Communication

#End Region

Namespace Power_Config_Advanced
Partial Class frm_TS1MU1PortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

#Region "Declares..."

    ''' <summary>
    ''' Upper bound 8 gives nine elements, indices 0 through 8.
    ''' </summary>
    Friend FriendClass_strctComparatorModule(8) As mod_Structs.strct_ComparatorModule
    
    ''' <summary>
    ''' Each maximum pairs with the minimum of the same rail below to form a window, so the 1.2 V
    ''' pair spans 1 to 1.5.
    ''' </summary>
    Friend FriendClass_dMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Friend FriendClass_dMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Friend FriendClass_dMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Friend FriendClass_dMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Friend FriendGlobal_dMaxModuleDigitalPowerPos12_0V As Double = 12.3
    Friend FriendClass_dMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Friend FriendClass_dMaxModuleAnalogPowerPos12_0V As Double = 12.3
    ''' <summary>
    ''' On the negative rail the maximum, -11.7, is the value nearer zero, and the minimum, -12.3,
    ''' is the more negative one.
    ''' </summary>
    Friend FriendClass_dMaxModuleAnalogPowerNeg12_0V As Double = -11.7
    Friend FriendClass_dMinModuleDigitalPowerPos1_2V As Double = 1
    Friend FriendClass_dMinModuleDigitalPowerPos2_5V As Double = 2.3
    Friend FriendClass_dMinModuleDigitalPowerPos3_3V As Double = 3.1
    Friend FriendClass_dMinModuleDigitalPowerPos5_0V As Double = 4.8
    Friend FriendGlobal_dMinModuleDigitalPowerPos12_0V As Double = 11.7
    Friend FriendClass_dMinModuleAnalogPowerPos2_75V As Double = 2.55
    Friend FriendClass_dMinModuleAnalogPowerPos12_0V As Double = 11.7
    Friend FriendClass_dMinModuleAnalogPowerNeg12_0V As Double = -12.3
    Friend FriendClass_dMaxFPGATemperatureValue As Double = 50
    Friend FriendClass_dMaxRegulatorTemperatureValue As Double = 50
    Friend FriendClass_dMaxEnvironmentTemperatureValue As Double = 50
    Friend FriendClass_dMaxADCTemperatureValue As Double = 50
    Friend FriendClass_dMinFPGATemperatureValue As Double = 10
    Friend FriendClass_dMinRegulatorTemperatureValue As Double = 10
    Friend FriendClass_dMinEnvironmentTemperatureValue As Double = 10
    Friend FriendClass_dMinADCTemperatureValue As Double = 10
    Private dMinDACGainValue As Double = 0
    Private dMaxDACGainValue As Double = 1.9
    Private dMaxDACOffsetValue As Double = +10
    Private dMinDACOffsetValue As Double = -10
    ''' <summary>
    ''' The lambda captures Me, so each change reaches the shared function together with this form.
    ''' Keeping it in a field gives one delegate instance that RemoveHandler can match.
    ''' </summary>
    Dim _handler As EventHandler = Sub(sender, e) mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
    Private bFormCompletelyLoaded As Boolean = False

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, not on the finalizer path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This call is in Finally so the base form is disposed even if releasing components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms

End Class
End Namespace
