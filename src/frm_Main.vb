' Declares the main window's menus, toolbars, status bars and background helpers as fields,
' together with the limits and counters used for USB sending and diagnostic logging. Every control
' field is WithEvents, so methods with Handles clauses get its events without explicit AddHandler
' calls. The constants fix how many entries the USB sending buffer may hold and the timeout
' thresholds for sending data. The Integer and Boolean state fields start at 0 and False, and any
' code that uses them must set them before relying on other values.
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Power_Config_Advanced
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the non-visual components created with the form, in the usual Windows Forms designer
    ''' pattern, so they can be disposed together with it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from anywhere in the assembly, and WithEvents means that
    ''' assigning a new object to one of these fields detaches handlers from the old object and
    ''' attaches them to the new one.
    ''' </summary>
    Friend WithEvents StatusStrip As StatusStrip
    Friend WithEvents mnuFileSeparator2 As ToolStripSeparator
    Friend WithEvents mnuFile_ClosePCA As ToolStripMenuItem
    Friend WithEvents mnuFile_SaveAs As ToolStripMenuItem
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents mnuFileSeparator1 As ToolStripSeparator
    Friend WithEvents MenuStrip As MenuStrip
    Friend WithEvents Timer100ms As Timer
    Friend WithEvents mnuUSB As Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUSB_ConnectUSBDevice As Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' DoWork handlers run on a thread-pool thread, so they must not touch the controls declared
    ''' here directly and should report back through ReportProgress or RunWorkerCompleted, which run
    ''' on the UI thread.
    ''' </summary>
    Friend WithEvents BackGroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents mnuUSB_EnableDisableUSBDiagnosticLogFile As Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools As Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_Load As Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWindows As Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_Settings As Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuFile_Save As Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_AutoSaveStatus As Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbl_PCA_MFU_USBCommunicationStatus As Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuTools_StartPowerConverterAcceptanceTest As Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools_DataLogger As Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools_GPIBInterface As Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUSB_ClearUSBSendingBuffer As Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools_FieldCalibration As Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWindows_MinimizeAll As Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_SystemCulture As Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Two separate tool strips are declared, one for the general file and edit shortcuts and one
    ''' for the write and configuration buttons listed further down.
    ''' </summary>
    Friend WithEvents ToolStripForMenuShortcuts As ToolStrip
    Friend WithEvents btn_ToolStripForMenuShortcutsFileNew As ToolStripButton
    Friend WithEvents btn_ToolStripForMenuShortcutsOpenFile As ToolStripButton
    Friend WithEvents btn_ToolStripForMenuShortcutsSaveFile As ToolStripButton
    Friend WithEvents DruckenToolStripButton As ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AusschneidenToolStripButton As ToolStripButton
    Friend WithEvents KopierenToolStripButton As ToolStripButton
    Friend WithEvents EinfügenToolStripButton As ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HilfeToolStripButton As ToolStripButton
    Friend WithEvents ToolStripForModuleDirectAccess As ToolStrip
    Friend WithEvents mnuWindows_RearrangeAll As Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWindows_NormalizeAll As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents StatusStrip_OpenedFilenames As StatusStrip
    Friend WithEvents lbl_OpenedConfigFileName As ToolStripStatusLabel
    Friend WithEvents mnuUSB_SearchForUSBDevices As Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A combo box placed inside the USB menu itself, so a device can be chosen without opening a
    ''' separate dialog.
    ''' </summary>
    Friend WithEvents mnuUSBcbo_USBFoundDevicesList As Windows.Forms.ToolStripComboBox
    Friend WithEvents mnuUSB_AutoConnect As Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools_ACU_PARATextFileGenerator As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btn_WriteToRAM As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_WriteToFlash As System.Windows.Forms.ToolStripButton
    Friend WithEvents btn_AutoConf As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_HelpInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp_SupportedModules As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFile_Recent As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The recent-files submenu has exactly four fixed entries, each its own field, so a longer
    ''' recent list would need more fields.
    ''' </summary>
    Friend WithEvents mnuFileRecentDropDown01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileRecentDropDown02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileRecentDropDown03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileRecentDropDown04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbl_OpenedXTSTFileName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbl_OpenedFiles As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbl_OpenedReportFileName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btn_WR_IntTxt_ToFlash As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuHelp_AskForHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp_CheckForUpdates As ToolStripMenuItem
    Friend WithEvents mnuTools_DecryptXREPFile As ToolStripMenuItem
    Friend WithEvents mnuTools_StartModuleTest As ToolStripMenuItem
    Friend WithEvents mnuTools_QRCodeGenerator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools_FWUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools_DownloadAndSafeXPC7ConfigFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTools_InterlockListGenerator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools_GenerateModifyXTSTTestFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuTools_ExciteSPIModules As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools_SendFGHexFile As ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As ToolStripButton
    Friend WithEvents Label1 As Label
    Friend WithEvents PathToolStripMenuItem As ToolStripMenuItem

#Region "MDI Forms Handling"

    ''' <summary>
    ''' Number of samples averaged for the temperature value; with 20, a single outlier moves the
    ''' average by one twentieth of its deviation.
    ''' </summary>
    Private Const ciTempUSILoadVolumenAverage As Integer = 20 'To set the amount that is averaged for the temperature value

#End Region

#Region "USB Transmitting and WritingToDiagnosticLogFile"

    ''' <summary>
    ''' Upper bound on queued USB sending entries; Friend lets other classes in the assembly check
    ''' against the same limit.
    ''' </summary>
    Friend Const ciUSBSendingBufferMaxEntries As Integer = 5000

    ''' <summary>
    ''' The warning threshold must stay below the maximum in the next line, 2 against 6, or the
    ''' maximum would be reached before any warning could be shown.
    ''' </summary>
    Private Const ciSendingDataTimeoutCounterInSecondsShowWarning As Integer = 2
    ''' <summary>
    ''' Largest sending timeout count, three times the warning threshold.
    ''' </summary>
    Private Const ciSendingDataTimeoutCounterInSecondsMax As Integer = 6

#End Region

    ''' <summary>
    ''' Defaults to False until code sets it.
    ''' </summary>
    Private bResizeFormMain As Boolean

    'Declarations for BackgroundWorkingClass to write into USBDiagnosticLogFile
    ''' <summary>
    ''' Class-level Dim is Private, and the counter starts at 0.
    ''' </summary>
    Dim iWriteDataIntoUSBDiagnosticLogFileDataStructCounter As Integer 'Is the counter which specifies, how many data we saved into the array
    ''' <summary>
    ''' Starts at 0; its inline comment ties it to how long emptying the USB sending buffer takes,
    ''' which is what the two timeout constants above bound.
    ''' </summary>
    Private iUSBSendingBufferTimeOutCounter As Integer 'Gives information about how long it takes to send all data from USBSendingBuffer

    ''' <summary>
    ''' A FileStream keeps its operating-system file handle open until it is closed or disposed, and
    ''' because this field is Friend, any class in the assembly may use or close it, so ownership
    ''' has to be agreed by the callers.
    ''' </summary>
    Friend FriendClass_fsGlobal_PARA As FileStream

    'After NOT-Register write operations, we want to send data to board even though device is switched off

    Private WithEvents frm_MainProgressBar_evts As frm_ProgressBar

    ''' <summary>
    ''' WithEvents on a form instance lets this window react to events raised by that form, once an
    ''' instance is assigned.
    ''' </summary>
    Private WithEvents frm_Directories_evts As frm_Directories

    ''' <summary>
    ''' Integer field that starts at 0.
    ''' </summary>
    Private iDeadManCounter As Integer

End Class
End Namespace
