Imports System.Threading

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class uc_SPI_IO_Extension_Module_00_00
    Inherits System.Windows.Forms.UserControl
    Implements IMyTabPageWasSelected

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declared WithEvents so methods in this class can bind to its events with a Handles clause,
    ''' and assigning a new control to the field moves those bindings to the new instance.
    ''' </summary>
    Friend WithEvents lbl_SPIModuleVersion_HeadLine As System.Windows.Forms.Label
    Friend WithEvents lbl_SPIModuleVersion As System.Windows.Forms.Label
    ''' <summary>
    ''' The ten output text boxes are separate fields rather than an array, so code that treats them
    ''' as a set has to name each one, and adding another output means adding a new field here.
    ''' </summary>
    Friend WithEvents tbo_Out01 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Out02 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Out03 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Out04 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Out05 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Out06 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Out07 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Out08 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Out09 As System.Windows.Forms.TextBox
    Friend WithEvents tbo_Out10 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_tbos As System.Windows.Forms.Label
    ''' <summary>
    ''' The output labels use the same two-digit numbering as the text boxes, 01 to 10, but no
    ''' shared collection ties a label to its box.
    ''' </summary>
    Friend WithEvents lbl_Out01 As System.Windows.Forms.Label
    Friend WithEvents lbl_Out02 As System.Windows.Forms.Label
    Friend WithEvents lbl_Out03 As System.Windows.Forms.Label
    Friend WithEvents lbl_Out04 As System.Windows.Forms.Label
    Friend WithEvents lbl_Out05 As System.Windows.Forms.Label
    Friend WithEvents lbl_Out06 As System.Windows.Forms.Label
    Friend WithEvents lbl_Out07 As System.Windows.Forms.Label
    Friend WithEvents lbl_Out08 As System.Windows.Forms.Label
    Friend WithEvents lbl_Out09 As System.Windows.Forms.Label
    Friend WithEvents lbl_Out10 As System.Windows.Forms.Label
    Friend WithEvents lbl_In01 As System.Windows.Forms.Label
    Friend WithEvents lbl_In02 As System.Windows.Forms.Label
    Friend WithEvents lbl_In03 As System.Windows.Forms.Label
    Friend WithEvents lbl_In04 As System.Windows.Forms.Label
    Friend WithEvents lbl_In05 As System.Windows.Forms.Label
    Friend WithEvents lbl_In06 As System.Windows.Forms.Label
    Friend WithEvents lbl_In07 As System.Windows.Forms.Label
    Friend WithEvents lbl_In08 As System.Windows.Forms.Label
    Friend WithEvents lbl_In09 As System.Windows.Forms.Label
    Friend WithEvents lbl_In010 As System.Windows.Forms.Label
    Friend WithEvents tbo_DeselectRelease As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The two flow meter check boxes are independent CheckBox instances, and nothing declared here
    ''' keeps their Checked states in step.
    ''' </summary>
    Friend WithEvents chk_EnableInputAsFlowMeterPWM1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_EnableInputAsFlowMeterPWM2 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_EnableInputaAsFlowMeterPWM_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_WaterMeasurementControl_Desc1 As System.Windows.Forms.Label
    Friend WithEvents lbl_WaterMeasurementControl_Desc2 As System.Windows.Forms.Label
    Friend WithEvents lbl_EnableInputaAsFlowMeterPWM_Line1 As System.Windows.Forms.Label
    Friend WithEvents lbl_EnableInputaAsFlowMeterPWM_Line2 As System.Windows.Forms.Label
    Friend WithEvents btn_WriteWaterflowConfiguration As System.Windows.Forms.Button
    ''' <summary>
    ''' Both water measurement controls are of the same type, so any setting applied to one has to
    ''' be applied to the other separately.
    ''' </summary>
    Friend WithEvents WaterMeasurementControl01 As ACU_Controls.WaterMeasurementControl_7_0
    Friend WithEvents WaterMeasurementControl02 As ACU_Controls.WaterMeasurementControl_7_0

#Region "Member"

    ''' <summary>
    ''' Integer fields start at zero, so any byte depth read from this field is zero until it is
    ''' assigned.
    ''' </summary>
    Private iDepthInBytesOfFSP086 As Integer

    ''' <summary>
    ''' This field also starts at zero, and because zero is a valid Integer, its value alone cannot
    ''' show whether a port has been assigned.
    ''' </summary>
    Private iMySPIHubPortNumber As Integer

    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so raising any of these events before
    ''' the parent has subscribed is silently lost.
    ''' </summary>
    Friend Event evt_uc_WritesIntoUSBSendBuffer As evt_uc_WritesIntoUSBSendBufferEventHandler

    ''' <summary>
    ''' Each event uses its own delegate type, so a handler must match that delegate's signature,
    ''' and because the event is Friend, only code in the same assembly can subscribe.
    ''' </summary>
    Friend Event evt_uc_SendsResultOfModuleID_VersionComparison As evt_uc_SendsResultOfModuleID_VersionComparisonEventHandler
    Friend Event evt_uc_WriteWaterMeassurementSettings As evt_uc_WriteWaterMeassurementSettingsEventHandler

    ''' <summary>
    ''' RaiseEvent calls handlers synchronously, in subscription order, on the thread that raises
    ''' the event, so an event raised off the UI thread runs its handlers there too.
    ''' </summary>
    Friend Event evt_uc_SPI_IO_Extension_UpdateInterlockSettings As evt_uc_SPI_IO_Extension_UpdateInterlockSettingsEventHandler

#End Region

#Region "Properties"

#End Region

End Class
End Namespace
