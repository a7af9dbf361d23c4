' Lets other code query and drive this ICMIII module form through interfaces, without knowing the
' form itself. Through them it reads interlock states and texts, the module name and the
' add-configuration checkbox, and triggers sending of the module parameters. Load decodes the USI
' and module numbers from the form's Name into strctModulePosition before anything that builds
' names, requests or menu updates from them. Load then initialises the controls, attaches the
' shared event handlers and starts the timer, and Shown sets bFormCompletelyLoaded, which gates
' input validation. A user close only minimises the form unless the global close flag is set; only
' a real close detaches the handlers.
Option Compare Binary
Option Explicit On
Option Strict On
Option Infer Off

Imports Power_Config_Advanced.mod_Constants
Imports Power_Config_Advanced.mod_Events
Imports Power_Config_Advanced.mod_Functions
Imports Power_Config_Advanced.mod_Strings
Imports Power_Config_Advanced.mod_Structs
Imports Power_Config_Advanced.mod_Variables

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "Class internal Eventhandlers"
#End Region

#Region "Class internal variables"
    ''' <summary>
    ''' Queues an RD request for FSP004 for this module, then scans the interlock list control and
    ''' keeps only interlocks that are pending or memorized, meaning either "Not" flag is False.
    ''' Each entry is one string. For example, interlock 5 on USI 2, module 3, type 12, pending but
    ''' not memorized, gives "Interlock005USI02Module03Type012Pending0Memorized1Name…".
    ''' </summary>
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As System.Collections.Generic.List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            Dim lst_AllInterlocks As New List(Of String)
            Dim iInterlockNumber As Int32

            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")

            ' Fixed range of 40 interlocks, numbered 0 to 39 inclusive.
            For iInterlockNumber = 0 To 39
                InterlocklistControl.ReadInterlockDataFromInterlockList(iInterlockNumber)
                If Not InterlocklistControl.pbInterlockNotPending Or Not InterlocklistControl.pbInterlockNotMemorized Then
                    ' CType(True, Int32) is -1 in VB, so Math.Abs turns the flags into 1 or 0. The
                    ' digits show the "Not" flags, so "Pending0" means the interlock is pending.
                    lst_AllInterlocks.Add("Interlock" + iInterlockNumber.ToString("000") +
                                          "USI" + strctModulePosition.iUSINr.ToString("00") +
                                          "Module" + strctModulePosition.iModuleNr.ToString("00") +
                                          "Type" + InterlocklistControl.piInterlockType.ToString("000") +
                                          "Pending" + Math.Abs(CType(InterlocklistControl.pbInterlockNotPending, Int32)).ToString("0") +
                                          "Memorized" + Math.Abs(CType(InterlocklistControl.pbInterlockNotMemorized, Int32)).ToString("0") +
                                          "Name" + InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next

            Return lst_AllInterlocks
        End Get
    End Property

    ''' <summary>
    ''' Pass-through to the list control, indexed by interlock bit; the memorized variant below
    ''' works the same way.
    ''' </summary>
    Friend Function InterlockNotPending(ByVal iInterlockBit As Int32) As Boolean Implements IInterlockNotPending.InterlockNotPending
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function

    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Int32) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function

    ''' <summary>
    ''' Returns all 40 display names without filtering, so the list index equals the interlock
    ''' number.
    ''' </summary>
    Public ReadOnly Property plst_AllInterlockTexts() As System.Collections.Generic.List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim lst_AllInterlockTexts As New List(Of String)
            Dim iInterlockNumber As Int32
            For iInterlockNumber = 0 To 39
                lst_AllInterlockTexts.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(iInterlockNumber))
            Next
            Return lst_AllInterlockTexts
        End Get
    End Property

    Public ReadOnly Property psModuleName() As String Implements IpsModuleName.psModuleName
        Get
            Return tbo_ModuleName.Text
        End Get
    End Property

    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>
    ''' Sends the sections in a fixed order: interlock masks, controller tab, the FSP064 MUX select,
    ''' waterflow configuration and finally FSP113.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        Call WriteFSP011_InterlockMasksConfiguration()
        Call SendControllerConfigTabParameters()

        'Writes the FSP064 register
        Call WriteFSP064_InterlockSelectMUX()

        'Sends the mDS SendWaterFlowChannelNumber
        Call btn_WriteWaterflowConfiguration_Click()
        WriteFSP113_HS_TransferChannelCfg()
    End Sub
#End Region

#Region "Class methods"

    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = Name

        If Name.Contains("USI No.:") = True Then
            ' Takes exactly the two characters after each label. A Name containing "USI No.:03 …
            ' Module No.:07" gives USI 3 and module 7. Non-numeric characters make Convert.ToInt32
            ' throw.
            strctModulePosition.iUSINr = Convert.ToInt32(Name.Substring(Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Name.Substring(Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' Only warns and loading continues, so later code uses whatever position values are
            ' already set.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ICMIII]", ShowMessage.ShowMsgImage.Warning)
        End If

        DataLogger_Init()

        ' Text boxes start at zero in their display formats: whole numbers for the times, two
        ' decimals for the set values.
        tbo_ChargingTimeForTheCapacitorBank.Text = 0.ToString("0")
        tbo_BlockingTimeBeforeControllerEnables.Text = 0.ToString("0")
        tbo_BlockingTimeForReclosing.Text = 0.ToString("0")
        tbo_SetValueA.Text = 0.ToString("0.00")
        tbo_SetValueB.Text = 0.ToString("0.00")

        ControllerConfiguration_InitControls()
        InitInterlockListControl()

        ' Called directly so the interlock name prefix is built from the just-decoded position
        ' before the user edits anything; it must stay after the decoding.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)
        'Starting implementing all OPM specific LiveView behaviour.
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        chk_ControllerLiveView_CheckedChanged(chk_ControllerLiveView, Nothing)
        chk_WaterFlowLiveView_CheckedChanged(chk_WaterFlowLiveView, Nothing)
        'Ending implementing all OPM specific LiveView behaviour.
        chk_AddConfigurationToParameters.Checked = True

        ' Handlers are attached only after initialisation, and the timer is started last.
        Call AddHandlers()
        TimerXXXms.Enabled = True

    End Sub

    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        UserControl_DataLogger.uc_DataLogger_Shown()
        ' Until this is set, the field tolerance Leave handler skips validation, so focus changes
        ' during load do not trigger value checks.
        bFormCompletelyLoaded = True
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Other close reasons have no case body and let the form close as requested.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' Unless the global flag asks for a real close, the close is cancelled and the
                ' form minimised, and the handlers stay attached. The flag is reset after every
                ' user close, so the next one minimises again.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    WindowState = FormWindowState.Minimized
                Else
                    Call RemoveHandlers()
                End If
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select
    End Sub

    Private Sub AddHandlers()
        ' Must stay paired one-to-one with RemoveHandlers; it runs once from Load, and removal
        ' happens only on a real user close.
        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions.mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    Private Sub RemoveHandlers()
        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions.mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    Private Sub tbo_ModuleName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        'Creates the name of the interlocks thank's to the controller name.
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")

    End Sub

    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        ' Casts sender, so callers must pass the checkbox itself.
        With DirectCast(sender, System.Windows.Forms.CheckBox)
            If .Checked = True Then
                .BackColor = cColorLightGreen
                .Text = "Live View Enabled"
            Else
                .BackColor = cColorLightCoral
                .Text = "Live View Disabled"
            End If
        End With
    End Sub

    Private Sub tbo_FieldToleranceBand_Leave() Handles tbo_FieldToleranceBand.Leave
        ' Drops the four-character "tbo_" prefix: 22 characters minus 4 leaves
        ' "FieldToleranceBand" for the messages.
        Dim sControlName As String = mod_Functions.mod_Functions_StringRight(tbo_FieldToleranceBand.Name, (tbo_FieldToleranceBand.Name.Length - 4))

        ' Reformats the text using limits 1000 and 0, unit mV and format "0".
        If bFormCompletelyLoaded Then tbo_FieldToleranceBand.Text = mod_Strings_CheckAndFormatValue(tbo_FieldToleranceBand.Text, 1000, 0, "The """ + sControlName + """ value must not", "mV", "0", sControlName, False)
    End Sub

    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click
        Dim iLoopVar32 As Int32
        ' Needs controls tbo_ExpectedComparatorModuleSN1 to 5 and lbl_ComparatorModuleReadSN1 to 5
        ' directly in TabEnvironmentData.Controls. A missing name makes Item return Nothing, and
        ' accessing .Text then throws.
        For iLoopVar32 = 0 To 4
            CType((TabEnvironmentData.Controls.Item("tbo_ExpectedComparatorModuleSN" + (iLoopVar32 + 1).ToString("0"))), TextBox).Text = CType((TabEnvironmentData.Controls.Item("lbl_ComparatorModuleReadSN" + (iLoopVar32 + 1).ToString("0"))), Label).Text
        Next
        ' After the five comparator numbers, the extension and ICM serial numbers are copied the
        ' same way.
        tbo_ExpectedExtensionModuleSN.Text = lbl_ExtensionModuleSN.Text
        tbo_ExpectedICM_SN.Text = lbl_ICM_SN.Text
    End Sub

    Private Sub btn_CopySerialNumbersAndModuleMDSToClipboard_Click() Handles btn_CopySerialNumbersAndModuleMDSToClipboard.Click
        Dim iLoopVar32 As Int32
        Dim sSerialNumbers As String = ""

        sSerialNumbers = "ICM Module S/N: " & lbl_ICM_SN.Text & ControlChars.NewLine
        For iLoopVar32 = 0 To 4
            ' Looks up the same label names as the migrate button, so a missing label throws here
            ' too.
            sSerialNumbers = sSerialNumbers & "Comparator module " & (iLoopVar32 + 1).ToString("0") & " S/N: " & CType((TabEnvironmentData.Controls.Item("lbl_ComparatorModuleReadSN" & (iLoopVar32 + 1).ToString("0"))), Label).Text & ControlChars.NewLine
        Next
        ' The MDS information for this module position follows the ICM line and the five
        ' comparator lines.
        sSerialNumbers = sSerialNumbers & mod_Functions_GenerateStringFromMDSInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, False)

        'send s_SerialNumbers to the clipboard
        My.Computer.Clipboard.SetText(sSerialNumbers)
    End Sub
#End Region

    Private Sub chk_AddConfigurationToParameters_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ICMIII configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ICMIII configuration to parameters"
        End If

        ' Keeps the main form's direct-access menu item for this USI and module in step with the
        ' checkbox state.
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub
End Class
End Namespace
