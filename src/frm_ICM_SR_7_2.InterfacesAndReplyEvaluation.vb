' Implements, for one module form, the interfaces through which the rest of the program reads
' interlock states, interlock texts, the module name and the configuration flag, and through which
' it asks the form to send the module configuration. The Load handler decodes the USI and module
' number from the form name into strctModulePosition. Every outgoing read or write request and
' every reply filter uses that address, so it must be set before handlers are added and the timer
' starts. Replies arrive through EvaluateResponseOfReadFSPxx_Event, which decodes the hex payload
' for each FSP index into labels, fields and the interlock list control. DataLogger_RecordData
' queues read requests for logger channels, and DataLogger_Fill copies the decoded values back
' into the shared logger slots after every reply.
Imports ACU_Controls
Imports ShowMessage

Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_SR_7_2
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

#Region "Controls"
#End Region
#Region "Form wide variables"
#End Region
#Region "Interface requirements"
#Region "Iplst_AllCurrentlyPendingOrMemorizedInterlocks"
    ''' <summary>
    ''' Queues a read request for FSP004 and then walks every interlock index, keeping only entries
    ''' that are pending or memorized. The interlock list is filled from FSP004 replies in
    ''' EvaluateResponseOfReadFSPxx_Event, so the loop reads whatever those replies last wrote into
    ''' the list control. An empty list means no entry had either flag cleared.
    ''' </summary>
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            Dim Result As New List(Of String)

            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks")

            For iCount As Integer = 0 To ciNumberOfModuleInterlocks - 1
                ' Loads entry iCount into the control's pb/pi/ps properties, which the next lines
                ' read. Those properties therefore describe only the most recently loaded entry.
                InterlocklistControl.ReadInterlockDataFromInterlockList(iCount)
                ' Both flags are negative ("Not…"), so the entry is kept when either one is False,
                ' meaning it is pending or memorized. Or evaluates both sides, which is harmless
                ' here because they are plain property reads.
                If ((InterlocklistControl.pbInterlockNotPending = False) Or _
                    (InterlocklistControl.pbInterlockNotMemorized = False)) Then
                    ' Builds a fixed-width record. For example, iCount 7, USI 3, module 12, type
                    ' 5, NotPending False and NotMemorized True give
                    ' "Interlock007USI03Module12Type005Pending0Memorized1Name…". The digit after
                    ' "Pending" or "Memorized" is the Not-flag, so 0 means the condition is
                    ' active. Math.Abs makes the digit 0 or 1 even if a True converts to -1.
                    Result.Add("Interlock" & iCount.ToString("000") & "USI" & strctModulePosition.iUSINr.ToString("00") & "Module" & strctModulePosition.iModuleNr.ToString("00") & "Type" & InterlocklistControl.piInterlockType.ToString("000") & "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") & "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") & "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next
            Return Result
        End Get
    End Property
#End Region
#Region "IInterlockNotPending"
    ''' <summary>
    ''' Forwards the bit index unchanged to the list control. The result is the stored Not-pending
    ''' flag, so False means pending.
    ''' </summary>
    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function
#End Region
#Region "IInterlockNotMemorized"
    ''' <summary>
    ''' Same pattern as InterlockNotPending, but for the memorized flag. False means memorized.
    ''' </summary>
    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function
#End Region
#Region "Iplst_AllInterlockTexts"
    ''' <summary>
    ''' Returns the display name of every interlock index from 0 up to ciNumberOfModuleInterlocks -
    ''' 1, including inactive ones. The list position therefore equals the interlock bit index. No
    ''' request is sent, so the names are whatever the list control currently holds.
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
    ''' Reads the textbox live on each call, so callers see unsaved edits too.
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

        ' Queues the configuration writes in a fixed sequence: interlock masks, on-board ADC
        ' settings, interlock MUX, controller tab, FSP086, digital filters, water flow, FSP097 and
        ' HS transfer channels. Each call adds to the same send buffer, so reordering these lines
        ' changes the order in which the module receives the datagrams.
        WriteFSP011_InterlockMasksConfiguration()

        'check the period of the charge time for the capacitor bank
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            ' A charging time of zero or less only triggers a Yes/No prompt. Answering No leaves
            ' the text as it is and the remaining writes still run. The check comes after FSP011
            ' is queued but before the controller tab parameters, so any later step that reads
            ' this textbox sees the corrected value.
            If ShowMessage.ShowMessage.ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.", "Should a standard charging time of 5 seconds be entered?", ShowMsgImage.Question, ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1, "No charging time is defined") = Windows.Forms.DialogResult.Yes Then
                ' The Integer 5 is converted implicitly to the text "5".
                tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If

        ' Queues the on-board ADC configuration. The same routine is triggered by the write button
        ' for offset and gain.
        WriteICMOnBoardADC_Cfg()

        WriteFSP064_InterlockSelectMUX()
        ' Queues the controller tab parameters. This runs after the charging-time check, so any
        ' value taken from that textbox here is the corrected one.
        SendControllerConfigTabParameters()

        ' The FSP086 payload is generated at the moment of the call from the current control
        ' states, so it reflects what the form shows right now.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP086_SPI_Ext_Cfg", GenFSP086DataString)

        WriteFSP094_DigitalFilterSettings()

        ' Reuses the button's click handler so that a full send also writes the water flow
        ' configuration into module RAM. An empty EventArgs is passed because the handler needs no
        ' event data.
        btn_WriteWaterflowConfigurationIntoModuleRAM_Click(Me, System.EventArgs.Empty)

        ' As with FSP086, the FSP097 payload comes from a generator run at call time.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP097_ExtSPI_IO_Outputs", GenFSP097DataString)

        WriteFSP113_HS_TransferChannelCfg()
    End Sub
    ''' <summary>
    ''' Exposes the checkbox state. Load sets it to True, so by default the configuration is
    ''' included in parameters.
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
    ''' Order matters here. The module position is decoded first, then controls and defaults are
    ''' set, then handlers and the timer are started. Any reply or timer tick before AddHandlers
    ''' would find the labels and combo boxes in their designer state.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iTabPageIndex As Integer

        'write form name into form header
        Me.Text = Me.Name

        ' The form name carries the address. For example, a name containing "USI No.:03" and
        ' "Module No.:12" yields USI 3 and module 12, taken from the two characters right after
        ' each marker. If the USI marker is missing, only an error message is shown and
        ' strctModulePosition keeps its previous values.
        If Me.Name.Contains("USI No.:") = True Then
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + ("Module No.:").Length, 2))
        Else
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ICM_SR]", ShowMsgImage.Error_Renamed)
        End If

        ' The four SPI hub channel pages are looked up by key, not by position, so the tab order
        ' can change. Each channel combo gets the same five entries with "undefined" at index 0.
        ' The FSP096 reply later selects the module ID plus one, which relies on this exact item
        ' order.
        For iSPIHubCH As Integer = 1 To 4
            iTabPageIndex = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iSPIHubCH.ToString)
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPIHubCH.ToString), ComboBox).Items.Clear()
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPIHubCH.ToString), ComboBox).Items.Add("undefined")
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPIHubCH.ToString), ComboBox).Items.Add("SPI IO Extension")
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPIHubCH.ToString), ComboBox).Items.Add("SPI Optical IO Extension")
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPIHubCH.ToString), ComboBox).Items.Add("SPI Mains Sync Module")
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPIHubCH.ToString), ComboBox).Items.Add("SPI ADC Extension")
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageIndex).Controls("cbo_SelectConnectedModule_SPI_CH" & iSPIHubCH.ToString), ComboBox).SelectedIndex = 0
            Init_cbo_ModuleVersion_SPI_CHx(iTabPageIndex, iSPIHubCH, 1, False)
        Next

        ' All four channels start red with a "not readable" text until an FSP106 reply repaints
        ' them.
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

        ' Sets up the data logger before its event handler is registered in AddHandlers.
        DataLogger_Init()

        ' These are default values shown before any reply. FSP124 and FSP125 replies overwrite the
        ' offset and gain boxes with the module's values.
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
        ' A gain of 1.0000 and an offset of 0.0000 are the neutral defaults. In the FSP125
        ' decoding, a gain of 1.0000 corresponds to a raw value of 16384.
        tbo_OnBoardADC_UserGainCH1.Text = 1.ToString("0.0000")
        tbo_OnBoardADC_UserGainCH2.Text = 1.ToString("0.0000")
        tbo_OnBoardADC_UserGainCH3.Text = 1.ToString("0.0000")
        tbo_OnBoardADC_UserGainCH4.Text = 1.ToString("0.0000")

        ControllerConfiguration_InitControls()

        ' The interlock list must exist before the next call sets its name prefix.
        InitInterlockListControl()
        ' Calls the TextChanged handler directly so the interlock name prefix is built even if the
        ' text never changes. It needs strctModulePosition to be decoded already.
        tbo_ModuleName_TextChanged(Me, System.EventArgs.Empty)

        ' Calls the handlers directly so the checkboxes get their colour and text at startup. An
        ' unchecked environment box also blanks its labels.
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        chk_ControllerLiveView_CheckedChanged(chk_ControllerLiveView, Nothing)
        chk_WaterFlowLiveView_CheckedChanged(chk_WaterFlowLiveView, Nothing)

        ' Assigning True raises CheckedChanged only if the designer value was False. In that case
        ' the handler colours the box and notifies frm_Main about this module.
        chk_AddConfigurationToParameters.Checked = True

        ' Selects the first time unit for both filter delays, so neither combo starts without a
        ' selection.
        cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0
        cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0

        ' Registered only after all controls are initialised, so the first reply or logger tick
        ' finds them ready.
        AddHandlers()

        ' The timer starts last, after position, controls and handlers are all in place.
        Me.Timer600ms.Enabled = True
    End Sub

    ''' <summary>
    ''' bFormCompletelyLoaded becomes True only once the form is shown. Until then the
    ''' tolerance-band Leave handler skips validation, so the default values set during Load are not
    ''' checked.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        UserControl_DataLogger.uc_DataLogger_Shown()
        bFormCompletelyLoaded = True
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
                '... do nothing here ... the form has to close down now
            Case CloseReason.TaskManagerClosing
                '... do nothing here
            Case CloseReason.UserClosing
                ' A user close normally only minimizes the form, so it keeps receiving replies.
                ' The global flag allows one real close. It is reset after each user close, so the
                ' next close minimizes again. RemoveHandlers runs only on this branch.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    'remove handlers
                    RemoveHandlers()
                End If
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
                '... do nothing here
        End Select
    End Sub

    ''' <summary>
    ''' Must run only once per form lifetime. Each AddHandler adds another subscription, and a
    ''' second call would make every event reach this form twice.
    ''' </summary>
    Private Sub AddHandlers()
        'add the event handler
        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData 'when ever new values should be written into a buffer
        ' Every read reply raised by the global event reaches this form.
        ' EvaluateResponseOfReadFSPxx_Event then filters by address.
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        ' Adds the handlers shared across module forms, passing _handler so the same delegate can
        ' be removed later.
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' Mirrors AddHandlers. It removes the same delegates so a closed form no longer receives
    ''' events.
    ''' </summary>
    Private Sub RemoveHandlers()
        'remove the event handler
        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData 'when ever new values should be written into a buffer
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' Builds the interlock name prefix from the module name and the position in hex with no
    ''' separator between USI and module. For example, name "PS1", USI 10 and module 3 give "PS1
    ''' A3".
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    ''' <summary>
    ''' Sets the colour and text for the sender. The blanking below applies only when the sender is
    ''' the environment checkbox and it was unchecked.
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

        ' Resets every environment value label so stale readings are not shown while live view is
        ' off. Channels 1 to 5 each have positive-threshold, direct and filtered labels. Only
        ' channels 1 to 4 have negative-threshold, negative-set and averaged labels, which is why
        ' those are guarded by iCount < 5.
        If chkbox_Sender.Name = "chk_EnvironmentLiveView" And chkbox_Sender.Checked = False Then
            'set all labels which shows the read data from the ICM SR to "- - -"
            For iCount = 1 To 5
                CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" & iCount.ToString("0")), Label).Text = "- - -"
                ' Measured fields go back to grey and set-value fields to white, matching their
                ' colours before any reply.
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
            ' The supply labels are cleared to empty text rather than "- - -", but they are still
            ' greyed like the others.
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

    ''' <summary>
    ''' Strips the first four characters of the control name, so "tbo_FieldToleranceBand" becomes
    ''' "FieldToleranceBand" for use in the message. The text is checked and reformatted against the
    ''' limits 1000 and 0 with unit mV. The check is skipped until the form has been shown.
    ''' </summary>
    Private Sub tbo_FieldToleranceBand_Leave() Handles tbo_FieldToleranceBand.Leave
        Dim sNameOfTextbox As String = mod_Functions_StringRight(tbo_FieldToleranceBand.Name, tbo_FieldToleranceBand.Name.Length - 4)

        If bFormCompletelyLoaded = True Then
            tbo_FieldToleranceBand.Text = mod_Strings.mod_Strings_CheckAndFormatValue(tbo_FieldToleranceBand.Text, 1000, 0, "The """ & sNameOfTextbox & """ value must not", "mV", "0", sNameOfTextbox)
        End If
    End Sub

    ''' <summary>
    ''' Takes over the serial numbers read from the module as the expected values. The next FSP009
    ''' reply then compares equal and turns both labels green.
    ''' </summary>
    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click
        tbo_ExpectedExtensionModuleSN.Text = lbl_ExtensionModuleReadSN.Text
        tbo_ExpectedModule_SN.Text = lbl_ReadSN.Text
    End Sub

    ''' <summary>
    ''' Builds a text block with both serial numbers, a separator line and the MDS text for this
    ''' module's position, then copies it to the clipboard. The fixed prefixes mean the text is
    ''' never empty.
    ''' </summary>
    Private Sub btn_CopySerialNumbersAndModuleMDSToClipboard_Click() Handles btn_CopySerialNumbersAndModuleMDSToClipboard.Click
        Dim sResult As String = String.Empty

        sResult = "ICM SR Module S/N: " & lbl_ReadSN.Text & vbNewLine
        sResult &= "Ext Module S/N: " & lbl_ExtensionModuleReadSN.Text & vbNewLine
        sResult &= "MDS --------- " & vbNewLine

        sResult &= mod_Functions_GenerateStringFromMDSInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr)

        My.Computer.Clipboard.SetText(sResult)
    End Sub

    ''' <summary>
    ''' Green means the configuration is added to parameters and yellow means it is not. frm_Main is
    ''' told the new state for this USI and module.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ICM SR configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ICM SR configuration to parameters"
        End If

        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    ''' <summary>
    ''' Sends only the on-board ADC configuration, without the rest of the configuration sequence.
    ''' </summary>
    Private Sub btn_WriteOnBoardADCUserOffsetGain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_WriteOnBoardADCUserOffsetGain.Click
        WriteICMOnBoardADC_Cfg()
    End Sub




#End Region
#Region "Data logger and module answers"
    ''' <summary>
    ''' For each of the 20 shared logger slots that is in use and owned by this form, queues one
    ''' read request chosen by a substring of the channel name. The checks run in order and the
    ''' first match wins. For example, "+5,0V supply" matches "supply" and reads FSP050, and "Comp.
    ''' CH2 raw value" reads FSP051 and FSP052. Several slots of the same kind queue the same
    ''' request several times. Nothing is queued unless capturing is on and an interface is open.
    ''' </summary>
    Private Sub DataLogger_RecordData(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i As Integer
        If ProjectWideVariables.bDataLoggerCapturesData Then
            If ProjectWideVariables.bFT_DeviceOpen Then 'Check whether an interface is open
                For i = 1 To 20
                    ' A slot belongs to this form when the form's name contains the owner string
                    ' stored in that slot.
                    If FriendGlobal_strctDataLogger(i).bDLChannelInUse And Me.Name.Contains(FriendGlobal_strctDataLogger(i).sDLChannelInUseByThisForm) Then
                        If FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("supply") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Comp. CH") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("MuxControlBalanceCtrl") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP069_MuxBalanceCtrl", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Controller") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Adder") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Adders_Values", "")
                        ElseIf FriendGlobal_strctDataLogger(i).sDLCurrentChannelName.Contains("Waterflow") Then
                            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles all read replies, but only those whose USI and module match this form. It dispatches
    ''' on e.iFSP by comparing it with each FSP name converted to its index. The FSP124 branch reads
    ''' four signed 16-bit offsets with CH1 at character 12 and CH4 at 0, scaled like the comparator
    ''' values. The FSP125 branch reads unsigned gains divided by 16384, so "4000" shows 1.0000.
    ''' DataLogger_Fill runs after every reply, including replies for other modules.
    ''' </summary>
    Private Sub EvaluateResponseOfReadFSPxx_Event(ByVal sender As Object, ByVal e As MyUSIDataEventArgs)

        'Check if the current event is meant for this module
        If e.iUSINr = Me.strctModulePosition.iUSINr And e.iModuleNr = Me.strctModulePosition.iModuleNr Then


            'Decode the requested FSP index
            Dim liFSPIndex As Integer = e.iFSP
            '#############################################################################################################
            '
            '  Start of recurring datagrams (produced via module internal task -> called periodically)
            '
            '#############################################################################################################

            'FSP001_ModuleStatus
            If liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP001_ModuleStatus") Then

                ' The status word is decoded only while environment live view is on. Otherwise the
                ' labels keep the "- - -" set by the checkbox handler.
                If Me.chk_EnvironmentLiveView.Checked = True Then

                    ' The whole hex payload becomes one 64-bit value. For example, "800026" sets
                    ' bits 23, 5, 2 and 1: main contactor closed, tripline OK, module ready and
                    ' checksum OK, with every other flag shown in its red state.
                    Dim lUllModuleStatus As UInt64 = Convert.ToUInt64(e.sData, 16)                                                ' Get the entire module status information

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 23) Then                                         ' Bit 23 = Main Contactor closed
                        lbl_MainContactorClosed.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_MainContactorClosed.Text = "Main contactor closed"
                    Else
                        lbl_MainContactorClosed.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_MainContactorClosed.Text = "Main contactor open"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 22) Then                                         ' Bit 22 = Ext.ControllerLock active
                        lbl_ExtControllerLock.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_ExtControllerLock.Text = "Ext.Controllerlock active"
                    Else
                        lbl_ExtControllerLock.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_ExtControllerLock.Text = "Ext.Controllerlock inactive"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 21) Then                                         ' Bit 21 = PSS active
                        lbl_PSSActive.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_PSSActive.Text = "PSS active"
                    Else
                        lbl_PSSActive.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_PSSActive.Text = "PSS inactive"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 20) Then                                         ' Bit 20 = Controller enabled or locked
                        lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_ControllerEnable.Text = "Controller enabled"
                    Else
                        lbl_ControllerEnable.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_ControllerEnable.Text = "Controller locked"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 11) Then                                         ' Bit 11 = Higher DC voltage source selected / V5on
                        lbl_V5_H_V6_L.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_V5_H_V6_L.Text = "Higher DC selected (V5on)"
                    Else
                        lbl_V5_H_V6_L.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_V5_H_V6_L.Text = "Lower DC selected (V6on)"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 8) Then                                          ' Bit 8 = USI in highspeed mode
                        lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_USIInHighspeed.Text = "USI in Highspeed mode"
                    Else
                        lbl_USIInHighspeed.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_USIInHighspeed.Text = "USI in Standard mode"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 5) Then                                          ' Bit 5 = Earliest tripline of all 4 channels not tripped
                        lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_NoInterlock.Text = "Tripline OK"
                    Else
                        lbl_NoInterlock.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_NoInterlock.Text = "Tripline tripped"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 2) Then                                          ' Bit 2 = Module ready
                        lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_ModuleReady.Text = "Module Ready"
                    Else
                        lbl_ModuleReady.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_ModuleReady.Text = "Module not Ready"
                    End If

                    If mod_Functions_CheckIfSpecificBitIsSet(lUllModuleStatus, 1) Then                                          ' Bit 1 = Checksum OK
                        lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightGreen
                        lbl_CheckSum.Text = "Checksum OK"
                    Else
                        lbl_CheckSum.BackColor = ProjectWideConstants.cColorLightCoral
                        lbl_CheckSum.Text = "Checksum failed"
                    End If

                    'Extract the power supply status nibble (4 bit) from the transmitted status
                    Select Case mod_Functions_ExtractNibbleAndGetItsValueAsInteger(lUllModuleStatus, 16)
                        ' Values 12 and 13 have no case of their own and fall to Case Else, which
                        ' shows the same red "no status" text as 0.
                        Case 0 'No Status readable
                            lbl_PowerSupplyStatus.Text = "No Status Readable"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case 1 'Waiting for Parameters
                            lbl_PowerSupplyStatus.Text = "Waiting for Parameters"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case 2 'Unit is Switched Off
                            lbl_PowerSupplyStatus.Text = "Unit is Switched Off"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case 3 'Charging Capacitor Bank
                            lbl_PowerSupplyStatus.Text = "Charging Capacitor Bank"
                            lbl_PowerSupplyStatus.BackColor = Color.LightYellow

                        Case 4 'Switching Unit On
                            lbl_PowerSupplyStatus.Text = "Switching Unit On"
                            lbl_PowerSupplyStatus.BackColor = Color.LightYellow

                        Case 5 ' Unit is On (V5on or V6on)
                            lbl_PowerSupplyStatus.Text = "Unit is On"
                            lbl_PowerSupplyStatus.BackColor = Color.LightGreen

                        Case 6 'Controller Locked
                            lbl_PowerSupplyStatus.Text = "Controller Locked"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case 7 'Controller Enabled
                            lbl_PowerSupplyStatus.Text = "Controller Enabled"
                            lbl_PowerSupplyStatus.BackColor = Color.LightGreen

                        Case 8 'Switching Unit Off
                            lbl_PowerSupplyStatus.Text = "Switching Unit Off"
                            lbl_PowerSupplyStatus.BackColor = Color.LightYellow

                        Case 9 'Contr. disab. by Software
                            lbl_PowerSupplyStatus.Text = "Contr. disab. by Software"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case 10 'Controller disab. Externally
                            lbl_PowerSupplyStatus.Text = "Controller disab. Externally"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case 11 'Resetting Interlocks
                            lbl_PowerSupplyStatus.Text = "Resetting Interlocks"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case 14 'Power On Reset
                            lbl_PowerSupplyStatus.Text = "Power On Reset"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case 15 'Undefined Status Info
                            lbl_PowerSupplyStatus.Text = "Undefined Status Info"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral

                        Case Else
                            lbl_PowerSupplyStatus.Text = "No Status readable"
                            lbl_PowerSupplyStatus.BackColor = Color.LightCoral
                    End Select

                End If

                'FSP004_ModuleInterlocks
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP004_ModuleInterlocks") Then


                ' The payload holds two 48-bit masks of 12 hex characters each, pending first and
                ' memorized second. For example, "000000000003000000000001" gives pending bits 0
                ' and 1 and memorized bit 0.
                Dim lulPendingInterlocks As UInt64 = Convert.ToUInt64(e.sData.Substring(0, 12), 16)
                Dim lulMemorizedInterlocks As UInt64 = Convert.ToUInt64(e.sData.Substring(12, 12), 16)

                Dim liBit As Integer

                'Fill the values of all pending and memorized interlocks into the struct
                For liBit = 0 To ciNumberOfModuleInterlocks - 1
                    ' Writes both flags for each bit, with the memorized check in the second
                    ' position and the pending check third. Keep this order in line with the
                    ' helper's parameters. The table is refreshed once after all bits, not per
                    ' bit.
                    InterlocklistControl.f_WriteInterlockNotPendingNotMemorizedIntoInterlockList(liBit,
                                                                                               mod_Functions_CheckIfSpecificBitIsSet(lulMemorizedInterlocks, liBit),
                                                                                               mod_Functions_CheckIfSpecificBitIsSet(lulPendingInterlocks, liBit))
                Next

                'Refresh the table and its texts
                InterlocklistControl.RefreshInterlockList()


                'FSP005_InterlocksEnable
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP005_InterlocksEnable") Then

                ' Each bit of the enable mask is stored as the actual armed-by-jumper value of the
                ' interlock at that index. The list is then refreshed once.
                Dim lul_ModuleInterlocksEnableMask As UInt64 = Convert.ToUInt64(e.sData, 16)
                Dim liBit As Integer 'Counter variable

                For liBit = 0 To ciNumberOfModuleInterlocks - 1
                    InterlocklistControl.f_WriteInterlockArmedByHWJumperActualValueIntoInterlockList(liBit, mod_Functions_CheckIfSpecificBitIsSet(lul_ModuleInterlocksEnableMask, liBit))
                Next

                'Refresh the table and its texts
                InterlocklistControl.RefreshInterlockList()

                'FSP009_ModuleSerialNumber
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP009_ModuleSerialNumber") Then
                If Me.chk_EnvironmentLiveView.Checked = True Then
                    ' The extension module serial number is taken from characters 4 to 11 and the
                    ' module serial number from characters 16 to 23. A payload shorter than 24
                    ' characters makes Substring throw.
                    lbl_ExtensionModuleReadSN.Text = e.sData.Substring(4, 8)
                    lbl_ReadSN.Text = e.sData.Substring(16, 8)

                    ' The read serial numbers are compared as text with the expected textboxes.
                    ' Green means equal and red means different.
                    If lbl_ExtensionModuleReadSN.Text = tbo_ExpectedExtensionModuleSN.Text Then
                        lbl_ExtensionModuleReadSN.BackColor = ProjectWideConstants.cColorLightGreen
                    Else
                        lbl_ExtensionModuleReadSN.BackColor = ProjectWideConstants.cColorLightCoral
                    End If

                    If lbl_ReadSN.Text = tbo_ExpectedModule_SN.Text Then
                        lbl_ReadSN.BackColor = ProjectWideConstants.cColorLightGreen
                    Else
                        lbl_ReadSN.BackColor = ProjectWideConstants.cColorLightCoral
                    End If
                End If


                'FSP011_ModuleInterlocksMask_n
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP011_ModuleInterlocksMask_n") Then
                ' The payload holds three masks of 10 hex characters each (40 bits): enable,
                ' memorized capture mask and pending capture mask. The loop starts at bit 47, so
                ' bits 40 to 47 are never set in these values. Those entries are therefore written
                ' with enabled False and both capture flags True.
                Dim lulEnableMask As UInt64 = Convert.ToUInt64(e.sData.Substring(0, 10), 16)
                Dim lulMaskMask As UInt64 = Convert.ToUInt64(e.sData.Substring(10, 10), 16)
                Dim lulPendingMask As UInt64 = Convert.ToUInt64(e.sData.Substring(20, 10), 16)

                Dim liInterlockBit As Integer = 47

                'Decode the loopcounter in descending order to meet the example of the manual (start at index 47) 
                'This is not necessary but good for giving the user a more clear interlock table
                Do
                    ' Keep this order for each entry: set the index, read with -1, change the
                    ' three flags, then copy back. The copy writes the flags set between the read
                    ' and the copy.
                    InterlocklistControl.piInterlockBitIndex = liInterlockBit
                    InterlocklistControl.ReadInterlockDataFromInterlockList(-1)

                    InterlocklistControl.pbInterlockConditionallyEnabled = mod_Functions_CheckIfSpecificBitIsSet(lulEnableMask, liInterlockBit)
                    ' The capture flags are the inverse of the mask bits. A set mask bit means the
                    ' interlock is not captured.
                    InterlocklistControl.pbCaptureMemorizedInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(lulMaskMask, liInterlockBit)
                    InterlocklistControl.pbCapturePendingInterlock = Not mod_Functions_CheckIfSpecificBitIsSet(lulPendingMask, liInterlockBit)

                    InterlocklistControl.CopyInterlockIntoInterlockList()

                    liInterlockBit -= 1
                Loop Until liInterlockBit < 0


                'FSP050_SupplyMonitoring
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP050_SupplyMonitoring") Then
                ' Each supply is a signed 16-bit hex field scaled by a fixed factor. For example,
                ' "0CCD" is 3277 and gives 1.0001, shown as "1.00V", while "FFFF" is -1 and gives
                ' about -0.0003. The ±12 V fields are multiplied by a further 1.524. Characters 12
                ' to 15 are not used. The values are stored even with live view off, so the logger
                ' still receives them.
                dModuleAnalogPowerPos2_75V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(0, 4), 16) * 0.00030517578125) 'For more description see datasheet 7GA5xxxx in the chapter: Applied Mathematics / Data conversion or template
                dModuleAnalogPowerNeg12_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(4, 4), 16) * 0.00030517578125) * 1.524
                dModuleAnalogPowerPos12_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8, 4), 16) * 0.00030517578125) * 1.524
                dModuleDigitalPowerPos5_0V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(16, 4), 16) * 0.00030517578125)
                dModuleDigitalPowerPos3_3V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(20, 4), 16) * 0.00030517578125)
                dModuleDigitalPowerPos2_5V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(24, 4), 16) * 0.00030517578125)
                dModuleDigitalPowerPos1_2V = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(28, 4), 16) * 0.00030517578125)

                If Me.chk_EnvironmentLiveView.Checked = True Then
                    Me.lbl_ModuleAnalogPowerPos2_75V.Text = dModuleAnalogPowerPos2_75V.ToString("0.00") + "V"
                    ' Each label turns green inside its min/max constants and coral outside them.
                    lbl_ModuleAnalogPowerPos2_75V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos2_75V, cdMaxModuleAnalogPowerPos2_75V, cdMinModuleAnalogPowerPos2_75V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    Me.lbl_ModuleAnalogPowerNeg12_0V.Text = dModuleAnalogPowerNeg12_0V.ToString("0.00") + "V"
                    Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerNeg12_0V, cdMaxModuleAnalogPowerNeg12_0V, cdMinModuleAnalogPowerNeg12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    Me.lbl_ModuleAnalogPowerPos12_0V.Text = dModuleAnalogPowerPos12_0V.ToString("0.00") + "V"
                    Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleAnalogPowerPos12_0V, cdMaxModuleAnalogPowerPos12_0V, cdMinModuleAnalogPowerPos12_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    Me.lbl_ModuleDigitalPowerPos5_0V.Text = dModuleDigitalPowerPos5_0V.ToString("0.00") + "V"
                    Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos5_0V, cdMaxModuleDigitalPowerPos5_0V, cdMinModuleDigitalPowerPos5_0V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    Me.lbl_ModuleDigitalPowerPos3_3V.Text = dModuleDigitalPowerPos3_3V.ToString("0.00") + "V"
                    Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos3_3V, cdMaxModuleDigitalPowerPos3_3V, cdMinModuleDigitalPowerPos3_3V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    Me.lbl_ModuleDigitalPowerPos2_5V.Text = dModuleDigitalPowerPos2_5V.ToString("0.00") + "V"
                    Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos2_5V, cMaxModuleDigitalPowerPos2_5V, cdMinModuleDigitalPowerPos2_5V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)

                    Me.lbl_ModuleDigitalPowerPos1_2V.Text = dModuleDigitalPowerPos1_2V.ToString("0.00") + "V"
                    Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = mod_Functions_CheckValueSetColor(dModuleDigitalPowerPos1_2V, cdMaxModuleDigitalPowerPos1_2V, cdMinModuleDigitalPowerPos1_2V, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                End If

                'FSP051_PotiValues
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP051_PotiValues") Then
                ' Five channels of 8 hex characters each: the negative threshold at 8·n and the
                ' positive at 8·n+4. Channel index 4 has only a positive value. For example,
                ' "1000" is 4096 × 0.000335693359375 = 1.375 V. The values are stored regardless
                ' of live view.
                Dim liLoopCounter As Integer

                For liLoopCounter = 0 To 4
                    If liLoopCounter < 4 Then strctComparatorModule(liLoopCounter).dNegAdjustedThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8 * liLoopCounter, 4), 16) * 0.000335693359375) 'For more description see datasheet 7GA5xxxx in the chapter: Applied Mathematics / Data conversion or template
                    strctComparatorModule(liLoopCounter).dPosAdjustedThresholdValue = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8 * liLoopCounter + 4, 4), 16) * 0.000335693359375) 'For more description see datasheet 7GA5xxxx in the chapter: Applied Mathematics / Data conversion or template
                Next

                'Write values into the Labels:
                If Me.chk_EnvironmentLiveView.Checked = True Then
                    Dim liLoop_for_lbl_ComparatorModulePosThresholdSetValueX As Integer
                    ' Maps the set-value indexes 0 to 8 from the interlock list to labels. Even
                    ' indexes go to positive label i/2+1 and odd indexes to negative label
                    ' (i-1)/2+1. For example, index 6 goes to positive label 4 and index 5 to
                    ' negative label 3.
                    For liLoop_for_lbl_ComparatorModulePosThresholdSetValueX = 0 To 8
                        Select Case liLoop_for_lbl_ComparatorModulePosThresholdSetValueX
                            Case 0, 2, 4, 6, 8
                                CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" + Convert.ToInt32(liLoop_for_lbl_ComparatorModulePosThresholdSetValueX / 2 + 1).ToString("0")), Label).Text =
                                Me.InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(liLoop_for_lbl_ComparatorModulePosThresholdSetValueX).ToString("0.00") + "V" 'Indexes [0, 2, 4, 6, 8]
                            Case 1, 3, 5, 7
                                CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" + Convert.ToInt32((liLoop_for_lbl_ComparatorModulePosThresholdSetValueX - 1) / 2 + 1).ToString("0")), Label).Text =
                                Me.InterlocklistControl.f_dReadInterlockComparatorThresholdSetValueFromInterlockList(liLoop_for_lbl_ComparatorModulePosThresholdSetValueX).ToString("0.00") + "V" 'Indexes [1, 3, 5, 7]
                        End Select
                    Next

                    'CheckValuesAndSetColor of lbl_ComparatorModulePosThresholdValue1 and lbl_ComparatorModuleNegThresholdValue1
                    Dim liLoopCounter_lbl_ComparatorModulePosThresholdValue As Integer
                    ' Colours each measured threshold against a tolerance band computed from the
                    ' set value parsed back out of the label written just above and the tolerance
                    ' band textbox. The set-value loop must therefore run first. Channel 5 gets
                    ' only the positive comparison because it has no negative labels.
                    For liLoopCounter_lbl_ComparatorModulePosThresholdValue = 0 To 4
                        If liLoopCounter_lbl_ComparatorModulePosThresholdValue < 4 Then
                            CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" + (liLoopCounter_lbl_ComparatorModulePosThresholdValue + 1).ToString("0")), Label).Text = strctComparatorModule(liLoopCounter_lbl_ComparatorModulePosThresholdValue).dNegAdjustedThresholdValue.ToString("0.00") + "V"
                            CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" + (liLoopCounter_lbl_ComparatorModulePosThresholdValue + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(strctComparatorModule(liLoopCounter_lbl_ComparatorModulePosThresholdValue).dNegAdjustedThresholdValue,
                                                                                                                                                                                                                                         CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" + (liLoopCounter_lbl_ComparatorModulePosThresholdValue + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), False),
                                                                                                                                                                                                                                         CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" + (liLoopCounter_lbl_ComparatorModulePosThresholdValue + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), True),
                                                                                                                                                                                                                                         ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        End If
                        CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (liLoopCounter_lbl_ComparatorModulePosThresholdValue + 1).ToString("0")), Label).Text = strctComparatorModule(liLoopCounter_lbl_ComparatorModulePosThresholdValue).dPosAdjustedThresholdValue.ToString("0.00") + "V"
                        CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (liLoopCounter_lbl_ComparatorModulePosThresholdValue + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(strctComparatorModule(liLoopCounter_lbl_ComparatorModulePosThresholdValue).dPosAdjustedThresholdValue,
                                                                                                                                                                                                                                         CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" + (liLoopCounter_lbl_ComparatorModulePosThresholdValue + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), False),
                                                                                                                                                                                                                                         CalcToleranceBandOfAccuracy(mod_Convert_StringToDouble(CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" + (liLoopCounter_lbl_ComparatorModulePosThresholdValue + 1).ToString("0")), Label).Text), mod_Convert_StringToDouble(tbo_FieldToleranceBand.Text), True),
                                                                                                                                                                                                                                         ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                    Next
                End If

                ' With the interlock list in live view, the measured thresholds go into list
                ' entries 0 to 8. Even entries get channel i/2 positive and odd entries get
                ' channel (i-1)/2 negative. For example, entry 7 gets channel 3 negative. Entries
                ' from 9 upward are skipped by the Select.
                If Me.InterlocklistControl.pbchk_LiveView_Checked = True Then
                    Dim lilooploopcounter As Integer
                    For lilooploopcounter = 0 To ciNumberOfModuleInterlocks - 1
                        Select Case lilooploopcounter
                            Case 0, 2, 4, 6, 8
                                Call Me.InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(lilooploopcounter, strctComparatorModule(Convert.ToInt32(lilooploopcounter / 2)).dPosAdjustedThresholdValue)
                            Case 1, 3, 5, 7
                                Call Me.InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(lilooploopcounter, strctComparatorModule(Convert.ToInt32((lilooploopcounter - 1) / 2)).dNegAdjustedThresholdValue)
                        End Select
                    Next
                    Call Me.InterlocklistControl.RefreshInterlockList()

                End If

                'FSP052_ComparatorValues
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP052_ComparatorValues") Then

                ' Five channels of 8 hex characters: the filtered value at 8·n and the direct
                ' value at 8·n+4, scaled as in FSP051. The values are stored in
                ' strctComparatorModule only inside this live-view block. The logger therefore
                ' keeps the last stored values while live view is off.
                If Me.chk_EnvironmentLiveView.Checked = True Then
                    Dim dTemp As Double

                    Dim liLoopCounter As Integer

                    For liLoopCounter = 0 To 4
                        dTemp = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8 * liLoopCounter, 4), 16) * 0.000335693359375) 'For more description see datasheet 7GA5xxxx in the chapter: Applied Mathematics / Data conversion or template
                        CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" + (liLoopCounter + 1).ToString("0")), Label).Text = dTemp.ToString("0.00") + "V"
                        Me.strctComparatorModule(liLoopCounter).dFilteredMeasuredValue = dTemp
                        If liLoopCounter < 4 Then
                            ' Channels 1 to 4 are coloured against the measured positive and
                            ' negative thresholds parsed from their labels. These labels are
                            ' written by the FSP051 branch, so the result depends on the last
                            ' FSP051 reply shown.
                            CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" + (liLoopCounter + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTemp,
                                                                                                                                                                                                           mod_Convert_StringToDouble(CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (liLoopCounter + 1).ToString("0")), Label).Text),
                                                                                                                                                                                                           mod_Convert_StringToDouble(CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" + (liLoopCounter + 1).ToString("0")), Label).Text),
                                                                                                                                                                                                           ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        Else
                            ' Channel 5 has no negative threshold label, so the fixed lower bound
                            ' -11 is used together with its measured positive threshold.
                            CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" + (liLoopCounter + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTemp,
                                                                                                                                                                                          mod_Convert_StringToDouble(CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (liLoopCounter + 1).ToString("0")), Label).Text),
                                                                                                                                                                                         -11, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        End If

                        dTemp = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(8 * liLoopCounter + 4, 4), 16) * 0.000335693359375) 'For more description see datasheet 7GA5xxxx in the chapter: Applied Mathematics / Data conversion or template
                        CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" + (liLoopCounter + 1).ToString("0")), Label).Text = dTemp.ToString("0.00") + "V"
                        Me.strctComparatorModule(liLoopCounter).dDirectMeasuredValue = dTemp
                        If liLoopCounter < 4 Then
                            CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" + (liLoopCounter + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTemp,
                                                                                                                                                                                                                mod_Convert_StringToDouble(CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (liLoopCounter + 1).ToString("0")), Label).Text),
                                                                                                                                                                                                                mod_Convert_StringToDouble(CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" + (liLoopCounter + 1).ToString("0")), Label).Text),
                                                                                                                                                                                                                ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        Else
                            CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" + (liLoopCounter + 1).ToString("0")), Label).BackColor = mod_Functions_CheckValueSetColor(dTemp,
                                                                                                           mod_Convert_StringToDouble(CType(Me.tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + (liLoopCounter + 1).ToString("0")), Label).Text),
                                                                                                          -11, ProjectWideConstants.cColorLightCoral, ProjectWideConstants.cColorLightGreen)
                        End If
                    Next
                End If


                'FSP069_MuxBalanceCtrl
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP069_MuxBalanceCtrl") Then
                ' Each value is a 24-bit hex field. Appending "00" places it in the top three
                ' bytes of an Int32, so the field's top bit becomes the sign. For example,
                ' "800000" becomes "80000000", which is -2147483648 before scaling. The fields
                ' arrive in the order 2_2, 2_1, 1_2, 1_1.
                MuxControlBalanceCtrl_2_2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                MuxControlBalanceCtrl_2_1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) + "00", 16))

                MuxControlBalanceCtrl_1_2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) + "00", 16))
                MuxControlBalanceCtrl_1_1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) + "00", 16))

                ' The values are always stored, but the controls only redraw while controller live
                ' view is on.
                If chk_ControllerLiveView.Checked = True Then
                    MuxControlBalanceCtrl_2_2.chk_ExpandControl_DoWork()
                    MuxControlBalanceCtrl_2_1.chk_ExpandControl_DoWork()
                    MuxControlBalanceCtrl_1_2.chk_ExpandControl_DoWork()
                    MuxControlBalanceCtrl_1_1.chk_ExpandControl_DoWork()
                End If

                'FSP079_Controller_1_Values
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP079_Controller_1_Values") Then
                PiControllerControl1.pdPI_Out_PI_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                PiControllerControl1.pdPI_Out_I_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) + "00", 16))
                PiControllerControl1.pdPI_Out_P_Value = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) + "00", 16))

                DifferenceMultiplierControl1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) + "00", 16))

                ' Index 1 holds the field at character 24 and index 0 the field at 30.
                ' DataLogger_Fill reads index 0 as "Controller SetValue" and index 1 as
                ' "Controller ActualValue".
                Me.dBalanceAdderXOut(1) = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(24, 6) + "00", 16))
                Me.dBalanceAdderXOut(0) = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(30, 6) + "00", 16))

                If chk_ControllerLiveView.Checked = True Then
                    PiControllerControl1.chk_ExpandControl_DoWork()
                    DifferenceMultiplierControl1.chk_ExpandControl_DoWork()

                    lbl_balanceAdder2_out.Text = dBalanceAdderXOut(1).ToString("0.00") + "V"
                    lbl_balanceAdder1_out.Text = dBalanceAdderXOut(0).ToString("0.00") + "V"
                End If

                'FSP089_Adders_Values
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP089_Adders_Values") Then

                ' The FSP089 layout, each field 6 hex characters: adder 2 sum at 0, mux 2_2 at 6,
                ' mux 2_1 at 12, adder 1 sum at 18, mux 1_2 at 24 and mux 1_1 at 30. Array index 1
                ' is adder 2 and index 0 is adder 1.
                Me.dAdderXSumOut(1) = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(0, 6) + "00", 16))
                Me.dAdderXSumOut(0) = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(18, 6) + "00", 16))

                MuxControlAdder2_2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(6, 6) + "00", 16))
                MuxControlAdder2_1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(12, 6) + "00", 16))

                MuxControlAdder1_2.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(24, 6) + "00", 16))
                MuxControlAdder1_1.pdValueToBeShownInLiveView = mod_Convert_IntegerToDouble32BitScale(Convert.ToInt32(e.sData.Substring(30, 6) + "00", 16))

                ' The sums and mux values are stored always, but shown only with controller live
                ' view on.
                If chk_ControllerLiveView.Checked = True Then
                    lbl_Adder2SumOut.Text = dAdderXSumOut(1).ToString("0.00") + "V"
                    MuxControlAdder2_2.chk_ExpandControl_DoWork()
                    MuxControlAdder2_1.chk_ExpandControl_DoWork()

                    lbl_Adder1SumOut.Text = dAdderXSumOut(0).ToString("0.00") + "V"
                    MuxControlAdder1_2.chk_ExpandControl_DoWork()
                    MuxControlAdder1_1.chk_ExpandControl_DoWork()
                End If

                'FSP096_ExtSPI_ID
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP096_ExtSPI_ID") Then
                'Only do the next steps if this program is not currently loading
                If (ProjectWideVariables.iStatusFlags_ReadingMDS And 64) <> 0 Then

                    Dim liChannel As Integer
                    Dim liIndexOfTabpageAndSPIHub As Integer
                    Dim lsSPIID As String
                    Dim liModuleIndex, liModuleVersion As Integer

                    For liChannel = 1 To 4
                        liIndexOfTabpageAndSPIHub = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" + liChannel.ToString) 'Get the correct index of SPI hub dependent on the configuration of PB06
                        ' Each channel has a 12-character ID, in reverse order: channel 1 at
                        ' character 36 and channel 4 at 0. The first byte is the module index and
                        ' the second the version. For example, "02…" selects item 3, "SPI Mains
                        ' Sync Module". Only channels that the last FSP106 reply marked as
                        ' available are updated.
                        lsSPIID = e.sData.Substring((4 - liChannel) * 12, 12)
                        liModuleIndex = Convert.ToInt32(lsSPIID.Substring(0, 2), 16)
                        liModuleVersion = Convert.ToInt32(lsSPIID.Substring(2, 2), 16)
                        If Me.bArraySPIModuleAvailable(liChannel - 1) = True Then
                            ' The +1 skips the "undefined" item added at Load. The background is
                            ' set to the unchanged colour because the value now matches the
                            ' module.
                            CType(Me.tabctl_FunctionalityCollection.TabPages(liIndexOfTabpageAndSPIHub).Controls("cbo_SelectConnectedModule_SPI_CH" + liChannel.ToString("0")), ComboBox).SelectedIndex = liModuleIndex + 1
                            CType(Me.tabctl_FunctionalityCollection.TabPages(liIndexOfTabpageAndSPIHub).Controls("cbo_SelectConnectedModule_SPI_CH" + liChannel.ToString("0")), ComboBox).BackColor = ProjectWideConstants.cColorBackUnchanged

                            CType(Me.tabctl_FunctionalityCollection.TabPages(liIndexOfTabpageAndSPIHub).Controls("cbo_ModuleVersion_SPI_CH" + liChannel.ToString("0")), ComboBox).SelectedIndex = liModuleVersion
                            CType(Me.tabctl_FunctionalityCollection.TabPages(liIndexOfTabpageAndSPIHub).Controls("cbo_ModuleVersion_SPI_CH" + liChannel.ToString("0")), ComboBox).BackColor = ProjectWideConstants.cColorBackUnchanged
                        End If
                    Next
                End If

                'FSP100_WaterFlow_TimePeriodeBetweenTwoPulses_in_us
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP100_WaterFlow_TimePeriodeBetweenTwoPulses_in_us") Then
                'Declare the required variables for calculating the values
                Dim lsIDValue As String 'Variable used to store the current string to be decoded
                ' The on-board channels use characters 20 (control 01) and 16 (control 02). The
                ' hub modules on channels 1 and 2 use position 12 − (m·4·(m−1) + adc·4), which
                ' gives 12 and 8 for m=1 and 4 and 0 for m=2, stored at index m·2+adc (2 to 5).
                ' Each 4-character field is a pulse period converted to a flow by the matching
                ' control. Slots with no hub control stay 0.0.
                Dim ldWaterflowTimeBetweenTwoPulses As Long 'Variable used to store the current water flow measurement time
                'Declare the array used to store the values for calculating the overall flow sum
                Dim dThresholdValues(5) As Double

                'Start of calculating the Water flow of the collectors connected to the Icm 7.0 module
                For liLoopCounter As Integer = 0 To 1

                    'Create the lsIDValue-string, which will be used to store and decode the width value of the pulse time from FSP100
                    lsIDValue = e.sData.Substring((1 - liLoopCounter) * 4 + 16, 4) 'Depending on the channel, the starting index of the string has to be shifted
                    'Calculate the ldWaterflowTimeBetweenTwoPulses from the lsIDValue-string
                    ldWaterflowTimeBetweenTwoPulses = Convert.ToInt64(lsIDValue, 16)

                    'Calculate and store the value of the waterflow in liters
                    dThresholdValues(liLoopCounter) = CType(Me.tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" + (liLoopCounter + 1).ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).f_dCalcFlowValueInLiters(ldWaterflowTimeBetweenTwoPulses)
                    'Expand and update the channels values
                    If Me.chk_WaterFlowLiveView.Checked = True Then
                        ' The flow is always computed, but shown in the control only with water
                        ' flow live view on. DataLogger_Fill reads this property, so the logged
                        ' water flow is updated only while live view is on.
                        CType(Me.tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" + (liLoopCounter + 1).ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).pdValueToBeShownInLiveView = dThresholdValues(liLoopCounter)
                        CType(Me.tabpg_WaterFlowConfiguration.Controls("WaterMeasurementControl" + (liLoopCounter + 1).ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).chk_ExpandControl_DoWork()
                    End If
                Next

                'Start of calculating the Water flow of the collectors connected to the Icm 3.0 module and the Icm 7.1 Hub
                For liSPIModule As Integer = 1 To 2
                    'Get the correct index of SPI hub dependent on the configuration of PB06
                    Dim liIndexOfTabpageAndSPIHub As Integer = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" + liSPIModule.ToString())

                    'Loop through all controls of the SPI hub tab page which are a uc_SPI_IO_Extension_Module_00_00
                    For Each item In Me.tabctl_FunctionalityCollection.TabPages(liIndexOfTabpageAndSPIHub).Controls.OfType(Of uc_SPI_IO_Extension_Module_00_00)()

                        'Only evaluate the control if it is an uc_SPI_IO_Extension_Module_00_00
                        If TypeOf item Is uc_SPI_IO_Extension_Module_00_00 Then

                            'Loop for decoding all ADC values (2) belonging to a ADC module
                            For liADC As Integer = 0 To 1

                                'Create the liIndexOfValuePosition-variable, which will be used to decode the start position of the string
                                Dim liIndexOfValuePosition As Integer = 12 - (liSPIModule * 4 * (liSPIModule - 1) + liADC * 4)

                                'Create the lsIDValue-string, which will be used to store and decode the width value of the pulse time from FSP100
                                lsIDValue = e.sData.Substring(liIndexOfValuePosition, 4)
                                'Calculate the ldWaterflowTimeBetweenTwoPulses from the lsIDValue-string
                                ldWaterflowTimeBetweenTwoPulses = Convert.ToInt64(lsIDValue, 16)

                                'Calculate and store the value of the waterflow in liters
                                dThresholdValues(liSPIModule * 2 + liADC) = CType(item.Controls("WaterMeasurementControl" + (liADC + 1).ToString("00")), ACU_Controls.WaterMeasurementControl_7_0).f_dCalcFlowValueInLiters(ldWaterflowTimeBetweenTwoPulses)

                            Next

                        End If
                    Next
                Next

                'Write the water flow values into the interlock list
                If Me.InterlocklistControl.pbchk_LiveView_Checked = True Then
                    Dim liFlowNo As Integer = 0
                    'Loop for writing the Waterflows into the interlock indexes they belong to
                    For liCurrentValueToBeEvaluated As Integer = 0 To ciNumberOfModuleInterlocks - 1
                        Select Case liCurrentValueToBeEvaluated
                            ' Flow slots 0 to 5 go in order to interlock entries 28, 29, 36, 37,
                            ' 38 and 39. For example, hub channel 2 ADC 1 (slot 5) goes to entry
                            ' 39. liFlowNo counts only the matched entries, so the order of these
                            ' case values sets the mapping.
                            Case 28, 29, 36 To 39 'Indexes of the water flows of the Icm 7.0 module and of the ADC channels connected to the water flow collectors
                                Call Me.InterlocklistControl.f_WriteComparatorActualValuesIntoInterlockList(liCurrentValueToBeEvaluated, dThresholdValues(liFlowNo))
                                liFlowNo += 1
                        End Select

                    Next
                    ' One refresh after all six entries are written.
                    Call Me.InterlocklistControl.RefreshInterlockList()
                End If

                ' Decode the datagram with FSP101
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP101_WaterFlow_ValidTimeConfig") Then

                ' Uses the reply to send each hub ADC module its thresholds once. The last
                ' character of the module's control name picks which 8-character block is zeroed.
                ' For example, for a 24-character payload, "2" keeps characters 8 to 23 behind
                ' eight zeros, and "1" zeroes characters 8 to 15.
                Dim lsFSP101String As String = e.sData

                For Each myItem In Me.uc_SPI_IO_Hub_AdministrationListAboutConnectedModules

                    If TypeOf myItem Is uc_SPI_ADC_Module_03_00 Then
                        Dim myUCSPI_ADC_Module_03_00 As New uc_SPI_ADC_Module_03_00
                        myUCSPI_ADC_Module_03_00 = CType(myItem, uc_SPI_ADC_Module_03_00)
                        'Only write the interlocks in the parameter collection of the selected ADC module
                        If Not myUCSPI_ADC_Module_03_00.bFSP101InitializationDone Then
                            ' Takes the last character of the control name as a number. For
                            ' example, a name ending in "2" gives 2. A non-digit there makes the
                            ' conversion throw.
                            Dim iWhichADCModuleFromHub As Integer = Convert.ToInt32(mod_Functions_StringRight(myUCSPI_ADC_Module_03_00.Name, 1))

                            Select Case iWhichADCModuleFromHub
                                Case 2
                                    lsFSP101String = "00000000" + lsFSP101String.Substring(8, 16)
                                Case 1
                                    lsFSP101String = lsFSP101String.Substring(0, 8) + "00000000" + lsFSP101String.Substring(16, 8)
                            End Select

                            'Only update the values of channel one and two from the selected hub (ADC Module 0 and 1)
                            If iWhichADCModuleFromHub > 0 And iWhichADCModuleFromHub < 3 Then
                                ' Written only for modules 1 and 2. The flag then stops later
                                ' FSP101 replies from writing again, while other numbers stay
                                ' unflagged and are checked again on each reply.
                                mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP101_WaterFlow_Thresholds", lsFSP101String)
                                myUCSPI_ADC_Module_03_00.bFSP101InitializationDone = True
                            End If

                        End If
                    End If
                Next


                'FSP106_ExtSPI_Status
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP106_ExtSPI_Status") Then

                'Only do the next steps if this program is not currently loading
                If (ProjectWideVariables.iStatusFlags_ReadingMDS And 64) <> 0 Then

                    ' Bit 16 set means no hub. Bits 8 to 11 belong to channels 1 to 4, and a set
                    ' bit means nothing is connected. For example, 0xA00 sets bits 9 and 11, so
                    ' channels 2 and 4 show "no connection" and channels 1 and 3 are marked
                    ' available.
                    Dim llStatusBits As ULong = Convert.ToUInt64(e.sData, 16)
                    Dim bScanPeripherials As Boolean = False

                    If mod_Functions_CheckIfSpecificBitIsSet(llStatusBits, 16) = False Then 'If hub is connected do:
                        For liLoopCounter As Integer = 1 To 4
                            Dim liIndexOfTabpageAndSPIHubCH As Integer = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" + liLoopCounter.ToString)
                            If mod_Functions_CheckIfSpecificBitIsSet(llStatusBits, liLoopCounter + 7) = True Then 'Check if any status of the connected slaves has changed
                                CType(Me.tabctl_FunctionalityCollection.TabPages((liIndexOfTabpageAndSPIHubCH)).Controls("lbl_ConnectionStatus_SPI_CH" + liLoopCounter.ToString("0")), Label).Text = "No connection status available"
                                CType(Me.tabctl_FunctionalityCollection.TabPages((liIndexOfTabpageAndSPIHubCH)).Controls("lbl_ConnectionStatus_SPI_CH" + liLoopCounter.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightCoral

                                'No SPI module has been connected to channel x
                                Me.bArraySPIModuleAvailable(liLoopCounter - 1) = False

                            Else
                                CType(Me.tabctl_FunctionalityCollection.TabPages((liIndexOfTabpageAndSPIHubCH)).Controls("lbl_ConnectionStatus_SPI_CH" + liLoopCounter.ToString("0")), Label).Text = "An unidentifiable module is connected to this SPI hub channel"
                                CType(Me.tabctl_FunctionalityCollection.TabPages((liIndexOfTabpageAndSPIHubCH)).Controls("lbl_ConnectionStatus_SPI_CH" + liLoopCounter.ToString("0")), Label).BackColor = ProjectWideConstants.cColorLightYellow

                                'A module is connected to SPI hub channel x. It will be analyzed in the next step and the simulation files set
                                Me.bArraySPIModuleAvailable(liLoopCounter - 1) = True
                                bScanPeripherials = True
                            End If
                        Next

                        ' If at least one channel has a module, the IDs are requested with FSP096,
                        ' but not while a file is loading. The FSP096 reply then fills the combo
                        ' boxes for the available channels.
                        If bScanPeripherials = True Then
                            If ProjectWideVariables.bCurrentlyLoadingFile = False Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP096_ExtSPI_ID", "")
                            End If
                        End If
                    Else 'Clear all SPI information from interface since no SPI-Hub has been configured in PB06:
                        ' Without a hub, all four channel labels are repainted blue-grey.
                        ' bArraySPIModuleAvailable is not changed in this branch.
                        For liLoopCounter As Integer = 1 To 4
                            Dim liIndexOfTabpageAndSPIHubCH As Integer = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" + liLoopCounter.ToString)
                            CType(Me.tabctl_FunctionalityCollection.TabPages(liIndexOfTabpageAndSPIHubCH).Controls("lbl_ConnectionStatus_SPI_CH" + liLoopCounter.ToString("0")), Label).Text = "No SPI Hub available"
                            CType(Me.tabctl_FunctionalityCollection.TabPages(liIndexOfTabpageAndSPIHubCH).Controls("lbl_ConnectionStatus_SPI_CH" + liLoopCounter.ToString("0")), Label).BackColor = Color.FromArgb(211, 225, 250)
                        Next
                    End If
                End If

                'FSP123_ICM_OnBoard_ADC_ScaledValues
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP123_ICM_OnBoard_ADC_ScaledValues") Then
                ' Four signed 16-bit fields, scaled like the comparator values and shown in
                ' reverse order: the first field goes to averaged label 4 and the last to label 1.
                ' For example, "2000" is 8192 × 0.000335693359375 = 2.75, shown as "2.75V".
                If Me.chk_EnvironmentLiveView.Checked = True Then
                    'Get the index of the tab which is used to show the current 4 ADC values of the Icm 7.1.
                    Dim iIndexOfTabPageEnvironment As Integer = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_EnvironmentData")
                    'Decode the 4 ADC values which are transmitted by FSP123
                    For liCounter As Integer = 0 To 3
                        'Create a double variable and assign the decoded value of the string which is used to trasmit the value
                        Dim dOnBoardADCValue As Double = Convert.ToDouble(Convert.ToInt16(e.sData.Substring(liCounter * 4, 4), 16) * 0.000335693359375)
                        'Create a string variable used to write the value to the according control
                        Dim sText As String = dOnBoardADCValue.ToString("0.00") + "V"
                        'Show the value of the ADCs in the specific Label for the ADC channel
                        CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPageEnvironment).Controls("lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged" + (4 - liCounter).ToString("0")), Label).Text = sText
                    Next liCounter
                End If

                'FSP124_OnBoard_ADCUserOffset
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP124_OnBoard_ADCUserOffset") Then
                'Get the index of the tab which holds the user define offset for the Icm 7.1.
                Dim iIndexOfTabPageEnvironment As Integer = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_EnvironmentData")
                'Decode the 4 ADC user defined offset values which are transmitted by FSP124
                For liCounter As Integer = 1 To 4
                    'Create a long variable and assign the decoded value of the string which is used to trasmit the value
                    Dim lOnBoardADCUserOffsetInSignedInt16 As Long = Convert.ToInt64(Convert.ToInt16(e.sData.Substring(12 - ((liCounter - 1) * 4), 4), 16))
                    'Create a double variable and assign the decoded value of the string which transmitted the value
                    Dim dOnBoardADCUserOffsetInDouble As Double = Convert.ToDouble(lOnBoardADCUserOffsetInSignedInt16)
                    'Calculate the decoded value of the string which is used to trasmit the value in Volts (V)
                    Dim dOnBoardADCUserOffsetValue As Double = dOnBoardADCUserOffsetInDouble * 0.000335693359375
                    'Show the value of the ADC user defined offset in the specific TextBox for the ADC channel
                    CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPageEnvironment).Controls("tbo_OnBoardADC_UserOffsetCH" + liCounter.ToString("0")), TextBox).Text = dOnBoardADCUserOffsetValue.ToString("0.0000")
                Next

                'FSP125_OnBoard_ADCUserGain
            ElseIf liFSPIndex = mod_Convert_FSPStringIntoInteger("FSP125_OnBoard_ADCUserGain") Then
                'Get the index of the tab which holds the user define gain for the Icm 7.1.
                Dim iIndexOfTabPageEnvironment As Integer = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_EnvironmentData")
                'Decode the 4 ADC user defined gain values which are transmitted by FSP125
                For liCounter As Integer = 1 To 4
                    'Create a long variable and assign the decoded value of the string which is used to trasmit the value
                    Dim lOnBoardADCUserGainInUnsignedInt16 As Long = Convert.ToInt64(e.sData.Substring(12 - ((liCounter - 1) * 4), 4), 16)
                    'Create a double variable and assign the decoded value of the string which transmitted the value
                    Dim dOnBoardADCUserGainInDouble As Double = Convert.ToDouble(lOnBoardADCUserGainInUnsignedInt16)
                    'Calculate the gain factor from the decoded value
                    Dim dOnBoardADCUserGainValue As Double = dOnBoardADCUserGainInDouble / 16384
                    'Show the value of the ADC user defined gain in the specific TextBox for the ADC channel
                    CType(Me.tabctl_FunctionalityCollection.TabPages(iIndexOfTabPageEnvironment).Controls("tbo_OnBoardADC_UserGainCH" + liCounter.ToString("0")), TextBox).Text = dOnBoardADCUserGainValue.ToString("0.0000")
                Next
            End If

            '#############################################################################################################
            '
            '  End of recurring datagrams (produced via module internal task -> called periodically)
            '
            '#############################################################################################################
        End If

        'LOG TAB: Data Logger:
        'This sub stores the current value of each datapoint of the module into a csv file. 
        DataLogger_Fill()
    End Sub

    ''' <summary>
    ''' Copies the latest decoded values into each logger slot owned by this form, together with
    ''' unit and display format. The channel names must match exactly here, while
    ''' DataLogger_RecordData only checks substrings. A new channel name therefore has to fit both.
    ''' Unknown names leave the slot unchanged.
    ''' </summary>
    Private Sub DataLogger_Fill()

        'Auflistung aller Istwerte zum Einspeisen in die Datalogger Klasse
        '--------------------------------------------------------------

        Dim iLoopParam As Integer

        ' The same fixed 20 logger slots as in DataLogger_RecordData.
        For iLoopParam = 1 To 20

            ' The same ownership test as in DataLogger_RecordData: the slot is in use and this
            ' form's name contains its owner string.
            If mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).bDLChannelInUse = True And Me.Name.Contains(mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelInUseByThisForm) Then

                Select Case mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLCurrentChannelName

                    ' The supply values come from the FSP050 branch, which stores them even with
                    ' live view off.
                    Case "+1,2V supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dModuleDigitalPowerPos1_2V
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.00"
                    Case "+2,5V supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dModuleDigitalPowerPos2_5V
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.00"
                    Case "+3,3V supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dModuleDigitalPowerPos3_3V
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.00"
                    Case "+5,0V supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dModuleDigitalPowerPos5_0V
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.00"
                    Case "+12,0V supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dModuleAnalogPowerPos12_0V
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.00"
                    Case "-12,0V supply"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dModuleAnalogPowerNeg12_0V
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.00"
                    Case "+2,75 supply (Vref)"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dModuleAnalogPowerPos2_75V
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.00"
                    ' The threshold values come from the FSP051 branch. Channel 5 (index 4) exists
                    ' only as a positive threshold.
                    Case "Comp. CH1 tresh. value pos."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(0).dPosAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 tresh. value pos."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(1).dPosAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 tresh. value pos."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(2).dPosAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 tresh. value pos."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(3).dPosAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH5 tresh. value pos."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(4).dPosAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH1 tresh. value neg."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(0).dNegAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 tresh. value neg."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(1).dNegAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 tresh. value neg."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(2).dNegAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 tresh. value neg."
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(3).dNegAdjustedThresholdValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    ' The raw and filtered values are stored only while environment live view is
                    ' on, so these slots keep the last stored value otherwise.
                    Case "Comp. CH1 raw value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(0).dDirectMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 raw value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(1).dDirectMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 raw value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(2).dDirectMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 raw value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(3).dDirectMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH5 raw value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(4).dDirectMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH1 filtered value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(0).dFilteredMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH2 filtered value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(1).dFilteredMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH3 filtered value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(2).dFilteredMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH4 filtered value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(3).dFilteredMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Comp. CH5 filtered value"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = strctComparatorModule(4).dFilteredMeasuredValue
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    ' These take the value held by each mux control, which the FSP069 branch sets
                    ' on every reply.
                    Case "MuxControlBalanceCtrl_1_1"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = MuxControlBalanceCtrl_1_1.pdValueToBeShownInLiveView
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "MuxControlBalanceCtrl_1_2"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = MuxControlBalanceCtrl_1_2.pdValueToBeShownInLiveView
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "MuxControlBalanceCtrl_2_1"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = MuxControlBalanceCtrl_2_1.pdValueToBeShownInLiveView
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "MuxControlBalanceCtrl_2_2"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = MuxControlBalanceCtrl_2_2.pdValueToBeShownInLiveView
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    ' All the controller values come from the FSP079 branch.
                    Case "Controller SetValueDeviation"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = DifferenceMultiplierControl1.pdValueToBeShownInLiveView
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Controller P_Output"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_P_Value
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Controller I_Output"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_I_Value
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Controller PI_Output"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = PiControllerControl1.pdPI_Out_PI_Value
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    ' The set value is balance adder index 0 (character 30 of FSP079), and the
                    ' actual value below is index 1 (character 24), logged with four decimals.
                    Case "Controller SetValue"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dBalanceAdderXOut(0)
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Controller ActualValue"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dBalanceAdderXOut(1)
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.0000"
                    ' Index 0 is adder 1 (character 18 of FSP089) and index 1 is adder 2
                    ' (character 0).
                    Case "Adder 1 SumOut"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dAdderXSumOut(0)
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    Case "Adder 2 SumOut"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = dAdderXSumOut(1)
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "V"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.000"
                    ' These read the control's live-view value, which the FSP100 branch sets only
                    ' while water flow live view is on. Only the two on-board channels are logged.
                    Case "Waterflow 1"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = WaterMeasurementControl01.pdValueToBeShownInLiveView
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "l/min"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.0"
                    Case "Waterflow 2"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).dDLCurrentChannelValue = WaterMeasurementControl02.pdValueToBeShownInLiveView
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelUnit = "l/min"
                        mod_Variables.FriendGlobal_strctDataLogger(iLoopParam).sDLChannelValueFormat = "0.0"
                End Select

            End If

        Next

    End Sub
#End Region
End Class
End Namespace
