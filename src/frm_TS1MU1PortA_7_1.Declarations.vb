' Declares the fields and lifecycle members of a configuration form. A single shared event handler
' forwards control content or index changes, together with the form itself, to a module-level
' routine. The form holds an array of nine comparator-module structures, indexed 0 to 8. It also
' holds minimum and maximum limits for each supply rail, for temperatures and for the DAC gain and
' offset.
#Region " Option Statements "

Option Explicit On
Option Strict On
Option Infer Off

#End Region

#Region " Imports "

Imports System.IO

#End Region

Namespace Power_Config_Advanced
Partial Friend Class frm_TS1MU1PortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

#Region " Private Declarations "

    ''' <summary>
    ''' One delegate is kept in a field so that the same instance can be both added to and removed
    ''' from control events.
    ''' </summary>
    Private _handler As EventHandler = Sub(sender As Object, e As EventArgs)
                                           mod_Functions.mod_Functions_ControlContentOrIndexChanged(sender, e, Me)
                                       End Sub

    Private bFormCompletelyLoaded As Boolean = False

#End Region

#Region " Declarations to be used in configuration file "

    'Declare Structures to be used in ACU
    Friend FriendClass_strctComparatorModule(8) As mod_Structs.strct_ComparatorModule

    'Max and min values for Pg and Vmon
    Friend FriendClass_dMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Friend FriendClass_dMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Friend FriendClass_dMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Friend FriendClass_dMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Friend FriendGlobal_dMaxModuleDigitalPowerPos12_0V As Double = 12.3
    Friend FriendClass_dMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Friend FriendClass_dMaxModuleAnalogPowerPos12_0V As Double = 12.3
    Friend FriendClass_dMaxModuleAnalogPowerNeg12_0V As Double = -11.7

    ''' <summary>
    ''' Each minimum pairs with the maximum above for the same rail. For example, the 2.5 V rail
    ''' window is 2.3 to 2.7 V. On the negative 12 V rail, the minimum of -12.3 is the more negative
    ''' bound.
    ''' </summary>
    Friend FriendClass_dMinModuleDigitalPowerPos1_2V As Double = 1.0
    Friend FriendClass_dMinModuleDigitalPowerPos2_5V As Double = 2.3
    Friend FriendClass_dMinModuleDigitalPowerPos3_3V As Double = 3.1
    Friend FriendClass_dMinModuleDigitalPowerPos5_0V As Double = 4.8
    Friend FriendGlobal_dMinModuleDigitalPowerPos12_0V As Double = 11.7
    Friend FriendClass_dMinModuleAnalogPowerPos2_75V As Double = 2.55
    Friend FriendClass_dMinModuleAnalogPowerPos12_0V As Double = 11.7
    Friend FriendClass_dMinModuleAnalogPowerNeg12_0V As Double = -12.3

    'Max and min values for temperatures
    Friend FriendClass_dMaxFPGATemperatureValue As Double = CDbl(50)
    Friend FriendClass_dMaxRegulatorTemperatureValue As Double = CDbl(50)
    Friend FriendClass_dMaxEnvironmentTemperatureValue As Double = CDbl(50)
    Friend FriendClass_dMaxADCTemperatureValue As Double = CDbl(50)

    ''' <summary>
    ''' Every temperature window runs from 10 to 50. CDbl turns the integer literals into Double
    ''' values.
    ''' </summary>
    Friend FriendClass_dMinFPGATemperatureValue As Double = CDbl(10)
    Friend FriendClass_dMinRegulatorTemperatureValue As Double = CDbl(10)
    Friend FriendClass_dMinEnvironmentTemperatureValue As Double = CDbl(10)
    Friend FriendClass_dMinADCTemperatureValue As Double = CDbl(10)

#End Region

#Region " Constructor "

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

#End Region

#Region " Protected Methods  "

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, when disposing is True.
            ' The Finally block still runs base disposal if that release throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

#End Region

#Region " Constant Values "

    ''' <summary>
    ''' The gain limits span 0.0 to 1.9 and the offset limits span -10.0 to 10.0. These are ordinary
    ''' fields rather than Const, so they can be reassigned.
    ''' </summary>
    Private dMinDACGainValue As Double = 0.0
    Private dMaxDACGainValue As Double = 1.9
    Private dMaxDACOffsetValue As Double = 10.0
    Private dMinDACOffsetValue As Double = -10.0

#End Region

End Class
End Namespace
