' Declares the controls, events, constants and working fields of a Windows Forms user control for
' four ADC channels. Each channel has user offset and gain text boxes, scaled value labels and
' positive and negative threshold labels. Two buttons read and write those values from and to
' module EEPROM. The fields hold state shared across the class, such as the parent form and its
' numbers, the module identity strings, the EEPROM programming state pair and lists of EEPROM
' write addresses and data.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Reflection
Imports System.Runtime.InteropServices



Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class uc_SPI_ADC_Module_03_00
    Inherits System.Windows.Forms.UserControl
    Implements IMyTabPageWasSelected

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class attach to these controls' events through Handles
    ''' clauses, and assigning a different control to one of these fields moves those handlers to
    ''' the new control.
    ''' </summary>
    Friend WithEvents lbl_ADCDescInterlocks_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCDescInterlocks_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_PendingInterlocks As System.Windows.Forms.Label
    Friend WithEvents lbl_MemorizedInterlocks As System.Windows.Forms.Label
    Friend WithEvents chk_16xAverage_ADC As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_16xAverage_ADCx As System.Windows.Forms.Label
    Friend WithEvents lbl_Averaging_Rect As System.Windows.Forms.Label
    Friend WithEvents lvl_AveragingHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_Offset_Line As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbo_UserGainCH3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_UserGainCH2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_UserGainCH1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_UserGainCH4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ScaledValueCH1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ScaledValueCH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ScaledValueCH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ScaledValueCH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_EqualCH1 As System.Windows.Forms.Label
    Friend WithEvents lbl_EqualCH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_EqualCH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_EqualCH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_UserOffsetAndGainCompansationRect As System.Windows.Forms.Label
    Friend WithEvents lbl_UserOffsetAndGainCompansationHeadline As System.Windows.Forms.Label
    Friend WithEvents btn_WriteUserOffsetUserGainIntoModuleEEPROM As System.Windows.Forms.Button
    Friend WithEvents tbo_UserOffsetCH4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_UserOffsetCH3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_UserOffsetCH2 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_UserOffsetCH1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_UserOffset As System.Windows.Forms.Label
    Friend WithEvents lbl_UserGain As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCH1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ScaledValues As System.Windows.Forms.Label
    ''' <summary>
    ''' Typed as the progress bar class from this namespace rather than the stock ProgressBar, so
    ''' its members come from that class.
    ''' </summary>
    Friend WithEvents MyOwnProgressBar As Power_Config_Advanced.MyOwnProgressBar
    Friend WithEvents btn_ReadUserOffsetUserGainFromModuleEEPROM As System.Windows.Forms.Button
    Friend WithEvents lbl_OffsetV As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCNegTrshV_CH1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCNegTrshV_CH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCNegTrshV_CH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCNegTrshV_CH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCPosTrshV_CH1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCPosTrshV_CH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCPosTrshV_CH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCPosTrshV_CH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ScaledValueVCH1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ScaledValueVCH2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ScaledValueVCH3 As System.Windows.Forms.Label
    Friend WithEvents lbl_ScaledValueVCH4 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADCCHHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_InputsGainOffsetCorrValuesDesc As System.Windows.Forms.Label

#Region "Declarations"

    Private _handler As System.EventHandler

    ''' <summary>
    ''' Friend events can be handled only by code in the same assembly, and each delegate type fixes
    ''' the arguments its handlers receive.
    ''' </summary>
    Friend Event evt_uc_WritesIntoUSBSendBuffer As evt_uc_WritesIntoUSBSendBufferEventHandler
    Friend Event evt_uc_SendsResultOfModuleID_VersionComparison As evt_uc_SendsResultOfModuleID_VersionComparisonEventHandler
    ''' <summary>
    ''' Event, being triggered indirectly by the ParentModel when any module is changed. This only happens via FormMain as one property of this Usercontrol changes. Reason for this bubble chain is the much better readable Propertygrid in FormMain
    ''' --> Required data here is sent via args, being the usercontrol, the channelnumber and the array index
    ''' </summary>
    Friend Event evt_uc_WriteWaterMeassurementSettings As evt_uc_WriteWaterMeassurementSettingsEventHandler

    ''' <summary>
    ''' Friend and never initialized, so it reads False until code in the assembly sets it.
    ''' </summary>
    Friend bFSP101InitializationDone As Boolean

    Private iMyModuleID As String
    Private iMyModuleVersion As String
    ''' <summary>
    ''' ULong keeps all 64 status bits unsigned, so a set top bit does not turn the value negative.
    ''' </summary>
    Private ulFSP106_ExtSPI_Status As ULong
    Private sCurrentlySelectedTabPage As String
    Private iNmbOf100msForGapBetweenTwoCommandsForLoadSwitch As Integer
    Private bThereIsReallyAModuleConnectedToThisSPIChannel As Boolean
    Private bIgnoreCheckedChangedEvent As Boolean
    Private iParentUSINr As Integer
    Private iParentModuleNr As Integer
    Private sParentName As String
    Private frmParentForm As System.Windows.Forms.Form

    Private iMySPIHubPortNumber As Integer
    Private iFSPxxx_ExtSPI_x_ADCandUser_OFFSET_CHx As Integer
    Private iFSPxxx_ExtSPI_x_ADCandUser_GAIN_CHx As Integer
    Private iFSPxxx_ExtSPI_x_ADC_OffsetGain As Integer
    Private colDefaultChkBackColor As System.Drawing.Color
    ''' <summary>
    ''' Spreads 10.0 over 2^15 steps, so a raw count of 32768 scales to exactly 10.0 and a count of
    ''' 1000 scales to about 0.305.
    ''' </summary>
    Private Const cdADS8584SLSB_16Bits20V As Double = 1.0 / (2 ^ 15) * 10.0 '0.000305175781250
    ''' <summary>
    ''' Evaluates to 0.005, so a count of 200 multiplied by it gives 1.0.
    ''' </summary>
    Private Const cdADS8668LSB_12Bits20_48V As Double = 5.0 / 1000.0        'I don't know why. but this seems to be the ADCs offset
    ''' <summary>
    ''' Current and next step of the EEPROM programming sequence as plain integers, both 0 until
    ''' assigned.
    ''' </summary>
    Private iProgramEEPROMState As Integer
    Private iProgramEEPROMNextState As Integer
    Private bEEPROMProgrammingAbborted As Boolean
    ''' <summary>
    ''' Declared without New, so both lists are Nothing until assigned, and calling Add before that
    ''' throws a NullReferenceException.
    ''' </summary>
    Private lst_sEEPROMWriteAddress As List(Of String)
    Private lst_sEEPROMWriteData As List(Of String)
    Private sFSP095_ExtSPIEEPROMCfg_Data As String
    Private sFSP106_ExtSPIStatus_Data As String
    Private sFSPxxx_ExtSPI_x_ADC_OffsetGain_Data As String

    ''' <summary>
    ''' Also Nothing until created, like the EEPROM write lists above.
    ''' </summary>
    Private lstADCOffsets As List(Of Long)
    Private lstADCGains As List(Of Long)

    Private iUSINr As Integer
    Private iModuleNr As Integer
    Private iErr As Integer
    Private iListIndex As Integer
    ''' <summary>
    ''' Double and Long forms of one gain and one offset, held as fields so their values outlive a
    ''' single call.
    ''' </summary>
    Private dGain As Double
    Private dOffset As Double
    Private lGain As Long
    Private lOffset As Long

#End Region

End Class
End Namespace
