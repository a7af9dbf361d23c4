' Declares the events and private state for one part of a Windows Forms user control. Three events
' are published to subscribers, and the fields hold ADC averaging, offset, gain and timer-counter
' values for the control's other members.
Option Explicit On
Option Strict Off

Imports System.Drawing.Drawing2D


Namespace Power_Config_Advanced
Partial Class uc_ADCCalibration_24Bits
    Inherits System.Windows.Forms.UserControl

#Region "Events which are published by this user control"

    ' Event:     evt_WriteIntoUSBSendBufferEvent
    Public Event evt_WriteIntoUSBSendBuffer As evt_WriteIntoUSBSendBufferEventHandler

    Public Event evt_uc_StartOrEndOfCalibrationDetected As evt_uc_StartOrEndOfCalibrationDetectedEventHandler

    Public Event evt_uc_StartOrEndOfDataMeasurementDetected As evt_uc_StartOrEndOfDataMeasurementDetectedEventHandler

#End Region
    '***********************************************************************************************************************************************

#Region "Global definitions"

    ''' <summary>
    ''' One step is 22 divided by 2^24 counts, about 1.311e-6 per count. For example, a raw reading
    ''' of 1,000,000 counts scales to about 1.311.
    ''' </summary>
    Private Const cdLTC2380LSB_24Bits22V As Double = (22 / (2 ^ 24))               ' see LTC2380-24 DataSheet page 21

    Private Const ciMFUXnHigh As Integer = 22
    ''' <summary>
    ''' This is always one above ciMFUXnHigh, so it is 23 while the high value is 22. Changing
    ''' ciMFUXnHigh moves both constants.
    ''' </summary>
    Private Const ciMFUXnLow As Integer = (ciMFUXnHigh + 1)

    ' definition of global variables
    Private sMFU_FSP001_ModuleStatus_Data As String

    ' Programm Flash States

    ' Programm FLASH WriteContent

    'FSM variables of page_me_main 

    Private dCalcAverageADCValueMaxValue As Double
    Private dCalcAverageADCValueMinValue As Double
    Private dCalcAverageADCValueDifference As Double
    Private iCalcAverageADCValueCounter As Integer
    ''' <summary>
    ''' Offset and gain are each held twice, once as Long and once as Double.
    ''' </summary>
    Private lADCOffset As Long
    Private lADCGain As Long
    Private dADCOffset As Double
    Private dADCGain As Double

    Private iTimerWaitStates As Integer

    Private Const ciTimerWaitStatesMax As Integer = 1

    Private iSkipTimerExecutionCounter As Integer
    Private dMainADCValue As Double
    Private bFSPxxx_FSPImageStatus_Bit0_FSPImgReady As Boolean      ' True = stopped

#End Region

End Class
End Namespace
