' Declares the fields of a Windows Forms partial class that implements ISendModuleConfiguration
' and Ichk_AddConfigurationToParameters. Only the fields appear here: controls, private position
' and counter state, a size constant, and Friend readings. Because the readings are Friend, any
' code in the same assembly can read or write them directly.
Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_SR_InjSeptaPortA_7_1
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets methods bind to these controls' events with Handles clauses, and
    ''' assigning a new control to one of these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents lbl_90Degrees As System.Windows.Forms.Label
    Friend WithEvents lbl_ZeroDegrees As System.Windows.Forms.Label
    Friend WithEvents PWM_GeneratorInjSepta_7_2 As ACU_Controls.PWMControlVariableFrequenz_7_2
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents btn_WrHS_Param As System.Windows.Forms.Button
    Friend WithEvents lbl_DigitalFilterValue As System.Windows.Forms.Label
    Friend WithEvents cbo_DigFilterDelay As System.Windows.Forms.ComboBox
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents chk_X28ExtensionModuleConnected As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Delta4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Delta3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Delta2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Delta1 As System.Windows.Forms.Label

    Private strctModulePosition As strct_USIModuleNbrModuleActive
    ''' <summary>
    ''' Starts at 0 like any Integer field and changes only where code assigns it.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

    Friend Const FriendClass_ciNumberOfModuleInterlocks As Integer = 40 ' NOTE: This value is not just for the interlocks you can put in, it is just used as a constant for the program.

    ' Threshold and comparator modules.

    Friend FriendClass_sFSP001_ModuleStatus As String
    ''' <summary>
    ''' These Doubles hold 0.0 until assigned, so a zero can mean either "not yet set" or a real
    ''' zero reading.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    Friend FriendClass_dModuleDigitalPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerPos2_75V As Double
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double
    Friend FriendClass_dFPGATemperatureValue As Double
    Friend FriendClass_dRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvironmentTemperatureValue As Double

    ''' <summary>
    ''' This array stays Nothing until something allocates it, so indexing it first throws a
    ''' NullReferenceException.
    ''' </summary>
    Friend FriendClass_strctInterlockData() As strct_Interlock

End Class
End Namespace
