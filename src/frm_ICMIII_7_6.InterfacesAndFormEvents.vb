' Exposes this module form's interlock state, interlock texts, module name and a configuration
' check box to other components through interfaces, and queues the module's whole parameter set
' into the USB send buffer when asked. On Load the USI and module numbers are decoded from the
' form's Name into strctModulePosition; that shared state then addresses every queued USB command
' and forms the interlock name prefix, so the interface members only give correct addresses after
' Load has run. Load also fills the four SPI channel combo boxes, presets the text boxes, runs the
' init routines of the sub-parts, subscribes to module-wide events and starts the 600 ms timer. A
' user close only minimizes the form unless the global close flag is set, in which case the
' handlers are removed first.
Option Strict On

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_6
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks
    Implements IInterlockNotPending
    Implements IInterlockNotMemorized
    Implements Iplst_AllInterlockTexts
    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters
    Implements ISendModuleConfiguration

#Region "Members needed for interfaces"

    ''' <summary>
    ''' First queues a read request for FSP004, then walks every interlock index, loads that entry
    ''' into InterlocklistControl's current-entry properties and keeps only entries that are pending
    ''' or memorized. The concatenation has no separators, e.g. index 5, USI 1, module 2, type 3,
    ''' NotPending False, NotMemorized True, name X gives
    ''' "Interlock005USI01Module02Type003Pending0Memorized1NameX". The Pending and Memorized digits
    ''' are the Not-flags, so 0 means pending or memorized.
    ''' </summary>
    Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
        Get
            'This function get call for the interface by an other component like fromresponseevents, frmxxx
            'Returns entries like
            '           Interlock000....USI 00 Mdoule 00 Type 000 Pending 0 Memorized 0 Name ......
            '           Interlock001....USI 00 Mdoule 00 Type 001 Pending 0 Memorized 0 Name ......

            Dim _plstAllCurrentlyPendingOrMemorizedInterlocks As New List(Of String)
            'Read Interlocklist of 3780 dated 18.08.2010
            mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")  '<057> 20121115
            For _iIndex As Integer = 0 To ciNumberOfModuleInterlocks - 1
                InterlocklistControl.ReadInterlockDataFromInterlockList(_iIndex)
                ' An entry counts as active when either Not-flag is False. Or evaluates both
                ' sides, which has no effect here because both are plain property reads.
                If (InterlocklistControl.pbInterlockNotPending = False Or InterlocklistControl.pbInterlockNotMemorized = False) Then
                    ' Math.Abs keeps the digit at 0 or 1 whatever sign the Boolean-to-integer
                    ' conversion yields.
                    _plstAllCurrentlyPendingOrMemorizedInterlocks.Add("Interlock" + _iIndex.ToString("000") + _
                                        "USI" + strctModulePosition.iUSINr.ToString("00") + _
                                        "Module" + strctModulePosition.iModuleNr.ToString("00") + _
                                        "Type" + InterlocklistControl.piInterlockType.ToString("000") + _
                                        "Pending" + Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") + _
                                        "Memorized" + Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") + _
                                        "Name" + InterlocklistControl.psInterlockTFTDisplayedName)
                End If
            Next
            Return _plstAllCurrentlyPendingOrMemorizedInterlocks
        End Get
    End Property

    Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean _
                                Implements IInterlockNotPending.InterlockNotPending
        ' Passes the bit index straight through to InterlocklistControl and does no range check of
        ' its own.
        Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)
    End Function
    Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean _
                                Implements IInterlockNotMemorized.InterlockNotMemorized
        ' Passes the bit index straight through to InterlocklistControl, the same way as
        ' InterlockNotPending.
        Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)
    End Function
    Public ReadOnly Property plst_AllInterlockTexts() As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
        Get
            ' Built in index order, so position n in the list is interlock n and Count always
            ' equals ciNumberOfModuleInterlocks, unlike the filtered pending/memorized list.
            Dim _plstAllInterlockTexts As New List(Of String)
            For _iIndex As Integer = 0 To ciNumberOfModuleInterlocks - 1
                _plstAllInterlockTexts.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(_iIndex))
            Next
            Return _plstAllInterlockTexts
        End Get
    End Property

    Public ReadOnly Property psModuleName() As String Implements IpsModuleName.psModuleName
        Get
            ' Returns the live text box value, so callers see any edit the user has not yet
            ' confirmed.
            Return tbo_ModuleName.Text
        End Get
    End Property

    Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
        Get
            ' Read on every access, so the result follows the check box, which Load sets to True.
            Return chk_AddConfigurationToParameters.Checked
        End Get
    End Property

    ''' <summary>
    ''' Evaluates the parameters which are neede if ControllerA goes into RemoteMode
    ''' Direct one after ther other to the USB-SendeEingangspuffer.
    ''' </summary>
    ''' <param name="bSendParametersToFlash"></param>
    ''' <remarks>
    ''' WriteFSP06: (Ocmbined Analog inputs used as Ai347)
    ''' This command writes the following parameters in the analog IO extension FIFO. 
    ''' • Interlocks vs. measured value mask 
    ''' • On-board ADC configuration (all channels) 
    ''' • Controller configuration for CH1, CH2, CH3, CH4 
    ''' • Interlock select MUX 
    ''' • Controller setpoint A 
    ''' • Controller setpoint B
    ''' </remarks>
    Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
        ' Each step queues its commands into the USB send buffer, so this call order is the order
        ' in which the module receives them. bSendParametersToFlash is not consulted.
        WriteFSP011_InterlockMasksConfiguration()
        WriteICMOnBoardADC_Cfg()
        SendControllerConfigTabParameters()
        'ControllerSetValues are written within ControllerConfigSetValueA/B();
        WriteFSP064_InterlockSelectMUX()
        ' The FSP086 data string is generated at call time from the current control values.
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                            "FSP086_SPI_Ext_Cfg", GenFSP086DataString())
        WriteFSP094_DigitalFilterSettings()
        ' Calls the button handler directly so the waterflow configuration goes out through the
        ' same path as a manual click.
        btn_WriteWaterflowConfigurationIntoModuleRAM_Click(Me, EventArgs.Empty)
        mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, _
                                            "FSP097_ExtSPI_IO_Outputs", GenFSP097DataString())  '<037> 
        WriteFSP113_HS_TransferChannelCfg()
    End Sub

#End Region

#Region "Members only needed for frm_xxx"

    '### <052> Datalogger ###

    Private Sub evt_UserControl_xxx_evt_WriteIntoUSBSendBuffer(ByVal sender As Object, ByVal e As ACU_Controls.USICommunication) Handles UserControl_DataStorage.evt_WriteIntoUSBSendBuffer
        ' Forwards the data storage control's request unchanged, using the position carried in the
        ' event arguments rather than strctModulePosition.
        mod_Events_WriteIntoUSBSendBuffer(e.sRDWR, e.iUSINr, e.iModuleNr, e.sFSPNr, e.sOptFSPData)
    End Sub

#End Region

    '###############################################################<039>
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caller puts the module position into Name, so the window title shows it too.
        Text = Name

        ' Expects two digits after each tag, e.g. Name containing "USI No.:01" and "Module No.:03"
        ' gives iUSINr 1 and iModuleNr 3.
        If Name.Contains("USI No.:") = True Then
            strctModulePosition.iUSINr = Convert.ToInt32(Name.Substring((Name.IndexOf("USI No.:") + "USI No.:".Length), 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Name.Substring((Name.IndexOf("Module No.:") + "Module No.:".Length), 2))
        Else
            ' Loading continues after the message, with strctModulePosition left as it was.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ICMIII]", ShowMessage.ShowMsgImage.Info)
        End If


        '###############################################################<039>
        '<001>
        'Declare objects for accesss on values stored within the controls (tabpages)
        Dim iTabPageIndex As Integer

        'Init interconnection - audit comm. Media Combo Box and tabpage index values within the interconnection tab
        For _iUSIIndex As Integer = 1 To 4
            ' Tab pages are keyed tabpg_SPIHubCH1 to tabpg_SPIHubCH4, and each holds one combo box
            ' with the matching number suffix.
            iTabPageIndex = _
                tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & _iUSIIndex.ToString)

            With CType( _
                    tabctl_FunctionalityCollection. _
                    TabPages(iTabPageIndex).Controls("cbo_SelectConnectedModule_SPI_CH" & _iUSIIndex.ToString), System.Windows.Forms.ComboBox)

                ' Clearing first keeps the list from growing if Load runs again. The add order
                ' fixes the index meaning: 0 undefined, 1 SPI IO Extension, 2 Optical, 3 Mains
                ' Sync, 4 ADC Extension.
                .Items.Clear()
                .Items.Add("undefined")
                .Items.Add("SPI IO Extension")  '<047>
                .Items.Add("SPI Optical IO Extension")  '<058>
                .Items.Add("SPI Mains Sync Module")
                .Items.Add("SPI ADC Extension")  '<070>

                ' Every channel starts as undefined until a module type is chosen or read.
                .SelectedIndex = 0
                Init_cbo_ModuleVersion_SPI_CHx(iTabPageIndex, _iUSIIndex, 1, False) '<055>

            End With

        Next _iUSIIndex

        ' All four status labels start in light coral with a placeholder text, so an unread status
        ' is not mistaken for a connection.
        lbl_ConnectionStatus_SPI_CH1.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral	'<081a>
        lbl_ConnectionStatus_SPI_CH2.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral	'<081a>
        lbl_ConnectionStatus_SPI_CH3.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral	'<081a>
        lbl_ConnectionStatus_SPI_CH4.BackColor = mod_Constants.ProjectWideConstants.cColorLightCoral	'<081a>
        lbl_ConnectionStatus_SPI_CH1.Text = "No connection status readable"	'<081a>
        lbl_ConnectionStatus_SPI_CH2.Text = "No connection status readable"	'<081a>
        lbl_ConnectionStatus_SPI_CH3.Text = "No connection status readable"	'<081a>
        lbl_ConnectionStatus_SPI_CH4.Text = "No connection status readable"	'<081a>

        ' Requests the extension SPI status after the labels are preset.
        ReadFSP106_ExtSPI_Status() '<088>

        DataLogger_Init()
        DataStorage_Init()

        'Init values on controller tab
        tbo_ChargingTimeForTheCapacitorBank.Text = 5.ToString("0")
        ' Presets use fixed formats, e.g. 5 formats as "5" and 0 with "0.00" as "0.00".
        tbo_BlockingTimeBeforeControllerEnables.Text = 0.ToString("0")
        tbo_BlockingTimeForReclosing.Text = 0.ToString("0")
        tbo_SetValueA.Text = 0.ToString("0.00")
        tbo_SetValueB.Text = 0.ToString("0.00")

        'Preset digital filter reaction times
        tbo_ElectricalInterlockDigitalFilterDelayValue.Text = 0.ToString("0")
        tbo_WaterFlowInterlockDigitalFilterDelayValue.Text = 0.ToString("0")

        'ADC:  user corrections for offset and zero level
        tbo_OnBoardADC_UserOffsetCH1.Text = 0.ToString("0.0000")     '<026>
        ' Offsets start at 0 and gains at 1, which leaves the ADC readings unchanged.
        tbo_OnBoardADC_UserOffsetCH2.Text = 0.ToString("0.0000")     '<026>
        tbo_OnBoardADC_UserOffsetCH3.Text = 0.ToString("0.0000")     '<026>
        tbo_OnBoardADC_UserOffsetCH4.Text = 0.ToString("0.0000")     '<026>
        tbo_OnBoardADC_UserGainCH1.Text = 1.ToString("0.0000")     '<026>
        tbo_OnBoardADC_UserGainCH2.Text = 1.ToString("0.0000")     '<026>
        tbo_OnBoardADC_UserGainCH3.Text = 1.ToString("0.0000")     '<026>
        tbo_OnBoardADC_UserGainCH4.Text = 1.ToString("0.0000")     '<026>

        ' Starts the controller enable delay at 0.
        tbo_CtrlEnDelay.Text = 0.ToString("0")    '<053>

        'Protection interlock tab
        '<003>Protection and Warning Tab Init   
        'Init values on protection and warning tab
        InitInterlockListControl()

        'Controller tab
        ControllerConfiguration_InitControls()

        '<016> Init high speed return channel
        USIHighSpeedReturnChannel_Init()

        '<054>
        WaterFlowConfiguration_Init()

        '<#> Set module name on title label in every databox
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)

        '<#> Disable liveview if necessary (simulation false sungle board test...)
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        ' Each live view handler is called with its own check box as sender and Nothing as event
        ' args, so the handlers must not depend on the args.
        chk_ControllerLiveView_CheckedChanged(chk_ControllerLiveView, Nothing)
        chk_WaterFlowLiveView_CheckedChanged(chk_WaterFlowLiveView, Nothing)

        '<080>
        chk_AddConfigurationToParameters.Checked = True

        '<084>
        cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0
        ' Index 0 selects the first time unit for both filter delays.
        cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0

        '<112>
        AddHandlers()

        'Start timer
        Timer600ms.Enabled = True

    End Sub

    ''' <summary>
    ''' Runs after Load, once the form is first displayed.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        '###################################################################################################<052>
        '##########################  Init userControl with DataStorage  #################################### <052>
        '###################################################################################################<052>

        '### <092> ### Init userControl with DataLogger ###
        UserControl_DataLogger.uc_DataLogger_Shown()

        '### <083> ### Init userControl with DataStorage ###
        UserControl_DataStorage.uc_DataStorage_Shown()

        'After this flag, further parts of the form get loaded.
        bFormCompletelyLoaded = True
    End Sub

    ''' <summary>
    ''' Only a user close is handled. Application exit, task manager and shutdown let the close
    ''' proceed without calling RemoveHandlers.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '#################################################################################################################<052>
        '##########################  ShowMsg - Close forms are only hidden, possible to safe data  ######################<052>
        '#################################################################################################################<052>
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
            Case CloseReason.TaskManagerClosing        'might use in future
            Case CloseReason.UserClosing
                ' With the flag False the close is cancelled and the form is minimized, so it
                ' keeps its data and stays subscribed.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    ' Unsubscribes before the form really closes.
                    RemoveHandlers()
                End If

                ' Reset after every user close, so the next one minimizes again unless the flag is
                ' set anew.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
        End Select

    End Sub

    ''' <summary>
    ''' Must stay paired with RemoveHandlers: the same delegates subscribed here have to be removed
    ''' there, or the shared module events keep calling this form.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler mod_Events.evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        AddHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub

    ''' <summary>
    ''' Mirrors AddHandlers one for one.
    ''' </summary>
    Private Sub RemoveHandlers()
        RemoveHandler mod_Events.evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf DataLogger_RecordData
        RemoveHandler mod_Events.evt_modEvents_ForwardReadFSPData, AddressOf EvaluateResponseOfReadFSPxx_Event
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    Private Sub tbo_ModuleName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbo_ModuleName.TextChanged

        '<020> 20110110
        'Only 4Char Modulname are permitted now - so correct numbering was corrected to USI 1 Module 2 = 12
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text + " " + strctModulePosition.iUSINr.ToString("X0") + strctModulePosition.iModuleNr.ToString("X0")
    End Sub

End Class
End Namespace
