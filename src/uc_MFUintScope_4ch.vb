Imports System.Math
Imports System.Threading


Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uc_MFUintScope_4ch
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Once a command has been written into the SendBuffer, the name of the parent form has to be forwarded, so this parent form can
    ''' send the command via USB to the device or generate this command based upon the name passed to this event
    ''' </summary>
    Friend Event evt_WriteIntoUSBSendBuffer As evt_WriteIntoUSBSendBufferEventHandler

    Private lNmbOfDownloadedValues As Long
    Private iReadBackTriggerStatus As Integer
    Private lReadBackTriggerAddress As Long

    ''' <summary>
    ''' These are 64-bit Long fields and start at 0 until a value is configured or read back.
    ''' </summary>
    Private lConfiguredAndReadBackTimeBaseScalingTime As Long
    Private lConfiguredAndReadBackTimeScalingUnit As Long
    Private lUserDefinedTimeBaseScalingTime As Long
    Private iUserDefinedTimeBaseScalingUnit As Integer

    Private Const cdBitHighValue As Double = 0.5
    Private Const ciBitOffset As Integer = 20

    Private Const clNmbOfValues As Long = 500

    ''' <summary>
    ''' Idle is zero, so a status cannot be tested for it by masking with And; compare the whole
    ''' value for equality instead.
    ''' </summary>
    Private Const ciTriggerStatusConfiguration_TriggerIdle As Integer = &H0
    Private Const ciTriggerStatusConfiguration_WaitingForTriggerEvent As Integer = &H2

    ''' <summary>
    ''' This and the waiting-for-read-out state are single bits (4 and 8) that share no bit with the
    ''' waiting-for-trigger value 2, so each can be tested with its own And mask.
    ''' </summary>
    Private Const ciTriggerStatus_TriggerEventOccured As Integer = &H4
    Private Const ciTriggerStatus_WaitingForReadOutData As Integer = &H8

    Private iProgressBarValue As Integer

    ''' <summary>
    ''' Starts False until set, so code that reads it before the channels are evaluated sees no
    ''' active digital channel.
    ''' </summary>
    Private bAtLeastOneDigitalChannelIsActive As Boolean

#Region "GetActiveWindow -Form"

#End Region

End Class
End Namespace
