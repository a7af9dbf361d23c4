' Declares part of a designer-generated Windows Forms dialog: a few label, text box and check box
' controls, a fixed count of 48 module interlocks, and upper and lower voltage bounds for several
' digital and analog supply rails. Fields for per-rail readings and a timer skip counter sit
' beside those bounds as instance state. The bounds are constants, so each rail's window is fixed
' at compile time.
Imports System.Timers
Imports System.ComponentModel
Imports System.Threading
Imports SharedApplicationsCode.clsSharedUtils
Imports SharedApplicationsCode.clsDataDisplaysAndEntry
Imports ACU_Controls.clsACU_Controls
Imports ACU_Controls.mod_ACU_Enums
Imports Power_Config_Advanced.ModSharedModuleStructs
Imports Power_Config_Advanced.ModSPI_IO_Hubs_Structs
Imports Power_Config_Advanced.modGeneralProgramStructs
Imports Power_Config_Advanced.mod_SPIModulesSystemMDS
Imports Power_Config_Advanced.mod_Structs
Imports Power_Config_Advanced.mod_ModuleNames
Imports Power_Config_Advanced.Constants
Imports Power_Config_Advanced.ModGeneralPC_ACUProgramFunctions
Imports SharedApplicationsCode

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ICM_SR_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents lbl_10ns As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents tbo_USI1HS_DelayVal As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents chk_EnDelay As CheckBox

    ''' <summary>
    ''' Being Const, the value can size arrays or bound loops and can never be reassigned at run
    ''' time.
    ''' </summary>
    Const ciNumberOfModuleInterlocks As Integer = 48

#Region "Form internal Variables"
    ' --------------------------------------------------------------------------
    ' Internal variables
    ' --------------------------------------------------------------------------
    Private strctModulePosition As strct_USIModuleNbrModuleActive
    ''' <summary>
    ''' Like any unassigned Integer field, this starts at zero.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer
    ''' <summary>
    ''' Upper bound for the nominal 1.2 V digital rail; with the 1.0 V lower bound further down, the
    ''' window runs from 1.0 to 1.5 V.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5     '1.5 Volt
    Private Const cMaxModuleDigitalPowerPos2_5V As Double = 2.7      '2.7 Volt
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5     '3.5 Volt
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2     '5.2 Volt
    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95    '2.95 Volt
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2      '5.2 Volt
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5    '12.5 Volt
    ''' <summary>
    ''' For the negative rail the upper bound is the less negative value: -11.8 V lies above -12.5
    ''' V, so the window runs from -12.5 to -11.8 V.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8   '-11.8 Volt
    ''' <summary>
    ''' Lower bounds pair with the upper ones rail by rail; the 3.3 V rail, for example, gets 3.1 to
    ''' 3.5 V, 0.2 V either side of nominal.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0     '1.0 Volt
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3     '2.30 Volt
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1     '3.10 Volt
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8     '4.8 Volt
    Private Const cdMinModuleAnalogPowerPos2_75V As Double = 2.55    '2.55 Volt
    Private Const cdMinModuleAnalogPowerPos5_0V As Double = 4.8      '4.8 Volt
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5    '11.5 Volt
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5   '-12.5 Volt
    ''' <summary>
    ''' Each reading holds 0.0 until assigned, which lies outside every rail window defined above.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double
    Private dModuleAnalogPowerPos2_75V As Double
    Private dModuleAnalogPowerPos12_0V As Double
    Private dModuleAnalogPowerNeg12_0V As Double

#End Region

End Class
End Namespace
