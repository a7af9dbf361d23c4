Imports System.Threading 'For multi tasking (Thread.sleep...)
Imports System.IO 'to use streamwriter to write log file

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_ExciteSPIModules
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbl_Gain_ADCs_Programmed As System.Windows.Forms.Label
    Friend WithEvents lbl_OffsetsGainsMeasured_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_OffsetsGainsMeasured_Line1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Offset_ADCs_Programmed_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_Gain_ADCs_Programmed_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_OffsetGainProgrammed_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_OffsetGainProgrammed_Line1 As System.Windows.Forms.Label
    Friend WithEvents MyOwnProgressBar As MyOwnProgressBar
    Friend WithEvents lbl_LiveView_CorrectedADC4 As System.Windows.Forms.Label
    Friend WithEvents lbl_LiveView_CorrectedADC3 As System.Windows.Forms.Label
    Friend WithEvents lbl_LiveView_CorrectedADC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_LiveView_CorrectedADC1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCRawValues As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCorrectedValues As System.Windows.Forms.Label
    Friend WithEvents lbl_Hint As System.Windows.Forms.Label
    Friend WithEvents chk_CalibrateWithSingleChannel1 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Hint2 As System.Windows.Forms.Label
    Friend WithEvents rdo_FSP017_WriteComplete As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_FSP017_ReadComplete As System.Windows.Forms.RadioButton
    Friend WithEvents rdo_FSP017_TriggerConditionDetected As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_Status_Rect As System.Windows.Forms.Label
    Friend WithEvents lbl_NumberOfMeasuredValues As System.Windows.Forms.Label
    Friend WithEvents lbl_NumberOfValues As System.Windows.Forms.Label


    ''' <summary>
    ''' RaiseEvent on this event does nothing when no handler is attached, so data sent through it
    ''' is silently dropped until a subscriber exists.
    ''' </summary>
    Public Event evt_WriteIntoUSBSendBuffer As evt_WriteIntoUSBSendBufferEventHandler

    'Constants
    'ADC step vlaues
    Private Const cdADS8584SLSB_16Bits20V As Double = 305.17578125 / 1000000
    ''' <summary>
    ''' The same for a 22 V span: 22 / 65536 = 335.693359375 µV. Use the constant that matches the
    ''' configured input range, or every reading is scaled by 20/22 or 22/20 (about 10 %).
    ''' </summary>
    Private Const cdADS8584SLSB_16Bits22V As Double = 335.693359375 / 1000000

    'Variables
    'Global flags

    'FSP017 Data Storage Status

    'FSP018Data Storage Config

    'FSP095 Ext SPI EEPROM Data

    'FSP106 Ext SPI Status
    Private sFSP106_ExtSPIStatus_Data As String

    'FSP001 and FSP242
    Private sMFU_FSP001_ModuleStatus_Data As String


    'Adjust module status form

    'ADC offset and gain calibration 

    'Timeout functions
    ''' <summary>
    ''' Upper limit for iSomethingWentWrongTimer, counted in timer ticks.
    ''' </summary>
    Private Const ciSomethingWrongTimerMax As Integer = 40


End Class
End Namespace
