' Declares the designer part of a Friend Windows Forms form in the Power_Config_Advanced namespace
' that implements several interlock, module-name, configuration and send interfaces. It holds the
' form's label, button, text box, tab page and user control references. It also holds a constant
' for the interlock word length and paired minimum and maximum voltage limits for the module's
' digital and analog supply rails. Doubles store the latest rail voltages and temperatures.
' Because the class is Partial, any other declarations of it compile into the same type and share
' these fields.
Imports System.Threading
Imports ACU_Controls
Imports ZedGraph
Imports System.Reflection
Imports Customer_Specific_Information


Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ICMIII_7_6
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any Handles clause in this class attach to these controls' events, and
    ''' assigning a new control to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents lbl_PSSActive As System.Windows.Forms.Label
    Friend WithEvents lbl_ExtControllerLock As System.Windows.Forms.Label
    Friend WithEvents lbl_MainContactorClosed As System.Windows.Forms.Label
    Friend WithEvents lbl_ControllerEnable As System.Windows.Forms.Label
    Friend WithEvents lbl_CheckSum As System.Windows.Forms.Label
    Friend WithEvents lbl_NoInterlock As System.Windows.Forms.Label
    Friend WithEvents lbl_PowerSupplyStatus As System.Windows.Forms.Label
    Friend WithEvents lbl_MiscRect As System.Windows.Forms.Label
    Friend WithEvents lbl_Info As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine3 As System.Windows.Forms.Label
    Friend WithEvents lbl_Name As System.Windows.Forms.Label
    Friend WithEvents lbl_ As System.Windows.Forms.Label
    Friend WithEvents lbl_VoltagesHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ThresholdHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine5 As System.Windows.Forms.Label
    Friend WithEvents lbl_ToleranceLine4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_FlowMeterSettingsRect As System.Windows.Forms.Label
    Friend WithEvents lbl_InputAdder2Summand2 As System.Windows.Forms.Label
    Friend WithEvents lbl_InputAdder1Summand2 As System.Windows.Forms.Label
    Friend WithEvents lbl_OutputC1C2C3 As System.Windows.Forms.Label
    Friend WithEvents lvl_SetValue_B_V As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValue_A_V As System.Windows.Forms.Label
    Friend WithEvents btn_SendSetValueB As System.Windows.Forms.Button
    Friend WithEvents btn_SendSetValueA As System.Windows.Forms.Button
    Friend WithEvents tbo_SetValueA As System.Windows.Forms.TextBox
    Friend WithEvents tbo_SetValueB As System.Windows.Forms.TextBox
    Friend WithEvents lbl_SetValueSettingsHeadline As System.Windows.Forms.Label
    Friend WithEvents lbl_SetValueSettingsRect As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbo_CtrlEnDelay As System.Windows.Forms.TextBox
    Friend WithEvents tabpg_DataStorage As System.Windows.Forms.TabPage
    Friend WithEvents UserControl_DataStorage As uc_DataStorage
    Friend WithEvents UserControl_DataLogger As uc_DataLogger

#Region "Constants"
    ''' <summary>
    ''' As a Const, the value 40 is copied in at compile time wherever it is used, so changing it
    ''' needs a rebuild of every user in the assembly.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 40            'Lenth of the interlock word, defined in MDL stack.
#End Region

#Region "Fields"
    'Fields used by the background worker

    'Arrays in which the module information stored during import from XML file is stored. Those information are used on DisplayData.
    Private strctModulePosition As strct_USIModuleNbrModuleActive     'For Dual Module show Module position on bottom of form.


    'Fields used for displaying data
    Private iSkipTimerExecutionCounter As Integer
    'values for the module power supplies
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    ''' <summary>
    ''' Each maximum here pairs by rail name with a minimum below, giving a window that is not
    ''' centred on the nominal value; the 2.5 V rail, for example, spans 2.3 to 2.7.
    ''' </summary>
    Private Const cMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' For the negative rail the maximum is the value nearer zero, so the window still runs from a
    ''' lower to a higher number: -12.5 up to -11.8 around the nominal -12.0.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8
    ''' <summary>
    ''' The 1.2 V rail window of 1.0 to 1.5 sits 0.2 below and 0.3 above nominal, while the 12 V
    ''' rail allows 11.5 to 12.5, an even 0.5 either side.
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
    ''' These Doubles start at 0.0 until set, and 0.0 is below each positive rail's minimum and
    ''' above the negative rail's maximum of -11.8, so an unset value falls outside every window.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double
    Private dModuleDigitalPowerPos2_5V As Double
    Private dModuleDigitalPowerPos3_3V As Double
    Private dModuleDigitalPowerPos5_0V As Double
    Private dModuleAnalogPowerPos2_75V As Double
    Private dModuleAnalogPowerPos12_0V As Double
    Private dModuleAnalogPowerNeg12_0V As Double

    'Temperature data
    Private dFPGATemperatureValue As Double
    ''' <summary>
    ''' Like the rail voltages, the temperature values default to 0.0 until assigned, and no limit
    ''' constants for them are declared alongside.
    ''' </summary>
    Private dRegulatorTemperatureValue As Double
    Private dEnvironmentTemperatureValue As Double

    'Waterflow Measurement data

    'Used for SPI xxx Function

    '----------------------------------------------------------------
    ' Create a list of #uc_SPI_x_x# UserControls.
    '----------------------------------------------------------------

    'Fields necessary to control the behaviour of the form during background work

#End Region

End Class
End Namespace
