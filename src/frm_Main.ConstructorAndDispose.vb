Imports System.IO
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports ZedGraph.ZedGraphControl

Namespace Power_Config_Advanced
Partial Class frm_Main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private iMenuRecentFilesNumberOfEntries As Integer = 4      'Menu Recent Files will have 4 entries
    ''' <summary>
    ''' Field initializers run in declaration order, so this must stay below the entry count. VB
    ''' takes the upper bound, so 4 - 1 gives indices 0 to 3, which is exactly 4 items.
    ''' </summary>
    Private sMenuRecentFileItem(iMenuRecentFilesNumberOfEntries - 1) As String     'Initialize the array length for the number of recent file items
    Private BlockLock As New Object                             'Used for thread locking (when using threads)
    ''' <summary>
    ''' An upper bound of 10000 gives 10001 elements, indices 0 to 10000.
    ''' </summary>
    Private structWriteDataIntoUSBDiagnosticLogFileDataStruct(10000) As strct_WriteDataIntoUSBDiagnosticLogFile

    Private iAutoFileSaveCounter As Integer = 0                     'Used to decide every 5 sec (when BackgroundWorker1a is executed every 1 sec) if the the USB Diagnostic Log File of the active tab should by auto saved
    Private iSkipTheFollowingCounter As Integer = 0                 'Used to skip a regular action from TLTrace_Tick

    Private bFT_Error As Boolean = False                            'The FT library exported function result.
    Private sFT_Message As String = ""                              'Stores the FT library exported function name.
    ''' <summary>
    ''' Upper bound 5001 gives 5002 strings.
    ''' </summary>
    Private sUSBSendingDataStringArray(5001) As String
    Private iWritingDataIntoUSBDiagnosticLogFileStatus As Integer = 0       '0=Not enabled; 1=Enabled; 2=Starts in thread context switched logging; 3=Stops in thread context switched logging

    Private bFormCompletelyLoaded As Boolean = False                'The loading of new form and new connection has finished (routine CloseAllTabs must have finished also)
    Private bfrm_Setup_evts_UpdateUSIConnectionTab_Updated As Boolean = False                   'Set by bfrm_Setup_evts_UpdateUSIConnectionTab
    ''' <summary>
    ''' These forms are all created when frm_Main is constructed, before InitializeComponent runs in
    ''' New, and WithEvents hooks their events from that moment.
    ''' </summary>
    Private WithEvents frm_Setup_evts As New frm_Setup                           'https://www.youtube.com/watch?v=ymz3fJ-yq0c = Raising events from within modules - Visual Basic Tutorial - youtube.com
    Private bWaitForResponse As Boolean = False
    Private bIgnoreConfigVerification As Boolean = False
    Private bEnableParameterSendingEvenThoughDeviceIsSwitchedOn As Boolean = False
    ''' <summary>
    ''' The two flags above must stay declared before this line. Their values at construction time
    ''' (both False) are what frm_Settings receives.
    ''' </summary>
    Private WithEvents frm_Settings_evts As New frm_Settings(True, bIgnoreConfigVerification, bEnableParameterSendingEvenThoughDeviceIsSwitchedOn)
    Private WithEvents frm_StartModuleTest_evts As New frm_StartModuleTest
    Private WithEvents frm_StartPowerConverterTest_evts As New frm_StartPowerConverterTest
    Private WithEvents frm_AcceptanceTest_evts As New frm_AcceptanceTest
    Private WithEvents frm_XTSTEditor_evts As New frm_XTSTEditor
    Private WithEvents frm_QR_CodeGen_evts As New frm_QR_CodeGen
    Private WithEvents frm_GPIBInterface_evts As New frm_GPIBInterface
    Private WithEvents frm_FieldCalibration_evts As New frm_FieldCalibration
    Private WithEvents frm_ExciteSPIModules_evts As New frm_ExciteSPIModules
    Private WithEvents frm_DecryptXREPFile_evts As New frm_DecryptXREPFile
    Private WithEvents frm_FirmwareUpdate_evts As New frm_FirmwareUpdate
    Private WithEvents frm_DataLogger_evts As New frm_DataLogger
    Private bDontShowFurtherRetryMessages As Boolean = False
    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread and cannot fire faster than the system timer
    ''' resolution, so 1 means as often as the message loop allows.
    ''' </summary>
    Private WithEvents tm_DeadManTimeOutTimer As New System.Windows.Forms.Timer With {.Interval = 1}
    '===============================================================================================================================
    Private bProgressBarClosedManually As Boolean = False

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This is in Finally so the base form is still disposed if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
