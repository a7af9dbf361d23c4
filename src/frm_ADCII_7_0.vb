Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_ADCII_7_0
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

    Friend WithEvents chk_EnvironmentLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CompPosUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_CompNegFiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_CompPosFiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_CompNegUnfiltered As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleSerialNumberHeadline As System.Windows.Forms.Label
    Friend WithEvents TabDatalogger As System.Windows.Forms.TabPage
    Friend WithEvents lbl_Comparators As System.Windows.Forms.Label
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII
    Friend WithEvents btn_WriteInterlockSettingsIntoModuleRAM As System.Windows.Forms.Button
    Friend WithEvents lbl_Environment_ADCValue As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_Comparator As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_DigitalSupplies As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_AnalogSupplies As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ModuleName As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ModuleSerialNumber As System.Windows.Forms.Label
    Friend WithEvents lbl_USIInHighspeed As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleReady As System.Windows.Forms.Label
    Friend WithEvents lbl_CheckSum As System.Windows.Forms.Label
    Friend WithEvents lbl_Interlocks As System.Windows.Forms.Label
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_Errors As System.Windows.Forms.Label
    Friend WithEvents lbl_Warnings As System.Windows.Forms.Label
    Friend WithEvents lbl_Parameters As System.Windows.Forms.Label
    Friend WithEvents UserControl_DataLogger As Power_Config_Advanced.uc_DataLogger
    Friend WithEvents UserControl_ADCCalibration As Power_Config_Advanced.uc_ADCCalibration

    ''' <summary>
    ''' As a Const, this count is the same for every instance of the form and cannot vary per module
    ''' at run time.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Integer = 5

#Region "Form variables"

    ' Variable that determines, if the form was already loaded completely or not

    Private iTemperatureGraphCounter As Integer


#End Region

#Region "Local variables for supplies"

    '          Declaring maximum and minimum valuea for supplies

    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    ''' <summary>
    ''' Each maximum is paired with the minimum of the same name further down, and every nominal
    ''' voltage lies inside its pair. Most windows are +/-0.2 V (2.5 V is 2.3 to 2.7, 3.3 V is 3.1
    ''' to 3.5, 5.0 V is 4.8 to 5.2). The 12 V rails allow +/-0.5 V and the 1.2 V rail allows 1.0 to
    ''' 1.5. Changing one bound without its partner can leave a window that no longer contains its
    ''' nominal value.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos2_75V As Double = 2.95
    Private Const cdMaxModuleAnalogPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' For the negative rail the maximum is the less negative value. The nominal -12.0 V lies
    ''' between the minimum of -12.5 and the maximum of -11.8, so a check of min &lt;= value &lt;=
    ''' max accepts it. Swapping the two would make the window empty.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8
    ''' <summary>
    ''' The 1.2 V window is asymmetric: 0.2 V below nominal but 0.3 V above it (1.0 to 1.5).
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1.0
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos2_75V As Double = 2.55
    Private Const cdMinModuleAnalogPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5

    '           Declaring values for maximum count of values and display structure for PI controller

    '           Declaring structure strctTemperatureControllerValues of type strct_TemperatureValues

    '           Declaring indicator for skipping some timer executions in order to slow down algorithm

    Private iSkipTimerExecutionCounter As Integer

    '          Declaring ZedGraph  Lists for temperature and PID controls in Temperatures and PID controls tab page


    '          Declaring structurs for positions of the modules in the crate
    '          and Temperature control PI controller

    Private strctModulePosition As strct_USIModuleNbrModuleActive
    Private strctTemperaturControlPIController As strct_TemperaturControlPIController

    '          Supply variables

    Private dMainADCValue As Double                         ' Main ADC variable

    ''' <summary>
    ''' Each supply reading has a cdMin/cdMax pair of the same name above. The 1.2 V reading, for
    ''' example, has 1.0 and 1.5.
    ''' </summary>
    Private dModuleDigitalPowerPos1_2V As Double            ' +1.2V_D Section
    Private dModuleDigitalPowerPos2_5V As Double            ' +2.5V_D Section
    Private dModuleDigitalPowerPos3_3V As Double            ' +3.3V_D Section
    Private dModuleDigitalPowerPos5_0V As Double            ' +5.0V_D Section

    Private dModuleAnalogPowerPos5_0V As Double             ' +5.0V_A Section
    Private dModuleAnalogPowerPos12_0V As Double            ' +12.0V Section
    Private dModuleAnalogPowerNeg12_0V As Double            ' -12.0V Section
    Private dModuleAnalogPowerPos2_75V As Double            ' +2.75V_A Section

    '           Analog and digital interlock variables (comparators)

    Private dThresholdAnIntlkPosDirect As Double
    ''' <summary>
    ''' The comparator values come as four thresholds and four inputs, one of each for Pos/Neg and
    ''' Direct/Filter. A change to one combination usually needs the matching threshold or input as
    ''' well.
    ''' </summary>
    Private dThresholdAnIntlkPosFilter As Double
    Private dThresholdAnIntlkNegDirect As Double
    Private dThresholdAnIntlkNegFilter As Double
    Private dInputAnIntlkPosDirect As Double
    Private dInputAnIntlkPosFilter As Double
    Private dInputAnIntlkNegDirect As Double
    Private dInputAnIntlkNegFilter As Double

    '           Environment control reading temperature variables (supplies stability, ADC reading and comparators checking)

    Private Const cdMaxDigitalRegulatorTemperatureValue As Double = 50.0        ' Maximum values for temperatures
    Private Const cdMaxAnalogRegulatorTemperatureValue As Double = 50.0
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50.0
    Private Const cdMaxADCTemperatureValue As Double = 50.0

    ''' <summary>
    ''' All four temperatures share the same 10.0 to 50.0 window, and each minimum pairs with the
    ''' maximum of the same name above. A minimum must stay below its maximum, or no reading can
    ''' fall inside.
    ''' </summary>
    Private Const cdMinDigitalRegulatorTemperatureValue As Double = 10.0       ' Minimum values for temperatures
    Private Const cdMinAnalogRegulatorTemperatureValue As Double = 10.0
    Private Const cdMinEnvironmentTemperatureValue As Double = 10.0
    Private Const cdMinADCTemperatureValue As Double = 10.0

    ''' <summary>
    ''' Each actual temperature has a matching cdMin/cdMax pair of the same name, so renaming one
    ''' means renaming its limits too.
    ''' </summary>
    Private dDigitalRegulatorTemperatureValue As Double                         ' Actual values for temperatures
    Private dAnalogRegulatorTemperatureValue As Double
    Private dEnvironmentTemperatureValue As Double
    Private dADCTemperatureValue As Double

#End Region

End Class
End Namespace
