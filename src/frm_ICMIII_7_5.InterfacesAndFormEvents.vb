' Exposes this form's interlock states, interlock names, module name and the add-configuration
' check box to other code through small interfaces, and sends the module configuration by queuing
' USB write commands. On Load the form decodes its USI and module numbers from its own Name, fills
' the four SPI channel combo boxes, sets default values, initializes its controls and only then
' hooks the global events and starts the timer. Shown marks the form as completely loaded. A user
' close only minimizes the form unless the global close flag is set. The decoded module position
' is used in every USB command and in the interlock name prefix.
Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_5
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


    ''' <summary>
    ''' Each call queues a read of FSP004 and then scans interlock indexes 0 to
    ''' ciNumberOfModuleInterlocks - 1 in the interlock list, keeping only the entries that are
    ''' pending or memorized.
    ''' </summary>
    ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            Dim plst_AllCurrentlyPendingOrMemorizedInterlocks_Local As New List(Of String)
            Dim iInterlockCounter As Integer

            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", String.Empty)
            For iInterlockCounter = 0 To ciNumberOfModuleInterlocks - 1
                InterlocklistControl.ReadInterlockDataFromInterlockList(iInterlockCounter)
                ' Both flags are negated, so an entry is kept when either flag is False.
                If (Not InterlocklistControl.pbInterlockNotPending Or Not InterlocklistControl.pbInterlockNotMemorized) Then
                    ' The digits hold the negated flags, so Pending0 means the interlock is
                    ' pending. For example, interlock 5 of type 12 on USI 2, module 3, pending but
                    ' not memorized, gives
                    ' "Interlock005USI02Module03Type012Pending0Memorized1Name" followed by the
                    ' displayed name.
                    plst_AllCurrentlyPendingOrMemorizedInterlocks_Local.Add("Interlock" & iInterlockCounter.ToString("000") & _
                                                                            "USI" & strctModulePosition.iUSINr.ToString("00") & _
                                                                            "Module" & strctModulePosition.iModuleNr.ToString("00") & _
                                                                            "Type" & InterlocklistControl.piInterlockType.ToString("000") & _
                                                                            "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") & _
                                                                            "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") & _
                                                                            "Name" & InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next iInterlockCounter
            Return plst_AllCurrentlyPendingOrMemorizedInterlocks_Local
        End Get
    End Property

    ''' <summary>
    ''' The index is passed unchanged to the interlock list, and the result is True when that
    ''' interlock is not pending.
    ''' </summary>
    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function

    ''' <summary>
    ''' Returns True when the interlock at the given index is not memorized, as read from the
    ''' interlock list.
    ''' </summary>
    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function

    ReadOnly Property plst_AllInterlockTexts() As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim plst_AllInterlockTexts_Local As New List(Of String)
            Dim iInterlockCounter As Integer
            ' Adds one text for every interlock whatever its state, so a position in the returned
            ' list equals the interlock index.
            For iInterlockCounter = 0 To ciNumberOfModuleInterlocks - 1
                plst_AllInterlockTexts_Local.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(iInterlockCounter))
            Next iInterlockCounter
            Return plst_AllInterlockTexts_Local
        End Get
    End Property

    ''' <summary>
    ''' Reads the text box at the moment of the call, so callers get the name as currently typed.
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
    ''' Queues the writes in a fixed order: FSP011 masks, on-board ADC, controller tab, FSP064,
    ''' FSP086, FSP094, waterflow, FSP097 and FSP113.
    ''' </summary>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        WriteFSP011_InterlockMasksConfiguration()
        WriteICMOnBoardADC_Cfg()
        SendControllerConfigTabParameters()
        WriteFSP064_InterlockSelectMUX()
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP086_SPI_Ext_Cfg", _
                                          GenFSP086DataString())
        WriteFSP094_DigitalFilterSettings()
        ' Calls the button's click handler directly, so the waterflow write is the same as when
        ' the user clicks the button.
        btn_WriteWaterflowConfigurationIntoModuleRAM_Click(Me, EventArgs.Empty)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP097_ExtSPI_IO_Outputs", _
                                          GenFSP097DataString())
        WriteFSP113_HS_TransferChannelCfg()
    End Sub

#Region "Form Load + Common Functions"
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim liCounter1 As Integer
        Dim liMyTabIndex As Integer

        Text = Me.Name

#Region "Read Module Position from Form Name"
        ' The Name must contain "USI No.:" and "Module No.:", each followed by exactly two digits.
        ' For example, "...USI No.:03 Module No.:12" gives USI 3 and module 12.
        If Me.Name.Contains("USI No.:") Then
            ' Normal usage in crate device configuration.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' When the Name does not match, the position keeps its current values and loading
            ' continues.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ICMIII]", ShowMessage.ShowMsgImage.Critical)
        End If
#End Region

#Region "Fill in ComboBox Items and Select 1st Index"
        ' Channels 1 to 4 each have a tab keyed "tabpg_SPIHubCH<n>" holding a combo named
        ' "cbo_SelectConnectedModule_SPI_CH<n>". The order of the items fixes the indexes 0 to 4,
        ' and index 0 is "undefined".
        For liCounter1 = 1 To 4
            liMyTabIndex = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & liCounter1.ToString)
            CType(tabctl_FunctionalityCollection.TabPages.Item(liMyTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & liCounter1.ToString), ComboBox).Items.Clear()
            CType(tabctl_FunctionalityCollection.TabPages.Item(liMyTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & liCounter1.ToString), ComboBox).Items.Add("undefined")
            CType(tabctl_FunctionalityCollection.TabPages.Item(liMyTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & liCounter1.ToString), ComboBox).Items.Add("SPI IO Extension")
            CType(tabctl_FunctionalityCollection.TabPages.Item(liMyTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & liCounter1.ToString), ComboBox).Items.Add("SPI Optical IO Extension")
            CType(tabctl_FunctionalityCollection.TabPages.Item(liMyTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & liCounter1.ToString), ComboBox).Items.Add("SPI Mains Sync Module")
            CType(tabctl_FunctionalityCollection.TabPages.Item(liMyTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & liCounter1.ToString), ComboBox).Items.Add("SPI ADC Extension")
            CType(tabctl_FunctionalityCollection.TabPages.Item(liMyTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & liCounter1.ToString), ComboBox).SelectedIndex = 0
            Init_cbo_ModuleVersion_SPI_CHx(liMyTabIndex, liCounter1, 1, False)
        Next liCounter1

        ' Every channel starts with a coral label and a text saying that no status could be read.
        lbl_ConnectionStatus_SPI_CH1.BackColor = ProjectWideConstants.cColorLightCoral
        lbl_ConnectionStatus_SPI_CH2.BackColor = ProjectWideConstants.cColorLightCoral
        lbl_ConnectionStatus_SPI_CH3.BackColor = ProjectWideConstants.cColorLightCoral
        lbl_ConnectionStatus_SPI_CH4.BackColor = ProjectWideConstants.cColorLightCoral

        lbl_ConnectionStatus_SPI_CH1.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH2.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH3.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH4.Text = "No connection status readable"
#End Region

        ' The status read comes after the labels get their default look, so this method does not
        ' overwrite any change the read makes to them.
        ReadFSP106_ExtSPI_Status()
        DataLogger_Init()

        ' Set some defaults.
        tbo_ChargingTimeForTheCapacitorBank.Text = 2.ToString("0")
        ' These defaults are written as formatted text, so they show with the same decimal places
        ' the fields use elsewhere.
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
        ' Calling the handler directly sets the interlock name prefix now that the module position
        ' is known. TextChanged does not fire when the text is unchanged.
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        ' The handlers are called with Nothing as their event arguments so that each live view's
        ' dependent state matches the check box's starting value.
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        chk_ControllerLiveView_CheckedChanged(chk_ControllerLiveView, Nothing)
        chk_WaterFlowLiveView_CheckedChanged(chk_WaterFlowLiveView, Nothing)

        chk_AddConfigurationToParameters.Checked = True

        cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0
        cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0

        ' Global events and the timer are enabled last, so no event or tick reaches controls that
        ' are not yet initialized.
        AddHandlers()
        TimerXXXms.Enabled = True

    End Sub ' LoadThisForm_Load

    ''' <summary>
    ''' FormCompletelyLoaded
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' The flag is set only after the data logger has handled its own Shown step.
        UserControl_DataLogger.uc_DataLogger_Shown()
        bFormCompletelyLoaded = True

    End Sub ' ShowThisFormForTheFirstTime_Shown


    Private Sub CloseThisForm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' For application exit, Task Manager and Windows shutdown, the method returns without
        ' touching the handlers or the close flag. Close reasons not listed here are allowed with
        ' no action.
        Select Case e.CloseReason
            Case Windows.Forms.CloseReason.ApplicationExitCall
                ' Just exit the function.
                Exit Sub

            Case Windows.Forms.CloseReason.TaskManagerClosing
                Exit Sub

            Case Windows.Forms.CloseReason.UserClosing
                ' Without the flag the close is cancelled and the window is minimized, so its
                ' handlers stay attached. With the flag the handlers are removed before the form
                ' closes.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then

                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else

                    RemoveHandlers()

                End If
                ' The flag is reset in both branches, so every real close needs the flag set again
                ' first.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case Windows.Forms.CloseReason.WindowsShutDown
                Exit Sub

        End Select

    End Sub ' CloseThisForm_FormClosing


    ''' <summary>
    ''' Mirrors RemoveHandlers with the same delegates and _handler, so each subscription made here
    ''' can be undone there.
    ''' </summary>
    Private Sub AddHandlers()

        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    Private Sub RemoveHandlers()

        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged

        ' The prefix is the module name, a space, then the USI and module numbers in hex without
        ' padding. For example, "PS1" on USI 10, module 3 gives "PS1 A3".
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")

    End Sub
#End Region


End Class
End Namespace
