' Declares the child controls and private state of a Windows Forms user control that shows scope
' traces in a ZedGraph chart. The control takes trigger type, channel, level, sample time and
' position settings, and has enable check boxes for eight analog and four digital channels.
' Because the controls are declared WithEvents, Handles clauses in the class can attach to their
' events. The fields and constants below hold download counts, trigger status and address, and
' time base scaling between calls.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.ComponentModel

Imports ZedGraph

Imports NationalInstruments.NI4882

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uc_MFUintScope
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A check box rather than a button, so its Checked state can show whether the internal scope
    ''' is running.
    ''' </summary>
    Friend WithEvents chk_StartStopInternalScope As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ScopeTriggerType As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeTriggerChannel As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeTriggerSampleTime As System.Windows.Forms.Label
    ''' <summary>
    ''' Chart surface for the traces; being WithEvents lets it raise zoom and mouse events to
    ''' handlers in this class.
    ''' </summary>
    Friend WithEvents zgc_ScopeWindow As ZedGraph.ZedGraphControl
    Friend WithEvents cbo_ScopeTriggerChannel As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ScopeTriggerType As System.Windows.Forms.ComboBox
    Friend WithEvents tbo_ScopeTriggerLevel As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Multiplexer selectors exist only for digital channels 1 to 4 and analog channels 5 to 8.
    ''' Analog channels 1 to 4 have just an active check box, so any loop over mux combos must not
    ''' assume one per channel.
    ''' </summary>
    Friend WithEvents cbo_ScopeDigitalChannel_4_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ScopeDigitalChannel_3_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ScopeAnalogChannel_8_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ScopeDigitalChannel_2_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ScopeAnalogChannel_7_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ScopeDigitalChannel_1_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_ScopeAnalogChannel_6_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents chk_ScopeDigitalChannel_4_Active As System.Windows.Forms.CheckBox
    Friend WithEvents cbo_ScopeAnalogChannel_5_Mux As System.Windows.Forms.ComboBox
    Friend WithEvents chk_ScopeDigitalChannel_3_Active As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeAnalogChannel_8_Active As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeDigitalChannel_2_Active As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeAnalogChannel_7_Active As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeDigitalChannel_1_Active As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeAnalogChannel_6_Active As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeAnalogChannel_5_Active As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeAnalogChannel_4_Active As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Second check box on analog channel 3 beside its active box, giving that channel an extra
    ''' on/off option no other channel has.
    ''' </summary>
    Friend WithEvents chk_ScopeAnalogChannel_3_Delta_I_BandAktive As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeAnalogChannel_3_Active As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeAnalogChannel_2_Active As System.Windows.Forms.CheckBox
    Friend WithEvents chk_ScopeAnalogChannel_1_Active As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ScopeTriggerPosition As System.Windows.Forms.Label
    Friend WithEvents lbl_ScopeTriggerLevel As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows.Forms.Timer raises Tick on the UI thread, so its handlers can touch these controls
    ''' directly without Invoke.
    ''' </summary>
    Friend WithEvents Timer1s As System.Windows.Forms.Timer
    Friend WithEvents MyOwnProgressBar As Power_Config_Advanced.MyOwnProgressBar
    Friend WithEvents cbo_SampleTime As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_TriggerPosition As System.Windows.Forms.Label
    Friend WithEvents lbl_TriggerPositionDescription As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_TimerNotRuning As System.Windows.Forms.Label

#Region "     !!!! COMPILER SWITCHES !!!! "


#End Region

#Region "     Private DECLARATIONS       "

    ' TraceData

    Dim lNmbOfDownloadedValues As Long

    ' TriggerStatus

    Dim iReadBackTriggerStatus As Integer

    ' Spy Mode

    Dim lReadBackTriggerAddress As Long

    ' FSP 116

    Dim lConfiguredAndReadBackTimeBaseScalingTime As Long
    ''' <summary>
    ''' Unit is held as Long here but as Integer in the user-defined pair below, so copying between
    ''' them narrows the type.
    ''' </summary>
    Dim lConfiguredAndReadBackTimeScalingUnit As Long

    ''' <summary>
    ''' User-defined scaling time and unit, kept apart from the configured and read-back pair above
    ''' so the two can be compared.
    ''' </summary>
    Dim lUserDefinedTimeBaseScalingTime As Long
    Dim iUserDefinedTimeBaseScalingUnit As Integer

    ' load current trace array array with following number of values  

    Const cdBitHighValue As Double = 0.5 ' Trace Scope Bit high value for Digital Channels


    ''' <summary>
    ''' The status values 0, 2, 4 and 8 are distinct single bits, so a status can be tested with And
    ''' masks; idle sets no bit and must be tested by equality with zero.
    ''' </summary>
    Const ciTriggerStatusConfiguration_TriggerIdle As Integer = &H0 ' UINT in case of CWC
    Const ciTriggerStatusConfiguration_WaitingForTriggerEvent As Integer = &H2
    Const ciTriggerStatus_TriggerEventOccured As Integer = &H4   ' Returned Trigger State
    Const ciTriggerStatus_WaitingForReadOutData As Integer = &H8


#End Region

#Region "    COMPILER SWITCHES "


#End Region

#Region "    GLOBAL DECLARATIONS "


    ''' <summary>
    ''' Starts at 0 like any Integer field until code assigns it.
    ''' </summary>
    Dim iProgressBarValue As Integer

    ''' <summary>
    ''' False by default, so a check of it before any channel scan reads as no digital channel
    ''' active.
    ''' </summary>
    Dim bAtLeastOneDigitalChannelIsActive As Boolean

#End Region

End Class
End Namespace
