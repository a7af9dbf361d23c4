' Configuration window for one ICM SR module. It lets other code read the module's interlock
' states and texts, its name, and whether its configuration should be added to the parameters, and
' it can push the full module configuration out through the USB send buffer. Every send or read
' request is addressed by strctModulePosition. Load fills strctModulePosition from the form name,
' so Load must run before any request is built. Load also sets default field values, subscribes to
' the module-wide events and starts the timer. Shown then sets bFormCompletelyLoaded, which gates
' some input validation. A user close only minimizes the window unless
' FriendGlobal_bReallyCloseTheFormDontMinimizeIt is set; when it is set, the subscriptions are
' removed.
Imports ACU_Controls
Imports ShowMessage

Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_SR_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

#Region "Controls"
#End Region
#Region "Form wide variables"
#End Region
#Region "Interface requirements"
#Region "Iplst_AllCurrentlyPendingOrMemorizedInterlocks"
    ''' <summary>
    ''' Queues a read request for FSP004, then walks all ciNumberOfModuleInterlocks entries of
    ''' InterlocklistControl right away. It returns one encoded string for each interlock that is
    ''' pending or memorized, so the list is empty when nothing is active.
    ''' </summary>
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            Dim Result As New List(Of String)

            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks")

            For iCount As Integer = 0 To ciNumberOfModuleInterlocks - 1
                InterlocklistControl.ReadInterlockDataFromInterlockList(iCount)
                ' Both flags are negated ("not pending", "not memorized"), so a False in either
                ' one means the interlock is active and is reported.
                If ((InterlocklistControl.pbInterlockNotPending = False) Or _
                    (InterlocklistControl.pbInterlockNotMemorized = False)) Then
                    ' The Pending and Memorized digits carry the negated flags, so 0 means active.
                    ' Example: interlock 3, USI 1, module 2, type 7, pending, not memorized, name
                    ' "X" gives "Interlock003USI01Module02Type007Pending0Memorized1NameX".
                    Result.Add("Interlock" & iCount.ToString("000") & "USI" & strctModulePosition.iUSINr.ToString("00") & "Module" & strctModulePosition.iModuleNr.ToString("00") & "Type" & InterlocklistControl.piInterlockType.ToString("000") & "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") & "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") & "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next
            Return Result
        End Get
    End Property
#End Region
#Region "IInterlockNotPending"
    ''' <summary>
    ''' Passes the bit index straight to InterlocklistControl; no range check is made here.
    ''' </summary>
    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function
#End Region
#Region "IInterlockNotMemorized"
    ''' <summary>
    ''' Same forwarding as InterlockNotPending, but for the memorized state of the given bit.
    ''' </summary>
    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function
#End Region
#Region "Iplst_AllInterlockTexts"
    ''' <summary>
    ''' Returns exactly ciNumberOfModuleInterlocks display names, whether or not each interlock is
    ''' active, so list index i is interlock i. No read request is sent first.
    ''' </summary>
    Public ReadOnly Property plst_AllInterlockTexts As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim Result As New List(Of String)

            For iCount As Integer = 0 To ciNumberOfModuleInterlocks - 1
                Result.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(iCount))
            Next
            Return Result
        End Get
    End Property
#End Region
#Region "IpsModuleName"
    ''' <summary>
    ''' Returns the text box content as typed, with no trimming or check.
    ''' </summary>
    Public ReadOnly Property psModuleName As String Implements IpsModuleName.psModuleName
        Get
            Return tbo_ModuleName.Text
        End Get
    End Property
#End Region
#Region "ISendModuleConfiguration"
    ''' <summary>
    ''' is called when module configuration must be sent to ICM SR
    ''' </summary>
    ''' <param name="bSendParametersToFlash">TRUE = parameters are stored into flash</param>
    ''' <remarks></remarks>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        Dim lStartTime As Long = 0
        Dim sSendCode As String = ""

        ' Sends the configuration blocks in a fixed order: interlock masks, on-board ADC,
        ' interlock MUX select, controller tab, FSP086, digital filters, waterflow, FSP097 and
        ' FSP113. Each write addresses strctModulePosition, so Load must have decoded the position
        ' first.
        WriteFSP011_InterlockMasksConfiguration()

        'check the period of the charge time for the capacitor bank
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            ' Runs only when the charging time parses to zero or less. The dialog is modal. Yes
            ' writes 5 into the box; No leaves the value as it is, and the sending continues in
            ' both cases. The check comes before the later write steps, so any of them that reads
            ' this box sees the accepted value.
            If ShowMessage.ShowMessage.ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.", "Should a standard charging time of 5 seconds be entered?", ShowMsgImage.Question, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1, "No charging time is defined") = Windows.Forms.DialogResult.Yes Then
                tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If

        WriteICMOnBoardADC_Cfg()

        WriteFSP064_InterlockSelectMUX()
        ' Sends the controller tab fields, which sit on other tabs of the same form, as part of
        ' the same module configuration.
        SendControllerConfigTabParameters()

        ' The FSP086 payload is built at call time by GenFSP086DataString from the current control
        ' state.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP086_SPI_Ext_Cfg", GenFSP086DataString)

        WriteFSP094_DigitalFilterSettings()

        ' Calls the button's click handler directly with empty event args, so the waterflow
        ' configuration uses the same write path as a manual click.
        btn_WriteWaterflowConfigurationIntoModuleRAM_Click(Me, System.EventArgs.Empty)

        ' The FSP097 payload is likewise generated from the current control state right when it is
        ' written.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP097_ExtSPI_IO_Outputs", GenFSP097DataString)

        WriteFSP113_HS_TransferChannelCfg()
    End Sub
    ''' <summary>
    ''' Reads the checkbox live. Load sets it to True, so the default is to include this module's
    ''' configuration.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property
#End Region
#End Region
#Region "Form event handlers"
    ''' <summary>
    ''' Order matters here. The module position is decoded first because every later request and the
    ''' interlock name prefix use it. Next come the defaults, the control setup, syncing the
    ''' live-view visuals and, last, the event subscriptions and the timer. This way no event or
    ''' timer tick reaches half-initialized controls.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iTabPageIndex As Integer

        'write form name into form header
        Me.Text = Me.Name

        ' The name must contain "USI No.:" and "Module No.:", each followed by exactly two digits.
        ' Example: "... USI No.:03 ... Module No.:12" gives USI 3 and module 12.
        If Me.Name.Contains("USI No.:") = True Then
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + ("Module No.:").Length, 2))
        Else
            ' On failure only a message is shown. Loading goes on, and strctModulePosition keeps
            ' whatever value it already had.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ICM_SR]", ShowMsgImage.Error_Renamed)
        End If

        ' For each of the four SPI hub channels, the tab page is found by its key
        ' "tabpg_SPIHubCHn" and its connected-module combo box is found by name. The combo is
        ' refilled with five fixed entries and set back to index 0 ("undefined").
        For iSPIHubCH As Integer = 1 To 4
            iTabPageIndex = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iSPIHubCH.ToString)
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPIHubCH.ToString), ComboBox).Items.Clear()
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPIHubCH.ToString), ComboBox).Items.Add("undefined")
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPIHubCH.ToString), ComboBox).Items.Add("SPI IO Extension")
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPIHubCH.ToString), ComboBox).Items.Add("SPI Optical IO Extension")
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPIHubCH.ToString), ComboBox).Items.Add("SPI Mains Sync Module")
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPIHubCH.ToString), ComboBox).Items.Add("SPI ADC Extension")
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPIHubCH.ToString), ComboBox).SelectedIndex = 0
            ' Initializes the matching module-version combo for this channel. It receives the tab
            ' index and channel number found above.
            Init_cbo_ModuleVersion_SPI_CHx(iTabPageIndex, iSPIHubCH, 1, False)
        Next

        ' All four channels start out marked as unknown, in coral with the placeholder text, until
        ' a status reply updates them.
        lbl_ConnectionStatus_SPI_CH1.BackColor = ProjectWideConstants.cColorLightCoral
        lbl_ConnectionStatus_SPI_CH2.BackColor = ProjectWideConstants.cColorLightCoral
        lbl_ConnectionStatus_SPI_CH3.BackColor = ProjectWideConstants.cColorLightCoral
        lbl_ConnectionStatus_SPI_CH4.BackColor = ProjectWideConstants.cColorLightCoral

        lbl_ConnectionStatus_SPI_CH1.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH2.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH3.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH4.Text = "No connection status readable"

        'request FSP106 
        ReadFSP106_ExtSPI_Status()

        ' The data logger is set up here. Its UI part is finished only in Shown through
        ' uc_DataLogger_Shown.
        DataLogger_Init()

        ' Default charging time of 5 seconds, the same value SendModuleParameters offers when the
        ' field is zero or less. Gains default to 1 and offsets to 0, both with four decimals,
        ' matching the format the leave handlers enforce.
        tbo_ChargingTimeForTheCapacitorBank.Text = 5.ToString("0")
        tbo_BlockingTimeBeforeControllerEnables.Text = 0.ToString("0")
        tbo_BlockingTimeForReclosing.Text = 0.ToString("0")
        tbo_SetValueA.Text = 0.ToString("0.00")
        tbo_SetValueB.Text = 0.ToString("0.00")
        tbo_ElectricalInterlockDigitalFilterDelayValue.Text = 0.ToString("0")
        tbo_WaterFlowInterlockDigitalFilterDelayValue.Text = 0.ToString("0")
        tbo_OnBoardADC_UserOffsetCH1.Text = 0.ToString("0.0000")
        tbo_OnBoardADC_UserOffsetCH2.Text = 0.ToString("0.0000")
        tbo_OnBoardADC_UserOffsetCH3.Text = 0.ToString("0.0000")
        tbo_OnBoardADC_UserOffsetCH4.Text = 0.ToString("0.0000")
        tbo_OnBoardADC_UserGainCH1.Text = 1.ToString("0.0000")
        tbo_OnBoardADC_UserGainCH2.Text = 1.ToString("0.0000")
        tbo_OnBoardADC_UserGainCH3.Text = 1.ToString("0.0000")
        tbo_OnBoardADC_UserGainCH4.Text = 1.ToString("0.0000")

        ControllerConfiguration_InitControls()

        InitInterlockListControl()
        ' Calls the handler directly, so the interlock name prefix gets set even though the module
        ' name text may never change.
        tbo_ModuleName_TextChanged(Me, System.EventArgs.Empty)

        ' Calls the CheckedChanged handlers once, so each live-view box's color and caption match
        ' its initial state. The environment handler does not use its EventArgs, so Nothing is
        ' enough there.
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        chk_ControllerLiveView_CheckedChanged(chk_ControllerLiveView, Nothing)
        chk_WaterFlowLiveView_CheckedChanged(chk_WaterFlowLiveView, Nothing)

        ' Setting Checked raises CheckedChanged only when the value actually changes; that handler
        ' recolors the box and updates the main form's tool strip item.
        chk_AddConfigurationToParameters.Checked = True

        cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0
        cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0

        ' Subscriptions come after all controls are initialized, and the 600 ms timer is enabled
        ' last.
        AddHandlers()

        Me.Timer600ms.Enabled = True
    End Sub

    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown fires once, after the first display. The flag set here lets the FieldToleranceBand
        ' validation run only from now on, not while Load fills in values.
        UserControl_DataLogger.uc_DataLogger_Shown()
        bFormCompletelyLoaded = True
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only UserClosing is handled. Application exit, Task Manager and Windows shutdown let the
        ' form close without removing the handlers.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
                '... do nothing here ... the form has to close down now
            Case CloseReason.TaskManagerClosing
                '... do nothing here
            Case CloseReason.UserClosing
                ' By default a user close is cancelled and the window is only minimized, so the
                ' form and its subscriptions stay alive.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    'remove handlers
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close, so a real close has to be requested
                ' again each time.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
                '... do nothing here
        End Select
    End Sub

    ''' <summary>
    ''' Subscribes this form to the module-wide data-logger and read-FSP events. RemoveHandlers must
    ''' stay an exact mirror of this method, or events keep reaching a closed form.
    ''' </summary>
    Private Sub AddHandlers()
        'add the event handler
        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData 'when ever new values should be written into a buffer
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' RemoveHandler with AddressOf on the same method detaches the delegate added in AddHandlers.
    ''' The common handlers are removed with the same _handler instance.
    ''' </summary>
    Private Sub RemoveHandlers()
        'remove the event handler
        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData 'when ever new values should be written into a buffer
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        ' Prefix is the module name, a space, then USI and module number in hex with no padding.
        ' Example: "PS1", USI 10 and module 3 give "PS1 A3".
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    ''' <summary>
    ''' Shared appearance logic for the live-view check boxes; the sender must be a CheckBox, or the
    ''' cast throws. Only the environment box also clears its labels when it is unchecked.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        Dim chkbox_Sender As CheckBox
        Dim iCount As Integer

        chkbox_Sender = CType(sender, CheckBox)

        If chkbox_Sender.Checked = True Then
            chkbox_Sender.BackColor = ProjectWideConstants.cColorLightGreen
            chkbox_Sender.Text = "Live View Enabled"
        Else
            chkbox_Sender.BackColor = ProjectWideConstants.cColorLightCoral
            chkbox_Sender.Text = "Live View Disabled"
        End If

        If chkbox_Sender.Name = "chk_EnvironmentLiveView" And chkbox_Sender.Checked = False Then
            'set all labels which shows the read data from the ICM SR to "- - -"
            For iCount = 1 To 5
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & iCount.ToString("0")), Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & iCount.ToString("0")), Label).BackColor = Color.FromArgb(224, 224, 224)
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & iCount.ToString("0")), Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" & iCount.ToString("0")), Label).BackColor = Color.FromArgb(255, 255, 255)
                If iCount < 5 Then
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & iCount.ToString("0")), Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" & iCount.ToString("0")), Label).BackColor = Color.FromArgb(224, 224, 224)
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & iCount.ToString("0")), Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" & iCount.ToString("0")), Label).BackColor = Color.FromArgb(255, 255, 255)
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged" & iCount.ToString("0")), Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged" & iCount.ToString("0")), Label).BackColor = Color.FromArgb(255, 255, 255)
                End If
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" & iCount.ToString("0")), Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" & iCount.ToString("0")), Label).BackColor = Color.FromArgb(224, 224, 224)
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" & iCount.ToString("0")), Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" & iCount.ToString("0")), Label).BackColor = Color.FromArgb(224, 224, 224)
            Next
            ' Measured values turn gray with "- - -", while the module power labels are emptied,
            ' so stale readings are never shown while the view is off.
            lbl_ExtensionModuleReadSN.Text = "- - -"
            lbl_ExtensionModuleReadSN.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ReadSN.Text = "- - -"
            lbl_ReadSN.BackColor = Color.FromArgb(224, 224, 224)
            lbl_PowerSupplyStatus.Text = "- - -"
            lbl_PowerSupplyStatus.BackColor = Color.FromArgb(224, 224, 224)
            lbl_NoInterlock.Text = "- - -"
            lbl_NoInterlock.BackColor = Color.FromArgb(224, 224, 224)
            lbl_CheckSum.Text = "- - -"
            lbl_CheckSum.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ControllerEnable.Text = "- - -"
            lbl_ControllerEnable.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleReady.Text = "- - -"
            lbl_ModuleReady.BackColor = Color.FromArgb(224, 224, 224)
            lbl_USIInHighspeed.Text = "- - -"
            lbl_USIInHighspeed.BackColor = Color.FromArgb(224, 224, 224)
            lbl_MainContactorClosed.Text = "- - -"
            lbl_MainContactorClosed.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ExtControllerLock.Text = "- - -"
            lbl_ExtControllerLock.BackColor = Color.FromArgb(224, 224, 224)
            lbl_PSSActive.Text = "- - -"
            lbl_PSSActive.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleDigitalPowerPos1_2V.Text = ""
            lbl_ModuleDigitalPowerPos1_2V.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleDigitalPowerPos2_5V.Text = ""
            lbl_ModuleDigitalPowerPos2_5V.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleDigitalPowerPos3_3V.Text = ""
            lbl_ModuleDigitalPowerPos3_3V.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleDigitalPowerPos5_0V.Text = ""
            lbl_ModuleDigitalPowerPos5_0V.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleAnalogPowerPos12_0V.Text = ""
            lbl_ModuleAnalogPowerPos12_0V.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleAnalogPowerNeg12_0V.Text = ""
            lbl_ModuleAnalogPowerNeg12_0V.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ModuleAnalogPowerPos2_75V.Text = ""
            lbl_ModuleAnalogPowerPos2_75V.BackColor = Color.FromArgb(224, 224, 224)

        End If
    End Sub

    Private Sub tbo_FieldToleranceBand_Leave() Handles tbo_FieldToleranceBand.Leave
        ' Dropping the first four characters removes the "tbo_" prefix, giving
        ' "FieldToleranceBand" for the message.
        Dim sNameOfTextbox As String = mod_Functions_StringRight(tbo_FieldToleranceBand.Name, tbo_FieldToleranceBand.Name.Length - 4)

        If bFormCompletelyLoaded = True Then
            ' Range is 0 to 1000 mV, formatted as an integer. The check is skipped until Shown has
            ' set bFormCompletelyLoaded.
            tbo_FieldToleranceBand.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_FieldToleranceBand.Text, 1000, 0, "The """ & sNameOfTextbox & """ value must not", "mV", "0", sNameOfTextbox)
        End If
    End Sub

    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click
        ' Copies the labels as they are. If the live view is off they contain "- - -", and that
        ' text is copied into the expected fields.
        tbo_ExpectedExtensionModuleSN.Text = lbl_ExtensionModuleReadSN.Text
        tbo_ExpectedModule_SN.Text = lbl_ReadSN.Text
    End Sub

    Private Sub btn_CopySerialNumbersAndModuleMDSToClipboard_Click() Handles btn_CopySerialNumbersAndModuleMDSToClipboard.Click
        Dim sResult As String = String.Empty

        ' Builds a plain-text block with both serial numbers, a separator line and the MDS info
        ' generated for this module position, then replaces the clipboard content with it.
        sResult = "ICM SR Module S/N: " & lbl_ReadSN.Text & vbNewLine
        sResult &= "Ext Module S/N: " & lbl_ExtensionModuleReadSN.Text & vbNewLine
        sResult &= "MDS --------- " & vbNewLine

        sResult &= mod_Functions_GenerateStringFromMDSInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr)

        My.Computer.Clipboard.SetText(sResult)
    End Sub

    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ICM SR configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ICM SR configuration to parameters"
        End If

        ' Tells the main form the new state, so its direct-access item for this USI and module can
        ' show whether the configuration is included.
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    Private Sub btn_WriteOnBoardADCUserOffsetGain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WriteOnBoardADCUserOffsetGain.Click
        ' Same write used inside SendModuleParameters, here triggered alone by the button.
        WriteICMOnBoardADC_Cfg()
    End Sub

    Private Sub btn_ReadOnBoardADCUserOffsetGain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_ReadOnBoardADCUserOffsetGain.Click
        ' Queues read requests for offset and gain; the replies are not processed in this handler.
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP124_OnBoard_ADCUserOffset")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP125_OnBoard_ADCUserGain")
    End Sub

    Private Sub tbo_OnBoardADC_UserGainCHx_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_OnBoardADC_UserGainCH4.Leave, tbo_OnBoardADC_UserGainCH3.Leave, tbo_OnBoardADC_UserGainCH2.Leave, tbo_OnBoardADC_UserGainCH1.Leave
        Dim tbo_GainCHx As TextBox
        Dim sNameOfTextbox As String

        tbo_GainCHx = DirectCast(sender, TextBox)

        sNameOfTextbox = mod_Functions_StringRight(tbo_GainCHx.Name, tbo_GainCHx.Name.Length - 4)

        ' Gain must lie between 0 and 3.9 and is shown with four decimals. Unlike the tolerance
        ' band, this check runs without waiting for bFormCompletelyLoaded.
        tbo_GainCHx.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_GainCHx.Text, 3.9, 0, "The """ & sNameOfTextbox & """ must not", "", "0.0000", sNameOfTextbox)
    End Sub

    Private Sub tbo_OnBoardADC_UserOffsetCHx_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_OnBoardADC_UserOffsetCH4.Leave, tbo_OnBoardADC_UserOffsetCH3.Leave, tbo_OnBoardADC_UserOffsetCH2.Leave, tbo_OnBoardADC_UserOffsetCH1.Leave
        Dim tbo_UserOffsetCHx As TextBox
        Dim sNameOfTextbox As String

        tbo_UserOffsetCHx = DirectCast(sender, TextBox)

        sNameOfTextbox = mod_Functions_StringRight(tbo_UserOffsetCHx.Name, tbo_UserOffsetCHx.Name.Length - 4)

        ' Offset must lie between -5.5 and 5.5 and is shown with four decimals; one handler serves
        ' all four channels through the sender.
        tbo_UserOffsetCHx.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_UserOffsetCHx.Text, 5.5, -5.5, "The """ & sNameOfTextbox & """ must not", "", "0.0000", sNameOfTextbox)
    End Sub

#End Region
End Class
End Namespace
