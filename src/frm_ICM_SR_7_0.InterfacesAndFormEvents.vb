' Provides a module's configuration form, with its interface implementations, its load, show and
' close lifecycle, and a group of UI event handlers. Load takes the USI and module numbers from
' the form Name into strctModulePosition, fills and presets the controls, and builds the interlock
' list control. It then attaches the event handlers and starts the timer. Every send or read
' request and the interlock name prefix use strctModulePosition, so that decode has to happen
' before anything else. Shown sets bFormCompletelyLoaded, which gates the field tolerance
' validation. On user close the form is minimized unless
' FriendGlobal_bReallyCloseTheFormDontMinimizeIt is set, and only that path detaches the handlers.
Option Explicit On
Option Infer Off

Imports ZedGraph
Imports ACU_Controls
Imports System.Windows.Forms.DataVisualization.Charting
Imports ShowMessage
Imports ShowMessage.ShowMessage

Namespace Power_Config_Advanced
Partial Friend Class frm_ICM_SR_7_0
    Inherits System.Windows.Forms.Form
    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks, IInterlockNotPending, IInterlockNotMemorized, Iplst_AllInterlockTexts, IpsModuleName, Ichk_AddConfigurationToParameters, ISendModuleConfiguration

    '                                               - the serial and bus position
    '                                               - if the module is active [*1]
    '                                               - it is stored in the front panel
    'Initial value of [*1] is False
    'It is becoming True the first time, the module will be recognized as existing in the real Power Supply System


#Region "Implementation of interfaces"
#Region "Implementation of Iplst_AllCurrentlyPendingOrMemorizedInterlocks"
        ''' <summary>
        ''' Builds one descriptor string per interlock that is pending or memorized. The FSP004 read
        ''' request is only passed to the send buffer. The loop that follows does not wait for a
        ''' reply and reads whatever InterlocklistControl currently holds.
        ''' </summary>
        Public ReadOnly Property plst_AllCurrentlyPendingOrMemorizedInterlocks() As List(Of String) Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks.plst_AllCurrentlyPendingOrMemorizedInterlocks
            Get


                Dim piInterlockBit As Integer

                Dim List_cstring As New List(Of String)

                mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP004_ModuleInterlocks", "")


                ' Read all interlock statuses from the module
                For piInterlockBit = 0 To ciNumberOfModuleInterlocks - 1
                    ' Loads bit piInterlockBit into InterlocklistControl; the condition and string
                    ' below read pbInterlockNotPending, pbInterlockNotMemorized, piInterlockType
                    ' and the display name afterwards, so this call must come first for each bit.
                    InterlocklistControl.ReadInterlockDataFromInterlockList(piInterlockBit)

                    ' Add the interlock to the List(Of String) variable if it is active
                    If Not InterlocklistControl.pbInterlockNotPending Or Not InterlocklistControl.pbInterlockNotMemorized Then

                        ' The flag digits encode the "Not" values, so 0 means pending or
                        ' memorized. Example: bit 7, USI 2, module 5, type 12, not pending,
                        ' memorized gives
                        ' "Interlock007USI02Module05Type012Pending1Memorized0Name..." followed by
                        ' the display name. Math.Abs makes the digit 1 whichever sign the Boolean
                        ' conversion yields.
                        List_cstring.Add("Interlock" & piInterlockBit.ToString("000") &
                                         "USI" & strctModulePosition.iUSINr.ToString("00") &
                                         "Module" & strctModulePosition.iModuleNr.ToString("00") &
                                         "Type" & InterlocklistControl.piInterlockType.ToString("000") &
                                         "Pending" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotPending)).ToString("0") &
                                         "Memorized" & Math.Abs(Convert.ToInt32(InterlocklistControl.pbInterlockNotMemorized)).ToString("0") &
                                         "Name" & InterlocklistControl.psInterlockTFTDisplayedName)

                    End If

                Next piInterlockBit

                Return List_cstring

            End Get
        End Property
#End Region

#Region "Implementation of IInterlockNotPending"

        ''' <summary>
        ''' Answers directly from InterlocklistControl for one bit; unlike the list property above,
        ''' no read request is sent to the module.
        ''' </summary>
        Friend Function InterlockNotPending(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotPending.InterlockNotPending

            Return InterlocklistControl.f_bReadInterlockNotPendingFromInterlockList(iInterlockBit)

        End Function

#End Region

#Region "Implementation of IInterlockNotMemorized"

        Friend Function InterlockNotMemorized(ByVal iInterlockBit As Integer) As Boolean Implements IInterlockNotMemorized.InterlockNotMemorized

            Return InterlocklistControl.f_bReadInterlockNotMemorizedFromInterlockList(iInterlockBit)

        End Function

#End Region

#Region "Implementation of Iplst_AllInterlockTexts"

        ''' <summary>
        ''' Returns the display name of every interlock bit, active or not, so the list index equals
        ''' the bit number; no module request is sent.
        ''' </summary>
        Public ReadOnly Property plst_AllInterlockTexts() As List(Of String) Implements Iplst_AllInterlockTexts.plst_AllInterlockTexts
            Get

                Dim piInterlockBit As Integer

                Dim List_cstring As New List(Of String)


                ' Read all interlock texts from the module
                For piInterlockBit = 0 To ciNumberOfModuleInterlocks - 1

                    List_cstring.Add(InterlocklistControl.f_sReadInterlockTFTDisplayNameFromInterlockList(piInterlockBit))

                Next piInterlockBit

                Return List_cstring

            End Get
        End Property
#End Region

#Region "Implementation of IpsModuleName"

        Public ReadOnly Property psModuleName() As String Implements IpsModuleName.psModuleName
            Get
                ' Read live from the text box on every call, so it reflects edits not yet
                ' confirmed by leaving the field.
                Return tbo_ModuleName.Text
            End Get
        End Property

#End Region

#Region "Implementation of Ichk_AddConfigurationToParameters"
        Public ReadOnly Property pbchk_AddConfigurationToParameters() As Boolean Implements Ichk_AddConfigurationToParameters.pbchk_AddConfigurationToParameters
            Get
                ' The same checkbox drives the frm_Main tool strip colour in its CheckedChanged
                ' handler further down.
                Return chk_AddConfigurationToParameters.Checked
            End Get
        End Property


#End Region
#Region "Implementation of ISendModuleConfiguration"

        ''' <summary>
        ''' Writes the whole configuration as a fixed sequence of requests. It runs interlock masks
        ''' first, then the charging time check, on-board ADC, interlock MUX and controller tab.
        ''' After those come the FSP086 SPI extension settings, digital filters, waterflow config,
        ''' FSP097 outputs and finally FSP113.
        ''' </summary>
        Friend Sub SendModuleParameters(ByVal bSendParametersToFlash As Boolean) Implements ISendModuleConfiguration.SendModuleParameters
            Dim sMessageBoxAnswer As String = String.Empty

            WriteFSP011_InterlockMasksConfiguration()



            ' A value of 0 or below triggers the prompt. Whichever answer the user gives, the
            ' remaining writes below still run.
            If mod_Convert_StringToInteger(tbo_ChargingTimeForTheCapacitorBank.Text) <= 0 Then
                If ShowMsg("No charging time is defined for the capacitor bank. The power supply can not be switched on.",
                           "Should a standard charging time of 5 seconds be entered?",
                           ShowMsgImage.Exclamation,
                           ShowMsgButtons.YesNo,
                           ShowMsgDefaultButton.Button1,
                           "No charging time is defined",
                           "Microsoft Sans Serif",
                           8) = System.Windows.Forms.DialogResult.Yes Then
                    ' Only on Yes is the text box set to 5 seconds; on No it keeps its
                    ' non-positive value.
                    tbo_ChargingTimeForTheCapacitorBank.Text = 5
                End If
            End If


            WriteICMOnBoardADC_Cfg()

            WriteFSP064_InterlockSelectMUX()
            SendControllerConfigTabParameters()


            ' The FSP086 payload is generated at send time from the current control state by
            ' GenFSP086DataString.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP086_SPI_Ext_Cfg", GenFSP086DataString())


            WriteFSP094_DigitalFilterSettings()

            ' Reuses the button's click handler so the waterflow configuration goes through the
            ' same path as a manual click.
            btn_WriteWaterflowConfigurationIntoModuleRAM_Click(Me, System.EventArgs.Empty)


            ' The FSP097 payload is likewise built at send time by GenFSP097DataString.
            mod_Events_WriteIntoUSBSendBuffer("WR", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP097_ExtSPI_IO_Outputs", GenFSP097DataString())

            WriteFSP113_HS_TransferChannelCfg()

        End Sub
#End Region

#End Region

    ''' <summary>
    ''' The order matters. The position must be decoded before tbo_ModuleName_TextChanged and any
    ''' module request use it. AddHandlers and the timer come last, once every control holds its
    ''' preset.
    ''' </summary>
    Private Sub LoadThisForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim piSPIHub As Integer
        Dim i_tabpg_index As Integer



        'Set the title of this form:
        Text = Me.Name

        'Read USI index:
        If Me.Name.Contains("USI No.:") Then
            ' Takes exactly two characters after each marker. Example: a Name containing "USI
            ' No.:03" and "Module No.:12" yields iUSINr 3 and iModuleNr 12.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' On failure only a message is shown; strctModulePosition keeps its prior contents and
            ' loading continues.
            ShowMsg("Form name decoding failed. [ICM_SR]", ShowMsgImage.Information)
        End If

        'Init controls with general content:
        For piSPIHub = 1 To 4

            ' Each SPI hub channel 1 to 4 has its own tab page keyed "tabpg_SPIHubCH" plus the
            ' channel number, and its combo box is looked up by name inside that page.
            i_tabpg_index = tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" & piSPIHub.ToString)

            CType(tabctl_FunctionalityCollection.TabPages(i_tabpg_index).Controls("cbo_SelectConnectedModule_SPI_CH" & piSPIHub.ToString), ComboBox).Items.Clear()

            ' The item order fixes the index meaning: 0 undefined, 1 SPI IO Extension, 2 Optical
            ' IO, 3 Mains Sync, 4 ADC Extension.
            CType(tabctl_FunctionalityCollection.TabPages(i_tabpg_index).Controls("cbo_SelectConnectedModule_SPI_CH" & piSPIHub.ToString), ComboBox).Items.Add("undefined")
            CType(tabctl_FunctionalityCollection.TabPages(i_tabpg_index).Controls("cbo_SelectConnectedModule_SPI_CH" & piSPIHub.ToString), ComboBox).Items.Add("SPI IO Extension")
            CType(tabctl_FunctionalityCollection.TabPages(i_tabpg_index).Controls("cbo_SelectConnectedModule_SPI_CH" & piSPIHub.ToString), ComboBox).Items.Add("SPI Optical IO Extension")
            CType(tabctl_FunctionalityCollection.TabPages(i_tabpg_index).Controls("cbo_SelectConnectedModule_SPI_CH" & piSPIHub.ToString), ComboBox).Items.Add("SPI Mains Sync Module")
            CType(tabctl_FunctionalityCollection.TabPages(i_tabpg_index).Controls("cbo_SelectConnectedModule_SPI_CH" & piSPIHub.ToString), ComboBox).Items.Add("SPI ADC Extension")

            ' Every channel starts at index 0, "undefined".
            CType(tabctl_FunctionalityCollection.TabPages(i_tabpg_index).Controls("cbo_SelectConnectedModule_SPI_CH" & piSPIHub.ToString), ComboBox).SelectedIndex = 0

            ' Runs per channel after its combo box has been filled and preset.
            Init_cbo_ModuleVersion_SPI_CHx(i_tabpg_index, piSPIHub, 1, False)


        Next piSPIHub


        ' All four channels start in the "no status" state; the FSP106 status request below is
        ' issued only after these presets.
        lbl_ConnectionStatus_SPI_CH1.BackColor = cColorLightCoral
        lbl_ConnectionStatus_SPI_CH2.BackColor = cColorLightCoral
        lbl_ConnectionStatus_SPI_CH3.BackColor = cColorLightCoral
        lbl_ConnectionStatus_SPI_CH4.BackColor = cColorLightCoral

        lbl_ConnectionStatus_SPI_CH1.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH2.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH3.Text = "No connection status readable"
        lbl_ConnectionStatus_SPI_CH4.Text = "No connection status readable"

        ' Issued after the labels are preset, so any later status update starts from the coral "no
        ' status" display.
        ReadFSP106_ExtSPI_Status()


        'Init Logger:
        DataLogger_Init()


        'Preset of Charging time for cap. bank:
        tbo_ChargingTimeForTheCapacitorBank.Text = 5.ToString("0")
        ' The blocking times and filter delays start at 0, and the set values at 0.00.
        tbo_BlockingTimeBeforeControllerEnables.Text = 0.ToString("0")
        tbo_BlockingTimeForReclosing.Text = 0.ToString("0")
        tbo_SetValueA.Text = 0.ToString("0.00")
        tbo_SetValueB.Text = 0.ToString("0.00")
        tbo_ElectricalInterlockDigitalFilterDelayValue.Text = 0.ToString("0")
        tbo_WaterFlowInterlockDigitalFilterDelayValue.Text = 0.ToString("0")


        ' Offsets start at 0 and gains at 1, in the same "0.0000" format the Leave handlers below
        ' apply.
        tbo_OnBoardADC_UserOffsetCH1.Text = 0.ToString("0.0000")
        tbo_OnBoardADC_UserOffsetCH2.Text = 0.ToString("0.0000")
        tbo_OnBoardADC_UserOffsetCH3.Text = 0.ToString("0.0000")
        tbo_OnBoardADC_UserOffsetCH4.Text = 0.ToString("0.0000")

        tbo_OnBoardADC_UserGainCH1.Text = 1.ToString("0.0000")
        tbo_OnBoardADC_UserGainCH2.Text = 1.ToString("0.0000")
        tbo_OnBoardADC_UserGainCH3.Text = 1.ToString("0.0000")
        tbo_OnBoardADC_UserGainCH4.Text = 1.ToString("0.0000")

        'Init ADC Field Tolerance Band
        ControllerConfiguration_InitControls()

        ' Builds the interlock list control before the name prefix is set on it in the next call.
        InitInterlockListControl()

        ' Called explicitly so the interlock name prefix is built once with the position decoded
        ' above, even if the text never changes.
        tbo_ModuleName_TextChanged(Me, System.EventArgs.Empty)

        ' The sender is passed as the checkbox because the handler casts sender to CheckBox; e is
        ' not used, so Nothing is enough.
        chk_EnvironmentLiveView_CheckedChanged(chk_EnvironmentLiveView, Nothing)
        chk_ControllerLiveView_CheckedChanged(chk_ControllerLiveView, Nothing)
        chk_WaterFlowLiveView_CheckedChanged(chk_WaterFlowLiveView, Nothing)


        ' Setting Checked raises CheckedChanged only if the value actually changes, which then
        ' updates the colour, the text and frm_Main.
        chk_AddConfigurationToParameters.Checked = True


        cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0
        cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0

        ' Attached only after all controls are preset.
        AddHandlers()


        ' Enabled last, after the handlers are attached.
        Timer600ms.Enabled = True

    End Sub

    ''' <summary>
    ''' Marks the form as fully loaded only after the data logger control has handled its own Shown
    ''' step.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        UserControl_DataLogger.uc_DataLogger_Shown()

        ' tbo_FieldToleranceBand_Leave checks this flag, so it skips validation before the form is
        ' first shown.
        bFormCompletelyLoaded = True
    End Sub

    Private Sub CloseThisForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Only UserClosing has any effect; the other reasons let the form close without calling
        ' RemoveHandlers.
        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall
                'The application is shutdown

            Case CloseReason.TaskManagerClosing
                'The application is closed

            Case CloseReason.UserClosing
                'Detect user clicked X on the upper right corner of form
                If Not FriendGlobal_bReallyCloseTheFormDontMinimizeIt Then
                    ' Cancelling the close keeps the form and its attached handlers alive; the
                    ' form is only minimized.
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized
                Else
                    RemoveHandlers()
                End If
                ' Reset on every user close, so a real close requires the flag to be set again
                ' each time.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown
                'Windows is being shutdown

        End Select
    End Sub


#Region "Handles"

    ''' <summary>
    ''' Must stay paired with RemoveHandlers. The same AddressOf targets and the same _handler value
    ''' let each removal match its own registration.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf Me.DataLogger_RecordData
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf Me.EvaluateResponseOfReadFSPxx_Event

        'Add all common handlers with respect to "_handler" variable used to
        'determine the handler EventHandler, which is used for adding and removing this
        'handler
        mod_Functions_AddCommonHandlers(Me, _handler)

    End Sub

    Private Sub RemoveHandlers()
        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf Me.DataLogger_RecordData
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf Me.EvaluateResponseOfReadFSPxx_Event

        'Remove all common handlers with respect to "_handler" variable used to
        'determine the handler EventHandler, which is used for adding and removing this
        'handler
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub

    Private Sub tbo_ModuleName_TextChanged(sender As Object, e As System.EventArgs) Handles tbo_ModuleName.TextChanged

        ' The position is appended in hexadecimal without padding. Example: name "PS", USI 10,
        ' module 3 gives "PS A3".
        InterlocklistControl.psInterlockNamePreFix = tbo_ModuleName.Text.ToString & " " & strctModulePosition.iUSINr.ToString("X0") & strctModulePosition.iModuleNr.ToString("X0")


    End Sub

    ''' <summary>
    ''' Shared by the live view checkboxes through sender. The label clearing below runs only for
    ''' the environment checkbox when it is unchecked.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(sender As Object, e As System.EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        Dim pb_Checkbox As CheckBox
        Dim piAdcChannel As Integer
        pb_Checkbox = CType(sender, CheckBox)

        If pb_Checkbox.Checked Then
            pb_Checkbox.BackColor = cColorLightGreen
            pb_Checkbox.Text = "Live View Enabled"
        Else
            pb_Checkbox.BackColor = cColorLightCoral
            pb_Checkbox.Text = "Live View Disabled"
        End If

        If pb_Checkbox.Name = "chk_EnvironmentLiveView" And (Not pb_Checkbox.Checked) Then
            'Clean all labels if live view is set to false:

            For piAdcChannel = 1 To 5
                ' Channels 1 to 5 all have positive threshold, direct and filtered labels.
                ' Measured labels are reset to grey and set-value labels to white.
                CType(tabpg_EnvironmentData.Controls(("lbl_ComparatorModuleMeasPosThresholdValue" & piAdcChannel.ToString("0"))), Windows.Forms.Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls(("lbl_ComparatorModuleMeasPosThresholdValue" & piAdcChannel.ToString("0"))), Windows.Forms.Label).BackColor = Color.FromArgb(224, 224, 224)
                CType(tabpg_EnvironmentData.Controls(("lbl_ComparatorModulePosThresholdSetValue" & piAdcChannel.ToString("0"))), Windows.Forms.Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls(("lbl_ComparatorModulePosThresholdSetValue" & piAdcChannel.ToString("0"))), Windows.Forms.Label).BackColor = Color.FromArgb(255, 255, 255)


                ' Only channels 1 to 4 have negative thresholds and an averaged value, so channel
                ' 5 skips these labels.
                If piAdcChannel < 5 Then
                    CType(tabpg_EnvironmentData.Controls(("lbl_ComparatorModuleMeasNegThresholdValue" & piAdcChannel.ToString("0"))), Windows.Forms.Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls(("lbl_ComparatorModuleMeasNegThresholdValue" & piAdcChannel.ToString("0"))), Windows.Forms.Label).BackColor = Color.FromArgb(224, 224, 224)
                    CType(tabpg_EnvironmentData.Controls(("lbl_ComparatorModuleNegThresholdSetValue" & piAdcChannel.ToString("0"))), Windows.Forms.Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls(("lbl_ComparatorModuleNegThresholdSetValue" & piAdcChannel.ToString("0"))), Windows.Forms.Label).BackColor = Color.FromArgb(255, 255, 255)
                    CType(tabpg_EnvironmentData.Controls(("lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged" & piAdcChannel.ToString("0"))), Windows.Forms.Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls(("lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged" & piAdcChannel.ToString("0"))), Windows.Forms.Label).BackColor = Color.FromArgb(255, 255, 255)

                End If

                CType(tabpg_EnvironmentData.Controls(("lbl_ComparatorModuleDirectMeasValue" & piAdcChannel.ToString("0"))), Windows.Forms.Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls(("lbl_ComparatorModuleDirectMeasValue" & piAdcChannel.ToString("0"))), Windows.Forms.Label).BackColor = Color.FromArgb(224, 224, 224)
                CType(tabpg_EnvironmentData.Controls(("lbl_ComparatorModuleFilterMeasValue" & piAdcChannel.ToString("0"))), Windows.Forms.Label).Text = "- - -"
                CType(tabpg_EnvironmentData.Controls(("lbl_ComparatorModuleFilterMeasValue" & piAdcChannel.ToString("0"))), Windows.Forms.Label).BackColor = Color.FromArgb(224, 224, 224)
            Next piAdcChannel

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

            ' The power rail labels are cleared to an empty string rather than the "- - -"
            ' placeholder used above.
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
    ''' Only formats once the form has been shown, so programmatic changes during load are not
    ''' validated here.
    ''' </summary>
    Private Sub tbo_FieldToleranceBand_Leave() Handles tbo_FieldToleranceBand.Leave
        Dim sFieldNameOnly As String

        ' Removes the first four characters of the control name. Example: "tbo_FieldToleranceBand"
        ' (22 chars) keeps the rightmost 18, giving "FieldToleranceBand" for the message.
        sFieldNameOnly = mod_Functions_StringRight(tbo_FieldToleranceBand.Name, (tbo_FieldToleranceBand.Name.Length - 4))

        If bFormCompletelyLoaded Then
            ' The value is checked against the bounds 1000.0 and 0 with the unit "mV" and
            ' rewritten in the "0" format.
            tbo_FieldToleranceBand.Text = mod_Strings_CheckAndFormatValue(tbo_FieldToleranceBand.Text, 1000.0, 0, "The """ & sFieldNameOnly & """ value must not", "mV", "0", sFieldNameOnly, False)
        End If
    End Sub

    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(sender As Object, e As System.EventArgs) Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click

        ' Copies whatever the labels show, including the "- - -" placeholder after live view has
        ' been turned off.
        tbo_ExpectedExtensionModuleSN.Text = lbl_ExtensionModuleReadSN.Text
        tbo_ExpectedModule_SN.Text = lbl_ReadSN.Text

    End Sub

    Private Sub btn_CopySerialNumbersAndModuleMDSToClipboard_Click() Handles btn_CopySerialNumbersAndModuleMDSToClipboard.Click
        Dim sTmpString As String = String.Empty

        ' Builds two serial number lines and a separator, then appends the MDS text generated for
        ' this module's position.
        sTmpString = "ICM SR Module S/N: " & lbl_ReadSN.Text & vbNewLine
        sTmpString &= "Ext Module S/N: " & lbl_ExtensionModuleReadSN.Text & vbNewLine
        sTmpString &= "MDS --------- " & vbNewLine

        sTmpString &= mod_Functions_GenerateStringFromMDSInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, False)

        My.Computer.Clipboard.SetText(sTmpString)
    End Sub

    Private Sub chk_AddConfigurationToParameters_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        If chk_AddConfigurationToParameters.Checked Then
            chk_AddConfigurationToParameters.BackColor = cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ICM SR configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ICM SR configuration to parameters"
        End If

        ' Passes the position and new state to frm_Main so its tool strip entry for this module
        ' changes colour to match.
        frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)
    End Sub

    Private Sub btn_WriteOnBoardADCUserOffsetGain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_WriteOnBoardADCUserOffsetGain.Click
        WriteICMOnBoardADC_Cfg()
    End Sub

    Private Sub btn_ReadOnBoardADCUserOffsetGain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ReadOnBoardADCUserOffsetGain.Click



        ' Only sends the two read requests; nothing here updates the offset or gain text boxes.
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP124_OnBoard_ADCUserOffset", "")
        mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP125_OnBoard_ADCUserGain", "")
    End Sub

    Private Sub tbo_OnBoardADC_UserGainCHx_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_OnBoardADC_UserGainCH4.Leave, tbo_OnBoardADC_UserGainCH3.Leave, tbo_OnBoardADC_UserGainCH2.Leave, tbo_OnBoardADC_UserGainCH1.Leave
        Dim tbo_UserGainCHx As TextBox
        Dim sFieldNameOnly As String

        tbo_UserGainCHx = CType(sender, TextBox)

        sFieldNameOnly = mod_Functions_StringRight(tbo_UserGainCHx.Name, (tbo_UserGainCHx.Name.Length - 4))

        ' Gain is checked against the bounds 3.9 and 0 and written back with four decimals.
        ' Example name stripping: "tbo_OnBoardADC_UserGainCH2" becomes "OnBoardADC_UserGainCH2".
        ' Unlike the tolerance field, there is no bFormCompletelyLoaded gate.
        tbo_UserGainCHx.Text = mod_Strings_CheckAndFormatValue(tbo_UserGainCHx.Text, 3.9, 0, "The """ & sFieldNameOnly & """ must not", "", "0.0000", sFieldNameOnly, False)


    End Sub

    Private Sub tbo_OnBoardADC_UserOffsetCHx_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbo_OnBoardADC_UserOffsetCH4.Leave, tbo_OnBoardADC_UserOffsetCH3.Leave, tbo_OnBoardADC_UserOffsetCH2.Leave, tbo_OnBoardADC_UserOffsetCH1.Leave
        Dim tbo_UserOffsetCHx As TextBox
        Dim sFieldNameOnly As String

        tbo_UserOffsetCHx = CType(sender, TextBox)

        sFieldNameOnly = mod_Functions_StringRight(tbo_UserOffsetCHx.Name, (tbo_UserOffsetCHx.Name.Length - 4))

        ' Offsets are checked against the symmetric bounds 5.5 and -5.5 and written back with four
        ' decimals.
        tbo_UserOffsetCHx.Text = mod_Strings_CheckAndFormatValue(tbo_UserOffsetCHx.Text, 5.5, -5.5, "The """ & sFieldNameOnly & """ must not", "", "0.0000", sFieldNameOnly, False)

    End Sub

#End Region

End Class
End Namespace
