' Declares the controls and state fields of a Windows Forms dialog, in one part of a partial form
' class that implements ISendModuleConfiguration and Ichk_AddConfigurationToParameters. The
' controls are plain labels and buttons, a tooltip, and custom ACU_Controls multiplexer, slope
' limiter, difference multiplier and set-value generator controls. The fields below them hold
' values read back for one module: its position, a timer skip counter, a status string, supply
' rail values, temperatures and an interlock array. Other parts of the class fill and read these
' fields.
Imports System.Threading
Imports System.Globalization.CultureInfo

'----------------------------------------------internal modules-------------------------------------------
Imports Power_Config_Advanced.SubFunctions_frm_TS1MU1PortA_7_1
Imports Power_Config_Advanced.SubFunctions_frm_TS1MU1PortA_7_1.SubModul_TS1MU1_Mode25A_Special_SubFunction
Imports Power_Config_Advanced.SubFunctions
Imports Power_Config_Advanced.clsSubFunctionGlobal_SubModules
Imports Power_Config_Advanced.clsSubFunctionGlobal_FSP_XXX
Imports Power_Config_Advanced.clsSubFunctionGlobal_Formatting
Imports Power_Config_Advanced.clsTickCount
Imports Power_Config_Advanced.clsCSV_Optimization
Imports Power_Config_Advanced.clsTextBoxParsing
Imports NationalInstruments
Imports System.Data.SqlTypes
Imports System.Runtime.InteropServices
Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_TS1MU1PortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration, Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any Handles clause in this class bind to these controls' events.
    ''' Assigning a new instance to one of these fields moves the Handles-bound handlers from the
    ''' old control to the new one. Friend scope also lets other code in the assembly reach each
    ''' control directly.
    ''' </summary>
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC_MuxActC2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ActValue_C2 As System.Windows.Forms.Label
    ''' <summary>
    ''' These fields use types from ACU_Controls, a separate control library, so their behaviour
    ''' comes from that library and not from this class.
    ''' </summary>
    Friend WithEvents DifferenceMultiplierController2 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents SlopeLimiterControl_C2 As ACU_Controls.SlopeLimiterControl
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToDAC_C2 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents MuxControl_ActVal_C2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlADC_ActVal_C2 As ACU_Controls.MuxControl
    Friend WithEvents lbl_SetValue_C2 As System.Windows.Forms.Label
    Friend WithEvents MuxControl_SetVal_C2 As ACU_Controls.MuxControl
    Friend WithEvents lbl_ADC_MuxSetC2 As System.Windows.Forms.Label
    Friend WithEvents MuxControlADC_SetVal_C2 As ACU_Controls.MuxControl
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lbl_ADC_SendingHS_B As System.Windows.Forms.Label
    Friend WithEvents btn_WriteInterlockMasksConfigurationIntoModuleRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' One ToolTip component can hold tip text for many controls, and each control's text is set
    ''' through this single instance.
    ''' </summary>
    Friend WithEvents ToolTip_TS1MU1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_HS_Ch2_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch1_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch3_Value As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_Ch4_Value As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents lbl_Timer2 As System.Windows.Forms.Label
    Friend WithEvents TS1MU1SetValGenControl As ACU_Controls.TS1MU1SetValGenControl
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lbl_HS_DataConnectionSetting As System.Windows.Forms.Label
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents btn_DefineHS_DummyModuleUSI3 As System.Windows.Forms.Button
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents btn_WrHS_Param As System.Windows.Forms.Button
    Friend WithEvents lbl_DeltaCh2 As System.Windows.Forms.Label
    Friend WithEvents lbl_DeltaCh1 As System.Windows.Forms.Label

#Region "Subfunction Readback Data"
    ''' <summary>
    ''' Holding Form specific position data
    ''' </summary>
    ''' <remarks></remarks>
    Private strctModulePosition As mod_Structs.strct_USIModuleNbrModuleActive

    ''' <summary>
    ''' An Integer field starts at zero, so the first timer pass sees zero unless other code assigns
    ''' it first.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

#End Region

#Region "Interlock Names"

    ''' <summary>
    ''' fixed number of module interlocks
    ''' </summary>
    ''' <remarks></remarks>
    Friend Const FriendClass_ciNumberOfModuleInterlocks As Integer = 32

    ''' <summary>
    ''' A String field is Nothing until it is assigned. Code that reads it before the first readback
    ''' must treat Nothing separately from an empty string.
    ''' </summary>
    Friend FriendClass_sFSP001_ModuleStatus As String

#End Region ' Interlock Names

#Region "Module Power"

    ''' <summary>
    ''' These Double fields start at 0.0. A rail that has not yet been read therefore looks the same
    ''' as one that reads zero, so display or check code cannot tell the two apart from the value
    ''' alone.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    Friend FriendClass_dModuleDigitalPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerPos2_75V As Double
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double
#End Region ' module power

#Region "Temperatures"
    ''' <summary>
    ''' Like the power fields, these temperature values start at 0.0 until a readback assigns them.
    ''' Any comparison against limits made before the first update sees zero.
    ''' </summary>
    Friend FriendClass_dFPGATemperatureValue As Double
    Friend FriendClass_dRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvironmentTemperatureValue As Double
#End Region '  "Temperatures"

#Region "Interlock Struct"
    ''' <summary>
    ''' fixed number of interlocks for this module
    ''' </summary>
    ''' <remarks></remarks>
    Friend FriendClass_strctInterlockData As mod_Structs.strct_Interlock()
#End Region ' Interlock Struct


End Class
End Namespace
