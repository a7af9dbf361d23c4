' Declares the designer-side fields of a Windows Forms dialog, along with fixed limits and stored
' values for module supply voltages. The dialog's controls include labels, a delay checkbox, three
' MuxControl instances, a button, and a data-storage tab page hosting a uc_DataStorage control.
' Paired Const values give a lower and an upper bound for each digital and analog rail. Private
' Double fields hold the rail readings themselves.
#Region "Imports"
Imports System.Reflection
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports Microsoft

Imports ACU_Controls
#End Region ' Imports

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ICM_SR_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers in the partial class attach through Handles clauses, and assigning
    ''' a new control to one of these fields moves those handlers to it.
    ''' </summary>
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chk_EnDelay As System.Windows.Forms.CheckBox
    Friend WithEvents MuxControlUSIHighSpeedTransferChannel_USI1_Dw As ACU_Controls.MuxControl
    Friend WithEvents MuxControlUSIHighSpeedTransferChannel_USI1_Up As ACU_Controls.MuxControl
    Friend WithEvents MuxControlUSIHighSpeedTransferChannel_USI1 As ACU_Controls.MuxControl
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents lbl_HighSpeedTransferChannels As System.Windows.Forms.Label
    Friend WithEvents btn_HighSpeedTransferChannel_USI1 As System.Windows.Forms.Button
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents lbl_HighSpeedTransferChannel_Frame As System.Windows.Forms.Label
    Friend WithEvents tabpg_DataStorage As System.Windows.Forms.TabPage
    Friend WithEvents UserControl_DataStorage As uc_DataStorage

#Region "Form: Variables"

#End Region ' Form: Variables

#Region "Form: Constants"

    ''' <summary>
    ''' As a Const, the value 48 is compiled into every place that reads it.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 48

#End Region ' Form: Constants

#Region "Form: Variables"

    Private strctModulePosition As strct_USIModuleNbrModuleActive
    Private iSkipTimerExecutionCounter As Integer

    'Module power consumption
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    ''' <summary>
    ''' Each upper bound sits slightly above its rail's nominal voltage. The 2.5V limit keeps its
    ''' "c" prefix as named.
    ''' </summary>
    Private Const cMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2

    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' On the negative rail the upper bound is the value closer to zero. A check of the form min
    ''' &lt;= v &lt;= max therefore accepts -12.0, since -12.5 &lt;= -12.0 &lt;= -11.8.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8

    ''' <summary>
    ''' Bounds are not always symmetric about nominal. The 3.3V rail spans 3.1 to 3.5 (±0.2), while
    ''' the 1.2V rail spans 1.0 to 1.5.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8

    Private Const cdMinModuleAnalogPowerPos2_75V As Double = 2.55
    Private Const cdMinModuleAnalogPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    ''' <summary>
    ''' These default to 0.0 until assigned. A value of 0.0 lies outside every range defined above,
    ''' because 0.0 &lt; 1.0 and 0.0 &gt; -11.8.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double

    Private dModuleAnalogPowerPos2_75V As Double
    Private dModuleAnalogPowerPos12_0V As Double
    Private dModuleAnalogPowerNeg12_0V As Double

    ' ----- SPI IO HUB Administration -----------------------------
    ' -------------------------------------------------------------

    'Serial Number Communication

#End Region ' Form: Variables

End Class
End Namespace
