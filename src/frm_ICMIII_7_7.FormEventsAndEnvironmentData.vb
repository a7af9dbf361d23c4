' Runs the load, first-show and close lifecycle of a per-module configuration window, plus a few
' small button, checkbox and text-box handlers. Load decodes the USI and module numbers from the
' form name into strctModulePosition, fills the four SPI hub channel combos, sets default texts,
' runs the remaining init routines, forces the checkbox handlers to repaint, subscribes events and
' starts the timer. Shown sets bFormCompletelyLoaded, which the field-tolerance validator checks
' before doing anything. A user close only minimizes the window unless
' FriendGlobal_bReallyCloseTheFormDontMinimizeIt is set, and only then are the handlers removed.
' strctModulePosition must be filled before anything builds the interlock prefix or queues USB
' requests.
Imports ACU_Controls

Namespace Power_Config_Advanced
Partial Friend Class frm_ICMIII_7_7
    Inherits System.Windows.Forms.Form

    Implements Iplst_AllCurrentlyPendingOrMemorizedInterlocks     'Implementation for displaying the published list items
    Implements IInterlockNotPending                               'Implementation for the force reset of a pending interlock
    Implements IInterlockNotMemorized                             'Implementation for the force release of a memorized interlock
    Implements Iplst_AllInterlockTexts                            'Implementation for the editing the available interlock text items

    Implements IpsModuleName
    Implements Ichk_AddConfigurationToParameters

    Implements ISendModuleConfiguration

#Region "Form load, show and close"
    ''' <summary>
    ''' Order matters: module position first, then the control contents, then the init routines that
    ''' read stored settings, then forced repaints, and handlers and timer last so that no event
    ''' arrives before the controls exist.
    ''' </summary>
    Private Sub LoadThisForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Insert the correct frmname, catch the correct USI/Module number
        Me.Text = Me.Name

        'Check the form name for USI number and port number
        If Me.Name.Contains("USI No.:") Then
            ' Exactly two characters after each marker are parsed as a decimal number, e.g. a name
            ' containing "USI No.:03" and "Module No.:12" gives USI 3 and module 12; a non-digit
            ' character there makes Convert.ToInt32 throw.
            strctModulePosition.iUSINr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("USI No.:") + "USI No.:".Length, 2))
            strctModulePosition.iModuleNr = Convert.ToInt32(Me.Name.Substring(Me.Name.IndexOf("Module No.:") + "Module No.:".Length, 2))
        Else
            ' Only a message is shown; loading continues with strctModulePosition left as it was.
            ShowMessage.ShowMessage.ShowMsg("Form name decoding failed. [ICMIII]", ShowMessage.ShowMsgImage.Critical_Error)
        End If

        'Init the SPI hub
        Dim iTabPageNbr As Integer = 0
        ' Each channel's tab page is looked up by key and its combo by name among that page's
        ' direct child controls, so renaming either breaks the lookup.
        For i = 1 To 4
            iTabPageNbr = Me.tabctl_FunctionalityCollection.TabPages.IndexOfKey("tabpg_SPIHubCH" + i.ToString)
            ' The list is cleared before adding so that the item order, and with it the index of
            ' each module type, stays fixed.
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageNbr).Controls("cbo_SelectConnectedModule_SPI_CH" + i.ToString), System.Windows.Forms.ComboBox).Items.Clear()

            CType(tabctl_FunctionalityCollection.TabPages(iTabPageNbr).Controls("cbo_SelectConnectedModule_SPI_CH" + i.ToString), System.Windows.Forms.ComboBox).Items.Add("undefined")
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageNbr).Controls("cbo_SelectConnectedModule_SPI_CH" + i.ToString), System.Windows.Forms.ComboBox).Items.Add("SPI IO Extension")
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageNbr).Controls("cbo_SelectConnectedModule_SPI_CH" + i.ToString), System.Windows.Forms.ComboBox).Items.Add("SPI Optical IO Extension")
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageNbr).Controls("cbo_SelectConnectedModule_SPI_CH" + i.ToString), System.Windows.Forms.ComboBox).Items.Add("SPI Mains Sync Module")
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageNbr).Controls("cbo_SelectConnectedModule_SPI_CH" + i.ToString), System.Windows.Forms.ComboBox).Items.Add("SPI ADC Extension")
            ' Index 0 is "undefined" because it was added first; the later entries take indexes 1
            ' to 4 in the order added.
            CType(tabctl_FunctionalityCollection.TabPages(iTabPageNbr).Controls("cbo_SelectConnectedModule_SPI_CH" + i.ToString), System.Windows.Forms.ComboBox).SelectedIndex = 0     'Set "undefined" as first selection

            ' Runs per channel only after that channel's module combo has been filled and set to
            ' "undefined".
            Init_cbo_ModuleVersion_SPI_CHx(iTabPageNbr, i, 1, False)
        Next

        'Init the SPI connected labels
        Me.lbl_ConnectionStatus_SPI_CH1.BackColor = ProjectWideConstants.cColorLightCoral
        ' All four status labels start coral with a placeholder text until a status read can
        ' update them.
        Me.lbl_ConnectionStatus_SPI_CH2.BackColor = ProjectWideConstants.cColorLightCoral
        Me.lbl_ConnectionStatus_SPI_CH3.BackColor = ProjectWideConstants.cColorLightCoral
        Me.lbl_ConnectionStatus_SPI_CH4.BackColor = ProjectWideConstants.cColorLightCoral
        Me.lbl_ConnectionStatus_SPI_CH1.Text = "No connection status readable"
        Me.lbl_ConnectionStatus_SPI_CH2.Text = "No connection status readable"
        Me.lbl_ConnectionStatus_SPI_CH3.Text = "No connection status readable"
        Me.lbl_ConnectionStatus_SPI_CH4.Text = "No connection status readable"

        'Init the module status check (read the FSP106 register)
        ReadFSP106_ExtSPI_Status()

        'Init the data logger
        DataLogger_Init()

        'Read back the stored settings and fill the controls
        DataStorage_Init()

        'Init the text box fields
        Me.tbo_ChargingTimeForTheCapacitorBank.Text = 5.ToString("0")
        ' These defaults come after DataStorage_Init, so any value it had written into these same
        ' boxes is replaced here.
        Me.tbo_BlockingTimeBeforeControllerEnables.Text = 0.ToString("0")
        Me.tbo_BlockingTimeForReclosing.Text = 0.ToString("0")
        ' The format strings set the shown precision, e.g. 0.ToString("0.00") gives "0.00" with
        ' the current culture's decimal separator.
        Me.tbo_SetValueA.Text = 0.ToString("0.00")
        Me.tbo_SetValueB.Text = 0.ToString("0.00")

        Me.tbo_ElectricalInterlockDigitalFilterDelayValue.Text = 0.ToString("0")
        Me.tbo_WaterFlowInterlockDigitalFilterDelayValue.Text = 0.ToString("0")

        ' Offsets default to zero and gains to 1.0000, both inside the ranges enforced by the
        ' Leave handlers below (offset -5.5 to 5.5, gain 0 to 3.9).
        Me.tbo_OnBoardADC_UserOffsetCH1.Text = 0.ToString("0.0000")
        Me.tbo_OnBoardADC_UserOffsetCH2.Text = 0.ToString("0.0000")
        Me.tbo_OnBoardADC_UserOffsetCH3.Text = 0.ToString("0.0000")
        Me.tbo_OnBoardADC_UserOffsetCH4.Text = 0.ToString("0.0000")
        Me.tbo_OnBoardADC_UserGainCH1.Text = 1.ToString("0.0000")
        Me.tbo_OnBoardADC_UserGainCH2.Text = 1.ToString("0.0000")
        Me.tbo_OnBoardADC_UserGainCH3.Text = 1.ToString("0.0000")
        Me.tbo_OnBoardADC_UserGainCH4.Text = 1.ToString("0.0000")
        Me.tbo_CtrlEnDelay.Text = 0.ToString("0")

        ' These init routines run after the text defaults, so they see the default texts rather
        ' than the designer values.
        InitInterlockListControl()         'init the interlock list control
        ControllerConfiguration_InitControls()
        USIHighSpeedReturnChannel_Init()
        WaterFlowConfiguration_Init()

        'Call the checked change, in order to repaint the visual appearance according to the checkbox state
        tbo_ModuleName_TextChanged(Me, EventArgs.Empty)
        ' The handlers are called directly with the checkbox as sender and Nothing as e; they only
        ' use sender, so the display matches the initial checked state even though no
        ' CheckedChanged fired.
        chk_EnvironmentLiveView_CheckedChanged(Me.chk_EnvironmentLiveView, Nothing)
        chk_ControllerLiveView_CheckedChanged(Me.chk_ControllerLiveView, Nothing)
        chk_WaterFlowLiveView_CheckedChanged(Me.chk_WaterFlowLiveView, Nothing)

        ' Assigning Checked raises CheckedChanged only if the value actually changes; when it
        ' does, that handler also recolours this module's entry in frm_Main.
        Me.chk_AddConfigurationToParameters.Checked = True
        ' SelectedIndex 0 needs each time-unit combo to already hold at least one item.
        Me.cbo_ElectricalInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0
        Me.cbo_WaterFlowInterlockDigitalFilterDelayValueTimeUnit.SelectedIndex = 0

        'Handler adding
        AddHandlers()

        'Start the timer
        Timer600ms.Enabled = True

    End Sub
    ''' <summary>
    ''' Shown fires once, after the first display; the user controls get their shown calls first,
    ''' and the flag is set last.
    ''' </summary>
    Private Sub ShowThisFormForTheFirstTime_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'Call the "shown" event of the user control data logger
        Me.UserControl_DataLogger.uc_DataLogger_Shown()

        'Call the "shown" event of the user control data storage
        Me.UserControl_DataStorage.uc_DataStorage_Shown()

        'Indicate that this form is completely loaded
        bFormCompletelyLoaded = True

    End Sub
    ''' <summary>
    ''' Only UserClosing has any behaviour; every other close reason lets the form close without
    ''' RemoveHandlers being called.
    ''' </summary>
    Private Sub CloseThisForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Select Case e.CloseReason

            Case CloseReason.ApplicationExitCall

            Case CloseReason.None

            Case CloseReason.FormOwnerClosing

            Case CloseReason.MdiFormClosing

            Case CloseReason.TaskManagerClosing

            Case CloseReason.UserClosing
                ' When the flag is False, a user close is cancelled and the form is only
                ' minimized, so it keeps its state and event subscriptions.
                If FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False Then       'User presses the [X] Button
                    e.Cancel = True
                    Me.WindowState = FormWindowState.Minimized      'Instead of closing, just set the form to minimize
                Else
                    RemoveHandlers()
                End If
                ' The flag is reset after every user close attempt, so the next press of [X]
                ' minimizes again unless the flag is set anew.
                FriendGlobal_bReallyCloseTheFormDontMinimizeIt = False
            Case CloseReason.WindowsShutDown

            Case Else

        End Select

    End Sub
    ''' <summary>
    ''' Called once from Load; RemoveHandlers must detach exactly the same pairs, including the same
    ''' _handler passed to the common helper.
    ''' </summary>
    Private Sub AddHandlers()
        AddHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf Me.DataLogger_RecordData
        AddHandler evt_modEvents_ForwardReadFSPData, AddressOf Me.EvaluateResponseOfReadFSPxx_Event

        '[Central handler adding]
        mod_Functions_AddCommonHandlers(Me, _handler)
    End Sub
    Private Sub RemoveHandlers()
        ' RemoveHandler with AddressOf Me.Method matches the delegate added earlier for the same
        ' method on this instance, so it detaches that subscription.
        RemoveHandler evt_modEvents_Induce_frm_xxx_ToFetchDataFor_frmDataLogger, AddressOf Me.DataLogger_RecordData
        RemoveHandler evt_modEvents_ForwardReadFSPData, AddressOf Me.EvaluateResponseOfReadFSPxx_Event

        '[Central handler removing]
        mod_Functions_RemoveCommonHandlers(Me, _handler)
    End Sub
#End Region

    Private Sub tbo_ModuleName_TextChanged(sender As Object, e As EventArgs) Handles tbo_ModuleName.TextChanged
        'readout the interlock name and pass it to the interlock listcontrol
        Me.InterlocklistControl.psInterlockNamePreFix = Me.tbo_ModuleName.Text & Space(1) & (strctModulePosition.iUSINr).ToString("X0") & (strctModulePosition.iModuleNr).ToString("X0")
    End Sub

    ''' <summary>
    ''' sender is cast to CheckBox, so a caller must pass the checkbox itself. The checked branch
    ''' only recolours it, while the unchecked branch also resets every live value label to a
    ''' neutral placeholder.
    ''' </summary>
    Private Sub chk_EnvironmentLiveView_CheckedChanged(sender As Object, e As EventArgs) Handles chk_EnvironmentLiveView.CheckedChanged
        With CType(sender, CheckBox)
            If .Checked = True Then
                .BackColor = ProjectWideConstants.cColorLightGreen
                .Text = "Live View Enabled"
            Else
                .BackColor = ProjectWideConstants.cColorLightCoral
                .Text = "Live View Disabled"
                Dim i As Integer
                ' Positive thresholds, direct values and filtered values exist for five channels;
                ' negative thresholds and the compensated averaged value exist only for channels 1
                ' to 4.
                For i = 1 To 5
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + i.ToString("0")), System.Windows.Forms.Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasPosThresholdValue" + i.ToString("0")), System.Windows.Forms.Label).BackColor = Color.FromArgb(224, 224, 224)
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" + i.ToString("0")), System.Windows.Forms.Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModulePosThresholdSetValue" + i.ToString("0")), System.Windows.Forms.Label).BackColor = Color.FromArgb(255, 255, 255)

                    If i < 5 Then
                        CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" + i.ToString("0")), System.Windows.Forms.Label).Text = "- - -"
                        CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleMeasNegThresholdValue" + i.ToString("0")), System.Windows.Forms.Label).BackColor = Color.FromArgb(224, 224, 224)
                        CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" + i.ToString("0")), System.Windows.Forms.Label).Text = "- - -"
                        CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleNegThresholdSetValue" + i.ToString("0")), System.Windows.Forms.Label).BackColor = Color.FromArgb(255, 255, 255)

                        CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged" + i.ToString("0")), System.Windows.Forms.Label).Text = "- - -"
                        CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValueCompensatedAndAveraged" + i.ToString("0")), System.Windows.Forms.Label).BackColor = Color.FromArgb(224, 224, 224)
                    End If

                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" + i.ToString("0")), System.Windows.Forms.Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleDirectMeasValue" + i.ToString("0")), System.Windows.Forms.Label).BackColor = Color.FromArgb(224, 224, 224)
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" + i.ToString("0")), System.Windows.Forms.Label).Text = "- - -"
                    CType(tabpg_EnvironmentData.Controls("lbl_ComparatorModuleFilterMeasValue" + i.ToString("0")), System.Windows.Forms.Label).BackColor = Color.FromArgb(224, 224, 224)
                Next
                'clear the module status information
                Me.lbl_ExtensionModuleReadSN.Text = "- - -"
                Me.lbl_ExtensionModuleReadSN.BackColor = Color.FromArgb(224, 224, 224)
                Me.lbl_ICMReadSN.Text = "- - -"
                Me.lbl_ICMReadSN.BackColor = Color.FromArgb(224, 224, 224)
                Me.lbl_PowerSupplyStatus.Text = "- - -"
                Me.lbl_PowerSupplyStatus.BackColor = Color.FromArgb(224, 224, 224)
                Me.lbl_NoInterlock.Text = "- - -"
                Me.lbl_NoInterlock.BackColor = Color.FromArgb(224, 224, 224)
                Me.lbl_CheckSum.Text = "- - -"
                Me.lbl_CheckSum.BackColor = Color.FromArgb(224, 224, 224)
                Me.lbl_ControllerEnable.Text = "- - -"
                Me.lbl_ControllerEnable.BackColor = Color.FromArgb(224, 224, 224)
                Me.lbl_ModuleReady.Text = "- - -"
                Me.lbl_ModuleReady.BackColor = Color.FromArgb(224, 224, 224)
                Me.lbl_USIInHighspeed.Text = "- - -"
                Me.lbl_USIInHighspeed.BackColor = Color.FromArgb(224, 224, 224)
                Me.lbl_MainContactorClosed.Text = "- - -"
                Me.lbl_MainContactorClosed.BackColor = Color.FromArgb(224, 224, 224)
                Me.lbl_ExtControllerLock.Text = "- - -"
                Me.lbl_ExtControllerLock.BackColor = Color.FromArgb(224, 224, 224)
                Me.lbl_PSSActive.Text = "- - -"
                Me.lbl_PSSActive.BackColor = Color.FromArgb(224, 224, 224)

                ' Power-rail labels are cleared to an empty text rather than "- - -", but take the
                ' same grey background.
                Me.lbl_ModuleDigitalPowerPos1_2V.Text = ""
                Me.lbl_ModuleDigitalPowerPos1_2V.BackColor = Color.FromArgb(224, 224, 224)
                Me.lbl_ModuleDigitalPowerPos2_5V.Text = ""
                Me.lbl_ModuleDigitalPowerPos2_5V.BackColor = Color.FromArgb(224, 224, 224)
                Me.lbl_ModuleDigitalPowerPos3_3V.Text = ""
                Me.lbl_ModuleDigitalPowerPos3_3V.BackColor = Color.FromArgb(224, 224, 224)
                Me.lbl_ModuleDigitalPowerPos5_0V.Text = ""
                Me.lbl_ModuleDigitalPowerPos5_0V.BackColor = Color.FromArgb(224, 224, 224)
                Me.lbl_ModuleAnalogPowerPos12_0V.Text = ""
                Me.lbl_ModuleAnalogPowerPos12_0V.BackColor = Color.FromArgb(224, 224, 224)
                Me.lbl_ModuleAnalogPowerNeg12_0V.Text = ""
                Me.lbl_ModuleAnalogPowerNeg12_0V.BackColor = Color.FromArgb(224, 224, 224)
                Me.lbl_ModuleAnalogPowerPos2_75V.Text = ""
                Me.lbl_ModuleAnalogPowerPos2_75V.BackColor = Color.FromArgb(224, 224, 224)

            End If
        End With
    End Sub

    Private Sub tbo_FieldToleranceBand_Leave() Handles tbo_FieldToleranceBand.Leave
        ' Asks for the rightmost Name.Length-4 characters of the name, which for
        ' "tbo_FieldToleranceBand" leaves "FieldToleranceBand" for use in the message.
        Dim sCalibparam As String = mod_Functions_StringRight(tbo_FieldToleranceBand.Name, tbo_FieldToleranceBand.Name.Length - 4)

        ' Skipped until Shown has run, so focus changes during loading raise no validation
        ' messages.
        If bFormCompletelyLoaded Then
            ' Limits are 1000 and 0 with unit "mV" and format "0"; whatever the check returns
            ' replaces the typed text.
            Me.tbo_FieldToleranceBand.Text = mod_Strings_CheckAndFormatValue(Me.tbo_FieldToleranceBand.Text, 1000.0R, 0.0R, "The """ & sCalibparam & """ value must not", "mV", "0", sCalibparam, False)
        End If
    End Sub

    Private Sub btn_MigrateReadModuleSNIntoExpectedModuleSN_Click(sender As Object, e As EventArgs) Handles btn_MigrateReadModuleSNIntoExpectedModuleSN.Click
        ' Copies whatever the labels show, so with live view off this writes the "- - -"
        ' placeholder into the expected fields.
        Me.tbo_ExpectedExtensionModuleSN.Text = Me.lbl_ExtensionModuleReadSN.Text
        Me.tbo_ExpectedICM_SN.Text = Me.lbl_ICMReadSN.Text
    End Sub
    ''' <summary>
    ''' Builds one text block of both serial numbers followed by the MDS info for this USI and
    ''' module.
    ''' </summary>
    Private Sub btn_CopySerialNumbersAndModuleMDSToClipboard_Click() Handles btn_CopySerialNumbersAndModuleMDSToClipboard.Click
        Dim tmpClipboardString As String = String.Empty
        tmpClipboardString = "ICM Module S/N: " + Me.lbl_ICMReadSN.Text + vbNewLine
        tmpClipboardString = tmpClipboardString & "Ext Module S/N: " + Me.lbl_ExtensionModuleReadSN.Text + vbNewLine
        tmpClipboardString = tmpClipboardString & "MDS --------- " & vbNewLine
        tmpClipboardString = tmpClipboardString + mod_Functions_GenerateStringFromMDSInfo(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, False)
        ' The text is never empty because the fixed prefixes are always present.
        My.Computer.Clipboard.SetText(tmpClipboardString)
    End Sub


    ''' <summary>
    ''' Runs on user clicks and also from Load when that sets Checked to True; the frm_Main call
    ''' keeps the module's direct-access item colour in step with the checkbox.
    ''' </summary>
    Private Sub chk_AddConfigurationToParameters_CheckedChanged(sender As Object, e As EventArgs) Handles chk_AddConfigurationToParameters.CheckedChanged
        'change the appearance of the checkbox according to its current state
        If chk_AddConfigurationToParameters.Checked = True Then
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightGreen
            chk_AddConfigurationToParameters.Text = "Add ICMIII configuration to parameters"
        Else
            chk_AddConfigurationToParameters.BackColor = ProjectWideConstants.cColorLightYellow
            chk_AddConfigurationToParameters.Text = "Do not add ICMIII configuration to parameters"
        End If

        'Change the back color of the module's direct access item according to the state of the checkbox
        My.Forms.frm_Main.frm_Main_ChangeToolStripForModuleDirectAccessItemBackColor(strctModulePosition.iUSINr, strctModulePosition.iModuleNr, chk_AddConfigurationToParameters.Checked)

    End Sub

    Private Sub btn_WriteOnBoardADCUserOffsetGain_Click(sender As Object, e As EventArgs) Handles btn_WriteOnBoardADCUserOffsetGain.Click

        ' The write logic lives in WriteICMOnBoardADC_Cfg.
        Me.WriteICMOnBoardADC_Cfg()

    End Sub

    Private Sub btn_ReadOnBoardADCUserOffsetGain_Click(sender As Object, e As EventArgs) Handles btn_ReadOnBoardADCUserOffsetGain.Click

        ' Two read requests for the offset and gain registers are queued, and nothing here waits
        ' for an answer; the replies are expected through the forwarded FSP read event subscribed
        ' in AddHandlers.
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP124_OnBoard_ADCUserOffset", "")
        mod_Events.mod_Events_WriteIntoUSBSendBuffer("RD", strctModulePosition.iUSINr, strctModulePosition.iModuleNr, "FSP125_OnBoard_ADCUserGain", "")

    End Sub

    ''' <summary>
    ''' One handler serves all four gain boxes, so the sender decides which box is validated.
    ''' </summary>
    Private Sub tbo_OnBoardADC_UserGainCHx_Leave(sender As Object, e As EventArgs) Handles tbo_OnBoardADC_UserGainCH4.Leave, tbo_OnBoardADC_UserGainCH3.Leave, tbo_OnBoardADC_UserGainCH2.Leave, tbo_OnBoardADC_UserGainCH1.Leave

        Dim tbo_Sender As TextBox = CType(sender, TextBox)
        Dim sCurrentTextBoxName As String = mod_Functions_StringRight(tbo_Sender.Name, tbo_Sender.Name.Length - 4)

        ' Gain is limited to between 0 and 3.9 and shown with four decimals; the message names the
        ' box by its name without the "tbo_" prefix.
        tbo_Sender.Text = mod_Strings_CheckAndFormatValue(tbo_Sender.Text, 3.9, 0, "The """ & sCurrentTextBoxName & """ must not", "", "0.0000", sCurrentTextBoxName, False)
    End Sub

    Private Sub tbo_OnBoardADC_UserOffsetCHx_Leave(sender As Object, e As EventArgs) Handles tbo_OnBoardADC_UserOffsetCH4.Leave, tbo_OnBoardADC_UserOffsetCH3.Leave, tbo_OnBoardADC_UserOffsetCH2.Leave, tbo_OnBoardADC_UserOffsetCH1.Leave

        Dim tbo_Sender As TextBox = CType(sender, TextBox)
        Dim sCurrentTextBoxName As String = mod_Functions_StringRight(tbo_Sender.Name, tbo_Sender.Name.Length - 4)

        ' Offsets are limited to a symmetric range from -5.5 to 5.5 and shown with four decimals,
        ' matching the "0.0000" defaults set in Load.
        tbo_Sender.Text = mod_Strings_CheckAndFormatValue(tbo_Sender.Text, 5.5, -5.5, "The """ & sCurrentTextBoxName & """ must not", "", "0.0000", sCurrentTextBoxName, False)
    End Sub

End Class
End Namespace
