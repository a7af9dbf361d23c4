' Makes this test-facility form act as the interface to one module at a USI and module position,
' which it decodes from its own name on Load. The interface members report interlock state and
' names from InterlocklistControl, and SendModuleParameters queues a fixed sequence of write
' requests into the USB send buffer. Load decodes the position before anything that uses
' strctModulePosition, sets defaults, then subscribes to events and starts the timer. Each timer
' tick queues read requests for the selected tab. A user close only minimizes the form unless
' FriendGlobal_bReallyCloseTheFormDontMinimizeIt is set, and only that real close unsubscribes the
' handlers.
Namespace Power_Config_Advanced
Partial Class frm_NC_TestFacility_7_1
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

    ''' <summary>
    ''' Builds one string per interlock that is pending or memorized, scanning all
    ''' ciNumberOfModuleInterlocks slots of InterlocklistControl; an empty list means none is
    ''' active.
    ''' </summary>
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            Dim lst_AllCurrentlyPendingOrMemorizedInterlocks As New List(Of String)
            Dim iInterlockNr As Integer

            ' This only places an FSP004 read request in the send buffer; the loop below reads the
            ' data InterlocklistControl already holds.
            mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "") ' Update the interlock status.

            For iInterlockNr = 0 To ciNumberOfModuleInterlocks - 1
                ' ReadInterlockDataFromInterlockList loads slot iInterlockNr into the control's
                ' pb/pi/ps properties that the next lines read, so it must come first.
                InterlocklistControl.ReadInterlockDataFromInterlockList(iInterlockNr)
                ' The flags are negative ("not pending", "not memorized"), so an interlock is
                ' listed when either flag is False.
                If Not InterlocklistControl.pbInterlockNotPending Or Not InterlocklistControl.pbInterlockNotMemorized Then
                    ' Example: interlock 7 at USI 3, module 12, type 5, pending and not memorized
                    ' gives "Interlock007USI03Module12Type005Pending0Memorized1Name…"; the digits
                    ' are the not-flags, so "Pending0" means pending, and Convert.ToInt32 turns
                    ' True into 1.
                    lst_AllCurrentlyPendingOrMemorizedInterlocks.Add("Interlock" & iInterlockNr.ToString("000") & _
                                                                      "USI" & strctModulePosition.iUSINr.ToString("00") & _
                                                                      "Module" & strctModulePosition.iModuleNr.ToString("00") & _
                                                                      "Type" & InterlocklistControl.piInterlockType.ToString("000") & _
                                                                      "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") & _
                                                                      "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") & _
                                                                      "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next iInterlockNr

            Return lst_AllCurrentlyPendingOrMemorizedInterlocks
        End Get
    End Property

    ''' <summary>
    ''' Queries the stored interlock list by bit index; no read request is queued here.
    ''' </summary>
    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function
    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function

    ''' <summary>
    ''' Returns the display name of every interlock slot, with the list index equal to the interlock
    ''' number.
    ''' </summary>
    Public ReadOnly Property plst_AllInterlockTexts() As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim lst_AllInterlockTexts As New List(Of String)
            Dim iInterlockNr As Integer

            For iInterlockNr = 0 To ciNumberOfModuleInterlocks - 1
                lst_AllInterlockTexts.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(iInterlockNr))
            Next iInterlockNr
            Return lst_AllInterlockTexts
        End Get
    End Property

    ''' <summary>
    ''' Returns the text box content as it stands, which may be empty.
    ''' </summary>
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
    ''' Queues the module configuration as writes in a fixed order: interlock masks, optional
    ''' temperature thresholds, controller tab, interlock MUX, HS return channel, crowbar, SPI
    ''' extension, digital filters, SPI IO outputs and water flow.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        Dim lAnalogOutputValueInMilliVolts As Long = 0
        Dim sModuleName As String = String.Empty
        WriteFSP011_InterlockMasksConfiguration()
        ' Thresholds are added only while this box is checked; Load disables the box but leaves
        ' its checked state unchanged.
        If chk_AddTemperatureThresholdsToParameters.Checked Then
            WriteFSP054_ModuleTemperaturesComparationThresholds()
        End If
        SendControllerConfigTabParameters()
        WriteFSP064_InterlockSelectMUX()
        WriteFSP065_HS_ReturnChannelCfg()
        WriteCrowBarSettings()
        ' The FSP086 and FSP097 payloads are built by GenFSP086DataString and GenFSP097DataString
        ' when queued, so they reflect the controls at the moment of the call.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP086_SPI_Ext_Cfg", GenFSP086DataString())
        WriteFSP094_DigitalFilterSettings()
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP097_ExtSPI_IO_Outputs", GenFSP097DataString())
        ' Reuses the button's click handler to queue the water-flow configuration, passing Me and
        ' EventArgs.Empty as if the button had been pressed.
        btn_WriteWaterflowConfigurationIntoModuleRAM_Click(Me, EventArgs.Empty)

    End Sub

#Region "Form Section"
#Region "Form Control"

    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iCboSelectConnectedModule_SPI_CHxNr As Integer
        Dim iIndexOfCHxTab As Integer

        ' The form name carries the module position, so it is also shown as the window title.
        Me.Text = Me.Name
        If Me.Name.Contains("USI No.:") Then
            ' Takes the two characters after each label, e.g. a name containing "USI No.:03" and
            ' "Module No.:12" gives USI 3 and module 12; only the USI label is checked before both
            ' are parsed.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + ("USI No.:").Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + ("Module No.:").Length, 2))
        Else
            ' On failure the position is left unchanged and only a message is shown; loading
            ' continues.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ICMIII]", ShowMessage.ShowMsgImage.Critical)
        End If

        ' The four SPI hub channel tabs are looked up by key "tabpg_SPIHubCH1" to
        ' "tabpg_SPIHubCH4", and each one's combo box is found by name inside that tab page.
        For iCboSelectConnectedModule_SPI_CHxNr = 1 To 4
            iIndexOfCHxTab = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & iCboSelectConnectedModule_SPI_CHxNr.ToString)

            ' Clearing first keeps the five entries from repeating; index 0, "undefined", is then
            ' selected as the default.
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfCHxTab).Controls("cbo_SelectConnectedModule_SPI_CH" & iCboSelectConnectedModule_SPI_CHxNr.ToString), ComboBox).Items.Clear()
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfCHxTab).Controls("cbo_SelectConnectedModule_SPI_CH" & iCboSelectConnectedModule_SPI_CHxNr.ToString), ComboBox).Items.Add("undefined")
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfCHxTab).Controls("cbo_SelectConnectedModule_SPI_CH" & iCboSelectConnectedModule_SPI_CHxNr.ToString), ComboBox).Items.Add("SPI IO Extension")
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfCHxTab).Controls("cbo_SelectConnectedModule_SPI_CH" & iCboSelectConnectedModule_SPI_CHxNr.ToString), ComboBox).Items.Add("SPI Optical IO Extension")
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfCHxTab).Controls("cbo_SelectConnectedModule_SPI_CH" & iCboSelectConnectedModule_SPI_CHxNr.ToString), ComboBox).Items.Add("SPI Mains Sync Module")
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfCHxTab).Controls("cbo_SelectConnectedModule_SPI_CH" & iCboSelectConnectedModule_SPI_CHxNr.ToString), ComboBox).Items.Add("SPI ADC Extension")
            CType(tabctl_FunctionalityCollection.TabPages(iIndexOfCHxTab).Controls("cbo_SelectConnectedModule_SPI_CH" & iCboSelectConnectedModule_SPI_CHxNr.ToString), ComboBox).SelectedIndex = 0
            ' Initializes the matching module-version combo box for the channel with the tab index
            ' and channel number just resolved.
            Init_cbo_ModuleVersion_SPI_CHx(iIndexOfCHxTab, iCboSelectConnectedModule_SPI_CHxNr, 1, False)
        Next iCboSelectConnectedModule_SPI_CHxNr
        ' All four channel labels start red with "No connection status readable" until the FSP106
        ' status read below provides data.
        lbl_ConnectionStatus_SPI_CH1.BackColor = ProjectWideConstants.cColorLightCoral
        lbl_ConnectionStatus_SPI_CH2.BackColor = ProjectWideConstants.cColorLightCoral
        lbl_ConnectionStatus_SPI_CH3.BackColor = ProjectWideConstants.cColorLightCoral
        lbl_ConnectionStatus_SPI_CH4.BackColor = ProjectWideConstants.cColorLightCoral
        lbl_ConnectionStatus_SPI_CH1.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH2.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH3.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH4.Text = "No connection status readable"
        ReadFSP106_ExtSPI_Status()

        DataLogger_Init() ' DataLogger

        ' Default entries: capacitor-bank charging time 5, blocking times 0, set values 0.00, and
        ' the digital filter delays 0 with time unit index 0.
        tbo_ChargingTimeForTheCapacitorBank.Text = 5.ToString("0")
        tbo_BlockingTimeBeforeControllerEnables.Text = 0.ToString("0")
        tbo_BlockingTimeForReclosing.Text = 0.ToString("0")
        tbo_SetValueA.Text = 0.ToString("0.00")
        tbo_SetValueB.Text = 0.ToString("0.00")
        cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0
        cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0
        tbo_ElectricalInterlockDigitalFilterDelayValue.Text = 0.ToString("0")
        tbo_WaterFlowInterlockDigitalFilterDelayValue.Text = 0.ToString("0")
        ' Crowbar defaults: pulse period 50, on time 15, burst length 5; the period and on-time
        ' units use index 1, the second entry of their unit combo boxes.
        tbo_CrowBarPulsePeriodValue.Text = 50.ToString("0")
        tbo_CrowBarT_OnValue.Text = 15.ToString("0")
        tbo_CrowBarBurstLengthValue.Text = 5.ToString("0")
        cbo_CrowBarPulsePeriodValueTimeUnit.SelectedIndex = 1
        cbo_CrowBarT_OnValueTimeUnit.SelectedIndex = 1
        '------------------------------------------------------------
        'USI Interlocks
        '------------------------------------------------------------
        InitInterlockListControl()
        '------------------------------------------------------------
        'Controller Config
        '------------------------------------------------------------
        ControllerConfiguration_InitControls()
        '------------------------------------------------------------
        'HS Return Channel
        '------------------------------------------------------------
        USIHighSpeedReturnChannel_Init()
        '------------------------------------------------------------
        'Waterflow Configuration
        '------------------------------------------------------------
        WaterFlowConfiguration_Init()

        ' Calling the handler directly sets the interlock name prefix once, after the position is
        ' decoded and the interlock list is initialized, without waiting for a text change.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)
        ' Temperature-threshold writing starts disabled: both the checkbox that adds thresholds to
        ' SendModuleParameters and the separate write button.
        chk_AddTemperatureThresholdsToParameters.Enabled = False
        btn_WriteTemperatureThresholds.Enabled = False
        ' Running the shared live-view handler with each checkbox as sender applies their initial
        ' state.
        chk_LiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        chk_LiveView_CheckedChanged(chk_WaterFlowLiveView, Nothing)
        chk_AddConfigurationToParameters.Checked = True

        ' Both filter time units are set to index 0 again after the init routines above, so they
        ' end at index 0 whatever those calls selected.
        cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0
        cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0

        ' Subscribing comes near the end, after the controls are set up; RemoveHandlers undoes it
        ' only when the form really closes.
        AddHandlers()

        ' The timer starts last, so its first tick sees fully initialized controls and position.
        Timer1000ms.Enabled = True

    End Sub

    ''' <summary>
    ''' bFormCompletelyLoaded becomes True only after the data logger's Shown step, i.e. after Load
    ''' and the first display.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        UserControl_DataLogger.uc_DataLogger_Shown()
        bFormCompletelyLoaded = True
    End Sub

    ''' <summary>
    ''' Only a user close has logic here; application exit, task manager and shutdown close the form
    ''' without calling RemoveHandlers.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing
            Case CloseReason.UserClosing
                ' Without the flag the close is cancelled and the form is minimized, keeping its
                ' handlers and timer alive.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close, so the next close minimizes again
                ' unless the flag is set anew.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False

            Case CloseReason.WindowsShutDown
        End Select
    End Sub

    ''' <summary>
    ''' Subscribes to the data-logger fetch event, the forwarded FSP read responses and the common
    ''' handlers shared through mod_Functions with Me._handler.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler mod_Events.evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions_AddCommonHandlers(Me, Me._handler)
    End Sub
    ''' <summary>
    ''' Must remove exactly what AddHandlers added, with the same delegates and the same
    ''' Me._handler.
    ''' </summary>
    Private Sub RemoveHandlers()
        RemoveHandler mod_Events.evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions_RemoveCommonHandlers(Me, Me._handler)
    End Sub
#End Region
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        ' The prefix is the module name, a space, then USI and module numbers in hex with no
        ' padding; e.g. "PS1", USI 3, module 12 gives "PS1 3C".
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    ''' <summary>
    ''' Queues the reads of the open tab's live view, as the ICM forms do: not while the device is
    ''' closed, the MFU flash is programmed or parameters are being written, skipping as many ticks
    ''' as the send buffer is full in percent, and only while this form is the active, not minimized
    ''' window of a connected module that matches its definition.
    ''' </summary>
    Private Sub Timer1000ms_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1000ms.Tick

        ' No reads are queued while the device is closed, MFU flash programming runs or parameters
        ' are being written; in those cases the skip counter also stays where it is.
        If ProjectWideVariables.bFT_DeviceOpen = True And FriendGlobal_bMFUFlashProgrammingActive = False And Not ProjectWideVariables.bCurrentlyWritingParametersIntoUSBSendBuffer Then
            ' The fill percentage acts as a skip count: at 30 percent the counter climbs from 0 to
            ' 30 over 30 skipped ticks and the 31st tick queues reads; at 0 percent every tick
            ' does.
            If iSkipTimerExecutionCounter >= FriendGlobal_iUSBSendingBufferFilledInPercent Then
                iSkipTimerExecutionCounter = 0

                ' The attribute mask is ANDed with ModuleUpToDate, and any nonzero result converts
                ' to True; GetActiveWindow must return this form's handle.
                If Me.WindowState <> FormWindowState.Minimized And GetActiveWindow() = Me.Handle And Convert.ToBoolean(FriendGlobal_strctModuleInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr).iAttributes And enum_eModuleAttributes.ModuleUpToDate) Then

                    ' The selected tab's name picks the reads; each Case compares against a tab
                    ' page's Name, so renaming a tab page keeps the match.
                    Select Case tabctl_FunctionalityCollection.SelectedTab.Name
                        Case tabpg_EnvironmentData.Name
                            ' Leaving the controller tab clears the serial-number flag, so
                            ' returning there queues a fresh FSP009 read.
                            bTheModuleSerialNumbersHaveBeenRead = False
                            If chk_EnvironmentLiveView.Checked = True Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP050_SupplyMonitoring", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP052_ComparatorValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP053_ModuleTemperatures", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP066_ADT7410Temperatures", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP001_ModuleStatus", "")
                            End If

                        Case tabpg_InterlockConfiguration.Name
                            bTheModuleSerialNumbersHaveBeenRead = False
                            ' The interlock tab's live-view state is taken from
                            ' InterlocklistControl's own checkbox, not from a checkbox on this
                            ' form.
                            If InterlocklistControl.pbchk_LiveView_Checked = True Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP051_PotiValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP005_InterlocksEnable", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                            End If

                        Case tabpg_ControllerConfiguration.Name
                            If chk_ControllerLiveView.Checked = True Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP079_Controller_1_Values", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP089_Controller_2_Values", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP129_Controller_3_Values", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP099_UdCorrection_Cx_ControlValues", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP137_PWMMux_SetValue", "")
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP122_ExtSPI_4_ADC_SigScaledAndAveraged", "")
                            End If
                            ' The serial number is read once per visit to this tab; the other tabs
                            ' clear the flag.
                            If Not bTheModuleSerialNumbersHaveBeenRead Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP009_ModuleSerialNumber", "")
                                bTheModuleSerialNumbersHaveBeenRead = True
                            End If

                        Case tabpg_WaterFlowConfiguration.Name
                            bTheModuleSerialNumbersHaveBeenRead = False
                            If chk_WaterFlowLiveView.Checked = True Then
                                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP100_WaterFlowValues", "")
                            End If

                        Case Else
                            bTheModuleSerialNumbersHaveBeenRead = False

                    End Select
                End If
            Else
                ' Counts only skipped ticks that pass the device and writing checks above.
                iSkipTimerExecutionCounter += 1
            End If
        End If

    End Sub
#End Region
End Class
End Namespace
