' Declares the fields of a Windows Forms window: its designer-created controls, two private state
' fields, and a set of Friend fields for module status, supply readings, temperatures and
' interlock data. The WithEvents control references let Handles clauses attach event handlers to
' the controls. The Friend fields are plain storage that other code in the same assembly reads and
' writes directly. The Option lines force every variable to be declared with an explicit type, and
' they forbid implicit narrowing conversions, so text from the controls must be parsed explicitly
' before it is used as a number.
Option Explicit On
Option Strict On
Option Infer Off


Imports System.Runtime.InteropServices
Imports ACU_Controls
Imports System.Windows.Forms.DataVisualization.Charting
Imports NationalInstruments.NI4882
Imports ShowMSG

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_SCMIIIPortA_7_0
    Inherits System.Windows.Forms.Form
    Implements ISendModuleConfiguration
    Implements Ichk_AddConfigurationToParameters

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are WithEvents references, so any handler bound with a Handles clause is unhooked from
    ''' the old control and hooked to the new one whenever the field is reassigned.
    ''' </summary>
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    ''' <summary>
    ''' Six slave-to-master selectors: four general ones plus two for the ADC. They mirror the six
    ''' master-to-slave selectors declared further down, so a change to one set usually needs the
    ''' same change to the other.
    ''' </summary>
    Friend WithEvents BtB_SlaveToMasterMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCSlaveToMasterMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCSlaveToMasterMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents BtB_SlaveToMasterMuxControl1 As ACU_Controls.MuxControl
    ''' <summary>
    ''' Four input and output selector pairs, numbered 1 to 4, and two return-channel
    ''' pre-multiplexers. Code that walks these by number has to keep the input and output of each
    ''' index paired.
    ''' </summary>
    Friend WithEvents HighspeedOutputMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents HighspeedInputMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents HighspeedOutputMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents HighspeedInputMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents HighspeedOutputMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents HighspeedInputMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents HighSpeedReturnChannelPreMuxOut2 As ACU_Controls.MuxControl
    Friend WithEvents HighSpeedReturnChannelPreMuxOut1 As ACU_Controls.MuxControl
    Friend WithEvents HighspeedOutputMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents HighspeedInputMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents btn_Controller_2_Adder_Out As System.Windows.Forms.Button
    Friend WithEvents btn_Controller_1_Adder_Out As System.Windows.Forms.Button
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    ''' <summary>
    ''' Min/max limit controls for the adders of controller 2, fed by the four adder multiplexer
    ''' controls declared below.
    ''' </summary>
    Friend WithEvents Adder2Controller2Control As ACU_Controls.MinMaxControl
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Adder1Controller2Control As ACU_Controls.MinMaxControl
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    ''' <summary>
    ''' The difference multiplier and the PI controller make up the controller 2 chain. The
    ''' set-value and actual-value selectors declared below choose its inputs.
    ''' </summary>
    Friend WithEvents DifferenceMultiplierController2 As ACU_Controls.DifferenceMultiplierControl
    Friend WithEvents PiController2Control As ACU_Controls.PIControllerControl
    Friend WithEvents MuxControlController2Adder1Mux1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController2Adder1Mux2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController2Adder2Mux1 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController2Adder2Mux2 As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController2ActualValue As ACU_Controls.MuxControl
    Friend WithEvents MuxControlController2SetValue As ACU_Controls.MuxControl
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents BtB_MasterToSlaveMuxControl4 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl3 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCMasterToSlaveMuxControl2 As ACU_Controls.MuxControl
    Friend WithEvents BtB_ADCMasterToSlaveMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents BtB_MasterToSlaveMuxControl1 As ACU_Controls.MuxControl
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents tbo_ModuleName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Status labels for the high-speed links. Master labels exist for indices 1 to 6, but slave
    ''' labels exist only for 1, 2, 5 and 6, so any loop that builds the slave label names from an
    ''' index must skip 3 and 4.
    ''' </summary>
    Friend WithEvents lbl_USIMasterHighspeedActive_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_USISlaveHighspeedActive_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_USISlaveHighspeedActive_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_USISlaveHighspeedActive_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_USISlaveHighspeedActive_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIMasterHighspeedActive_6 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIMasterHighspeedActive_5 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIMasterHighspeedActive_4 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIMasterHighspeedActive_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_USIMasterHighspeedActive_2 As System.Windows.Forms.Label
    ''' <summary>
    ''' DAC gain boxes exist for indices 1 to 3 and offset boxes for 1 to 4. Their Text values are
    ''' strings, and under Option Strict they need an explicit conversion, with handling for empty
    ''' or non-numeric input, before use.
    ''' </summary>
    Friend WithEvents tbo_DACGain_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACGain_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents tbo_DACOffset_4 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_3 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_1 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_DACOffset_2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Private position and activity record for the module, not reachable from outside the class.
    ''' </summary>
    Private strctModulePosition As strct_USIModuleNbrModuleActive
    ''' <summary>
    ''' Starts at 0 when the form is created. It counts timer ticks whose work should be skipped, so
    ''' code that resets or checks it decides how often the timer body actually runs.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer

    ''' <summary>
    ''' A Const is implicitly Shared, so this value of 32 can be read through the class name without
    ''' creating a form instance. It is fixed at compile time.
    ''' </summary>
    Friend Const FriendClass_ciNumberOfModuleInterlocks As Integer = 32

    ''' <summary>
    ''' Stays Nothing until some code assigns it, so readers must handle Nothing as well as an empty
    ''' string.
    ''' </summary>
    Friend FriendClass_sFSP001_ModuleStatus As String

    ''' <summary>
    ''' Each Double starts at 0.0, so a reading of exactly 0 cannot be told apart from a value that
    ''' was never written.
    ''' </summary>
    Friend FriendClass_dModuleDigitalPowerPos1_2V As Double
    Friend FriendClass_dModuleDigitalPowerPos2_5V As Double
    Friend FriendClass_dModuleDigitalPowerPos3_3V As Double
    Friend FriendClass_dModuleDigitalPowerPos5_0V As Double
    Friend FriendClass_dModuleDigitalPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerPos12_0V As Double
    Friend FriendClass_dModuleAnalogPowerNeg12_0V As Double
    Friend FriendClass_dModuleAnalogPowerPos2_75V As Double

    ''' <summary>
    ''' Same default as the supply values: the three temperatures read 0.0 until something assigns
    ''' them.
    ''' </summary>
    Friend FriendClass_dFPGATemperatureValue As Double
    Friend FriendClass_dRegulatorTemperatureValue As Double
    Friend FriendClass_dEnvironmentTemperatureValue As Double

    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is assigned or ReDim'd. Indexing
    ''' it before then throws a NullReferenceException, and its valid index range depends entirely
    ''' on that later allocation.
    ''' </summary>
    Friend FriendClass_strctInterlockData() As mod_Structs.strct_Interlock

End Class
End Namespace
