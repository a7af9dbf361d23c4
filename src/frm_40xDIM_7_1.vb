' Declares the controls and fixed limits of a Windows Forms dialog for one module: flow-meter name
' text boxes, water measurement controls, an interlock list control, even-numbered interlock bit
' labels, a digital filter delay box, supply and status labels, an interlock count, and minimum
' and maximum supply voltages and temperatures. Each control is a WithEvents field, so any method
' of this partial class can react to its events through a Handles clause. The limits are paired
' Const values, a minimum and a maximum per quantity. The interfaces in the Implements clause bind
' the class to those interlock, module name and configuration contracts.
Imports System.Threading
Imports ZedGraph
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Linq   'This namespace makes it possible to use the method Cast for a string collection
Imports System.Runtime.InteropServices
Imports NationalInstruments.NI4882

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_40xDIM_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The flow-meter name boxes run from 08 down to 01, each followed by a label, but the label
    ''' numbers do not follow the box numbers, so match a label to its box by position rather than
    ''' by name.
    ''' </summary>
    Friend WithEvents tbo_WaterMeasurementFlowMeterName08 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbo_WaterMeasurementFlowMeterName07 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbo_WaterMeasurementFlowMeterName06 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbo_WaterMeasurementFlowMeterName05 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbo_WaterMeasurementFlowMeterName04 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbo_WaterMeasurementFlowMeterName03 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbo_WaterMeasurementFlowMeterName02 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbo_WaterMeasurementFlowMeterName01 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The live view check box and the write-to-RAM button are the only water-flow controls here
    ''' that take user actions; the name boxes and measurement controls only hold values.
    ''' </summary>
    Friend WithEvents chk_WaterFlowLiveView As System.Windows.Forms.CheckBox
    Friend WithEvents btn_WriteWaterFlowConfigurationIntoRAM As System.Windows.Forms.Button
    ''' <summary>
    ''' Ten water measurement controls are declared, numbered 10 down to 01, alongside eight
    ''' flow-meter name boxes.
    ''' </summary>
    Friend WithEvents WaterMeasurementControl10 As ACU_Controls.WaterMeasurementControl
    Friend WithEvents WaterMeasurementControl09 As ACU_Controls.WaterMeasurementControl
    Friend WithEvents WaterMeasurementControl08 As ACU_Controls.WaterMeasurementControl
    Friend WithEvents WaterMeasurementControl07 As ACU_Controls.WaterMeasurementControl
    Friend WithEvents WaterMeasurementControl06 As ACU_Controls.WaterMeasurementControl
    Friend WithEvents WaterMeasurementControl05 As ACU_Controls.WaterMeasurementControl
    Friend WithEvents WaterMeasurementControl04 As ACU_Controls.WaterMeasurementControl
    Friend WithEvents WaterMeasurementControl03 As ACU_Controls.WaterMeasurementControl
    Friend WithEvents WaterMeasurementControl02 As ACU_Controls.WaterMeasurementControl
    Friend WithEvents WaterMeasurementControl01 As ACU_Controls.WaterMeasurementControl
    Friend WithEvents lbl_SwapEvenAndOddInterlockBitSettings As System.Windows.Forms.Label
    Friend WithEvents btn_SwapEvenAndOddInterlockBitSettings As System.Windows.Forms.Button
    ''' <summary>
    ''' The interlock list control type carries the same 7_1 suffix as this form.
    ''' </summary>
    Friend WithEvents InterlocklistControl As ACU_Controls.InterlocklistControlVII_7_1
    Friend WithEvents lbl_DigitalFilterValue As System.Windows.Forms.Label
    Friend WithEvents cbo_DigFilterDelay As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Each supply, module name and status label is paired with an lbl_Environment_ label of the
    ''' same topic.
    ''' </summary>
    Friend WithEvents lbl_SuppliesDigital As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_DigitalSupplies As System.Windows.Forms.Label
    Friend WithEvents lbl_SuppliesAnalog As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_AnalogSupplies As System.Windows.Forms.Label
    Friend WithEvents lbl_ModuleName As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_ModuleName As System.Windows.Forms.Label
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_Environment_Status As System.Windows.Forms.Label
    Friend WithEvents lbl_Connector_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelName_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_Connector_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Settings_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_ChannelName_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Settings_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_AassociatedInterlockBit_1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Only even bit numbers from 00 through 38 get a label here, which is twenty labels in all.
    ''' </summary>
    Friend WithEvents lbl_Bit00 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit18 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit16 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit14 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit12 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit10 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit08 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit06 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit04 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit02 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit38 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit36 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit34 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit32 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit30 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit28 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit26 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit24 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit22 As System.Windows.Forms.Label
    Friend WithEvents lbl_Bit20 As System.Windows.Forms.Label
    Friend WithEvents lbl_AassociatedInterlockBit_2 As System.Windows.Forms.Label

#Region " Definitions "
    'Defined as Handle for a registered event
    ' Inform IMessageFilter when an interlock events occurs in form "New InterlockList" 
    ' or "InterlockEdit"

#Region " Constants definitions "


    ''' <summary>
    ''' As a Const it is compiled into every place that uses it, so changing the count means
    ''' rebuilding each reference.
    ''' </summary>
    Private Const ciNumberOfModuleInterlocks As Int32 = 60 'Number of Inteerlocks in this module

    Private bForm40xDIMLoaded As Boolean

    'Define the variable to hold the USI Module position information
    Private strctModulePosition As strct_USIModuleNbrModuleActive
    ''' <summary>
    ''' This is a plain Integer field with no initializer, so it starts at zero when the form is
    ''' created.
    ''' </summary>
    Private iSkipTimerExecutionCounter As Integer



    'Structur to hold all presently displayed values of the water flow measurement

#Region " System Constants "

    ''' <summary>
    ''' These maximums pair with the cdMin constants below, one pair per supply rail; for the 5.0 V
    ''' rail the window is 4.8 to 5.2, and for the 1.2 V rail it is 1.0 to 1.5.
    ''' </summary>
    Private Const cdMaxModuleDigitalPowerPos1_2V As Double = 1.5
    Private Const cdMaxModuleDigitalPowerPos2_5V As Double = 2.7
    Private Const cdMaxModuleDigitalPowerPos3_3V As Double = 3.5
    Private Const cdMaxModuleDigitalPowerPos5_0V As Double = 5.2
    Private Const cdMaxModuleAnalogPowerPos12_0V As Double = 12.5
    ''' <summary>
    ''' On the negative rail the maximum is the value nearer zero, so the window runs from -12.5
    ''' (the minimum) to -11.8 (the maximum); a reading of -12.0 lies between them.
    ''' </summary>
    Private Const cdMaxModuleAnalogPowerNeg12_0V As Double = -11.8

    ''' <summary>
    ''' Each minimum is below its nominal voltage, just as each maximum is above it; for example,
    ''' 3.1 and 3.5 bracket the 3.3 V rail.
    ''' </summary>
    Private Const cdMinModuleDigitalPowerPos1_2V As Double = 1
    Private Const cdMinModuleDigitalPowerPos2_5V As Double = 2.3
    Private Const cdMinModuleDigitalPowerPos3_3V As Double = 3.1
    Private Const cdMinModuleDigitalPowerPos5_0V As Double = 4.8
    Private Const cdMinModuleAnalogPowerPos12_0V As Double = 11.5
    Private Const cdMinModuleAnalogPowerNeg12_0V As Double = -12.5


    ''' <summary>
    ''' The FPGA, regulator and environment temperatures all share the same window of 10.0 to 50.0,
    ''' so changing the range for one sensor means editing only its own Min or Max constant.
    ''' </summary>
    Private Const cdMaxFPGATemperatureValue As Double = 50.0
    Private Const cdMaxRegulatorTemperatureValue As Double = 50.0
    Private Const cdMaxEnvironmentTemperatureValue As Double = 50.0
    Private Const cdMinFPGATemperatureValue As Double = 10.0
    Private Const cdMinRegulatorTemperatureValue As Double = 10.0
    Private Const cdMinEnvironmentTemperatureValue As Double = 10.0


#End Region


#End Region

#End Region

End Class
End Namespace
