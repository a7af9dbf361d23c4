' Declares, inside the partial form class, the controls, public events, timing limits and one text
' buffer of a Windows Forms setup window, with the designer attribute marking it for designer
' tooling. The controls are Friend WithEvents fields, so members of the class can bind handlers
' with Handles clauses and other code in the same assembly can reach the controls directly. The
' public events let any subscriber react to this window without the form holding a reference to
' that subscriber. The constants and the string field are private state shared by every member of
' the class.
Imports NationalInstruments
Imports System.IO.Ports
Imports System.Threading

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm_Setup
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These buttons are named by two numbers each. Because they are WithEvents fields, assigning a
    ''' new button instance to one of them moves any Handles-bound handlers to the new instance.
    ''' </summary>
    Friend WithEvents USI_03_05 As System.Windows.Forms.Button
    Friend WithEvents USI_02_05 As System.Windows.Forms.Button
    Friend WithEvents USI_01_05 As System.Windows.Forms.Button
    Friend WithEvents USI_06_01 As System.Windows.Forms.Button
    Friend WithEvents USI_05_01 As System.Windows.Forms.Button
    Friend WithEvents USI_04_01 As System.Windows.Forms.Button
    Friend WithEvents USI_03_01 As System.Windows.Forms.Button
    Friend WithEvents USI_02_01 As System.Windows.Forms.Button
    Friend WithEvents USI_01_01 As System.Windows.Forms.Button
    Friend WithEvents USI_00_00 As System.Windows.Forms.Button
    Friend WithEvents tc_TabControl As System.Windows.Forms.TabControl
    ''' <summary>
    ''' The eleven name labels use the same 01 to 11 numbering as the eleven connection line labels
    ''' declared below.
    ''' </summary>
    Friend WithEvents USI_NAME_11 As System.Windows.Forms.Label
    Friend WithEvents USI_NAME_10 As System.Windows.Forms.Label
    Friend WithEvents USI_NAME_09 As System.Windows.Forms.Label
    Friend WithEvents USI_NAME_08 As System.Windows.Forms.Label
    Friend WithEvents USI_NAME_07 As System.Windows.Forms.Label
    Friend WithEvents USI_NAME_06 As System.Windows.Forms.Label
    Friend WithEvents USI_NAME_05 As System.Windows.Forms.Label
    Friend WithEvents USI_NAME_04 As System.Windows.Forms.Label
    Friend WithEvents USI_NAME_03 As System.Windows.Forms.Label
    Friend WithEvents USI_NAME_02 As System.Windows.Forms.Label
    Friend WithEvents USI_NAME_01 As System.Windows.Forms.Label
    ''' <summary>
    ''' One ToolTip component can carry hover text for any number of controls on the form, with the
    ''' text set per control through SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip_USIConfiguration As System.Windows.Forms.ToolTip
    Friend WithEvents btn_StartUSIRescan As System.Windows.Forms.Button
    Friend WithEvents lbl_StylizedUSIConnectionLine01 As System.Windows.Forms.Label
    Friend WithEvents lbl_StylizedUSIConnectionLine11 As System.Windows.Forms.Label
    Friend WithEvents lbl_StylizedUSIConnectionLine10 As System.Windows.Forms.Label
    Friend WithEvents lbl_StylizedUSIConnectionLine09 As System.Windows.Forms.Label
    Friend WithEvents lbl_StylizedUSIConnectionLine08 As System.Windows.Forms.Label
    Friend WithEvents lbl_StylizedUSIConnectionLine07 As System.Windows.Forms.Label
    Friend WithEvents lbl_StylizedUSIConnectionLine06 As System.Windows.Forms.Label
    Friend WithEvents lbl_StylizedUSIConnectionLine05 As System.Windows.Forms.Label
    Friend WithEvents lbl_StylizedUSIConnectionLine04 As System.Windows.Forms.Label
    Friend WithEvents lbl_StylizedUSIConnectionLine03 As System.Windows.Forms.Label
    Friend WithEvents lbl_StylizedUSIConnectionLine02 As System.Windows.Forms.Label
    Friend WithEvents lbl_moduleDescriptonWindow As System.Windows.Forms.Label


    ''' <summary>
    ''' Each event is typed by its own delegate, so a handler must match that delegate's signature.
    ''' Raising an event that has no subscribers does nothing.
    ''' </summary>
    Public Event evt_frmSetup_To_frmMain_btnWriteToFlashEnabled As evt_frmSetup_To_frmMain_btnWriteToFlashEnabledEventHandler
    Public Event evt_frmSetup_To_frmMain_btnWriteToRAMEnabled As evt_frmSetup_To_frmMain_btnWriteToRAMEnabledEventHandler
    Public Event evt_frmSetup_To_frmMain_btnWRIntTxtToFlashEnabled As evt_frmSetup_To_frmMain_btnWRIntTxtToFlashEnabledEventHandler
    Public Event evt_frmSetup_To_frmMain_btn_AutoConf_Enable As evt_frmSetup_To_frmMain_btn_AutoConf_EnableEventHandler
    Public Event evt_frmSetup_To_frmMain_BringToFront As evt_frmSetup_To_frmMain_BringToFrontEventHandler
    Public Event evt_frmSetup_To_frmMain_CloseAndRemoveAllOpenedModuleForms As evt_frmSetup_To_frmMain_CloseAndRemoveAllOpenedModuleFormsEventHandler
    Public Event evt_frmSetup_To_frmMain_FillToolStripForModuleDirectAccessWithButtons As evt_frmSetup_To_frmMain_FillToolStripForModuleDirectAccessWithButtonsEventHandler



    ''' <summary>
    ''' These are maximum values for two progress bar modes. If both counts advance by the same
    ''' timer step, the reading mode runs one and a half times as long as the rescan mode (150
    ''' versus 100).
    ''' </summary>
    Private Const ciProgressBarType_USIRescanTimerMax As Integer = 100
    Private Const ciProgressBarType_ReadingMDSTimerMax As Integer = 150
    ''' <summary>
    ''' This limit is fixed at 10. Being Const, it is set at compile time and cannot be changed
    ''' while the program runs.
    ''' </summary>
    Private Const ciTimerExtensionCounterMax As Integer = 10


    ''' <summary>
    ''' This text is kept at class level, so it persists between calls. Until it is first assigned
    ''' it is Nothing, so any code that reads it must allow for that.
    ''' </summary>
    Private sDataToBeDecoded As String


End Class
End Namespace
