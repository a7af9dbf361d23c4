' Exposes one module's interlock state, module name and configuration-send sequence through seven
' interfaces, and runs the form's load, show and close lifecycle. The module is identified by the
' USI and module numbers held in strctModulePosition, which Load decodes from the form name. Load
' then fills the SPI channel comboboxes, resets labels and text fields to defaults and initialises
' the user controls. It calls several change handlers directly so the display matches those
' defaults, and only then attaches the module-event handlers and starts the timer. Every interlock
' member reads from InterlocklistControl for interlock numbers 0 to 39, and SendModuleParameters
' queues a fixed series of writes into the USB send buffer. A user close only minimises the form
' unless the close flag was set beforehand.
Imports System.Windows.Forms

Imports System.IO.Ports              '//*ObserverList***//System.IO.Ports muss für alle seriellen Schnittstellen included werden...'
Imports System.ComponentModel.ByteConverter
Imports System.Convert

Imports System.Security.Cryptography

Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_PrimCtrl_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration


#Region "Combined interface member and event definitions for Interfaces: <Iplst_AllCurrentlyPendingOrMemorizedInterlocks,IInterlockNotPending,IInterlockNotMemorized,Iplst_AllInterlockTexts,IpsModuleName,Ichk_AddConfigurationToParameters,ISendModuleConfiguration>"
    ''' <summary>
    ''' Queues a read request for FSP004 into the USB send buffer, then evaluates whatever the
    ''' interlock list currently holds for all 40 interlocks. Each pending or memorized interlock
    ''' becomes one string that packs number, position, type, both flags and display name into a
    ''' single line.
    ''' </summary>
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks As System.Collections.Generic.List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            'Zusammenfassung:
            '     1) Aufstellen der Interlockliste
            '     2) Auslesen aller Interlocks, wenn Bit Nicht-Pending == true oder Bit Nicht-Memorized==false
            '           Rückgabewert Liste aller Interlocks, die entweder Pending oder Memorized sind.
            '     3) Aufbau des Rückgabetextes
            '               a) Name des Interlocks
            '               b) Pending/nicht PEnding
            '               c) Memorized/nicht Memorized

            Dim lst_AllPendingOrMemorizedInterlocks As New System.Collections.Generic.List(Of String)

            'Liste der Interlocks erzeugen
            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")

            ' ReadInterlockDataFromInterlockList loads the per-interlock properties read below
            ' (type, both flags and name), so it must run before they are used in each pass.
            For iInterlockNumber As Integer = 0 To 39
                'einzelne Interlocks auswerten(laut Bit-Positionen bei USI Conectivity)
                InterlocklistControl.ReadInterlockDataFromInterlockList(iInterlockNumber)

                ' An interlock is taken when either "not" flag is False, meaning it is pending or
                ' memorized. Or evaluates both sides, which is harmless here because both are
                ' plain property reads.
                If InterlocklistControl.pbInterlockNotPending = False Or InterlocklistControl.pbInterlockNotMemorized = False Then

                    ' The flag digits carry the "not" bit as stored: Convert.ToInt32(False) gives
                    ' 0. Example: interlock 3 on USI 1, module 2, type 5, pending but not
                    ' memorized gives "Interlock003USI01Module02Type005Pending0Memorized1Name"
                    ' followed by the display name.
                    lst_AllPendingOrMemorizedInterlocks.Add("Interlock" & iInterlockNumber.ToString("000") &
                                                            "USI" & strctModulePosition.iUSINr.ToString("00") &
                                                            "Module" & strctModulePosition.iModuleNr.ToString("00") &
                                                            "Type" & InterlocklistControl.piInterlockType.ToString("000") &
                                                            "Pending" & (Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending))).ToString("0") &
                                                            "Memorized" & (Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized))).ToString("0") &
                                                            "Name" & InterlocklistControl.psInterlockTFTDisplayedName)

                End If
            Next
            ' Returns an empty list when no interlock is pending or memorized, never Nothing.
            Return lst_AllPendingOrMemorizedInterlocks
        End Get
    End Property

    ''' <summary>
    ''' Passes the bit index straight through to the interlock list without range checks of its own.
    ''' </summary>
    Friend Function InterlockNotPending(iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function
    ''' <summary>
    ''' Same pass-through as InterlockNotPending, for the memorized flag of the given bit.
    ''' </summary>
    Friend Function InterlockNotMemorized(iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function
    ''' <summary>
    ''' Always returns 40 entries in interlock order, so a list index equals the interlock number,
    ''' including interlocks that are neither pending nor memorized.
    ''' </summary>
    Public ReadOnly Property plst_AllInterlockTexts As System.Collections.Generic.List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            Dim lst_AllInterlockTexts As New System.Collections.Generic.List(Of String)

            For iInterlockNumber As Integer = 0 To 39
                'einzelne Interlocks auswerten(laut Bit-Positionen bei USI Conectivity)
                lst_AllInterlockTexts.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(iInterlockNumber))
            Next
            Return lst_AllInterlockTexts
        End Get
    End Property
    ''' <summary>
    ''' Returns the live text of the name box, which is also the prefix source in
    ''' tbo_ModuleName_TextChanged.
    ''' </summary>
    Public ReadOnly Property psModuleName As String Implements IpsModuleName.psModuleName
        Get
            Return tbo_ModuleName.Text
        End Get
    End Property
    ''' <summary>
    ''' Reflects the checkbox directly; Load sets it to True, so it reads True until the user clears
    ''' it.
    ''' </summary>
    Public ReadOnly Property pbchk_AddConfigurationToParameters As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property
    ''' <summary>
    ''' The order of calls is the order in which the writes are queued into the USB send buffer. The
    ''' interlock masks are queued first, then the remaining blocks after the charging-time check.
    ''' </summary>
    Friend Sub SendModuleParameters(bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        WriteFSP011_InterlockMasksConfiguration()
        ' A text that converts to zero or less triggers the question. Answering No leaves the
        ' value unchanged and the remaining writes still follow.
        If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
            If ShowMessage.ShowMessage.ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.", _
                                               "Should a standard charging time of 5 seconds be entered?", _
                                               ShowMessage.ShowMsgImage.Question, _
                                               ShowMessage.ShowMsgButtons.YesNo, _
                                               ShowMessage.ShowMsgDefaultButton.Button1, _
                                               "No charging time is defined", _
                                               "Microsoft Sans Serif", 8) = DialogResult.Yes Then
                ' The integer 5 is converted implicitly to the text "5", the same default that
                ' Load puts into this box.
                tbo_ChargingTimeForTheCapacitorBank.Text = 5
            End If
        End If
        ' The on-board ADC configuration and the controller tab parameters are queued right after
        ' the charging-time check, before the interlock multiplexer selection.
        WriteICMOnBoardADC_Cfg()
        SendControllerConfigTabParameters()
        WriteFSP064_InterlockSelectMUX()
        ' The FSP086 payload is built by GenFSP086DataString at call time, so it reflects the
        ' controls' state at the moment of sending.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP086_SPI_Ext_Cfg", GenFSP086DataString())
        WriteFSP094_DigitalFilterSettings()
        ' Calls the waterflow button's click handler directly, with this form as sender and empty
        ' arguments, so the waterflow configuration goes out within the same sequence.
        btn_WriteWaterflowConfigurationIntoModuleRAM_Click(Me, System.EventArgs.Empty)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP097_ExtSPI_IO_Outputs", GenFSP097DataString())
        'Senden der Hochgeschwindigkeits Rückkanal Konfiguration
        WriteFSP113_HS_TransferChannelCfg()
    End Sub

#End Region 'Combined interface member and event definitions for Interfaces: <Iplst_AllCurrentlyPendingOrMemorizedInterlocks,IInterlockNotPending,IInterlockNotMemorized,Iplst_AllInterlockTexts,IpsModuleName,Ichk_AddConfigurationToParameters,ISendModuleConfiguration>

#Region "frm_ICM_PrimCtrl_7_0"
    ''' <summary>
    ''' Forwards a send request from the data storage user control unchanged, using the USI and
    ''' module numbers it carries rather than strctModulePosition.
    ''' </summary>
    Private Sub evt_UserControl_xxx_evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_DataStorage.evt_WriteIntoUSBSendBuffer
        mod_Events_WriteIntoUSBSendBuffer(e.sRDWR, e.iUSINr, e.iModuleNr, e.sFSPNr, e.sOptFSPData)
    End Sub
    ''' <summary>
    ''' The order matters: the position is decoded first because the name prefix and the send
    ''' requests use it. Handlers are attached last so module events only arrive once every control
    ''' is initialised.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Me.Name
        If Me.Name.Contains("USI No.:") = True Then
            ' Exactly two characters after each marker are parsed. Example: a name containing "USI
            ' No.:03" and "Module No.:12" gives iUSINr 3 and iModuleNr 12.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' Loading continues after this message, leaving strctModulePosition as it was before
            ' Load.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ICMIII]", ShowMessage.ShowMsgImage.Information)
        End If
        'Combobox-Inhalt definieren 
        For inum As Integer = 1 To 4
            ' Channels 1 to 4 each have their own tab page, found by key, for example
            ' "tabpg_SPIHubCH2", holding a combobox named with the same channel number.
            Dim iTabIndex As Integer = tabctl_FunctionalityCollection.TabPages. _
                                IndexOfKey("tabpg_SPIHubCH" & inum.ToString)
            CType(tabctl_FunctionalityCollection.TabPages.Item(iTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & inum.ToString), ComboBox).Items.Clear()
            ' The insertion order defines the item indexes: 0 undefined, 1 SPI IO Extension, 2 SPI
            ' Optical IO Extension, 3 SPI Mains Sync Module, 4 SPI ADC Extension.
            CType(tabctl_FunctionalityCollection.TabPages.Item(iTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & inum.ToString), ComboBox).Items.Add("undefined")
            CType(tabctl_FunctionalityCollection.TabPages.Item(iTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & inum.ToString), ComboBox).Items.Add("SPI IO Extension")
            CType(tabctl_FunctionalityCollection.TabPages.Item(iTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & inum.ToString), ComboBox).Items.Add("SPI Optical IO Extension")
            CType(tabctl_FunctionalityCollection.TabPages.Item(iTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & inum.ToString), ComboBox).Items.Add("SPI Mains Sync Module")
            CType(tabctl_FunctionalityCollection.TabPages.Item(iTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & inum.ToString), ComboBox).Items.Add("SPI ADC Extension")
            ' Index 0 selects "undefined" as the starting choice for every channel.
            CType(tabctl_FunctionalityCollection.TabPages.Item(iTabIndex).Controls.Item("cbo_SelectConnectedModule_SPI_CH" & inum.ToString), ComboBox).SelectedIndex = 0
            Init_cbo_ModuleVersion_SPI_CHx(iTabIndex, inum, 1, False)
        Next
        ' All four channel status labels start coral with a "no status" text, and this is their
        ' state before ReadFSP106_ExtSPI_Status is called.
        lbl_ConnectionStatus_SPI_CH1.BackColor = ProjectWideConstants.cColorLightCoral
        lbl_ConnectionStatus_SPI_CH2.BackColor = ProjectWideConstants.cColorLightCoral
        lbl_ConnectionStatus_SPI_CH3.BackColor = ProjectWideConstants.cColorLightCoral
        lbl_ConnectionStatus_SPI_CH4.BackColor = ProjectWideConstants.cColorLightCoral
        lbl_ConnectionStatus_SPI_CH1.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH2.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH3.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH4.Text = "No connection status readable"
        ReadFSP106_ExtSPI_Status()
        'Init aller weiteren usercontrols
        DataLogger_Init()
        DataStorage_Init()
        'Init of Formelements
        tbo_ChargingTimeForTheCapacitorBank.Text = 5.ToString("0")
        tbo_BlockingTimeBeforeControllerEnables.Text = 0.ToString("0")
        tbo_BlockingTimeForReclosing.Text = 0.ToString("0")
        ' Format "0.00" renders zero as "0.00", two decimal places for the set values.
        tbo_SetValueA.Text = 0.ToString("0.00")
        tbo_SetValueB.Text = 0.ToString("0.00")
        tbo_ElectricalInterlockDigitalFilterDelayValue.Text = 0.ToString("0")
        tbo_WaterFlowInterlockDigitalFilterDelayValue.Text = 0.ToString("0")

        ' The user offsets start at 0.0000 and the gains below at 1.0000, an offset and gain pair
        ' that leaves a value unchanged.
        tbo_OnBoardADC_UserOffsetCH1.Text = 0.ToString("0.0000")
        tbo_OnBoardADC_UserOffsetCH2.Text = 0.ToString("0.0000")
        tbo_OnBoardADC_UserOffsetCH3.Text = 0.ToString("0.0000")
        tbo_OnBoardADC_UserOffsetCH4.Text = 0.ToString("0.0000")

        tbo_OnBoardADC_UserGainCH1.Text = 1.ToString("0.0000")
        tbo_OnBoardADC_UserGainCH2.Text = 1.ToString("0.0000")
        tbo_OnBoardADC_UserGainCH3.Text = 1.ToString("0.0000")
        tbo_OnBoardADC_UserGainCH4.Text = 1.ToString("0.0000")
        tbo_CtrlEnDelay.Text = 0.ToString("0")
        ' The interlock list, controller, high-speed channel and waterflow controls are
        ' initialised before the direct handler calls below, which use the interlock list's name
        ' prefix.
        InitInterlockListControl()
        ControllerConfiguration_InitControls()
        USIHighSpeedReturnChannel_Init()
        'Mein neuwertiger Wasserfluss Part
        WaterFlowConfiguration_Init()
        'DirectCall to EventDriven Functions... der EventReaison setzt sich zusammen aus dem Sender(this), der Proceduren Methode und der EventArgs(Nothing), nix übergeben
        tbo_ModuleName_TextChanged(Me, System.EventArgs.Empty)
        ' The live-view handlers cast sender to CheckBox, so the checkbox itself must be passed as
        ' sender here; passing Me would fail the cast. Each call applies the colour and text for
        ' the checkbox's current state.
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        chk_ControllerLiveView_CheckedChanged(chk_ControllerLiveView, Nothing)
        chk_WaterFlowLiveView_CheckedChanged(chk_WaterFlowLiveView, Nothing)
        chk_AddConfigurationToParameters.Checked = True
        ' Index 0 selects the first time unit for both digital filter delays.
        cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0
        cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0
      
        'fixe Handler right at the End
        AddHandlers()
        'Timer Initiieren
        Timer600ms.Enabled = True
    End Sub
    ''' <summary>
    ''' Runs after Load has finished. It notifies both user controls before setting the completion
    ''' flag, so code checking the flag sees them already shown.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        UserControl_DataLogger.uc_DataLogger_Shown()
        UserControl_DataStorage.uc_DataStorage_Shown()
        bFormCompletelyLoaded = True
    End Sub


    ''' <summary>
    ''' Only UserClosing has any effect. The other close reasons fall through without cancelling, so
    ''' the form closes without RemoveHandlers being called.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'wird vor Unload eventGesteuert aufgecalled:
        Select Case e.CloseReason
            ' Empty on purpose of this Select: an application exit call lets the close proceed
            ' unchanged.
            Case CloseReason.ApplicationExitCall
                'When the Application.Exit method is called. 
                '                the FormClosing event is raised with the CloseReason enumeration value of ApplicationExitCall.
                '                 The Exit method causes the application to stop running. You can use the FormClosing event to determine
                '                 whether the application can terminate or not.
            Case CloseReason.TaskManagerClosing
                'When the Windows Task Manager is closing the application.
            Case CloseReason.UserClosing
                'When the user is closing the form through the user interface (UI), for example by clicking the Close button on the form window,
                ' selecting Close from the window's control menu, or pressing ALT+F4.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    'canceled Close Form
                    e.Cancel = True
                    'just make me invisible
                    Me.WindowState = FormWindowState.Minimized
                Else

                    'Event Handler deaktivieren:
                    RemoveHandlers()

                End If
                ' Runs after both branches, so every user close resets the flag. The next user
                ' close minimises again unless the flag is set once more before it.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
                'When the operating system is closing.
        End Select

    End Sub
#End Region 'frm_ICM_PrimCtrl_7_0


#Region "frm_ICM_PrimCtrl_7_0 Add Handlers"

    ''' <summary>
    ''' AddressOf on the same method gives an equal delegate, which lets RemoveHandlers detach
    ''' exactly these subscriptions. The pair must stay symmetric, or a closed form would keep
    ''' receiving module events.
    ''' </summary>
    Private Sub AddHandlers()
        'Zuweisen der Datalogger fetchData Methode an den fetchData Event
        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event

        'Alle Handler  auf die  Controls hinzufügen
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub
    ''' <summary>
    ''' Mirror of AddHandlers, called only when a user close is really allowed to close the form.
    ''' </summary>
    Private Sub RemoveHandlers()
        'Zuweisen der Datalogger fetchData Methode an den fetchData Event
        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        '''Controls Events freigeben
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub
    ''' <summary>
    ''' The prefix is the module name, a space, then both position numbers in hexadecimal. Example:
    ''' name "PS1", USI 3, module 12 gives "PS1 3C". Load calls this after decoding the position, so
    ''' the prefix uses the decoded numbers.
    ''' </summary>
    Private Sub tbo_ModuleName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged
        'Interlockliste umbennen
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & _
            strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")
    End Sub

    ''' <summary>
    ''' Checked turns the box green and leaves the displayed values to the live updates. Unchecked
    ''' turns it coral and resets every environment, hardware and status label, so no stale reading
    ''' stays visible.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        Dim checkBox_EnvironmentLiveView As CheckBox = CType(sender, CheckBox)

        If checkBox_EnvironmentLiveView.Checked = True Then
            checkBox_EnvironmentLiveView.BackColor = ProjectWideConstants.cColorLightGreen
            checkBox_EnvironmentLiveView.Text = "Live View Enabled"
        Else
            checkBox_EnvironmentLiveView.BackColor = ProjectWideConstants.cColorLightCoral
            checkBox_EnvironmentLiveView.Text = "Live View Disabled"

            'Zurücksetzen der Felder des LiveEnvironmentView
            For inum As Integer = 1 To 5
                ' Labels are addressed by name plus channel number, for example
                ' "lbl_ComparatorModuleDirectMeasValue3". Measured-value labels reset to grey
                ' (224, 224, 224), while set-value and averaged labels reset to white.
                CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleMeasPosThresholdValue" & inum.ToString("0")), Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleMeasPosThresholdValue" & inum.ToString("0")), Label).BackColor = Color.FromArgb(224, 224, 224)
                CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdSetValue" & inum.ToString("0")), Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModulePosThresholdSetValue" & inum.ToString("0")), Label).BackColor = Color.FromArgb(255, 255, 255)
                ' Channel 5 has only positive threshold, direct and filtered labels. The negative
                ' threshold and averaged labels exist for channels 1 to 4 only, so looking them up
                ' for 5 would find no control.
                If inum < 5 Then
                    CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleMeasNegThresholdValue" & inum.ToString("0")), Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleMeasNegThresholdValue" & inum.ToString("0")), Label).BackColor = Color.FromArgb(224, 224, 224)
                    CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleNegThresholdSetValue" & inum.ToString("0")), Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleNegThresholdSetValue" & inum.ToString("0")), Label).BackColor = Color.FromArgb(255, 255, 255)
                    CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged" & inum.ToString("0")), Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged" & inum.ToString("0")), Label).BackColor = Color.FromArgb(255, 255, 255)
                End If
                CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleDirectMeasValue" & inum.ToString("0")), Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleDirectMeasValue" & inum.ToString("0")), Label).BackColor = Color.FromArgb(224, 224, 224)
                CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleFilterMeasValue" & inum.ToString("0")), Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls.Item("lbl_ComparatorModuleFilterMeasValue" & inum.ToString("0")), Label).BackColor = Color.FromArgb(224, 224, 224)


            Next
            'Zurücksetzen der Hardwaredaten
            lbl_ExtensionModuleReadSN.Text = "- - -"
            ' The serial-number labels return to the same "- - -" on grey used for the measured
            ' values.
            lbl_ExtensionModuleReadSN.BackColor = Color.FromArgb(224, 224, 224)
            lbl_ICMReadSN.Text = "- - -"
            lbl_ICMReadSN.BackColor = Color.FromArgb(224, 224, 224)
            'Zurücksetzen der Statusbits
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
            ' The supply-voltage labels are cleared to an empty text rather than "- - -", keeping
            ' only the grey background.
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


#End Region 'frm_ICM_PrimCtrl_7_0 Add Handlers

End Class
End Namespace
