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
    Public Delegate Sub evt_WriteIntoUSBSendBufferEventHandler(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication)

    'Constants
    'ADC step vlaues (cdADS8584SLSB_16Bits20V and cdADS8584SLSB_16Bits22V, with the live view decoder)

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
''' <summary>
''' The SPI modules by the module ID their EEPROM holds (Set_lbl_x_ConnectedModule shows the names); the last
''' entry stands for an ID none of them has, so the ID list takes all entries but the last.
''' </summary>
Friend Enum enumSPIModuleType
    FG662_08x_SPI_IO_Extension = 0
    FG662_11x_SPI_Optical_IO_Extension = 1
    FG662_13x_SPI_MainsSync_Module = 2
    FG662_10x_SPI_ADC = 3
    Undefined = 4
End Enum

''' <summary>
''' Sub modules an SPI port can carry, by the module ID their EEPROM holds (the ID shown in
''' lbl_CurrentModuleID; Set_lbl_x_ConnectedModule names it by value + 1).
''' </summary>
Friend Enum enumSubModuls
    ''' <summary>The SPI ADC module (FG662_10x), the one whose EEPROM takes the ADC calibration.</summary>
    spi_spi_eeprom = 3
End Enum

''' <summary>
''' Bits of the MFU module status (FSP001).
''' </summary>
Friend Enum enumUnitStatusBitDef
    ''' <summary>Set while the MFU is not in local mode (the same bit as enum_FSP001_ModuleStatus.LockRequired).</summary>
    Mask_UnitOperatingMode = 21
End Enum

''' <summary>
''' Values of the power supply state nibble of FSP001 (bit 16 on).
''' </summary>
Friend Enum enumUnitStatus
    ''' <summary>"Unit Off": the state in which a calibration may overrule the unit.</summary>
    UnitOperModeOverruleBit = 2
End Enum

''' <summary>
''' Bits of the MFU CPU status (FSP242).
''' </summary>
Friend Enum enumCpuStatusBitDef
    ''' <summary>Set while the power supply is switched on.</summary>
    posMaskPwSupplyState = 0
End Enum

''' <summary>
''' Axes of the four ADC channels: the index into lst_lADCOffsets and lst_lADCGains (ADC1 = X ... ADC4 = V).
''' </summary>
Friend Enum enum_Axis
    X = 0
    Y = 1
    Z = 2
    V = 3
End Enum
End Namespace
